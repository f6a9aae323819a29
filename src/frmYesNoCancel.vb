''' <summary>
''' A three-button prompt whose Load presets the shared answer and whose Yes, No and Cancel buttons
''' each overwrite it before closing; unlike frmYesNo, it leaves its captions untranslated.
''' </summary>
Public Class frmYesNoCancel

    ' The answer goes back through blnYesNo, which ShowYesNoCancel returns. Closing any other way
    ' is Cancel.
    Private Sub frmYesNoCancel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This reset runs on every Load because blnYesNo outlives the form; without it, an earlier
        ' prompt's answer would be returned.
        blnYesNo.blnYesNo = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        blnYesNo.blnYesNo = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        blnYesNo.blnYesNo = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        blnYesNo.blnYesNo = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
