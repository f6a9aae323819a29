Imports System.Data.OleDb

''' <summary>
''' Sends one message to the ticked customers through the gateway account of frmSMSSetting, and
''' keeps the batch in SMSList with a row per recipient in SMSDetails.
''' </summary>
Public Class frmSMSSend

    Public m_frmCaller As frmSMSList

    ' Row N of the recipient list is row N of dvSendTo, and item N of the template picker is row
    ' N of dvTemplate.
    Dim dvSendTo As DataView = New DataView
    Dim dvTemplate As DataView = New DataView

#Region "Listview..."
    Private Sub InitListView()
        With lvwSendTo
            .AllowColumnReorder = True
            .View = View.Details
            .HideSelection = False
            .FullRowSelect = True
            .MultiSelect = False
            .CheckBoxes = True
            .GridLines = True
            If LC = Language.English Then
                .Columns.Add("No.", 50, HorizontalAlignment.Left)
                .Columns.Add("Customer Name", 250, HorizontalAlignment.Left)
                .Columns.Add("Mobile Phone", 150, HorizontalAlignment.Left)
            Else
                .Columns.Add("编号", 50, HorizontalAlignment.Left)
                .Columns.Add("顾客名字", 250, HorizontalAlignment.Left)
                .Columns.Add("手机号码", 150, HorizontalAlignment.Left)
            End If
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Escape reaches here while a child control has focus because KeyPreview is on.
    ''' </summary>
    Private Sub frmSMSSend_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                btnClose_Click(sender, e)
        End Select
    End Sub

    Private Sub frmSMSSend_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()
        LoadImageButton()
        InitListView()
        LoadLanguageType()
        LoadSMSSender()
        LoadSMSTemplate()
        ' frmSMSList.NewSMSSend fills the recipients before the form is shown; its New button
        ' does not.
        If lvwSendTo.Items.Count = 0 Then DisplaySendToList()
    End Sub

#Region "Language..."
    Private Sub LoadLanguage()
        If LC = Language.Chinese Then
            Me.Text = "发送短信"
            GroupBox1.Text = "短信详细"
            GroupBox2.Text = "发送给"
            Label1.Text = "发送ID"
            Label2.Text = "短信模板"
            Label3.Text = "语言"
            Label4.Text = "短信内容"
            btnSenderID.Text = "发送ID"
            btnSend.Text = "发送"
            btnClose.Text = "关闭"
        End If
    End Sub
#End Region

#Region "ImageButton..."
    Private Sub LoadImageButton()
        btnSenderID.Image = My.Resources.resImage.SenderID
        btnSend.Image = My.Resources.resImage.Connect
        btnClose.Image = My.Resources.resImage.Close
    End Sub
#End Region

#Region "Pickers..."
    ''' <summary>
    ''' The language types in SMSLangText order: the picked index is what SMSList.LanguageType
    ''' keeps, and SMSLangCode(index) is what the gateway gets.
    ''' </summary>
    Private Sub LoadLanguageType()
        cboLanguageType.Items.Clear()
        cboLanguageType.Items.Add(SMSLangText(0))
        cboLanguageType.Items.Add(SMSLangText(1))
        cboLanguageType.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Fills the sender ID picker from SMSSender, keeping the sender picked before if it is still
    ''' there. frmSMSSender calls it back after each change when opened from here.
    ''' </summary>
    Public Sub LoadSMSSender()
        Try
            Dim strPicked As String = cboSenderID.Text
            cboSenderID.Items.Clear()

            Dim conn As OleDbConnection = GetConnection()
            strSQL = "SELECT SenderName FROM SMSSender ORDER BY SenderName"
            Dim cmd As New OleDbCommand(strSQL, conn)
            Dim reader As OleDbDataReader = cmd.ExecuteReader()
            While reader.Read()
                cboSenderID.Items.Add(ProcessNull.GetString(reader("SenderName")))
            End While
            reader.Close()
            cmd.Dispose()
            conn.Close()

            If cboSenderID.Items.Contains(strPicked) Then
                cboSenderID.SelectedItem = strPicked
            ElseIf cboSenderID.Items.Count > 0 Then
                cboSenderID.SelectedIndex = 0
            End If
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "LoadSMSSender", ex.Source, ex.Message)
        End Try
    End Sub

    Private Sub LoadSMSTemplate()
        Try
            Dim conn As OleDbConnection = GetConnection()
            strSQL = "SELECT * FROM SMSTemplate ORDER BY TemplateName"
            Dim ds As New DataSet
            Dim da As New OleDbDataAdapter(strSQL, conn)
            da.Fill(ds)
            dvTemplate = ds.Tables(0).DefaultView
            ds.Dispose()
            da.Dispose()
            conn.Close()

            cboTemplate.Items.Clear()
            Dim i As Integer
            For i = 0 To dvTemplate.Count - 1
                cboTemplate.Items.Add(ProcessNull.GetString(dvTemplate(i)("TemplateName")))
            Next
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "LoadSMSTemplate", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Picking a template puts its text in the message, which can still be changed before sending.
    ''' </summary>
    Private Sub cboTemplate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTemplate.SelectedIndexChanged
        If cboTemplate.SelectedIndex >= 0 Then
            txtMessage.Text = ProcessNull.GetString(dvTemplate(cboTemplate.SelectedIndex)("Message"))
        End If
    End Sub
