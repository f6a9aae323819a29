' Shows the customers not flagged as deleted in a ListView, filtered by the name, IC number,
' mobile phone and card ID boxes and by a membership choice, and sorted by the chosen column. Load
' sets the labels, button images, columns and sort choices, then runs the first fetch. The rows of
' each fetch are kept in dv, and list item i is built from dv row i, so the edit, points and
' delete handlers turn a list index into a CustomerID through dv. Delete flags the checked
' customers that have no point history, then fetches again. Print runs its own query filtered by
' name only, adds a point balance, and shows it in a report viewer.
Imports System.Data.OleDb
Public Class frmCustomerList
    ''' <summary>
    ''' Holds the rows from the last DisplayRecord fetch, in list order. It is replaced on each
    ''' fetch, and OpenRecord, btnPoint_Click and DeleteRecord read CustomerID from it by list
    ''' index, so it must stay in step with lvwList.
    ''' </summary>
    Dim dv As DataView

    ''' <summary>
    ''' Adds 22 columns, whose order must match the item text plus the 21 subitems that
    ''' DisplayRecord adds per row. Load calls this once; a second call would add a second set of
    ''' columns.
    ''' </summary>
    Private Sub InitListView()
        With lvwList
            .AllowColumnReorder = True
            .View = View.Details
            .HideSelection = False
            .FullRowSelect = True
            .MultiSelect = False
            ' Check boxes mark the rows for DeleteRecord, while the selected or focused row drives
            ' Edit and Points.
            .CheckBoxes = True
            .HideSelection = False
            .GridLines = True

            ' If LC matches none of the three branches, no columns are added.
            If LC = Language.English Then
                .Columns.Add("No.", 50, HorizontalAlignment.Left)
                .Columns.Add("Customer Name", 250, HorizontalAlignment.Left)
                .Columns.Add("Date Register", 100, HorizontalAlignment.Left)
                .Columns.Add("Card ID", 120, HorizontalAlignment.Left)
                .Columns.Add("DOB", 80, HorizontalAlignment.Left)
                .Columns.Add("Gender", 80, HorizontalAlignment.Left)
                .Columns.Add("IC No", 100, HorizontalAlignment.Left)
                .Columns.Add("Mobile Phone", 100, HorizontalAlignment.Left)
                .Columns.Add("Home Phone", 100, HorizontalAlignment.Left)
                .Columns.Add("Office Phone", 100, HorizontalAlignment.Left)
                .Columns.Add("Refer By", 100, HorizontalAlignment.Left)
                .Columns.Add("Email", 150, HorizontalAlignment.Left)
                .Columns.Add("Races", 80, HorizontalAlignment.Left)
                .Columns.Add("Prefer Language", 120, HorizontalAlignment.Left)
                .Columns.Add("Religion", 100, HorizontalAlignment.Left)
                .Columns.Add("Address", 200, HorizontalAlignment.Left)
                .Columns.Add("Postcode", 80, HorizontalAlignment.Left)
                .Columns.Add("City", 80, HorizontalAlignment.Left)
                .Columns.Add("State", 80, HorizontalAlignment.Left)
                .Columns.Add("Country", 80, HorizontalAlignment.Left)
                .Columns.Add("Created On", 150, HorizontalAlignment.Left)
                .Columns.Add("Updated On", 150, HorizontalAlignment.Left)
            ElseIf LC = Language.Chinese Then
                .Columns.Add("编号", 50, HorizontalAlignment.Left)
                .Columns.Add("顾客名字", 250, HorizontalAlignment.Left)
                .Columns.Add("注册日期", 100, HorizontalAlignment.Left)
                .Columns.Add("卡ID", 120, HorizontalAlignment.Left)
                .Columns.Add("生日日期", 80, HorizontalAlignment.Left)
                .Columns.Add("性别", 80, HorizontalAlignment.Left)
                .Columns.Add("身份证号码", 100, HorizontalAlignment.Left)
                .Columns.Add("手提电话", 100, HorizontalAlignment.Left)
                .Columns.Add("家里电话", 100, HorizontalAlignment.Left)
                .Columns.Add("办公室电话", 100, HorizontalAlignment.Left)
                .Columns.Add("介绍人", 100, HorizontalAlignment.Left)
                .Columns.Add("电邮", 150, HorizontalAlignment.Left)
                .Columns.Add("种族", 80, HorizontalAlignment.Left)
                .Columns.Add("语言", 120, HorizontalAlignment.Left)
                .Columns.Add("宗教", 100, HorizontalAlignment.Left)
                .Columns.Add("地址", 200, HorizontalAlignment.Left)
                .Columns.Add("邮政号码", 80, HorizontalAlignment.Left)
                .Columns.Add("城市", 80, HorizontalAlignment.Left)
                .Columns.Add("州属", 80, HorizontalAlignment.Left)
                .Columns.Add("国家", 80, HorizontalAlignment.Left)
                .Columns.Add("创建在", 150, HorizontalAlignment.Left)
                .Columns.Add("更新在", 150, HorizontalAlignment.Left)
            ElseIf LC = 2 Then
                .Columns.Add("No", 50, HorizontalAlignment.Left)
                .Columns.Add("Nama Pelanggan", 250, HorizontalAlignment.Left)
                .Columns.Add("Tarikh Mendaftar", 100, HorizontalAlignment.Left)
                .Columns.Add("ID Kad", 120, HorizontalAlignment.Left)
                .Columns.Add("Tarikh Lahir", 80, HorizontalAlignment.Left)
                .Columns.Add("Jantina", 80, HorizontalAlignment.Left)
                .Columns.Add("No IC", 100, HorizontalAlignment.Left)
                .Columns.Add("Telefon Bimbit", 100, HorizontalAlignment.Left)
                .Columns.Add("Telefon Rumah", 100, HorizontalAlignment.Left)
                .Columns.Add("Telefon Pejabat", 100, HorizontalAlignment.Left)
                .Columns.Add("Diperkenal Oleh", 100, HorizontalAlignment.Left)
                .Columns.Add("Email", 150, HorizontalAlignment.Left)
                .Columns.Add("Bangsa", 80, HorizontalAlignment.Left)
                .Columns.Add("Bahasa", 120, HorizontalAlignment.Left)
                .Columns.Add("Agama", 100, HorizontalAlignment.Left)
                .Columns.Add("Alamat", 200, HorizontalAlignment.Left)
                .Columns.Add("Postcode", 80, HorizontalAlignment.Left)
                .Columns.Add("Bandar", 80, HorizontalAlignment.Left)
                .Columns.Add("Negeri", 80, HorizontalAlignment.Left)
                .Columns.Add("Negara", 80, HorizontalAlignment.Left)
                .Columns.Add("Ditambah Pada", 150, HorizontalAlignment.Left)
                .Columns.Add("Diupdate Pada", 150, HorizontalAlignment.Left)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Escape closes the form through the same path as the Close button.
    ''' </summary>
    Private Sub frmCustomerList_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                btnClose_Click(sender, e)
        End Select
    End Sub
    ''' <summary>
    ''' Order matters: LoadSorting must fill cboSortBy before its SelectedIndex is set to 0, and
    ''' both combo indexes must be set before DisplayRecord reads them.
    ''' </summary>
    Private Sub frmCustomerList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()
        LoadImageButton()
        InitListView()
        LoadSorting()

        cboSortBy.SelectedIndex = 0
        cboMember.SelectedIndex = 0

        ' The delete button is enabled or disabled here, once, from glDelete; nothing else in this
        ' form changes it.
        If glDelete Then
            btnDelete.Enabled = True
        Else
            btnDelete.Enabled = False
        End If

        DisplayRecord()
    End Sub

    ''' <summary>
    ''' The English branch is missing, so under English the form keeps its designed text.
    ''' </summary>
    Private Sub LoadLanguage()
        If LC = Language.Chinese Then
            Me.Text = "顾客目录"
            GroupBox1.Text = "顾客详细"
            Label1.Text = "顾客名字"
            Label3.Text = "身份证号码"
            Label5.Text = "手提电话"
            Label7.Text = "卡ID"
            Label8.Text = "排列于"
            Label12.Text = "会员类别"
            btnSearch.Text = "查找"
            btnNew.Text = "添新"
            btnEdit.Text = "更新"
            btnDelete.Text = "删除"
            btnPrint.Text = "打印"
            btnClose.Text = "关闭"
            btnPoint.Text = "分数"
        ElseIf LC = 2 Then
            Me.Text = "Senarai Pelanggan"
            GroupBox1.Text = "Butir-Butiran Pelanggan"
            Label1.Text = "Nama Pelanggan"
            btnSearch.Text = "Cari"
            btnNew.Text = "Tambah"
            btnEdit.Text = "Update"
            btnDelete.Text = "Memadam"
            btnPrint.Text = "Mencetak"
            btnClose.Text = "Tutup"
        End If
    End Sub

    Private Sub LoadImageButton()
        btnNew.Image = My.Resources.resImage.Add
        btnEdit.Image = My.Resources.resImage.Edit
        btnDelete.Image = My.Resources.resImage.Delete
        btnClose.Image = My.Resources.resImage.Close

        btnSearch.Image = My.Resources.resImage.Search
        btnPrint.Image = My.Resources.resImage.Print
        btnPoint.Image = My.Resources.resImage.Point
    End Sub

    ''' <summary>
    ''' The item order is a contract with DisplayRecord, which maps index 0 to 6 onto the name,
    ''' register date, card ID, birth date, gender, IC number and mobile phone sorts.
    ''' </summary>
    Private Sub LoadSorting()
        Try
            With cboSortBy
                If LC = Language.English Then
                    .Items.Add("Customer Name")
                    .Items.Add("Date Register")
                    .Items.Add("Card ID")
                    .Items.Add("DOB")
                    .Items.Add("Gender")
                    .Items.Add("IC No")
                    .Items.Add("Mobile Phone")

                ElseIf LC = Language.Chinese Then
                    .Items.Add("顾客名字")
                    .Items.Add("注册日期")
                    .Items.Add("卡ID")
                    .Items.Add("生日")
                    .Items.Add("性别")
                    .Items.Add("身份证号码")
                    .Items.Add("手提电话")
                ElseIf LC = 2 Then
                    .Items.Add("Nama Pelanggan")
                    .Items.Add("Tarikh Mendaftar")
                    .Items.Add("ID Kad")
                    .Items.Add("Tarikh Lahir")
                    .Items.Add("Jantina")
                    .Items.Add("No IC")
                    .Items.Add("Telefon Bimbit")
                End If
            End With
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "LoadSorting", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the query from the filter boxes, fetches into dv, then rebuilds lvwList from dv.
    ''' Blank boxes add no condition, so with every box empty and index 0 in both combos, all
    ''' customers not flagged as deleted are listed by name.
    ''' </summary>
    Sub DisplayRecord()
        Dim cn As OleDbConnection = Nothing
        Try
            Dim strCustomerName As String = txtCustomerName.Text.Trim
            Dim strICNo As String = txtICNo.Text.Trim
            Dim strMobilePhone As String = txtMobilePhone.Text.Trim
            Dim strCardId As String = txtCardID.Text.Trim
            Dim intMember As Integer = cboMember.SelectedIndex

            ' The self LEFT JOIN keeps customers with no referrer, or with a RefererID that
            ' matches no row, and gives them a null ReferBy. The joined referrer row is not
            ' filtered on IsDeleted, so a flagged referrer's name still shows.
            strSQL = "SELECT Customer.*,Customer_1.CustomerName AS ReferBy FROM Customer LEFT JOIN Customer AS Customer_1 ON Customer.RefererID = Customer_1.CustomerID WHERE Customer.IsDeleted = 0 "
            ' Each filter adds a positional ? placeholder. OleDb matches parameters by order, not
            ' by name, so these four checks must stay in the same order as the AddWithValue calls
            ' below.
            If strCustomerName <> String.Empty Then strSQL = strSQL & " AND Customer.CustomerName LIKE ? "
            If strICNo <> String.Empty Then strSQL = strSQL & " AND Customer.ICNo LIKE ? "
            If strMobilePhone <> String.Empty Then strSQL = strSQL & " AND Customer.MobilePhone LIKE ? "
            If strCardId <> String.Empty Then strSQL = strSQL & " AND Customer.CardID LIKE ? "
            ' Member index 0 adds no filter, 1 keeps customers with a card ID, and any higher
            ' index keeps those without one. The IS NULL test is needed because a null CardID does
            ' not satisfy Len(...) = 0.
            If intMember > 0 Then
                If intMember = 1 Then
                    strSQL = strSQL & " AND Len(Customer.CardID) > 0 "
                Else
                    strSQL = strSQL & " AND (Len(Customer.CardID) = 0  OR Customer.CardID IS NULL)"
                End If
            End If


            Dim strOrder As String = ""

            ' The index order follows LoadSorting. Gender sorts on the stored value, not on the
            ' translated label shown in the list.
            If cboSortBy.SelectedIndex = 0 Then
                strOrder = " ORDER BY Customer.CustomerName"
            ElseIf cboSortBy.SelectedIndex = 1 Then
                strOrder = " ORDER BY Customer.DateReg"
            ElseIf cboSortBy.SelectedIndex = 2 Then
                strOrder = " ORDER BY Customer.CardID "
            ElseIf cboSortBy.SelectedIndex = 3 Then
                ' This sorts by birth date: year, then month, then day, so 15/1/1980 lists before
                ' 3/12/1990.
                strOrder = " ORDER BY Customer.BYear,Customer.BMonth,Customer.BDay "
            ElseIf cboSortBy.SelectedIndex = 4 Then
                strOrder = " ORDER BY Customer.Gender "
            ElseIf cboSortBy.SelectedIndex = 5 Then
                strOrder = " ORDER BY Customer.ICNo "
            ElseIf cboSortBy.SelectedIndex = 6 Then
                strOrder = " ORDER BY Customer.MobilePhone "
            End If
            strSQL = strSQL & strOrder

            Dim ds As DataSet
            Dim da As OleDbDataAdapter

            cn = GetConnection()
            ds = New DataSet
            da = New OleDbDataAdapter(strSQL, cn)
            ' Each value is wrapped in % for a contains match. For example, name "Tan" with card
            ' "88" gives two placeholders, filled in order with "%Tan%" and "%88%".
            If strCustomerName <> String.Empty Then da.SelectCommand.Parameters.AddWithValue("?", "%" & strCustomerName & "%")
            If strICNo <> String.Empty Then da.SelectCommand.Parameters.AddWithValue("?", "%" & strICNo & "%")
            If strMobilePhone <> String.Empty Then da.SelectCommand.Parameters.AddWithValue("?", "%" & strMobilePhone & "%")
            If strCardId <> String.Empty Then da.SelectCommand.Parameters.AddWithValue("?", "%" & strCardId & "%")

            da.Fill(ds)
            ' dv keeps a reference to the filled table, which the later handlers read after ds and
            ' da are disposed below.
            dv = ds.Tables(0).DefaultView

            ds.Dispose()
            da.Dispose()
            cn.Close()

            Dim i As Integer
            Dim itmx As ListViewItem
            Dim item As ListViewItem.ListViewSubItem
            ' The list is cleared before the refill, so a fetch that returns no rows leaves it
            ' empty.
            lvwList.Items.Clear()

            If dv.Count > 0 Then
                For i = 0 To dv.Count - 1
                    itmx = New ListViewItem
                    ' The first column is a 1-based position that restarts on each fetch, not a
                    ' stored ID.
                    itmx.Text = (i + 1).ToString

                    item = New ListViewItem.ListViewSubItem
                    item.Text = ProcessNull.GetString(dv.Item(i).Row("CustomerName"))
                    itmx.SubItems.Add(item)

                    item = New ListViewItem.ListViewSubItem
                    ' A null DateReg makes CDate throw. The fill then stops at that row, the
                    ' earlier rows stay in the list, and the error is shown. The same holds for
                    ' CreatedOn and UpdatedOn.
                    item.Text = DisplayDate(CDate(dv.Item(i).Row("DateReg")))
                    itmx.SubItems.Add(item)

                    item = New ListViewItem.ListViewSubItem
                    item.Text = ProcessNull.GetString(dv.Item(i).Row("CardID"))
                    itmx.SubItems.Add(item)

                    Dim strBirth As String = ""
                    ' The fields are joined day first. For example, BDay 15, BMonth 1 and BYear
                    ' 1980 give "15/1/1980", so ProcessNull.GetString receives a string that is
                    ' already built, not a database field.
                    strBirth = dv.Item(i).Row("BDay") & "/" & dv.Item(i).Row("BMonth") & "/" & dv.Item(i).Row("BYear")
                    item = New ListViewItem.ListViewSubItem
                    item.Text = ProcessNull.GetString(strBirth)
                    itmx.SubItems.Add(item)

                    Dim sex As String = ""
                    ' With LC 1 and 2, any value other than "Male", empty included, shows the
                    ' female label.
                    If LC = Language.English Then
                        sex = ProcessNull.GetString(dv.Item(i).Row("Gender"))
                    ElseIf LC = Language.Chinese Then
                        If ProcessNull.GetString(dv.Item(i).Row("Gender")) = "Male" Then
                            sex = "男生"
                        Else
                            sex = "女生"
                        End If
                    ElseIf LC = 2 Then
                        If ProcessNull.GetString(dv.Item(i).Row("Gender")) = "Male" Then
                            sex = "Lelaki"
                        Else
                            sex = "Perempuan"
                        End If
                    End If
                    item = New ListViewItem.ListViewSubItem
                    item.Text = sex
                    itmx.SubItems.Add(item)

                    item = New ListViewItem.ListViewSubItem
                    item.Text = ProcessNull.GetString(dv.Item(i).Row("ICNo"))
                    itmx.SubItems.Add(item)

                    item = New ListViewItem.ListViewSubItem
                    item.Text = ProcessNull.GetString(dv.Item(i).Row("MobilePhone"))
                    itmx.SubItems.Add(item)

                    item = New ListViewItem.ListViewSubItem
                    item.Text = ProcessNull.GetString(dv.Item(i).Row("HomePhone"))
                    itmx.SubItems.Add(item)

                    item = New ListViewItem.ListViewSubItem
                    item.Text = ProcessNull.GetString(dv.Item(i).Row("OfficePhone"))
                    itmx.SubItems.Add(item)

                    item = New ListViewItem.ListViewSubItem
                    ' ReferBy comes from the joined referrer row, not from the Customer table
                    ' itself.
                    item.Text = ProcessNull.GetString(dv.Item(i).Row("ReferBy"))
                    itmx.SubItems.Add(item)

                    item = New ListViewItem.ListViewSubItem
                    item.Text = ProcessNull.GetString(dv.Item(i).Row("Email"))
                    itmx.SubItems.Add(item)

                    item = New ListViewItem.ListViewSubItem
                    item.Text = ProcessNull.GetString(dv.Item(i).Row("Races"))
                    itmx.SubItems.Add(item)

                    item = New ListViewItem.ListViewSubItem
                    item.Text = ProcessNull.GetString(dv.Item(i).Row("PreferLanguage"))
                    itmx.SubItems.Add(item)

                    item = New ListViewItem.ListViewSubItem
                    item.Text = ProcessNull.GetString(dv.Item(i).Row("Religion"))
                    itmx.SubItems.Add(item)

                    item = New ListViewItem.ListViewSubItem
                    item.Text = ProcessNull.GetString(dv.Item(i).Row("Address"))
                    itmx.SubItems.Add(item)

                    item = New ListViewItem.ListViewSubItem
                    item.Text = ProcessNull.GetString(dv.Item(i).Row("PostCode"))
                    itmx.SubItems.Add(item)

                    item = New ListViewItem.ListViewSubItem
                    item.Text = ProcessNull.GetString(dv.Item(i).Row("City"))
                    itmx.SubItems.Add(item)

                    item = New ListViewItem.ListViewSubItem
                    item.Text = ProcessNull.GetString(dv.Item(i).Row("State"))
                    itmx.SubItems.Add(item)

                    item = New ListViewItem.ListViewSubItem
                    item.Text = ProcessNull.GetString(dv.Item(i).Row("Country"))
                    itmx.SubItems.Add(item)

                    item = New ListViewItem.ListViewSubItem
                    item.Text = DisplayDateTime(CDate(dv.Item(i).Row("CreatedOn")))
                    itmx.SubItems.Add(item)

                    item = New ListViewItem.ListViewSubItem
                    item.Text = DisplayDateTime(CDate(dv.Item(i).Row("UpdatedOn")))
                    itmx.SubItems.Add(item)

                    lvwList.Items.Add(itmx)
                Next
            End If
            ' The refill leaves no row selected, so Edit and Points stay off until
            ' lvwList_SelectedIndexChanged turns them on again.
            btnEdit.Enabled = False
            btnPoint.Enabled = False
        Catch ex As Exception
            If cn IsNot Nothing Then cn.Close()
            ErrorLog.ShowError(Me.Name, "DisplayRecord", ex.Source, ex.Message)
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        DisplayRecord()
    End Sub

    Private Sub lvwList_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwList.ItemActivate
        OpenRecord()
    End Sub

    ''' <summary>
    ''' Opens the edit dialog for the focused row. Any error, such as no focused item, is shown.
    ''' </summary>
    Private Sub OpenRecord()
        Try
            ' The focused item, not the checked items, picks the customer. With no focused item
            ' this throws, and the Catch shows the error.
            Dim intIndex As Integer = lvwList.FocusedItem.Index
            Dim intCustomerID As Integer = dv(intIndex).Item("CustomerID")

            ' The caller, edit mode and CustomerID are all set before NewLoading and
            ' DisplayDetails run, and ShowDialog then blocks until the dialog closes.
            Dim frmEdit As New frmCustomer_New
            frmEdit.m_frmCaller = Me
            frmEdit.modeAdd = False
            frmEdit.CustomerID = intCustomerID
            frmEdit.NewLoading()
            frmEdit.DisplayDetails()
            frmEdit.StartPosition = FormStartPosition.CenterScreen
            frmEdit.ShowDialog()
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "OpenRecord", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Edit and Points follow whether any row is selected.
    ''' </summary>
    Private Sub lvwList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwList.SelectedIndexChanged
        If lvwList.SelectedItems.Count > 0 Then
            btnEdit.Enabled = True
            btnPoint.Enabled = True
        Else
            btnEdit.Enabled = False
            btnPoint.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The add path sets only m_frmCaller before NewLoading; modeAdd and CustomerID keep whatever
    ''' values frmCustomer_New starts with.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Dim frmAdd As New frmCustomer_New
        frmAdd.m_frmCaller = Me
        frmAdd.NewLoading()
        frmAdd.StartPosition = FormStartPosition.CenterScreen
        frmAdd.ShowDialog()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        OpenRecord()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' The list is fetched again only when DeleteRecord returns True, so a "No" answer leaves
        ' it untouched.
        If DeleteRecord() Then DisplayRecord()
    End Sub

    ''' <summary>
    ''' Returns True after a confirmed delete pass, even when every checked row was kept, and after
    ''' an error, which is shown, as rows flagged before it stay flagged. It returns False on "No".
    ''' </summary>
    Private Function DeleteRecord()
        Dim cn As OleDbConnection = Nothing
        Try
            Dim intCustomerID As Integer

            Dim result As DialogResult
            ' If LC matches no branch, result keeps its default of 0, which is not Yes, so nothing
            ' is deleted and False is returned.
            If LC = Language.English Then
                result = ShowYesNo("Do You Want To Delete These Customer?", "Delete Customer")
            ElseIf LC = Language.Chinese Then
                result = ShowYesNo("您确定要删除这些顾客?", "删除顾客")
            ElseIf LC = 2 Then
                result = ShowYesNo("Kamu Pasti Nak Memadam Pelanggan?", "Memadam Pelanggan")
            End If

            If result = Windows.Forms.DialogResult.Yes Then
                cn = GetConnection()
                Dim i As Integer

                ' Deletion acts on the checked rows, not the selected one. The loop assumes list
                ' item i was built from dv row i, which holds only while the list is filled
                ' straight from dv; a fill stopped early leaves fewer items than rows.
                For i = 0 To lvwList.Items.Count - 1
                    If lvwList.Items(i).Checked Then
                        intCustomerID = dv.Item(i).Item("CustomerID")
                        ' Any PointTrans row blocks the delete, and so does an error in the count
                        ' (shown), so a customer with point history always stays. Checked rows
                        ' with history are skipped without a message.
                        If CanDelete(intCustomerID) Then
                            ' Deletion only sets IsDeleted to 1, and DisplayRecord's IsDeleted = 0
                            ' filter then hides the row. The ID is an Integer, so it is written
                            ' straight into the SQL text.
                            strSQL = "UPDATE Customer SET IsDeleted = 1 WHERE CustomerID = " & intCustomerID
                            Dim cmm As New OleDbCommand(strSQL, cn)
                            cmm.ExecuteNonQuery()
                            cmm.Dispose()
                        End If
                    End If
                Next
                ' The connection is closed once, after all the checked rows have been handled;
                ' each CanDelete call uses a connection of its own.
                cn.Close()
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            If cn IsNot Nothing Then cn.Close()
            ErrorLog.ShowError(Me.Name, "DeleteRecord", ex.Source, ex.Message)
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when the PointTrans count for the customer is zero. Any row, or any error,
    ''' gives False; for example, 3 transactions give False.
    ''' </summary>
    Private Function CanDelete(ByVal CustomerID As Integer)
        Dim iCount As Integer
        Dim cn As OleDbConnection = Nothing

        Try
            cn = GetConnection
            ' COUNT(*) always yields exactly one row, so ExecuteScalar returns a number even for a
            ' customer with no transactions.
            strSQL = "SELECT COUNT(*) AS CNT FROM PointTrans WHERE CustomerID = " & CustomerID
            iCount = 0

            Dim cmm As New OleDbCommand(strSQL, cn)
            iCount = cmm.ExecuteScalar
            cmm.Dispose()
            cn.Close()

            If iCount > 0 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            If cn IsNot Nothing Then cn.Close()
            ErrorLog.ShowError(Me.Name, "CanDelete", ex.Source, ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Opens the points window for the focused row's customer, passing both its ID and name. A null
    ''' CustomerName would make the String assignment throw, which the Catch shows.
    ''' </summary>
    Private Sub btnPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPoint.Click
        Try
            Dim intIndex As Integer = lvwList.FocusedItem.Index
            Dim intCustomerID As Integer = dv.Item(intIndex).Item("CustomerID")
            Dim strCustomerName As String = dv.Item(intIndex).Item("CustomerName")

            ' When IsMdiChildExist returns True for "frmCustomerPoint", nothing is opened and the
            ' click does nothing.
            If Not IsMdiChildExist(Me, "frmCustomerPoint") Then
                Dim frm As New frmCustomerPoint
                frm.CustomerID = intCustomerID
                frm.txtCustomerName.Text = strCustomerName
                ShowMdiForm(frm)
            End If
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "btnPoint_Click", ex.Source, ex.Message)
        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintReport()
    End Sub
    ''' <summary>
    ''' Builds its own query rather than reusing dv. It applies only the customer name filter,
    ''' always sorts by name, and ignores the IC, phone, card, membership and sort choices.
    ''' </summary>
    Private Sub PrintReport()
        Dim cn As OleDbConnection = Nothing
        Try
            Dim fReportViewer As New frmReportViewer
            Dim ds As DataSet
            Cursor = Cursors.WaitCursor
            fReportViewer.WindowState = FormWindowState.Maximized

            cn = GetConnection

            Dim strCustomerName As String = txtCustomerName.Text.Trim
            ' Point is the sum of collected points minus the sum of used points, so 120 collected
            ' and 20 used gives 100. A side with no rows counts as 0.
            strSQL = "SELECT Customer.*,Customer_1.CustomerName AS ReferBy,(SELECT IIF(SUM(PointTotal) > 0, SUM(PointTotal), 0) FROM PointTrans WHERE PointTrans.CustomerID = Customer.CustomerID AND PCollect = True) - (SELECT IIF(SUM(PointTotal) > 0, SUM(PointTotal), 0) FROM PointTrans WHERE PointTrans.CustomerID = Customer.CustomerID AND PCollect = False) AS Point FROM Customer LEFT JOIN Customer AS Customer_1 ON Customer.RefererID = Customer_1.CustomerID WHERE Customer.IsDeleted = 0 "
            If strCustomerName <> String.Empty Then strSQL = strSQL & " AND Customer.CustomerName LIKE ? "
            strSQL = strSQL & " ORDER BY Customer.CustomerName"

            ' The typed dsCustomerList is filled under the table name "Customer", which is the
            ' table the report's data source is bound to through SetDataSource.
            ds = New dsCustomerList
            Dim da As New OleDbDataAdapter(strSQL, cn)
            If strCustomerName <> String.Empty Then da.SelectCommand.Parameters.AddWithValue("?", "%" & strCustomerName & "%")
            da.Fill(ds, "Customer")

            Dim strPath As String = Application.StartupPath
            ' When LoadReport returns False, no viewer is shown and no message is raised here; the
            ' connection and cursor are still reset below.
            If fReportViewer.LoadReport(strPath & "\Reports\CustomerList.rpt") Then
                fReportViewer.m_rpt.Load(strPath & "\Reports\CustomerList.rpt")
                fReportViewer.m_rpt.SetDataSource(ds)
                fReportViewer.cvwReport.ReportSource = fReportViewer.m_rpt
                fReportViewer.cvwReport.Refresh()
                fReportViewer.cvwReport.ShowRefreshButton = False
                fReportViewer.Show()
                fReportViewer.DisplayReport()
            End If

            ' The rows were already copied into ds by Fill, so closing the connection after the
            ' viewer opens does not affect the report.
            cn.Close()

            Cursor = Cursors.Default
        Catch ex As Exception
            ' The cursor is reset on the error path as well, so a failed report does not leave the
            ' wait cursor showing.
            Cursor = Cursors.Default
            If cn IsNot Nothing Then cn.Close()
            ErrorLog.ShowError(Me.Name, "PrintReport", ex.Source, ex.Message)
        End Try
    End Sub

End Class
