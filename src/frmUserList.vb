''' <summary>
''' Lists user accounts from the Users table in a checkbox list view and lets the operator add, edit
''' or delete them through a modal frmUser dialog. DisplayRecord loads the rows into the dv field
''' and builds one list row per view row in the same order. OpenRecord and DeleteRecord rely on that
''' to map a list index straight to a dv row and its ID. Load sets captions, images and columns
''' before the first DisplayRecord, and the list is reloaded after a deletion runs. Deletion is
''' driven by checked rows, editing by the focused row.
''' </summary>
Public Class frmUserList
    ''' <summary>
    ''' Holds the rows from the last DisplayRecord; list row n shows dv row n, which is how the
    ''' other methods recover a user's ID from a list position.
    ''' </summary>
    Dim dv As DataView

#Region " Initialize List View "
    ''' <summary>
    ''' Builds the seven columns once, with texts chosen by LC; an LC matching none of the three
    ''' branches leaves the view with no columns. CheckBoxes is on because deletion works on checked
    ''' rows, while MultiSelect is off so editing has a single focused row.
    ''' </summary>
    Private Sub InitListView()
        With lvwList
            .AllowColumnReorder = True
            .View = View.Details
            .HideSelection = False
            .FullRowSelect = True
            .MultiSelect = False
            .CheckBoxes = True
            .HideSelection = False
            .GridLines = True
            If LC = Language.English Then
                .Columns.Add("No.", 50, HorizontalAlignment.Left)
                .Columns.Add("Name", 250, HorizontalAlignment.Left)
                .Columns.Add("User Name", 150, HorizontalAlignment.Left)
                .Columns.Add("User Group", 100, HorizontalAlignment.Left)
                .Columns.Add("Allow Delete", 100, HorizontalAlignment.Left)
                .Columns.Add("Created On", 150, HorizontalAlignment.Left)
                .Columns.Add("Updated On", 150, HorizontalAlignment.Left)
            ElseIf LC = Language.Chinese Then
                .Columns.Add("编号", 50, HorizontalAlignment.Left)
                .Columns.Add("名字", 250, HorizontalAlignment.Left)
                .Columns.Add("用户名字", 150, HorizontalAlignment.Left)
                .Columns.Add("用户组", 100, HorizontalAlignment.Left)
                .Columns.Add("可以删除", 100, HorizontalAlignment.Left)
                .Columns.Add("创建在", 150, HorizontalAlignment.Left)
                .Columns.Add("更新在", 150, HorizontalAlignment.Left)
            ElseIf LC = 2 Then
                .Columns.Add("No", 50, HorizontalAlignment.Left)
                .Columns.Add("Name", 250, HorizontalAlignment.Left)
                .Columns.Add("Name Pengguna", 150, HorizontalAlignment.Left)
                .Columns.Add("Kumpulan Pengguna", 100, HorizontalAlignment.Left)
                .Columns.Add("Boleh Memadam", 100, HorizontalAlignment.Left)
                .Columns.Add("Ditambah Pada", 150, HorizontalAlignment.Left)
                .Columns.Add("Diupdate Pada", 150, HorizontalAlignment.Left)
            End If
        End With
    End Sub

#End Region

#Region " Form Load "
    ''' <summary>
    ''' Columns must exist before DisplayRecord adds rows with six subitems each. The Delete button
    ''' follows glDelete only here, so its state is fixed for the life of the form.
    ''' </summary>
    Private Sub frmUserList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()
        LoadImageButton()
        InitListView()
        DisplayRecord()
        If glDelete Then
            btnDelete.Enabled = True
        Else
            btnDelete.Enabled = False
        End If
    End Sub
#End Region

#Region " Load Language "
    Private Sub LoadLanguage()
        If LC = Language.Chinese Then
            Me.Text = "用户目录"
            btnNew.Text = "添新"
            btnEdit.Text = "更新"
            btnDelete.Text = "删除"
            btnClose.Text = "关闭"
        End If
    End Sub
#End Region

#Region " Load Image Button "
    Private Sub LoadImageButton()
        btnNew.Image = My.Resources.resImage.Add
        btnEdit.Image = My.Resources.resImage.Edit
        btnDelete.Image = My.Resources.resImage.Delete
        btnClose.Image = My.Resources.resImage.Close
    End Sub
#End Region

#Region " Display Record "
    ''' <summary>
    ''' Reloads everything: the connection is closed once the adapter has filled the data set, and
    ''' the list is then rebuilt from dv. Row numbers are positions, not IDs, so the third user by
    ''' Username shows "3". Clearing the list drops any selection, which is why Edit is disabled at
    ''' the end. Any failure, such as a CreatedOn value CDate cannot convert, is reported through
    ''' ErrorLog, and rows already added stay in the list.
    ''' </summary>
    Public Sub DisplayRecord()
        Dim cn As OleDb.OleDbConnection = Nothing
        Try
            ' Sorting by Username fixes both the display order and the index mapping into dv used
            ' by OpenRecord and DeleteRecord.
            strSQL = "SELECT * FROM Users ORDER BY Username "

            cn = GetConnection()
            Dim ds As New DataSet
            Dim da As New OleDb.OleDbDataAdapter(strSQL, cn)
            da.Fill(ds)
            dv = ds.Tables(0).DefaultView
            ds.Dispose()
            da.Dispose()
            cn.Close()

            lvwList.Items.Clear()
            If dv.Count > 0 Then
                Dim i As Integer
                For i = 0 To dv.Count - 1
                    Dim lvwItem As New ListViewItem
                    lvwItem.Text = (i + 1).ToString

                    Dim lvwSubItem = New ListViewItem.ListViewSubItem
                    lvwSubItem.Text = ProcessNull.GetString(dv(i).Row("FullName"))
                    lvwItem.SubItems.Add(lvwSubItem)

                    lvwSubItem = New ListViewItem.ListViewSubItem
                    lvwSubItem.Text = ProcessNull.GetString(dv(i).Row("UserName"))
                    lvwItem.SubItems.Add(lvwSubItem)

                    lvwSubItem = New ListViewItem.ListViewSubItem
                    lvwSubItem.Text = GetUserGroup(ProcessNull.GetInt16(dv(i).Row("UserGroup")))
                    lvwItem.SubItems.Add(lvwSubItem)

                    lvwSubItem = New ListViewItem.ListViewSubItem
                    lvwSubItem.Text = ProcessNull.GetYesNo(dv(i).Row("AllowDelete"))
                    lvwItem.SubItems.Add(lvwSubItem)

                    lvwSubItem = New ListViewItem.ListViewSubItem
                    lvwSubItem.Text = DisplayDateTime(CDate(dv(i).Row("CreatedOn")))
                    lvwItem.SubItems.Add(lvwSubItem)

                    lvwSubItem = New ListViewItem.ListViewSubItem
                    lvwSubItem.Text = DisplayDateTime(CDate(dv(i).Row("UpdatedOn")))
                    lvwItem.SubItems.Add(lvwSubItem)

                    lvwList.Items.Add(lvwItem)
                Next
            End If
            btnEdit.Enabled = False
        Catch ex As Exception
            If cn IsNot Nothing Then cn.Close()
            ErrorLog.ShowError(Me.Name, "DisplayRecord", ex.Source, ex.Message)
        End Try
    End Sub