#End Region

#Region "Send To List"
    ''' <summary>
    ''' The customers with a mobile phone (deleted ones left out), to tick.
    ''' </summary>
    Public Sub DisplaySendToList()
        Try
            Dim conn As OleDbConnection = GetConnection()
            strSQL = "SELECT CustomerID, CustomerName, MobilePhone FROM Customer WHERE IsDeleted = 0 AND MobilePhone <> '' ORDER BY CustomerName"
            Dim ds As New DataSet
            Dim da As New OleDbDataAdapter(strSQL, conn)
            da.Fill(ds)
            dvSendTo = ds.Tables(0).DefaultView
            ds.Dispose()
            da.Dispose()
            conn.Close()

            lvwSendTo.Items.Clear()
            Dim xi As Integer
            For xi = 0 To dvSendTo.Count - 1
                Dim oItem As New ListViewItem
                oItem.Text = (xi + 1).ToString
                oItem.SubItems.Add(ProcessNull.GetString(dvSendTo(xi)("CustomerName")))
                oItem.SubItems.Add(ProcessNull.GetString(dvSendTo(xi)("MobilePhone")))
                lvwSendTo.Items.Add(oItem)
            Next
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "DisplaySendToList", ex.Source, ex.Message)
        End Try
    End Sub
#End Region

    Private Sub btnSenderID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSenderID.Click
        Dim frmSMSSender As New frmSMSSender
        ' blnRef 0: the sender form reloads this form's sender picker after each change.
        frmSMSSender.m_frmCallerSend = Me
        frmSMSSender.blnRef = 0
        frmSMSSender.StartPosition = FormStartPosition.CenterScreen
        frmSMSSender.ShowDialog()
    End Sub

    Private Function Validation() As Boolean
        If lvwSendTo.CheckedItems.Count = 0 Then
            If LC = Language.English Then
                ShowWarning("Please Select Customer", "Warning")
            Else
                ShowWarning("请选择顾客", "警告")
            End If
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
    End Function

    ''' <summary>
    ''' The status of a message by the gateway's answer to its send: a message ID is SUCCESS; a
    ''' refusal is read by its code as CheckStatus reads it, -600 INSUFFICIENT CREDIT and the others
    ''' FAIL; no answer (the gateway not reached) is FAIL.
    ''' </summary>
    Private Function SendStatus(ByVal answer As String) As String
        If IsNumeric(answer) Then
            If CLng(answer) > 0 Then Return "SUCCESS"
            If CLng(answer) = -600 Then Return "INSUFFICIENT CREDIT"
        End If
        Return "FAIL"
    End Function

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        If Validation() Then SendMessages()
    End Sub

    ''' <summary>
    ''' Sends the message to each ticked customer and records the batch. The SMSList row goes in
    ''' first, and each recipient's row as soon as the gateway has answered, so what was sent stays
    ''' recorded even if a later step fails.
    ''' </summary>
    Private Sub SendMessages()
        Dim conn As OleDbConnection = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor
            conn = GetConnection()

            ' The gateway account (SMS -> Setting).
            Dim intProvider As Integer = 0
            Dim strDomain As String = ""
            Dim strUserName As String = ""
            Dim strPassword As String = ""
            strSQL = "SELECT * FROM SMSSetting"
            Dim cmd As New OleDbCommand(strSQL, conn)
            Dim reader As OleDbDataReader = cmd.ExecuteReader()
            If reader.Read() Then
                intProvider = ProcessNull.GetInt32(reader("Provider"))
                strDomain = ProcessNull.GetString(reader("Domain"))
                strUserName = ProcessNull.GetString(reader("APIUserName"))
                strPassword = ProcessNull.GetString(reader("APIPassword"))
            End If
            reader.Close()
            cmd.Dispose()

            Dim strMessage As String = txtMessage.Text.Trim
            Dim strSenderID As String = cboSenderID.Text.Trim
            Dim strTemplate As String = cboTemplate.Text.Trim
            Dim intLanguage As Integer = cboLanguageType.SelectedIndex

            strSQL = "INSERT INTO SMSList(SMSDate,SMSType,SentBy,SentOn,Message,TemplateName,LanguageType,SenderID) VALUES(Now,?,?,Now,?,?,?,?)"
            cmd = New OleDbCommand(strSQL, conn)
            ' Bound by position, in the order of the ? marks.
            cmd.Parameters.AddWithValue("@SMSType", strTemplate)
            cmd.Parameters.AddWithValue("@SentBy", gLoginUser)
            cmd.Parameters.AddWithValue("@Message", strMessage)
            cmd.Parameters.AddWithValue("@TemplateName", strTemplate)
            cmd.Parameters.AddWithValue("@LanguageType", intLanguage)
            cmd.Parameters.AddWithValue("@SenderID", strSenderID)
            cmd.ExecuteNonQuery()
            cmd.Dispose()

            strSQL = "SELECT MAX(SMSListID) FROM SMSList"
            cmd = New OleDbCommand(strSQL, conn)
            Dim intSMSListID As Integer = CInt(cmd.ExecuteScalar())
            cmd.Dispose()

            Dim intSuccess As Integer = 0
            Dim intFail As Integer = 0
            For Each oItem As ListViewItem In lvwSendTo.CheckedItems
                Dim intCustomerID As Integer = CInt(dvSendTo(oItem.Index)("CustomerID"))
                Dim strMobileNo As String = ProcessNull.GetString(dvSendTo(oItem.Index)("MobilePhone")).Trim

                Dim strAnswer As String = SendSMS(strDomain, strUserName, strPassword, strMobileNo, strMessage, strSenderID, SMSLangCode(intLanguage), intProvider).Trim
                Dim strStatus As String = SendStatus(strAnswer)
                If strStatus = "SUCCESS" Then
                    intSuccess += 1
                Else
                    intFail += 1
                End If

                strSQL = "INSERT INTO SMSDetails(SMSListID,CustomerID,MobileNo,Message,MessageID,Status) VALUES(?,?,?,?,?,?)"
                cmd = New OleDbCommand(strSQL, conn)
                cmd.Parameters.AddWithValue("@SMSListID", intSMSListID)
                cmd.Parameters.AddWithValue("@CustomerID", intCustomerID)
                cmd.Parameters.AddWithValue("@MobileNo", strMobileNo)
                cmd.Parameters.AddWithValue("@Message", strMessage)
                cmd.Parameters.AddWithValue("@MessageID", strAnswer)
                cmd.Parameters.AddWithValue("@Status", strStatus)
                cmd.ExecuteNonQuery()
                cmd.Dispose()
            Next
            conn.Close()
            Me.Cursor = Cursors.Default

            If LC = Language.English Then
                ShowMessage("SMS Sent" & vbCrLf & "Success : " & intSuccess & "   Fail : " & intFail, "Send SMS")
            Else
                ShowMessage("短信已经发送" & vbCrLf & "成功 : " & intSuccess & "   失败 : " & intFail, "发送短信")
            End If

            If m_frmCaller IsNot Nothing Then m_frmCaller.RefreshRecords()
            Me.Close()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            If conn IsNot Nothing Then conn.Close()
            ErrorLog.ShowError(Me.Name, "SendMessages", ex.Source, ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
