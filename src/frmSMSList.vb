' Shows sent SMS batches whose date falls in a chosen range, optionally narrowed by SMS type and
' sender, and opens the forms for sending, viewing, settings, sender IDs and templates. On load
' the captions, button images and list columns are set up before the first query runs.
' DisplayRecords keeps the query result in dv and adds list rows in the same order, so a list
' index points straight at its dv row; OpenSMSDetails relies on this to find the SMSListID. The
' Edit button is enabled only while a row is selected, and each refill turns it off again.
#Region "Imports..."
Imports System.Data.OleDb
#End Region

Public Class frmSMSList

#Region "Declaration..."
    ''' <summary>
    ''' Rows from the last successful query, in display order, so list item i is dv(i). It stays
    ''' Nothing until DisplayRecords first succeeds.
    ''' </summary>
    Dim dv As DataView
#End Region

#Region "Listview..."
    ''' <summary>
    ''' Columns are added on every call, so it runs once, from Load. Their order must match the
    ''' order in which DisplayRecords adds subitems.
    ''' </summary>
    Private Sub InitListView()
        With lvwList
            .AllowColumnReorder = True
            .View = View.Details
            .HideSelection = False
            .FullRowSelect = True
            .MultiSelect = False
            .CheckBoxes = False
            .HideSelection = False
            .GridLines = True
            ' Any LC value other than English gets the Chinese headers.
            If LC = Language.English Then
                .Columns.Add("No.", 50, HorizontalAlignment.Left)
                .Columns.Add("Transaction Date", 150, HorizontalAlignment.Left)
                .Columns.Add("Sent By", 120, HorizontalAlignment.Left)
                .Columns.Add("Send On", 150, HorizontalAlignment.Left)
                .Columns.Add("No Of SMS", 100, HorizontalAlignment.Left)
            Else
                .Columns.Add("编号", 50, HorizontalAlignment.Left)
                .Columns.Add("日期", 150, HorizontalAlignment.Left)
                .Columns.Add("发送由", 120, HorizontalAlignment.Left)
                .Columns.Add("发送在", 150, HorizontalAlignment.Left)
                .Columns.Add("短信数量", 100, HorizontalAlignment.Left)
            End If
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Escape goes through the same handler as the Close button.
    ''' </summary>
    Private Sub frmSMSList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                btnClose_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' The columns must exist before DisplayRecords adds the first rows.
    ''' </summary>
    Private Sub frmSMSList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()
        LoadImageButton()
        InitListView()
        DisplayRecords()
    End Sub

#Region "Language..."
    Private Sub LoadLanguage()
        ' Only Chinese changes captions; otherwise the designer text stays.
        If LC = Language.Chinese Then
            Me.Text = "短信发送目录"
            GroupBox1.Text = "短信详细"
            Label6.Text = "日期由"
            Label4.Text = "到 :"
            Label5.Text = "短信模板"
            Label7.Text = "发送由"
            btnSearch.Text = "查找"
            btnNew.Text = "添新"
            btnEdit.Text = "更新"
            btnSetting.Text = "设定"
            btnSenderID.Text = "发送ID"
            btnSMSTemplate.Text = "模板"
            btnClose.Text = "关闭"
        End If
    End Sub
#End Region

#Region "ImageButton..."
    Private Sub LoadImageButton()
        btnNew.Image = My.Resources.resImage.Add
        btnEdit.Image = My.Resources.resImage.Edit
        btnSetting.Image = My.Resources.resImage.Settings
        btnClose.Image = My.Resources.resImage.Close
        btnSearch.Image = My.Resources.resImage.Search
        btnSenderID.Image = My.Resources.resImage.SenderID
        btnSMSTemplate.Image = My.Resources.resImage.Template
    End Sub
#End Region

