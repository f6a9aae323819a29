Imports System.IO

' The SMS jobs through the SMS list: the gateway account, the templates, sending a batch and
' looking at it, against the gateway stand-in that each test starts.
Public Class SmsTests

    ''' <summary>
    ''' SetAccount saves this value, the setting form has it typed in, and CheckBalance is given it,
    ''' so all three reach the same gateway.
    ''' </summary>
    Private Const Domain As String = "http://gateway.example:10001/api.aspx?"

    Private Shared Sub AddCustomer(ByVal id As Integer, ByVal name As String, ByVal mobile As String)
        ' CustomerID is given explicitly so Details can be checked against fixed IDs; an empty
        ' mobile is allowed, as for Dan in the send test.
        Scalar("INSERT INTO Customer (CustomerID, CustomerName, DateReg, MobilePhone, IsDeleted, CreatedOn, UpdatedOn) VALUES (" &
               id & ", '" & name & "', '2026-01-01 10:00:00', '" & mobile & "', 0, '2026-01-01 10:00:00', '2026-01-01 10:00:00')")
    End Sub

    Private Shared Sub SetAccount(ByVal user As String, ByVal password As String)
        ' Cleared first so one setting row remains; the refusals test calls this again to swap in
        ' a wrong password.
        Scalar("DELETE FROM SMSSetting")
        Scalar("INSERT INTO SMSSetting (Provider, Domain, APIUserName, APIPassword) VALUES (0, '" & Domain & "', '" & user & "', '" & password & "')")
    End Sub

    Private Shared Function OpenSMSList(ByVal main As frmMain) As frmSMSList
        main.btnSMS.PerformClick()
        Return Child(Of frmSMSList)(main)
    End Function

    ''' <summary>Sends from the form, answering the message it shows when done.</summary>
    Private Shared Sub Send(ByVal frm As frmSMSSend)
        ' The OK on the message is registered before the click that leads to it.
        WhenShown(Of frmMessage)(Sub(msg) msg.btnOK.PerformClick())
        frm.btnSend.PerformClick()
    End Sub

    Private Shared Function Details() As Object
        ' Each detail row becomes CustomerID, MobileNo, MessageID and Status joined by spaces, and
        ' the rows are joined by | in SMSDetailsID order, e.g. 1 0121111111 1 SUCCESS|3 0123333333
        ' 2 SUCCESS.
        Return Scalar("SELECT group_concat(CustomerID || ' ' || MobileNo || ' ' || MessageID || ' ' || Status, '|') FROM (SELECT * FROM SMSDetails ORDER BY SMSDetailsID)")
    End Function

    <Fact>
    Public Sub SettingIsSavedAndChecksTheBalance()
        FreshData()
        ' The last argument is the balance the gateway gives, which the check below reads as 3.
        Dim proc As Process = Gateway.Start("shop", "secret", 3)
        Dim main As frmMain = StartProgram()
        Try
            Dim list As frmSMSList = OpenSMSList(main)
            WhenShown(Of frmSMSSetting)(Sub(frm)
                                            frm.txtDomain.Text = Domain
                                            frm.txtUserName.Text = "shop"
                                            frm.txtPassword.Text = "secret"
                                            ' The message after saving is answered from inside the
                                            ' setting handler, registered before Save is clicked.
                                            WhenShown(Of frmMessage)(Sub(msg) msg.btnOK.PerformClick())
                                            frm.btnSave.PerformClick()
                                        End Sub)
            list.btnSetting.PerformClick()

            Dim shown As String() = Nothing
            Dim balance As String = Nothing
            Dim refused As String = Nothing
            Dim warning As List(Of String) = Nothing
            WhenShown(Of frmSMSSetting)(Sub(frm)
                                            ' This second opening reads the saved values back,
                                            ' with provider index 0 as SetAccount also uses.
                                            shown = {CStr(frm.cboProvider.SelectedIndex), frm.txtDomain.Text, frm.txtUserName.Text, frm.txtPassword.Text}
                                            frm.btnCheckBalance.PerformClick()
                                            balance = frm.txtBalance.Text
                                            ' The wrong password is only typed, not saved, so the
                                            ' balance check goes by what is in the form.
                                            frm.txtPassword.Text = "wrong"
                                            ' A refused check both warns and puts the gateway's
                                            ' code, -100, in the balance box.
                                            warning = ExpectWarningNow(Sub() frm.btnCheckBalance.PerformClick())
                                            refused = frm.txtBalance.Text
                                            frm.btnClose.PerformClick()
                                        End Sub)
            list.btnSetting.PerformClick()

            Assert.Equal({"0", Domain, "shop", "secret"}, shown)
            Assert.Equal("3", balance)
            Assert.Equal("-100", refused)
            Assert.Equal({"The Gateway Refused : -100"}, warning)
        Finally
            main.Close()
            ' Killed and waited on, so the gateway process has ended before the next test starts
            ' another one.
            proc.Kill()
            proc.WaitForExit()
        End Try
    End Sub

    <Fact>
    Public Sub TemplatesAreAddedEditedAndDeleted()
        FreshData()
        Dim main As frmMain = StartProgram()
        Try
            Dim list As frmSMSList = OpenSMSList(main)
            Dim noName, added, edited, deleted As List(Of String)
            ' Set to Nothing because only the handler assigns them.
            noName = Nothing : added = Nothing : edited = Nothing : deleted = Nothing
            WhenShown(Of frmSMSTemplateList)(Sub(frm)
                                                 frm.txtMessage.Text = "Sale today"
                                                 ' Adding with a message but no name only warns;
                                                 ' afterwards the list holds just the two named
                                                 ' templates.
                                                 noName = ExpectWarningNow(Sub() frm.btnAdd.PerformClick())
                                                 frm.txtTemplateName.Text = "Promo"
                                                 frm.btnAdd.PerformClick()
                                                 frm.txtTemplateName.Text = "Birthday"
                                                 frm.txtMessage.Text = "Happy birthday"
                                                 frm.btnAdd.PerformClick()
                                                 ' Names come back sorted, Birthday before Promo.
                                                 added = Column(frm.lvwList, 1)
                                                 ' Activating row 1 loads Promo, so the next Add with
                                                 ' a changed message updates Promo instead of adding
                                                 ' a third row.
                                                 Activate(frm.lvwList, 1)
                                                 frm.txtMessage.Text = "Sale all week"
                                                 frm.btnAdd.PerformClick()
                                                 edited = Column(frm.lvwList, 2)
                                                 ' Delete here goes by the selected, focused row,
                                                 ' Birthday, and is confirmed on a Yes/No/Cancel
                                                 ' form.
                                                 frm.lvwList.Items(0).Selected = True
                                                 frm.lvwList.Items(0).Focused = True
                                                 WhenShown(Of frmYesNoCancel)(Sub(q) q.btnYes.PerformClick())
                                                 frm.btnDelete.PerformClick()
                                                 deleted = Column(frm.lvwList, 1)
                                                 frm.btnClose.PerformClick()
                                             End Sub)
            list.btnSMSTemplate.PerformClick()

            Assert.Equal({"Please Key In Template Name"}, noName)
            Assert.Equal({"Birthday", "Promo"}, added)
            Assert.Equal({"Happy birthday", "Sale all week"}, edited)
            Assert.Equal({"Promo"}, deleted)
            Assert.Equal("Promo Sale all week", Scalar("SELECT group_concat(TemplateName || ' ' || Message) FROM SMSTemplate"))
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SendRecordsTheBatchWhichOpensAndRefreshes()
        FreshData()
        AddCustomer(1, "Ali", "0121111111")
        AddCustomer(2, "Bob", "0122222222")
        AddCustomer(3, "Cat", "0123333333")
        ' Dan has no mobile number, and the send list below leaves him out.
        AddCustomer(4, "Dan", "")
        SetAccount("shop", "secret")
        Scalar("INSERT INTO SMSTemplate (TemplateName, Message, CreatedOn, UpdatedOn) VALUES ('New Year', '新年快乐 Happy New Year', '2026-01-01 10:00:00', '2026-01-01 10:00:00')")
        Dim proc As Process = Gateway.Start("shop", "secret", 5)
        Dim main As frmMain = StartProgram()
        Try
            Dim list As frmSMSList = OpenSMSList(main)
            list.btnNew.PerformClick()
            Dim frm As frmSMSSend = Child(Of frmSMSSend)(main)
            Assert.Equal({"Ali", "Bob", "Cat"}, Column(frm.lvwSendTo, 1))
            WhenShown(Of frmSMSSender)(Sub(sender)
                                           sender.txtSenderName.Text = "SHOP"
                                           sender.btnAdd.PerformClick()
                                           sender.btnClose.PerformClick()
                                       End Sub)
            ' The sender name added in the sender form becomes the send form's sender ID.
            frm.btnSenderID.PerformClick()
            Assert.Equal("SHOP", frm.cboSenderID.Text)
            ' Picking the template fills the message with the template's text.
            frm.cboTemplate.SelectedIndex = 0
            Assert.Equal("新年快乐 Happy New Year", frm.txtMessage.Text)
            ' Index 1 is shown later as Unicode - Chinese and is stored as 1 in SMSList.
            frm.cboLanguageType.SelectedIndex = 1
            ' Ali and Cat, rows 0 and 2, are ticked; Bob is left out.
            frm.lvwSendTo.Items(0).Checked = True
            frm.lvwSendTo.Items(2).Checked = True
            Send(frm)

            ' SMSType and TemplateName both read New Year; the sender is admin and the language is
            ' 1.
            Assert.Equal("admin New Year New Year 1 SHOP 新年快乐 Happy New Year",
                         Scalar("SELECT SentBy || ' ' || SMSType || ' ' || TemplateName || ' ' || LanguageType || ' ' || SenderID || ' ' || Message FROM SMSList"))
            ' There is one detail per ticked customer, in order, with message IDs 1 and 2 from the
            ' gateway.
            Assert.Equal("1 0121111111 1 SUCCESS|3 0123333333 2 SUCCESS", Details())
            ' The first two tab fields of each log line are dropped, leaving mobile, sender ID, a
            ' type field and the message.
            Assert.Equal({"0121111111" & vbTab & "SHOP" & vbTab & "2" & vbTab & "新年快乐 Happy New Year",
                          "0123333333" & vbTab & "SHOP" & vbTab & "2" & vbTab & "新年快乐 Happy New Year"},
                         File.ReadAllLines(Gateway.LogFile).Select(Function(line) String.Join(vbTab, line.Split(ControlChars.Tab).Skip(2))))
            ' The two messages took the balance from 5 to 3.
            Assert.Equal(3D, CheckBalance(Domain, "shop", "secret", 0))
            ' The batch row's column 4 reads 2, matching the two messages sent.
            Assert.Equal({"2"}, Column(list.lvwList, 4))

            ' For the refresh: a stale status is asked for again; a message refused at sending has
            ' no ID to ask about.
            Scalar("UPDATE SMSDetails SET Status = 'FAIL' WHERE CustomerID = 1")
            Scalar("UPDATE SMSDetails SET MessageID = '-600', Status = 'INSUFFICIENT CREDIT' WHERE CustomerID = 3")
            ' Activating the batch opens it in frmSMSSent, which shows the statuses as just edited
            ' in the table.
            Activate(list.lvwList, 0)
            Dim sent As frmSMSSent = Child(Of frmSMSSent)(main)
            Assert.Equal({"SHOP", "New Year", "Unicode - Chinese", "新年快乐 Happy New Year"},
                         {sent.cboSenderID.Text, sent.cboTemplate.Text, sent.cboLanguageType.Text, sent.txtMessage.Text})
            Assert.Equal({"Ali", "Cat"}, Column(sent.lvwList, 1))
            Assert.Equal({"FAIL", "INSUFFICIENT CREDIT"}, Column(sent.lvwList, 4))
            ' Refresh asks again about Ali's message ID 1 and gets SUCCESS; Cat's -600 is no ID,
            ' so her status and row stay as they were.
            sent.btnRefresh.PerformClick()
            Assert.Equal({"SUCCESS", "INSUFFICIENT CREDIT"}, Column(sent.lvwList, 4))
            Assert.Equal("1 0121111111 1 SUCCESS|3 0123333333 -600 INSUFFICIENT CREDIT", Details())
        Finally
            main.Close()
            proc.Kill()
            proc.WaitForExit()
        End Try
    End Sub

    <Fact>
    Public Sub SendRefusalsAreWarnedOrRecorded()
        FreshData()
        AddCustomer(1, "Ali", "0121111111")
        AddCustomer(2, "Bob", "0122222222")
        SetAccount("shop", "secret")
        ' A balance of 1 lets only the first of the two messages through.
        Dim proc As Process = Gateway.Start("shop", "secret", 1)
        Dim main As frmMain = StartProgram()
        Try
            Dim list As frmSMSList = OpenSMSList(main)
            ' Called directly, this opens the same form that the New button opens later.
            list.NewSMSSend()
            Dim frm As frmSMSSend = Child(Of frmSMSSend)(main)
            ' Nothing is ticked and the message is empty as well, yet only the customer warning
            ' comes.
            Assert.Equal({"Please Select Customer"}, ExpectWarningNow(Sub() frm.btnSend.PerformClick()))
            frm.lvwSendTo.Items(0).Checked = True
            frm.lvwSendTo.Items(1).Checked = True
            Assert.Equal({"Please Key In Message"}, ExpectWarningNow(Sub() frm.btnSend.PerformClick()))
            ' &, #, + and % carry meaning in a query string; the log shows this message reached
            ' the gateway unchanged.
            frm.txtMessage.Text = "Cut & wash #1 + 50% off"
            Send(frm)
            ' Ali's message used the one credit; Bob's was refused and recorded with -600 in its
            ' ID column.
            Assert.Equal("1 0121111111 1 SUCCESS|2 0122222222 -600 INSUFFICIENT CREDIT", Details())
            ' Single: only the accepted message reached the log.
            Assert.Equal("Cut & wash #1 + 50% off", File.ReadAllLines(Gateway.LogFile).Single().Split(ControlChars.Tab)(5))

            ' Replaces the saved account with a wrong password, while the gateway still expects
            ' secret.
            SetAccount("shop", "wrong")
            list.btnNew.PerformClick()
            frm = Child(Of frmSMSSend)(main)
            frm.lvwSendTo.Items(0).Checked = True
            frm.txtMessage.Text = "Hello"
            Send(frm)
            ' The refused login is recorded as a detail with -100 and FAIL, and the batch is still
            ' stored as a second SMSList row.
            Assert.Equal("1 0121111111 1 SUCCESS|2 0122222222 -600 INSUFFICIENT CREDIT|1 0121111111 -100 FAIL", Details())
            Assert.Equal(2L, Scalar("SELECT COUNT(*) FROM SMSList"))
        Finally
            main.Close()
            proc.Kill()
            proc.WaitForExit()
        End Try
    End Sub

End Class
