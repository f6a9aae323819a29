' Placeholder until its issue brings the real form: only the members its callers use.
Public Class frmSMSSend
    Inherits Form
    Public m_frmCaller As frmSMSList
    Public Sub DisplaySendToList()
    End Sub
    Public Sub LoadSMSSender()
    End Sub
End Class
