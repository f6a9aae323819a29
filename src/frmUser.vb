Imports System.Data.OleDb

''' <summary>
''' Adds a user (modeAdd) or edits the user UserID, then refreshes the calling user list.
''' UserGroup 0 is Administrator and 1 User, the order of cboUserGroup's items.
''' </summary>
Public Class frmUser

    ''' <summary>
    ''' Must be set before Save is clicked, because a successful save calls its DisplayRecord
    ''' outside any Try.
    ''' </summary>
    Public m_frmCaller As frmUserList
    ''' <summary>
    ''' LoadLanguage and Load read this as well as SaveRecord, so it must be set before the form is
    ''' shown; for an edit set it False, along with UserID, before DisplayDetails.
    ''' </summary>
    Public modeAdd As Boolean = True
    Public UserID As Integer

#Region " Form Key KeyDown "
    Private Sub frmUser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' While a control has focus, the form gets this event only when KeyPreview is True; Escape
        ' then closes without saving.
        If e.KeyCode = Keys.Escape Then btnClose_Click(sender, e)
    End Sub
#End Region

#Region " Form Load "
    Private Sub frmUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()
        LoadImageButton()
        ' For an edit, DisplayDetails has already filled the boxes before the form was shown.
        If modeAdd Then
            ' Index 1 makes a new account an ordinary user unless Administrator is picked, and
            ' keeps SelectedIndex from being -1, which SaveRecord would write as the group.
            cboUserGroup.SelectedIndex = 1
            chkAllowDelete.Checked = False
        End If
    End Sub
#End Region

#Region " Load Language "
    Private Sub LoadLanguage()
        If LC = Language.Chinese Then
            If modeAdd Then
                Me.Text = "添新用户"
            Else
                Me.Text = "更新用户"
            End If
            Label1.Text = "名字"
            Label2.Text = "用户名字"
            Label3.Text = "密码"
            Label4.Text = "用户组"
            chkAllowDelete.Text = "可以删除"
            ' Replacing an item keeps the selected index.
            cboUserGroup.Items(0) = "管理员"
            cboUserGroup.Items(1) = "用户"
            btnSave.Text = "储存"
            btnClose.Text = "关闭"
        Else
            If modeAdd Then
                Me.Text = "New User"
            Else
                Me.Text = "Edit User"
            End If
        End If
    End Sub
#End Region

#Region " Load Image Button "
    Private Sub LoadImageButton()
        btnSave.Image = My.Resources.resImage.Save
        btnClose.Image = My.Resources.resImage.Close
    End Sub
#End Region

#Region " Display Details "
    Public Sub DisplayDetails()
        Try
            Dim cn As OleDbConnection = GetConnection()
            ' The row is read by column name below, so the order of the columns in Users does not
            ' matter.
            strSQL = "SELECT * FROM Users WHERE ID = ?"
            Dim cmd As New OleDbCommand(strSQL, cn)
            cmd.Parameters.AddWithValue("@ID", UserID)
            Dim reader As OleDbDataReader = cmd.ExecuteReader
            ' The loop exits after one pass, so only the first row is used; if no row matches, the
            ' boxes stay as they were.
            While reader.Read()
                txtFullName.Text = ProcessNull.GetString(reader("FullName"))
                txtUserName.Text = ProcessNull.GetString(reader("UserName"))
                txtPassword.Text = ProcessNull.GetString(reader("password"))
                ' Any group other than 0 is a User, as the list shows it.
                If ProcessNull.GetInt16(reader("UserGroup")) = 0 Then
                    cboUserGroup.SelectedIndex = 0
                Else
                    cboUserGroup.SelectedIndex = 1
                End If
                chkAllowDelete.Checked = ProcessNull.GetBoolean(reader("AllowDelete"))
                Exit While
            End While
            reader.Close()
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "DisplayDetails", ex.Source, ex.Message)
        End Try
    End Sub
#End Region

#Region " Validation "
    ''' <summary>
    ''' Only the two names are required, and the password is not checked, so an empty one is saved
    ''' as it is.
    ''' </summary>
    Private Function Validation() As Boolean
        If txtFullName.Text.Trim = String.Empty Then
            If LC = Language.English Then
                ShowWarning("Please Key In Full Name", "Warning")
            Else
                ShowWarning("请输入名字", "警告")
            End If
            txtFullName.Focus()
            Return False
        End If
        If txtUserName.Text.Trim = String.Empty Then
            If LC = Language.English Then
                ShowWarning("Please Key In User Name", "Warning")
            Else
                ShowWarning("请输入用户名字", "警告")
            End If
            txtUserName.Focus()
            Return False
        End If
        Return True
    End Function
#End Region

#Region " Save Record "
    Private Function SaveRecord() As Boolean
        Try
            Dim cn As OleDbConnection = GetConnection()
            If modeAdd Then
                ' PASSWORD is a reserved word in Access SQL, so the column is bracketed in both
                ' the INSERT and the UPDATE.
                strSQL = "INSERT INTO Users (FullName, UserName, [password], UserGroup, AllowDelete, CreatedOn, UpdatedOn) " & _
                         "VALUES (?, ?, ?, ?, ?, Now, Now)"
            Else
                strSQL = "UPDATE Users SET FullName = ?, UserName = ?, [password] = ?, UserGroup = ?, AllowDelete = ?, " & _
                         "UpdatedOn = Now WHERE ID = ?"
            End If
            Dim cmd As New OleDbCommand(strSQL, cn)
            ' The parameters are bound by position in the order of the ? marks: full name, user
            ' name, password, group, delete right, and for an UPDATE the ID last for the WHERE.
            cmd.Parameters.AddWithValue("@FullName", txtFullName.Text.Trim)
            cmd.Parameters.AddWithValue("@UserName", txtUserName.Text.Trim)
            ' The login compares the password as typed, so it is kept untrimmed.
            cmd.Parameters.AddWithValue("@password", txtPassword.Text)
            ' The combo's index is stored as the group number, so picking the second item, User,
            ' saves 1.
            cmd.Parameters.AddWithValue("@UserGroup", cboUserGroup.SelectedIndex)
            cmd.Parameters.AddWithValue("@AllowDelete", chkAllowDelete.Checked)
            If Not modeAdd Then cmd.Parameters.AddWithValue("@ID", UserID)
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            cn.Close()
            Return True
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "SaveRecord", ex.Source, ex.Message)
            Return False
        End Try
    End Function
#End Region

#Region " Menu System "
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' SaveRecord never sees an empty name; a failed save logs the error and leaves the form
        ' open with its entries, and the list is refreshed only after a write succeeded.
        If Validation() Then
            If SaveRecord() Then
                m_frmCaller.DisplayRecord()
                Me.Close()
            End If
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
#End Region

End Class
