Imports System.Data.OleDb

''' <summary>
''' Asks for a user name and password and checks them against Users. On success the logged-in
''' user is kept in modMain and the main window's buttons are enabled.
''' </summary>
Public Class frmLogin

    ''' <summary>
    ''' Must be set before the form is shown: a successful login calls its EnableMenu.
    ''' </summary>
    Public m_frmCaller As frmMain

    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()
        LoadImageButton()
    End Sub

    Private Sub LoadLanguage()
        If LC = Language.Chinese Then
            Me.Text = "登录"
            Label1.Text = "用户名字"
            Label2.Text = "密码"
            btnLogin.Text = "登录"
            btnCancel.Text = "关闭"
        End If
    End Sub

    Private Sub LoadImageButton()
        btnLogin.Image = My.Resources.resImage.Connect
        btnCancel.Image = My.Resources.resImage.Close
    End Sub

    ''' <summary>
    ''' Only the user name is required; an empty password is still checked against Users.
    ''' </summary>
    Private Function Validation() As Boolean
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

    ''' <summary>
    ''' True when the user name and password match a user, whose details are then kept.
    ''' </summary>
    Private Function CheckLogin() As Boolean
        Dim blnFound As Boolean = False
        Try
            Dim conn As OleDbConnection = GetConnection()
            ' The brackets make password read as a column name rather than a keyword.
            strSQL = "SELECT * FROM Users WHERE UserName = ? AND [password] = ?"
            Dim cmd As New OleDbCommand(strSQL, conn)
            ' OleDb binds ? by position, so the user name must come first. The name is trimmed but
            ' the password is not, so spaces in it count.
            cmd.Parameters.AddWithValue("@UserName", txtUserName.Text.Trim)
            cmd.Parameters.AddWithValue("@password", txtPassword.Text)
            Dim reader As OleDbDataReader = cmd.ExecuteReader
            ' Only the first matching user is read; the globals change only when a match is found,
            ' so a failed login leaves any earlier user in place.
            While reader.Read()
                gLoginUserID = reader("ID")
                gLoginUser = ProcessNull.GetString(reader("UserName"))
                gLoginFullName = ProcessNull.GetString(reader("FullName"))
                glDelete = ProcessNull.GetBoolean(reader("AllowDelete"))
                blnFound = True
                Exit While
            End While
            reader.Close()
            cmd.Dispose()
            conn.Close()
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "CheckLogin", ex.Source, ex.Message)
        End Try
        ' An error also returns False, so the caller shows the invalid-login warning after the
        ' error message.
        Return blnFound
    End Function

    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        If Validation() Then
            If CheckLogin() Then
                ' The flag is set and the menu enabled before the form closes.
                blnLogin = True
                m_frmCaller.EnableMenu()
                Me.Close()
            Else
                If LC = Language.English Then
                    ShowWarning("Invalid User Name Or Password", "Warning")
                Else
                    ShowWarning("用户名字或密码不正确", "警告")
                End If
                ' The user name is kept and only the password cleared for another try.
                txtPassword.Clear()
                txtPassword.Focus()
            End If
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmLogin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape cancels, leaving login state as it was.
        If e.KeyCode = Keys.Escape Then btnCancel_Click(sender, e)
    End Sub

End Class
