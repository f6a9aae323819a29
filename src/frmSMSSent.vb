' Placeholder until its issue brings the real form: only the members its callers use.
Public Class frmSMSSent
    Inherits Form
    Public SMSListID As Integer
    Public Sub LoadLanguageType()
    End Sub
    Public Sub LoadSMSSender()
    End Sub
    Public Sub LoadSMSTemplate()
    End Sub
End Class
