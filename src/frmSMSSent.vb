Imports System.Data.OleDb

''' <summary>
''' One sent batch, read only: the batch as it was sent (SMSList) and its recipients with their
''' status (SMSDetails). Refresh Status asks the gateway again for each message it accepted.
''' </summary>
Public Class frmSMSSent

    ''' <summary>
    ''' Both queries below filter on this key; a value that matches no SMSList row leaves the header
    ''' fields as they were and the recipient list empty.
    ''' </summary>
    Public SMSListID As Integer

    ' Row N of the recipient list is row N of dv.
    Dim dv As DataView = New DataView

#Region "Listview..."
    ''' <summary>
    ''' The column order here must match the sub-items DisplayDetails adds: running number, customer
    ''' name, mobile number, message ID, status.
    ''' </summary>
    Private Sub InitListView()
        With lvwList
            .AllowColumnReorder = True
            .View = View.Details
            .HideSelection = False
            .FullRowSelect = True
            .MultiSelect = False
            .CheckBoxes = False
            .GridLines = True
            ' Any language other than English gets the Chinese headings.
            If LC = Language.English Then
                .Columns.Add("No.", 50, HorizontalAlignment.Left)
                .Columns.Add("Customer Name", 220, HorizontalAlignment.Left)
                .Columns.Add("Mobile No", 140, HorizontalAlignment.Left)
                .Columns.Add("Message ID", 100, HorizontalAlignment.Left)
                .Columns.Add("Status", 180, HorizontalAlignment.Left)
            Else
                .Columns.Add("编号", 50, HorizontalAlignment.Left)
                .Columns.Add("顾客名字", 220, HorizontalAlignment.Left)
                .Columns.Add("手机号码", 140, HorizontalAlignment.Left)
                .Columns.Add("短信ID", 100, HorizontalAlignment.Left)
                .Columns.Add("状态", 180, HorizontalAlignment.Left)
            End If
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Escape reaches here while a child control has focus because KeyPreview is on.
    ''' </summary>
    Private Sub frmSMSSent_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                btnClose_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' frmSMSList fills the pickers and sets SMSListID before the form is shown.
    ''' </summary>
    Private Sub frmSMSSent_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' InitListView runs before DisplayDetails so the five columns exist when the rows are
        ' added. DisplayRecord and DisplayDetails each open and close their own connection.
        LoadLanguage()
        LoadImageButton()
        InitListView()
        DisplayRecord()
        DisplayDetails()
    End Sub

#Region "Language..."
    Private Sub LoadLanguage()
        ' Under any other language, the texts set on the controls at design time stay as they are.
        If LC = Language.Chinese Then
            Me.Text = "已发送短信"
            GroupBox1.Text = "短信详细"
            GroupBox2.Text = "发送给"
            Label1.Text = "日期"
            Label2.Text = "发送ID"
            Label3.Text = "短信模板"
            Label4.Text = "语言"
            Label5.Text = "短信内容"
            btnRefresh.Text = "更新状态"
            btnClose.Text = "关闭"
        End If
    End Sub
#End Region

#Region "ImageButton..."
    Private Sub LoadImageButton()
        btnRefresh.Image = My.Resources.resImage.Connect
        btnClose.Image = My.Resources.resImage.Close
    End Sub
#End Region

