' STAND-IN for the SMS gateway that src/modSMS.vb talks to over HTTP, which cannot be reached here.
' A console program of its own: it serves the three calls of modSMS (send, balance, status) for
' one account with a credit. The program reaches it with no change to its code, by the setting
' http_proxy=http://127.0.0.1:PORT, which Mono's WebRequest honours: every call then comes here as
' a proxy request, whatever gateway address it names. Each answer is a number alone:
'   send     (a query with mobileno)   the new message ID (1, 2, ...), or a negative code
'   balance  (.../bulkcredit.aspx?...) the credit left, or a negative code
'   status   (.../bulktrx.aspx?mtid=)  0 for a message sent here, or a negative code
' The codes: -100 wrong account name or password; -200 no message by that ID; -300 not one of
' the three calls, or no mobile number or no message; -600 no credit left.
' Each message is appended to the log file, one line a message, its fields split by tabs:
' ID, time, mobile number, sender ID, language type, text. The log is also the stand-in's memory:
' at its start it reads back the messages already there, so IDs go on and their status is known.
'
'   mono SmsGateway.exe [--port 18080] [--user user] [--password password] [--credit 10] [--log sms.log]
Imports System.Collections.Generic
Imports System.IO
Imports System.Net

Module SmsGateway

    Const BadAccount As Integer = -100
    Const UnknownMessage As Integer = -200
    Const BadRequest As Integer = -300
    Const NoCredit As Integer = -600

    Class Message
        Public MobileNo As String
        Public SenderId As String
        Public LanguageType As String
        Public Text As String
    End Class

    Dim user As String = "user"
    Dim password As String = "password"
    Dim credit As Integer = 10
    Dim logFile As String = "sms.log"
    Dim messages As New Dictionary(Of Long, Message)
    Dim lastId As Long = 0

    Function Main(ByVal args() As String) As Integer
        Dim port As Integer = 18080
        If args.Length Mod 2 <> 0 Then Return Usage()
        For i As Integer = 0 To args.Length - 2 Step 2
            Select Case args(i)
                Case "--port" : port = CInt(args(i + 1))
                Case "--user" : user = args(i + 1)
                Case "--password" : password = args(i + 1)
                Case "--credit" : credit = CInt(args(i + 1))
                Case "--log" : logFile = args(i + 1)
                Case Else : Return Usage()
            End Select
        Next

        If File.Exists(logFile) Then
            For Each line As String In File.ReadAllLines(logFile)
                Dim f() As String = line.Split(ControlChars.Tab)
                If f.Length = 6 Then
                    messages(CLng(f(0))) = New Message With {.MobileNo = f(2), .SenderId = f(3), .LanguageType = f(4), .Text = f(5)}
                    lastId = Math.Max(lastId, CLng(f(0)))
                End If
            Next
        End If

        ' "*" and not 127.0.0.1: Mono's listener takes a proxy request only under a prefix for any
        ' host name. It then listens on every address, so it turns away all but this machine.
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://*:" & port & "/")
        listener.Start()
        Console.WriteLine("SMS gateway stand-in on port {0}: account {1}, credit {2}, log {3}", port, user, credit, Path.GetFullPath(logFile))

        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Try
                Dim request As HttpListenerRequest = context.Request
                Dim response As HttpListenerResponse = context.Response
                If IPAddress.IsLoopback(request.RemoteEndPoint.Address) Then
                    Dim answer() As Byte = Text.Encoding.ASCII.GetBytes(CStr(Reply(request.RawUrl)))
                    response.ContentType = "text/plain"
                    response.ContentLength64 = answer.Length
                    response.OutputStream.Write(answer, 0, answer.Length)
                Else
                    response.StatusCode = 403
                End If
                response.Close()
            Catch ex As Exception
                Console.Error.WriteLine(ex.Message)
            End Try
        Loop
    End Function

    Function Usage() As Integer
        Console.Error.WriteLine("usage: mono SmsGateway.exe [--port 18080] [--user user] [--password password] [--credit 10] [--log sms.log]")
        Return 2
    End Function

    ''' <summary>The answer to one call, by the URL it came with (absolute, as a proxy gets it).</summary>
    Function Reply(ByVal url As String) As Long
        Dim path As String = url
        Dim query As String = ""
        If url.Contains("?") Then
            path = url.Substring(0, url.IndexOf("?"))
            query = url.Substring(url.IndexOf("?") + 1)
        End If
        Dim q As Dictionary(Of String, String) = ParseQuery(query)

        If path.EndsWith("/bulktrx.aspx", StringComparison.OrdinalIgnoreCase) Then
            Dim id As Long
            If Long.TryParse(Value(q, "mtid"), id) AndAlso messages.ContainsKey(id) Then Return 0
            Return UnknownMessage
        End If

        Dim isBalance As Boolean = path.EndsWith("/bulkcredit.aspx", StringComparison.OrdinalIgnoreCase)
        If Not isBalance AndAlso Not q.ContainsKey("mobileno") Then Return BadRequest
        If Value(q, "apiusername") <> user OrElse Value(q, "apipassword") <> password Then Return BadAccount
        If isBalance Then Return credit

        Dim msg As New Message With {.MobileNo = Value(q, "mobileno"), .SenderId = Value(q, "senderid"),
                                     .LanguageType = Value(q, "languagetype"), .Text = Value(q, "message")}
        If msg.MobileNo = "" OrElse msg.Text = "" Then Return BadRequest
        If credit <= 0 Then Return NoCredit
        credit -= 1
        lastId += 1
        messages(lastId) = msg
        File.AppendAllText(logFile, String.Join(ControlChars.Tab, {CStr(lastId), Now.ToString("yyyy-MM-dd HH:mm:ss"),
                           OneLine(msg.MobileNo), OneLine(msg.SenderId), OneLine(msg.LanguageType), OneLine(msg.Text)}) & Environment.NewLine)
        Return lastId
    End Function

    ''' <summary>
    ''' The query's fields, decoded. The message comes last, so all that follows "message=" is
    ''' taken as the message, even an "&amp;" left in it unencoded.
    ''' </summary>
    Function ParseQuery(ByVal query As String) As Dictionary(Of String, String)
        Dim q As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim rest As String = query
        Do While rest <> ""
            Dim part As String = rest
            If part.StartsWith("message=", StringComparison.OrdinalIgnoreCase) OrElse Not part.Contains("&") Then
                rest = ""
            Else
                part = rest.Substring(0, rest.IndexOf("&"))
                rest = rest.Substring(rest.IndexOf("&") + 1)
            End If
            Dim eq As Integer = part.IndexOf("=")
            If eq > 0 Then q(part.Substring(0, eq)) = Uri.UnescapeDataString(part.Substring(eq + 1))
        Loop
        Return q
    End Function

    Function Value(ByVal q As Dictionary(Of String, String), ByVal key As String) As String
        If q.ContainsKey(key) Then Return q(key)
        Return ""
    End Function

    Function OneLine(ByVal s As String) As String
        Return s.Replace(ControlChars.Tab, " ").Replace(ControlChars.Cr, " ").Replace(ControlChars.Lf, " ")
    End Function

End Module
