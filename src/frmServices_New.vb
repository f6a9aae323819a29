Imports System.Data.OleDb

''' <summary>
''' Adds a service, or with modeAdd False edits the one of ServicesID, then refreshes the list
''' that opened it.
''' </summary>
Public Class frmServices_New

    ''' <summary>
    ''' Must be set before Save is clicked, because a successful save calls its DisplayRecord and
    ''' that call sits outside any Try.
    ''' </summary>
    Public m_frmCaller As frmServicesList
    ''' <summary>
    ''' For an edit this must be False and ServicesID set before DisplayDetails is called or Save is
    ''' clicked, as both bind ServicesID to their WHERE clause.
    ''' </summary>
    Public modeAdd As Boolean = True
    Public ServicesID As Integer = 0

    Private Sub frmServices_New_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()
        LoadImageButton()
    End Sub

    Private Sub LoadLanguage()
        If LC = Language.Chinese Then
            Me.Text = "服务"
            Label1.Text = "服务名字"
            Label2.Text = "分数"
            btnSave.Text = "储存"
            btnClose.Text = "关闭"
        End If
    End Sub

    Private Sub LoadImageButton()
        btnSave.Image = My.Resources.resImage.Save
        btnClose.Image = My.Resources.resImage.Close
    End Sub

    ''' <summary>Fills the fields from the service of ServicesID.</summary>
    Public Sub DisplayDetails()
        Try
            Dim conn As OleDbConnection = GetConnection()
            strSQL = "SELECT * FROM Services WHERE ServicesID = ?"
            Dim cmd As New OleDbCommand(strSQL, conn)
            cmd.Parameters.AddWithValue("@ServicesID", ServicesID)
            Dim reader As OleDbDataReader = cmd.ExecuteReader
            ' Only the first matching row is read; if none matches, the boxes keep whatever they
            ' already held.
            If reader.Read() Then
                txtServicesName.Text = ProcessNull.GetString(reader("ServicesName"))
                txtPoint.Text = ProcessNull.GetString(reader("Point"))
            End If
            reader.Close()
            cmd.Dispose()
            conn.Close()
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "DisplayDetails", ex.Source, ex.Message)
        End Try
    End Sub

    Private Function Validation() As Boolean
        If txtServicesName.Text.Trim = String.Empty Then
            ' Any language other than English gets the Chinese text here, while LoadLanguage
            ' changes captions only for Chinese.
            If LC = Language.English Then
                ShowWarning("Please Key In Services Name", "Warning")
            Else
                ShowWarning("请输入服务名字", "警告")
            End If
            txtServicesName.Focus()
            Return False
        End If
        ' The same trimmed text is converted by UpdateRecord, so " 12.5 " passes and is stored as
        ' 12.5, while "abc" or an empty box stops here.
        If Not IsNumeric(txtPoint.Text.Trim) Then
            If LC = Language.English Then
                ShowWarning("Please Key In Point As A Number", "Warning")
            Else
                ShowWarning("请输入数字分数", "警告")
            End If
            txtPoint.Focus()
            Return False
        End If
        Return True
    End Function

    Private Function UpdateRecord() As Boolean
        Try
            Dim conn As OleDbConnection = GetConnection()
            If modeAdd Then
                strSQL = "INSERT INTO Services(ServicesName,Point,CreatedOn,UpdatedOn) VALUES(?,?,Now,Now)"
            Else
                strSQL = "UPDATE Services SET ServicesName = ?,Point = ?,UpdatedOn = Now WHERE ServicesID = ?"
            End If
            Dim cmd As New OleDbCommand(strSQL, conn)
            ' OLE DB binds ? marks by position and ignores these names, so the order must be name,
            ' point, and for an UPDATE the ID last for the WHERE.
            cmd.Parameters.AddWithValue("@ServicesName", txtServicesName.Text.Trim)
            ' A text IsNumeric accepts but Decimal cannot hold, such as "1E30", throws here and
            ' ends in the Catch, so the save returns False.
            cmd.Parameters.AddWithValue("@Point", CDec(txtPoint.Text.Trim))
            If Not modeAdd Then cmd.Parameters.AddWithValue("@ServicesID", ServicesID)
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            conn.Close()
            Return True
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "UpdateRecord", ex.Source, ex.Message)
            Return False
        End Try
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' AndAlso keeps UpdateRecord from running when validation fails; a failed save leaves the
        ' form open with its entries, and the list is refreshed only after a write succeeded.
        If Validation() AndAlso UpdateRecord() Then
            m_frmCaller.DisplayRecord()
            Me.Close()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmServices_New_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' While a control has focus, the form gets this event only when KeyPreview is True; Escape
        ' then closes without saving.
        If e.KeyCode = Keys.Escape Then btnClose_Click(sender, e)
    End Sub

End Class
