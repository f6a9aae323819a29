' STAND-IN for System.Data.OleDb and the Access engine (ACE), which do not run under Mono.
' Only the members the program calls. It hands on to SQLite through Mono.Data.Sqlite and turns
' the Access SQL that the program holds into SQLite SQL: #date# literals, Now, Date(), Len(),
' & as concatenation; DateDiff('d', a, b) and CDate(text) are SQLite functions added here.
' "?" parameters are bound in order and their names are ignored, as OLE DB does.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend ReadOnly Inner As New SqliteConnection()

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(AccessDateDiff))
            SqliteFunction.RegisterFunction(GetType(AccessCDate))
        End Sub

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ' Only the Data Source of an OLE DB connection string is used; a path with "\" is made a
        ' real path, as SQLite does not see MONO_IOMAP.
        Public Property ConnectionString As String
            Get
                Return Inner.ConnectionString
            End Get
            Set(ByVal value As String)
                Dim source As Match = Regex.Match(value, "Data Source=([^;]*)", RegexOptions.IgnoreCase)
                Inner.ConnectionString = "Data Source=" & source.Groups(1).Value.Replace("\", "/") & ";Default Timeout=30"
            End Set
        End Property

        Public ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits List(Of Object)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Add(value)
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Friend Function CreateInner() As SqliteCommand
            Dim cmd As New SqliteCommand(AccessSql.ToSqlite(CommandText), Connection.Inner)
            For Each value As Object In Parameters
                cmd.Parameters.Add(New SqliteParameter() With {.Value = value})
            Next
            Return cmd
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(CreateInner().ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = CreateInner()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Using cmd As SqliteCommand = CreateInner()
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbDataReader
        Implements IDisposable

        Private ReadOnly inner As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            inner = reader
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return inner(name)
            End Get
        End Property

        Public Function Read() As Boolean
            Return inner.Read()
        End Function

        Public Sub Close()
            inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            inner.Dispose()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Public Property SelectCommand As OleDbCommand

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Return Fill(dataSet, "Table")
        End Function

        ' As with OLE DB, a closed connection is opened for the fill and closed again after it.
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Dim conn As OleDbConnection = SelectCommand.Connection
            Dim wasClosed As Boolean = conn.State = ConnectionState.Closed
            If wasClosed Then conn.Open()
            Try
                Using adapter As New SqliteDataAdapter(SelectCommand.CreateInner())
                    Return adapter.Fill(dataSet, srcTable)
                End Using
            Finally
                If wasClosed Then conn.Close()
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ' Turns the Access SQL of the program into SQLite SQL; text inside '...' is left alone.
    Friend Module AccessSql
        Public Function ToSqlite(ByVal sql As String) As String
            Dim parts() As String = sql.Split("'"c)
            For i As Integer = 0 To parts.Length - 1 Step 2
                Dim code As String = parts(i)
                code = Regex.Replace(code, "#([^#]*)#", "'$1'")
                code = code.Replace("&", "||")
                code = Regex.Replace(code, "\bNow\b(\s*\(\s*\))?", "datetime('now','localtime')", RegexOptions.IgnoreCase)
                code = Regex.Replace(code, "\bDate\s*\(\s*\)", "date('now','localtime')", RegexOptions.IgnoreCase)
                code = Regex.Replace(code, "\bLen\s*\(", "length(", RegexOptions.IgnoreCase)
                code = Regex.Replace(code, "@@IDENTITY\b", "last_insert_rowid()", RegexOptions.IgnoreCase)
                parts(i) = code
            Next
            Return String.Join("'", parts)
        End Function

        Public Function ToDate(ByVal value As Object) As Date?
            If TypeOf value Is Date Then Return CDate(value)
            Dim result As Date
            If value IsNot Nothing AndAlso Date.TryParse(value.ToString(), CultureInfo.InvariantCulture, DateTimeStyles.None, result) Then Return result
            Return Nothing
        End Function
    End Module

    ' DateDiff('d', a, b): the number of day boundaries from a to b.
    <SqliteFunction(Name:="DATEDIFF", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Public Class AccessDateDiff
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim a As Date? = ToDate(args(1))
            Dim b As Date? = ToDate(args(2))
            If Not a.HasValue OrElse Not b.HasValue Then Return DBNull.Value
            Return CLng((b.Value.Date - a.Value.Date).TotalDays)
        End Function
    End Class

    ' CDate(text): a date from text such as "3/15" (month/day, this year) or "yyyy-MM-dd".
    <SqliteFunction(Name:="CDATE", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Public Class AccessCDate
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As Date? = ToDate(args(0))
            If Not d.HasValue Then Return DBNull.Value
            Return d.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function
    End Class

End Namespace
