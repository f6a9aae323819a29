Imports System.Data.OleDb

''' <summary>
''' Collects or redeems points for one customer. The lines being entered (services and products
''' with their points) are kept in dtTemp until Save writes them to PointTrans and
''' PointTransDetails. Opened by frmPointMain for a scanned card (a new transaction) and by
''' frmPointList to edit transaction PointTransID (modeAdd False, pasFrom 2).
''' </summary>
Public Class frmPointEntry

    Public m_frmCaller As frmPointList
    Public modeAdd As Boolean = True
    ''' <summary>2 when opened from the point list, which is refreshed after a save.</summary>
    Public pasFrom As Integer
    Public CustomerID As Integer
    Public PointTransID As Long

    ''' <summary>
    ''' The lines being entered: Type 0 for a service and 1 for a product, as in PointTransDetails.
    ''' </summary>
    Private dtTemp As DataTable
    Private dvServices As DataView
    Private dvProduct As DataView

    ''' <summary>
    ''' Escape closes the form the same way as the Close button, and the lines entered so far are
    ''' not saved.
    ''' </summary>
    Private Sub frmPointEntry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                btnClose_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' The callers fill the customer, and for an edit the transaction, before the form is shown;
    ''' Load leaves those values as they are and lists the lines again under the new columns.
    ''' </summary>
    Private Sub frmPointEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The order matters: DisplayRecord needs the columns from InitListView. The two pickers
        ' must be filled before a service or product can be chosen.
        Call LoadLanguage()
        Call LoadImageButton()
        Call InitListView()
        Call LoadServices()
        Call LoadProduct()
        ' An edit's lines may already be filled by DisplayDetails before the form is shown. A new
        ' table is made only when none exists, so those lines are not replaced by an empty one.
        If dtTemp Is Nothing Then Call ClearTemp()
        Call DisplayRecord()
    End Sub

    ''' <summary>
    ''' Only Chinese changes any text; for any other language the designer's English captions stay.
    ''' </summary>
    Private Sub LoadLanguage()
        If LC = Language.Chinese Then
            Me.Text = "进入分数"
            Me.GroupBox1.Text = "顾客详细"
            Me.Label1.Text = "顾客名字"
            Me.Label2.Text = "顾客卡号"
            Me.Label3.Text = "顾客分数"
            Me.GroupBox2.Text = "分数详细"
            Me.Label4.Text = "日期"
            Me.rbCollect.Text = "分数收集"
            Me.rbRedeem.Text = "兑换分数"
            Me.Label5.Text = "服务"
            Me.Label6.Text = "分数"
            Me.Label7.Text = "货品"
            Me.Label8.Text = "分数"
            Me.btnAddServices.Text = "添加"
            Me.btnAddProduct.Text = "添加"
            Me.btnRemove.Text = "删除"
            Me.Label9.Text = "服务分数"
            Me.Label10.Text = "货品分数"
            Me.Label11.Text = "总分数"
            Me.Label12.Text = "摘要"
            Me.btnSave.Text = "储存"
            Me.btnClose.Text = "关闭"
        End If
    End Sub

    Private Sub LoadImageButton()
        Me.btnSave.Image = My.Resources.resImage.Save
        Me.btnClose.Image = My.Resources.resImage.Close
        Me.btnRemove.Image = My.Resources.resImage.Delete
    End Sub

    ''' <summary>
    ''' Columns are added on each call, so this runs once, from Load.
    ''' </summary>
    Private Sub InitListView()
        With lvwList
            .View = View.Details
            .HideSelection = False
            .FullRowSelect = True
            .MultiSelect = False
            .GridLines = True
            ' The column order must match the sub-items added in DisplayRecord.
            If LC = Language.English Then
                .Columns.Add("No.", 50, HorizontalAlignment.Left)
                .Columns.Add("Type", 90, HorizontalAlignment.Left)
                .Columns.Add("Name", 340, HorizontalAlignment.Left)
                .Columns.Add("Point", 80, HorizontalAlignment.Right)
            ElseIf LC = Language.Chinese Then
                .Columns.Add("编号", 50, HorizontalAlignment.Left)
                .Columns.Add("类型", 90, HorizontalAlignment.Left)
                .Columns.Add("名字", 340, HorizontalAlignment.Left)
                .Columns.Add("分数", 80, HorizontalAlignment.Right)
            End If
        End With
    End Sub

    ''' <summary>
    ''' The services to pick from; an item's position in the box is its row in dvServices.
    ''' </summary>
    Private Sub LoadServices()
        ' strSQL is shared with the other queries and is overwritten by each one. Only the local
        ' query text matters here.
        Try
            Dim conn As OleDbConnection = GetConnection()
            Dim ds As New DataSet
            strSQL = "SELECT ServicesID, ServicesName, Point FROM Services ORDER BY ServicesName"
            Dim da As New OleDbDataAdapter(strSQL, conn)
            da.Fill(ds)
            dvServices = ds.Tables(0).DefaultView
            ds.Dispose()
            da.Dispose()
            conn.Close()

            cboServices.Items.Clear()
            ' Names are added in view order, already sorted by ServicesName, so box index i and
            ' view row i stay paired.
            For i As Integer = 0 To dvServices.Count - 1
                cboServices.Items.Add(ProcessNull.GetString(dvServices.Item(i).Row("ServicesName")))
            Next
        Catch ex As Exception
            ' On an error the box may be left empty or partly filled. No service can then be
            ' added.
            ErrorLog.ShowError(Me.Name, "LoadServices", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The products to pick from, named by brand and product name; an item's position in the box
    ''' is its row in dvProduct.
    ''' </summary>
    Private Sub LoadProduct()
        ' Same pattern as LoadServices, with the rows sorted by brand and then by name.
        Try
            Dim conn As OleDbConnection = GetConnection()
            Dim ds As New DataSet
            strSQL = "SELECT ProductID, BrandName, ProductName, Point FROM Product ORDER BY BrandName, ProductName"
            Dim da As New OleDbDataAdapter(strSQL, conn)
            da.Fill(ds)
            dvProduct = ds.Tables(0).DefaultView
            ds.Dispose()
            da.Dispose()
            conn.Close()

            cboProduct.Items.Clear()
            For i As Integer = 0 To dvProduct.Count - 1
                ' The shown text comes from GetProductName, the same text btnAddProduct stores as
                ' ItemName.
                cboProduct.Items.Add(GetProductName(i))
            Next
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "LoadProduct", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Joins brand and name with a space, then trims. A blank brand gives just the product name,
    ''' e.g. "" and "Shampoo" give "Shampoo" rather than " Shampoo".
    ''' </summary>
    Private Function GetProductName(ByVal intIndex As Integer) As String
        Return (ProcessNull.GetString(dvProduct.Item(intIndex).Row("BrandName")) & " " & _
                ProcessNull.GetString(dvProduct.Item(intIndex).Row("ProductName"))).Trim
    End Function

    ''' <summary>Empties the lines being entered.</summary>
    Public Sub ClearTemp()
        ' Replaces the table rather than clearing it. The column order Type, ItemID, ItemName,
        ' Point is the argument order every Rows.Add call here relies on.
        dtTemp = New DataTable("PointTemp")
        dtTemp.Columns.Add("Type", GetType(Integer))
        dtTemp.Columns.Add("ItemID", GetType(Integer))
        dtTemp.Columns.Add("ItemName", GetType(String))
        dtTemp.Columns.Add("Point", GetType(Decimal))
    End Sub

    ''' <summary>
    ''' Shows the customer's name, card ID and current points. The points are counted as
    ''' frmCustomerPoint counts them: the detail lines of collect transactions less those of
    ''' redeem transactions, void transactions left out.
    ''' </summary>
    Public Sub LoadCustomer()
        ' The form's Load does not call this method, so the customer boxes stay as they were until
        ' it is called.
        Try
            Dim conn As OleDbConnection = GetConnection()
            Dim cmd As OleDbCommand
            Dim dr As OleDbDataReader

            strSQL = "SELECT CustomerName, CardID FROM Customer WHERE CustomerID = ?"
            cmd = New OleDbCommand(strSQL, conn)
            cmd.Parameters.AddWithValue("@CustomerID", CustomerID)
            dr = cmd.ExecuteReader
            ' Only the first matching row is read. If CustomerID matches nothing, the name and
            ' card boxes keep their earlier text.
            While dr.Read
                txtCustomerName.Text = ProcessNull.GetString(dr("CustomerName"))
                txtCardID.Text = ProcessNull.GetString(dr("CardID"))
                Exit While
            End While
            dr.Close()
            cmd.Dispose()

            ' The inner join counts points per detail row, so a transaction with no detail rows
            ' adds nothing.
            strSQL = "SELECT PointTrans.PCollect, PointTransDetails.Point " & _
                     "FROM PointTrans INNER JOIN PointTransDetails ON PointTrans.PointTransID = PointTransDetails.PointTransID " & _
                     "WHERE PointTrans.CustomerID = ? AND PointTrans.blnVoid = 0"
            cmd = New OleDbCommand(strSQL, conn)
            cmd.Parameters.AddWithValue("@CustomerID", CustomerID)
            dr = cmd.ExecuteReader
            ' Example: collect lines of 10 and 5 and a redeem line of 8 give 10 + 5 - 8 = 7.
            Dim decPoint As Decimal = 0
            While dr.Read
                If ProcessNull.GetBoolean(dr("PCollect")) Then
                    decPoint = decPoint + ProcessNull.GetDecimal(dr("Point"))
                Else
                    decPoint = decPoint - ProcessNull.GetDecimal(dr("Point"))
                End If
            End While
            dr.Close()
            cmd.Dispose()
            conn.Close()

            ' Set only after both queries succeed. On an error the earlier value stays shown.
            txtCurPoint.Text = decPoint.ToString
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "LoadCustomer", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads transaction PointTransID: its date, collect or redeem and remarks, and its detail
    ''' rows into the lines being entered.
    ''' </summary>
    Public Sub DisplayDetails()
        ' Not called by Load. For an edit it must run after PointTransID is set and before the
        ' lines are listed.
        Try
            Dim conn As OleDbConnection = GetConnection()
            Dim cmd As OleDbCommand
            Dim dr As OleDbDataReader

            strSQL = "SELECT * FROM PointTrans WHERE PointTransID = ?"
            cmd = New OleDbCommand(strSQL, conn)
            cmd.Parameters.AddWithValue("@PointTransID", PointTransID)
            dr = cmd.ExecuteReader
            While dr.Read
                ' A null date leaves the picker at its current value instead of failing.
                If Not IsDBNull(dr("PointDate")) Then dtpPointDate.Value = CDate(dr("PointDate"))
                rbCollect.Checked = ProcessNull.GetBoolean(dr("PCollect"))
                ' Both buttons are set, so the choice is right even if the radio buttons are not
                ' grouped.
                rbRedeem.Checked = Not rbCollect.Checked
                txtRemarks.Text = ProcessNull.GetString(dr("Remarks"))
                Exit While
            End While
            dr.Close()
            cmd.Dispose()

            If dtTemp Is Nothing Then Call ClearTemp()
            ' Clearing first means calling this again reloads the lines rather than adding them a
            ' second time.
            dtTemp.Rows.Clear()
            ' Ordering by PointTransDetailsID keeps the line numbers the same each time the
            ' transaction is loaded.
            strSQL = "SELECT * FROM PointTransDetails WHERE PointTransID = ? ORDER BY PointTransDetailsID"
            cmd = New OleDbCommand(strSQL, conn)
            cmd.Parameters.AddWithValue("@PointTransID", PointTransID)
            dr = cmd.ExecuteReader
            While dr.Read
                dtTemp.Rows.Add(ProcessNull.GetInt32(dr("Type")), ProcessNull.GetInt32(dr("ItemID")), _
                                ProcessNull.GetString(dr("ItemName")), ProcessNull.GetDecimal(dr("Point")))
            End While
            dr.Close()
            cmd.Dispose()
            conn.Close()
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "DisplayDetails", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the lines being entered and shows their service, product and total points.
    ''' </summary>
    Public Sub DisplayRecord()
        Dim lvwItem As ListViewItem
        Dim decServices, decProduct As Decimal
        Dim strType As String

        Try
            If dtTemp Is Nothing Then Call ClearTemp()
            ' The list is rebuilt from dtTemp on every call, so list item N is always dtTemp row
            ' N. btnRemove depends on this.
            lvwList.Items.Clear()
            decServices = 0
            decProduct = 0

            For i As Integer = 0 To dtTemp.Rows.Count - 1
                ' Any Type other than 0 is counted as a product.
                If dtTemp.Rows(i)("Type") = 0 Then
                    strType = IIf(LC = Language.Chinese, "服务", "Services")
                    ' Example: a service of 10 and products of 5 and 2.5 show 10 for services, 7.5
                    ' for products and 17.5 in total.
                    decServices = decServices + dtTemp.Rows(i)("Point")
                Else
                    strType = IIf(LC = Language.Chinese, "货品", "Product")
                    decProduct = decProduct + dtTemp.Rows(i)("Point")
                End If

                lvwItem = New ListViewItem
                ' The No. column is the line's position, so lines are renumbered after a removal.
                lvwItem.Text = (i + 1).ToString
                lvwItem.SubItems.Add(strType)
                lvwItem.SubItems.Add(ProcessNull.GetString(dtTemp.Rows(i)("ItemName")))
                lvwItem.SubItems.Add(dtTemp.Rows(i)("Point").ToString)
                lvwList.Items.Add(lvwItem)
            Next

            lblServicesPoint.Text = decServices.ToString
            lblProductPoint.Text = decProduct.ToString
            lblPointTotal.Text = (decServices + decProduct).ToString
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "DisplayRecord", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>Picking a service fills in its points, which may then be changed.</summary>
    Private Sub cboServices_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboServices.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is picked. Picking again overwrites any points typed
        ' before.
        If cboServices.SelectedIndex >= 0 Then
            txtServicesPoint.Text = ProcessNull.GetDecimal(dvServices.Item(cboServices.SelectedIndex).Row("Point")).ToString
        End If
    End Sub

    Private Sub cboProduct_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProduct.SelectedIndexChanged
        If cboProduct.SelectedIndex >= 0 Then
            ' Same as for services, with the product's catalogue points.
            txtProductPoint.Text = ProcessNull.GetDecimal(dvProduct.Item(cboProduct.SelectedIndex).Row("Point")).ToString
        End If
    End Sub

    ''' <summary>
    ''' The same service can be added more than once; each add becomes a separate line.
    ''' </summary>
    Private Sub btnAddServices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddServices.Click
        If cboServices.SelectedIndex < 0 Then
            If LC = Language.English Then
                ShowWarning("Please Select Services", "Warning")
            Else
                ShowWarning("请选择服务", "警告")
            End If
            cboServices.Focus()
        ElseIf CheckPoint(txtServicesPoint) Then
            With dvServices.Item(cboServices.SelectedIndex).Row
                ' The line keeps the points in the box, which may differ from the catalogue value.
                ' The name is copied so the saved line does not depend on later catalogue changes.
                dtTemp.Rows.Add(0, ProcessNull.GetInt32(.Item("ServicesID")), ProcessNull.GetString(.Item("ServicesName")), CDec(txtServicesPoint.Text.Trim))
            End With
            Call DisplayRecord()
        End If
    End Sub

    Private Sub btnAddProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddProduct.Click
        If cboProduct.SelectedIndex < 0 Then
            If LC = Language.English Then
                ShowWarning("Please Select Product", "Warning")
            Else
                ShowWarning("请选择货品", "警告")
            End If
            cboProduct.Focus()
        ElseIf CheckPoint(txtProductPoint) Then
            ' Type 1 marks a product. The stored name is the brand and name text shown in the
            ' picker.
            dtTemp.Rows.Add(1, ProcessNull.GetInt32(dvProduct.Item(cboProduct.SelectedIndex).Row("ProductID")), _
                            GetProductName(cboProduct.SelectedIndex), CDec(txtProductPoint.Text.Trim))
            Call DisplayRecord()
        End If
    End Sub

    ''' <summary>A line's points must be a number.</summary>
    Private Function CheckPoint(ByVal txtPoint As TextBox) As Boolean
        ' The text is trimmed before the check. Blank text fails, but zero and negative numbers
        ' pass.
        If Not IsNumeric(txtPoint.Text.Trim) Then
            If LC = Language.English Then
                ShowWarning("Please Key In Point", "Warning")
            Else
                ShowWarning("请输入分数", "警告")
            End If
            txtPoint.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>Removes the selected line.</summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        ' MultiSelect is off, so at most one line can be selected.
        If lvwList.SelectedItems.Count = 0 Then
            If LC = Language.English Then
                ShowWarning("Please Select Item To Remove", "Warning")
            Else
                ShowWarning("请选择项目给删除", "警告")
            End If
        Else
            ' The selected item's index is used directly as the dtTemp row, which works because
            ' DisplayRecord lists rows one for one.
            dtTemp.Rows.RemoveAt(lvwList.SelectedItems(0).Index)
            Call DisplayRecord()
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The form closes only after a successful save. On failure it stays open with the lines
        ' kept.
        If Validation() Then
            If SaveRecord() Then
                If pasFrom = 2 Then
                    ' m_frmCaller is used only when pasFrom is 2, so a caller passing 2 must set
                    ' it first.
                    m_frmCaller.DisplayRecord()
                End If
                Me.Close()
            End If
        End If
    End Sub

    Private Function Validation() As Boolean
        ' The only rule checked is that there is at least one line.
        If dtTemp.Rows.Count = 0 Then
            If LC = Language.English Then
                ShowWarning("Please Add Services Or Product", "Warning")
            Else
                ShowWarning("请添加服务或货品", "警告")
            End If
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Writes the transaction and a detail row per line; an edit rewrites the transaction and
    ''' replaces its details. PointTotal is the sum of the lines for a redeem too (the customer
    ''' list's report subtracts it), and PointRedeem holds the redeemed points on a redeem row
    ''' only (the receipt prints it).
    ''' </summary>
    Private Function SaveRecord() As Boolean
        Dim conn As OleDbConnection
        Dim cmd As OleDbCommand
        Dim decServices, decProduct, decTotal, decRedeem As Decimal
        ' Read once, so the header's PCollect and the PointRedeem choice always agree.
        Dim blnCollect As Boolean = rbCollect.Checked
        Dim dtmPointDate As Date

        Try
            decServices = 0
            decProduct = 0
            ' Totals are summed again from dtTemp rather than read from the labels, so they match
            ' the detail rows being written.
            For Each row As DataRow In dtTemp.Rows
                If row("Type") = 0 Then
                    decServices = decServices + row("Point")
                Else
                    decProduct = decProduct + row("Point")
                End If
            Next
            decTotal = decServices + decProduct
            ' Example: lines of 12 and 8 give PointTotal 20. PointRedeem is 0 for a collect and 20
            ' for a redeem.
            If blnCollect Then
                decRedeem = 0
            Else
                decRedeem = decTotal
            End If

            ' The picked day with the time of day the form was opened (or the transaction's own,
            ' for an edit), to the second, so that a day's transactions list in the order made.
            dtmPointDate = dtpPointDate.Value
            ' Removes the part below one second: with TicksPerSecond at 10,000,000, a time of
            ' 10:15:30.4567 becomes 10:15:30.0000.
            dtmPointDate = dtmPointDate.AddTicks(-(dtmPointDate.Ticks Mod TimeSpan.TicksPerSecond))

            conn = GetConnection()
            ' OleDb binds the ? marks by position, so the AddWithValue order must follow the
            ' column list. The parameter names are not used.
            If modeAdd Then
                strSQL = "INSERT INTO PointTrans (CustomerID, PointDate, PCollect, ServicesPoint, ProductPoint, PointTotal, PointRedeem, Remarks, blnVoid, CreatedOn, UpdatedOn) " & _
                         "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, Now, Now)"
                cmd = New OleDbCommand(strSQL, conn)
                cmd.Parameters.AddWithValue("@CustomerID", CustomerID)
                cmd.Parameters.AddWithValue("@PointDate", dtmPointDate)
                cmd.Parameters.AddWithValue("@PCollect", blnCollect)
                cmd.Parameters.AddWithValue("@ServicesPoint", decServices)
                cmd.Parameters.AddWithValue("@ProductPoint", decProduct)
                cmd.Parameters.AddWithValue("@PointTotal", decTotal)
                cmd.Parameters.AddWithValue("@PointRedeem", decRedeem)
                cmd.Parameters.AddWithValue("@Remarks", txtRemarks.Text.Trim)
                cmd.Parameters.AddWithValue("@blnVoid", False)
                cmd.ExecuteNonQuery()
                cmd.Dispose()

                ' This runs on the same connection straight after the INSERT, so it returns the ID
                ' of the row just added.
                strSQL = "SELECT @@IDENTITY"
                cmd = New OleDbCommand(strSQL, conn)
                ' The new ID is kept in PointTransID, so the detail rows below point to the new
                ' transaction.
                PointTransID = cmd.ExecuteScalar()
                cmd.Dispose()
            Else
                ' An edit leaves CustomerID, blnVoid and CreatedOn as they were.
                strSQL = "UPDATE PointTrans SET PointDate = ?, PCollect = ?, ServicesPoint = ?, ProductPoint = ?, PointTotal = ?, " & _
                         "PointRedeem = ?, Remarks = ?, UpdatedOn = Now WHERE PointTransID = ?"
                cmd = New OleDbCommand(strSQL, conn)
                cmd.Parameters.AddWithValue("@PointDate", dtmPointDate)
                cmd.Parameters.AddWithValue("@PCollect", blnCollect)
                cmd.Parameters.AddWithValue("@ServicesPoint", decServices)
                cmd.Parameters.AddWithValue("@ProductPoint", decProduct)
                cmd.Parameters.AddWithValue("@PointTotal", decTotal)
                cmd.Parameters.AddWithValue("@PointRedeem", decRedeem)
                cmd.Parameters.AddWithValue("@Remarks", txtRemarks.Text.Trim)
                cmd.Parameters.AddWithValue("@PointTransID", PointTransID)
                cmd.ExecuteNonQuery()
                cmd.Dispose()

                ' The old details are deleted and all current lines written fresh. A removed line
                ' therefore disappears, and an unchanged one gets a new detail row.
                strSQL = "DELETE FROM PointTransDetails WHERE PointTransID = ?"
                cmd = New OleDbCommand(strSQL, conn)
                cmd.Parameters.AddWithValue("@PointTransID", PointTransID)
                cmd.ExecuteNonQuery()
                cmd.Dispose()
            End If

            ' One detail row is written per line, in dtTemp order, with the same Type, ItemID,
            ' ItemName and Point.
            strSQL = "INSERT INTO PointTransDetails (PointTransID, Type, ItemID, ItemName, Point) VALUES (?, ?, ?, ?, ?)"
            For Each row As DataRow In dtTemp.Rows
                cmd = New OleDbCommand(strSQL, conn)
                cmd.Parameters.AddWithValue("@PointTransID", PointTransID)
                cmd.Parameters.AddWithValue("@Type", row("Type"))
                cmd.Parameters.AddWithValue("@ItemID", row("ItemID"))
                cmd.Parameters.AddWithValue("@ItemName", row("ItemName"))
                cmd.Parameters.AddWithValue("@Point", row("Point"))
                cmd.ExecuteNonQuery()
                cmd.Dispose()
            Next
            conn.Close()
            Return True
        Catch ex As Exception
            ' On any error, False is returned so btnSave_Click keeps the form open.
            ErrorLog.ShowError(Me.Name, "SaveRecord", ex.Source, ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Closes without saving.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
