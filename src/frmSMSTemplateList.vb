' Placeholder until its issue brings the real form: only the members its callers use.
Public Class frmSMSTemplateList
    Inherits Form
    Public m_frmCaller1 As frmSMSList
End Class
