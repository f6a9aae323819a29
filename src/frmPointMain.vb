''' <summary>
''' Takes a scanned customer card ID and, after checking it against the Customer table, opens a
''' points-entry dialog for the matching customer. The OK handler, also reached by Enter, first asks
''' CardExpired and then SearchCustomer, and both read the trimmed text of txtCardID, so that box is
''' their only input. Escape closes the form. Other buttons open a modal new-customer form, which is
''' given this form as its caller, or a single point-list MDI child. Captions switch to Chinese when
''' LC is Chinese.
''' </summary>
Public Class frmPointMain

    ''' <summary>
    ''' Enter and Escape reuse the button handlers, passing the key event as their EventArgs.
    ''' </summary>
    Private Sub frmPointMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Call btnOK_Click(sender, e)
            Case Keys.Escape
                Call btnClose_Click(sender, e)
        End Select

    End Sub

    Private Sub frmPointMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadLanguage()
        Call LoadImageButton()

    End Sub
    Private Sub LoadLanguage()
        ' Only the Chinese case sets text here; for any other language the designer captions stay.
        If LC = Language.Chinese Then
            Me.Text = "进入顾客卡号"

            Me.Label1.Text = "顾客卡号"

            Me.btnCustomer.Text = "添新顾客"
            Me.btnPointList.Text = "分数目录"
            Me.btnOK.Text = "确定"
            Me.btnClose.Text = "关闭"

        End If


    End Sub
    Private Sub LoadImageButton()
        Me.btnClose.Image = My.Resources.resImage.Close
        Me.btnCustomer.Image = My.Resources.resImage.Add
        Me.btnPointList.Image = My.Resources.resImage.Point
        Me.btnOK.Image = My.Resources.resImage.Connect

    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' A blank or whitespace-only card ID never reaches the database.
        If txtCardID.Text.Trim <> String.Empty Then
            Dim intCustomerID As Integer = 0
            'check expired card
            If CardExpired() Then
                If LC = Language.English Then
                    ShowWarning("Card Expired", "Warning")
                Else
                    ShowWarning("会员卡已经过期", "警告")
                End If
            Else
                'search customer Database
                intCustomerID = SearchCustomer()
                ' SearchCustomer returns 0 both when no row matches and when the query throws, so
                ' either case ends here with the warning.
                If intCustomerID > 0 Then
                    'open point entry
                    OpenPointEntry(intCustomerID)
                    ' OpenPointEntry returns only after the modal dialog closes, so the box is
                    ' cleared after point entry is done.
                    txtCardID.Clear()
                Else
                    If LC = Language.English Then
                        ShowWarning("Card ID Not Exist", "Warning")
                    Else
                        ShowWarning("会员卡号不正确", "警告")
                    End If
                    txtCardID.Clear()
                    txtCardID.Focus()

                End If
            End If

        Else
            If LC = Language.English Then
                ShowWarning("Please Scan Card ID", "Warning")
            Else
                ShowWarning("请刷入你的卡", "警告")
            End If
            txtCardID.Focus()
        End If
        ' Focus returns to the card box on every path, ready for the next scan.
        txtCardID.Focus()

    End Sub
    Private Sub OpenPointEntry(ByVal ID As Integer)
        Try
            Dim frmPoint As New frmPointEntry
            frmPoint.StartPosition = FormStartPosition.CenterScreen
            ' The dialog's CustomerID is set after ClearTemp and before LoadCustomer, and the form
            ' is shown only after both calls.
            frmPoint.ClearTemp()
            frmPoint.CustomerID = ID
            frmPoint.LoadCustomer()
            frmPoint.ShowDialog()
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "OpenPointEntry", ex.Source, ex.Message)
        End Try

    End Sub
    'Check Card Expired Date
    Private Function CardExpired()
        Try
            Dim objConn As OleDb.OleDbConnection = GetConnection()
            ' A row matches only if it is not deleted, is flagged blnExpired, and its ExpiredDate
            ' is before today: an expiry of yesterday gives DateDiff -1 and counts, while today
            ' gives 0 and does not.
            strSQL = ("SELECT CustomerID FROM Customer WHERE IsDeleted = 0 AND CardID = ? AND blnExpired = true AND DateDiff('d',Date(),ExpiredDate) < 0")
            Dim objCmd As New OleDb.OleDbCommand(strSQL, objConn)
            objCmd.Parameters.AddWithValue("@CardID", txtCardID.Text.Trim)
            Dim objDR As OleDb.OleDbDataReader
            Dim blExpired As Boolean = False
            objDR = objCmd.ExecuteReader
            ' One row is enough to mark the card expired, so the loop stops after the first read.
            While objDR.Read
                blExpired = True
                Exit While
            End While
            'Clean up
            objDR.Close()
            objCmd.Dispose()
            objConn.Close()
            Return blExpired
        Catch ex As Exception
            ErrorLog.ShowError(Me.Name, "CardExpired", ex.Source, ex.Message)
            ' Returning 0 converts to False, so a failed check lets the caller go on to the
            ' customer lookup.
            Return 0
        End Try

    End Function
    Private Function SearchCustomer()
        Dim objConn As OleDb.OleDbConnection = Nothing
        Try
            objConn = GetConnection()
            strSQL = ("SELECT CustomerID FROM Customer WHERE IsDeleted = 0 AND CardID = ?")
            Dim objCmd As New OleDb.OleDbCommand(strSQL, objConn)
            objCmd.Parameters.AddWithValue("@CardID", txtCardID.Text.Trim)
            Dim objDR As OleDb.OleDbDataReader
            Dim intCustomerID As Integer = 0
            objDR = objCmd.ExecuteReader
            ' If several non-deleted customers share the CardID, only the first row the reader
            ' returns is used.
            While objDR.Read
                intCustomerID = objDR("CustomerID")
                Exit While
            End While
            'Clean up
            objDR.Close()
            objCmd.Dispose()
            objConn.Close()
            Return intCustomerID
        Catch ex As Exception
            If objConn IsNot Nothing Then objConn.Close()
            ErrorLog.ShowError(Me.Name, "SearchCustomer", ex.Source, ex.Message)
            Return 0
        End Try

    End Function
    Private Sub btnCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomer.Click
        Dim frmCustomer As New frmCustomer_New
        frmCustomer.m_frmCallerPoint = Me
        frmCustomer.pageFrm = 2
        frmCustomer.NewLoading()
        frmCustomer.StartPosition = FormStartPosition.CenterScreen
        frmCustomer.ShowDialog()
    End Sub

    Private Sub btnPointList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPointList.Click
        ' A second point list is not opened while one already exists as a child of g_frmMain.
        If IsMdiChildExist(g_frmMain, "frmPointList") = False Then
            Dim frmPointList As New frmPointList
            ShowMdiForm(frmPointList)
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
