''' <summary>
''' Shared helpers that turn database field values, which may be DBNull, into ordinary .NET values
''' with defaults. They also convert between day or month numbers, month names and display strings.
''' The private constructor and NotInheritable keep the class from being created or extended, so
''' members are called through the type name. Most Get functions test IsDBNull first and return a
''' zero, empty or Nothing default. Otherwise they cast directly, so a value of an incompatible type
''' throws InvalidCastException instead of being defaulted.
''' </summary>
Public NotInheritable Class ProcessNull

#Region "Constructors"

    Private Sub New()
        'Empty
    End Sub

#End Region

#Region "CType Functions"

    ''' <summary>
    ''' DBNull gives an empty string. Anything else is cast to String and has its trailing
    ''' whitespace removed, so a padded field "ABC   " becomes "ABC".
    ''' </summary>
    Public Shared Function GetString(ByVal Value As Object) As String
        If IsDBNull(Value) Then
            Return ""
        Else
            Return CType(Value, String).TrimEnd
        End If
    End Function

    ''' <summary>
    ''' With an Integer, comparing to Nothing is comparing to 0, so 0 returns "" and 5 returns "5".
    ''' </summary>
    Public Shared Function GetEmpty(ByVal Value As Integer) As String
        If Value = Nothing Then
            Return ""
        Else
            Return CStr(Value)
        End If
    End Function

    ''' <summary>
    ''' VB string equality treats Nothing as equal to String.Empty, so both give 0. Other text goes
    ''' through CDec under the current culture, and non-numeric text throws.
    ''' </summary>
    Public Shared Function GetEmptyDecimal(ByVal Value As String) As Decimal
        If Value = String.Empty Then
            Return 0
        Else
            Return CDec(Value)
        End If
    End Function

    ''' <summary>
    ''' Empty or Nothing gives 0. Otherwise CInt parses and rounds, so "3.7" becomes 4, and
    ''' non-numeric text throws.
    ''' </summary>
    Public Shared Function GetInt(ByVal Value As String) As Integer
        If Value = String.Empty Then
            Return 0
        Else
            Return CInt(Value)
        End If
    End Function

    Public Shared Function GetInt16(ByVal Value As Object) As Short
        If IsDBNull(Value) Then
            Return 0
        Else
            Return CType(Value, Short)
        End If
    End Function

    Public Shared Function GetInt32(ByVal Value As Object) As Integer
        If IsDBNull(Value) Then
            Return 0
        Else
            Return CType(Value, Integer)
        End If
    End Function

    Public Shared Function GetDecimal(ByVal Value As Object) As Decimal
        If IsDBNull(Value) = True Then
            Return 0
        Else
            ' The value is converted to String first, so an empty-string field gives 0 instead of
            ' failing the Decimal conversion. A numeric object passes through this check and is
            ' then converted.
            If CType(Value, String) = "" Then
                Return 0
            Else
                Return CType(Value, Decimal)
            End If
        End If

    End Function

    Public Shared Function GetDouble(ByVal Value As Object) As Double
        If IsDBNull(Value) Then
            Return 0
        Else
            Return CType(Value, Double)
        End If
    End Function

    ''' <summary>
    ''' DBNull returns Nothing, which for a Date is Date.MinValue rather than a null reference.
    ''' Callers must compare against that value to detect a missing date.
    ''' </summary>
    Public Shared Function GetDateTime(ByVal Value As Object) As Date

        If IsDBNull(Value) Then
            Return Nothing
        Else
            Return CType(Value, Date)
        End If
    End Function

    ''' <summary>
    ''' Maps DBNull to Nothing and passes every other value through unchanged.
    ''' </summary>
    Public Shared Function GetSqlValue(ByVal Value As Object) As Object

        If IsDBNull(Value) Then
            Return Nothing
        Else
            Return Value
        End If
    End Function

    Public Shared Function GetByte(ByVal Value As Object) As Byte
        If IsDBNull(Value) Then
            Return 0
        Else
            Return CType(Value, Byte)
        End If
    End Function

    Public Shared Function GetBytes(ByVal Value As Object) As Byte()
        If IsDBNull(Value) Then
            Return Nothing
        Else
            Return CType(Value, Byte())
        End If
    End Function

    Public Shared Function GetBoolean(ByVal Value As Object) As Boolean
        If IsDBNull(Value) Then
            Return False
        Else
            Return CType(Value, Boolean)
        End If
    End Function

    ''' <summary>
    ''' Both DBNull and False give "No". Only a value that casts to True gives "Yes".
    ''' </summary>
    Public Shared Function GetYesNo(ByVal Value As Object) As String
        If IsDBNull(Value) Then
            Return "No"
        Else
            If CType(Value, Boolean) = False Then
                Return "No"
            Else
                Return "Yes"
            End If
        End If
    End Function

    Public Shared Function GetGUID(ByVal Value As Object) As System.Guid
        If IsDBNull(Value) = True Then
            Return System.Guid.Empty
        Else
            Return CType(Value, System.Guid)
        End If
    End Function
    ''' <summary>
    ''' Maps 1 to MONDAY through 6 to SATURDAY. Every other value, including 0, 7 and negatives,
    ''' falls to SUNDAY.
    ''' </summary>
    Public Shared Function GetDay(ByVal value As Integer) As String
        If value = 1 Then
            Return "MONDAY"
        ElseIf value = 2 Then
            Return "TUESDAY"
        ElseIf value = 3 Then
            Return "WEDNESDAY"
        ElseIf value = 4 Then
            Return "THURSDAY"
        ElseIf value = 5 Then
            Return "FRIDAY"
        ElseIf value = 6 Then
            Return "SATURDAY"
        Else
            Return "SUNDAY"
        End If
    End Function

#End Region

#Region "Date"

    ''' <summary>
    ''' Numbers 1 to 12 give the upper-case month name. Anything else gives an empty string.
    ''' </summary>
    Public Shared Function DisplayMonth(ByVal Value As Integer) As String
        If Value = 1 Then
            Return "JANUARY"
        ElseIf Value = 2 Then
            Return "FEBRUARY"
        ElseIf Value = 3 Then
            Return "MARCH"
        ElseIf Value = 4 Then
            Return "APRIL"
        ElseIf Value = 5 Then
            Return "MAY"
        ElseIf Value = 6 Then
            Return "JUNE"
        ElseIf Value = 7 Then
            Return "JULY"
        ElseIf Value = 8 Then
            Return "AUGUST"
        ElseIf Value = 9 Then
            Return "SEPTEMBER"
        ElseIf Value = 10 Then
            Return "OCTOBER"
        ElseIf Value = 11 Then
            Return "NOVEMBER"
        ElseIf Value = 12 Then
            Return "DECEMBER"
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Matching ignores case through UCase, so "march" and "March" both give "03". The result is
    ''' always two digits, and an unrecognised name gives "".
    ''' </summary>
    Public Shared Function GetMonth(ByVal Value As String) As String

        If UCase(Value) = UCase("JANUARY") Then
            Return "01"
        ElseIf UCase(Value) = UCase("FEBRUARY") Then
            Return "02"
        ElseIf UCase(Value) = UCase("MARCH") Then
            Return "03"
        ElseIf UCase(Value) = UCase("APRIL") Then
            Return "04"
        ElseIf UCase(Value) = UCase("MAY") Then
            Return "05"
        ElseIf UCase(Value) = UCase("JUNE") Then
            Return "06"
        ElseIf UCase(Value) = UCase("JULY") Then
            Return "07"
        ElseIf UCase(Value) = UCase("AUGUST") Then
            Return "08"
        ElseIf UCase(Value) = UCase("SEPTEMBER") Then
            Return "09"
        ElseIf UCase(Value) = UCase("OCTOBER") Then
            Return "10"
        ElseIf UCase(Value) = UCase("NOVEMBER") Then
            Return "11"
        ElseIf UCase(Value) = UCase("DECEMBER") Then
            Return "12"
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Chooses the month length from a fixed table using only the date's month and year.
    ''' </summary>
    Public Shared Function GetLastDay(ByVal dtDate As Date) As Integer
        Dim iLastDay As Integer
        Dim inYear As Integer = dtDate.Year
        Dim inMonth As Integer = dtDate.Month
        If inMonth = 1 Then
            iLastDay = 31
        ElseIf inMonth = 2 Then
            ' February gets 29 days when the year is divisible by 4 and 28 otherwise.
            If inYear Mod 4 = 0 Then
                iLastDay = 29
            Else
                iLastDay = 28
            End If
        ElseIf inMonth = 3 Then
            iLastDay = 31
        ElseIf inMonth = 4 Then
            iLastDay = 30
        ElseIf inMonth = 5 Then
            iLastDay = 31
        ElseIf inMonth = 6 Then
            iLastDay = 30
        ElseIf inMonth = 7 Then
            iLastDay = 31
        ElseIf inMonth = 8 Then
            iLastDay = 31
        ElseIf inMonth = 9 Then
            iLastDay = 30
        ElseIf inMonth = 10 Then
            iLastDay = 31
        ElseIf inMonth = 11 Then
            iLastDay = 30
        Else
            iLastDay = 31
        End If
        Return iLastDay
    End Function

    Public Shared Function CheckLastDay(ByVal strDate As String) As Integer
        Dim iLastDay As Integer
        ' Expects at least four characters, a two-digit year followed by a two-digit month. "2402"
        ' gives year 24 and month 2, so 29 days, and "2502" gives 28. Shorter or non-numeric text
        ' throws.
        Dim inYear As Integer = CType(strDate.Substring(0, 2), Integer)
        Dim inMonth As Integer = CType(strDate.Substring(2, 2), Integer)
        If inMonth = 1 Then
            iLastDay = 31
        ElseIf inMonth = 2 Then
            If inYear Mod 4 = 0 Then
                iLastDay = 29
            Else
                iLastDay = 28
            End If
        ElseIf inMonth = 3 Then
            iLastDay = 31
        ElseIf inMonth = 4 Then
            iLastDay = 30
        ElseIf inMonth = 5 Then
            iLastDay = 31
        ElseIf inMonth = 6 Then
            iLastDay = 30
        ElseIf inMonth = 7 Then
            iLastDay = 31
        ElseIf inMonth = 8 Then
            iLastDay = 31
        ElseIf inMonth = 9 Then
            iLastDay = 30
        ElseIf inMonth = 10 Then
            iLastDay = 31
        ElseIf inMonth = 11 Then
            iLastDay = 30
        Else
            ' Month 12, and any month number outside 1 to 11, falls to 31.
            iLastDay = 31
        End If
        Return iLastDay
    End Function

#End Region

#Region "Decimal"

    ''' <summary>
    ''' When sta is True the result is "0", whatever the value.
    ''' </summary>
    Public Shared Function FormatDecimal(ByVal Value As Decimal, ByVal sta As Boolean) As String
        If sta = True Then
            Return "0"
        Else
            If (IsDBNull(Value)) Or (Value = 0) Then
                Return "0.00"
            ElseIf (Value < 1) Then
                Return Format(Value, "0.00")
            Else
                ' Values of 1 or more use ".00", so 12.5 gives "12.50".
                Return Format(Value, ".00")
            End If
        End If
    End Function
#End Region

End Class
