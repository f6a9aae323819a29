''' <summary>
''' An OK-only notice whose button caption turns Chinese when LC is Chinese; clicking OK or pressing
''' Escape or Enter closes it through btnOK_Click.
''' </summary>
Public Class frmWarning

    Private Sub frmWarning_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If LC = Language.Chinese Then btnOK.Text = "确定"
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub frmWarning_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.Enter Then btnOK_Click(sender, e)
    End Sub

End Class
