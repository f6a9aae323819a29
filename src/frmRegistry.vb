''' <summary>
''' The licence dialog that frmMain opens when ReadRegistry finds no valid key. Register sets
''' bolRegistry, Demo sets blnDemo; Close leaves both False and frmMain then ends the program.
''' </summary>
Public Class frmRegistry

    Private Sub frmRegistry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()
        LoadImageButton()
    End Sub

    Private Sub LoadLanguage()
        If LC = Language.Chinese Then
            Me.Text = "注册"
            Label1.Text = "产品钥匙"
            btnRegister.Text = "注册"
            btnDemo.Text = "试用"
            btnClose.Text = "关闭"
        End If
    End Sub

    Private Sub LoadImageButton()
        btnRegister.Image = My.Resources.resImage.Save
        btnClose.Image = My.Resources.resImage.Close
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        Dim strKey As String
        ' The key is made from this machine's Windows product ID and disk serial. Where they cannot
        ' be read (no WMI) there is no key, and nothing typed matches.
        Try
            strKey = ConvertProductKey()
        Catch ex As Exception
            strKey = ""
        End Try

        If strKey <> String.Empty And txtProductKey.Text.Trim = strKey Then
            WriteRegistry(strKey)
            bolRegistry = True
            Me.Close()
        Else
            If LC = Language.English Then
                ShowWarning("Invalid Product Key", "Warning")
            Else
                ShowWarning("产品钥匙不正确", "警告")
            End If
            txtProductKey.Focus()
        End If
    End Sub

    Private Sub btnDemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDemo.Click
        blnDemo = True
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmRegistry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then btnClose_Click(sender, e)
    End Sub

End Class
