''' <summary>
''' Shows the application's name and version with a close button, labelled in Chinese when that
''' language is set; Escape closes it too.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If LC = Language.Chinese Then
            Me.Text = "关于"
            btnClose.Text = "关闭"
        End If
        btnClose.Image = My.Resources.resImage.Close
        ' Both values come from the assembly's attributes, so they change with the build, not
        ' here.
        lblProductName.Text = Application.ProductName
        lblVersion.Text = "Version " & Application.ProductVersion
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmAbout_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then btnClose_Click(sender, e)
    End Sub

End Class
