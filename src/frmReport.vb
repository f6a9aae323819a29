' Builds and shows report output from customer, SMS and point data. On load it localises the
' captions, fills the filter combo boxes from distinct non-empty Customer columns, and binds the
' referrer list. The radio buttons choose between two filter panels. PrintReport turns the chosen
' report type and the current filter controls into an OleDb query, fills a dsSMSReport dataset,
' and passes it to a frmReportViewer window. Each loader and the report builder write the shared
' strSQL before using it. Each one reports failures through ErrorLog.ShowError instead of
' throwing.
Imports System.Data.OleDb

Public Class frmReport

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Escape reuses the Close button handler, so the key and the button close the form the same
    ''' way.
    ''' </summary>
    Private Sub frmReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Call btnClose_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' LoadLanguage runs first so captions are set before any data work. cboStatus starts at index
    ''' 0, which PrintReport treats as no status filter.
    ''' </summary>
    Private Sub frmReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadLanguage()
        Call LoadImageButton()
        Call LoadGender()
        Call LoadRaces()
        Call LoadReferby()
        Call LoadPreferLanguage()
        Call LoadReligion()
        Call LoadPostCode()
        Call LoadCity()
        Call LoadState()
        Call LoadCountry()
        cboStatus.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Only the Chinese setting changes captions here. In any other language the designer captions
    ''' stay as they are.
    ''' </summary>
    Private Sub LoadLanguage()
        If LC = Language.Chinese Then
            Me.Text = "报告"
            GroupBox1.Text = "选择报告"
            rdoSMS.Text = "短信报告"
            rdoCustomer.Text = "顾客报告"
            rdoRanking.Text = "排位报告"

            grpSMS.Text = "短信报告详细"
            Label2.Text = "日期由"
            Label1.Text = "到 :"
            Label33.Text = "状况"

            grpCustomer.Text = "顾客报告详细"
            Label5.Text = "性别"
            Label13.Text = "种族"
            Label4.Text = "宗教"

            Label14.Text = "语言"
            Label15.Text = "介绍人"
            Label10.Text = "邮政号码"

            Label11.Text = "城市"
            Label12.Text = "州属"
            Label35.Text = "国家"

            btnPrint.Text = "打印"
            btnClose.Text = "关闭"
        End If
    End Sub

    Private Sub LoadImageButton()
        btnPrint.Image = My.Resources.resImage.Print
        btnClose.Image = My.Resources.resImage.Close
    End Sub

    ''' <summary>
    ''' Items are added only for English or Chinese. Any other language setting leaves the gender
    ''' list empty, and PrintReport then applies no gender filter unless text is typed into the box.
    ''' </summary>
    Public Sub LoadGender()
        Try
            If LC = Language.English Then
                cboGender.Items.Add("Male")
                cboGender.Items.Add("Female")
            ElseIf LC = Language.Chinese Then
                cboGender.Items.Add("男生")
                cboGender.Items.Add("女生")
            End If
        Catch ex As Exception
            Call ErrorLog.ShowError(Me.Name, "LoadGender", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The WHERE clause drops empty strings, and DISTINCT with ORDER BY gives a sorted list with no
    ''' duplicates. The same pattern is used by the other column loaders below. ExecuteReader is
    ''' called without Open, so GetConnection must return an open connection. Otherwise OleDb
    ''' throws, and the catch block logs the error.
    ''' </summary>
    Public Sub LoadRaces()
        Try
            Dim cn As OleDbConnection = GetConnection()

            strSQL = "SELECT DISTINCT Races FROM Customer  WHERE Races <> '' ORDER BY Races"
            Dim cmd As New OleDbCommand(strSQL, cn)
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            While dr.Read
                cboRaces.Items.Add(dr("Races"))
            End While
            dr.Close()
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception
            Call ErrorLog.ShowError(Me.Name, "LoadRaces", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same distinct, non-empty, sorted query as LoadRaces, applied to the PreferLanguage column.
    ''' </summary>
    Public Sub LoadPreferLanguage()
        Try
            Dim cn As OleDbConnection = GetConnection()

            strSQL = "SELECT DISTINCT PreferLanguage FROM Customer WHERE PreferLanguage <> '' ORDER BY PreferLanguage"
            Dim cmd As New OleDbCommand(strSQL, cn)
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            While dr.Read
                cboPreferLanguage.Items.Add(dr("PreferLanguage"))
            End While

            dr.Close()
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception
            Call ErrorLog.ShowError(Me.Name, "LoadLanguage", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills cboReligion from distinct non-empty Religion values. Both the customer and ranking
    ''' reports filter on this list.
    ''' </summary>
    Public Sub LoadReligion()
        Try
            Dim cn As OleDbConnection = GetConnection()

            strSQL = "SELECT DISTINCT Religion FROM Customer   WHERE Religion <> '' ORDER BY Religion"
            Dim cmd As New OleDbCommand(strSQL, cn)
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            While dr.Read
                cboReligion.Items.Add(dr("Religion"))
            End While

            dr.Close()
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception
            Call ErrorLog.ShowError(Me.Name, "LoadReligion", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills cboPostCode from distinct non-empty PostCode values.
    ''' </summary>
    Public Sub LoadPostCode()
        Try
            Dim cn As OleDbConnection = GetConnection()

            strSQL = "SELECT DISTINCT PostCode FROM Customer WHERE PostCode <> '' ORDER BY PostCode"
            Dim cmd As New OleDbCommand(strSQL, cn)
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            While dr.Read
                cboPostCode.Items.Add(dr("PostCode"))
            End While

            dr.Close()
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception
            Call ErrorLog.ShowError(Me.Name, "LoadPostCode", ex.Source, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills cboCity from distinct non-empty City values.
    ''' </summary>
    Public Sub LoadCity()
        Try
            Dim cn As OleDbConnection = GetConnection()

            strSQL = "SELECT DISTINCT City FROM Customer WHERE City <> '' ORDER BY City"
            Dim cmd As New OleDbCommand(strSQL, cn)
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            While dr.Read
                cboCity.Items.Add(dr("City"))
            End While

            dr.Close()
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception
            Call ErrorLog.ShowError(Me.Name, "LoadCity", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills cboState from distinct non-empty State values.
    ''' </summary>
    Public Sub LoadState()
        Try
            Dim cn As OleDbConnection = GetConnection()

            strSQL = "SELECT DISTINCT State FROM Customer WHERE State <> '' ORDER BY State"
            Dim cmd As New OleDbCommand(strSQL, cn)
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            While dr.Read
                cboState.Items.Add(dr("State"))
            End While

            dr.Close()
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception
            Call ErrorLog.ShowError(Me.Name, "LoadState", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other loaders, this one data-binds instead of adding items, so SelectedValue
    ''' returns CustomerID. PrintReport reads that value when chkRefer is checked. Empty names are
    ''' not filtered out here.
    ''' </summary>
    Public Sub LoadReferby()
        Try
            Dim cn As OleDbConnection = GetConnection()

            strSQL = "SELECT CustomerID,CustomerName FROM Customer ORDER BY CustomerName"
            Dim ds As New DataSet
            Dim da As New OleDbDataAdapter(strSQL, cn)
            da.Fill(ds)
            With cboReferBy
                ' The DataTable stays bound as the DataSource after the DataSet and adapter are
                ' disposed below.
                .DataSource = ds.Tables(0)
                .DisplayMember = "CustomerName"
                .ValueMember = "CustomerID"
            End With
            ds.Dispose()

            da.Dispose()
            cn.Close()
        Catch ex As Exception
            Call ErrorLog.ShowError(Me.Name, "LoadReferby", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills cboCountry from distinct non-empty Country values.
    ''' </summary>
    Public Sub LoadCountry()
        Try
            Dim cn As OleDbConnection = GetConnection()

            strSQL = "SELECT DISTINCT Country FROM Customer WHERE Country <> '' ORDER BY Country"
            Dim cmd As New OleDbCommand(strSQL, cn)
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            While dr.Read
                cboCountry.Items.Add(dr("Country"))
            End While

            dr.Close()
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception
            Call ErrorLog.ShowError(Me.Name, "LoadCountry", ex.Source, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Wired to both the SMS and Customer radio buttons, so a change of either one refreshes the
    ''' panels.
    ''' </summary>
    Private Sub rdoSMS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSMS.CheckedChanged, rdoCustomer.CheckedChanged
        Call LoadSetting()
    End Sub
    ''' <summary>
    ''' Any state other than SMS checked shows grpCustomer. That includes the ranking option, whose
    ''' branch in PrintReport reads the same customer filters.
    ''' </summary>
    Private Sub LoadSetting()
        If rdoSMS.Checked = True Then
            grpSMS.Visible = True
            grpCustomer.Visible = False
        Else
            grpSMS.Visible = False
            grpCustomer.Visible = True
        End If
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Call PrintReport()
    End Sub

    ''' <summary>
    ''' Exactly one branch runs, depending on the checked radio button. Each branch builds SQL,
    ''' binds positional parameters, fills a new dsSMSReport and opens the viewer. If no radio
    ''' button is checked, no query runs and the viewer is never shown.
    ''' </summary>
    Private Sub PrintReport()
        Dim cn As OleDbConnection = Nothing
        Try
            Dim objReport As New frmReportViewer
            Dim ds As DataSet
            Me.Cursor = Cursors.WaitCursor
            cn = GetConnection()

            ' The From time is 00:00:00 and the To time is 23:59:59, so the date range includes
            ' both whole end days. The # delimiters mark date literals in Access SQL.
            If rdoSMS.Checked = True Then ' SMS Report

                Dim strFromDate As String = FormatSQLDateTime(dtpFrom.Value, "00:00:00")
                Dim strToDate As String = FormatSQLDateTime(dtpTo.Value, "23:59:59")
                Dim intStatus As Integer = cboStatus.SelectedIndex

                ' SMSListID > 0 acts as a base condition, so every optional filter below can be
                ' appended with a leading AND.
                strSQL = "SELECT SMSList.*,SMSDetails.MobileNo,SMSDetails.Message,SMSDetails.Status,Customer.CustomerName " & _
                                  "FROM (SMSList INNER JOIN SMSDetails ON SMSList.SMSListID = SMSDetails.SMSListID) " & _
                                  "INNER JOIN Customer ON SMSDetails.CustomerID = Customer.CustomerID " & _
                                  "WHERE SMSList.SMSListID > 0 "

                If chkAll.Checked = False Then
                    strSQL &= " AND SMSList.SMSDate BETWEEN #" & strFromDate & "# AND #" & strToDate & "# "
                End If

                ' Index 0 of cboStatus means all statuses. Any other index compares
                ' SMSDetails.Status to the combo's displayed text through the ? placeholder.
                If intStatus > 0 Then
                    strSQL &= " AND SMSDetails.Status = ? ORDER BY SMSList.SMSDate,Customer.CustomerName "
                End If

                ds = New dsSMSReport
                Dim da As New OleDbDataAdapter(strSQL, cn)
                If intStatus > 0 Then
                    Dim status As String = cboStatus.Text.Trim
                    da.SelectCommand.Parameters.AddWithValue("?", status)
                End If
                ' The rows go into the SMSList table of the typed dataset, which SMSList.rpt
                ' reads.
                da.Fill(ds, "SMSList")

                Dim sPath As String = Application.StartupPath
                ' The viewer is configured and shown only when LoadReport returns True for the
                ' report file under the Reports folder next to the executable.
                If objReport.LoadReport(sPath & "\Reports\SMSList.rpt") Then
                    objReport.m_rpt.Load(sPath & "\Reports\SMSList.rpt")
                    objReport.m_rpt.SetDataSource(ds)
                    objReport.cvwReport.ReportSource = objReport.m_rpt
                    objReport.cvwReport.Refresh()
                    objReport.cvwReport.ShowRefreshButton = False
                    objReport.Show()
                    objReport.DisplayReport()
                End If

            ElseIf rdoCustomer.Checked = True Then ' Customer Report

                Dim strwhere As String = ""
                Dim values As New List(Of String)

                ' Point is collected minus redeemed. The LEFT JOIN leaves PRed Null for customers
                ' with no redemptions, and IIF turns that into 0. For example, PCol 120 and PRed
                ' 30 give 90, while PCol 120 with no redeem row gives 120. The INNER JOIN on the
                ' collect view keeps only customers who have a row in that view.
                strSQL = "SELECT Customer.*, (PCol - IIF(PRed > 0 ,PRed,0)) AS Point " & _
                                  "FROM (Customer INNER JOIN VW_CustomerPointCollect ON Customer.CustomerID = VW_CustomerPointCollect.CustomerID) " & _
                                    "LEFT JOIN VW_CustomerPointRedeem ON Customer.CustomerID = VW_CustomerPointRedeem.CustomerID " & _
                                    "WHERE Customer.IsDeleted = 0 "

                Dim strFromDate As String = FormatSQLDateTime(dtpFrom.Value, "00:00:00")
                Dim strToDate As String = FormatSQLDateTime(dtpTo.Value, "23:59:59")

                ' Here the date range filters on the registration date, not on any transaction
                ' date.
                If chkAll.Checked = False Then
                    strSQL &= " AND Customer.DateReg  BETWEEN #" & strFromDate & "# AND #" & strToDate & "# "
                End If

                Dim Gender As String = cboGender.Text.Trim
                Dim Races As String = cboRaces.Text.Trim
                Dim Religion As String = cboReligion.Text.Trim
                Dim Language As String = cboPreferLanguage.Text.Trim
                Dim Refer As Integer = 0
                ' Refer stays 0 unless chkRefer is checked. A value of 0 or less adds no referrer
                ' filter.
                If chkRefer.Checked = True Then Refer = ProcessNull.GetInt32(cboReferBy.SelectedValue)
                Dim PostCode As String = cboPostCode.Text.Trim
                Dim City As String = cboCity.Text.Trim
                Dim State As String = cboState.Text.Trim
                Dim Country As String = cboCountry.Text.Trim

                ' OleDb binds ? placeholders by position, so each clause adds its value to values
                ' in the same order as its text. For example, Gender "Male" and City "Ipoh" give
                ' two placeholders and values {"Male","Ipoh"}. RefererID is concatenated as an
                ' integer rather than bound, so it adds no placeholder and does not shift the
                ' order.
                If Gender <> String.Empty Then strwhere &= " AND Customer.Gender = ? " : values.Add(Gender)
                If Races <> String.Empty Then strwhere &= " AND Customer.Races = ? " : values.Add(Races)
                If Religion <> String.Empty Then strwhere &= " AND Customer.Religion = ? " : values.Add(Religion)
                If Language <> String.Empty Then strwhere &= " AND Customer.PreferLanguage = ? " : values.Add(Language)
                If Refer > 0 Then strwhere &= " AND Customer.RefererID = " & Refer & " "
                If PostCode <> String.Empty Then strwhere &= " AND Customer.PostCode = ? " : values.Add(PostCode)
                If City <> String.Empty Then strwhere &= " AND Customer.City = ? " : values.Add(City)
                If State <> String.Empty Then strwhere &= " AND Customer.State = ? " : values.Add(State)
                If Country <> String.Empty Then strwhere &= " AND Customer.Country = ? " : values.Add(Country)

                strSQL &= strwhere & " ORDER BY Customer.CustomerName"

                ds = New dsSMSReport
                Dim da As New OleDbDataAdapter(strSQL, cn)
                ' Parameters are added in the same order as the placeholders were appended to
                ' strwhere.
                For Each value As String In values
                    da.SelectCommand.Parameters.AddWithValue("?", value)
                Next
                da.Fill(ds, "Customer")

                Dim sPath As String = Application.StartupPath
                If objReport.LoadReport(sPath & "\Reports\CustomerList.rpt") Then
                    objReport.m_rpt.Load(sPath & "\Reports\CustomerList.rpt")
                    objReport.m_rpt.SetDataSource(ds)
                    objReport.cvwReport.ReportSource = objReport.m_rpt
                    objReport.cvwReport.Refresh()
                    objReport.cvwReport.ShowRefreshButton = False
                    objReport.Show()
                    objReport.DisplayReport()
                End If

            ElseIf rdoRanking.Checked = True Then ' Ranking Report

                ' In this branch the date range limits PointTrans.PointDate. As a result, only
                ' points from transactions inside the range are summed.
                Dim strFromDate As String = FormatSQLDateTime(dtpFrom.Value, "00:00:00")
                Dim strToDate As String = FormatSQLDateTime(dtpTo.Value, "23:59:59")
                Dim strwhere As String = ""
                Dim values As New List(Of String)

                ' Points are summed per customer across PointTrans. SUM(PointRedeem) goes through
                ' IIF so that a Null or non-positive redeem sum counts as 0. For example, totals
                ' of 50 and 70 with redemptions of 20 give 100.
                strSQL = "SELECT Customer.CustomerName,Customer.DateReg,Customer.DOB,Customer.Gender,Customer.MobilePhone,Customer.Email," & _
                            "Customer.Races,Customer.Address,Customer.PostCode, " & _
                    "(SUM(PointTotal) - IIF(SUM(PointRedeem)>0,SUM(PointRedeem),0)) AS Point " & _
                                    "FROM Customer INNER JOIN PointTrans ON Customer.CustomerID = PointTrans.CustomerID " & _
                                    "WHERE Customer.IsDeleted = 0 "

                If chkAll.Checked = False Then
                    strSQL &= " AND PointTrans.PointDate BETWEEN #" & strFromDate & "# AND #" & strToDate & "# "
                End If

                Dim Gender As String = cboGender.Text.Trim
                Dim Races As String = cboRaces.Text.Trim
                Dim Religion As String = cboReligion.Text.Trim
                Dim Language As String = cboPreferLanguage.Text.Trim
                Dim Refer As Integer = 0
                If chkRefer.Checked = True Then Refer = ProcessNull.GetInt32(cboReferBy.SelectedValue)
                Dim PostCode As String = cboPostCode.Text.Trim
                Dim City As String = cboCity.Text.Trim
                Dim State As String = cboState.Text.Trim
                Dim Country As String = cboCountry.Text.Trim

                ' Same filter and parameter order rules as the customer branch. Because of the
                ' INNER JOIN to PointTrans, only customers with at least one matching transaction
                ' appear.
                If Gender <> String.Empty Then strwhere &= " AND Customer.Gender = ? " : values.Add(Gender)
                If Races <> String.Empty Then strwhere &= " AND Customer.Races = ? " : values.Add(Races)
                If Religion <> String.Empty Then strwhere &= " AND Customer.Religion = ? " : values.Add(Religion)
                If Language <> String.Empty Then strwhere &= " AND Customer.PreferLanguage = ? " : values.Add(Language)
                If Refer > 0 Then strwhere &= " AND Customer.RefererID = " & Refer & " "
                If PostCode <> String.Empty Then strwhere &= " AND Customer.PostCode = ? " : values.Add(PostCode)
                If City <> String.Empty Then strwhere &= " AND Customer.City = ? " : values.Add(City)
                If State <> String.Empty Then strwhere &= " AND Customer.State = ? " : values.Add(State)
                If Country <> String.Empty Then strwhere &= " AND Customer.Country = ? " : values.Add(Country)

                ' The filters must come before GROUP BY, because they are row-level WHERE
                ' conditions.
                strSQL &= strwhere

                strSQL &= " GROUP BY  Customer.CustomerName,Customer.DateReg,Customer.DOB,Customer.Gender,Customer.MobilePhone,Customer.Email," & _
                            "Customer.Races,Customer.Address,Customer.PostCode "

                ' The ORDER BY repeats the Point expression, so the customers with the most net
                ' points come first.
                strSQL &= " ORDER BY (SUM(PointTotal) - IIF(SUM(PointRedeem)>0,SUM(PointRedeem),0)) DESC "

                ds = New dsSMSReport
                Dim da As New OleDbDataAdapter(strSQL, cn)
                For Each value As String In values
                    da.SelectCommand.Parameters.AddWithValue("?", value)
                Next
                ' The ranking rows go into the Customer table and are shown with the
                ' CustomerList.rpt layout.
                da.Fill(ds, "Customer")

                Dim sPath As String = Application.StartupPath
                If objReport.LoadReport(sPath & "\Reports\CustomerList.rpt") Then
                    objReport.m_rpt.Load(sPath & "\Reports\CustomerList.rpt")
                    objReport.m_rpt.SetDataSource(ds)
                    objReport.cvwReport.ReportSource = objReport.m_rpt
                    objReport.cvwReport.Refresh()
                    objReport.cvwReport.ShowRefreshButton = False
                    objReport.Show()
                    objReport.DisplayReport()
                End If

            End If

            ' The connection is closed on the success path, and the catch block closes it on
            ' failure. The wait cursor is reset on both paths.
            cn.Close()

            objReport.StartPosition = FormStartPosition.CenterScreen
            objReport.WindowState = FormWindowState.Maximized
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            If cn IsNot Nothing Then cn.Close()
            Call ErrorLog.ShowError(Me.Name, "PrintRecord", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' While "all dates" is checked, the date panel is disabled and PrintReport adds no date
    ''' condition.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        If chkAll.Checked = True Then
            pnlDate.Enabled = False
        Else
            pnlDate.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The referrer combo is usable only when chkRefer is checked, which matches the point where
    ''' PrintReport reads it.
    ''' </summary>
    Private Sub chkRefer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRefer.CheckedChanged
        cboReferBy.Enabled = chkRefer.Checked
    End Sub

End Class
