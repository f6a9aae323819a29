' Placeholder until its issue brings the real form: only the members its callers use.
Public Class frmLogin
    Inherits Form
    Public m_frmCaller As frmMain
End Class
