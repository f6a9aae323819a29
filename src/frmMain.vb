''' <summary>
''' The application's main MDI window. On load it continues only when ReadRegistry succeeds or the
''' frmRegistry dialog leaves bolRegistry or blnDemo set, and otherwise exits. It then reads the
''' Setting table, applies the captions for the chosen language, clears birthday greeting flags,
''' locks the toolbar and shows the login dialog. DisableMenu and EnableMenu switch the toolbar
''' between its logged-out and logged-in states. List buttons open their forms as MDI children,
''' while Setting and About open as modal dialogs. The form shares module-level state such as LC,
''' strSQL and g_frmMain with the rest of the program.
''' </summary>
Public Class frmMain

    Private Sub btnCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomer.Click
        ' A new list form is created only when IsMdiChildExist finds none with this name, so
        ' repeated clicks don't stack copies of it.
        If Not IsMdiChildExist(Me, "frmCustomerList") Then
            Dim frm As New frmCustomerList
            ShowMdiForm(frm)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the toolbar buttons, this shortcut is not gated by DisableMenu, so it can open the
    ''' card-print child even before a login.
    ''' </summary>
    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.C
                If Not IsMdiChildExist(Me, "frmCardPrint") Then
                    Dim frm As New frmCardPrint
                    ShowMdiForm(frm)
                End If
        End Select
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When this is False, the registry dialog runs, and afterwards bolRegistry or blnDemo
        ' decide whether startup continues.
        Dim regData As Boolean = ReadRegistry()

        If regData = True Then
            ' g_frmMain must be set before any disconnect, because btnDisconnect_Click closes the
            ' MDI children of g_frmMain.
            g_frmMain = Me
            ' Order matters here: LoadSetting sets LC before LoadLanguage reads it, and
            ' DisableMenu locks the toolbar before the login dialog opens.
            LoadSetting()
            LoadLanguage()
            LoadUpdateBirthday()
            DisableMenu()
            ' Calling the click handler directly shows the login dialog modally, and Load resumes
            ' only after it closes.
            btnConnect_Click(sender, e)

            ' The status bar shows the database path and its size, and tmrStatus_Tick later
            ' refreshes the same text.
            Dim getFilePath As String = Application.StartupPath & "\data.accdb"
            lblStatus.Text = getFilePath & "(" & ConvertSize(GetFileSize(getFilePath)) & ")"
        Else
            Dim frm As New frmRegistry
            frm.StartPosition = FormStartPosition.CenterParent
            frm.ShowDialog()

            If bolRegistry = True Or blnDemo = True Then
                g_frmMain = Me
                If blnDemo = True Then
                    Me.Text = Me.Text & " (DEMO VERSION)"
                End If
                LoadSetting()
                LoadLanguage()
                LoadUpdateBirthday()
                DisableMenu()
                btnConnect_Click(sender, e)
                Dim getFilePath As String = Application.StartupPath & "\data.accdb"
                lblStatus.Text = getFilePath & "(" & ConvertSize(GetFileSize(getFilePath)) & ")"
            Else
                ' If neither registration nor demo mode was granted, the application exits and the
                ' form never becomes usable.
                Application.Exit()
            End If
        End If
    End Sub

    Private Sub LoadLanguage()
        ' An LC value other than English or Chinese leaves every caption as it was.
        If LC = Language.English Then
            mnuEnglish.Text = "English"
            mnuChinese.Text = "Chinese"
            btnConnect.Text = "Connect"
            btnDisconnect.Text = "Disconnect"
            btnCustomer.Text = "Customer"
            btnServices.Text = "Services"
            btnProduct.Text = "Product"
            btnPoint.Text = "Point Entry"
            btnPointList.Text = "Point List"
            btnSMS.Text = "SMS"
            btnBirthday.Text = "Birthday"
            btnReport.Text = "Report"
            btnSetting.Text = "Setting"
            btnUser.Text = "User"
            btnAbout.Text = "About"
            btnLanguage.Text = "Language"
            btnExit.Text = "Exit"
        ElseIf LC = Language.Chinese Then
            mnuEnglish.Text = "英语"
            mnuChinese.Text = "华语"
            btnConnect.Text = "连接"
            btnDisconnect.Text = "退出"
            btnCustomer.Text = "顾客"
            btnServices.Text = "服务"
            btnProduct.Text = "货品"
            btnPoint.Text = "进入分数"
            btnPointList.Text = "分数目录"
            btnSMS.Text = "短信"
            btnBirthday.Text = "生日"
            btnReport.Text = "报告"
            btnSetting.Text = "设定"
            btnUser.Text = "用户"
            btnAbout.Text = "关于"
            btnLanguage.Text = "语言"
            btnExit.Text = " 关闭 "
        End If
    End Sub

    Public Sub LoadSetting()
        Try
            ' LC is reset to English first, so an empty Setting table leaves the program in
            ' English.
            LC = Language.English
            Dim conn As OleDb.OleDbConnection
            conn = GetConnection()
            strSQL = "SELECT * FROM Setting"
            Dim cmd As New OleDb.OleDbCommand(strSQL, conn)
            Dim reader As OleDb.OleDbDataReader = cmd.ExecuteReader
            ' Only the first row is used, because Exit While leaves after one read.
            While reader.Read()
                ' Unlike the other columns, this one is not passed through ProcessNull. Any
                ' exception falls into the empty Catch, so the check marks below are then left
                ' unchanged.
                LC = reader.Item("LanguageChose")
                dayRemind = ProcessNull.GetInt16(reader("DayRemind"))
                ReceiptPrinter = ProcessNull.GetString(reader("PrinterName"))
                NoOfCopy = ProcessNull.GetInt16(reader("NoOfCopy"))
                Exit While
            End While
            reader.Close()
            cmd.Dispose()
            conn.Close()

            ' Any stored value other than English checks the Chinese item.
            If LC = Language.English Then
                mnuEnglish.Checked = True
                mnuChinese.Checked = False
            Else
                mnuEnglish.Checked = False
                mnuChinese.Checked = True
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub LoadUpdateBirthday()
        Dim conn As OleDb.OleDbConnection = Nothing
        Try
            conn = GetConnection()
            ' CDate of BMonth/BDay has no year, so it yields this year's birthday. A birthday
            ' earlier in the year than today gives a negative DateDiff, and that customer's
            ' Greeting is reset to 0.
            strSQL = "UPDATE Customer SET Greeting = 0 WHERE DateDiff('d',Date(),(CDate(BMonth & '/' & BDay))) < 0"
            Dim cmd As New OleDb.OleDbCommand(strSQL, conn)
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            conn.Close()
        Catch ex As Exception
            ' The connection is closed on failure too, and the error is reported instead of being
            ' ignored.
            If conn IsNot Nothing Then conn.Close()
            ErrorLog.ShowError(Me.Name, "LoadUpdateBirthday", ex.Source, ex.Message)
        End Try
    End Sub
    Private Sub mnuChinese_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChinese.Click
        ' The marks are set at once, and LoadSetting rewrites them from the stored value only when
        ' the save succeeds.
        mnuEnglish.Checked = False
        mnuChinese.Checked = True
        If SaveSetting(Language.Chinese) Then
            LoadSetting()
            LoadLanguage()
        End If
    End Sub

    Private Sub mnuEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEnglish.Click
        mnuEnglish.Checked = True
        mnuChinese.Checked = False
        If SaveSetting(Language.English) Then
            LoadSetting()
            LoadLanguage()
        End If
    End Sub

    ''' <summary>
    ''' There is no As clause, so the result is returned as Object. Callers use it only as True on
    ''' success and False on any exception.
    ''' </summary>
    Private Function SaveSetting(ByVal chose As Integer)
        Try
            Dim conn As OleDb.OleDbConnection = GetConnection()
            ' Only LanguageChose changes, so the other settings are kept. With no settings row
            ' yet, one is added, and its other columns get the table's defaults.
            strSQL = "UPDATE Setting SET LanguageChose = ?"
            Dim cmd As New OleDb.OleDbCommand(strSQL, conn)
            cmd.Parameters.AddWithValue("@LanguageChose", chose)
            Dim updated As Integer = cmd.ExecuteNonQuery()
            cmd.Dispose()

            ' ExecuteNonQuery returns the number of rows changed, so 0 means the Setting table has
            ' no row yet.
            If updated = 0 Then
                ' chose is an Integer, so joining it into the SQL text gives a plain numeric
                ' literal.
                strSQL = "INSERT INTO Setting(LanguageChose) VALUES (" & chose & ")"
                cmd = New OleDb.OleDbCommand(strSQL, conn)
                cmd.ExecuteNonQuery()
                cmd.Dispose()
            End If
            conn.Close()

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' This is the logged-out state: only Connect and Language are usable, and Exit is not touched,
    ''' so it stays available.
    ''' </summary>
    Public Sub DisableMenu()
        btnConnect.Visible = True
        btnDisconnect.Visible = False
        btnLanguage.Enabled = True
        btnCustomer.Enabled = False
        btnServices.Enabled = False
        btnProduct.Enabled = False
        btnPoint.Enabled = False
        btnPointList.Enabled = False
        btnSMS.Enabled = False
        btnBirthday.Enabled = False
        btnReport.Enabled = False
        btnSetting.Enabled = False
        btnUser.Enabled = False
        btnAbout.Enabled = False
    End Sub

    ''' <summary>
    ''' This is the logged-in state, and it mirrors DisableMenu. Language is disabled here, so the
    ''' language can only change while logged out.
    ''' </summary>
    Public Sub EnableMenu()
        btnConnect.Visible = False
        btnDisconnect.Visible = True
        btnLanguage.Enabled = False
        btnCustomer.Enabled = True
        btnServices.Enabled = True
        btnProduct.Enabled = True
        btnPoint.Enabled = True
        btnPointList.Enabled = True
        btnSMS.Enabled = True
        btnBirthday.Enabled = True
        btnReport.Enabled = True
        btnSetting.Enabled = True
        btnUser.Enabled = True
        btnAbout.Enabled = True
    End Sub

    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        Dim frm As New frmLogin
        ' m_frmCaller gives the login dialog a reference back to this form.
        frm.m_frmCaller = Me
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.ShowDialog()
    End Sub

    Public Sub CloseAllMdiChildren(ByRef frmMdiParent As Form)
        Dim frmChild As Form

        Try
            ' MdiChildren returns an array, so closing children during the loop does not disturb
            ' the iteration.
            For Each frmChild In frmMdiParent.MdiChildren
                frmChild.Close()
            Next
        Catch ex As Exception
            ' Errors are logged under the name "modGUI", not this form's name.
            ErrorLog.ShowError("modGUI", "CloseAllMdiChildren", ex.Source, ex.Message)
        End Try
    End Sub

    Private Sub btnDisconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisconnect.Click
        ' The toolbar is locked first, then the open children are closed, and then the login
        ' dialog is shown again for a new connection.
        DisableMenu()
        CloseAllMdiChildren(g_frmMain)
        btnConnect_Click(sender, e)
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSMS.Click
        If Not IsMdiChildExist(Me, "frmSMSList") Then
            Dim frm As New frmSMSList
            ShowMdiForm(frm)
        End If
    End Sub

    Private Sub btnBirthday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBirthday.Click
        If Not IsMdiChildExist(Me, "frmBirthday") Then
            Dim frm As New frmBirthday
            ShowMdiForm(frm)
        End If
    End Sub

    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click
        If Not IsMdiChildExist(Me, "frmReport") Then
            Dim frm As New frmReport
            ShowMdiForm(frm)
        End If
    End Sub

    Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click
        ' Settings and About open as modal dialogs instead of MDI children, so they block the main
        ' window until closed.
        Dim frm As New frmSetting
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.ShowDialog()
    End Sub

    Private Sub btnUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUser.Click
        If Not IsMdiChildExist(Me, "frmUserList") Then
            Dim frm As New frmUserList
            ShowMdiForm(frm)
        End If
    End Sub

    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        Dim frm As New frmAbout
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.ShowDialog()
    End Sub

    Private Sub tmrStatus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStatus.Tick
        ' The timer repeats the same path-and-size text that Load sets, so the shown size follows
        ' the database as it grows.
        Dim getFilePath As String = Application.StartupPath & "\data.accdb"
        lblStatus.Text = getFilePath & "(" & ConvertSize(GetFileSize(getFilePath)) & ")"
    End Sub

    Private Sub btnPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPoint.Click
        ' The point-entry form is a separate top-level window, not an MDI child, so open forms are
        ' searched by name and an existing one is brought to the front.
        For Each frm As Form In My.Application.OpenForms
            If frm.Name = "frmPointMain" Then
                frm.Activate()
                Exit Sub
            End If
        Next
        ' This checks the default instance. The form created below is a separate instance, so on
        ' later clicks the OpenForms search above is what finds it.
        If frmPointMain.Created Then
            frmPointMain.Select()
        Else
            Dim frm As New frmPointMain
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.Show()
        End If

    End Sub

    Private Sub btnPointList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPointList.Click
        If Not IsMdiChildExist(Me, "frmPointList") Then
            Dim frm As New frmPointList
            ShowMdiForm(frm)
        End If
    End Sub

    Private Sub btnServices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnServices.Click
        If Not IsMdiChildExist(Me, "frmServicesList") Then
            Dim frm As New frmServicesList
            ShowMdiForm(frm)
        End If
    End Sub

    Private Sub btnProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProduct.Click
        If Not IsMdiChildExist(Me, "frmProductList") Then
            Dim frm As New frmProductList
            ShowMdiForm(frm)
        End If
    End Sub
End Class
