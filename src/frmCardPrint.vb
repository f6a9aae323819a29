Imports System.Data.OleDb

''' <summary>
''' Lists the customers (not deleted) who have a card ID and prints the selected customer's member
''' card, with name and card ID, on the Setting's printer, NoOfCopy copies.
''' </summary>
Public Class frmCardPrint
    ''' <summary>
    ''' Holds the rows behind the list; item i in lvwList is built from dv row i.
    ''' </summary>
    Dim dv As DataView
    ' The card being printed, read by PrintCard.
    Dim strCardName As String = ""
    ''' <summary>
    ''' Both are set by btnPrint_Click just before PrintInCard and stay set until the next print.
    ''' </summary>
    Dim strCardID As String = ""

#Region " Initialize List View "
    ''' <summary>
    ''' Columns are added without clearing, so this runs once from Load, before DisplayRecord fills
    ''' rows.
    ''' </summary>
    Private Sub InitListView()
        With lvwList
            .AllowColumnReorder = True
            .View = View.Details
            .HideSelection = False
            .FullRowSelect = True
            .MultiSelect = False
            .GridLines = True
            If LC = Language.English Then
                .Columns.Add("No.", 50, HorizontalAlignment.Left)
                .Columns.Add("Customer Name", 250, HorizontalAlignment.Left)
                .Columns.Add("Card ID", 120, HorizontalAlignment.Left)
                .Columns.Add("Mobile Phone", 120, HorizontalAlignment.Left)
            ElseIf LC = Language.Chinese Then
                .Columns.Add("编号", 50, HorizontalAlignment.Left)
                .Columns.Add("顾客名字", 250, HorizontalAlignment.Left)
                .Columns.Add("卡ID", 120, HorizontalAlignment.Left)
                .Columns.Add("手提电话", 120, HorizontalAlignment.Left)
            End If
        End With
    End Sub
#End Region

#Region " Form Key KeyDown "
    Private Sub frmCardPrint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                btnClose_Click(sender, e)
        End Select
    End Sub
#End Region

#Region " Form Load "
    Private Sub frmCardPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()
        LoadImageButton()
        InitListView()
        DisplayRecord()
    End Sub
#End Region

#Region " Load Language "
    Private Sub LoadLanguage()
        If LC = Language.Chinese Then
            Me.Text = "打印会员卡"
            GroupBox1.Text = "会员卡"
            Label1.Text = "顾客名字 / 卡ID"
            btnSearch.Text = "查找"
            btnPrint.Text = "打印"
            btnClose.Text = "关闭"
        End If
    End Sub
#End Region

#Region " Load Image Button "
    Private Sub LoadImageButton()
        btnSearch.Image = My.Resources.resImage.Search
        btnPrint.Image = My.Resources.resImage.Print
        btnClose.Image = My.Resources.resImage.Close
    End Sub
#End Region

#Region " Display Record "
    Public Sub DisplayRecord()
        Try
            ' An empty or all-space search lists every customer with a card.
            Dim strSearch As String = txtSearch.Text.Trim
            strSQL = "SELECT CustomerID, CustomerName, CardID, MobilePhone FROM Customer " & _
                     "WHERE IsDeleted = 0 AND CardID <> '' "
            ' The LIKE clause and its two parameters are added under the same test, so the count
            ' of ? marks always matches the parameters.
            If strSearch <> String.Empty Then
                strSQL = strSQL & " AND (CustomerName LIKE ? OR CardID LIKE ?) "
            End If
            strSQL = strSQL & " ORDER BY CustomerName"

            Dim cn As OleDbConnection = GetConnection()
            Dim ds As New DataSet
            Dim da As New OleDbDataAdapter(strSQL, cn)
            If strSearch <> String.Empty Then
                ' The text is wrapped in %, so it matches anywhere: a search of 12 finds card
                ' A1234 or a name holding 12. The two values go in the order of the ? marks, name
                ' then card ID.
                da.SelectCommand.Parameters.AddWithValue("@CustomerName", "%" & strSearch & "%")
                da.SelectCommand.Parameters.AddWithValue("@CardID", "%" & strSearch & "%")
            End If
            da.Fill(ds)
            ' The view has no sort or filter of its own, so its rows keep the ORDER BY
            ' CustomerName order, which is what lets a list index name a dv row.
            dv = ds.Tables(0).DefaultView
            ' dv still refers to the filled table after these calls and is read again by
            ' btnPrint_Click.
            ds.Dispose()
            da.Dispose()
            cn.Close()

            ' The list is cleared so a new search replaces, not extends, the rows.
            lvwList.Items.Clear()
            Dim i As Integer
            For i = 0 To dv.Count - 1
                Dim Li As New ListViewItem
                ' No. is the 1-based position, so item i shows i + 1.
                Li.Text = (i + 1).ToString
                Li.SubItems.Add(ProcessNull.GetString(dv(i).Row("CustomerName")))
                Li.SubItems.Add(ProcessNull.GetString(dv(i).Row("CardID")))
                Li.SubItems.Add(ProcessNull.GetString(dv(i).Row("MobilePhone")))
                lvwList.Items.Add(Li)
            Next
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "DisplayRecord", ex.Source, ex.Message)
        End Try
    End Sub
