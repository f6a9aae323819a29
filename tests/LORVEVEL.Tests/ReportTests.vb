Imports System.IO

Public Class ReportTests

    ''' <summary>The report window the job opened (there must be exactly one).</summary>
    Private Shared Function Viewer() As frmReportViewer
        ' Single fails when no viewer or more than one is open, so a viewer left over from an
        ' earlier step fails the test here.
        Return Application.OpenForms.OfType(Of frmReportViewer)().Single()
    End Function

    ''' <summary>The rows of the report's table, one column, as text.</summary>
    Private Shared Function Values(ByVal table As DataTable, ByVal columnName As String) As List(Of String)
        ' Convert.ToString turns DBNull into an empty string, which is how a missing referrer
        ' shows up as "".
        Return table.Rows.Cast(Of DataRow)().Select(Function(row) Convert.ToString(row(columnName))).ToList()
    End Function

    Private Shared Sub CloseViewers()
        ' ToList snapshots the viewers first, because closing one alters Application.OpenForms.
        For Each frm As frmReportViewer In Application.OpenForms.OfType(Of frmReportViewer)().ToList()
            frm.Close()
        Next
    End Sub

    Private Shared Sub AddCustomer(ByVal name As String, Optional ByVal refererID As Integer = 0, Optional ByVal isDeleted As Integer = 0)
        ' Each customer gets the same registration date, birthday and timestamps; IDs follow
        ' insert order on a fresh file, starting at 1.
        Scalar("INSERT INTO Customer (CustomerName, DateReg, BDay, BMonth, BYear, RefererID, IsDeleted, CreatedOn, UpdatedOn) " &
               "VALUES ('" & name & "', '2024-03-10 10:00:00', 1, 1, 1990, " & refererID & ", " & isDeleted & ", '2024-03-10 10:00:00', '2024-03-10 10:00:00')")
    End Sub

    Private Shared Sub AddPoint(ByVal name As String, ByVal pointDate As String, ByVal collect As Boolean, ByVal points As Integer)
        ' Inserts through SELECT so the CustomerID is looked up by name; a name with no match
        ' inserts nothing. PCollect is 1 for a collect and 0 for a redeem, and the points go into
        ' both ServicesPoint and PointTotal.
        Scalar("INSERT INTO PointTrans (CustomerID, PointDate, PCollect, ServicesPoint, PointTotal, blnVoid, CreatedOn, UpdatedOn) " &
               "SELECT CustomerID, '" & pointDate & "', " & If(collect, 1, 0) & ", " & points & ", " & points & ", 0, '" & pointDate & "', '" & pointDate & "' FROM Customer WHERE CustomerName = '" & name & "'")
    End Sub

    <Fact>
    Public Sub CustomerListPrintShowsTheCustomersOfTheNameBoxWithTheirPoints()
        FreshData()
        ' The first customer becomes ID 1, so refererID 1 on the next customer names it as
        ' referrer.
        AddCustomer("Bob Lim")
        AddCustomer("Alice Tan", refererID:=1)
        ' Matches the name box but is marked deleted, so it must not appear.
        AddCustomer("Carol Tan", isDeleted:=1)
        AddCustomer("Dina Tan")
        AddPoint("Alice Tan", "2024-03-01 10:00:00", True, 120)
        AddPoint("Dina Tan", "2024-03-01 10:00:00", True, 50)
        ' The 120 collect less this 20 redeem gives the 100 expected below; the other matching
        ' customer has 50.
        AddPoint("Alice Tan", "2024-03-02 10:00:00", False, 20)
        Dim main As frmMain = StartProgram()
        Try
            main.btnCustomer.PerformClick()
            Dim list As frmCustomerList = Child(Of frmCustomerList)(main)
            ' The print takes the name box as its filter, so the customer without "Tan" in the
            ' name is left out.
            list.txtCustomerName.Text = "Tan"
            list.btnPrint.PerformClick()
            ' Lets the viewer window load before it is looked up.
            Pump()

            Dim frm As frmReportViewer = Viewer()
            Dim table As DataTable = frm.m_rpt.ReportTable()
            Assert.Equal("Report - CustomerList", frm.Text)
            Assert.Equal({"Alice Tan", "Dina Tan"}, Values(table, "CustomerName"))
            Assert.Equal({"100", "50"}, Values(table, "Point"))
            ' A RefererID of 1 resolves to that customer's name, while 0 gives an empty ReferBy.
            Assert.Equal({"Bob Lim", ""}, Values(table, "ReferBy"))
            ' The viewer's grid shows the same rows under the table's column names.
            Dim grid As DataGridView = frm.cvwReport.Controls.OfType(Of DataGridView)().Single()
            ' Two grid rows, matching the table's two customers.
            Assert.Equal(2, grid.Rows.Count)
            Assert.Contains("Point", grid.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.HeaderText))
        Finally
            CloseViewers()
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub PointListPreviewShowsTheCollectionsInTheRangeForTheNameInTheCardBox()
        FreshData()
        AddCustomer("Alice Tan")
        AddCustomer("Bob Lim")
        AddPoint("Alice Tan", "2024-03-05 10:00:00", True, 30)
        AddPoint("Alice Tan", "2024-03-06 10:00:00", False, 10)
        AddPoint("Alice Tan", "2024-05-01 10:00:00", True, 40)
        ' Within March the first customer has a collect of 30 and a redeem of 10, and a May
        ' collect outside the range; the second has 50 but a name the filter excludes.
        AddPoint("Bob Lim", "2024-03-05 10:00:00", True, 50)
        Dim main As frmMain = StartProgram()
        Try
            main.btnPointList.PerformClick()
            Dim list As frmPointList = Child(Of frmPointList)(main)
            list.dtpDateFrom.Value = #3/1/2024#
            list.dtpDateTo.Value = #3/31/2024#
            ' The card box filters by name here, so "Tan" matches only the first customer.
            list.txtCardID.Text = "Tan"
            ' Status index 1 is expected to keep collections only, so the redeem of 10 drops out.
            list.cboPointStatus.SelectedIndex = 1
            list.btnPreview.PerformClick()
            Pump()

            Dim table As DataTable = Viewer().m_rpt.ReportTable()
            Assert.Equal("PointList", table.TableName)
            Assert.Equal({"Alice Tan"}, Values(table, "CustomerName"))
            Assert.Equal({"30"}, Values(table, "PointTotal"))
            ' PointDate comes back as a Date, not as text.
            Assert.Equal(#3/5/2024 10:00:00 AM#, table.Rows(0)("PointDate"))
        Finally
            CloseViewers()
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CustomerReportAppliesEveryFilterTheReferrerByID()
        FreshData()
        ' These two become IDs 1 and 2; the test customers name ID 2 as their referrer.
        AddCustomer("Ref One")
        AddCustomer("Ref Two")
        ' Each customer but the first differs from the filters in one column only.
        Dim others As New Dictionary(Of String, String) From {
            {"Match", ""}, {"Gender", "'Male'"}, {"Races", "'Malay'"}, {"Religion", "'Islam'"},
            {"PreferLanguage", "'Chinese'"}, {"RefererID", "1"}, {"PostCode", "'60000'"},
            {"City", "'Ipoh'"}, {"State", "'Perak'"}, {"Country", "'Singapore'"},
            {"DateReg", "'2024-04-10 10:00:00'"}}
        ' Each test customer is added with referrer 2 and the matching values, then has its one
        ' differing column overwritten; Match keeps every matching value.
        For Each other As KeyValuePair(Of String, String) In others
            AddCustomer(other.Key, refererID:=2)
            Scalar("UPDATE Customer SET Gender = 'Female', Races = 'Chinese', Religion = 'Buddhist', PreferLanguage = 'English', " &
                   "PostCode = '50000', City = 'Kuala Lumpur', State = 'Selangor', Country = 'Malaysia' WHERE CustomerName = '" & other.Key & "'")
            If other.Value <> "" Then Scalar("UPDATE Customer SET " & other.Key & " = " & other.Value & " WHERE CustomerName = '" & other.Key & "'")
            ' Every customer gets a 10-point collect in March, so any customer the filters fail to
            ' drop would show in the report.
            AddPoint(other.Key, "2024-03-10 10:00:00", True, 10)
        Next
        ' A 4-point redeem for the matching customer, so its Point is 10 - 4 = 6.
        AddPoint("Match", "2024-03-11 10:00:00", False, 4)
        Dim main As frmMain = StartProgram()
        Try
            main.btnReport.PerformClick()
            Dim frm As frmReport = Child(Of frmReport)(main)
            frm.rdoCustomer.Checked = True
            ' With All unchecked the date range applies, so the customer registered on 10 April
            ' falls outside March.
            frm.chkAll.Checked = False
            frm.dtpFrom.Value = #3/1/2024#
            frm.dtpTo.Value = #3/31/2024#
            ' Gender is chosen from the list, while the other boxes take typed text.
            frm.cboGender.SelectedItem = "Female"
            frm.cboRaces.Text = "Chinese"
            frm.cboReligion.Text = "Buddhist"
            frm.cboPreferLanguage.Text = "English"
            ' The referrer box stays disabled until the Refer check is ticked.
            Assert.False(frm.cboReferBy.Enabled)
            frm.chkRefer.Checked = True
            Assert.True(frm.cboReferBy.Enabled)
            ' "Ref Two" is not first in the list, so the choice must reach the filter.
            frm.cboReferBy.SelectedIndex = frm.cboReferBy.FindStringExact("Ref Two")
            Assert.True(frm.cboReferBy.SelectedIndex > 0)
            frm.cboPostCode.Text = "50000"
            frm.cboCity.Text = "Kuala Lumpur"
            frm.cboState.Text = "Selangor"
            frm.cboCountry.Text = "Malaysia"
            frm.btnPrint.PerformClick()
            Pump()

            Dim table As DataTable = Viewer().m_rpt.ReportTable()
            ' Only the customer agreeing with every filter remains.
            Assert.Equal({"Match"}, Values(table, "CustomerName"))
            Assert.Equal({"6"}, Values(table, "Point"))
        Finally
            CloseViewers()
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RankingReportOrdersCustomersByThePointsInTheRange()
        FreshData()
        AddCustomer("Alice Tan")
        AddCustomer("Bob Lim")
        AddCustomer("Carol Ng")
        AddPoint("Alice Tan", "2024-03-05 10:00:00", True, 50)
        AddPoint("Bob Lim", "2024-03-06 10:00:00", True, 80)
        AddPoint("Alice Tan", "2024-04-02 10:00:00", True, 100)
        ' In March the second customer has 80 and the first has 50; the first's April 100 and the
        ' third's February 500 fall outside the range and must not count.
        AddPoint("Carol Ng", "2024-02-20 10:00:00", True, 500)
        Dim main As frmMain = StartProgram()
        Try
            main.btnReport.PerformClick()
            Dim frm As frmReport = Child(Of frmReport)(main)
            frm.rdoRanking.Checked = True
            frm.chkAll.Checked = False
            frm.dtpFrom.Value = #3/1/2024#
            frm.dtpTo.Value = #3/31/2024#
            frm.btnPrint.PerformClick()
            Pump()

            Dim table As DataTable = Viewer().m_rpt.ReportTable()
            ' Ordered by points in the range, highest first (80, then 50); the customer with no
            ' March points is absent.
            Assert.Equal({"Bob Lim", "Alice Tan"}, Values(table, "CustomerName"))
            Assert.Equal({"80", "50"}, Values(table, "Point"))
        Finally
            CloseViewers()
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SMSReportShowsTheMessagesInTheRangeWithTheStatus()
        FreshData()
        AddCustomer("Alice Tan")
        AddCustomer("Bob Lim")
        Scalar("INSERT INTO SMSList (SMSDate, SMSType, SentBy, Message) VALUES ('2024-03-05 10:00:00', 'Promotion', 'admin', 'Sale')")
        ' Two messages, one in March and one in May.
        Scalar("INSERT INTO SMSList (SMSDate, SMSType, SentBy, Message) VALUES ('2024-05-05 10:00:00', 'Promotion', 'admin', 'Later')")
        Scalar("INSERT INTO SMSDetails (SMSListID, CustomerID, MobileNo, Message, Status) VALUES (1, 1, '0121111111', 'Sale', 'SUCCESS')")
        Scalar("INSERT INTO SMSDetails (SMSListID, CustomerID, MobileNo, Message, Status) VALUES (1, 2, '0122222222', 'Sale', 'FAIL')")
        ' The March message went to two customers, succeeding for one and failing for the other;
        ' the May send succeeded.
        Scalar("INSERT INTO SMSDetails (SMSListID, CustomerID, MobileNo, Message, Status) VALUES (2, 1, '0121111111', 'Later', 'SUCCESS')")
        Dim main As frmMain = StartProgram()
        Try
            main.btnReport.PerformClick()
            Dim frm As frmReport = Child(Of frmReport)(main)
            frm.rdoSMS.Checked = True
            frm.chkAll.Checked = False
            frm.dtpFrom.Value = #3/1/2024#
            frm.dtpTo.Value = #3/31/2024#
            ' Status index 1 is expected to keep only SUCCESS rows.
            frm.cboStatus.SelectedIndex = 1
            frm.btnPrint.PerformClick()
            Pump()

            Dim table As DataTable = Viewer().m_rpt.ReportTable()
            ' One row remains, the successful March send; the failed send and the May send are
            ' dropped.
            Assert.Equal({"Alice Tan"}, Values(table, "CustomerName"))
            Assert.Equal({"0121111111"}, Values(table, "MobileNo"))
            Assert.Equal({"SUCCESS"}, Values(table, "Status"))
            Assert.Equal({"Sale"}, Values(table, "Message"))
        Finally
            CloseViewers()
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AMissingReportFileGivesAWarningAndNoWindow()
        FreshData()
        ' The report file that the point list preview loads from the Reports folder beside the
        ' tests.
        Dim file As String = IO.Path.Combine(Application.StartupPath, "Reports", "PointList.rpt")
        Dim main As frmMain = StartProgram()
        ' Moved away after startup and put back in Finally, so later tests find it.
        IO.File.Move(file, file & ".bak")
        Try
            main.btnPointList.PerformClick()
            ' The point list opens first; the preview click then runs with the warning already
            ' armed.
            Dim warning As List(Of String) = ExpectWarningNow(AddressOf Child(Of frmPointList)(main).btnPreview.PerformClick)
            Pump()
            Assert.Single(warning)
            ' The warning names the missing file's path.
            Assert.StartsWith("Report file not found: ", warning(0))
            Assert.EndsWith("PointList.rpt", warning(0))
            ' A failed load leaves no viewer window open.
            Assert.Empty(Application.OpenForms.OfType(Of frmReportViewer)())
        Finally
            IO.File.Move(file & ".bak", file)
            CloseViewers()
            main.Close()
        End Try
    End Sub

End Class
