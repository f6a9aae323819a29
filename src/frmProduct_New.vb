' Placeholder until its issue brings the real form: only the members its callers use.
Public Class frmProduct_New
    Inherits Form
    Public m_frmCaller As frmProductList
    Public modeAdd As Boolean = True
    Public ProductID As Integer
    Public Sub LoadBrand()
    End Sub
    Public Sub DisplayDetails()
    End Sub
End Class
