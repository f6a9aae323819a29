''' <summary>
''' Drives the licence dialog, the login dialog and the main window as a user would, then checks the
''' shared globals they set (blnLogin, gLoginUser, glDelete) and the toolbar state that follows.
''' Dialogs that frmMain or a button opens are answered by WhenShown callbacks queued before the
''' call that opens them. These callbacks run from the harness timer while that call is still
''' blocked. Each test closes the main window in Finally, so the next test starts with no leftover
''' forms.
''' </summary>
Public Class LicenceLoginTests

    <Fact>
    Public Sub DemoLicenceAndAdministratorLoginUnlockTheToolbar()
        FreshData()
        Dim main As frmMain = StartProgram()
        Try
            ' Choosing Demo in the licence dialog is expected to mark the main window's title.
            Assert.EndsWith("(DEMO VERSION)", main.Text)
            Assert.True(blnLogin)
            Assert.Equal("admin", gLoginUser)
            ' The administrator login also grants delete rights, enables the toolbar and hides
            ' Connect.
            Assert.True(glDelete)
            Assert.True(main.btnCustomer.Enabled)
            Assert.False(main.btnConnect.Visible)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LicenceRefusesAWrongKey()
        Dim frm As New frmRegistry
        frm.Show()
        ' Cleared first, so the assertion below shows that the wrong key left the flag False
        ' rather than carrying a value from an earlier test.
        bolRegistry = False
        frm.txtProductKey.Text = "ABCDEF123456"
        ' Armed before the click, because the warning box blocks inside the click; the callback
        ' records its text and presses OK.
        Dim warning As List(Of String) = ExpectWarning()
        frm.btnRegister.PerformClick()
        Assert.Equal({"Invalid Product Key"}, warning)
        Assert.False(bolRegistry)
        Assert.True(frm.Visible)
        frm.Close()
    End Sub

    <Fact>
    Public Sub LoginRefusesAWrongPasswordAndAnEmptyName()
        FreshData()
        Dim warnings As New List(Of String)
        Dim stayed As Boolean
        WhenShown(Of frmRegistry)(Sub(frm) frm.btnDemo.PerformClick())
        WhenShown(Of frmLogin)(Sub(frm)
                                   frm.txtUserName.Text = "admin"
                                   frm.txtPassword.Text = "wrong"
                                   ' Runs inside the login's own callback, so the nested WhenShown
                                   ' catches the warning from this click while the login stays
                                   ' open for the second try.
                                   warnings.AddRange(ExpectWarningNow(AddressOf frm.btnLogin.PerformClick))
                                   frm.txtUserName.Text = ""
                                   frm.txtPassword.Text = "admin"
                                   warnings.AddRange(ExpectWarningNow(AddressOf frm.btnLogin.PerformClick))
                                   ' Read before Cancel: after both refusals the login must still
                                   ' be showing.
                                   stayed = frm.Visible
                                   frm.btnCancel.PerformClick()
                               End Sub)
        ' Reset because an earlier test may have left a successful login in this shared flag.
        blnLogin = False
        Dim main As New frmMain
        main.Show()
        Pump()
        Try
            Assert.Equal({"Invalid User Name Or Password", "Please Key In User Name"}, warnings)
            Assert.True(stayed)
            Assert.False(blnLogin)
            Assert.False(main.btnCustomer.Enabled)
            Assert.True(main.btnConnect.Visible)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DisconnectClosesTheChildrenAndAsksForALoginAgain()
        FreshData()
        Dim main As frmMain = StartProgram()
        Try
            ' Opens a child window so that the disconnect has something to close.
            main.btnCustomer.PerformClick()
            Dim asked As Boolean
            WhenShown(Of frmLogin)(Sub(frm)
                                       asked = True
                                       frm.btnCancel.PerformClick()
                                   End Sub)
            ' Disconnect is expected to close the children and show the login again; the queued
            ' callback cancels it, leaving the program logged out.
            main.btnDisconnect.PerformClick()
            Assert.True(asked)
            Assert.Empty(main.MdiChildren)
            Assert.False(main.btnCustomer.Enabled)
            Assert.True(main.btnConnect.Visible)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AboutShowsTheNameAndVersion()
        FreshData()
        Dim main As frmMain = StartProgram()
        Dim shown As String = ""
        Try
            WhenShown(Of frmAbout)(Sub(frm)
                                       shown = frm.lblProductName.Text & " " & frm.lblVersion.Text
                                       frm.btnClose.PerformClick()
                                   End Sub)
            main.btnAbout.PerformClick()
            ' The product name and the version label, joined by one space.
            Assert.Equal("LORVEVEL Version 1.0.0", shown)
        Finally
            main.Close()
        End Try
    End Sub

End Class
