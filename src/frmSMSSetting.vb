Imports System.Data.OleDb

''' <summary>
''' The gateway account that sending uses: provider, gateway address, API user name and password,
''' kept as the one row of SMSSetting.
''' </summary>
Public Class frmSMSSetting

#Region "Form Key KeyDown"
    ''' <summary>
    ''' Escape takes the same path as the Close button.
    ''' </summary>
    Private Sub frmSMSSetting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                btnClose_Click(sender, e)
        End Select
    End Sub
#End Region

#Region "Form Load"
    Private Sub frmSMSSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()
        LoadImageButton()
        ' Provider 0 is the only gateway modSMS serves.
        cboProvider.SelectedIndex = 0
        ' DisplayDetails overwrites the default of 0 with the saved provider when SMSSetting has a
        ' row. With no row, 0 stays selected and the text boxes stay empty.
        DisplayDetails()
    End Sub
#End Region

#Region "Load Language"
    Private Sub LoadLanguage()
        If LC = Language.Chinese Then
            Me.Text = "短信设定"
            Me.Label1.Text = "供应商"
            Me.Label2.Text = "网关地址"
            Me.Label3.Text = "用户名"
            Me.Label4.Text = "密码"
            Me.Label5.Text = "余额"
            Me.btnCheckBalance.Text = "查余额"
            Me.btnSave.Text = "储存"
            Me.btnClose.Text = "关闭"
        End If
    End Sub
#End Region

#Region "Load image"
    Private Sub LoadImageButton()
        Me.btnCheckBalance.Image = My.Resources.resImage.Connect
        Me.btnSave.Image = My.Resources.resImage.Save
        Me.btnClose.Image = My.Resources.resImage.Close
    End Sub
#End Region

#Region "Display Details"
    Private Sub DisplayDetails()
        Try
            Dim oConn As OleDbConnection = GetConnection()
            strSQL = "SELECT * FROM SMSSetting"
            Dim oComm As New OleDbCommand(strSQL, oConn)
            Dim oDR As OleDbDataReader = oComm.ExecuteReader()
            ' Only the first row is read.
            If oDR.Read() Then
                ' The stored number is used directly as the picker index, and saving writes
                ' SelectedIndex back, so the two stay the same. A value outside the picker's item
                ' range throws, the Catch logs it, and the fields after it stay unfilled.
                Me.cboProvider.SelectedIndex = ProcessNull.GetInt16(oDR("Provider"))
                Me.txtDomain.Text = ProcessNull.GetString(oDR("Domain"))
                Me.txtUserName.Text = ProcessNull.GetString(oDR("APIUserName"))
                Me.txtPassword.Text = ProcessNull.GetString(oDR("APIPassword"))
            End If
            oDR.Close()
            oComm.Dispose()
            oConn.Close()
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "DisplayDetails", ex.Source, ex.Message)
        End Try
    End Sub
#End Region

#Region "Save Command"
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The form closes only when UpdateRecord returns True. On failure, the error has already
        ' been shown, and the form stays open with the entries intact.
        If UpdateRecord() Then
            If LC = Language.English Then
                ShowMessage("Setting Saved", "Successful")
            Else
                ShowMessage("设定已经储存", "成功")
            End If
            Me.Close()
        End If
    End Sub
#End Region

#Region "Update Record"
    Private Function UpdateRecord() As Boolean
        Try
            Dim oConn As OleDbConnection = GetConnection()
            ' The row count decides between creating the single row and rewriting it.
            strSQL = "SELECT COUNT(*) AS Cnt FROM SMSSetting"
            Dim oComm As New OleDbCommand(strSQL, oConn)
            ' ExecuteScalar returns an Object; VB's implicit conversion turns it into the Integer.
            Dim count As Integer = oComm.ExecuteScalar()
            oComm.Dispose()

            If count = 0 Then
                ' For example, a count of 0 gives this INSERT, while a count of 1 or more gives
                ' the UPDATE below, which rewrites every row present.
                strSQL = "INSERT INTO SMSSetting(Provider,Domain,APIUserName,APIPassword) VALUES(?,?,?,?)"
            Else
                ' No WHERE clause: SMSSetting is kept as one row.
                strSQL = "UPDATE SMSSetting SET Provider = ?,Domain = ?,APIUserName = ?,APIPassword = ?"
            End If
            oComm = New OleDbCommand(strSQL, oConn)
            ' Bound by position, in the order of the ? marks.
            oComm.Parameters.AddWithValue("@Provider", cboProvider.SelectedIndex)
            ' Domain and user name are trimmed. The password is saved exactly as typed, including
            ' any leading or trailing spaces.
            oComm.Parameters.AddWithValue("@Domain", txtDomain.Text.Trim)
            oComm.Parameters.AddWithValue("@APIUserName", txtUserName.Text.Trim)
            oComm.Parameters.AddWithValue("@APIPassword", txtPassword.Text)
            oComm.ExecuteNonQuery()
            oComm.Dispose()
            oConn.Close()
            Return True
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "UpdateRecord", ex.Source, ex.Message)
            Return False
        End Try
    End Function
#End Region

#Region "Check Balance"
    ''' <summary>
    ''' Asks the gateway for the credit of the account on screen (saved or not). A negative answer
    ''' is the gateway's refusal code (e.g. -100 wrong user name or password), not a credit.
    ''' </summary>
    Private Sub btnCheckBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckBalance.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Reads the text boxes rather than the saved row, with the same trimming UpdateRecord
            ' applies, so the check uses exactly what Save would store.
            Dim balance As Decimal = CheckBalance(txtDomain.Text.Trim, txtUserName.Text.Trim, txtPassword.Text, cboProvider.SelectedIndex)
            Me.Cursor = Cursors.Default
            ' The value is shown even when negative, so the refusal code stays visible in the box
            ' as well as in the warning.
            txtBalance.Text = balance.ToString
            If balance < 0 Then
                If LC = Language.English Then
                    ShowWarning("The Gateway Refused : " & balance.ToString, "Warning")
                Else
                    ShowWarning("网关拒绝 : " & balance.ToString, "警告")
                End If
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ErrorLog.ShowError(Me.Name, "CheckBalance", ex.Source, ex.Message)
        End Try
    End Sub
#End Region

#Region "Command Close"
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
#End Region

End Class
