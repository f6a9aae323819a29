' Placeholder until its issue brings the real form: only the members its callers use.
Public Class frmUser
    Inherits Form
    Public m_frmCaller As frmUserList
    Public modeAdd As Boolean = True
    Public UserID As Integer
    Public Sub DisplayDetails()
    End Sub
End Class
