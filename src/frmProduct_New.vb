Imports System.Data.OleDb

''' <summary>
''' Adds a product, or with modeAdd False edits the one of ProductID, then refreshes the list that
''' opened it. The brand is picked from the brands already used, or typed in new.
''' </summary>
Public Class frmProduct_New

    ''' <summary>
    ''' btnSave_Click calls DisplayRecord on it after every save, so it must be set before Save is
    ''' pressed.
    ''' </summary>
    Public m_frmCaller As frmProductList
    ''' <summary>
    ''' True inserts a new Product row; False updates the row of ProductID.
    ''' </summary>
    Public modeAdd As Boolean = True
    ''' <summary>
    ''' Used only when modeAdd is False, for DisplayDetails and the UPDATE.
    ''' </summary>
    Public ProductID As Integer = 0

    ''' <summary>
    ''' Load fills neither the brand list nor the fields. LoadBrand and DisplayDetails are Public
    ''' and do that when called.
    ''' </summary>
    Private Sub frmProduct_New_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()
        LoadImageButton()
    End Sub

    Private Sub LoadLanguage()
        If LC = Language.Chinese Then
            Me.Text = "货品"
            Label1.Text = "品牌"
            Label2.Text = "货品名字"
            Label3.Text = "分数"
            btnSave.Text = "储存"
            btnClose.Text = "关闭"
        End If
    End Sub

    Private Sub LoadImageButton()
        btnSave.Image = My.Resources.resImage.Save
        btnClose.Image = My.Resources.resImage.Close
    End Sub

    ''' <summary>Fills the brand picker with the brands already in Product.</summary>
    Public Sub LoadBrand()
        ' DISTINCT gives each brand once, sorted. Clearing first lets the list be reloaded without
        ' duplicates.
        Try
            Dim conn As OleDbConnection = GetConnection()
            strSQL = "SELECT DISTINCT BrandName FROM Product ORDER BY BrandName"
            Dim cmd As New OleDbCommand(strSQL, conn)
            Dim reader As OleDbDataReader = cmd.ExecuteReader
            cboBrand.Items.Clear()
            While reader.Read()
                Dim strBrand As String = ProcessNull.GetString(reader("BrandName"))
                ' Blank brands are skipped, so the picker has no empty entry.
                If strBrand <> String.Empty Then cboBrand.Items.Add(strBrand)
            End While
            reader.Close()
            cmd.Dispose()
            conn.Close()
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "LoadBrand", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>Fills the fields from the product of ProductID.</summary>
    Public Sub DisplayDetails()
        ' Only the first matching row is read. An unknown ProductID leaves the fields unchanged.
        Try
            Dim conn As OleDbConnection = GetConnection()
            strSQL = "SELECT * FROM Product WHERE ProductID = ?"
            Dim cmd As New OleDbCommand(strSQL, conn)
            cmd.Parameters.AddWithValue("@ProductID", ProductID)
            Dim reader As OleDbDataReader = cmd.ExecuteReader
            If reader.Read() Then
                ' Setting Text rather than picking an item shows the brand even if it is not in
                ' the list.
                cboBrand.Text = ProcessNull.GetString(reader("BrandName"))
                txtProductName.Text = ProcessNull.GetString(reader("ProductName"))
                txtPoint.Text = ProcessNull.GetString(reader("Point"))
            End If
            reader.Close()
            cmd.Dispose()
            conn.Close()
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "DisplayDetails", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The brand is not checked, so a product can be saved with a blank brand. LoadBrand then
    ''' leaves that brand out.
    ''' </summary>
    Private Function Validation() As Boolean
        If txtProductName.Text.Trim = String.Empty Then
            If LC = Language.English Then
                ShowWarning("Please Key In Product Name", "Warning")
            Else
                ShowWarning("请输入货品名字", "警告")
            End If
            txtProductName.Focus()
            Return False
        End If
        ' Any number passes, including zero and negative values. UpdateRecord converts this text
        ' with CDec.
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
                ' Both statements bind the ? marks by position: brand, name, points, and for the
                ' UPDATE the ProductID last.
                strSQL = "INSERT INTO Product(BrandName,ProductName,Point,CreatedOn,UpdatedOn) VALUES(?,?,?,Now,Now)"
            Else
                strSQL = "UPDATE Product SET BrandName = ?,ProductName = ?,Point = ?,UpdatedOn = Now WHERE ProductID = ?"
            End If
            Dim cmd As New OleDbCommand(strSQL, conn)
            cmd.Parameters.AddWithValue("@BrandName", cboBrand.Text.Trim)
            cmd.Parameters.AddWithValue("@ProductName", txtProductName.Text.Trim)
            cmd.Parameters.AddWithValue("@Point", CDec(txtPoint.Text.Trim))
            ' Added last, to match the final ? in the UPDATE's WHERE clause.
            If Not modeAdd Then cmd.Parameters.AddWithValue("@ProductID", ProductID)
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            conn.Close()
            Return True
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "UpdateRecord", ex.Source, ex.Message)
            ' On an error, False is returned so the form stays open with what was typed.
            Return False
        End Try
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' AndAlso means nothing is written when validation fails. The caller is refreshed only
        ' after a successful write.
        If Validation() AndAlso UpdateRecord() Then
            m_frmCaller.DisplayRecord()
            Me.Close()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape closes the form without saving, as the Close button does.
    ''' </summary>
    Private Sub frmProduct_New_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then btnClose_Click(sender, e)
    End Sub

End Class
