''' <summary>
''' Checks that the yes/no and yes/no/cancel dialogs return the DialogResult of the button pressed.
''' Each click is queued with WhenShown before the call, because ShowYesNo and ShowYesNoCancel block
''' inside the dialog until the harness timer presses the button.
''' </summary>
Public Class DialogTests

    <Fact>
    Public Sub ShowYesNoGivesTheButtonClicked()
        WhenShown(Of frmYesNo)(Sub(frm) frm.btnYes.PerformClick())
        Assert.Equal(DialogResult.Yes, ShowYesNo("Delete?", "Delete"))
        WhenShown(Of frmYesNo)(Sub(frm) frm.btnNo.PerformClick())
        Assert.Equal(DialogResult.No, ShowYesNo("Delete?", "Delete"))
    End Sub

    <Fact>
    Public Sub ShowYesNoCancelGivesTheButtonClicked()
        ' Each answer queues its own WhenShown, because the harness timer stops and disposes
        ' itself after its first match.
        For Each answer As DialogResult In {DialogResult.Yes, DialogResult.No, DialogResult.Cancel}
            WhenShown(Of frmYesNoCancel)(Sub(frm)
                                             If answer = DialogResult.Yes Then frm.btnYes.PerformClick()
                                             If answer = DialogResult.No Then frm.btnNo.PerformClick()
                                             If answer = DialogResult.Cancel Then frm.btnCancel.PerformClick()
                                         End Sub)
            Assert.Equal(answer, ShowYesNoCancel("Delete this record?", "Delete Record"))
        Next
    End Sub

End Class
