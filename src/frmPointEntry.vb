' Placeholder until its issue brings the real form: only the members its callers use.
Public Class frmPointEntry
    Inherits Form
    Public m_frmCaller As frmPointList
    Public modeAdd As Boolean = True
    Public pasFrom As Integer
    Public CustomerID As Integer
    Public PointTransID As Long
    Public Sub ClearTemp()
    End Sub
    Public Sub LoadCustomer()
    End Sub
    Public Sub DisplayDetails()
    End Sub
    Public Sub DisplayRecord()
    End Sub
End Class
