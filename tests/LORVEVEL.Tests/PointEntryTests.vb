''' <summary>
''' Seeds a customer with card C1001 and a few services and a product straight into the data file.
''' It then drives Point Entry through the main window and checks the result three ways: the point
''' list columns, the customer points window and the PointTrans and PointTransDetails rows. The
''' entry form opens modally once the card is accepted. Each test therefore queues its frmPointEntry
''' steps with WhenShown before ScanCard presses OK, and those steps run while ScanCard's click is
''' still waiting. Totals trace from the seeded points: Facial 20 plus Haircut 10 gives
''' ServicesPoint 30, and the product's 5 brings PointTotal to 35.
''' </summary>
Public Class PointEntryTests

    ''' <summary>
    ''' SQL text rather than a value: it is spliced into each insert, so SQLite stamps the rows with
    ''' its own local current time.
    ''' </summary>
    Private Const Stamp As String = "datetime('now','localtime')"

    ''' <summary>
    ''' A customer with card C1001, the services Facial (20) and Haircut (10) and the product
    ''' Loreal Shampoo (5); in the boxes they list as Facial, Haircut and Loreal Shampoo.
    ''' </summary>
    Private Sub SeedCustomerAndItems()
        ' An empty data file makes the autoincrement IDs predictable: customer 1, Haircut 1,
        ' Facial 2 and product 1, which SeedCollect and the assertions rely on.
        FreshData()
        Scalar("INSERT INTO Customer (CustomerName, CardID, DateReg, IsDeleted, CreatedOn, UpdatedOn) VALUES ('Tan Mei Ling', 'C1001', " & Stamp & ", 0, " & Stamp & ", " & Stamp & ")")
        ' Haircut is inserted before Facial, so it gets ID 1 even though the combo lists Facial
        ' first; the tests pick index 0 for Facial and index 1 for Haircut.
        Scalar("INSERT INTO Services (ServicesName, Point, CreatedOn, UpdatedOn) VALUES ('Haircut', 10, " & Stamp & ", " & Stamp & "), ('Facial', 20, " & Stamp & ", " & Stamp & ")")
        Scalar("INSERT INTO Product (BrandName, ProductName, Point, CreatedOn, UpdatedOn) VALUES ('Loreal', 'Shampoo', 5, " & Stamp & ", " & Stamp & ")")
    End Sub

    ''' <summary>Today's collect of Facial 20, Haircut 10 and Loreal Shampoo 5 (35 points).</summary>
    Private Sub SeedCollect()
        ' Transaction 1 for customer 1: PCollect 1 marks a collect, ServicesPoint 30 is Facial 20
        ' plus Haircut 10, ProductPoint is 5, PointTotal is their sum 35, and blnVoid 0 keeps it
        ' live.
        Scalar("INSERT INTO PointTrans (CustomerID, PointDate, PCollect, ServicesPoint, ProductPoint, PointTotal, PointRedeem, Remarks, blnVoid, CreatedOn, UpdatedOn) VALUES (1, " & Stamp & ", 1, 30, 5, 35, 0, 'Visit', 0, " & Stamp & ", " & Stamp & ")")
        ' The lines belong to transaction 1; Type 0 rows are services carrying the IDs from
        ' SeedCustomerAndItems, and the Type 1 row is the product.
        Scalar("INSERT INTO PointTransDetails (PointTransID, Type, ItemID, ItemName, Point) VALUES (1, 0, 2, 'Facial', 20), (1, 0, 1, 'Haircut', 10), (1, 1, 1, 'Loreal Shampoo', 5)")
    End Sub

    ''' <summary>Point Entry, the card typed in and OK: the entry opens as a dialog.</summary>
    Private Sub ScanCard(ByVal main As frmMain, ByVal cardID As String)
        ' The card prompt returns from this click, so the next line can find it among the open
        ' forms.
        main.btnPoint.PerformClick()
        Dim frm As frmPointMain = Application.OpenForms.OfType(Of frmPointMain)().First()
        frm.txtCardID.Text = cardID
        ' OK opens the entry as a dialog, so this call returns only after the queued WhenShown
        ' steps have saved or closed it.
        frm.btnOK.PerformClick()
    End Sub

    Private Sub AddServices(ByVal frm As frmPointEntry, ByVal index As Integer)
        ' Choosing the item is expected to fill in its default point, so adding it needs no typed
        ' value unless a test overrides it.
        frm.cboServices.SelectedIndex = index
        frm.btnAddServices.PerformClick()
    End Sub

    ''' <summary>The customer's points window from the customer list: balance, service, product, rows.</summary>
    Private Function CustomerPoints(ByVal main As frmMain) As String()
        ' With a single seeded customer, row 0 of the customer list is always that customer.
        main.btnCustomer.PerformClick()
        Dim lst As frmCustomerList = Child(Of frmCustomerList)(main)
        ' Selected and focused, as a click would leave it, before asking for its points.
        lst.lvwList.Items(0).Selected = True
        lst.lvwList.Items(0).Focused = True
        lst.btnPoint.PerformClick()
        Dim frm As frmCustomerPoint = Child(Of frmCustomerPoint)(main)
        ' Balance, service points, product points, and counts of collect and redeem rows, read
        ' before the window is closed.
        Dim result() As String = {frm.txtCurPoint.Text, frm.lblServicesPoint.Text, frm.lblProductPoint.Text,
                                  frm.lvwList.Items.Count & " collect, " & frm.lvwList1.Items.Count & " redeem"}
        ' Closed so that a later call's Child, which takes the first match, finds a fresh window.
        frm.Close()
        Return result
    End Function

    Private Function PointList(ByVal main As frmMain) As frmPointList
        main.btnPointList.PerformClick()
        Return Child(Of frmPointList)(main)
    End Function

    Private Sub CloseAll(ByVal main As frmMain)
        ' ToList copies the matches first, because closing a form changes Application.OpenForms
        ' during the loop; this closes any card prompt ScanCard left open.
        For Each frm As frmPointMain In Application.OpenForms.OfType(Of frmPointMain)().ToList()
            frm.Close()
        Next
        main.Close()
    End Sub

    <Fact>
    Public Sub CollectForTwoServicesAndAProductShowsInPointListAndCustomerPoints()
        SeedCustomerAndItems()
        Dim main As frmMain = StartProgram()
        Try
            Dim customer As String = ""
            WhenShown(Of frmPointEntry)(Sub(frm)
                                            ' Read before any change: a customer with no
                                            ' transactions shows balance 0.
                                            customer = frm.txtCustomerName.Text & "/" & frm.txtCardID.Text & "/" & frm.txtCurPoint.Text
                                            ' Index 0 is Facial (20) and index 1 is Haircut (10),
                                            ' which makes 30 service points.
                                            AddServices(frm, 0)
                                            AddServices(frm, 1)
                                            frm.cboProduct.SelectedIndex = 0
                                            frm.btnAddProduct.PerformClick()
                                            frm.txtRemarks.Text = "Visit"
                                            ' Save is expected to store the transaction and end
                                            ' the dialog, which lets ScanCard return.
                                            frm.btnSave.PerformClick()
                                        End Sub)
            ScanCard(main, "C1001")

            Assert.Equal("Tan Mei Ling/C1001/0", customer)
            Dim lst As frmPointList = PointList(main)
            ' Columns 5 to 9 of the point list hold the type, service points, product points,
            ' total and remarks: 30 + 5 = 35.
            Assert.Equal({"Collect Point"}, Column(lst.lvwList, 5))
            Assert.Equal({"30"}, Column(lst.lvwList, 6))
            Assert.Equal({"5"}, Column(lst.lvwList, 7))
            Assert.Equal({"35"}, Column(lst.lvwList, 8))
            Assert.Equal({"Visit"}, Column(lst.lvwList, 9))
            ' The balance of 35 is the one collect; there are no redeem rows.
            Assert.Equal({"35", "30", "5", "1 collect, 0 redeem"}, CustomerPoints(main))
            Assert.Equal("1/35/0/0", Scalar("SELECT PCollect || '/' || PointTotal || '/' || PointRedeem || '/' || blnVoid FROM PointTrans"))
            ' Lines come back in insert order: the two services as Type 0 with IDs 2 and 1, then
            ' the product as Type 1.
            Assert.Equal("0:2:Facial:20,0:1:Haircut:10,1:1:Loreal Shampoo:5",
                         Scalar("SELECT group_concat(Type || ':' || ItemID || ':' || ItemName || ':' || Point) FROM (SELECT * FROM PointTransDetails ORDER BY PointTransDetailsID)"))
        Finally
            CloseAll(main)
        End Try
    End Sub

    <Fact>
    Public Sub RedeemLowersTheBalanceAndListsAsRedeemPoint()
        SeedCustomerAndItems()
        ' Gives the customer a 35-point collect, so the redeem has a balance to draw from.
        SeedCollect()
        Dim main As frmMain = StartProgram()
        Try
            Dim before As String = ""
            WhenShown(Of frmPointEntry)(Sub(frm)
                                            before = frm.txtCurPoint.Text
                                            ' Redeem mode: Haircut at index 1 costs its 10 points.
                                            frm.rbRedeem.Checked = True
                                            AddServices(frm, 1)
                                            frm.btnSave.PerformClick()
                                        End Sub)
            ScanCard(main, "C1001")

            ' The entry shows the balance as it stood before the redeem.
            Assert.Equal("35", before)
            Dim lst As frmPointList = PointList(main)
            Assert.Equal({"Collect Point", "Redeem Point"}, Column(lst.lvwList, 5))
            Assert.Equal({"35", "10"}, Column(lst.lvwList, 8))
            ' The balance is 35 - 10 = 25, and service points drop from 30 to 20 while product
            ' points stay 5, so the redeemed service comes off the service figure.
            Assert.Equal({"25", "20", "5", "1 collect, 1 redeem"}, CustomerPoints(main))
            ' The redeem is row 2, with PCollect 0 and its 10 points in both PointTotal and
            ' PointRedeem.
            Assert.Equal("0/10/10", Scalar("SELECT PCollect || '/' || PointTotal || '/' || PointRedeem FROM PointTrans WHERE PointTransID = 2"))
        Finally
            CloseAll(main)
        End Try
    End Sub

    <Fact>
    Public Sub EditFromThePointListRewritesTheLinesAndDeleteRemovesThem()
        SeedCustomerAndItems()
        SeedCollect()
        Dim main As frmMain = StartProgram()
        Try
            ' Opened before the edit and read again after the save, so the list must show the
            ' rewritten row without being reopened.
            Dim lst As frmPointList = PointList(main)
            Dim loaded As String = ""
            WhenShown(Of frmPointEntry)(Sub(frm)
                                            ' Loaded from the seeded collect: 3 lines, total 35,
                                            ' remarks Visit.
                                            loaded = frm.lvwList.Items.Count & "/" & frm.lblPointTotal.Text & "/" & frm.txtRemarks.Text
                                            frm.lvwList.Items(1).Selected = True
                                            frm.btnRemove.PerformClick()
                                            ' Facial again, with its point typed over as 25, so
                                            ' services become 20 + 25 = 45 and the total becomes
                                            ' 45 + 5 = 50.
                                            frm.cboServices.SelectedIndex = 0
                                            frm.txtServicesPoint.Text = "25"
                                            frm.btnAddServices.PerformClick()
                                            frm.btnSave.PerformClick()
                                        End Sub)
            ' Edit acts on the selected, focused row and opens the entry as a dialog, which the
            ' queued steps complete.
            lst.lvwList.Items(0).Selected = True
            lst.lvwList.Items(0).Focused = True
            lst.btnEdit.PerformClick()

            Assert.Equal("3/35/Visit", loaded)
            Assert.Equal({"45"}, Column(lst.lvwList, 6))
            Assert.Equal({"50"}, Column(lst.lvwList, 8))
            Assert.Equal({"50", "45", "5", "1 collect, 0 redeem"}, CustomerPoints(main))
            ' The save rewrites the lines: Haircut is gone, and the added Facial 25 comes last.
            Assert.Equal("Facial:20,Loreal Shampoo:5,Facial:25",
                         Scalar("SELECT group_concat(ItemName || ':' || Point) FROM (SELECT * FROM PointTransDetails WHERE PointTransID = 1 ORDER BY PointTransDetailsID)"))

            ' The delete asks for confirmation, so Yes is queued before the click.
            WhenShown(Of frmYesNo)(Sub(frm) frm.btnYes.PerformClick())
            ' Delete is driven by the row's checkbox, whereas Edit uses the selection.
            lst.lvwList.Items(0).Checked = True
            lst.lvwList.Items(0).Focused = True
            lst.btnDelete.PerformClick()
            Assert.Empty(lst.lvwList.Items)
            ' Both the transaction and its lines are removed; SQLite's COUNT comes back as a
            ' 64-bit integer, hence 0L.
            Assert.Equal(0L, Scalar("SELECT (SELECT COUNT(*) FROM PointTrans) + (SELECT COUNT(*) FROM PointTransDetails)"))
        Finally
            CloseAll(main)
        End Try
    End Sub

    <Fact>
    Public Sub EntryRefusesASaveWithNoLinesAndALineWithoutItemOrPoint()
        SeedCustomerAndItems()
        Dim main As frmMain = StartProgram()
        Try
            Dim warnings As New List(Of String)
            Dim lines As Integer = -1
            Dim stayed As Boolean
            ' Each refusal is captured from inside the entry's own callback, so the entry stays
            ' open between them.
            WhenShown(Of frmPointEntry)(Sub(frm)
                                            ' Save with no lines is refused, and so is Add
                                            ' Services with nothing selected.
                                            warnings.AddRange(ExpectWarningNow(AddressOf frm.btnSave.PerformClick))
                                            warnings.AddRange(ExpectWarningNow(AddressOf frm.btnAddServices.PerformClick))
                                            frm.cboProduct.SelectedIndex = 0
                                            ' A non-numeric point is refused even though a product
                                            ' is chosen.
                                            frm.txtProductPoint.Text = "five"
                                            warnings.AddRange(ExpectWarningNow(AddressOf frm.btnAddProduct.PerformClick))
                                            ' No line was added and the form stayed open; Close
                                            ' then ends the dialog without saving.
                                            lines = frm.lvwList.Items.Count
                                            stayed = frm.Visible
                                            frm.btnClose.PerformClick()
                                        End Sub)
            ScanCard(main, "C1001")

            Assert.Equal({"Please Add Services Or Product", "Please Select Services", "Please Key In Point"}, warnings)
            Assert.Equal(0, lines)
            Assert.True(stayed)
            ' Nothing reached the data file.
            Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM PointTrans"))
        Finally
            CloseAll(main)
        End Try
    End Sub

End Class
