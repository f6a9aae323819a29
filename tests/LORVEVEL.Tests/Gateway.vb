Imports System.IO
Imports System.Net

''' <summary>
''' Starts the stand-in for the SMS gateway (stubs/SmsGateway) for a test. The tests run with
''' http_proxy=http://127.0.0.1:18080 (tests/run), so the program's calls to the gateway reach it.
''' </summary>
Public Module Gateway

    Public Const Port As Integer = 18080

    ''' <summary>The stand-in's log of messages, beside the tests; Start begins it anew.</summary>
    Public ReadOnly Property LogFile As String
        Get
            Return Path.Combine(Application.StartupPath, "sms.log")
        End Get
    End Property

    ''' <summary>
    ''' Starts the stand-in under mono for one account with a credit, and gives its process once
    ''' it answers. Stop it with Kill.
    ''' </summary>
    Public Function Start(ByVal user As String, ByVal password As String, ByVal credit As Integer) As Process
        If Answers() Then Throw New InvalidOperationException("Something already listens on port " & Port)
        File.Delete(LogFile)
        Dim exe As String = Path.GetFullPath(Path.Combine(Application.StartupPath,
            "../../../../../stubs/SmsGateway/bin/Debug/net48/SmsGateway.exe"))
        Dim info As New ProcessStartInfo("mono", String.Format("""{0}"" --port {1} --user ""{2}"" --password ""{3}"" --credit {4} --log ""{5}""",
                                                               exe, Port, user, password, credit, LogFile))
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.RedirectStandardError = True
        Dim proc As Process = Process.Start(info)
        Dim until As Date = Now.AddSeconds(20)
        Do Until Answers()
            If proc.HasExited Then Throw New InvalidOperationException("The SMS gateway stand-in stopped: " & proc.StandardError.ReadToEnd())
            If Now > until Then
                proc.Kill()
                Throw New TimeoutException("The SMS gateway stand-in does not answer")
            End If
            Threading.Thread.Sleep(100)
        Loop
        Return proc
    End Function

    Private Function Answers() As Boolean
        Try
            Using client As New WebClient()
                client.Proxy = Nothing
                client.DownloadString("http://127.0.0.1:" & Port & "/")
            End Using
            Return True
        Catch ex As WebException
            Return False
        End Try
    End Function

End Module
