Imports Microsoft.VisualBasic
Imports System

''' <summary>
''' Builds culture-independent SQL date text from numeric date parts, and culture-dependent display
''' text through Format with custom patterns.
''' </summary>
Module modValidation

    '**********************************************************
    '  Format date for SQL (yyyy-MM-dd)
    '*********************************************************
    Public Function FormatSQLDate(ByVal dtmDate As Date) As String
        Dim strDate As String

        ' Month and day are padded to two digits, so month 3 becomes "03". The year is not padded,
        ' so a year below 1000 gives fewer than four digits.
        strDate = dtmDate.Year & "-" & Format(dtmDate.Month, "00") & "-" & Format(dtmDate.Day, "00")

        Return strDate
    End Function

    '**********************************************************
    '  Format date and time for SQL (yyyy-MM-dd HH:mm:ss)
    '*********************************************************
    Public Function FormatSQLDateTime(ByVal dtmDate As Date, ByVal dtmTime As Date) As String
        Dim strDate As String
        Dim strTime As String

        strDate = dtmDate.Year & "-" & Format(dtmDate.Month, "00") & "-" & Format(dtmDate.Day, "00")
        ' The hour is the 24-hour value. The date comes only from dtmDate, and only the time of
        ' day is taken from dtmTime.
        strTime = Format(dtmTime.Hour, "00") & ":" & Format(dtmTime.Minute, "00") & ":" & Format(dtmTime.Second, "00")

        Return strDate & " " & strTime
    End Function

    Public Function DisplayDate(ByVal dtmDate As Date) As String
        ' MMM takes the month abbreviation and "/" the date separator from the current culture, so
        ' this text is meant for display, not parsing.
        Return Format(dtmDate, "dd/MMM/yyyy")
    End Function

    Public Function DisplayDateTime(ByVal dtmDate As Date) As String
        Return Format(dtmDate, "dd/MMM/yyyy HH:mm:ss")
    End Function

End Module
