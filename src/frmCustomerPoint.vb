' Shows one customer's loyalty-point position, with a balance summary and two lists: one of point
' collections and one of point redemptions. On load, the form applies the language, sets the
' button images, builds the columns of both lists, and then runs two database passes. The first
' pass (CustomerDetails) totals the detail rows into collected, redeemed, current, service and
' product figures. The second pass (DisplayRecord) fills the collection list and the redemption
' list. Both passes read the CustomerID field and the shared strSQL and GetConnection helpers, so
' the caller must set CustomerID before the form loads.
Imports System.Data
Imports System.Data.OleDb

Public Class frmCustomerPoint

    ''' <summary>
    ''' Key of the customer whose points are shown. It is joined straight into both SQL texts as a
    ''' number. If it is left at 0, the queries simply match that ID.
    ''' </summary>
    Public CustomerID As Integer = 0

    ''' <summary>
    ''' Both lists get the same ten columns, in the same order that DisplayRecord adds sub-items.
    ''' Adding, removing or reordering a header here means changing both loops there to match.
    ''' Columns are appended, not replaced, so this must run only once per form instance.
    ''' </summary>
    Private Sub InitListView()
        With lvwList
            .AllowColumnReorder = True
            .View = View.Details
            .HideSelection = False
            .FullRowSelect = True
            .MultiSelect = False
            .CheckBoxes = True
            .HideSelection = False
            .GridLines = True
            If LC = Language.English Then
                .Columns.Add("No.", 50, HorizontalAlignment.Left)
                .Columns.Add("Customer Name", 250, HorizontalAlignment.Left)
                .Columns.Add("Date", 100, HorizontalAlignment.Left)
                .Columns.Add("Point Status", 100, HorizontalAlignment.Left)
                .Columns.Add("Services Point", 80, HorizontalAlignment.Left)
                .Columns.Add("Product Point", 80, HorizontalAlignment.Left)
                .Columns.Add("Point Total", 80, HorizontalAlignment.Left)
                .Columns.Add("Remarks", 150, HorizontalAlignment.Left)
                .Columns.Add("Created On", 150, HorizontalAlignment.Left)
                .Columns.Add("Updated On", 150, HorizontalAlignment.Left)
            ElseIf LC = Language.Chinese Then
                .Columns.Add("编号", 50, HorizontalAlignment.Left)
                .Columns.Add("顾客名字", 250, HorizontalAlignment.Left)
                .Columns.Add("日期", 100, HorizontalAlignment.Left)
                .Columns.Add("分数状况", 100, HorizontalAlignment.Left)
                .Columns.Add("服务分数", 80, HorizontalAlignment.Left)
                .Columns.Add("货品分数", 80, HorizontalAlignment.Left)
                .Columns.Add("总分数", 80, HorizontalAlignment.Left)
                .Columns.Add("摘要", 150, HorizontalAlignment.Left)
                .Columns.Add("创建在", 150, HorizontalAlignment.Left)
                .Columns.Add("更新在", 150, HorizontalAlignment.Left)
            End If
        End With

        ' Second list, for redemptions. Its layout is identical to the first, so one set of fill
        ' code works for both lists.
        With lvwList1
            .AllowColumnReorder = True
            .View = View.Details
            .HideSelection = False
            .FullRowSelect = True
            .MultiSelect = False
            .CheckBoxes = True
            .HideSelection = False
            .GridLines = True
            If LC = Language.English Then
                .Columns.Add("No.", 50, HorizontalAlignment.Left)
                .Columns.Add("Customer Name", 250, HorizontalAlignment.Left)
                .Columns.Add("Date", 100, HorizontalAlignment.Left)
                .Columns.Add("Point Status", 100, HorizontalAlignment.Left)
                .Columns.Add("Services Point", 80, HorizontalAlignment.Left)
                .Columns.Add("Product Point", 80, HorizontalAlignment.Left)
                .Columns.Add("Point Total", 80, HorizontalAlignment.Left)
                .Columns.Add("Remarks", 150, HorizontalAlignment.Left)
                .Columns.Add("Created On", 150, HorizontalAlignment.Left)
                .Columns.Add("Updated On", 150, HorizontalAlignment.Left)
            ElseIf LC = Language.Chinese Then
                .Columns.Add("编号", 50, HorizontalAlignment.Left)
                .Columns.Add("顾客名字", 250, HorizontalAlignment.Left)
                .Columns.Add("日期", 100, HorizontalAlignment.Left)
                .Columns.Add("分数状况", 100, HorizontalAlignment.Left)
                .Columns.Add("服务分数", 80, HorizontalAlignment.Left)
                .Columns.Add("货品分数", 80, HorizontalAlignment.Left)
                .Columns.Add("总分数", 80, HorizontalAlignment.Left)
                .Columns.Add("摘要", 150, HorizontalAlignment.Left)
                .Columns.Add("创建在", 150, HorizontalAlignment.Left)
                .Columns.Add("更新在", 150, HorizontalAlignment.Left)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Escape calls the Close button's handler, so both ways of closing the form take the same
    ''' path.
    ''' </summary>
    Private Sub frmCustomerPoint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            btnClose_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Labels and the list layout are set before any data arrives. DisplayRecord only adds
    ''' sub-items, so it relies on InitListView having already created the matching columns.
    ''' </summary>
    Private Sub frmCustomerPoint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadLanguage()
        Call LoadImageButton()
        Call InitListView()
        Call CustomerDetails()
        Call DisplayRecord()
    End Sub

    ''' <summary>
    ''' Only the Chinese setting replaces the captions. In every other case the captions set in the
    ''' designer stay as they are.
    ''' </summary>
    Private Sub LoadLanguage()

        If LC = Language.Chinese Then
            Me.Text = "顾客目录"
            Me.GroupBox1.Text = "顾客详细"
            Me.Label1.Text = "顾客名字"
            Me.Label2.Text = "顾客分数"
            Me.tp1.Text = "分数收集"
            Me.tp2.Text = "兑换分数"
            Me.Label4.Text = "分数收集"
            Me.Label5.Text = "兑换分数"
            Me.Label11.Text = "服务分数"
            Me.Label14.Text = "货品分数"
            Me.btnPrint.Text = "打印"
            Me.btnClose.Text = "关闭"
        End If

    End Sub

    Private Sub LoadImageButton()

        Me.btnClose.Image = My.Resources.resImage.Close
        Me.btnPrint.Image = My.Resources.resImage.Print

    End Sub

    ''' <summary>
    ''' Sums every non-void point detail for the customer in a single reader pass. Collection rows
    ''' (PCollect true) add to the collected total and to their type bucket. Redemption rows add to
    ''' the redeemed total but subtract from their type bucket. Type 0 counts as service, and any
    ''' other value counts as product. For example, collections of service 10 and product 5, plus a
    ''' redemption of service 3, give service 7, product 5, collected 15, redeemed 3 and current 12.
    ''' </summary>
    Private Sub CustomerDetails()
        Try

            Dim conn As OleDbConnection
            conn = GetConnection()

            ' Each PointTrans header can have several PointTransDetails rows, and each of those
            ' carries one Point amount and one Type. Unlike DisplayRecord, this query does not
            ' join Customer, so it does not check IsDeleted.
            strSQL = "SELECT PCollect,PointTransDetails.Point AS PointTotal,PointTransDetails.Type " & _
                     "FROM PointTrans INNER JOIN PointTransDetails ON PointTrans.PointTransID = PointTransDetails.PointTransID " & _
                     "WHERE CustomerID = " & CustomerID & " AND blnVoid = 0 "

            ' All five figures start at zero, so a customer with no rows shows 0 everywhere.
            Dim PointCollect, CurrentPoint, PointTotalRedeem As Decimal
            Dim ServicePoints, ProductPoints As Decimal
            Dim cmd As New OleDbCommand(strSQL, conn)
            Dim dr As OleDbDataReader
            dr = cmd.ExecuteReader

            ServicePoints = 0
            ProductPoints = 0
            PointCollect = 0
            PointTotalRedeem = 0
            CurrentPoint = 0

            Do While dr.Read
                If ProcessNull.GetBoolean(dr("PCollect")) Then
                    If ProcessNull.GetInt32(dr("Type")) = 0 Then
                        ServicePoints = ServicePoints + ProcessNull.GetDecimal(dr("PointTotal"))
                    Else
                        ProductPoints = ProductPoints + ProcessNull.GetDecimal(dr("PointTotal"))
                    End If
                    PointCollect = PointCollect + ProcessNull.GetDecimal(dr("PointTotal"))
                Else
                    If ProcessNull.GetInt32(dr("Type")) = 0 Then
                        ServicePoints = ServicePoints - ProcessNull.GetDecimal(dr("PointTotal"))
                    Else
                        ProductPoints = ProductPoints - ProcessNull.GetDecimal(dr("PointTotal"))
                    End If
                    PointTotalRedeem = PointTotalRedeem + ProcessNull.GetDecimal(dr("PointTotal"))
                End If
            Loop

            dr.Close()
            cmd.Dispose()
            conn.Close()

            ' The net balance equals the service bucket plus the product bucket, because both are
            ' built with the same additions and subtractions.
            CurrentPoint = PointCollect - PointTotalRedeem
            Me.txtCurPoint.Text = CurrentPoint.ToString
            Me.lblPointCollected.Text = PointCollect.ToString
            Me.lblPointRedeem.Text = PointTotalRedeem.ToString
            Me.lblServicesPoint.Text = ServicePoints.ToString
            Me.lblProductPoint.Text = ProductPoints.ToString


        Catch ex As Exception
            ' On error, the message is reported and the labels keep whatever text they had before.
            Call ErrorLog.ShowError(Me.Name, "CustomerDetails", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs two nearly identical queries against PointTrans: collections go to lvwList and
    ''' redemptions go to lvwList1. Each row becomes one numbered ListViewItem whose sub-items
    ''' follow the column order set in InitListView. The status text is written in English whatever
    ''' the language setting is.
    ''' </summary>
    Private Sub DisplayRecord()
        Try

            strSQL = "SELECT PointTrans.*,Customer.CustomerName " & _
                     "FROM PointTrans INNER JOIN Customer ON PointTrans.CustomerID = Customer.CustomerID " & _
                     "WHERE PointTrans.CustomerID = " & CustomerID & _
                     " AND Customer.IsDeleted = 0 AND PCollect = True AND blnVoid = 0 " & _
                     "ORDER BY PointDate"

            ' These item, sub-item and counter variables are reused by both fill loops below.
            Dim ListItem As ListViewItem
            Dim SubListItem As ListViewItem.ListViewSubItem
            Dim i As Integer
            Dim strPointStatus As String


            Dim conn As OleDbConnection
            conn = GetConnection()

            Dim ds As DataSet = New DataSet
            Dim dView As DataView
            Dim da As New OleDb.OleDbDataAdapter(strSQL, conn)

            'Fill the DataSet via the DataAdapter
            da.Fill(ds)

            ' Create the View and reference the table
            dView = ds.Tables(0).DefaultView
            ' The DataView still refers to the filled DataTable, so its rows can be read after the
            ' DataSet and adapter are disposed.
            ds.Dispose()
            da.Dispose()

            ' The second adapter's Fill opens the closed connection again and closes it when it
            ' finishes.
            conn.Close()

            ' The list is cleared first so that calling this again replaces the rows instead of
            ' adding to them.
            lvwList.Items.Clear()

            ' The first column is a running count starting at 1 (i + 1), not a database key.
            If dView.Count > 0 Then
                For i = 0 To dView.Count - 1

                    ListItem = New ListViewItem
                    ListItem.Text = (i + 1).ToString

                    SubListItem = New ListViewItem.ListViewSubItem
                    SubListItem.Text = ProcessNull.GetString(dView.Item(i).Row("CustomerName"))
                    ListItem.SubItems.Add(SubListItem)

                    SubListItem = New ListViewItem.ListViewSubItem
                    ' CDate throws on a null PointDate. The loop then stops at that row, and
                    ' control passes to the Catch with the rows added so far still shown.
                    SubListItem.Text = DisplayDate(CDate(dView.Item(i).Row("PointDate")))
                    ListItem.SubItems.Add(SubListItem)

                    strPointStatus = "Collect Point"
                    ' The query already limits this list to PCollect = True, so this check
                    ' normally gives "Collect Point".
                    If ProcessNull.GetBoolean(dView.Item(i).Row("PCollect")) = False Then
                        strPointStatus = "Redeem Point"
                    End If
                    SubListItem = New ListViewItem.ListViewSubItem
                    SubListItem.Text = strPointStatus
                    ListItem.SubItems.Add(SubListItem)

                    SubListItem = New ListViewItem.ListViewSubItem
                    SubListItem.Text = ProcessNull.GetString(dView.Item(i).Row("ServicesPoint"))
                    ListItem.SubItems.Add(SubListItem)

                    SubListItem = New ListViewItem.ListViewSubItem
                    SubListItem.Text = ProcessNull.GetString(dView.Item(i).Row("ProductPoint"))
                    ListItem.SubItems.Add(SubListItem)

                    SubListItem = New ListViewItem.ListViewSubItem
                    ' Here the total comes from the stored PointTotal column. The redemption list
                    ' below works out its total instead.
                    SubListItem.Text = ProcessNull.GetString(dView.Item(i).Row("PointTotal"))
                    ListItem.SubItems.Add(SubListItem)

                    SubListItem = New ListViewItem.ListViewSubItem
                    SubListItem.Text = ProcessNull.GetString(dView.Item(i).Row("Remarks"))
                    ListItem.SubItems.Add(SubListItem)

                    SubListItem = New ListViewItem.ListViewSubItem
                    ' CreatedOn and UpdatedOn go through CDate in the same way, so a null value in
                    ' either one also ends the fill here.
                    SubListItem.Text = DisplayDateTime(CDate(dView.Item(i).Row("CreatedOn")))
                    ListItem.SubItems.Add(SubListItem)

                    SubListItem = New ListViewItem.ListViewSubItem
                    SubListItem.Text = DisplayDateTime(CDate(dView.Item(i).Row("UpdatedOn")))
                    ListItem.SubItems.Add(SubListItem)

                    lvwList.Items.Add(ListItem)

                Next

            End If


            'this is redeem 

            Dim dView2 As DataView

            ' Same query shape as the first, but with PCollect = False, so it returns only
            ' redemption headers, ordered by date.
            strSQL = "SELECT PointTrans.*, Customer.CustomerName " & _
                     "FROM PointTrans INNER JOIN Customer ON PointTrans.CustomerID = Customer.CustomerID " & _
                     "WHERE  PointTrans.CustomerID = " & CustomerID & _
                     " AND Customer.IsDeleted = 0  AND PCollect = False  AND blnVoid = 0 " & _
                     "ORDER BY PointDate"

            ' New DataSet and adapter objects, reusing the same connection object that was closed
            ' above.
            ds = New DataSet
            da = New OleDb.OleDbDataAdapter(strSQL, conn)

            'Fill the DataSet via the DataAdapter
            da.Fill(ds)

            ' Create the View and reference the table
            dView2 = ds.Tables(0).DefaultView
            ds.Dispose()
            da.Dispose()

            conn.Close()

            lvwList1.Items.Clear()

            If dView2.Count > 0 Then
                For i = 0 To dView2.Count - 1

                    ListItem = New ListViewItem
                    ListItem.Text = (i + 1).ToString

                    SubListItem = New ListViewItem.ListViewSubItem
                    SubListItem.Text = ProcessNull.GetString(dView2.Item(i).Row("CustomerName"))
                    ListItem.SubItems.Add(SubListItem)

                    SubListItem = New ListViewItem.ListViewSubItem
                    SubListItem.Text = DisplayDate(CDate(dView2.Item(i).Row("PointDate")))
                    ListItem.SubItems.Add(SubListItem)

                    strPointStatus = "Collect Point"
                    ' With the False filter, this normally gives "Redeem Point".
                    If ProcessNull.GetBoolean(dView2.Item(i).Row("PCollect")) = False Then
                        strPointStatus = "Redeem Point"
                    End If
                    SubListItem = New ListViewItem.ListViewSubItem
                    SubListItem.Text = strPointStatus
                    ListItem.SubItems.Add(SubListItem)

                    SubListItem = New ListViewItem.ListViewSubItem
                    SubListItem.Text = ProcessNull.GetString(dView2.Item(i).Row("ServicesPoint"))
                    ListItem.SubItems.Add(SubListItem)

                    SubListItem = New ListViewItem.ListViewSubItem
                    SubListItem.Text = ProcessNull.GetString(dView2.Item(i).Row("ProductPoint"))
                    ListItem.SubItems.Add(SubListItem)

                    SubListItem = New ListViewItem.ListViewSubItem
                    ' The total is the sum of the two point columns, with nulls read through
                    ' ProcessNull. For example, ServicesPoint 3 and ProductPoint 2 show 5.
                    SubListItem.Text = (ProcessNull.GetDecimal(dView2.Item(i).Row("ServicesPoint")) + ProcessNull.GetDecimal(dView2.Item(i).Row("ProductPoint"))).ToString
                    ListItem.SubItems.Add(SubListItem)

                    SubListItem = New ListViewItem.ListViewSubItem
                    SubListItem.Text = ProcessNull.GetString(dView2.Item(i).Row("Remarks"))
                    ListItem.SubItems.Add(SubListItem)

                    SubListItem = New ListViewItem.ListViewSubItem
                    SubListItem.Text = DisplayDateTime(CDate(dView2.Item(i).Row("CreatedOn")))
                    ListItem.SubItems.Add(SubListItem)

                    SubListItem = New ListViewItem.ListViewSubItem
                    SubListItem.Text = DisplayDateTime(CDate(dView2.Item(i).Row("UpdatedOn")))
                    ListItem.SubItems.Add(SubListItem)

                    lvwList1.Items.Add(ListItem)

                Next

            End If

            ' The connection is already closed at this point. Calling Close on a closed
            ' OleDbConnection has no effect.
            conn.Close()

        Catch ex As Exception
            ' On error, the message is reported under this method's name, and both lists keep the
            ' rows added before the failure.
            Call ErrorLog.ShowError(Me.Name, "DisplayRecord", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Also called from the form's KeyDown handler when Escape is pressed.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


End Class
