' Maintains the SMSSender table from one form: the list view shows every sender sorted by name,
' and activating a row loads it into the text box for editing. The Add button either inserts a new
' name or updates the loaded one, depending on modeAdd. List rows match dv by position, so
' DisplayRecords must reload dv after each insert, update or delete for EditRecord and
' DeleteRecord to read the right SMSSenderID. Each reload also asks m_frmCallerSend to reload its
' senders while blnRef is 0, so that form reference must be set before this form loads.
Imports System.Data.OleDb
Public Class frmSMSSender

    Public m_frmCallerList As frmSMSList

    Public m_frmCallerSend As frmSMSSend
    ''' <summary>
    ''' 0 means notify m_frmCallerSend after every reload; any other value skips the call.
    ''' </summary>
    Public blnRef As Integer = 0

    ''' <summary>
    ''' True makes the next save an INSERT; EditRecord sets it False so the next save updates the
    ''' row whose key is kept in SMSSenderID.
    ''' </summary>
    Dim modeAdd As Boolean = True
    Dim SMSSenderID As Integer = 0

    ''' <summary>
    ''' Holds the last query result; item i of lvwList shows row i of this view.
    ''' </summary>
    Dim dv As DataView = New DataView


    Private Sub InitListView()

        'Add column header
        With lvwList
            .AllowColumnReorder = True
            .View = View.Details
            .HideSelection = False
            .FullRowSelect = True

            .MultiSelect = False
            .CheckBoxes = False
            .HideSelection = False
            .GridLines = True

            ' Any language other than English falls through to the Chinese headers.
            If LC = Language.English Then  'English
                .Columns.Add("No.", 50, HorizontalAlignment.Left)
                .Columns.Add("Sender Name", 120, HorizontalAlignment.Left)
                .Columns.Add("Created On", 150, HorizontalAlignment.Left)
                .Columns.Add("Updated On", 150, HorizontalAlignment.Left)
            Else 'Chinese
                .Columns.Add("编号", 50, HorizontalAlignment.Left)
                .Columns.Add("短信发送名字", 120, HorizontalAlignment.Left)
                .Columns.Add("创建在", 150, HorizontalAlignment.Left)
                .Columns.Add("更新在", 150, HorizontalAlignment.Left)
            End If

        End With
    End Sub


    Private Sub frmSMSSender_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape is handled the same way as the Close button.
        Select Case e.KeyCode
            Case Keys.Escape

                'Close this form  (Call Button Close_Click Event)
                btnClose_Click(sender, e)

        End Select

    End Sub

    ''' <summary>
    ''' InitListView runs before DisplayRecords so the four columns exist before the rows with their
    ''' three sub-items are added.
    ''' </summary>
    Private Sub frmSMSSender_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Load language
        LoadLanguage()


        'Load button's image
        LoadImageButton()


        ' Initialize list view 
        InitListView()

        'Display Records 
        DisplayRecords()

    End Sub

    Private Sub LoadLanguage()
        ' Only Chinese overrides the captions; English leaves the control texts unchanged.
        If LC = Language.Chinese Then ' Chinese
            Me.Text = "短信发送ID"
            Me.GroupBox1.Text = "短信发送详细"
            Me.Label1.Text = "短信发送名字"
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

    Private Sub DisplayRecords()

        Try
            Dim conn As OleDbConnection = GetConnection()

            ' The ORDER BY sets the row order in dv, and so in the list view and in the index
            ' lookups.
            strSQL = "SELECT * FROM SMSSender ORDER BY SenderName "

            Dim dstList As New DataSet

            Dim adapter As New OleDbDataAdapter(strSQL, conn)  ' connect & sel
            adapter.Fill(dstList)

            ' The table stays reachable through dv after the DataSet is disposed, so later index
            ' lookups still work.
            dv = dstList.Tables(0).DefaultView
            dstList.Dispose()

            'Disconnect Databasea
            conn.Close()
            lvwList.Items.Clear()
            If dv.Count > 0 Then
                Dim i As Integer
                Dim item As ListViewItem
                Dim subItem As ListViewItem.ListViewSubItem
                For i = 0 To dv.Count - 1
                    item = New ListViewItem()
                    ' The No. column is the 1-based display position, not the database key; for
                    ' example, the third sender by name shows "3" whatever its SMSSenderID.
                    item.Text = (i + 1).ToString
                    subItem = New ListViewItem.ListViewSubItem()
                    subItem.Text = CStr(dv(i).Row("SenderName"))
                    item.SubItems.Add(subItem)

                    subItem = New ListViewItem.ListViewSubItem()
                    subItem.Text = DisplayDateTime(CDate(dv(i).Row("CreatedOn")))
                    item.SubItems.Add(subItem)

                    'updateOn
                    subItem = New ListViewItem.ListViewSubItem()
                    subItem.Text = DisplayDateTime(CDate(dv(i).Row("UpdatedOn")))
                    item.SubItems.Add(subItem)

                    lvwList.Items.Add(item)
                Next
            End If


            ' Runs on every reload, including the first one in Load, so the other form's sender
            ' list follows every change made here.
            If blnRef = 0 Then
                m_frmCallerSend.LoadSMSSender()
            End If


            'Disable Button Delete
            btnDelete.Enabled = False


        Catch ex As Exception
            ' On any error, including a failed notify call, the exception is logged and Delete is
            ' not disabled by this pass.
            ErrorLog.ShowError(Me.Name, "DisplayRecords", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True after the command runs and False after logging an error; btnAdd_Click uses the
    ''' result to decide whether to reset the form.
    ''' </summary>
    Private Function UpdateRecord()
        Dim conn As OleDbConnection = Nothing
        Try
            conn = GetConnection()

            Dim strSenderName As String = txtSenderName.Text.Trim

            ' An insert lets the database's Now fill both timestamps; an update changes only the
            ' name and UpdatedOn and keeps CreatedOn.
            If modeAdd = True Then
                'Add New Sender
                strSQL = "INSERT INTO SMSSender(SenderName,CreatedOn,UpdatedOn) VALUES(?,Now,Now)"

            Else
                ' Update Sender
                strSQL = "UPDATE SMSSender SET SenderName = ?,UpdatedOn=Now WHERE SMSSenderID = " & SMSSenderID
            End If


            Dim cmdName As OleDbCommand = New OleDbCommand(strSQL, conn)
            ' OleDb matches parameters by position, so this single value fills the one ? in either
            ' statement, and the name is only a label.
            cmdName.Parameters.AddWithValue("@SenderName", strSenderName)
            cmdName.ExecuteNonQuery()
            cmdName.Dispose()

            'Disconnect Database
            conn.Close()

            Return True
        Catch ex As Exception
            ' Closes the connection on failure, since the close in the Try block is skipped when
            ' the command throws.
            If conn IsNot Nothing Then conn.Close()
            ErrorLog.ShowError(Me.Name, "UpdateRecord", ex.Source, ex.Message)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Rejects a name that is empty or all spaces, puts focus back on the text box and returns
    ''' False, so no save is attempted.
    ''' </summary>
    Private Function Validation()
        Try

            'Check  Name
            If txtSenderName.Text.Trim = String.Empty Then
                If LC = Language.English Then
                    ShowWarning("Please Key In Sender Name", "Warning")
                    txtSenderName.Focus()

                Else
                    ShowWarning("请输入短信发送名字", "警告")
                    txtSenderName.Focus()

                End If

                Return False
            End If


            Return True
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "Validation", ex.Source, ex.Message)
            Return False

        End Try

    End Function


    Private Sub lvwList_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwList.ItemActivate
        EditRecord()
    End Sub


    ''' <summary>
    ''' Reads the key and name from dv at the focused item's index; for example, activating the
    ''' second row reads dv(1).
    ''' </summary>
    Private Sub EditRecord()
        Try

            'Get Row index
            Dim intRow As Integer = lvwList.FocusedItem.Index

            'Keep SMSSenderID
            SMSSenderID = CInt(dv(intRow)("SMSSenderID"))

            'Show data
            txtSenderName.Text = ProcessNull.GetString(dv(intRow)("SenderName"))


            'Change button Add to Update
            If LC = Language.English Then
                btnAdd.Text = "&Update"
            Else
                btnAdd.Text = "更新"
            End If

            btnAdd.Image = My.Resources.resImage.Edit
            ' From here on, btnAdd saves through the UPDATE branch until a save succeeds.
            modeAdd = False
        Catch ex As Exception
            'Show Error Message
            ErrorLog.ShowError(Me.Name, "EditRecord", ex.Source, ex.Message)
        End Try

    End Sub

    Private Sub lvwList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwList.SelectedIndexChanged
        'Check if there is a selected item in the list view
        'If yes then enable button Delete
        If lvwList.SelectedItems.Count > 0 Then
            btnDelete.Enabled = True
        Else
            btnDelete.Enabled = False
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        DeleteRecord()

    End Sub

    ''' <summary>
    ''' Asks for confirmation first; only Yes deletes, and No or Cancel leaves the data and the list
    ''' unchanged.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim conn As OleDbConnection = Nothing
        Try
            Dim result As DialogResult
            If LC = Language.English Then
                result = ShowYesNoCancel("Do You Want To Delete This Record", "Delete Record")
            Else
                result = ShowYesNoCancel("你确定要删除这个记录", "删除记录")
            End If
            If result = Windows.Forms.DialogResult.Yes Then
                'Get Sender
                Dim intSMSSenderID As Integer = 0
                ' Uses the focused item, which with MultiSelect off is normally the selected row,
                ' to find the key in dv.
                Dim intRow As Integer = lvwList.FocusedItem.Index
                intSMSSenderID = CInt(dv(intRow)("SMSSenderID"))


                conn = GetConnection()

                'Delete record
                strSQL = "DELETE FROM SMSSender WHERE SMSSenderID = " & intSMSSenderID

                ' Reloads through DisplayRecords only after the delete succeeds, so dv and the
                ' list stay in step.
                Dim cmdDelete As OleDbCommand = New OleDbCommand(strSQL, conn)
                cmdDelete.ExecuteNonQuery()
                cmdDelete.Dispose()

                'Disconnect Database
                conn.Close()

                'Refresh Record
                DisplayRecords()
            End If


        Catch ex As Exception
            If conn IsNot Nothing Then conn.Close()
            ErrorLog.ShowError(Me.Name, "DeleteRecord", ex.Source, ex.Message)
        End Try
    End Sub


    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        ' The edit state is reset only when the save succeeds, so after a failed save the typed
        ' name and update mode stay in place for another try.
        If Validation() Then
            If UpdateRecord() Then
                'Clear text box after update
                txtSenderName.Clear()

                'Change button Update to Add New
                modeAdd = True
                If LC = Language.English Then
                    btnAdd.Text = "&Add"
                Else
                    btnAdd.Text = "添新"
                End If

                btnAdd.Image = My.Resources.resImage.Add
                modeAdd = True

                'Refresh records
                DisplayRecords()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Also reached through the Escape key handler.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        'close form
        Me.Close()

    End Sub

End Class
