' The data jobs of the lists and the main window, on rows put in for the check.
Public Class DataTests

    ''' <summary>
    ''' Writes a Customer row straight into the table with a set ID. Text values go in single quotes
    ''' and numbers go in bare. BYear is always 1990, IsDeleted 0 and Greeting 1, and both stamps
    ''' get a fixed time.
    ''' </summary>
    Private Shared Sub AddCustomer(ByVal id As Integer, ByVal name As String, ByVal reg As String, ByVal card As String, ByVal bday As Integer, ByVal bmonth As Integer, ByVal gender As String, ByVal ic As String, ByVal mobile As String)
        Scalar("INSERT INTO Customer (CustomerID, CustomerName, DateReg, CardID, BDay, BMonth, BYear, Gender, ICNo, MobilePhone, IsDeleted, Greeting, CreatedOn, UpdatedOn) " &
               "VALUES (" & id & ", '" & name & "', '" & reg & "', '" & card & "', " & bday & ", " & bmonth & ", 1990, '" & gender & "', '" & ic & "', '" & mobile & "', 0, 1, '2026-01-01 10:00:00', '2026-01-01 10:00:00')")
    End Sub

    ''' <summary>
    ''' Writes one point transaction whose points count both as service points and as the total. A
    ''' redeem row also puts them in PointRedeem, so AddPoints(2, ..., False, 5) gives PCollect 0,
    ''' PointTotal 5 and PointRedeem 5. CreatedOn and UpdatedOn take the point date.
    ''' </summary>
    Private Shared Sub AddPoints(ByVal customerID As Integer, ByVal pointDate As String, ByVal collect As Boolean, ByVal points As Integer)
        Scalar("INSERT INTO PointTrans (CustomerID, PointDate, PCollect, ServicesPoint, ProductPoint, PointTotal, PointRedeem, blnVoid, CreatedOn, UpdatedOn) VALUES (" &
               customerID & ", '" & pointDate & "', " & If(collect, 1, 0) & ", " & points & ", 0, " & points & ", " & If(collect, 0, points) & ", 0, '" & pointDate & "', '" & pointDate & "')")
    End Sub

    <Fact>
    Public Sub StatusBarShowsTheDataFileAndItsSize()
        FreshData()
        Dim main As frmMain = StartProgram()
        Try
            Dim dataFile As String = Application.StartupPath & "\data.accdb"
            ' The status text is the data file path followed directly by its size in brackets,
            ' formatted by the program's own ConvertSize and GetFileSize.
            Assert.Equal(dataFile & "(" & ConvertSize(GetFileSize(dataFile)) & ")", main.lblStatus.Text)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LanguageIsSavedAndKeptAtTheNextStart()
        FreshData()
        ' The other settings are seeded so the check below shows that changing the language keeps
        ' them.
        Scalar("UPDATE Setting SET DayRemind = 7, PrinterName = 'Counter', NoOfCopy = 2")
        Dim main As frmMain = StartProgram()
        main.mnuChinese.PerformClick()
        main.Close()
        ' group_concat joins every Setting row, so the expected text also proves there is a single
        ' row, with LanguageChose 1 and the seeded values kept.
        Assert.Equal("1,7,Counter,2", Scalar("SELECT group_concat(LanguageChose || ',' || DayRemind || ',' || PrinterName || ',' || NoOfCopy) FROM Setting"))
        Assert.Equal("顾客", main.btnCustomer.Text)
        ' A second start reads the saved language back: LC is 1, the captions are Chinese and the
        ' Chinese menu item is checked, and picking English relabels the buttons at once.
        main = StartProgram()
        Try
            Assert.Equal(1, LC)
            Assert.Equal("顾客", main.btnCustomer.Text)
            Assert.True(main.mnuChinese.Checked)
            main.mnuEnglish.PerformClick()
            Assert.Equal("Customer", main.btnCustomer.Text)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub StartResetsTheGreetingOfBirthdaysPassedThisYear()
        FreshData()
        ' Yesterday's birthday has passed and 31 December has not, so only customer 1 should have
        ' its Greeting reset; on 1 January yesterday falls in last year and the first check is
        ' skipped.
        Dim passed As Date = Today.AddDays(-1)
        AddCustomer(1, "Passed", "2026-01-01", "", passed.Day, passed.Month, "Male", "", "")
        AddCustomer(2, "Coming", "2026-01-01", "", 31, 12, "Male", "", "")
        StartProgram().Close()
        If passed.Year = Today.Year Then Assert.Equal(0L, Scalar("SELECT Greeting FROM Customer WHERE CustomerID = 1"))
        Assert.Equal(1L, Scalar("SELECT Greeting FROM Customer WHERE CustomerID = 2"))
    End Sub

    <Fact>
    Public Sub MalayListsPutTheirHeadersOverTheirColumns()
        FreshData()
        ' LanguageChose 2 brings up the Malay headers checked below.
        Scalar("UPDATE Setting SET LanguageChose = 2")
        AddCustomer(1, "Ali", "2026-03-01", "C3", 5, 1, "Male", "I2", "M3")
        Scalar("INSERT INTO Product (BrandName, ProductName, Point, CreatedOn, UpdatedOn) VALUES ('Acme', 'Soap', 2, '2026-01-01 10:00:00', '2026-01-01 10:00:00')")
        Dim main As frmMain = StartProgram()
        Try
            main.btnCustomer.PerformClick()
            main.btnProduct.PerformClick()
            Dim customers As frmCustomerList = Child(Of frmCustomerList)(main)
            ' Seven sort choices, the same indexes 0 to 6 that the customer tests walk through.
            Assert.Equal(7, customers.cboSortBy.Items.Count)
            ' Equal header and subitem counts, together with the header and value pairs at columns
            ' 3 and 6, show that each header sits over its own data.
            Assert.Equal(customers.lvwList.Items(0).SubItems.Count, customers.lvwList.Columns.Count)
            Assert.Equal({"ID Kad", "C3"}, {customers.lvwList.Columns(3).Text, customers.lvwList.Items(0).SubItems(3).Text})
            Assert.Equal({"No IC", "I2"}, {customers.lvwList.Columns(6).Text, customers.lvwList.Items(0).SubItems(6).Text})
            Dim products As ListView = Child(Of frmProductList)(main).lvwList
            Assert.Equal(products.Items(0).SubItems.Count, products.Columns.Count)
            Assert.Equal({"Nama Jenama", "Acme"}, {products.Columns(1).Text, products.Items(0).SubItems(1).Text})
            Assert.Equal({"Nama Produk", "Soap"}, {products.Columns(2).Text, products.Items(0).SubItems(2).Text})
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CustomerListSearchesByNameIcMobileAndCard()
        FreshData()
        AddCustomer(1, "Ali", "2026-03-01", "C3", 5, 1, "Male", "I2", "M3")
        AddCustomer(2, "Bob", "2026-01-01", "C1", 1, 2, "Female", "I3", "M1")
        AddCustomer(3, "Cat", "2026-02-01", "", 3, 3, "Male", "I1", "M2")
        Dim main As frmMain = StartProgram()
        Try
            main.btnCustomer.PerformClick()
            Dim list As frmCustomerList = Child(Of frmCustomerList)(main)
            Dim names As Func(Of List(Of String)) = Function() Column(list.lvwList, 1)
            Dim search As Action(Of TextBox, String, String()) = Sub(box, text, found)
                                                                     box.Text = text
                                                                     list.btnSearch.PerformClick()
                                                                     Assert.Equal(found, names())
                                                                     ' Each search clears its box afterwards, so the next
                                                                     ' call filters by one box only.
                                                                     box.Text = ""
                                                                 End Sub
            ' "a" finds Ali and Cat but not Bob, so the name match ignores case; "C1" finds only
            ' Bob, not the C3 card.
            search(list.txtCustomerName, "a", {"Ali", "Cat"})
            search(list.txtICNo, "I3", {"Bob"})
            search(list.txtMobilePhone, "M2", {"Cat"})
            search(list.txtCardID, "C1", {"Bob"})
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub PointListFiltersByDateCardAndStatus()
        FreshData()
        AddCustomer(1, "Ali", "2026-03-01", "C3", 5, 1, "Male", "I2", "M3")
        AddCustomer(2, "Bob", "2026-01-01", "C1", 1, 2, "Female", "I3", "M1")
        AddPoints(1, "2026-05-01 10:00:00", True, 10)
        AddPoints(2, "2026-05-02 10:00:00", True, 20)
        AddPoints(2, "2026-05-03 10:00:00", False, 5)
        AddPoints(1, "2026-07-01 10:00:00", True, 30)
        Dim main As frmMain = StartProgram()
        Try
            main.btnPointList.PerformClick()
            Dim list As frmPointList = Child(Of frmPointList)(main)
            Dim totals As Func(Of List(Of String)) = Function()
                                                         list.btnSearch.PerformClick()
                                                         Return Column(list.lvwList, 8)
                                                     End Function
            ' The range 1 to 3 May keeps the first three transactions and leaves out July; the
            ' 10:00 redeem on 3 May is included, so the end date covers that whole day.
            list.dtpDateFrom.Value = New Date(2026, 5, 1)
            list.dtpDateTo.Value = New Date(2026, 5, 3)
            Assert.Equal({"10", "20", "5"}, totals())
            ' Status index 2 keeps only the redeem row of 5, whose status column reads "Redeem
            ' Point"; index 1 with card C1 keeps Bob's collect row of 20.
            list.cboPointStatus.SelectedIndex = 2
            Assert.Equal({"5"}, totals())
            Assert.Equal("Redeem Point", list.lvwList.Items(0).SubItems(5).Text)
            list.cboPointStatus.SelectedIndex = 1
            list.txtCardID.Text = "C1"
            Assert.Equal({"20"}, totals())
            list.txtCardID.Text = ""
            ' With the card cleared and the status still on collect, chkAll drops the date range
            ' and brings back Ali's July 30 beside the collect rows of 10 and 20.
            list.chkAll.Checked = True
            Assert.Equal({"10", "20", "30"}, totals())
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SmsHistoryListsTheBatchesInTheDateRange()
        FreshData()
        Scalar("INSERT INTO SMSList (SMSListID, SMSDate, SentBy, SentOn) VALUES (1, '2026-05-01 09:00:00', 'admin', '2026-05-01 09:00:00'), (2, '2026-06-01 09:00:00', 'admin', '2026-06-01 09:00:00')")
        Scalar("INSERT INTO SMSDetails (SMSListID, CustomerID, MobileNo) VALUES (1, 1, 'M1'), (1, 2, 'M2'), (2, 1, 'M1')")
        Dim main As frmMain = StartProgram()
        Try
            main.btnSMS.PerformClick()
            Dim list As frmSMSList = Child(Of frmSMSList)(main)
            ' April to 31 May holds only batch 1, whose recipient count in column 4 is 2. Moving
            ' the end to 1 June adds batch 2, sent at 09:00 that day with one recipient, which is
            ' listed before batch 1.
            list.dtpDateFrom.Value = New Date(2026, 4, 1)
            list.dtpDateTo.Value = New Date(2026, 5, 31)
            list.btnSearch.PerformClick()
            Assert.Equal({"2"}, Column(list.lvwList, 4))
            list.dtpDateTo.Value = New Date(2026, 6, 1)
            list.btnSearch.PerformClick()
            Assert.Equal({"1", "2"}, Column(list.lvwList, 4))
            ' Sender index 0 still lists both batches, since both were sent by admin.
            list.cboSentBy.SelectedIndex = 0
            list.btnSearch.PerformClick()
            Assert.Equal({"1", "2"}, Column(list.lvwList, 4))
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SmsSenderIdsAreAddedRenamedAndDeleted()
        FreshData()
        Dim main As frmMain = StartProgram()
        Dim names As New List(Of List(Of String))
        Try
            main.btnSMS.PerformClick()
            ' The whole sender dialog is scripted inside this callback, and the list is captured
            ' into names after each step.
            WhenShown(Of frmSMSSender)(Sub(frm)
                                           frm.txtSenderName.Text = "SHOP"
                                           frm.btnAdd.PerformClick()
                                           frm.txtSenderName.Text = "ACME"
                                           frm.btnAdd.PerformClick()
                                           ' The list shows ACME before SHOP even though SHOP was
                                           ' added first.
                                           names.Add(Column(frm.lvwList, 1))
                                           ' Activating row 0 loads ACME for editing, so the next
                                           ' Add renames it to BEST instead of adding a third
                                           ' sender.
                                           Activate(frm.lvwList, 0)
                                           frm.txtSenderName.Text = "BEST"
                                           frm.btnAdd.PerformClick()
                                           names.Add(Column(frm.lvwList, 1))
                                           frm.lvwList.Items(0).Selected = True
                                           frm.lvwList.Items(0).Focused = True
                                           ' Deleting the focused first row, BEST, is confirmed
                                           ' Yes through frmYesNoCancel, which leaves SHOP.
                                           WhenShown(Of frmYesNoCancel)(Sub(yes) yes.btnYes.PerformClick())
                                           frm.btnDelete.PerformClick()
                                           names.Add(Column(frm.lvwList, 1))
                                           frm.btnClose.PerformClick()
                                       End Sub)
            Child(Of frmSMSList)(main).btnSenderID.PerformClick()
            Assert.Equal({"ACME", "SHOP"}, names(0))
            Assert.Equal({"BEST", "SHOP"}, names(1))
            Assert.Equal({"SHOP"}, names(2))
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SettingIsSavedAndReadBack()
        FreshData()
        Dim main As frmMain = StartProgram()
        Try
            WhenShown(Of frmSetting)(Sub(frm)
                                         frm.cboDayRemind.Text = "7"
                                         frm.cboPrinter.Text = "Counter"
                                         frm.cboNoOfCopy.Text = "2"
                                         ' Save confirms with a message box, which this nested
                                         ' callback, registered before the save click, answers
                                         ' with OK.
                                         WhenShown(Of frmMessage)(Sub(msg) msg.btnOK.PerformClick())
                                         frm.btnSave.PerformClick()
                                     End Sub)
            main.btnSetting.PerformClick()
            ' After the save, the program's globals dayRemind, ReceiptPrinter and NoOfCopy hold
            ' the new values straight away.
            Assert.Equal(7, dayRemind)
            Assert.Equal("Counter", ReceiptPrinter)
            Assert.Equal(2, NoOfCopy)
            Dim shown As String = ""
            WhenShown(Of frmSetting)(Sub(frm)
                                         ' Reopening the settings shows the saved values, and the
                                         ' language still reads English.
                                         shown = frm.cboLanguage.Text & "," & frm.cboDayRemind.Text & "," & frm.cboPrinter.Text & "," & frm.cboNoOfCopy.Text
                                         frm.btnClose.PerformClick()
                                     End Sub)
            main.btnSetting.PerformClick()
            Assert.Equal("English,7,Counter,2", shown)

            Dim procedure As String = ""
            Dim stayed As Boolean
            WhenShown(Of frmSetting)(Sub(frm)
                                         frm.cboNoOfCopy.Text = "two"
                                         ' "two" is not a number, so Save fails and ExpectErrorNow
                                         ' returns the procedure name the error reports; the form
                                         ' stays open and NoOfCopy stays 2 in the table.
                                         procedure = ExpectErrorNow(AddressOf frm.btnSave.PerformClick)
                                         stayed = frm.Visible
                                         frm.btnClose.PerformClick()
                                     End Sub)
            main.btnSetting.PerformClick()
            Assert.Equal("UpdateRecord", procedure)
            Assert.True(stayed)
            Assert.Equal(2L, Scalar("SELECT NoOfCopy FROM Setting"))
        Finally
            main.Close()
        End Try
    End Sub

End Class
