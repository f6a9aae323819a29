''' <summary>
''' Carries several results in one object: a DialogResult, two flags and a stylist ID. Each property
''' only reads or writes its own backing field, with no checks.
''' </summary>
Public Class ReturnValue
    ''' <summary>
    ''' The property for this field is named blnYesNo but holds a DialogResult, so compare it with
    ''' DialogResult values rather than True or False.
    ''' </summary>
    Private _RetYesNo As DialogResult
    Private _RETURN As Boolean
    Private _STYLISTID As Integer
    Private _CLOSE As Boolean

    Public Property blnYesNo() As DialogResult
        Get
            Return _RetYesNo
        End Get
        Set(ByVal Value As DialogResult)
            _RetYesNo = Value
        End Set
    End Property

    Public Property blnRETURN() As Boolean
        Get
            Return _RETURN
        End Get
        Set(ByVal Value As Boolean)
            _RETURN = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 0 until it is assigned.
    ''' </summary>
    Public Property StylistID() As Integer
        Get
            Return _STYLISTID
        End Get
        Set(ByVal Value As Integer)
            _STYLISTID = Value
        End Set
    End Property

    Public Property blnClose() As Boolean
        Get
            Return _CLOSE
        End Get
        Set(ByVal Value As Boolean)
            _CLOSE = Value
        End Set
    End Property

End Class