#End Region

#Region " Menu System "
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        DisplayRecord()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' With no selection nothing is printed and the card fields keep their last values.
        If lvwList.SelectedItems.Count = 0 Then
            If LC = Language.English Then
                ShowWarning("Please Select Customer To Print", "Print Member Card")
            Else
                ShowWarning("请选择顾客给打印", "打印会员卡")
            End If
            Exit Sub
        End If
        ' Item Index equals the dv row because both come from the same loop, and column reorder
        ' moves only columns.
        Dim iIndex As Integer = lvwList.SelectedItems(0).Index
        strCardName = ProcessNull.GetString(dv(iIndex).Row("CustomerName"))
        strCardID = ProcessNull.GetString(dv(iIndex).Row("CardID"))
        PrintInCard()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
#End Region

#Region " Print "
    ''' <summary>
    ''' Prints as the point list's receipt does: one document per copy on ReceiptPrinter.
    ''' </summary>
    Public Sub PrintInCard()
        Dim i As Integer
        Dim pdCard As System.Drawing.Printing.PrintDocument
        Try
            ' One PrintDocument per copy: NoOfCopy = 2 sends two one-page jobs; 0 or less sends
            ' none. An error stops the copies still to go.
            For i = 1 To NoOfCopy
                pdCard = New System.Drawing.Printing.PrintDocument()
                pdCard.PrinterSettings.PrinterName = ReceiptPrinter
                ' The handler is attached before Print and removed after, so each document draws
                ' exactly one card through PrintCard.
                AddHandler pdCard.PrintPage, AddressOf PrintCard
                pdCard.Print()
                RemoveHandler pdCard.PrintPage, AddressOf PrintCard
            Next
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "PrintInCard", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the card at the top left of the page in the size of a bank card (3.37 x 2.13 in).
    ''' </summary>
    Private Sub PrintCard(ByVal sender As Object, ByVal args As System.Drawing.Printing.PrintPageEventArgs)
        Const FontName As String = "Arial"
        Dim X As Single = 10
        Dim Y As Single = 10
        Try
            ' Units are the page's default, hundredths of an inch, and HasMorePages is left False,
            ' so each document is one page.
            args.Graphics.DrawRectangle(Pens.Black, X, Y, 337, 213)
            ' Every text is placed from X and Y, so moving those two moves the whole card: title
            ' 15 down, name 80, card ID 110.
            args.Graphics.DrawString("MEMBER CARD", New Font(FontName, 14, FontStyle.Bold), Brushes.Black, X + 15, Y + 15)
            args.Graphics.DrawString(strCardName, New Font(FontName, 12, FontStyle.Bold), Brushes.Black, X + 15, Y + 80)
            args.Graphics.DrawString("Card ID : " & strCardID, New Font(FontName, 10, FontStyle.Regular), Brushes.Black, X + 15, Y + 110)
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "PrintCard", ex.Source, ex.Message)
        End Try
    End Sub
#End Region

End Class