#End Region

#Region " User Group "
    ''' <summary>
    ''' Any value other than 0 maps to "User", and both texts are English whatever LC is.
    ''' </summary>
    Private Function GetUserGroup(ByVal UserGroup As Integer) As String
        Try
            If UserGroup = 0 Then
                Return "Administrator"
            Else
                Return "User"
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function
#End Region

#Region " Menu System "
    ''' <summary>
    ''' Opens an empty frmUser modally, passing this form as m_frmCaller; this handler itself does
    ''' not reload the list afterward.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Dim fUser As New frmUser
        fUser.m_frmCaller = Me
        fUser.StartPosition = FormStartPosition.CenterScreen
        fUser.ShowDialog()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        OpenRecord() ' Edit
    End Sub
#End Region

#Region " Open Record "
    ''' <summary>
    ''' Finds the ID through the focused row's index into dv. It then sets UserID and modeAdd before
    ''' calling DisplayDetails, so the dialog is filled for that user before it is shown modally.
    ''' </summary>
    Private Sub OpenRecord()
        Try
            ' With no focused item this throws and the Catch shows the error.
            Dim iIndex As Integer = lvwList.FocusedItem.Index()
            Dim iID As Integer = dv.Item(iIndex).Item("ID")
            Dim fUser As New frmUser
            fUser.m_frmCaller = Me
            fUser.modeAdd = False
            fUser.UserID = iID
            fUser.DisplayDetails()
            fUser.StartPosition = FormStartPosition.CenterScreen
            fUser.ShowDialog()
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "OpenRecord", ex.Source, ex.Message)
        End Try
    End Sub
