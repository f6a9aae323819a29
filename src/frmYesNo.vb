Public Class frmYesNo

    ' The answer goes back through blnYesNo, which ShowYesNo returns. Closing any other way is No.
    Private Sub frmYesNo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        blnYesNo.blnYesNo = Windows.Forms.DialogResult.No
        If LC = Language.Chinese Then
            btnYes.Text = "要"
            btnNo.Text = "不要"
        End If
    End Sub

    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        blnYesNo.blnYesNo = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        blnYesNo.blnYesNo = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

End Class
