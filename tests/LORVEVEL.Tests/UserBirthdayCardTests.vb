Imports System.Diagnostics
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' Users, birthdays and printing, driven through the main form; the printing tests compare the PDF
''' folder's files before and after printing.
''' </summary>
Public Class UserBirthdayCardTests

    ' The CUPS queue of the stand-in printer (cups-pdf), as the README adds it.
    Private Const PdfPrinter As String = "PDF"

    ''' <summary>A customer row; born is the birthday's day (month and day taken from it).</summary>
    Private Shared Sub AddCustomer(ByVal name As String, ByVal card As String, ByVal born As Date, Optional ByVal deleted As Integer = 0, Optional ByVal greeting As Integer = 0)
        ' Only born's day and month go in; BYear is always 1990, and the three timestamps use
        ' SQLite's local time.
        Scalar("INSERT INTO Customer (CustomerName, CardID, MobilePhone, BDay, BMonth, BYear, IsDeleted, Greeting, DateReg, CreatedOn, UpdatedOn) " &
               "VALUES ('" & name & "', '" & card & "', '0123456789', " & born.Day & ", " & born.Month & ", 1990, " & deleted & ", " & greeting & ", " &
               "datetime('now','localtime'), datetime('now','localtime'), datetime('now','localtime'))")
    End Sub

    ''' <summary>The files the PDF printer has written so far (cups-pdf writes to ~/PDF).</summary>
    Private Shared Function PdfFiles() As String()
        ' Checked first, so a missing queue fails here with a message instead of waiting out the
        ' minute in NewPdfTexts.
        Assert.True(PrinterSettings.InstalledPrinters.Cast(Of String)().Contains(PdfPrinter),
                    "No printer named " & PdfPrinter & ": start cupsd and add the cups-pdf queue as the README says.")
        Dim folder As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        ' No folder means nothing printed yet; the empty array lets Except in NewPdfTexts count
        ' every later file as new.
        If Not Directory.Exists(folder) Then Return New String() {}
        Return Directory.GetFiles(folder, "*.pdf")
    End Function

    Private Shared Function Run(ByVal program As String, ByVal arguments As String) As String
        ' UseShellExecute must be False for standard output to be redirected.
        Dim info As New ProcessStartInfo(program, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(info)
            ' Output is read to the end before WaitForExit, so a child process that fills the pipe
            ' cannot block waiting for a reader.
            Dim output As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output
        End Using
    End Function

    ''' <summary>
    ''' Waits (at most 60 s) for CUPS to finish the jobs and for count new PDF files, and gives their
    ''' text with runs of spaces made one.
    ''' </summary>
    Private Shared Function NewPdfTexts(ByVal before As String(), ByVal count As Integer) As List(Of String)
        ' A deadline rather than a count of passes, since each pass spends at least the 500 ms
        ' given to Pump.
        Dim until As Date = Now.AddSeconds(60)
        Dim found As String() = {}
        Do
            Pump(500)
            found = PdfFiles().Except(before).ToArray()
        Loop Until (found.Length >= count AndAlso Run("lpstat", "-o " & PdfPrinter).Trim = "") OrElse Now > until
        ' Equality, not at least: with 2 expected, a third file fails too.
        Assert.True(found.Length = count, "The PDF printer wrote " & found.Length & " new files, not " & count & ".")
        ' With - as output, pdftotext writes the text to standard output; -layout keeps each row
        ' on one line, and collapsing spaces turns Date    Remarks    Point into Date Remarks
        ' Point.
        Return found.Select(Function(f) Regex.Replace(Run("pdftotext", "-layout """ & f & """ -"), "[ \t]+", " ")).ToList()
    End Function

    ''' <summary>
    ''' Hands a key press to target as Windows Forms hands on a typed key (ProcessKeyMessage, which
    ''' offers it first to the forms above with KeyPreview). SendKeys needs an active window, which
    ''' Xvfb without a window manager never has.
    ''' </summary>
    Private Shared Sub PressKey(ByVal target As Control, ByVal key As Keys)
        Dim args As Object() = {Message.Create(target.Handle, &H100, New IntPtr(key), IntPtr.Zero)}
        ' ProcessKeyMessage is not public on Control, so it is found with the NonPublic and
        ' Instance flags and invoked on target.
        GetType(Control).GetMethod("ProcessKeyMessage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, args)
    End Sub

    <Fact>
    Public Sub UserIsAddedEditedAndLogsInWithoutDelete()
        FreshData()
        Dim main As frmMain = StartProgram()
        Try
            main.btnUser.PerformClick()
            Dim list As frmUserList = Child(Of frmUserList)(main)
            WhenShown(Of frmUser)(Sub(frm)
                                      frm.txtFullName.Text = "Mary Tan"
                                      frm.txtUserName.Text = "mary"
                                      frm.txtPassword.Text = "m1"
                                      frm.btnSave.PerformClick()
                                  End Sub)
            list.btnNew.PerformClick()
            ' admin is there from the start, and mary joins it.
            Assert.Equal({"admin", "mary"}, Column(list.lvwList, 2))
            ' Column 4 reads No, matching the unticked allow-delete box that Edit shows below.
            Assert.Equal({"User", "No"}, {Column(list.lvwList, 3)(1), Column(list.lvwList, 4)(1)})

            ' Edit shows the saved user back and saves the change.
            Dim shown As String() = Nothing
            WhenShown(Of frmUser)(Sub(frm)
                                      ' Captured before the change, which shows that Edit loads
                                      ' the saved row, password included.
                                      shown = {frm.txtFullName.Text, frm.txtUserName.Text, frm.txtPassword.Text, frm.cboUserGroup.Text, frm.chkAllowDelete.Checked.ToString}
                                      frm.txtFullName.Text = "Mary Lim"
                                      frm.btnSave.PerformClick()
                                  End Sub)
            ' Row 1 is mary, selected and focused for Edit.
            list.lvwList.Items(1).Selected = True
            list.lvwList.Items(1).Focused = True
            list.btnEdit.PerformClick()
            Assert.Equal({"Mary Tan", "mary", "m1", "User", "False"}, shown)
            Assert.Equal("Mary Lim", Column(list.lvwList, 1)(1))
            Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM Users WHERE FullName = 'Mary Lim' AND UpdatedOn IS NOT NULL AND CreatedOn IS NOT NULL"))

            ' Logged in as her, Delete is off in the lists.
            WhenShown(Of frmLogin)(Sub(frm)
                                       frm.txtUserName.Text = "mary"
                                       frm.txtPassword.Text = "m1"
                                       frm.btnLogin.PerformClick()
                                   End Sub)
            ' Disconnect brings up the login form, and its handler logs in as mary.
            main.btnDisconnect.PerformClick()
            Assert.Equal("mary", gLoginUser)
            main.btnUser.PerformClick()
            main.btnPointList.PerformClick()
            ' mary was saved without delete rights, so Delete is off in both lists she opens.
            Assert.False(Child(Of frmUserList)(main).btnDelete.Enabled)
            Assert.False(Child(Of frmPointList)(main).btnDelete.Enabled)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub UserNeedsNameAndUserName()
        FreshData()
        Dim main As frmMain = StartProgram()
        Try
            main.btnUser.PerformClick()
            Dim warnings As New List(Of String)
            WhenShown(Of frmUser)(Sub(frm)
                                      frm.txtUserName.Text = "mary"
                                      warnings.AddRange(ExpectWarningNow(AddressOf frm.btnSave.PerformClick))
                                      frm.txtFullName.Text = "Mary Tan"
                                      ' A single space counts as no user name.
                                      frm.txtUserName.Text = " "
                                      warnings.AddRange(ExpectWarningNow(AddressOf frm.btnSave.PerformClick))
                                      frm.btnClose.PerformClick()
                                  End Sub)
            Child(Of frmUserList)(main).btnNew.PerformClick()
            Assert.Equal({"Please Key In Full Name", "Please Key In User Name"}, warnings)
            ' Only the admin row is left, so neither refused save wrote a row.
            Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM Users"))
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheTickedUserButNeverTheLast()
        FreshData()
        ' A second user lets one delete succeed before the last user is tried.
        Scalar("INSERT INTO Users (FullName, UserName, password, UserGroup, AllowDelete, CreatedOn, UpdatedOn) VALUES ('Mary Tan', 'mary', 'm1', 1, 0, datetime('now'), datetime('now'))")
        Dim main As frmMain = StartProgram()
        Try
            main.btnUser.PerformClick()
            Dim list As frmUserList = Child(Of frmUserList)(main)
            For Each name As String In {"mary", "admin"}
                ' Rows are found by the user name in column 2 rather than by position.
                Dim item As ListViewItem = list.lvwList.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(2).Text = name)
                item.Checked = True
                item.Focused = True
                WhenShown(Of frmYesNo)(Sub(frm) frm.btnYes.PerformClick())
                list.btnDelete.PerformClick()
            Next
            ' mary went, but admin, by then the only user, stayed.
            Assert.Equal({"admin"}, Column(list.lvwList, 2))
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub BirthdayListsTheComingOnesAndMarksThemGreeted()
        FreshData()
        ' Five days ahead is listed and forty is not, under the remind setting that FreshData
        ' leaves.
        AddCustomer("Soon", "C5", Today.AddDays(5))
        AddCustomer("Later", "C40", Today.AddDays(40))
        Dim main As frmMain = StartProgram()
        Try
            main.btnBirthday.PerformClick()
            Dim frm As frmBirthday = Child(Of frmBirthday)(main)
            Assert.Equal({"Soon"}, Column(frm.lvwList, 1))
            ' The date shows as dd/MMM, followed by the mobile and the card ID.
            Assert.Equal({Format(Today.AddDays(5), "dd/MMM"), "0123456789", "C5"}, {Column(frm.lvwList, 2)(0), Column(frm.lvwList, 3)(0), Column(frm.lvwList, 4)(0)})
            frm.lvwList.Items(0).Checked = True
            ' Marking as greeted drops the row from the list and sets Greeting to 1 in the table.
            frm.btnGreeting.PerformClick()
            Assert.Empty(frm.lvwList.Items)
            Assert.Equal(1L, Scalar("SELECT Greeting FROM Customer WHERE CustomerName = 'Soon'"))
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub BirthdayTakesTodayToTheRemindDaysNotDeletedNotGreeted()
        FreshData()
        Scalar("UPDATE Setting SET DayRemind = 30")
        ' In December days 17 to 31 ahead fall in the next year.
        For Each n As Integer In {31, 0, 17, 30}
            ' Added as 31, 0, 17 and 30 days ahead but listed as 0, 17, 30: today and day 30
            ' count, day 31 does not, and the rows come in date order.
            AddCustomer("In " & n, "", Today.AddDays(n))
        Next
        ' Yesterday, a deleted customer and an already greeted one are all left out, the last two
        ' despite having today's birthday.
        AddCustomer("Yesterday", "", Today.AddDays(-1))
        AddCustomer("Deleted", "", Today, deleted:=1)
        AddCustomer("Greeted", "", Today, greeting:=1)
        Dim main As frmMain = StartProgram()
        Try
            Dim warning As List(Of String) = Nothing
            main.btnBirthday.PerformClick()
            Dim frm As frmBirthday = Child(Of frmBirthday)(main)
            ' Nothing is ticked, so the greeting only warns.
            warning = ExpectWarningNow(AddressOf frm.btnGreeting.PerformClick)
            Assert.Equal({"In 0", "In 17", "In 30"}, Column(frm.lvwList, 1))
            Assert.Equal({"Please Select Customer"}, warning)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ReceiptPrintsTheSettingsCopiesToThePdfPrinter()
        FreshData()
        AddCustomer("Tan Ah Kow", "M1", Today.AddDays(100))
        ' A collect of 12 points and a redeem of 30; the receipt shows the redeem as -30.
        Scalar("INSERT INTO PointTrans (CustomerID, PointDate, PCollect, ServicesPoint, PointTotal, PointRedeem, Remarks, CreatedOn, UpdatedOn) VALUES " &
               "(1, datetime('now','localtime'), 1, 12, 12, 0, 'Haircut', datetime('now'), datetime('now')), " &
               "(1, datetime('now','localtime'), 0, 0, 30, 30, 'Gift', datetime('now'), datetime('now'))")
        ' Taken before the program starts, so every file printed during the test counts as new.
        Dim before As String() = PdfFiles()
        Dim main As frmMain = StartProgram()
        Try
            Dim printers As New List(Of String)
            WhenShown(Of frmSetting)(Sub(frm)
                                         ' The printer choices are kept so the test can check that
                                         ' the PDF queue is offered.
                                         printers.AddRange(frm.cboPrinter.Items.Cast(Of String)())
                                         frm.cboPrinter.Text = PdfPrinter
                                         frm.cboNoOfCopy.Text = "2"
                                         WhenShown(Of frmMessage)(Sub(msg) msg.btnOK.PerformClick())
                                         frm.btnSave.PerformClick()
                                     End Sub)
            main.btnSetting.PerformClick()
            Assert.Contains(PdfPrinter, printers)
            Assert.Equal(2L, Scalar("SELECT NoOfCopy FROM Setting"))

            main.btnPointList.PerformClick()
            Child(Of frmPointList)(main).btnPrint.PerformClick()
            Dim day As String = DisplayDate(Today)
            ' Two copies saved means two PDF files, each checked the same way.
            For Each text As String In NewPdfTexts(before, 2)
                Assert.Contains("Name : Tan Ah Kow", text)
                Assert.Contains("Mobile Phone : 0123456789", text)
                Assert.Contains("Date Remarks Point", text)
                Assert.Contains(day & "Haircut 12", text)
                Assert.Contains(day & "Gift -30", text)
            Next
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CKeyOpensCardPrintingWhichPrintsTheMemberCard()
        FreshData()
        ' The printer and one copy are set directly in the table, so NewPdfTexts waits for a
        ' single file.
        Scalar("UPDATE Setting SET PrinterName = '" & PdfPrinter & "', NoOfCopy = 1")
        AddCustomer("Lee Mei Ling", "M0001", Today.AddDays(100))
        AddCustomer("No Card", "", Today.AddDays(100))
        ' Of the three customers, only Lee Mei Ling has a card ID and is not deleted, so only she
        ' is listed.
        AddCustomer("Gone", "M0002", Today.AddDays(100), deleted:=1)
        Dim before As String() = PdfFiles()
        Dim main As frmMain = StartProgram()
        Try
            ' The C key pressed on the main form opens card printing.
            PressKey(main, Keys.C)
            Dim frm As frmCardPrint = Child(Of frmCardPrint)(main)
            Assert.Equal({"Lee Mei Ling"}, Column(frm.lvwList, 1))
            Dim warning As List(Of String) = ExpectWarningNow(AddressOf frm.btnPrint.PerformClick)
            Assert.Equal({"Please Select Customer To Print"}, warning)

            ' Print goes by the selected row here, not by a tick.
            frm.lvwList.Items(0).Selected = True
            frm.btnPrint.PerformClick()
            Dim text As String = NewPdfTexts(before, 1)(0)
            Assert.Contains("Lee Mei Ling", text)
            Assert.Contains("Card ID : M0001", text)
        Finally
            main.Close()
        End Try
    End Sub

End Class
