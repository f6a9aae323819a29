Imports System.Data.OleDb

''' <summary>
''' Adds a customer (modeAdd) or edits customer CustomerID. The caller sets the members, calls
''' NewLoading (and DisplayDetails for an edit) and then ShowDialog.
''' </summary>
Public Class frmCustomer_New

    ' The customer list that opened the form; it is refreshed after a save.
    Public m_frmCaller As frmCustomerList
    ' The point entry window that opened the form (pageFrm = 2); it has no list to refresh.
    Public m_frmCallerPoint As frmPointMain
    ''' <summary>
    ''' Set by the caller; 2 means the point entry window opened the form, and any other value needs
    ''' m_frmCaller set, since a save then calls its DisplayRecord.
    ''' </summary>
    Public pageFrm As Integer
    ''' <summary>
    ''' Chooses INSERT or UPDATE in SaveRecord and the window title in LoadLanguage; it must be set
    ''' before ShowDialog, as Load reads it.
    ''' </summary>
    Public modeAdd As Boolean = True
    ''' <summary>
    ''' Read only for an edit: it picks the row in DisplayDetails and is the last parameter of the
    ''' UPDATE.
    ''' </summary>
    Public CustomerID As Integer

    ' The CustomerID of each cboReferBy item, by index. Item 0 is the empty choice, no referrer.
    Private ReferIDs As New List(Of Integer)

    ''' <summary>
    ''' KeyPreview is on, so Escape closes the form even while a box has focus.
    ''' </summary>
    Private Sub frmCustomer_New_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape goes through the same close path as the button, so nothing is saved.
        Select Case e.KeyCode
            Case Keys.Escape
                btnClose_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Runs at ShowDialog, after the caller's NewLoading and DisplayDetails, so the fields are
    ''' already filled.
    ''' </summary>
    Private Sub frmCustomer_New_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()
        LoadImageButton()
        ' Set directly because CheckedChanged fires only when Checked changes; if DisplayDetails
        ' left it False, no event would have matched the picker to it.
        dtpExpiredDate.Enabled = chkExpired.Checked
    End Sub

    ''' <summary>
    ''' The English titles are set in code because they depend on modeAdd; no other English text is
    ''' set here.
    ''' </summary>
    Private Sub LoadLanguage()
        If LC = Language.Chinese Then
            If modeAdd Then
                Me.Text = "添新顾客"
            Else
                Me.Text = "更新顾客"
            End If
            GroupBox1.Text = "顾客详细"
            Label1.Text = "顾客名字"
            Label2.Text = "注册日期"
            Label3.Text = "卡ID"
            Label4.Text = "会员卡期限"
            chkExpired.Text = "到期日"
            Label5.Text = "生日 (日/月/年)"
            Label6.Text = "性别"
            Label7.Text = "身份证号码"
            Label8.Text = "手提电话"
            Label9.Text = "家里电话"
            Label10.Text = "办公室电话"
            Label11.Text = "介绍人"
            Label12.Text = "电邮"
            Label13.Text = "种族"
            Label14.Text = "语言"
            Label15.Text = "宗教"
            Label16.Text = "地址"
            Label17.Text = "邮政号码"
            Label18.Text = "城市"
            Label19.Text = "州属"
            Label20.Text = "国家"
            btnSave.Text = "储存"
            btnClose.Text = "关闭"
        Else
            If modeAdd Then
                Me.Text = "New Customer"
            Else
                Me.Text = "Edit Customer"
            End If
        End If
    End Sub

    Private Sub LoadImageButton()
        btnSave.Image = My.Resources.resImage.Save
        btnClose.Image = My.Resources.resImage.Close
    End Sub

    ''' <summary>
    ''' Fills the pickers: gender, day/month/year of birth, referrer, and the races, languages,
    ''' religions, cities, states and countries already in use. New dates default to today.
    ''' </summary>
    Public Sub NewLoading()
        ' Items are added without clearing the boxes, so a second call would list every choice
        ' twice.
        Try
            ' Gender is stored as Male or Female whatever the language; the items keep that order.
            If LC = Language.Chinese Then
                ' Index 0 is male and 1 female in both languages; SaveRecord and DisplayDetails
                ' map by index, not by the shown text.
                cboGender.Items.Add("男生")
                cboGender.Items.Add("女生")
            Else
                cboGender.Items.Add("Male")
                cboGender.Items.Add("Female")
            End If

            Dim i As Integer
            ' Day and month are chosen apart, so any day 1 to 31 can be paired with any month.
            For i = 1 To 31
                ' Items are Integers, which lets DisplayDetails find a stored number with IndexOf.
                cboDay.Items.Add(i)
            Next
            For i = 1 To 12
                cboMonth.Items.Add(i)
            Next
            ' Newest year first: the current year at index 0, down to 1900 at the end.
            For i = Today.Year To 1900 Step -1
                cboYear.Items.Add(i)
            Next

            ' These are the defaults for a new customer; DisplayDetails overwrites them only where
            ' the stored date is not NULL.
            dtpDateReg.Value = Today
            dtpExpiredDate.Value = Today

            LoadReferBy()
            LoadList(cboRaces, "Races")
            LoadList(cboPreferLanguage, "PreferLanguage")
            LoadList(cboReligion, "Religion")
            LoadList(cboCity, "City")
            LoadList(cboState, "State")
            LoadList(cboCountry, "Country")
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "NewLoading", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs a reader, so the connection from GetConnection must already be open.
    ''' </summary>
    Private Sub LoadReferBy()
        Dim cn As OleDbConnection = GetConnection()
        strSQL = "SELECT CustomerID,CustomerName FROM Customer WHERE IsDeleted = 0 ORDER BY CustomerName"
        Dim cmd As New OleDbCommand(strSQL, cn)
        Dim dr As OleDbDataReader = cmd.ExecuteReader
        ReferIDs.Clear()
        cboReferBy.Items.Clear()
        ' Item 0 holds ID 0, so a stored RefererID of 0 selects the empty choice and saving the
        ' empty choice writes 0. The two lists grow in step, so cboReferBy index i names
        ' ReferIDs(i): the first customer by name is index 1.
        ReferIDs.Add(0)
        cboReferBy.Items.Add("")
        While dr.Read
            ReferIDs.Add(ProcessNull.GetInt32(dr("CustomerID")))
            cboReferBy.Items.Add(ProcessNull.GetString(dr("CustomerName")))
        End While
        dr.Close()
        cmd.Dispose()
        cn.Close()
    End Sub

    ''' <summary>
    ''' The values of a Customer column already in use, as choices; the box still takes new text.
    ''' </summary>
    Private Sub LoadList(ByVal cbo As ComboBox, ByVal strColumn As String)
        Dim cn As OleDbConnection = GetConnection()
        ' The column name goes into the SQL text, so only the fixed names in NewLoading are
        ' passed. <> '' drops empty values and NULLs; DISTINCT lists each value once, sorted.
        strSQL = "SELECT DISTINCT " & strColumn & " FROM Customer WHERE " & strColumn & " <> '' ORDER BY " & strColumn
        Dim cmd As New OleDbCommand(strSQL, cn)
        Dim dr As OleDbDataReader = cmd.ExecuteReader
        While dr.Read
            cbo.Items.Add(dr(strColumn))
        End While
        dr.Close()
        cmd.Dispose()
        cn.Close()
    End Sub

    ''' <summary>
    ''' Loads customer CustomerID into the fields for an edit; NewLoading must have run first.
    ''' </summary>
    Public Sub DisplayDetails()
        Try
            Dim cn As OleDbConnection = GetConnection()
            strSQL = "SELECT * FROM Customer WHERE CustomerID = ?"
            Dim cmd As New OleDbCommand(strSQL, cn)
            cmd.Parameters.AddWithValue("@CustomerID", CustomerID)
            ' The ? takes CustomerID; if no row matches, the loop never runs and every field keeps
            ' what NewLoading set.
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            While dr.Read
                txtCustomerName.Text = ProcessNull.GetString(dr("CustomerName"))
                ' A NULL DateReg leaves the picker on today from NewLoading, and a save then
                ' writes today.
                If Not IsDBNull(dr("DateReg")) Then dtpDateReg.Value = CDate(dr("DateReg"))
                txtCardID.Text = ProcessNull.GetString(dr("CardID"))
                ' Setting Checked raises CheckedChanged when the value changes, which enables or
                ' disables the expiry picker to match.
                chkExpired.Checked = ProcessNull.GetBoolean(dr("blnExpired"))
                If Not IsDBNull(dr("ExpiredDate")) Then dtpExpiredDate.Value = CDate(dr("ExpiredDate"))

                ' IndexOf gives -1 for a value not among the items, and index -1 leaves the box
                ' with nothing selected, so an unknown day, month or year shows blank.
                cboDay.SelectedIndex = cboDay.Items.IndexOf(ProcessNull.GetInt32(dr("BDay")))
                cboMonth.SelectedIndex = cboMonth.Items.IndexOf(ProcessNull.GetInt32(dr("BMonth")))
                cboYear.SelectedIndex = cboYear.Items.IndexOf(ProcessNull.GetInt32(dr("BYear")))

                ' Any stored text other than Male or Female, including empty, shows no choice.
                Select Case ProcessNull.GetString(dr("Gender"))
                    Case "Male"
                        cboGender.SelectedIndex = 0
                    Case "Female"
                        cboGender.SelectedIndex = 1
                    Case Else
                        cboGender.SelectedIndex = -1
                End Select

                txtICNo.Text = ProcessNull.GetString(dr("ICNo"))
                txtMobilePhone.Text = ProcessNull.GetString(dr("MobilePhone"))
                txtHomePhone.Text = ProcessNull.GetString(dr("HomePhone"))
                txtOfficePhone.Text = ProcessNull.GetString(dr("OfficePhone"))
                ' A referrer no longer in the list shows as none.
                cboReferBy.SelectedIndex = Math.Max(0, ReferIDs.IndexOf(ProcessNull.GetInt32(dr("RefererID"))))
                txtEmail.Text = ProcessNull.GetString(dr("Email"))
                cboRaces.Text = ProcessNull.GetString(dr("Races"))
                cboPreferLanguage.Text = ProcessNull.GetString(dr("PreferLanguage"))
                cboReligion.Text = ProcessNull.GetString(dr("Religion"))
                txtAddress.Text = ProcessNull.GetString(dr("Address"))
                txtPostCode.Text = ProcessNull.GetString(dr("PostCode"))
                cboCity.Text = ProcessNull.GetString(dr("City"))
                cboState.Text = ProcessNull.GetString(dr("State"))
                cboCountry.Text = ProcessNull.GetString(dr("Country"))
                ' Only the first matching row is used.
                Exit While
            End While
            dr.Close()
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "DisplayDetails", ex.Source, ex.Message)
        End Try
    End Sub

    Private Sub chkExpired_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExpired.CheckedChanged
        dtpExpiredDate.Enabled = chkExpired.Checked
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Validation runs before SaveRecord, and on a failed save the form stays open with the
        ' entries kept.
        If Validation() Then
            If SaveRecord() Then
                ' From point entry (pageFrm = 2) there is no customer list to refresh.
                If pageFrm <> 2 Then m_frmCaller.DisplayRecord()
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the name is required; every other field may be left empty.
    ''' </summary>
    Private Function Validation()
        Try
            If txtCustomerName.Text.Trim = String.Empty Then
                If LC = Language.English Then
                    ShowWarning("Please Key In Customer Name", "Warning")
                Else
                    ShowWarning("请输入顾客名字", "警告")
                End If
                txtCustomerName.Focus()
                Return False
            End If

            Return True
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "Validation", ex.Source, ex.Message)
            ' An error here counts as a failed check, so nothing is saved.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Inserts the new customer or updates customer CustomerID. Every value is a parameter, bound
    ''' in the order of the ? marks.
    ''' </summary>
    Private Function SaveRecord() As Boolean
        Try
            Dim cn As OleDbConnection = GetConnection()
            If modeAdd Then
                ' New rows start with IsDeleted and Greeting at 0, so a new customer is live and
                ' can appear on the birthday list; Now is evaluated by the database for both
                ' timestamps.
                strSQL = "INSERT INTO Customer (CustomerName,DateReg,CardID,DOB,BDay,BMonth,BYear,Gender,ICNo," & _
                         "MobilePhone,HomePhone,OfficePhone,RefererID,Email,Races,PreferLanguage,Religion,Address," & _
                         "PostCode,City,State,Country,blnExpired,ExpiredDate,IsDeleted,Greeting,CreatedOn,UpdatedOn) " & _
                         "VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,0,0,Now,Now)"
            Else
                ' An edit leaves CreatedOn, IsDeleted and Greeting untouched and refreshes
                ' UpdatedOn.
                strSQL = "UPDATE Customer SET CustomerName = ?,DateReg = ?,CardID = ?,DOB = ?,BDay = ?,BMonth = ?," & _
                         "BYear = ?,Gender = ?,ICNo = ?,MobilePhone = ?,HomePhone = ?,OfficePhone = ?,RefererID = ?," & _
                         "Email = ?,Races = ?,PreferLanguage = ?,Religion = ?,Address = ?,PostCode = ?,City = ?," & _
                         "State = ?,Country = ?,blnExpired = ?,ExpiredDate = ?,UpdatedOn = Now WHERE CustomerID = ?"
            End If

            ' A birthday part not chosen is stored as NULL; the DOB text needs all three.
            Dim objDay As Object = DBNull.Value
            Dim objMonth As Object = DBNull.Value
            Dim objYear As Object = DBNull.Value
            If cboDay.SelectedIndex >= 0 Then objDay = CInt(cboDay.SelectedItem)
            If cboMonth.SelectedIndex >= 0 Then objMonth = CInt(cboMonth.SelectedItem)
            If cboYear.SelectedIndex >= 0 Then objYear = CInt(cboYear.SelectedItem)
            Dim strDOB As String = ""
            ' With day 5, month 3 and year 1990 the text is 5/3/1990, unpadded; if any part is
            ' unset it is empty while the chosen parts still go to BDay, BMonth and BYear.
            If cboDay.SelectedIndex >= 0 And cboMonth.SelectedIndex >= 0 And cboYear.SelectedIndex >= 0 Then
                strDOB = cboDay.SelectedItem & "/" & cboMonth.SelectedItem & "/" & cboYear.SelectedItem
            End If

            Dim strGender As String = ""
            If cboGender.SelectedIndex = 0 Then strGender = "Male"
            If cboGender.SelectedIndex = 1 Then strGender = "Female"

            Dim intRefererID As Integer = 0
            ' Index 0, the empty choice, and -1, nothing selected, both leave 0; any other index
            ' is looked up in ReferIDs.
            If cboReferBy.SelectedIndex > 0 Then intRefererID = ReferIDs(cboReferBy.SelectedIndex)

            ' Without an expiry the date is left empty.
            Dim objExpiredDate As Object = DBNull.Value
            ' .Date drops the time of day, as for DateReg.
            If chkExpired.Checked Then objExpiredDate = dtpExpiredDate.Value.Date

            Dim cmd As New OleDbCommand(strSQL, cn)
            ' OleDb binds ? by position, not by name, so these must stay in the order of the
            ' columns in both statements; the first 24 serve insert and update alike.
            cmd.Parameters.AddWithValue("@CustomerName", txtCustomerName.Text.Trim)
            cmd.Parameters.AddWithValue("@DateReg", dtpDateReg.Value.Date)
            cmd.Parameters.AddWithValue("@CardID", txtCardID.Text.Trim)
            cmd.Parameters.AddWithValue("@DOB", strDOB)
            cmd.Parameters.AddWithValue("@BDay", objDay)
            cmd.Parameters.AddWithValue("@BMonth", objMonth)
            cmd.Parameters.AddWithValue("@BYear", objYear)
            cmd.Parameters.AddWithValue("@Gender", strGender)
            cmd.Parameters.AddWithValue("@ICNo", txtICNo.Text.Trim)
            cmd.Parameters.AddWithValue("@MobilePhone", txtMobilePhone.Text.Trim)
            cmd.Parameters.AddWithValue("@HomePhone", txtHomePhone.Text.Trim)
            cmd.Parameters.AddWithValue("@OfficePhone", txtOfficePhone.Text.Trim)
            cmd.Parameters.AddWithValue("@RefererID", intRefererID)
            cmd.Parameters.AddWithValue("@Email", txtEmail.Text.Trim)
            cmd.Parameters.AddWithValue("@Races", cboRaces.Text.Trim)
            cmd.Parameters.AddWithValue("@PreferLanguage", cboPreferLanguage.Text.Trim)
            cmd.Parameters.AddWithValue("@Religion", cboReligion.Text.Trim)
            cmd.Parameters.AddWithValue("@Address", txtAddress.Text.Trim)
            cmd.Parameters.AddWithValue("@PostCode", txtPostCode.Text.Trim)
            cmd.Parameters.AddWithValue("@City", cboCity.Text.Trim)
            cmd.Parameters.AddWithValue("@State", cboState.Text.Trim)
            cmd.Parameters.AddWithValue("@Country", cboCountry.Text.Trim)
            cmd.Parameters.AddWithValue("@blnExpired", chkExpired.Checked)
            cmd.Parameters.AddWithValue("@ExpiredDate", objExpiredDate)
            ' Only the UPDATE has a WHERE ?, so CustomerID is added last and only for an edit.
            If Not modeAdd Then cmd.Parameters.AddWithValue("@CustomerID", CustomerID)
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            cn.Close()
            Return True
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "SaveRecord", ex.Source, ex.Message)
            ' On failure the caller's list is not refreshed and the form stays open.
            Return False
        End Try
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
