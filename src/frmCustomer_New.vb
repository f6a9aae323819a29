' Placeholder until its issue brings the real form: only the members its callers use.
Public Class frmCustomer_New
    Inherits Form
    Public m_frmCaller As frmCustomerList
    Public m_frmCaller1 As frmPointMain
    Public pageFrm As Integer
    Public modeAdd As Boolean = True
    Public CustomerID As Integer
    Public Sub NewLoading()
    End Sub
    Public Sub DisplayDetails()
    End Sub
End Class
