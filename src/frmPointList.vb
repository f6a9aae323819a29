''' <summary>
''' Lists customer point transactions that match a date range, a card ID and a collect/redeem
''' status, and lets the user edit, delete, preview a report or print receipts. DisplayRecord runs
''' the query, keeps the result in the dv field and rebuilds the list view from it. OpenRecord and
''' DeleteRecord then treat a list item's position as a row number in dv, so the list and dv must
''' stay in the same order. Load must call InitListView before DisplayRecord so the columns exist.
''' PrintReport and PrintPointDetails do not reuse dv; each builds its own query from the filter
''' controls.
''' </summary>
Public Class frmPointList
    ''' <summary>
    ''' Result of the last DisplayRecord query. List item i is built from dv row i because items are
    ''' added in dv order, and the edit and delete code depends on that match.
    ''' </summary>
    Dim dv As DataView

    ''' <summary>
    ''' Creates the columns in the same order in which DisplayRecord adds subitems: the running
    ''' number, then eleven data columns. Adding or removing a subitem there needs a matching column
    ''' here.
    ''' </summary>
    Private Sub InitListView()
        With lvwList
            .AllowColumnReorder = True
            .View = View.Details
            .HideSelection = False
            .FullRowSelect = True
            .MultiSelect = False
            ' Check boxes and selection are separate. Checked items are what DeleteRecord removes,
            ' while the selected or focused item is what Edit opens.
            .CheckBoxes = True
            .HideSelection = False
            .GridLines = True
            If LC = Language.English Then
                .Columns.Add("No.", 50, HorizontalAlignment.Left)
                .Columns.Add("Customer Name", 250, HorizontalAlignment.Left)
                .Columns.Add("IC No", 100, HorizontalAlignment.Left)
                .Columns.Add("Mobile Phone", 100, HorizontalAlignment.Left)
                .Columns.Add("Date", 100, HorizontalAlignment.Left)
                .Columns.Add("Point Status", 100, HorizontalAlignment.Left)
                .Columns.Add("Services Point", 120, HorizontalAlignment.Left)
                .Columns.Add("Product Point", 120, HorizontalAlignment.Left)
                .Columns.Add("Point Total", 80, HorizontalAlignment.Left)
                .Columns.Add("Remarks", 150, HorizontalAlignment.Left)
                .Columns.Add("Created On", 150, HorizontalAlignment.Left)
                .Columns.Add("Updated On", 150, HorizontalAlignment.Left)
            ElseIf LC = Language.Chinese Then
                .Columns.Add("编号", 50, HorizontalAlignment.Left)
                .Columns.Add("顾客名字", 250, HorizontalAlignment.Left)
                .Columns.Add("身份证号码", 100, HorizontalAlignment.Left)
                .Columns.Add("手提电话", 100, HorizontalAlignment.Left)
                .Columns.Add("日期", 100, HorizontalAlignment.Left)
                .Columns.Add("分数状况", 100, HorizontalAlignment.Left)
                .Columns.Add("服务分数", 120, HorizontalAlignment.Left)
                .Columns.Add("货品分数", 120, HorizontalAlignment.Left)
                .Columns.Add("分数", 80, HorizontalAlignment.Left)
                .Columns.Add("摘要", 150, HorizontalAlignment.Left)
                .Columns.Add("创建在", 150, HorizontalAlignment.Left)
                .Columns.Add("更新在", 150, HorizontalAlignment.Left)
            End If

        End With
    End Sub

    ''' <summary>
    ''' Escape closes the form through the same handler as the Close button.
    ''' </summary>
    Private Sub frmPointList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                btnClose_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' The steps run in this order: captions, button images, the default status filter, the
    ''' columns, then the first query.
    ''' </summary>
    Private Sub frmPointList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call LoadLanguage()

        Call LoadImageButton()

        ' Index 0 means every status, because DisplayRecord adds a PCollect condition only for
        ' indexes 1 and 2.
        cboPointStatus.SelectedIndex = 0

        Call InitListView()

        Call DisplayRecord()

        ' The Delete button follows the glDelete flag, which is read only once, when the form
        ' loads.
        If glDelete Then
            Me.btnDelete.Enabled = True
        Else
            Me.btnDelete.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Only the Chinese and LC = 2 branches change captions; for English the existing captions
    ''' stay. The LC = 2 branch sets fewer controls than the Chinese one.
    ''' </summary>
    Private Sub LoadLanguage()

        If LC = Language.Chinese Then
            Me.Text = "顾客分数目录"
            Me.GroupBox1.Text = "顾客分数详细"
            Me.Label2.Text = "日期由"
            Me.Label7.Text = "到"
            Me.Label1.Text = "顾客名字"
            Me.Label6.Text = "分数状况"
            Me.btnSearch.Text = "查找"
            Me.btnNew.Text = "添新"
            Me.btnEdit.Text = "更新"
            Me.btnDelete.Text = "删除"
            Me.btnPreview.Text = "浏览打印"
            Me.btnPrint.Text = "打印"
            Me.btnClose.Text = "关闭"

        ElseIf LC = 2 Then
            Me.Text = "Senarai Pelanggan"
            Me.GroupBox1.Text = "Butir-Butiran Pelanggan"
            Me.Label1.Text = "Nama Pelanggan"
            Me.btnSearch.Text = "Cari"
            Me.btnNew.Text = "Tambah"
            Me.btnEdit.Text = "Update"
            Me.btnDelete.Text = "Memadam"
            Me.btnPreview.Text = "Mencetak"
            Me.btnClose.Text = "Tutup"
        End If

    End Sub

    Private Sub LoadImageButton()
        Me.btnNew.Image = My.Resources.resImage.Add
        Me.btnEdit.Image = My.Resources.resImage.Edit
        Me.btnDelete.Image = My.Resources.resImage.Delete
        Me.btnClose.Image = My.Resources.resImage.Close
        Me.btnSearch.Image = My.Resources.resImage.Search
        Me.btnPreview.Image = My.Resources.resImage.Print
        Me.btnPrint.Image = My.Resources.resImage.Print
    End Sub

    ''' <summary>
    ''' The query joins each transaction to its customer and keeps only customers with IsDeleted =
    ''' 0. It then adds optional conditions in this order: the date range unless chkAll is checked,
    ''' the card ID, and the collect flag. Rows come back ordered by PointDate.
    ''' </summary>
    Public Sub DisplayRecord()
        Dim ds As DataSet
        Dim ADO As OleDb.OleDbDataAdapter
        Dim cnPoint As OleDb.OleDbConnection
        Dim lvwItem As ListViewItem
        Dim lvwSubItem As ListViewItem.ListViewSubItem
        Dim strCardID, strFromDate, strToDate, strPointStatus As String
        Dim intPointStatus As Integer
        Dim i As Integer
        Dim pointTotal As Decimal

        Try
            ' The range covers whole days, from midnight on the start date to 23:59:59 on the end
            ' date. For example, a range of 1 to 3 March includes every transaction on 3 March.
            strFromDate = FormatSQLDateTime(dtpDateFrom.Value, "00:00:00")
            strToDate = FormatSQLDateTime(dtpDateTo.Value, "23:59:59")
            strCardID = txtCardID.Text.Trim
            intPointStatus = cboPointStatus.SelectedIndex

            ' strSQL is not declared in this method, so this overwrites a variable that other
            ' methods of the form, such as DeleteRecord, also assign.
            strSQL = "SELECT PointTrans.*, Customer.CustomerName,Customer.ICNo,Customer.MobilePhone " & _
                        "FROM PointTrans INNER JOIN Customer ON PointTrans.CustomerID = Customer.CustomerID " & _
                        "WHERE Customer.IsDeleted = 0 "

            If chkAll.Checked = False Then
                ' Dates are written straight into the SQL between # delimiters, the date literal
                ' form of Access/Jet SQL.
                strSQL = strSQL & " AND PointDate BETWEEN #" & strFromDate & "# AND #" & strToDate & "# "
            End If

            If strCardID <> String.Empty Then
                ' OLE DB matches ? placeholders by position, not by name. This is the query's only
                ' placeholder, and the parameter added below is added under the same condition, so
                ' the two always match up.
                strSQL = strSQL & " AND Customer.CardID =  ? "
            End If

            ' Index 1 keeps collected points (PCollect True) and index 2 keeps redemptions. Any
            ' other index adds no condition.
            If intPointStatus = 1 Then
                strSQL = strSQL & " AND PointTrans.PCollect = True "
            ElseIf intPointStatus = 2 Then
                strSQL = strSQL & " AND PointTrans.PCollect = False "
            End If

            strSQL = strSQL & " ORDER BY PointDate"

            cnPoint = GetConnection()
            ds = New DataSet
            ADO = New OleDb.OleDbDataAdapter(strSQL, cnPoint)
            If strCardID <> String.Empty Then
                ADO.SelectCommand.Parameters.AddWithValue("@CardID", strCardID)
            End If
            ADO.Fill(ds)
            ' dv still holds the table's rows after ds is disposed, so the later edit and delete
            ' code can read from it.
            dv = ds.Tables(0).DefaultView
            ds.Dispose()
            ADO.Dispose()
            cnPoint.Close()
            ' The list is cleared before the rows are added, so a search with no matches shows an
            ' empty list instead of the previous results.
            lvwList.Items.Clear()

            If dv.Count > 0 Then
                For i = 0 To dv.Count - 1
                    lvwItem = New ListViewItem()
                    ' The No. column is a 1-based running number, not a stored ID: row i shows i +
                    ' 1.
                    lvwItem.Text = (i + 1).ToString

                    lvwSubItem = New ListViewItem.ListViewSubItem()
                    lvwSubItem.Text = ProcessNull.GetString(dv.Item(i).Row("CustomerName"))
                    lvwItem.SubItems.Add(lvwSubItem)

                    lvwSubItem = New ListViewItem.ListViewSubItem()
                    lvwSubItem.Text = ProcessNull.GetString(dv.Item(i).Row("ICNo"))
                    lvwItem.SubItems.Add(lvwSubItem)

                    lvwSubItem = New ListViewItem.ListViewSubItem()
                    lvwSubItem.Text = ProcessNull.GetString(dv.Item(i).Row("MobilePhone"))
                    lvwItem.SubItems.Add(lvwSubItem)

                    lvwSubItem = New ListViewItem.ListViewSubItem()
                    lvwSubItem.Text = DisplayDate(dv.Item(i).Row("PointDate"))
                    lvwItem.SubItems.Add(lvwSubItem)

                    ' The status text is English in every language. Any PCollect value that
                    ' GetBoolean turns into False shows "Redeem Point".
                    strPointStatus = "Collect Point"
                    If ProcessNull.GetBoolean(dv.Item(i).Row("PCollect")) = False Then strPointStatus = "Redeem Point"
                    lvwSubItem = New ListViewItem.ListViewSubItem()
                    lvwSubItem.Text = strPointStatus
                    lvwItem.SubItems.Add(lvwSubItem)

                    lvwSubItem = New ListViewItem.ListViewSubItem()
                    lvwSubItem.Text = ProcessNull.GetString(dv.Item(i).Row("ServicesPoint"))
                    lvwItem.SubItems.Add(lvwSubItem)

                    lvwSubItem = New ListViewItem.ListViewSubItem()
                    lvwSubItem.Text = ProcessNull.GetString(dv.Item(i).Row("ProductPoint"))
                    lvwItem.SubItems.Add(lvwSubItem)

                    ' The total is worked out here from the two point columns; the stored
                    ' PointTotal column is not used. For example, ServicesPoint 10 and
                    ' ProductPoint 2.5 give 12.5.
                    pointTotal = ProcessNull.GetDecimal(dv.Item(i).Row("ServicesPoint")) + ProcessNull.GetDecimal(dv.Item(i).Row("ProductPoint"))

                    lvwSubItem = New ListViewItem.ListViewSubItem()
                    ' The Decimal is turned into text by VB's implicit conversion when it is
                    ' assigned to Text.
                    lvwSubItem.Text = pointTotal
                    lvwItem.SubItems.Add(lvwSubItem)

                    lvwSubItem = New ListViewItem.ListViewSubItem()
                    lvwSubItem.Text = ProcessNull.GetString(dv.Item(i).Row("Remarks"))
                    lvwItem.SubItems.Add(lvwSubItem)

                    lvwSubItem = New ListViewItem.ListViewSubItem()
                    lvwSubItem.Text = DisplayDateTime(dv.Item(i).Row("CreatedOn"))
                    lvwItem.SubItems.Add(lvwSubItem)

                    lvwSubItem = New ListViewItem.ListViewSubItem()
                    lvwSubItem.Text = DisplayDateTime(dv.Item(i).Row("UpdatedOn"))
                    lvwItem.SubItems.Add(lvwSubItem)


                    lvwList.Items.Add(lvwItem)
                Next
            End If

            ' Edit stays disabled after a refresh until the user selects a row in the rebuilt
            ' list.
            btnEdit.Enabled = False

        Catch ex As Exception
            ' On an error the message is shown, and any items added before the failure stay in the
            ' list.
            ShowError(Me.Name, "DisplayRecord", ex.Source, ex.Message)
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Call DisplayRecord()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only one frmPointMain is kept open: an open one found by name is brought forward and the
    ''' method exits; otherwise the default instance is checked before a new form is created.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Dim frmNew As frmPointMain
        Dim frmChildForm As Form

        For Each frmChildForm In My.Application.OpenForms
            If frmChildForm.Name = "frmPointMain" Then
                frmChildForm.Activate()
                Exit Sub
            End If
        Next

        ' This checks the VB default instance of frmPointMain; a new, centred form is created only
        ' when that instance has not been created.
        If frmPointMain.Created Then
            frmPointMain.Select()
        Else
            frmNew = New frmPointMain
            frmNew.StartPosition = FormStartPosition.CenterScreen
            frmNew.Show()
        End If
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Call PrintReport()
    End Sub
    ''' <summary>
    ''' Loads the matching rows into the PointList table of the typed dsCustomerList dataset and
    ''' gives them to the PointList.rpt report in the viewer form. This query always applies the
    ''' date range. It matches the text in the card ID box as a wildcard search on CustomerName.
    ''' </summary>
    Private Sub PrintReport()
        Dim ADO As OleDb.OleDbDataAdapter
        Dim cnPoint As OleDb.OleDbConnection
        Dim strCardID, strFromDate, strToDate As String
        Dim intPointStatus As Integer
        Dim StartUpPath As String
        Try
            Dim frmView As New frmReportViewer
            Dim Data As DataSet
            ' The wait cursor is set back to the default after the viewer has been set up.
            Me.Cursor = Cursors.WaitCursor
            frmView.WindowState = FormWindowState.Maximized

            cnPoint = GetConnection()
            strFromDate = FormatSQLDateTime(dtpDateFrom.Value, "00:00:00")
            strToDate = FormatSQLDateTime(dtpDateTo.Value, "23:59:59")
            strCardID = txtCardID.Text.Trim
            intPointStatus = cboPointStatus.SelectedIndex
            strSQL = "SELECT PointTrans.*, Customer.CustomerName " & _
                        "FROM PointTrans INNER JOIN Customer ON PointTrans.CustomerID = Customer.CustomerID " & _
                        "WHERE Customer.IsDeleted = 0 " & _
                        "AND PointDate BETWEEN #" & strFromDate & "# AND #" & strToDate & "# "
            If strCardID <> String.Empty Then
                strSQL = strSQL & " AND Customer.CustomerName LIKE ? "
            End If
            If intPointStatus = 1 Then
                strSQL = strSQL & " AND PointTrans.PCollect = True "
            ElseIf intPointStatus = 2 Then
                strSQL = strSQL & " AND PointTrans.PCollect = False "
            End If

            strSQL = strSQL & " ORDER BY PointDate"

            Data = New dsCustomerList
            ADO = New OleDb.OleDbDataAdapter(strSQL, cnPoint)
            If strCardID <> String.Empty Then
                ' The text is wrapped in % wildcards so it matches anywhere in the name; for
                ' example "Tan" becomes "%Tan%".
                ADO.SelectCommand.Parameters.AddWithValue("@CustomerName", "%" & strCardID & "%")
            End If
            ' The rows go into the dataset's PointList table, and this dataset is what
            ' SetDataSource passes to the report below.
            ADO.Fill(Data, "PointList")

            StartUpPath = Application.StartupPath

            ' The report file is looked for in a Reports folder under the application's startup
            ' folder. The viewer is shown only when LoadReport returns True; otherwise nothing
            ' appears and no message is shown here.
            If frmView.LoadReport(StartUpPath & "\Reports\PointList.rpt") Then
                frmView.m_rpt.Load(StartUpPath & "\Reports\PointList.rpt")
                frmView.m_rpt.SetDataSource(Data)
                frmView.cvwReport.ReportSource = frmView.m_rpt
                frmView.cvwReport.Refresh()
                frmView.cvwReport.ShowRefreshButton = False
                frmView.Show()
                frmView.DisplayReport()
            End If

            cnPoint.Close()
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            ShowError(Me.Name, "PrintReport", ex.Source, ex.Message)
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Call OpenRecord()
    End Sub

    ''' <summary>
    ''' Opens the editor for the focused row as a modal dialog. Any failure, including having no
    ''' focused row, is shown.
    ''' </summary>
    Private Sub OpenRecord()
        Dim intRecordPos As Integer
        Dim frmNew As frmPointEntry
        Dim lngPointTransID As Long
        Dim intCustomerID As Integer

        Try
            ' The focused item's index is used as the row number in dv, which holds only while the
            ' list is still built in dv order.
            intRecordPos = lvwList.FocusedItem.Index
            lngPointTransID = dv.Item(intRecordPos).Item("PointTransID")
            intCustomerID = dv.Item(intRecordPos).Item("CustomerID")

            frmNew = New frmPointEntry
            ' The editor gets this form as its caller, and its IDs and mode are set before its
            ' loading and display methods run. ShowDialog waits until the editor closes; this
            ' method does not refresh the list afterwards.
            frmNew.m_frmCaller = Me
            frmNew.pasFrom = 2
            frmNew.PointTransID = lngPointTransID
            frmNew.CustomerID = intCustomerID
            frmNew.modeAdd = False
            frmNew.ClearTemp()
            frmNew.LoadCustomer()
            frmNew.DisplayDetails()
            frmNew.DisplayRecord()
            frmNew.StartPosition = FormStartPosition.CenterScreen
            frmNew.ShowDialog()

        Catch ex As Exception
            ShowError(Me.Name, "OpenRecord", ex.Source, ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Asks the user to check at least one row. The final Else gives the Chinese warning for any
    ''' language other than English and LC = 2. The list is reloaded only when DeleteRecord returns
    ''' True.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim blnDeleted As Boolean
        If lvwList.CheckedItems.Count = 0 Then
            If LC = Language.English Then
                ShowWarning("Please Select Record To Delete", "Delete Record")
            ElseIf LC = 2 Then
                ShowWarning("Sila Pilih Rekod Untuk Dipadam", "Memadam Rekod")
            Else
                ShowWarning("请选择记录给删除", "删除记录")
            End If
        Else
            blnDeleted = DeleteRecord()

            If blnDeleted = True Then
                Call DisplayRecord()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes every checked row, not just the focused one, using each checked item's position as
    ''' the index into dv. Each ID gets two separate deletes with no transaction. If a later row
    ''' fails, the earlier deletes stay done, the error is shown and the result is True, so the
    ''' list is refreshed.
    ''' </summary>
    Private Function DeleteRecord()
        ' If LC matches none of the branches below, rst keeps its default DialogResult.None, so
        ' nothing is deleted and the function returns False.
        Dim rst As DialogResult
        Dim intRecordPos As Integer
        Dim cnPoint As OleDb.OleDbConnection = Nothing
        Dim cmd As OleDb.OleDbCommand
        Dim intPointTransID As Integer

        Try
            If LC = Language.English Then
                rst = ShowYesNo("Do You Want To Delete These Point Transaction?", "Delete Point Transaction")
            ElseIf LC = Language.Chinese Then
                rst = ShowYesNo("您确定要删除这些分数交易?", "删除分数交易")
            ElseIf LC = 2 Then
                rst = ShowYesNo("Kamu Pasti Nak Memadam Point Transaction?", "Memadam Point Transaction")
            End If

            If rst = Windows.Forms.DialogResult.Yes Then
                cnPoint = GetConnection()
                ' The loop walks every item rather than CheckedItems, so intRecordPos is both the
                ' list index and the dv row number.
                For intRecordPos = 0 To lvwList.Items.Count - 1
                    If lvwList.Items(intRecordPos).Checked = True Then
                        intPointTransID = dv.Item(intRecordPos).Item("PointTransID")

                        ' The ID comes from dv, not from the list text, and is placed in the SQL
                        ' as a number.
                        strSQL = "DELETE FROM PointTrans WHERE PointTransID = " & intPointTransID
                        cmd = New OleDb.OleDbCommand(strSQL, cnPoint)
                        cmd.ExecuteNonQuery()
                        cmd.Dispose()

                        ' The matching PointTransDetails rows are deleted by the same
                        ' PointTransID, after the PointTrans row itself.
                        strSQL = "DELETE FROM PointTransDetails WHERE PointTransID = " & intPointTransID
                        cmd = New OleDb.OleDbCommand(strSQL, cnPoint)
                        cmd.ExecuteNonQuery()
                        cmd.Dispose()
                    End If
                Next
                cnPoint.Close()
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' The connection is closed before the error is shown, because the loop may stop with
            ' it still open.
            If cnPoint IsNot Nothing Then cnPoint.Close()
            ShowError(Me.Name, "DeleteRecord", ex.Source, ex.Message)
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Activating an item opens the editor for the focused item, the same as the Edit button.
    ''' </summary>
    Private Sub lvwList_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwList.ItemActivate
        Call OpenRecord()
    End Sub

    ''' <summary>
    ''' MultiSelect is off, so at most one item is selected. Edit is enabled exactly when there is a
    ''' selection.
    ''' </summary>
    Private Sub lvwList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwList.SelectedIndexChanged
        If lvwList.SelectedItems.Count > 0 Then
            btnEdit.Enabled = True
        Else
            btnEdit.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' When chkAll is checked the date pickers are disabled, and DisplayRecord and
    ''' PrintPointDetails leave out the date condition.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        If chkAll.Checked Then
            dtpDateFrom.Enabled = False
            dtpDateTo.Enabled = False
        Else
            dtpDateFrom.Enabled = True
            dtpDateTo.Enabled = True
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Call PrintInReceipt()
    End Sub
    ''' <summary>
    ''' Prints NoOfCopy separate documents on ReceiptPrinter. Each Print raises PrintPage, which
    ''' runs PrintPointDetails and so queries the database again for each copy. A NoOfCopy of 0 or
    ''' less prints nothing.
    ''' </summary>
    Public Sub PrintInReceipt()
        Dim i As Integer
        Dim pdReport As System.Drawing.Printing.PrintDocument
        Try
            For i = 1 To NoOfCopy
                pdReport = New System.Drawing.Printing.PrintDocument()
                pdReport.PrinterSettings.PrinterName = ReceiptPrinter
                ' The handler is attached before Print and removed after it, so each new document
                ' has exactly one handler.
                AddHandler pdReport.PrintPage, AddressOf PrintPointDetails
                pdReport.Print()
                RemoveHandler pdReport.PrintPage, AddressOf PrintPointDetails
            Next
        Catch ex As Exception
            ShowError(Me.Name, "PrintPointDetails", ex.Source, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same filters as DisplayRecord, but orders the rows by customer and then by date so
    ''' that each customer's transactions print together. A header block is drawn whenever
    ''' CustomerID changes, followed by one line per transaction. HasMorePages is never set, so each
    ''' document is a single page.
    ''' </summary>
    Private Sub PrintPointDetails(ByVal sender As Object, ByVal args As System.Drawing.Printing.PrintPageEventArgs)

        Dim strCardID As String
        Dim cmd As OleDb.OleDbCommand
        Dim strFromDate, strToDate As String
        Dim ListDataReader As OleDb.OleDbDataReader
        Dim cnPoint As OleDb.OleDbConnection
        ' This local strSQL hides the form-level strSQL, so the query built here does not change
        ' it.
        Dim strSQL As String
        Dim X As Single
        Dim Y As Single
        Dim LineSpace As Integer
        Const FontName As String = "Courier New"
        Const FontSize As Integer = 8
        ' The bold font is disposed after the Try block, so it is released on the error path too.
        Dim fntBold As New Font(FontName, FontSize, FontStyle.Bold)
        Dim tmpCustomerID As Integer
        Dim intPointStatus As Integer
        Dim strDate, strRemark As String
        Dim decPointTotal, decPointRedeem As Decimal
        Dim blnPCollect As Boolean
        Dim decTlorveVelTotal, decTlorveVelRedeen As Decimal

        Try
            ' X stays 0, so everything is left-aligned. Each text line moves Y down by LineSpace
            ' (15), while the separator and column heading lines move it down by only 8.
            X = 0
            Y = 5

            LineSpace = 15

            cnPoint = GetConnection()
            strFromDate = FormatSQLDateTime(dtpDateFrom.Value, "00:00:00")
            strToDate = FormatSQLDateTime(dtpDateTo.Value, "23:59:59")
            strCardID = txtCardID.Text.Trim
            intPointStatus = cboPointStatus.SelectedIndex
            strSQL = "SELECT PointTrans.PointDate,PointTrans.PointTotal,PointTrans.PointRedeem,PointTrans.Remarks,PointTrans.PCollect, " & _
                        "Customer.CustomerName,Customer.ICNo,Customer.MobilePhone,Customer.CustomerID " & _
                        "FROM PointTrans INNER JOIN Customer ON PointTrans.CustomerID = Customer.CustomerID " & _
                        "WHERE Customer.IsDeleted = 0 "

            If chkAll.Checked = False Then
                strSQL = strSQL & " AND PointDate BETWEEN #" & strFromDate & "# AND #" & strToDate & "# "
            End If

            If strCardID <> String.Empty Then
                strSQL = strSQL & " AND Customer.CardID =  ? "
            End If

            If intPointStatus = 1 Then
                strSQL = strSQL & " AND PointTrans.PCollect = True "
            ElseIf intPointStatus = 2 Then
                strSQL = strSQL & " AND PointTrans.PCollect = False "
            End If
            ' Sorting by name, IC and phone before date keeps each customer's rows together, so a
            ' header is drawn once per group.
            strSQL = strSQL & " ORDER BY Customer.CustomerName,Customer.ICNo,Customer.MobilePhone,PointDate"

            cmd = New OleDb.OleDbCommand(strSQL, cnPoint)
            If strCardID <> String.Empty Then
                cmd.Parameters.AddWithValue("@CardID", strCardID)
            End If
            ListDataReader = cmd.ExecuteReader
            ' Starting at 0 makes the first row count as a new customer, so it gets a header
            ' unless its CustomerID is 0.
            tmpCustomerID = 0

            While ListDataReader.Read
                If tmpCustomerID <> ListDataReader.Item("CustomerID") Then
                    ' Drawing an empty string shows nothing; the blank line comes from moving Y
                    ' down, which separates one customer's block from the next.
                    args.Graphics.DrawString("", fntBold, Brushes.Black, X, Y)
                    Y = Y + LineSpace

                    args.Graphics.DrawString("Name : " & ListDataReader.Item("CustomerName"), fntBold, Brushes.Black, X, Y)
                    Y = Y + LineSpace

                    args.Graphics.DrawString("Mobile Phone : " & ListDataReader.Item("MobilePhone"), fntBold, Brushes.Black, X, Y)
                    Y = Y + LineSpace

                    args.Graphics.DrawString("---------------------------------------", fntBold, Brushes.Black, X, Y)
                    Y = Y + 8

                    ' The heading matches the layout of the transaction lines: the date, then the
                    ' remarks padded or cut to 23 characters, then the points right-aligned in 5
                    ' characters.
                    args.Graphics.DrawString("Date        Remarks               Point", fntBold, Brushes.Black, X, Y)
                    Y = Y + 8

                    args.Graphics.DrawString("---------------------------------------", fntBold, Brushes.Black, X, Y)
                    Y = Y + LineSpace

                    strDate = DisplayDate(ListDataReader.Item("PointDate"))
                    strRemark = ProcessNull.GetString(ListDataReader.Item("Remarks"))
                    decPointTotal = ProcessNull.GetDecimal(ListDataReader.Item("PointTotal"))
                    decPointRedeem = ProcessNull.GetDecimal(ListDataReader.Item("PointRedeem"))
                    blnPCollect = ProcessNull.GetBoolean(ListDataReader.Item("PCollect"))

                    If blnPCollect Then
                        ' A collect line shows PointTotal, and a redeem line shows PointRedeem as
                        ' a negative number. For example, a total of 120 prints as "  120" and a
                        ' redeem of 50 as "  -50". Right keeps only the last 5 characters, so
                        ' 123456 prints as "23456".
                        args.Graphics.DrawString(strDate & Strings.Left(strRemark & Space(23), 23) & Strings.Right(Space(5) & decPointTotal, 5), fntBold, Brushes.Black, X, Y)
                        Y = Y + LineSpace
                    Else
                        args.Graphics.DrawString(strDate & Strings.Left(strRemark & Space(23), 23) & Strings.Right(Space(5) & decPointRedeem * -1, 5), fntBold, Brushes.Black, X, Y)
                        Y = Y + LineSpace
                    End If

                    tmpCustomerID = ListDataReader.Item("CustomerID")
                Else
                    ' Later rows for the same customer use the same line format, without the
                    ' header block.
                    strDate = DisplayDate(ListDataReader.Item("PointDate"))
                    strRemark = ProcessNull.GetString(ListDataReader.Item("Remarks"))
                    decTlorveVelTotal = ProcessNull.GetDecimal(ListDataReader.Item("PointTotal"))
                    decTlorveVelRedeen = ProcessNull.GetDecimal(ListDataReader.Item("PointRedeem"))
                    blnPCollect = ProcessNull.GetBoolean(ListDataReader.Item("PCollect"))

                    If blnPCollect Then
                        args.Graphics.DrawString(strDate & Strings.Left(strRemark & Space(23), 23) & Strings.Right(Space(5) & decTlorveVelTotal, 5), fntBold, Brushes.Black, X, Y)
                        Y = Y + LineSpace
                    Else
                        args.Graphics.DrawString(strDate & Strings.Left(strRemark & Space(23), 23) & Strings.Right(Space(5) & decTlorveVelRedeen * -1, 5), fntBold, Brushes.Black, X, Y)
                        Y = Y + LineSpace
                    End If
                End If


                ' The customer ID is stored after every row, so the next row is compared with the
                ' one just printed.
                tmpCustomerID = ListDataReader.Item("CustomerID")
            End While
            ' The reader, command and connection are closed only when the loop ends normally; on
            ' an error the message is shown instead.
            ListDataReader.Close()
            cmd.Dispose()
            cnPoint.Close()

        Catch ex As Exception
            ShowError(Me.Name, "PrintPointDetails", ex.Source, ex.Message)
        End Try
        fntBold.Dispose()
    End Sub
End Class
