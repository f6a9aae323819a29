Imports System.Data.OleDb

''' <summary>
''' The message templates (name and text) that the sending screen offers, kept in SMSTemplate.
''' Add, edit (double-click a row, then Update) and delete, as frmSMSSender does for sender IDs.
''' </summary>
Public Class frmSMSTemplateList

    Public m_frmCallerList As frmSMSList

    ''' <summary>
    ''' True means btnAdd inserts a new template. EditRecord sets it False, and ResetEntry sets it
    ''' back to True.
    ''' </summary>
    Dim modeAdd As Boolean = True
    ''' <summary>
    ''' Holds the ID of the template loaded by EditRecord. UpdateRecord reads it only when modeAdd
    ''' is False, so the value left behind after ResetEntry is ignored.
    ''' </summary>
    Dim SMSTemplateID As Integer = 0

    ''' <summary>
    ''' Holds the rows behind the list and is replaced on every DisplayRecords.
    ''' </summary>
    Dim dv As DataView = New DataView

    ''' <summary>
    ''' The column order set here must match the sub-items DisplayRecords adds to each row.
    ''' </summary>
    Private Sub InitListView()
        With lvwList
            .AllowColumnReorder = True
            .View = View.Details
            .HideSelection = False
            .FullRowSelect = True
            .MultiSelect = False
            .CheckBoxes = False
            .GridLines = True

            ' Any language other than English gets the Chinese headings.
            If LC = Language.English Then  'English
                .Columns.Add("No.", 50, HorizontalAlignment.Left)
                .Columns.Add("Template Name", 150, HorizontalAlignment.Left)
                .Columns.Add("Message", 400, HorizontalAlignment.Left)
                .Columns.Add("Created On", 150, HorizontalAlignment.Left)
                .Columns.Add("Updated On", 150, HorizontalAlignment.Left)
            Else 'Chinese
                .Columns.Add("编号", 50, HorizontalAlignment.Left)
                .Columns.Add("模板名字", 150, HorizontalAlignment.Left)
                .Columns.Add("短信内容", 400, HorizontalAlignment.Left)
                .Columns.Add("创建在", 150, HorizontalAlignment.Left)
                .Columns.Add("更新在", 150, HorizontalAlignment.Left)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Escape reaches this handler even when a child control has focus, because KeyPreview is on.
    ''' </summary>
    Private Sub frmSMSTemplateList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                btnClose_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' InitListView runs before DisplayRecords so the columns exist when the rows are added.
    ''' </summary>
    Private Sub frmSMSTemplateList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()
        LoadImageButton()
        InitListView()
        DisplayRecords()
    End Sub

    Private Sub LoadLanguage()
        If LC = Language.Chinese Then ' Chinese
            Me.Text = "短信模板"
            Me.GroupBox1.Text = "模板详细"
            Me.Label1.Text = "模板名字"
            Me.Label2.Text = "短信内容"
            Me.btnAdd.Text = "添新"
            Me.btnDelete.Text = "删除"
            Me.btnClose.Text = "关闭"
        End If
    End Sub

    Private Sub LoadImageButton()
        Me.btnAdd.Image = My.Resources.resImage.Add
        Me.btnDelete.Image = My.Resources.resImage.Delete
        Me.btnClose.Image = My.Resources.resImage.Close
    End Sub

    ''' <summary>
    ''' Rebuilds the list from dv in TemplateName order, so list row N is dv row N; EditRecord and
    ''' DeleteRecord rely on that to map a row back to its SMSTemplateID.
    ''' </summary>
    Private Sub DisplayRecords()
        Try
            Dim conn As OleDbConnection = GetConnection()

            ' Row numbers follow name order. For example, templates saved as "B" and then "A" show
            ' as 1 "A" and 2 "B".
            strSQL = "SELECT * FROM SMSTemplate ORDER BY TemplateName "

            Dim dstList As New DataSet
            Dim adapter As New OleDbDataAdapter(strSQL, conn)
            adapter.Fill(dstList)

            ' Kept in the field, where EditRecord and DeleteRecord read it by row index.
            dv = dstList.Tables(0).DefaultView
            dstList.Dispose()
            conn.Close()

            lvwList.Items.Clear()
            If dv.Count > 0 Then
                Dim i As Integer
                Dim item As ListViewItem
                Dim subItem As ListViewItem.ListViewSubItem
                For i = 0 To dv.Count - 1
                    item = New ListViewItem()
                    item.Text = (i + 1).ToString

                    subItem = New ListViewItem.ListViewSubItem()
                    subItem.Text = ProcessNull.GetString(dv(i).Row("TemplateName"))
                    item.SubItems.Add(subItem)

                    subItem = New ListViewItem.ListViewSubItem()
                    subItem.Text = ProcessNull.GetString(dv(i).Row("Message"))
                    item.SubItems.Add(subItem)

                    subItem = New ListViewItem.ListViewSubItem()
                    ' CDate is applied directly, unlike the ProcessNull used for the text columns,
                    ' so both dates must be non-null. UpdateRecord fills CreatedOn and UpdatedOn
                    ' on insert.
                    subItem.Text = DisplayDateTime(CDate(dv(i).Row("CreatedOn")))
                    item.SubItems.Add(subItem)

                    subItem = New ListViewItem.ListViewSubItem()
                    subItem.Text = DisplayDateTime(CDate(dv(i).Row("UpdatedOn")))
                    item.SubItems.Add(subItem)

                    lvwList.Items.Add(item)
                Next
            End If

            ' Clearing the list removes any selection, so Delete stays off until a row is selected
            ' again.
            btnDelete.Enabled = False
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "DisplayRecords", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only after the statement runs, so the caller resets the form only on a
    ''' successful save.
    ''' </summary>
    Private Function UpdateRecord() As Boolean
        Try
            Dim conn As OleDbConnection = GetConnection()

            ' Update mode uses the SMSTemplateID kept by EditRecord.
            If modeAdd = True Then
                ' Both dates are set by the statement itself, not by parameters. The UPDATE
                ' touches only UpdatedOn, so CreatedOn keeps the time of the first save.
                strSQL = "INSERT INTO SMSTemplate(TemplateName,Message,CreatedOn,UpdatedOn) VALUES(?,?,Now,Now)"
            Else
                strSQL = "UPDATE SMSTemplate SET TemplateName = ?,Message = ?,UpdatedOn = Now WHERE SMSTemplateID = ?"
            End If

            Dim cmdTemplate As OleDbCommand = New OleDbCommand(strSQL, conn)
            ' Bound by position, in the order of the ? marks.
            cmdTemplate.Parameters.AddWithValue("@TemplateName", txtTemplateName.Text.Trim)
            cmdTemplate.Parameters.AddWithValue("@Message", txtMessage.Text.Trim)
            If modeAdd = False Then
                ' Added last to match the ? in the WHERE that ends the UPDATE. In add mode, only
                ' the two parameters go with the two ? marks.
                cmdTemplate.Parameters.AddWithValue("@SMSTemplateID", SMSTemplateID)
            End If
            cmdTemplate.ExecuteNonQuery()
            cmdTemplate.Dispose()

            conn.Close()
            Return True
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "UpdateRecord", ex.Source, ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The name is checked before the message, so with both empty only the name warning shows and
    ''' focus goes to the name box. False stops btnAdd_Click before any database work.
    ''' </summary>
    Private Function Validation() As Boolean
        Try
            If txtTemplateName.Text.Trim = String.Empty Then
                If LC = Language.English Then
                    ShowWarning("Please Key In Template Name", "Warning")
                Else
                    ShowWarning("请输入模板名字", "警告")
                End If
                txtTemplateName.Focus()
                Return False
            End If

            If txtMessage.Text.Trim = String.Empty Then
                If LC = Language.English Then
                    ShowWarning("Please Key In Message", "Warning")
                Else
                    ShowWarning("请输入短信内容", "警告")
                End If
                txtMessage.Focus()
                Return False
            End If

            Return True
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "Validation", ex.Source, ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' ItemActivate is raised by a double-click, or by Enter on a focused row.
    ''' </summary>
    Private Sub lvwList_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwList.ItemActivate
        EditRecord()
    End Sub

    ''' <summary>
    ''' Puts the form into update mode, which lasts until a save succeeds in btnAdd_Click.
    ''' </summary>
    Private Sub EditRecord()
        Try
            ' With no focused item, this line throws and the Catch logs it, leaving the form in
            ' its current mode.
            Dim intRow As Integer = lvwList.FocusedItem.Index

            ' Only the ID is kept. The text boxes get the values, so nothing in dv changes until a
            ' save and reload.
            SMSTemplateID = CInt(dv(intRow)("SMSTemplateID"))

            txtTemplateName.Text = ProcessNull.GetString(dv(intRow)("TemplateName"))
            txtMessage.Text = ProcessNull.GetString(dv(intRow)("Message"))

            If LC = Language.English Then
                btnAdd.Text = "&Update"
            Else
                btnAdd.Text = "更新"
            End If

            btnAdd.Image = My.Resources.resImage.Edit
            ' modeAdd is set last, so if any step above throws, the form stays in add mode.
            modeAdd = False
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "EditRecord", ex.Source, ex.Message)
        End Try
    End Sub

    Private Sub lvwList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwList.SelectedIndexChanged
        ' With MultiSelect off, at most one row can be selected, and Delete is enabled only while
        ' one is.
        If lvwList.SelectedItems.Count > 0 Then
            btnDelete.Enabled = True
        Else
            btnDelete.Enabled = False
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteRecord()
    End Sub

    Private Sub DeleteRecord()
        Try
            Dim result As DialogResult
            If LC = Language.English Then
                result = ShowYesNoCancel("Do You Want To Delete This Record", "Delete Record")
            Else
                result = ShowYesNoCancel("你确定要删除这个记录", "删除记录")
            End If
            ' No and Cancel both leave the record untouched.
            If result = Windows.Forms.DialogResult.Yes Then
                Dim intRow As Integer = lvwList.FocusedItem.Index
                ' The ID is read from dv before the reload below renumbers the rows.
                Dim intTemplateID As Integer = CInt(dv(intRow)("SMSTemplateID"))

                Dim conn As OleDbConnection = GetConnection()

                strSQL = "DELETE FROM SMSTemplate WHERE SMSTemplateID = ?"

                Dim cmdTemplate As OleDbCommand = New OleDbCommand(strSQL, conn)
                cmdTemplate.Parameters.AddWithValue("@SMSTemplateID", intTemplateID)
                cmdTemplate.ExecuteNonQuery()
                cmdTemplate.Dispose()

                conn.Close()

                ' Reloads so list rows and dv rows line up again without the deleted template.
                DisplayRecords()
            End If
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "DeleteRecord", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the entry and turns button Update back to Add.
    ''' </summary>
    Private Sub ResetEntry()
        ' Called only after a successful save, so a failed save keeps the typed text and the
        ' update mode.
        txtTemplateName.Clear()
        txtMessage.Clear()
        If LC = Language.English Then
            btnAdd.Text = "&Add"
        Else
            btnAdd.Text = "添新"
        End If
        btnAdd.Image = My.Resources.resImage.Add
        modeAdd = True
    End Sub

    ''' <summary>
    ''' Validation runs before any database work. After a save, the entry resets first, then the
    ''' list reloads and shows the new or changed template in its alphabetical place.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If Validation() Then
            If UpdateRecord() Then
                ResetEntry()
                DisplayRecords()
            End If
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
