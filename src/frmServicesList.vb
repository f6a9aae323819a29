' Lists rows of the Services table in a checkbox ListView, with an optional name search, and opens
' frmServices_New to add or edit a record. It also deletes the checked rows. DisplayRecord fills
' both the list and the dv field. OpenRecord and DeleteRecord turn a list position back into a
' ServicesID by reading dv at that same index, so the list must stay in dv's order. On Load, the
' columns are built before the first DisplayRecord.
Imports System.Data.OleDb

Public Class frmServicesList

    ''' <summary>
    ''' Result of the last DisplayRecord query. Row i here matches list item i because items are
    ''' added in dv order with nothing skipped.
    ''' </summary>
    Private dv As DataView

    ''' <summary>
    ''' Checkboxes mark rows for deletion and single full-row selection drives editing. The five
    ''' columns must match the order of the subitems built in DisplayRecord. If LC matches none of
    ''' the three values, no columns are added. Each call appends columns, so it runs only once,
    ''' from Load.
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
                .Columns.Add("Services Name", 250, HorizontalAlignment.Left)
                .Columns.Add("Point", 80, HorizontalAlignment.Left)
                .Columns.Add("Created On", 150, HorizontalAlignment.Left)
                .Columns.Add("Updated On", 150, HorizontalAlignment.Left)
            ElseIf LC = Language.Chinese Then
                .Columns.Add("编号", 50, HorizontalAlignment.Left)
                .Columns.Add("服务名字", 250, HorizontalAlignment.Left)
                .Columns.Add("分数", 80, HorizontalAlignment.Left)
                .Columns.Add("创建在", 150, HorizontalAlignment.Left)
                .Columns.Add("更新在", 150, HorizontalAlignment.Left)
            ElseIf LC = 2 Then
                .Columns.Add("No", 50, HorizontalAlignment.Left)
                .Columns.Add("Nama Perkhidmatan", 250, HorizontalAlignment.Left)
                .Columns.Add("Mata", 80, HorizontalAlignment.Left)
                .Columns.Add("Tarikh Mendaftar", 150, HorizontalAlignment.Left)
                .Columns.Add("Diupdate Pada", 150, HorizontalAlignment.Left)
            End If
        End With
    End Sub

    Private Sub frmServicesList_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                btnClose_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Labels, images and columns are set up before the first DisplayRecord so the rows arrive
    ''' under their columns. glDelete alone decides whether deleting is allowed on this form.
    ''' </summary>
    Private Sub frmServicesList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()
        LoadImageButton()
        InitListView()
        DisplayRecord()

        If glDelete = True Then
            btnDelete.Enabled = True
        Else
            btnDelete.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Only Chinese relabels the controls; English and Malay keep the designer text.
    ''' </summary>
    Private Sub LoadLanguage()
        If LC = Language.Chinese Then
            Me.Text = "服务目录"
            GroupBox1.Text = "服务详细"
            Label1.Text = "服务名字"
            btnSearch.Text = "查找"
            btnNew.Text = "添新"
            btnEdit.Text = "更新"
            btnDelete.Text = "删除"
            btnClose.Text = "关闭"
        End If
    End Sub

    Private Sub LoadImageButton()
        btnNew.Image = My.Resources.resImage.Add
        btnEdit.Image = My.Resources.resImage.Edit
        btnDelete.Image = My.Resources.resImage.Delete
        btnClose.Image = My.Resources.resImage.Close
        btnSearch.Image = My.Resources.resImage.Search
    End Sub

    ''' <summary>
    ''' The fixed "ServicesID &gt; 0" condition lets the optional name filter be appended with AND.
    ''' It also leaves out any rows with an ID of zero or below. Runs on Load, on Search and after a
    ''' delete.
    ''' </summary>
    Sub DisplayRecord()
        Dim strFilter As String
        Dim conn As OleDbConnection = Nothing

        Try
            strFilter = txtServicesName.Text.Trim

            strSQL = "SELECT * FROM Services WHERE ServicesID > 0 "

            If strFilter <> String.Empty Then
                ' OleDb parameters are positional, so this ? takes the single parameter added
                ' below, whatever its name.
                strSQL += " AND ServicesName LIKE ? "
            End If

            strSQL += " ORDER BY ServicesName"

            conn = GetConnection()
            Dim dst As New DataSet
            Dim da As New OleDbDataAdapter(strSQL, conn)
            If strFilter <> String.Empty Then
                ' Wraps the text for a contains-match: typing "wash" sends "%wash%", which matches
                ' any name with "wash" anywhere in it.
                da.SelectCommand.Parameters.AddWithValue("@ServicesName", "%" & strFilter & "%")
            End If
            da.Fill(dst)
            dv = dst.Tables(0).DefaultView

            dst.Dispose()
            da.Dispose()
            conn.Close()

            lvwList.Items.Clear()

            If dv.Count > 0 Then

                ' The first column is a running number, 1 to dv.Count, not the ServicesID. If
                ' CreatedOn or UpdatedOn is null, CDate throws, the loop stops and the Catch
                ' reports it, leaving only the rows added so far.
                For i = 0 To dv.Count - 1
                    Dim itm As New ListViewItem
                    itm.Text = (i + 1).ToString
                    Dim subItm As New ListViewItem.ListViewSubItem
                    subItm.Text = ProcessNull.GetString(dv(i).Row("ServicesName"))
                    itm.SubItems.Add(subItm)

                    subItm = New ListViewItem.ListViewSubItem
                    subItm.Text = ProcessNull.GetString(dv(i).Row("Point"))
                    itm.SubItems.Add(subItm)

                    subItm = New ListViewItem.ListViewSubItem
                    subItm.Text = DisplayDateTime(CDate(dv(i).Row("CreatedOn")))
                    itm.SubItems.Add(subItm)

                    subItm = New ListViewItem.ListViewSubItem
                    subItm.Text = DisplayDateTime(CDate(dv(i).Row("UpdatedOn")))
                    itm.SubItems.Add(subItm)

                    lvwList.Items.Add(itm)
                Next
            End If
            ' Reloading clears the list and its selection, so Edit waits until
            ' SelectedIndexChanged sees a new selection.
            btnEdit.Enabled = False
        Catch ex As Exception
            If conn IsNot Nothing Then conn.Close()
            ErrorLog.ShowError(Me.Name, "DisplayRecord", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike OpenRecord, this leaves modeAdd and ServicesID at the new form's own values.
    ''' ShowDialog blocks until that form closes.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Dim frmServices_New As New frmServices_New
        frmServices_New.m_frmCaller = Me
        frmServices_New.StartPosition = FormStartPosition.CenterScreen
        frmServices_New.ShowDialog()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        OpenRecord()
    End Sub

    Private Sub OpenRecord()
        Try
            ' With no focused item, this throws and the Catch shows the error.
            Dim iIndex As Integer = lvwList.FocusedItem.Index
            ' The focused item's index selects the same row in dv, which gives the record's key.
            Dim iServicesID As Integer = CInt(dv.Item(iIndex).Item("ServicesID"))

            Dim frmServices_New As New frmServices_New
            frmServices_New.m_frmCaller = Me
            ' The mode and the ID are set before DisplayDetails and ShowDialog run on the edit
            ' form.
            frmServices_New.modeAdd = False
            frmServices_New.ServicesID = iServicesID
            frmServices_New.DisplayDetails()
            frmServices_New.StartPosition = FormStartPosition.CenterScreen
            frmServices_New.ShowDialog()
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "OpenRecord", ex.Source, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deleting works on checked items, not on the selection used by Edit.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lvwList.CheckedItems.Count = 0 Then
            ' LC 2 shows the Malay warning, and any other LC but 0 the Chinese one.
            If LC = Language.English Then
                ShowWarning("Please Select Record To Delete", "Delete Record")
            ElseIf LC = 2 Then
                ShowWarning("Sila Pilih Rekod Untuk Dipadam", "Memadam Rekod")
            Else
                ShowWarning("请选择记录给删除", "删除记录")
            End If
        Else
            ' DeleteRecord returns True on every path, even when the user answers No, so the list
            ' is always reloaded here.
            If DeleteRecord() Then
                DisplayRecord()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation in the current language. If LC matches none of the three values, dr
    ''' keeps its default, which is not Yes, so nothing is deleted. Otherwise it issues one DELETE
    ''' per checked item, all on one connection. For example, if items 0 and 2 are checked, the rows
    ''' deleted are the ServicesIDs of dv rows 0 and 2.
    ''' </summary>
    Private Function DeleteRecord()
        Dim iServicesID As Integer
        Dim dr As DialogResult
        Dim conn As OleDbConnection = Nothing

        Try
            If LC = Language.English Then
                dr = ShowYesNo("Do You Want To Delete These Services?", "Delete Services")
            ElseIf LC = Language.Chinese Then
                dr = ShowYesNo("您确定要删除这些服务?", "删除服务")
            ElseIf LC = 2 Then
                dr = ShowYesNo("Kamu Pasti Nak Memadam Perkhidmatan?", "Memadam Perkhidmatan")
            End If

            If dr = DialogResult.Yes Then
                ' ExecuteNonQuery needs an open connection, and Open is never called here, so
                ' GetConnection must return one already open.
                conn = GetConnection()
                Dim cmd As OleDbCommand

                For i = 0 To lvwList.Items.Count - 1
                    If lvwList.Items(i).Checked = True Then
                        iServicesID = CInt(dv.Item(i).Item("ServicesID"))

                        ' strSQL is not declared locally, so this overwrites the text last set by
                        ' DisplayRecord. The reload that follows rebuilds it.
                        strSQL = "DELETE FROM Services WHERE ServicesID = " & iServicesID
                        cmd = New OleDbCommand(strSQL, conn)
                        cmd.ExecuteNonQuery()
                        cmd.Dispose()
                    End If
                Next

                conn.Close()
            End If

            Return True
        Catch ex As Exception
            ' Rows deleted before the error stay deleted, so the list is reloaded all the same.
            If conn IsNot Nothing Then conn.Close()
            ErrorLog.ShowError(Me.Name, "DeleteRecord", ex.Source, ex.Message)
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Activating an item, by double-click or Enter, opens it the same way as the Edit button.
    ''' </summary>
    Private Sub lvwList_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwList.ItemActivate
        OpenRecord()
    End Sub

    Private Sub lvwList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwList.SelectedIndexChanged
        If lvwList.SelectedItems.Count > 0 Then
            btnEdit.Enabled = True
        Else
            btnEdit.Enabled = False
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Search simply reruns the query with whatever is in txtServicesName now. An empty box lists
    ''' all rows.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        DisplayRecord()
    End Sub

End Class
