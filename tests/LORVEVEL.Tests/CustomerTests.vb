''' <summary>
''' Drives the customer windows through their own buttons, then checks what reaches the list view
''' and the Customer table. Each test starts from FreshData and StartProgram, opens a window from
''' the main form, and closes the main form in Finally even when an assertion fails. A form that a
''' click opens is scripted by a callback handed to WhenShown before that click, so the callback is
''' in place when the form appears. AddCustomer, Row and SelectRow wrap the list's New button and
''' its rows. Scalar seeds point rows and reads columns that no window here shows.
''' </summary>
Public Class CustomerTests

    ''' <summary>Opens the customer list from the main window.</summary>
    Private Function OpenList(ByVal main As frmMain) As frmCustomerList
        ' Pump runs between the click and the lookup so that the list window opened by btnCustomer
        ' is there for Child to find.
        main.btnCustomer.PerformClick()
        Pump()
        Return Child(Of frmCustomerList)(main)
    End Function

    ''' <summary>New in the list, the form filled by fill, then Save.</summary>
    Private Sub AddCustomer(ByVal list As frmCustomerList, ByVal fill As Action(Of frmCustomer_New))
        ' The callback is registered before btnNew is clicked, so it is waiting when the New form
        ' opens; fill runs before btnSave so that Save sees the filled fields.
        WhenShown(Of frmCustomer_New)(Sub(f)
                                          fill(f)
                                          f.btnSave.PerformClick()
                                      End Sub)
        list.btnNew.PerformClick()
    End Sub

    ''' <summary>A customer with the fields the list sorts on.</summary>
    Private Sub AddCustomer(ByVal list As frmCustomerList, ByVal name As String, ByVal dateReg As Date, ByVal card As String,
                            ByVal bday As Integer, ByVal gender As Integer, ByVal ic As String, ByVal mobile As String)
        ' Month 1 and year 1990 are fixed, so birthdays differ only in bday and the birthday sort
        ' can be checked by day alone; gender is an index into cboGender, where 0 shows Male and 1
        ' shows Female in the list.
        AddCustomer(list, Sub(f)
                              f.txtCustomerName.Text = name
                              f.dtpDateReg.Value = dateReg
                              f.txtCardID.Text = card
                              f.cboDay.SelectedItem = bday
                              f.cboMonth.SelectedItem = 1
                              f.cboYear.SelectedItem = 1990
                              f.cboGender.SelectedIndex = gender
                              f.txtICNo.Text = ic
                              f.txtMobilePhone.Text = mobile
                          End Sub)
    End Sub

    ''' <summary>
    ''' Fills every field except the referrer and the expiry, so Alice's row shows an empty referrer
    ''' in column 10 and her ExpiredDate stays null, as the first test checks.
    ''' </summary>
    Private Sub FillAlice(ByVal f As frmCustomer_New)
        f.txtCustomerName.Text = "Alice Tan"
        f.dtpDateReg.Value = #1/5/2024#
        f.txtCardID.Text = "C001"
        f.cboDay.SelectedItem = 15
        f.cboMonth.SelectedItem = 3
        f.cboYear.SelectedItem = 1990
        f.cboGender.SelectedIndex = 1
        f.txtICNo.Text = "900315-10-1234"
        f.txtMobilePhone.Text = "012-3456789"
        f.txtHomePhone.Text = "03-1111111"
        f.txtOfficePhone.Text = "03-2222222"
        f.txtEmail.Text = "alice@example.com"
        f.cboRaces.Text = "Chinese"
        f.cboPreferLanguage.Text = "Mandarin"
        f.cboReligion.Text = "Buddhist"
        f.txtAddress.Text = "1 Jalan Satu"
        f.txtPostCode.Text = "50000"
        f.cboCity.Text = "Kuala Lumpur"
        f.cboState.Text = "Selangor"
        f.cboCountry.Text = "Malaysia"
    End Sub

    ''' <summary>Referred by Alice (the first customer), card expired last month, races picked.</summary>
    Private Sub FillBob(ByVal f As frmCustomer_New)
        f.txtCustomerName.Text = "Bob Lim"
        f.dtpDateReg.Value = #2/1/2024#
        f.txtCardID.Text = "C002"
        ' Ticking chkExpired with a date one month back stores blnExpired 1 and that date, which
        ' the first test reads back as Today.AddMonths(-1) in yyyy-MM-dd form.
        f.chkExpired.Checked = True
        f.dtpExpiredDate.Value = Today.AddMonths(-1)
        f.cboDay.SelectedItem = 3
        f.cboMonth.SelectedItem = 12
        f.cboYear.SelectedItem = 1985
        f.cboGender.SelectedIndex = 0
        f.txtICNo.Text = "851203-14-5678"
        f.txtMobilePhone.Text = "013-7654321"
        f.txtHomePhone.Text = "04-3333333"
        f.txtOfficePhone.Text = "04-4444444"
        ' Index 1 is Alice, because the referrer box lists an empty entry first and then the
        ' customers already saved, as the first test sees.
        f.cboReferBy.SelectedIndex = 1
        f.txtEmail.Text = "bob@example.com"
        ' Picking index 0 rather than typing a value gives "Chinese" in the list's races column.
        f.cboRaces.SelectedIndex = 0
        f.cboPreferLanguage.Text = "English"
        f.cboReligion.Text = "Christian"
        f.txtAddress.Text = "2 Jalan Dua"
        f.txtPostCode.Text = "10000"
        f.cboCity.Text = "George Town"
        f.cboState.Text = "Penang"
        f.cboCountry.Text = "Malaysia"
    End Sub

    ''' <summary>
    ''' Returns the texts of every subitem of one list row in column order; index is a position in
    ''' lvwList, so which customer it names depends on the list's current sort.
    ''' </summary>
    Private Function Row(ByVal list As frmCustomerList, ByVal index As Integer) As String()
        Return list.lvwList.Items(index).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text).ToArray()
    End Function

    Private Sub SelectRow(ByVal list As frmCustomerList, ByVal index As Integer)
        list.lvwList.Items(index).Selected = True
        list.lvwList.Items(index).Focused = True
    End Sub

    ''' <summary>frmPointMain, opened by Point Entry in the main window.</summary>
    Private Function OpenPointMain(ByVal main As frmMain) As frmPointMain
        ' Unlike OpenList, this looks up the point window among all open forms rather than as a
        ' child of main; First throws if the window did not open.
        main.btnPoint.PerformClick()
        Pump()
        Return Application.OpenForms.OfType(Of frmPointMain)().First()
    End Function

    <Fact>
    Public Sub NewCustomersShowInTheListWithEveryColumn()
        FreshData()
        Dim main As frmMain = StartProgram()
        Try
            Dim list As frmCustomerList = OpenList(main)
            AddCustomer(list, AddressOf FillAlice)
            Dim referrers As New List(Of String)
            ' The referrer items are copied while Bob's form is open and before FillBob runs; only
            ' Alice is saved by then, so the box holds the empty entry and her name.
            AddCustomer(list, Sub(f)
                                  referrers.AddRange(f.cboReferBy.Items.Cast(Of Object)().Select(Function(o) o.ToString()))
                                  FillBob(f)
                              End Sub)

            Assert.Equal({"", "Alice Tan"}, referrers)
            ' Columns 20 and 21 carry a time after the date, so they are matched only by their
            ' start, against today's display date.
            Dim shownToday As String = DisplayDate(Now)
            Dim alice() As String = Row(list, 0)
            ' The birthday is shown as day/month/year from the three boxes, here 15, 3 and 1990
            ' giving "15/3/1990"; gender index 1 shows as "Female", and column 10, the referrer,
            ' is empty.
            Assert.Equal({"1", "Alice Tan", DisplayDate(#1/5/2024#), "C001", "15/3/1990", "Female", "900315-10-1234",
                          "012-3456789", "03-1111111", "03-2222222", "", "alice@example.com", "Chinese", "Mandarin",
                          "Buddhist", "1 Jalan Satu", "50000", "Kuala Lumpur", "Selangor", "Malaysia"}, alice.Take(20))
            Assert.StartsWith(shownToday, alice(20))
            Assert.StartsWith(shownToday, alice(21))
            Assert.Equal({"2", "Bob Lim", DisplayDate(#2/1/2024#), "C002", "3/12/1985", "Male", "851203-14-5678",
                          "013-7654321", "04-3333333", "04-4444444", "Alice Tan", "bob@example.com", "Chinese", "English",
                          "Christian", "2 Jalan Dua", "10000", "George Town", "Penang", "Malaysia"}, Row(list, 1).Take(20))
            ' Bob's stored DOB is the same d/M/yyyy text; blnExpired is 1 with the date one month
            ' back, while IsDeleted and Greeting are both 0 for a new customer.
            Assert.Equal("3/12/1985|1|" & Today.AddMonths(-1).ToString("yyyy-MM-dd") & "|0|0",
                         Scalar("SELECT DOB || '|' || blnExpired || '|' || date(ExpiredDate) || '|' || IsDeleted || '|' || Greeting FROM Customer WHERE CustomerName = 'Bob Lim'"))
            ' Alice never ticked chkExpired, so her ExpiredDate is null, which IFNULL turns into
            ' an empty field, and blnExpired is 0.
            Assert.Equal("|0|", Scalar("SELECT IFNULL(ExpiredDate, '') || '|' || blnExpired || '|' FROM Customer WHERE CustomerName = 'Alice Tan'"))
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub NewCustomerWithoutNameIsRefused()
        FreshData()
        Dim main As frmMain = StartProgram()
        Try
            Dim list As frmCustomerList = OpenList(main)
            Dim warnings As New List(Of String)
            Dim stayed As Boolean
            WhenShown(Of frmCustomer_New)(Sub(f)
                                              ' A name of spaces only counts as missing; a card ID
                                              ' is filled so the refusal comes from the name
                                              ' alone.
                                              f.txtCustomerName.Text = "   "
                                              f.txtCardID.Text = "C009"
                                              ' ExpectWarningNow runs the Save click and returns
                                              ' the warning texts it raised, so the form is still
                                              ' open for the next two lines.
                                              warnings.AddRange(ExpectWarningNow(AddressOf f.btnSave.PerformClick))
                                              stayed = f.Visible
                                              ' btnClose leaves without saving, so afterwards
                                              ' there must be no Customer row and no list item.
                                              f.btnClose.PerformClick()
                                          End Sub)
            list.btnNew.PerformClick()

            Assert.Equal({"Please Key In Customer Name"}, warnings)
            Assert.True(stayed)
            Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM Customer"))
            Assert.Empty(list.lvwList.Items)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EditChangesThePhoneAndKeepsTheRest()
        FreshData()
        Dim main As frmMain = StartProgram()
        Try
            Dim list As frmCustomerList = OpenList(main)
            AddCustomer(list, AddressOf FillAlice)
            AddCustomer(list, AddressOf FillBob)
            ' UpdatedOn is pushed back to 2020 so that column 21 can show today after the edit
            ' only if Save writes a new stamp.
            Scalar("UPDATE Customer SET UpdatedOn = '2020-01-01 10:00:00'")
            ' These columns are not edited on screen and must read the same after the save, so
            ' editing one field must leave the stored birthday, expiry, referrer and creation time
            ' alone.
            Const hidden As String = "SELECT DOB || '|' || blnExpired || '|' || ExpiredDate || '|' || RefererID || '|' || CreatedOn FROM Customer WHERE CustomerName = 'Bob Lim'"
            Dim storedBefore As Object = Scalar(hidden)
            ' The search reloads the list so that before holds the 2020 stamp set above; row 1 is
            ' Bob in the default order.
            list.btnSearch.PerformClick()
            Dim before() As String = Row(list, 1)

            Dim title As String = ""
            SelectRow(list, 1)
            WhenShown(Of frmCustomer_New)(Sub(f)
                                              title = f.Text
                                              f.txtMobilePhone.Text = "019-8888888"
                                              f.btnSave.PerformClick()
                                          End Sub)
            list.btnEdit.PerformClick()

            Dim after() As String = Row(list, 1)
            Assert.Equal("Edit Customer", title)
            Assert.Equal(2, list.lvwList.Items.Count)
            Assert.Equal("019-8888888", after(7))
            ' Columns 0 to 6 and 8 to 20 must be unchanged; only the mobile phone in column 7 and
            ' the stamp in column 21 may change.
            Assert.Equal(before.Take(7), after.Take(7))
            Assert.Equal(before.Skip(8).Take(13), after.Skip(8).Take(13))
            Assert.StartsWith(DisplayDate(Now), after(21))
            Assert.Equal(storedBefore, Scalar(hidden))
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MemberFilterAndEachSortOrder()
        FreshData()
        Dim main As frmMain = StartProgram()
        Try
            Dim list As frmCustomerList = OpenList(main)
            ' The data gives each key a different order: Bob was registered first, Carol has no
            ' card, and the birthday days are 15, 3 and 10.
            AddCustomer(list, "Alice", #1/5/2024#, "C002", 15, 1, "900315", "0111")
            AddCustomer(list, "Bob", #6/1/2023#, "C001", 3, 0, "950312", "0199")
            AddCustomer(list, "Carol", #3/1/2024#, "", 10, 1, "000120", "0123")

            Dim orders As New List(Of String)
            Dim genders As New List(Of String)
            For i As Integer = 0 To 6
                list.cboSortBy.SelectedIndex = i
                list.btnSearch.PerformClick()
                orders.Add(String.Join(" ", Column(list.lvwList, 1)))
                ' For sort 4 only the gender column is kept, since the order of its two Female
                ' customers is not checked.
                If i = 4 Then genders = Column(list.lvwList, 5)
            Next
            list.cboSortBy.SelectedIndex = 0
            ' Member index 1 keeps Alice and Bob, who have card IDs, and index 2 keeps Carol, who
            ' has none.
            list.cboMember.SelectedIndex = 1
            list.btnSearch.PerformClick()
            Dim members As List(Of String) = Column(list.lvwList, 1)
            list.cboMember.SelectedIndex = 2
            list.btnSearch.PerformClick()
            Dim others As List(Of String) = Column(list.lvwList, 1)

            ' Traced from the data: index 1 follows the registration date (Bob 2023, then Alice,
            ' then Carol), index 2 the card ID ("" before C001 before C002) and index 3 the
            ' birthday day (3, 10, 15).
            Assert.Equal({"Alice Bob Carol", "Bob Alice Carol", "Carol Bob Alice", "Bob Carol Alice"}, orders.Take(4))
            Assert.Equal({"Female", "Female", "Male"}, genders)
            ' Index 5 follows the IC number (000120, 900315, 950312) and index 6 the mobile number
            ' (0111, 0123, 0199).
            Assert.Equal({"Carol Alice Bob", "Alice Carol Bob"}, orders.Skip(5))
            Assert.Equal({"Alice", "Bob"}, members)
            Assert.Equal({"Carol"}, others)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DeleteKeepsACustomerWithPointHistory()
        FreshData()
        Dim main As frmMain = StartProgram()
        Try
            Dim list As frmCustomerList = OpenList(main)
            AddCustomer(list, "Alice", #1/5/2024#, "C001", 1, 1, "1", "1")
            AddCustomer(list, "Bob", #1/5/2024#, "C002", 2, 0, "2", "2")
            ' Only Bob gets a PointTrans row, which is what sets the two checked customers apart
            ' at delete time.
            Scalar("INSERT INTO PointTrans (CustomerID, PointDate, PCollect, PointTotal, CreatedOn, UpdatedOn) " &
                   "SELECT CustomerID, '2024-02-01', 1, 10, '2024-02-01', '2024-02-01' FROM Customer WHERE CustomerName = 'Bob'")

            ' Both rows are checked and the first is focused; the confirmation is answered Yes
            ' through frmYesNo, registered before Delete is clicked.
            list.lvwList.Items(0).Checked = True
            list.lvwList.Items(1).Checked = True
            list.lvwList.Items(0).Focused = True
            WhenShown(Of frmYesNo)(Sub(f) f.btnYes.PerformClick())
            list.btnDelete.PerformClick()

            ' Bob stays listed because of his point row, while Alice leaves the list but keeps her
            ' Customer row with IsDeleted set to 1.
            Assert.Equal({"Bob"}, Column(list.lvwList, 1))
            Assert.Equal(1L, Scalar("SELECT IsDeleted FROM Customer WHERE CustomerName = 'Alice'"))
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub PointWindowShowsTheCustomersFigures()
        FreshData()
        Dim main As frmMain = StartProgram()
        Try
            Dim list As frmCustomerList = OpenList(main)
            ' In fresh data Alice gets CustomerID 1, the ID the point rows below are written for.
            AddCustomer(list, AddressOf FillAlice)
            ' Collect 100 service and 50 product points, then redeem 30 service points.
            Scalar("INSERT INTO PointTrans (PointTransID, CustomerID, PointDate, PCollect, ServicesPoint, ProductPoint, PointTotal, Remarks, CreatedOn, UpdatedOn) VALUES " &
                   "(1, 1, '2024-02-01', 1, 100, 50, 150, 'visit', '2024-02-01 10:00:00', '2024-02-01 10:00:00'), " &
                   "(2, 1, '2024-03-01', 0, 30, 0, 30, 'gift', '2024-03-01 10:00:00', '2024-03-01 10:00:00')")
            Scalar("INSERT INTO PointTransDetails (PointTransID, Type, ItemID, ItemName, Point) VALUES " &
                   "(1, 0, 1, 'Cut', 100), (1, 1, 1, 'Shampoo', 50), (2, 0, 1, 'Cut', 30)")

            SelectRow(list, 0)
            list.btnPoint.PerformClick()
            Pump()
            Dim frm As frmCustomerPoint = Child(Of frmCustomerPoint)(main)

            Assert.Equal("Alice Tan", frm.txtCustomerName.Text)
            ' Worked figures: 150 collected and 30 redeemed give a current 150 - 30 = 120, service
            ' 100 - 30 = 70, and product 50 since none of it was redeemed.
            Assert.Equal({"150", "30", "120", "70", "50"},
                         {frm.lblPointCollected.Text, frm.lblPointRedeem.Text, frm.txtCurPoint.Text, frm.lblServicesPoint.Text, frm.lblProductPoint.Text})
            ' Collect transactions appear in lvwList and redeem transactions in lvwList1, one row
            ' each, with the total in column 6.
            Assert.Equal({"Collect Point"}, Column(frm.lvwList, 3))
            Assert.Equal({"150"}, Column(frm.lvwList, 6))
            Assert.Equal({"Redeem Point"}, Column(frm.lvwList1, 3))
            Assert.Equal({"30"}, Column(frm.lvwList1, 6))
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub PointEntryAddsACustomerWhoseCardTheScanFinds()
        FreshData()
        Dim main As frmMain = StartProgram()
        Dim pm As frmPointMain = Nothing
        Try
            pm = OpenPointMain(main)
            ' The card expires today, which still counts as valid.
            WhenShown(Of frmCustomer_New)(Sub(f)
                                              f.txtCustomerName.Text = "Dave"
                                              f.txtCardID.Text = "D100"
                                              f.chkExpired.Checked = True
                                              f.dtpExpiredDate.Value = Today
                                              f.btnSave.PerformClick()
                                          End Sub)
            ' btnCustomer on the point window opens the New form scripted above, so Dave is saved
            ' through the same form as from the list.
            pm.btnCustomer.PerformClick()

            Dim openedFor As Integer = -1
            ' The point entry form is closed as soon as the customer ID it was opened for is
            ' captured.
            WhenShown(Of frmPointEntry)(Sub(f)
                                            openedFor = f.CustomerID
                                            f.Close()
                                        End Sub)
            pm.txtCardID.Text = "D100"
            ' Scanning D100 and pressing OK finds Dave's card, still valid today, opens point
            ' entry for him and then clears the card box.
            pm.btnOK.PerformClick()

            Assert.Equal(CInt(Scalar("SELECT CustomerID FROM Customer WHERE CustomerName = 'Dave' AND IsDeleted = 0")), openedFor)
            Assert.Equal("", pm.txtCardID.Text)
        Finally
            If pm IsNot Nothing Then pm.Close()
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CardCheckRefusesExpiredUnknownAndEmpty()
        FreshData()
        Dim main As frmMain = StartProgram()
        Dim pm As frmPointMain = Nothing
        Try
            pm = OpenPointMain(main)
            WhenShown(Of frmCustomer_New)(Sub(f)
                                              f.txtCustomerName.Text = "Eve"
                                              f.txtCardID.Text = "E200"
                                              f.chkExpired.Checked = True
                                              f.dtpExpiredDate.Value = Today.AddMonths(-1)
                                              f.btnSave.PerformClick()
                                          End Sub)
            pm.btnCustomer.PerformClick()

            Dim warnings As New List(Of String)
            ' Cards are tried in this order: E200 expired a month ago, X999 was never saved, and a
            ' card of spaces counts as none; each gives one warning, in the same order.
            For Each card As String In {"E200", "X999", "  "}
                pm.txtCardID.Text = card
                warnings.AddRange(ExpectWarningNow(AddressOf pm.btnOK.PerformClick))
            Next

            Assert.Equal({"Card Expired", "Card ID Not Exist", "Please Scan Card ID"}, warnings)
        Finally
            If pm IsNot Nothing Then pm.Close()
            main.Close()
        End Try
    End Sub

End Class
