''' <summary>
''' Drives the Services and Product screens as a user would, clicking buttons from code and then
''' checking the list columns and the database. Each test resets the data with FreshData, starts the
''' main form, finds the list as its child and closes the main form in Finally whatever happens.
''' Open registers the editor's handler before clicking New or Edit. Pick marks the row Edit uses.
''' DeleteTicked answers Yes to the confirmation before Delete is clicked. Several asserts rely on
''' the list order, which they show to be sorted rather than the order of entry.
''' </summary>
Public Class ServicesProductTests

    ''' <summary>Clicks a list's button (New or Edit) and runs fill on the editor it opens.</summary>
    Private Sub Open(Of T As Form)(ByVal button As Button, ByVal fill As Action(Of T))
        ' The handler is registered before the click, since the editor only appears as a result of
        ' it; registering afterwards would leave fill unrun.
        WhenShown(Of T)(fill)
        button.PerformClick()
        Pump()
    End Sub

    ''' <summary>Selects row i of a list (the row Edit and Delete go by), ticked or not.</summary>
    Private Sub Pick(ByVal lvw As ListView, ByVal i As Integer, Optional ByVal tick As Boolean = False)
        lvw.Items(i).Selected = True
        ' Both Selected and FocusedItem are set, so the row counts whichever of the two the list
        ' reads.
        lvw.FocusedItem = lvw.Items(i)
        ' tick is always assigned, so a call without tick:=True also clears a tick the row already
        ' had.
        lvw.Items(i).Checked = tick
    End Sub

    Private Sub DeleteTicked(ByVal button As Button)
        ' Yes is answered on the confirmation, registered before the click that brings it up.
        WhenShown(Of frmYesNo)(Sub(f) f.btnYes.PerformClick())
        button.PerformClick()
        Pump()
    End Sub

    <Fact>
    Public Sub ServicesAreAddedEditedSearchedAndDeleted()
        FreshData()
        Dim main As frmMain = StartProgram()
        Try
            main.btnServices.PerformClick()
            Pump()
            Dim list As frmServicesList = Child(Of frmServicesList)(main)
            ' Manicure is added before Hair Cut, yet the assert below reads Hair Cut, Manicure, so
            ' the list sorts by name.
            For Each s In {({"Manicure", "5"}), ({"Hair Cut", "10"})}
                Open(Of frmServices_New)(list.btnNew, Sub(f)
                                                          f.txtServicesName.Text = s(0)
                                                          f.txtPoint.Text = s(1)
                                                          f.btnSave.PerformClick()
                                                      End Sub)
            Next
            Assert.Equal({"Hair Cut", "Manicure"}, Column(list.lvwList, 1))

            Dim shown As String = ""
            ' Because of that sort, row 0 is Hair Cut, with its 10 points.
            Pick(list.lvwList, 0)
            Open(Of frmServices_New)(list.btnEdit, Sub(f)
                                                       ' Read before any change, which shows that Edit
                                                       ' loads the picked row's values into the editor.
                                                       shown = f.txtServicesName.Text & "/" & f.txtPoint.Text
                                                       f.txtPoint.Text = "12"
                                                       f.btnSave.PerformClick()
                                                   End Sub)
            Assert.Equal("Hair Cut/10", shown)
            Assert.Equal({"12", "5"}, Column(list.lvwList, 2))

            ' cure sits inside Manicure, not at its start, so the search matches any part of the
            ' name.
            list.txtServicesName.Text = "cure"
            list.btnSearch.PerformClick()
            Assert.Equal({"Manicure"}, Column(list.lvwList, 1))

            ' An empty search lists both rows again, so row 0 is Hair Cut once more and is the one
            ' deleted.
            list.txtServicesName.Text = ""
            list.btnSearch.PerformClick()
            Pick(list.lvwList, 0, tick:=True)
            DeleteTicked(list.btnDelete)
            Assert.Equal({"Manicure"}, Column(list.lvwList, 1))
            ' COUNT(*) comes back as a Long, hence 1L.
            Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM Services"))
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ProductsAreAddedUnderBrandsEditedSearchedAndDeleted()
        FreshData()
        Dim main As frmMain = StartProgram()
        Try
            main.btnProduct.PerformClick()
            Pump()
            Dim list As frmProductList = Child(Of frmProductList)(main)
            Dim brands As New List(Of String)
            ' The third product's brand is picked from the brands the first two brought.
            For Each p In {({"Zeta", "Shampoo", "3"}), ({"Acme", "Conditioner", "4"}), ({"", "Bath Soap", "2"})}
                Open(Of frmProduct_New)(list.btnNew, Sub(f)
                                                         ' An empty brand means picking from the combo; its
                                                         ' items are the brands the first two products saved,
                                                         ' kept for the assert below.
                                                         If p(0) = "" Then
                                                             brands.AddRange(f.cboBrand.Items.Cast(Of String)())
                                                             ' The items come as Acme, Zeta, so index 1 picks
                                                             ' Zeta.
                                                             f.cboBrand.SelectedIndex = 1
                                                         Else
                                                             f.cboBrand.Text = p(0)
                                                         End If
                                                         f.txtProductName.Text = p(1)
                                                         f.txtPoint.Text = p(2)
                                                         f.btnSave.PerformClick()
                                                     End Sub)
            Next
            Assert.Equal({"Acme", "Zeta"}, brands)
            ' Rows sort by brand, then by product: Acme's Conditioner, then Zeta's Bath Soap
            ' before Zeta's Shampoo.
            Assert.Equal({"Acme", "Zeta", "Zeta"}, Column(list.lvwList, 1))
            Assert.Equal({"Conditioner", "Bath Soap", "Shampoo"}, Column(list.lvwList, 2))

            Dim shown As String = ""
            Pick(list.lvwList, 2)
            Open(Of frmProduct_New)(list.btnEdit, Sub(f)
                                                      shown = f.cboBrand.Text & "/" & f.txtProductName.Text & "/" & f.txtPoint.Text
                                                      f.txtProductName.Text = "Anti-Dandruff Shampoo"
                                                      f.txtPoint.Text = "6"
                                                      f.btnSave.PerformClick()
                                                  End Sub)
            Assert.Equal("Zeta/Shampoo/3", shown)
            ' Renamed, it sorts ahead of Bath Soap within Zeta, and its 6 points move with it to
            ' the middle row.
            Assert.Equal({"Conditioner", "Anti-Dandruff Shampoo", "Bath Soap"}, Column(list.lvwList, 2))
            Assert.Equal({"4", "6", "2"}, Column(list.lvwList, 3))

            ' Lower-case soap finds Bath Soap, so the product search ignores case.
            list.txtProductName.Text = "soap"
            list.btnSearch.PerformClick()
            Assert.Equal({"Bath Soap"}, Column(list.lvwList, 2))

            list.txtProductName.Text = ""
            list.btnSearch.PerformClick()
            ' Row 0 is Acme's Conditioner; deleting it leaves the two Zeta products.
            Pick(list.lvwList, 0, tick:=True)
            DeleteTicked(list.btnDelete)
            Assert.Equal({"Anti-Dandruff Shampoo", "Bath Soap"}, Column(list.lvwList, 2))
        Finally
            main.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Ticks the first two rows, with no row in focus, and deletes them; the second cannot go
    ''' (a trigger refuses it). Gives back the procedure of the error shown.
    ''' </summary>
    Private Function DeleteTickedWithOneRefused(ByVal lvw As ListView, ByVal button As Button) As String
        ' Only ticks are set, with no row selected or focused, so the delete can only be going by
        ' the ticks.
        lvw.Items(0).Checked = True
        lvw.Items(1).Checked = True
        WhenShown(Of frmYesNo)(Sub(f) f.btnYes.PerformClick())
        ' ExpectErrorNow runs the click and gives back the procedure named in the error shown.
        Return ExpectErrorNow(AddressOf button.PerformClick)
    End Function

    <Fact>
    Public Sub DeleteGoesByTheTicksAndShowsARefusedRow()
        FreshData()
        ' Each entry holds the table and its first column with the opening bracket, so the text
        ' built is, for example, INSERT INTO Services (ServicesName, Point, CreatedOn, UpdatedOn)
        ' VALUES with three rows.
        For Each table In {"Services (ServicesName", "Product (ProductName"}
            Scalar("INSERT INTO " & table & ", Point, CreatedOn, UpdatedOn) VALUES ('A Gone', 1, '2026-01-01', '2026-01-01'), ('B Kept', 1, '2026-01-01', '2026-01-01'), ('C Other', 1, '2026-01-01', '2026-01-01')")
        Next
        ' Only deleting B Kept is aborted; A Gone and C Other can still go.
        Scalar("CREATE TRIGGER KeepServices BEFORE DELETE ON Services WHEN old.ServicesName = 'B Kept' BEGIN SELECT RAISE(ABORT, 'in use'); END")
        Scalar("CREATE TRIGGER KeepProduct BEFORE DELETE ON Product WHEN old.ProductName = 'B Kept' BEGIN SELECT RAISE(ABORT, 'in use'); END")
        Dim main As frmMain = StartProgram()
        Try
            main.btnServices.PerformClick()
            main.btnProduct.PerformClick()
            Pump()
            Dim services As frmServicesList = Child(Of frmServicesList)(main)
            Dim products As frmProductList = Child(Of frmProductList)(main)
            Assert.Equal("DeleteRecord", DeleteTickedWithOneRefused(services.lvwList, services.btnDelete))
            ' A Gone stays deleted although B Kept failed after it, and the unticked C Other is
            ' untouched.
            Assert.Equal({"B Kept", "C Other"}, Column(services.lvwList, 1))
            Assert.Equal("DeleteRecord", DeleteTickedWithOneRefused(products.lvwList, products.btnDelete))
            ' Product names are in column 2, because column 1 holds the brand.
            Assert.Equal({"B Kept", "C Other"}, Column(products.lvwList, 2))
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EditorsRefuseAnEmptyNameAndNonNumericPoints()
        FreshData()
        Dim main As frmMain = StartProgram()
        Dim warnings As New List(Of String)
        Dim stayed As New List(Of Boolean)
        Try
            main.btnServices.PerformClick()
            main.btnProduct.PerformClick()
            Pump()
            Open(Of frmServices_New)(Child(Of frmServicesList)(main).btnNew,
                                     Sub(f)
                                         ' Only the name is missing here, so the warning can only
                                         ' be about the name.
                                         f.txtPoint.Text = "5"
                                         warnings.AddRange(ExpectWarningNow(AddressOf f.btnSave.PerformClick))
                                         f.txtServicesName.Text = "Facial"
                                         f.txtPoint.Text = "five"
                                         warnings.AddRange(ExpectWarningNow(AddressOf f.btnSave.PerformClick))
                                         ' Read after two refused saves: the editor is still open.
                                         stayed.Add(f.Visible)
                                         f.btnClose.PerformClick()
                                     End Sub)
            Open(Of frmProduct_New)(Child(Of frmProductList)(main).btnNew,
                                    Sub(f)
                                        f.cboBrand.Text = "Acme"
                                        f.txtPoint.Text = "5"
                                        warnings.AddRange(ExpectWarningNow(AddressOf f.btnSave.PerformClick))
                                        f.txtProductName.Text = "Lotion"
                                        ' An empty points box gets the same warning as text that
                                        ' is not a number.
                                        f.txtPoint.Text = ""
                                        warnings.AddRange(ExpectWarningNow(AddressOf f.btnSave.PerformClick))
                                        stayed.Add(f.Visible)
                                        f.btnClose.PerformClick()
                                    End Sub)
            Assert.Equal({"Please Key In Services Name", "Please Key In Point As A Number",
                          "Please Key In Product Name", "Please Key In Point As A Number"}, warnings)
            Assert.Equal({True, True}, stayed)
            ' Both tables are counted in one query; 0 means none of the refused saves wrote a row.
            Assert.Equal(0L, Scalar("SELECT (SELECT COUNT(*) FROM Services) + (SELECT COUNT(*) FROM Product)"))
        Finally
            main.Close()
        End Try
    End Sub

End Class
