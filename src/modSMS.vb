Imports System.Net

Imports Microsoft.VisualBasic
Imports System
Imports System.IO

Imports LORVEVEL.modMain

''' <summary>
''' Talks to an HTTP SMS gateway: SendSMS posts a message, CheckBalance asks for remaining credit,
''' and CheckStatus turns a message ID's reply code into a status word. Each builds its URL or form
''' text only when provider is 0, posts it with HttpWebRequest and reads the whole response as text.
''' Failures are caught and returned as an empty string or zero, and CheckBalance and CheckStatus
''' also report them through ErrorLog.ShowError.
''' </summary>
Module modSMS


    ''' <summary>
    ''' Returns the gateway's raw response text, or an empty string on any exception, without
    ''' reporting the error.
    ''' </summary>
    Public Function SendSMS(ByVal domain As String, ByVal usname As String, _
                            ByVal upass As String, ByVal SendTo As String, _
                            ByVal msg As String, ByVal Senderid As String, _
                            ByVal Lang As Integer, ByVal provider As Integer) As String
        Try

            Dim stringPost As String = ""
            Dim data As Integer = 0


            ' For any other provider, stringPost stays empty and ContentLength stays 0, so an
            ' empty body is posted to domain.
            If provider = 0 Then    'onewaysms.com.my
                ' Each value is URL-encoded, so "&", "+", "#" or "%" in it reach the gateway as typed.
                stringPost = "apiusername=" & System.Uri.EscapeDataString(usname) & "&apipassword=" & System.Uri.EscapeDataString(upass) _
                                                     & "&mobileno=" & System.Uri.EscapeDataString(SendTo) _
                                                     & "&senderid=" & System.Uri.EscapeDataString(Senderid) _
                                                     & "&languagetype=" & Lang _
                                                     & "&message=" & System.Uri.EscapeDataString(msg) & ""

                ' ContentLength must equal the bytes StreamWriter sends. StreamWriter writes
                ' UTF-8, so the UTF-8 byte count is used rather than the character count.
                data = System.Text.Encoding.UTF8.GetByteCount(stringPost)
            End If


            '****************************************************************
            ' Prepare web request
            '****************************************************************

            Dim request As HttpWebRequest = DirectCast(WebRequest.Create(domain & stringPost), System.Net.HttpWebRequest)
            ' The request address is domain followed directly by the same parameters that are also
            ' written as the body.
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            request.ContentLength = data

            '****************************************************************
            ' Write data
            '****************************************************************

            Dim streamOut As New StreamWriter(request.GetRequestStream)
            streamOut.Write(stringPost)
            streamOut.Close()

            '****************************************************************
            ' Get the response
            '****************************************************************

            Dim response As HttpWebResponse = DirectCast(request.GetResponse, System.Net.HttpWebResponse)
            Dim streamIn As New StreamReader(response.GetResponseStream)

            '****************************************************************
            ' Output stream
            '****************************************************************

            Dim strResponse As String

            strResponse = streamIn.ReadToEnd()

            '****************************************************************
            ' Close response stream
            '****************************************************************

            streamIn.Close()
            response.Close()

            Return strResponse

        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' The response text is converted to Decimal on return. A non-numeric reply throws inside the
    ''' Try, so like a network error it is logged and zero is returned.
    ''' </summary>
    Public Function CheckBalance(ByVal domain As String, ByVal usname As String, ByVal upass As String, ByVal provider As Integer) As Decimal
        Try

            Dim stringPost As String = ""
            Dim data As Integer = 0


            ' Any other provider leaves the URL empty. WebRequest.Create then throws, and the
            ' Catch logs the error and returns zero.
            If provider = 0 Then
                stringPost = "http://gateway.onewaysms.com.my:10001/bulkcredit.aspx?" & _
                      "apiusername=" & System.Uri.EscapeDataString(usname) & "&" & _
                      "apipassword=" & System.Uri.EscapeDataString(upass) & ""

                ' After EscapeDataString every character of this URL is ASCII, so its length
                ' equals its UTF-8 byte count.
                data = stringPost.Length
            End If

            '****************************************************************
            ' Prepare web request
            '****************************************************************

            Dim request As HttpWebRequest = DirectCast(WebRequest.Create(stringPost), System.Net.HttpWebRequest)
            ' The full URL, parameters included, is both the request address and the posted body.
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            request.ContentLength = data

            '****************************************************************
            ' Write data
            '****************************************************************

            Dim streamOut As New StreamWriter(request.GetRequestStream)
            streamOut.Write(stringPost)
            streamOut.Close()

            '****************************************************************
            ' Get the response 
            '****************************************************************

            Dim response As HttpWebResponse = DirectCast(request.GetResponse(), System.Net.HttpWebResponse)
            Dim streamIn As New StreamReader(response.GetResponseStream())

            '****************************************************************
            ' Output stream
            '****************************************************************


            Dim output As String = streamIn.ReadToEnd()
            streamIn.Close()
            response.Close()

            Return output

        Catch ex As Exception
            ErrorLog.ShowError("modSMS", "CheckBalance", ex.Source, ex.Message)
            Return New Decimal
        End Try

    End Function

    ''' <summary>
    ''' Maps the reply code: 0 or more is SUCCESS, -100 down to -599 is FAIL, and -600 is
    ''' INSUFFICIENT CREDIT, so "-200" gives FAIL. Other negatives such as -50 or -700 leave the
    ''' status empty, and a non-numeric reply makes CInt throw, which is logged and returns "".
    ''' </summary>
    Public Function CheckStatus(ByVal mtID As String, ByVal provider As Integer) As String
        Try

            Dim resStatus As String = ""        'response Status
            Dim Status As String = ""           'status
            Dim URI As String = ""
            Dim data As Integer = 0

            If provider = 0 Then   'onewaysms.com.my
                URI = "http://gateway.onewaysms.com.my:10001/bulktrx.aspx?mtid=" & mtID
                data = Len(URI)
            End If

            ' Prepare web request
            Dim request As HttpWebRequest = DirectCast(WebRequest.Create(URI), System.Net.HttpWebRequest)

            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            request.ContentLength = data

            ' Write data
            Dim streamOut As New StreamWriter(request.GetRequestStream)
            streamOut.Write(URI)
            streamOut.Close()

            ' Get the response
            Dim response As HttpWebResponse = DirectCast(request.GetResponse(), System.Net.HttpWebResponse)
            Dim streamIn As New StreamReader(response.GetResponseStream)

            ' Output stream
            resStatus = streamIn.ReadToEnd()

            If CInt(resStatus) >= 0 Then
                Status = "SUCCESS"
            ElseIf CInt(resStatus) <= -100 And CInt(resStatus) > -600 Then
                Status = "FAIL"
            ElseIf CInt(resStatus) = -600 Then
                Status = "INSUFFICIENT CREDIT"
            End If

            ' Close response stream
            streamIn.Close()
            response.Close()

            Return Status

        Catch ex As Exception
            ErrorLog.ShowError("modSMS", "CheckStatus", ex.Source, ex.Message)
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Uses the same labels as SMSLangText in modMain, but only 0 and 1 are named; any other value
    ''' gives an empty string.
    ''' </summary>
    Public Function SMSLanguage(ByVal Language As Integer) As String

        Select Case Language
            Case 0
                Return "Normal - English"
            Case 1
                Return "Unicode - Chinese"
            Case Else
                Return ""

        End Select

    End Function

End Module