#Region "Display List"
    Public Sub DisplayRecords()
        Try

            ' The range runs from midnight of the start date to 23:59:59 of the end date. If both
            ' pickers show the same day, that whole day is covered. The dates are put into the SQL
            ' as # date literals.
            Dim strFromDate As String = FormatSQLDateTime(dtpDateFrom.Value, "00:00:00")
            Dim strToDate As String = FormatSQLDateTime(dtpDateTo.Value, "23:59:59")

            ' CNT is the number of SMSDetails rows for each batch, so a batch with no detail rows
            ' shows 0.
            strSQL = "SELECT SMSList.*, (SELECT COUNT(*) FROM SMSDetails WHERE SMSDetails.SMSListID = SMSList.SMSListID) AS CNT FROM SMSList WHERE SMSDate BETWEEN #" & strFromDate & "# AND #" & strToDate & "# "

            If cboSMSType.Text.Trim <> String.Empty Then
                ' OleDb matches ? placeholders by position, not by name. The parameters added
                ' below must follow the same conditions and the same order as these clauses.
                strSQL = strSQL & " AND SMSType = ? "
            End If

            ' "All", the list's first item, adds no sender filter.
            If cboSentBy.Text.Trim <> String.Empty And cboSentBy.Text.Trim <> "All" Then
                strSQL = strSQL & " AND SentBy = ? "
            End If

            ' Newest batches come first, and the list numbering follows this order.
            strSQL = strSQL & " ORDER BY SMSDate DESC"

            Dim oConn As OleDbConnection = GetConnection()
            Dim ds As New DataSet
            Dim da As New OleDbDataAdapter(strSQL, oConn)
            If cboSMSType.Text.Trim <> String.Empty Then
                da.SelectCommand.Parameters.AddWithValue("@SMSType", cboSMSType.Text.Trim)
            End If
            If cboSentBy.Text.Trim <> String.Empty And cboSentBy.Text.Trim <> "All" Then
                da.SelectCommand.Parameters.AddWithValue("@SentBy", cboSentBy.Text.Trim)
            End If
            da.Fill(ds)
            ' The view keeps the filled table. Only the adapter, the DataSet wrapper and the
            ' connection are released below.
            dv = ds.Tables(0).DefaultView
            ds.Dispose()
            da.Dispose()
            oConn.Close()

            lvwList.Items.Clear()
            If dv.Count > 0 Then
                Dim i As Integer
                For i = 0 To dv.Count - 1
                    Dim oItem As New ListViewItem
                    ' The No. column is the 1-based row position, not the record ID.
                    oItem.Text = (i + 1).ToString
                    Dim subitem As New ListViewItem.ListViewSubItem
                    subitem.Text = DisplayDate(dv(i).Row("SMSDate"))
                    oItem.SubItems.Add(subitem)
                    subitem = New ListViewItem.ListViewSubItem
                    subitem.Text = dv(i).Row("SentBy")
                    oItem.SubItems.Add(subitem)
                    subitem = New ListViewItem.ListViewSubItem
                    subitem.Text = DisplayDateTime(dv(i).Row("SentOn"))
                    oItem.SubItems.Add(subitem)
                    subitem = New ListViewItem.ListViewSubItem
                    ' DataRow looks up column names case-insensitively when they differ only by
                    ' case, so "Cnt" finds the CNT alias.
                    subitem.Text = dv(i).Row("Cnt")
                    oItem.SubItems.Add(subitem)
                    lvwList.Items.Add(oItem)
                Next
            End If
            ' After a refill nothing is selected, so Edit stays off until SelectedIndexChanged
            ' turns it on.
            btnEdit.Enabled = False
        Catch ex As Exception
            ' Any failure is logged and shown, and the list may be left empty or only partly
            ' filled.
            ErrorLog.ShowError(Me.Name, "DisplayRecord", ex.Source, ex.Message)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Same as the New button, except it calls DisplaySendToList before showing the form. It
    ''' returns early if a frmSMSSend child is already open.
    ''' </summary>
    Public Sub NewSMSSend()
        Try
            If IsMdiChildExist(Me, "frmSMSSend") Then Exit Sub
            Dim frmSMSSend As New frmSMSSend
            frmSMSSend.m_frmCaller = Me
            frmSMSSend.DisplaySendToList()
            ShowMdiForm(frmSMSSend)
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "NewSMSSend", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens settings modally; the list is not reloaded afterwards.
    ''' </summary>
    Private Sub btnSetting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetting.Click
        Dim frmSMSSetting As New frmSMSSetting
        frmSMSSetting.StartPosition = FormStartPosition.CenterScreen
        frmSMSSetting.ShowDialog()
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            If IsMdiChildExist(Me, "frmSMSSend") Then Exit Sub
            Dim frmSMSSend As New frmSMSSend
            frmSMSSend.m_frmCaller = Me
            ShowMdiForm(frmSMSSend)
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "frmSMSSend", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Passes this form and sets blnRef to 1 before showing the sender form modally.
    ''' </summary>
    Private Sub btnSenderID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSenderID.Click
        Dim frmSMSSender As New frmSMSSender
        frmSMSSender.m_frmCallerList = Me
        frmSMSSender.blnRef = 1
        frmSMSSender.StartPosition = FormStartPosition.CenterScreen
        frmSMSSender.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the template list maximized and modal, with a reference back to this form.
    ''' </summary>
    Private Sub btnSMSTemplate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSMSTemplate.Click
        Dim frmSMSTemplateList As New frmSMSTemplateList
        frmSMSTemplateList.m_frmCallerList = Me
        frmSMSTemplateList.WindowState = FormWindowState.Maximized
        frmSMSTemplateList.ShowDialog()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        RefreshRecords()
    End Sub

    ''' <summary>
    ''' Public, so other forms holding a reference to this one can rerun the query with the current
    ''' filters.
    ''' </summary>
    Public Sub RefreshRecords()
        DisplayRecords()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        OpenSMSDetails()
    End Sub

    ''' <summary>
    ''' Uses the focused item's index into dv, which is valid only because list order matches dv
    ''' order. With no focused item, FocusedItem is Nothing and the inner handler logs the error.
    ''' </summary>
    Private Sub OpenSMSDetails()
        Try
            Try
                ' Only one frmSMSSent may be open; if one exists, nothing happens.
                If IsMdiChildExist(Me, "frmSMSSent") Then Exit Sub
                Dim intIndex, intSMSListID As Integer
                intIndex = lvwList.FocusedItem.Index
                intSMSListID = CInt(dv(intIndex)("SMSListID"))

                ' Language, senders and templates are loaded before SMSListID is set and the form
                ' is shown.
                Dim frmSMSSent As New frmSMSSent
                frmSMSSent.LoadLanguageType()
                frmSMSSent.LoadSMSSender()
                frmSMSSent.LoadSMSTemplate()
                frmSMSSent.SMSListID = intSMSListID
                ShowMdiForm(frmSMSSent)
            Catch ex As Exception
                ErrorLog.ShowError(Me.Name, "frmSMSSent", ex.Source, ex.Message)
            End Try
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "frmSMSSend", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Activating an item, by double-click or Enter, does the same as the Edit button.
    ''' </summary>
    Private Sub lvwList_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwList.ItemActivate
        OpenSMSDetails()
    End Sub

    Private Sub lvwList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwList.SelectedIndexChanged
        If lvwList.SelectedItems.Count > 0 Then
            btnEdit.Enabled = True
        Else
            btnEdit.Enabled = False
        End If
    End Sub
End Class
