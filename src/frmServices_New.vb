' Placeholder until its issue brings the real form: only the members its callers use.
Public Class frmServices_New
    Inherits Form
    Public m_frmCaller As frmServicesList
    Public modeAdd As Boolean = True
    Public ServicesID As Integer
    Public Sub DisplayDetails()
    End Sub
End Class