#Region "Pickers..."
    ''' <summary>
    ''' Adds the two SMSLangText entries, index 0 then 1, clearing first so a repeat call does not
    ''' duplicate them. It is public, and Load does not call it.
    ''' </summary>
    Public Sub LoadLanguageType()
        cboLanguageType.Items.Clear()
        cboLanguageType.Items.Add(SMSLangText(0))
        cboLanguageType.Items.Add(SMSLangText(1))
    End Sub

    ''' <summary>
    ''' Lists every sender name alphabetically. Clearing first means a repeat call replaces the
    ''' entries instead of adding them again.
    ''' </summary>
    Public Sub LoadSMSSender()
        Try
            cboSenderID.Items.Clear()
            Dim conn As OleDbConnection = GetConnection()
            ' strSQL is shared, not local, so each method sets it just before building its own
            ' command.
            strSQL = "SELECT SenderName FROM SMSSender ORDER BY SenderName"
            Dim cmd As New OleDbCommand(strSQL, conn)
            Dim reader As OleDbDataReader = cmd.ExecuteReader()
            While reader.Read()
                cboSenderID.Items.Add(ProcessNull.GetString(reader("SenderName")))
            End While
            reader.Close()
            cmd.Dispose()
            conn.Close()
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "LoadSMSSender", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same pattern as LoadSMSSender, over template names.
    ''' </summary>
    Public Sub LoadSMSTemplate()
        Try
            cboTemplate.Items.Clear()
            Dim conn As OleDbConnection = GetConnection()
            strSQL = "SELECT TemplateName FROM SMSTemplate ORDER BY TemplateName"
            Dim cmd As New OleDbCommand(strSQL, conn)
            Dim reader As OleDbDataReader = cmd.ExecuteReader()
            While reader.Read()
                cboTemplate.Items.Add(ProcessNull.GetString(reader("TemplateName")))
            End While
            reader.Close()
            cmd.Dispose()
            conn.Close()
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "LoadSMSTemplate", ex.Source, ex.Message)
        End Try
    End Sub
#End Region

#Region "Display..."
    ''' <summary>
    ''' The batch as it was sent. The pickers take free text, so a sender ID or template deleted
    ''' since still shows.
    ''' </summary>
    Private Sub DisplayRecord()
        Try
            Dim conn As OleDbConnection = GetConnection()
            ' OleDb binds ? by position, so the name given to the parameter below is not matched
            ' against the SQL; only its order counts.
            strSQL = "SELECT * FROM SMSList WHERE SMSListID = ?"
            Dim cmd As New OleDbCommand(strSQL, conn)
            cmd.Parameters.AddWithValue("@SMSListID", SMSListID)
            Dim reader As OleDbDataReader = cmd.ExecuteReader()
            ' Reads at most one row. When none matches, the pickers and text boxes keep whatever
            ' they already held.
            If reader.Read() Then
                txtSMSDate.Text = DisplayDateTime(ProcessNull.GetDateTime(reader("SMSDate")))
                cboSenderID.Text = ProcessNull.GetString(reader("SenderID"))
                cboTemplate.Text = ProcessNull.GetString(reader("TemplateName"))
                ' LanguageType is stored as a number and shown as the text SMSLanguage returns for
                ' it.
                cboLanguageType.Text = SMSLanguage(ProcessNull.GetInt32(reader("LanguageType")))
                txtMessage.Text = ProcessNull.GetString(reader("Message"))
            End If
            reader.Close()
            cmd.Dispose()
            conn.Close()
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "DisplayRecord", ex.Source, ex.Message)
        End Try
    End Sub

    Private Sub DisplayDetails()
        Try
            Dim conn As OleDbConnection = GetConnection()
            ' The LEFT JOIN keeps recipients whose CustomerID has no Customer row; their null
            ' CustomerName shows as blank through ProcessNull. Ordering by SMSDetailsID fixes the
            ' row order that btnRefresh_Click walks.
            strSQL = "SELECT SMSDetails.*, Customer.CustomerName FROM SMSDetails LEFT JOIN Customer ON SMSDetails.CustomerID = Customer.CustomerID WHERE SMSDetails.SMSListID = ? ORDER BY SMSDetails.SMSDetailsID"
            Dim ds As New DataSet
            Dim da As New OleDbDataAdapter(strSQL, conn)
            da.SelectCommand.Parameters.AddWithValue("@SMSListID", SMSListID)
            da.Fill(ds)
            ' The view is kept in the field so btnRefresh_Click can read each row's MessageID and
            ' SMSDetailsID later, without querying again.
            dv = ds.Tables(0).DefaultView
            ds.Dispose()
            da.Dispose()
            conn.Close()

            lvwList.Items.Clear()
            Dim xi As Integer
            For xi = 0 To dv.Count - 1
                Dim oItem As New ListViewItem
                ' The first column is a 1-based running number, not the SMSDetailsID; for example,
                ' the third recipient shows 3.
                oItem.Text = (xi + 1).ToString
                oItem.SubItems.Add(ProcessNull.GetString(dv(xi)("CustomerName")))
                oItem.SubItems.Add(ProcessNull.GetString(dv(xi)("MobileNo")))
                oItem.SubItems.Add(ProcessNull.GetString(dv(xi)("MessageID")))
                oItem.SubItems.Add(ProcessNull.GetString(dv(xi)("Status")))
                lvwList.Items.Add(oItem)
            Next
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "DisplayDetails", ex.Source, ex.Message)
        End Try
    End Sub
#End Region

#Region "Refresh Status"
    ''' <summary>
    ''' Asks the gateway for the status of each message it accepted (a positive message ID) and
    ''' saves it. A message the gateway refused at sending has no ID to ask about and keeps its
    ''' status. An empty answer (CheckStatus has shown the error) stops the round.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Declared outside the Try so the Catch can close it.
        Dim conn As OleDbConnection = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor
            conn = GetConnection()

            Dim intProvider As Integer = 0
            ' Takes Provider from the first row returned. ExecuteScalar gives Nothing when
            ' SMSSetting is empty, and provider 0 is then used.
            strSQL = "SELECT Provider FROM SMSSetting"
            Dim cmd As New OleDbCommand(strSQL, conn)
            Dim objProvider As Object = cmd.ExecuteScalar()
            cmd.Dispose()
            If objProvider IsNot Nothing Then intProvider = ProcessNull.GetInt32(objProvider)

            Dim xi As Integer
            ' Walks dv as loaded by the last DisplayDetails, so the statuses written here show
            ' only after the reload at the end.
            For xi = 0 To dv.Count - 1
                Dim strMessageID As String = ProcessNull.GetString(dv(xi)("MessageID")).Trim
                ' AndAlso keeps CLng from running on non-numeric text. For example, "12345" is
                ' asked about, while "0", "-1" or an empty ID is skipped.
                If IsNumeric(strMessageID) AndAlso CLng(strMessageID) > 0 Then
                    Dim strStatus As String = CheckStatus(strMessageID, intProvider)
                    ' Leaving the loop still closes the connection and reloads the list below.
                    ' Rows updated before the stop keep their new status, and later rows are not
                    ' asked about.
                    If strStatus = String.Empty Then Exit For

                    strSQL = "UPDATE SMSDetails SET Status = ? WHERE SMSDetailsID = ?"
                    cmd = New OleDbCommand(strSQL, conn)
                    cmd.Parameters.AddWithValue("@Status", strStatus)
                    ' The ID comes from the same dv row whose MessageID was just asked about, so
                    ' each answer lands on its own recipient.
                    cmd.Parameters.AddWithValue("@SMSDetailsID", CInt(dv(xi)("SMSDetailsID")))
                    cmd.ExecuteNonQuery()
                    cmd.Dispose()
                End If
            Next
            conn.Close()
            Me.Cursor = Cursors.Default

            ' Runs after conn is closed; DisplayDetails opens its own connection and replaces dv
            ' with fresh rows.
            DisplayDetails()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            If conn IsNot Nothing Then conn.Close()
            ErrorLog.ShowError(Me.Name, "RefreshStatus", ex.Source, ex.Message)
        End Try
    End Sub
#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
