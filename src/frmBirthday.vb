Imports System.Data.OleDb

''' <summary>
''' The customers not yet greeted whose birthday falls from today to dayRemind days ahead. Ticked
''' customers can be marked greeted; frmMain's start sets Greeting back to 0 once the birthday has
''' passed.
''' </summary>
Public Class frmBirthday

#Region " Initialize List View "
    ''' <summary>
    ''' Columns are added without clearing, so this runs once, from Load; their order matches the
    ''' sub-items DisplayRecord adds.
    ''' </summary>
    Private Sub InitListView()
        With lvwList
            .AllowColumnReorder = True
            .View = View.Details
            .HideSelection = False
            .FullRowSelect = True
            .MultiSelect = False
            ' Check boxes let several customers be marked greeted at once, even though only one
            ' row can be selected.
            .CheckBoxes = True
            .GridLines = True
            If LC = Language.English Then
                .Columns.Add("No.", 50, HorizontalAlignment.Left)
                .Columns.Add("Customer Name", 250, HorizontalAlignment.Left)
                .Columns.Add("Birthday", 100, HorizontalAlignment.Left)
                .Columns.Add("Mobile Phone", 120, HorizontalAlignment.Left)
                .Columns.Add("Card ID", 120, HorizontalAlignment.Left)
            ElseIf LC = Language.Chinese Then
                .Columns.Add("编号", 50, HorizontalAlignment.Left)
                .Columns.Add("顾客名字", 250, HorizontalAlignment.Left)
                .Columns.Add("生日", 100, HorizontalAlignment.Left)
                .Columns.Add("手提电话", 120, HorizontalAlignment.Left)
                .Columns.Add("卡ID", 120, HorizontalAlignment.Left)
            End If
        End With
    End Sub
#End Region

#Region " Form Key KeyDown "
    Private Sub frmBirthday_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                btnClose_Click(sender, e)
        End Select
    End Sub
#End Region

#Region " Form Load "
    ''' <summary>
    ''' The order matters: InitListView must add the columns before DisplayRecord adds items, so the
    ''' sub-items have columns to show in.
    ''' </summary>
    Private Sub frmBirthday_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()
        LoadImageButton()
        InitListView()
        DisplayRecord()
    End Sub
#End Region

#Region " Load Language "
    Private Sub LoadLanguage()
        If LC = Language.Chinese Then
            Me.Text = "生日"
            btnGreeting.Text = "已祝贺"
            btnClose.Text = "关闭"
        End If
    End Sub
#End Region

#Region " Load Image Button "
    Private Sub LoadImageButton()
        btnGreeting.Image = My.Resources.resImage.Save
        btnClose.Image = My.Resources.resImage.Close
    End Sub
#End Region

#Region " Display Record "
    ''' <summary>
    ''' It can be called again: the list is rebuilt from the database each time, as
    ''' btnGreeting_Click does after an update.
    ''' </summary>
    Public Sub DisplayRecord()
        Try
            ' Every customer with IsDeleted = 0 and Greeting = 0 is read; the date match is done
            ' in memory below, not in SQL.
            strSQL = "SELECT CustomerID, CustomerName, BDay, BMonth, MobilePhone, CardID FROM Customer " & _
                     "WHERE IsDeleted = 0 AND Greeting = 0 ORDER BY CustomerName"
            Dim cn As OleDbConnection = GetConnection()
            Dim ds As New DataSet
            Dim da As New OleDbDataAdapter(strSQL, cn)
            da.Fill(ds)
            Dim dt As DataTable = ds.Tables(0)
            ds.Dispose()
            da.Dispose()
            ' The rows stay in dt after the connection closes, so the loops below need no database
            ' access.
            cn.Close()

            ' Cleared first so a repeat call does not add the same customers twice.
            lvwList.Items.Clear()
            ' The days run from today to dayRemind days ahead as month/day pairs, so a range that
            ' passes the year end still matches: on 20 December with 20 days, 5 January is day 16.
            ' Going day by day also lists the customers by the coming birthday.
            Dim iCount As Integer = 0
            Dim iDay As Integer
            ' The range is inclusive: with dayRemind = 7, eight days are checked, today plus
            ' seven; 0 checks today alone.
            For iDay = 0 To dayRemind
                Dim dtDay As Date = Today.AddDays(iDay)
                For Each row As DataRow In dt.Rows
                    ' Only month and day are compared, so the birth year plays no part; a 29
                    ' February birthday matches only when a leap day falls inside the range.
                    If ProcessNull.GetInt16(row("BMonth")) = dtDay.Month And ProcessNull.GetInt16(row("BDay")) = dtDay.Day Then
                        ' The count runs across all days, so No. is the position down the whole
                        ' list; within one day customers keep the query's name order.
                        iCount = iCount + 1
                        Dim Li As New ListViewItem
                        Li.Text = iCount.ToString
                        ' The CustomerID is kept on the item for marking it greeted.
                        Li.Tag = row("CustomerID")
                        Li.SubItems.Add(ProcessNull.GetString(row("CustomerName")))
                        ' The shown date is the coming birthday from dtDay, not the stored birth
                        ' date, so no year appears.
                        Li.SubItems.Add(Format(dtDay, "dd/MMM"))
                        Li.SubItems.Add(ProcessNull.GetString(row("MobilePhone")))
                        Li.SubItems.Add(ProcessNull.GetString(row("CardID")))
                        lvwList.Items.Add(Li)
                    End If
                Next
            Next
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "DisplayRecord", ex.Source, ex.Message)
        End Try
    End Sub
#End Region

#Region " Greeting "
    ''' <summary>
    ''' Marks the ticked customers greeted, which takes them off the list.
    ''' </summary>
    Private Sub btnGreeting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGreeting.Click
        ' Nothing is written unless at least one box is ticked; a selected row alone does not
        ' count.
        If lvwList.CheckedItems.Count = 0 Then
            If LC = Language.English Then
                ShowWarning("Please Select Customer", "Birthday")
            Else
                ShowWarning("请选择顾客", "生日")
            End If
            Exit Sub
        End If
        Try
            ' ExecuteNonQuery needs an open connection, so the one from GetConnection is used as
            ' returned for every update.
            Dim cn As OleDbConnection = GetConnection()
            For Each Li As ListViewItem In lvwList.CheckedItems
                strSQL = "UPDATE Customer SET Greeting = 1 WHERE CustomerID = ?"
                Dim cmd As New OleDbCommand(strSQL, cn)
                ' OleDb binds ? by position; the name is only a label. Tag holds the CustomerID
                ' put there by DisplayRecord.
                cmd.Parameters.AddWithValue("@CustomerID", Li.Tag)
                cmd.ExecuteNonQuery()
                cmd.Dispose()
            Next
            cn.Close()
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "Greeting", ex.Source, ex.Message)
        End Try
        ' Runs whether or not the updates succeeded, so the list shows what the database now
        ' holds; if one update fails, those before it stay marked.
        DisplayRecord()
    End Sub
#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