#End Region

#Region " Delete Record "
    ''' <summary>
    ''' The list is reloaded only when DeleteRecord returns True, which happens after a Yes and also
    ''' after an error.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If DeleteRecord() Then
            DisplayRecord()
        End If
    End Sub

    ''' <summary>
    ''' Asks once, then walks every list row and deletes the user behind each checked one over a
    ''' single connection. choice starts as DialogResult.None, so an LC with no prompt branch
    ''' deletes nothing and returns False. CanDelete runs per row against the live count, so with 3
    ''' users all checked the first two are deleted and the third is kept because the count has
    ''' dropped to 1.
    ''' </summary>
    Private Function DeleteRecord()
        Dim choice As DialogResult
        Dim index As Integer
        Dim cn As OleDb.OleDbConnection = Nothing
        Try
            If LC = Language.English Then
                choice = ShowYesNo("Do You Want To Delete These User?", "Delete User")
            ElseIf LC = Language.Chinese Then
                choice = ShowYesNo("您确定要删除这些用户?", "删除用户")
            ElseIf LC = 2 Then
                choice = ShowYesNo("Kamu Pasti Nak Memadam Pengguna?", "Memadam Pengguna")
            End If
            If choice = Windows.Forms.DialogResult.Yes Then
                cn = GetConnection()
                Dim intUserID As Integer
                For index = 0 To lvwList.Items.Count - 1
                    If lvwList.Items.Item(index).Checked = True Then
                        intUserID = dv.Item(index).Item("ID")
                        ' CanDelete overwrites strSQL, so the DELETE text must be assigned after
                        ' it returns, as it is here.
                        If CanDelete() Then
                            strSQL = "DELETE FROM Users WHERE ID = ?"
                            Dim cmdDelete As OleDb.OleDbCommand
                            cmdDelete = New OleDb.OleDbCommand(strSQL, cn)
                            ' OLE DB binds parameters by position to the ? placeholder; the "@ID"
                            ' name is only a label.
                            cmdDelete.Parameters.AddWithValue("@ID", intUserID)
                            cmdDelete.ExecuteNonQuery()
                            cmdDelete.Dispose()
                        End If
                    End If
                Next
                cn.Close()
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' Rows deleted before a failure stay deleted, so the list is reloaded all the same.
            If cn IsNot Nothing Then cn.Close()
            ErrorLog.ShowError(Me.Name, "DeleteRecord", ex.Source, ex.Message)
            Return True
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Opens its own connection and counts every user, so it does not look at which user is being
    ''' deleted; it refuses only when a single account remains.
    ''' </summary>
    Private Function CanDelete()
        Dim cn As OleDb.OleDbConnection = Nothing
        Try
            cn = GetConnection()
            strSQL = "SELECT COUNT(*) AS CNT FROM Users"
            Dim iCount As Integer = 0
            Dim cmdCount As New OleDb.OleDbCommand(strSQL, cn)
            ' ExecuteScalar returns an Object, which is converted to Integer implicitly here.
            iCount = cmdCount.ExecuteScalar
            cmdCount.Dispose()
            cn.Close()
            ' Only a count of exactly 1 blocks deletion. An error while counting, shown, also
            ' blocks it.
            If iCount = 1 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            If cn IsNot Nothing Then cn.Close()
            ErrorLog.ShowError(Me.Name, "CanDelete", ex.Source, ex.Message)
            Return False
        End Try
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Activating a row opens it for editing, the same as the Edit button.
    ''' </summary>
    Private Sub lvwList_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwList.ItemActivate
        OpenRecord() ' Edit
    End Sub

    ''' <summary>
    ''' Edit follows the selection, while Delete keeps its load-time state and works on checkboxes,
    ''' which are independent of selection.
    ''' </summary>
    Private Sub lvwList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwList.SelectedIndexChanged
        If lvwList.SelectedItems.Count > 0 Then
            btnEdit.Enabled = True
        Else
            btnEdit.Enabled = False
        End If
    End Sub
End Class
