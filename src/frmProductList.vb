''' <summary>
''' Shows products in a checkbox list view, optionally filtered by part of a product name, and opens
''' a detail form to add or edit them. Loading the form sets the captions, button images and
''' columns, then fills the list through DisplayRecord. DisplayRecord also refreshes the shared
''' DataView dv, adding list rows in the same order as dv's rows. Editing and deleting use a row's
''' index to look up its ProductID in dv, so the list must be reloaded after any change to keep the
''' two aligned. Editing acts on the focused row, while deleting acts on every checked row.
''' </summary>
Public Class frmProductList
    ''' <summary>
    ''' Holds the last query result. Row i of lvwList is built from dv(i), so list indexes are used
    ''' directly as dv indexes.
    ''' </summary>
    Dim dv As DataView
    Private Sub InitListView()
        With Me.lvwList
            .AllowColumnReorder = True
            .View = View.Details
            .HideSelection = False
            .FullRowSelect = True
            .MultiSelect = False
            .CheckBoxes = True
            .HideSelection = False
            .GridLines = True
            ' The column headers depend on LC: English, Chinese, or the value 2. For any other
            ' value no columns are added. In every branch the column order matches the order in
            ' which DisplayRecord adds sub-items.
            If LC = Language.English Then
                .Columns.Add("No.", 50, HorizontalAlignment.Left)
                .Columns.Add("Brand Name", 150, HorizontalAlignment.Left)
                .Columns.Add("Product Name", 250, HorizontalAlignment.Left)
                .Columns.Add("Point", 80, HorizontalAlignment.Left)
                .Columns.Add("Created On", 150, HorizontalAlignment.Left)
                .Columns.Add("Updated On", 150, HorizontalAlignment.Left)
            ElseIf LC = Language.Chinese Then
                .Columns.Add("编号", 50, HorizontalAlignment.Left)
                .Columns.Add("品牌", 150, HorizontalAlignment.Left)
                .Columns.Add("货品名字", 250, HorizontalAlignment.Left)
                .Columns.Add("分数", 80, HorizontalAlignment.Left)
                .Columns.Add("创建在", 150, HorizontalAlignment.Left)
                .Columns.Add("更新在", 150, HorizontalAlignment.Left)
            ElseIf LC = 2 Then
                .Columns.Add("No", 50, HorizontalAlignment.Left)
                .Columns.Add("Nama Jenama", 150, HorizontalAlignment.Left)
                .Columns.Add("Nama Produk", 250, HorizontalAlignment.Left)
                .Columns.Add("Mata", 80, HorizontalAlignment.Left)
                .Columns.Add("Ditambah Pada", 150, HorizontalAlignment.Left)
                .Columns.Add("Diupdate Pada", 150, HorizontalAlignment.Left)
            End If
        End With
    End Sub

    Private Sub frmProductList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape goes through the Close button's handler, so both paths close the form the
                ' same way.
                btnClose_Click(sender, e)
        End Select
    End Sub

    Private Sub frmProductList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The columns are built before DisplayRecord runs, because each row's sub-items fill the
        ' columns by position.
        LoadLanguage()
        LoadImageButton()
        InitListView()
        DisplayRecord()
        ' Delete is enabled only when glDelete is True. New, Edit and Search are not affected by
        ' it.
        If glDelete = True Then
            btnDelete.Enabled = True
        Else
            btnDelete.Enabled = False
        End If

    End Sub

    Private Sub LoadLanguage()
        ' Only the Chinese setting replaces the captions. Any other LC keeps the designer's text.
        If LC = Language.Chinese Then
            Me.Text = "货品目录"
            GroupBox1.Text = "货品详细"
            Label1.Text = "货品名字"

            btnSearch.Text = "查找"
            btnNew.Text = "添新"
            btnEdit.Text = "更新"
            btnDelete.Text = "删除"
            btnClose.Text = "关闭"
        End If
    End Sub
    Private Sub LoadImageButton()

        btnNew.Image = My.Resources.resImage.Add
        btnEdit.Image = My.Resources.resImage.Edit
        btnDelete.Image = My.Resources.resImage.Delete
        btnClose.Image = My.Resources.resImage.Close

        btnSearch.Image = My.Resources.resImage.Search
    End Sub

    Public Sub DisplayRecord()
        Dim cn As OleDb.OleDbConnection = Nothing
        Try
            Dim strProduct As String = txtProductName.Text.Trim
            ' The base condition is always true for normal IDs and gives the optional AND clause
            ' something to attach to.
            strSQL = "SELECT * FROM Product WHERE ProductID > 0 "

            If strProduct <> String.Empty Then
                strSQL &= " AND ProductName LIKE ? "
            End If
            strSQL &= " ORDER BY BrandName,ProductName"

            cn = GetConnection()
            Dim ds As DataSet = New DataSet()
            Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(strSQL, cn)
            If strProduct <> String.Empty Then
                ' The search text is wrapped in wildcards, so "cola" matches "Diet Cola 500ml"
                ' anywhere in the name.
                da.SelectCommand.Parameters.AddWithValue("?", "%" & strProduct & "%")
            End If

            da.Fill(ds)
            dv = ds.Tables(0).DefaultView
            ds.Dispose()
            da.Dispose()
            cn.Close()

            lvwList.Items.Clear()
            If dv.Count > 0 Then
                For i As Integer = 0 To dv.Count - 1
                    Dim lvwItem As New ListViewItem
                    ' The first column shows a 1-based running number, not the ProductID. For
                    ' example, the third row shown reads "3".
                    lvwItem.Text = (i + 1).ToString

                    Dim lvwSubItemBrandName As New ListViewItem.ListViewSubItem
                    lvwSubItemBrandName.Text = GetString(dv(i).Row("BrandName"))
                    lvwItem.SubItems.Add(lvwSubItemBrandName)

                    Dim lvwSubItemProductName As New ListViewItem.ListViewSubItem
                    lvwSubItemProductName.Text = GetString(dv(i).Row("ProductName"))
                    lvwItem.SubItems.Add(lvwSubItemProductName)

                    Dim lvwSubItemPoint As New ListViewItem.ListViewSubItem
                    lvwSubItemPoint.Text = GetString(dv(i).Row("Point"))
                    lvwItem.SubItems.Add(lvwSubItemPoint)

                    Dim lvwSubItemCreatedOn As New ListViewItem.ListViewSubItem
                    ' CDate throws on a DBNull date. Control then jumps to the Catch, leaving the
                    ' rows added so far in the list.
                    lvwSubItemCreatedOn.Text = DisplayDateTime(CDate(dv(i).Row("CreatedOn")))
                    lvwItem.SubItems.Add(lvwSubItemCreatedOn)

                    Dim lvwSubItemUpdatedOn As New ListViewItem.ListViewSubItem
                    lvwSubItemUpdatedOn.Text = DisplayDateTime(CDate(dv(i).Row("UpdatedOn")))
                    lvwItem.SubItems.Add(lvwSubItemUpdatedOn)

                    lvwList.Items.Add(lvwItem)
                Next
            End If
            ' The list was just rebuilt with nothing selected, so Edit stays off until
            ' SelectedIndexChanged turns it back on.
            btnEdit.Enabled = False
        Catch ex As Exception
            If cn IsNot Nothing Then cn.Close()
            ShowError(Me.Name, "DisplayRecord", ex.Source, ex.Message)
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Dim fProduct_New As New frmProduct_New
        fProduct_New.m_frmCaller = Me
        ' Brands are loaded before the dialog opens, and the dialog is disposed once its modal
        ' loop returns.
        fProduct_New.LoadBrand()
        fProduct_New.StartPosition = FormStartPosition.CenterScreen
        fProduct_New.ShowDialog()
        fProduct_New.Dispose()

    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        OpenRecord()
    End Sub
    Private Sub OpenRecord()
        Try
            ' If no item is focused, FocusedItem is Nothing. The resulting exception is reported
            ' by the Catch and no form opens.
            Dim iIndex As Integer = lvwList.FocusedItem.Index
            Dim iProductID As Integer = dv.Item(iIndex).Item("ProductID")

            Dim fProduct_New As New frmProduct_New
            fProduct_New.m_frmCaller = Me
            ' Edit mode and the ID must be set before DisplayDetails, which loads the existing
            ' record into the form.
            fProduct_New.modeAdd = False
            fProduct_New.ProductID = iProductID
            fProduct_New.LoadBrand()
            fProduct_New.DisplayDetails()
            fProduct_New.StartPosition = FormStartPosition.CenterScreen
            fProduct_New.ShowDialog()
            fProduct_New.Dispose()
        Catch ex As Exception
            ShowError(Me.Name, "OpenRecord", ex.Source, ex.Message)
        End Try

    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Deleting uses checked boxes, not the selection. With none checked, only a warning is
        ' shown. The Else branch covers Chinese and any other LC value.
        If lvwList.CheckedItems.Count = 0 Then
            If LC = Language.English Then
                ShowWarning("Please Select Record To Delete", "Delete Record")
            ElseIf LC = 2 Then
                ShowWarning("Sila Pilih Rekod Untuk Dipadam", "Memadam Rekod")
            Else
                ShowWarning("请选择记录给删除", "删除记录")
            End If
        Else
            ' The list is reloaded after a delete so that list indexes and dv rows match again.
            If DeleteRecord() = True Then
                DisplayRecord()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns False only when the user does not confirm. It returns True both after the loop
    ''' finishes and after an error, so the caller reloads in either case.
    ''' </summary>
    Private Function DeleteRecord()
        Dim cn As OleDb.OleDbConnection = Nothing
        Try
            Dim iIndex As Integer
            Dim result As DialogResult
            If LC = Language.English Then
                result = ShowYesNo("Do You Want To Delete These Products?", "Delete Products")
            ElseIf LC = Language.Chinese Then
                result = ShowYesNo("您确定要删除这些货品?", "删除货品")
            ElseIf LC = 2 Then
                result = ShowYesNo("Kamu Pasti Nak Memadam Produk?", "Memadam Produk")
            End If

            ' If LC matches none of the three branches, result keeps its default value, which is
            ' not Yes, so nothing is deleted.
            If result = Windows.Forms.DialogResult.Yes Then
                cn = GetConnection()
                ' Each checked product is deleted with its own command. If one delete throws, the
                ' earlier ones remain, the error is shown and the list is reloaded all the same.
                For iIndex = 0 To lvwList.Items.Count - 1
                    If lvwList.Items(iIndex).Checked Then
                        ' The loop runs over list items, whose positions equal dv's. If rows 1 and
                        ' 3 are checked, the ProductIDs of dv(0) and dv(2) are deleted.
                        Dim iProductID As Integer = dv.Item(iIndex).Item("ProductID")
                        strSQL = "DELETE FROM Product WHERE ProductID = " & iProductID
                        Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand(strSQL, cn)
                        cm.ExecuteNonQuery()
                        cm.Dispose()
                    End If
                Next
                cn.Close()
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            If cn IsNot Nothing Then cn.Close()
            ShowError(Me.Name, "DeleteRecord", ex.Source, ex.Message)
            ' Returning True makes the caller reload the list, which then shows which deletes took
            ' effect.
            Return True
        End Try
    End Function

    Private Sub lvwList_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwList.ItemActivate
        ' Activating a row, for example by double-clicking it, uses the same path as the Edit
        ' button.
        OpenRecord()
    End Sub

    Private Sub lvwList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwList.SelectedIndexChanged
        If lvwList.SelectedItems.Count > 0 Then
            btnEdit.Enabled = True
        Else
            btnEdit.Enabled = False
        End If
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Runs the query again with the current text box contents. An empty box lists all
        ' products.
        DisplayRecord()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


End Class
