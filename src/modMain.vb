Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System
Imports System.Management
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Data
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Runtime.InteropServices  'use for api 
Imports System.Windows.Forms

''' <summary>
''' Holds shared application helpers: message dialogs, byte-size text, a key tied to this machine,
''' the database connection and MDI window handling. Dialog answers return through the module-wide
''' blnYesNo holder, not through the forms' own results. The machine key is built from the Windows
''' product ID and the C: volume serial. That text is cut to a ten-character seed, encrypted by
''' EncryptString128Bit, and sliced into twelve upper-case characters. WriteRegistry stores a key
''' under HKLM\Software, and ReadRegistry rebuilds the key for the current machine and compares the
''' two. g_frmMain must be assigned before IsMdiChildExist falls back to it or ShowMdiForm runs.
''' </summary>
Module modMain

    ''' <summary>
    ''' The main MDI window. IsMdiChildExist falls back to it and ShowMdiForm parents forms to it,
    ''' so it must be set before either is called.
    ''' </summary>
    Public g_frmMain As frmMain

    ''' <summary>
    ''' Each member's value is the power of 1024 that ConvertBytes divides by: B is 0, KB is 1, up
    ''' to YI at 8. Reordering the members changes the divisors.
    ''' </summary>
    Public Enum convTo
        B       '//bytes
        KB      '//Kilobytes
        MB      '//Megabytes
        GB      '//Gigabytes
        TB      '//Terabytes
        PB      '//Petabytes
        EB      '//Exabytes
        ZI      '//Zettabytes
        YI      '//Yottabytes
    End Enum

    Public strSQL As String = ""
    ''' <summary>
    ''' Compared against the Language enum below; ShowYesNoCancel and WriteRegistry choose their
    ''' text by it.
    ''' </summary>
    Public LC As Integer = 0 '1 Chinese  0 English
    ''' <summary>
    ''' ShowYesNoCancel and ShowYesNo read this holder after their dialogs close. They return
    ''' whatever was last stored in it.
    ''' </summary>
    Public blnYesNo As New ReturnValue
    Public blnDemo As Boolean = False
    Public blnLogin As Boolean = False
    Public gLoginUserID As Integer
    Public gLoginUser As String
    Public gLoginFullName As String
    Public glDelete As Boolean = False
    Public dayRemind As Integer = 20
    Public bolRegistry As Boolean = False
    Public NoOfCopy As Integer = 0
    Public ReceiptPrinter As String = ""

    ''' <summary>
    ''' regLP and regSetting are reassigned by GetWindowProductID and ReadRegistry, and regLP also
    ''' by WriteRegistry, so they hold whichever key was opened most recently.
    ''' </summary>
    Public regSW As RegistryKey
    Public regLP As RegistryKey
    Public regSetting As RegistryKey

    ''' <summary>
    ''' Only WriteRegistry assigns these three, so they stay Nothing until it has run.
    ''' </summary>
    Public ESC As String
    Public STX As String
    Public ETX As String

    '**********************************************************
    '  Show Warning
    '*********************************************************
    Public Sub ShowWarning(ByVal Message As String, ByVal Title As String)

        Dim myMessage As New frmWarning()

        myMessage.lblMessage.Text = Message
        myMessage.Text = Title
        myMessage.StartPosition = FormStartPosition.CenterScreen

        ' ShowDialog blocks until the form closes. A form shown modally is hidden rather than
        ' disposed on close, so it is disposed here.
        myMessage.ShowDialog()
        myMessage.Dispose()

    End Sub

    '**********************************************************
    '  Show Message
    '*********************************************************
    Public Sub ShowMessage(ByVal Message As String, ByVal Title As String)

        Dim myMessage As New frmMessage()

        myMessage.lblMessage.Text = Message
        myMessage.Text = Title
        myMessage.StartPosition = FormStartPosition.CenterScreen

        myMessage.ShowDialog()
        myMessage.Dispose()

    End Sub
    '************************************************
    '*  Show Confirmation
    '*
    '*  Purpose: Display confirmation and get user response.
    '************************************************
    Public Function ShowYesNoCancel(ByVal Message As String, _
    ByVal Title As String) As DialogResult

        Dim myCon As New frmYesNoCancel()

        myCon.lblMessage.Text = Message
        myCon.Text = Title
        ' Only the Chinese setting relabels the buttons; in English the form keeps its designed
        ' captions.
        If LC = Language.Chinese Then
            myCon.btnYes.Text = "要"
            myCon.btnNo.Text = "不要"
            myCon.btnCancel.Text = "关闭"
        End If
        myCon.StartPosition = FormStartPosition.CenterScreen

        myCon.ShowDialog()
        myCon.Dispose()

        ' The form's own DialogResult is not read. A dialog that closes without writing blnYesNo
        ' returns the previous answer.
        Return blnYesNo.blnYesNo

    End Function

    '**********************************************************
    '  Show Confirmation YesNo
    '*********************************************************
    Public Function ShowYesNo(ByVal Message As String, _
                              ByVal Title As String) As DialogResult

        Dim myCon As New frmYesNo()

        myCon.lblMessage.Text = Message
        myCon.Text = Title
        myCon.StartPosition = FormStartPosition.CenterScreen

        myCon.ShowDialog()
        myCon.Dispose()

        ' Uses the same hand-off through blnYesNo as ShowYesNoCancel.
        Return blnYesNo.blnYesNo

    End Function


    Public Function imgIcon(ByVal ImageName As String) As Image

        ' The name must match a manifest resource name exactly. GetManifestResourceStream returns
        ' Nothing for an unknown name, and the Bitmap constructor then throws.
        Return New Bitmap(Assembly.GetExecutingAssembly.GetManifestResourceStream(ImageName))

    End Function

    ''' <summary>
    ''' Index 0 gives 1; any other index, negatives included, gives 2.
    ''' </summary>
    Public Function SMSLangCode(ByVal StrIndex As Integer) As Integer

        If StrIndex = 0 Then
            Return 1
        Else
            Return 2
        End If
    End Function
    ''' <summary>
    ''' Splits the same way as SMSLangCode: only index 0 gives the English text.
    ''' </summary>
    Public Function SMSLangText(ByVal StrIndex As Integer) As String

        If StrIndex = 0 Then
            Return "Normal - English"
        Else
            Return "Unicode - Chinese"
        End If

    End Function


    Public Function GetFileSize(ByVal MyFilePath As String) As Long

        ' FileInfo.Length is in bytes and throws when the file does not exist.
        Return New FileInfo(MyFilePath).Length
    End Function

    Public Function ConvertBytes(ByVal bytes As Long, ByVal convertTo As convTo) As Double

        ' Divides by 1024 raised to the enum's value; for example, 1536 bytes in KB is 1536 / 1024
        ' = 1.5. A value outside the enum gives -1, which ConvertSize tests as failure.
        If [Enum].IsDefined(GetType(convTo), convertTo) Then
            Return (bytes / 1024 ^ CInt(convertTo))
        Else
            Return (-1)
        End If
    End Function

    ''' <summary>
    ''' Picks the unit by comparing against the thresholds below, then appends the exact byte count.
    ''' For 1536 bytes the KB branch gives 1.5, and Math.Round rounds half to even, giving 2. Format
    ''' gives "1,536.00" in an English locale, which is trimmed to "2 KB (1,536 bytes)".
    ''' </summary>
    Public Function ConvertSize(ByVal fileSize As Long) As String

        Dim DecimalPlaces() As Char = New Char(1) {"0"c, "."c}

        ' The thresholds are successive powers of 1024, from 1024^1 to 1024^5.
        Dim fSize As Long = 1024L
        Dim fMB As Long = 1048576L
        Dim fGB As Long = 1073741824L
        Dim fTB As Long = 1099511627776L
        Dim fPB As Long = 1125899906842624L

        Dim dSize As Double
        Dim fileSizeStr As String

        ' RE: Char DecimalPlaces is used to trim the trailing decimal point and zero digits from the converted value. 
        ' This assumes the return value is reflective of the number format settings for the current thread/locale.


        If fileSize < fSize Then
            ' fileSize is less than 1024 bytes.

            dSize = ConvertBytes(fileSize, modMain.convTo.B)
            If dSize = (-1) Then
                Return Nothing
            Else
                fileSizeStr = Format(fileSize, "Standard").TrimEnd(DecimalPlaces)
                ' Byte and KB sizes are rounded to whole numbers; MB, GB and TB keep one decimal
                ' place.
                Return Math.Round(dSize) & " bytes (" & fileSizeStr & " bytes)"
            End If

        ElseIf (fileSize >= fSize) And (fileSize < fMB) Then
            ' fileSize is greater than or equal to 1024 bytes but less than 1024 kilobytes.

            dSize = ConvertBytes(fileSize, modMain.convTo.KB)
            If dSize = (-1) Then
                Return Nothing
            Else
                fileSizeStr = Format(fileSize, "Standard").TrimEnd(DecimalPlaces)
                Return (Math.Round(dSize) & " KB (" & fileSizeStr & " bytes)")
            End If

        ElseIf (fileSize >= fMB) And (fileSize < fGB) Then
            ' fileSize is greater than or equal to 1024 kilobytes but less than 1024 megabytes.

            dSize = ConvertBytes(fileSize, modMain.convTo.MB)
            If dSize = (-1) Then
                Return Nothing
            Else
                fileSizeStr = Format(fileSize, "Standard").TrimEnd(DecimalPlaces)
                Return (Math.Round(dSize, 1) & " MB (" & fileSizeStr & " bytes)")
            End If

        ElseIf (fileSize >= fGB) And (fileSize < fTB) Then
            ' fileSize is greater than or equal to 1024 megabytes but less than 1024 gigabytes.

            dSize = ConvertBytes(fileSize, modMain.convTo.GB)
            If dSize = (-1) Then
                Return Nothing
            Else
                fileSizeStr = Format(fileSize, "Standard").TrimEnd(DecimalPlaces)
                Return (Math.Round(dSize, 1) & " GB (" & fileSizeStr & " bytes)")
            End If

        ElseIf (fileSize >= fTB) And (fileSize < fPB) Then
            ' fileSize is greater than or equal to 1024 gigabytes but less than 1024 terabytes.

            dSize = ConvertBytes(fileSize, modMain.convTo.TB)
            If dSize = (-1) Then
                Return Nothing
            Else
                fileSizeStr = Format(fileSize, "Standard").TrimEnd(DecimalPlaces)
                Return (Math.Round(dSize, 1) & " TB (" & fileSizeStr & " bytes)")
            End If

        Else
            ' fileSize is 1024 terabytes or more; no text is returned.

        End If
    End Function
    ''' <summary>
    ''' Reads ProductId under HKLM CurrentVersion and removes its dashes by splitting on "-" and
    ''' joining the parts, so "12-34-56" becomes "123456". A missing key or any exception gives an
    ''' empty string.
    ''' </summary>
    Public Function GetWindowProductID() As String
        Try
            ' The key is opened with write access. Where the process lacks that right, OpenSubKey
            ' throws and the Catch returns an empty string.
            regLP = Registry.LocalMachine.OpenSubKey("Software\\Microsoft\\Windows\\CurrentVersion", True)
            If regLP Is Nothing Then
                GetWindowProductID = ""
                Exit Function
            End If

            Dim addStr As String = ""

            regSetting = Registry.LocalMachine.OpenSubKey("Software\\Microsoft\\Windows\\CurrentVersion", True)
            addStr = regSetting.GetValue("ProductId", "")

            Dim SPStr As Array
            SPStr = addStr.Split("-"c)
            addStr = ""
            For i As Integer = 0 To UBound(SPStr)
                If addStr = "" Then
                    addStr = SPStr(i)
                Else
                    addStr = addStr & SPStr(i)
                End If
            Next

            GetWindowProductID = addStr

        Catch ex As Exception
            GetWindowProductID = ""
            Exit Function
        End Try
    End Function

    Public Function GetVolumeSerial(Optional ByVal strDriveLetter As String = "C") As String
        ' Queries WMI for the Win32_LogicalDisk whose DeviceID is the letter plus a colon, and Get
        ' loads its properties. Nothing is caught here, so a missing drive or an absent serial
        ' throws into the caller.
        Dim disk As New ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", strDriveLetter))
        disk.Get()

        GetVolumeSerial = disk("VolumeSerialNumber").ToString()
    End Function
    ''' <summary>
    ''' Builds this machine's key. ReadRegistry repeats the same steps, so the two must change
    ''' together. For a combined string "ABCDEFGHIJKLMNOP", the last five characters "LMNOP" and
    ''' characters 4 to 8 "DEFGH" form the seed "LMNOPDEFGH".
    ''' </summary>
    Public Function ConvertProductKey() As String
        Dim result As String

        Dim strMain As String = ""
        Dim strEncrypt1 As String = ""
        Dim strEncrypt2 As String = ""
        Dim strProductKey As String

        strProductKey = GetWindowProductID() & GetVolumeSerial("C")

        strMain = Mid(Right(strProductKey, 5), 1, 5) & Mid(Mid(strProductKey, 1, 9), 4, 5)
        ' Both calls get the same input, and EncryptString128Bit uses a fixed IV. The two results
        ' are therefore identical, and the key is characters 1 to 12 of one Base64 string.
        strEncrypt1 = Mid(Encryption(strMain), 1, 6)
       
        strEncrypt2 = Mid(Encryption(strMain), 7, 6)
        
        result = strEncrypt1.ToUpper & strEncrypt2.ToUpper

        Return result
    End Function
    ''' <summary>
    ''' Passes the fixed string as EncryptString128Bit's first argument and vData as its second.
    ''' vData therefore reaches ConvertKeyToBytes, which pads or cuts it to 32 characters.
    ''' </summary>
    Public Function Encryption(ByRef vData As String) As String

        Return EncryptString128Bit("ENCRYPTION_KEY_PLACEHOLDER", vData)

    End Function

    ''' <summary>
    ''' ConvertKeyToBytes appends this character to short keys.
    ''' </summary>
    Private Const chrKeyFill As Char = "X"

    Private Const intHashSize As Integer = 16
    ''' <summary>
    ''' The key length in characters. For ASCII text this is 32 UTF-8 bytes, which RijndaelManaged
    ''' takes as a 256-bit key.
    ''' </summary>
    Private Const intKeySize As Integer = 32
    Private Const intMinSalt As Integer = 4
    Private Const intMaxSalt As Integer = 8

    ''' <summary>
    ''' Failures come back as text in this form rather than as an exception, so callers must look
    ''' for the "#ERROR - " prefix.
    ''' </summary>
    Private Const strTextErrorString As String = "#ERROR - {0}"

    ''' <summary>
    ''' Encryption and decryption share this IV. The same key and text therefore always give the
    ''' same ciphertext, which ConvertProductKey and ReadRegistry rely on.
    ''' </summary>
    Private bytIV() As Byte = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}

    ''' <summary>
    ''' Uses RijndaelManaged with its defaults (128-bit block, CBC mode, PKCS7 padding) and returns
    ''' the ciphertext as Base64.
    ''' </summary>
    Public Function EncryptString128Bit(ByVal strPlainText As String, ByVal strKey As String) As String

        Dim bytCipherText() As Byte
        Dim bytPlainText() As Byte
        Dim bytKey() As Byte

        Dim objMemoryStream As IO.MemoryStream
        Dim objCryptoStream As Security.Cryptography.CryptoStream
        Dim objRijndaelManaged As Security.Cryptography.RijndaelManaged

        Try

            ' Create the streams used for encryption.
            objMemoryStream = New IO.MemoryStream
            objRijndaelManaged = New Security.Cryptography.RijndaelManaged

            ' Remove any nulls that might be padded at the end of the byte array
            strPlainText = strPlainText.Replace(vbNullChar, String.Empty)

            ' Convert to bytes for processing
            bytPlainText = Text.Encoding.UTF8.GetBytes(strPlainText)
            ' A key with non-ASCII characters encodes to more than 32 bytes, which CreateEncryptor
            ' rejects. That exception becomes the error string.
            bytKey = ConvertKeyToBytes(strKey)

            'Create an encryptor and encrypt the data
            objCryptoStream = New Security.Cryptography.CryptoStream(objMemoryStream, _
                                                                     objRijndaelManaged.CreateEncryptor(bytKey, bytIV), _
                                                                     Security.Cryptography.CryptoStreamMode.Write)

            ' Write the encrypted data to the MemoryStream
            objCryptoStream.Write(bytPlainText, 0, bytPlainText.Length)
            ' FlushFinalBlock writes the padded last block; reading the MemoryStream before this
            ' call would lose that block.
            objCryptoStream.FlushFinalBlock()

            ' Return the encrypted data
            bytCipherText = objMemoryStream.ToArray()
            objMemoryStream.Close()
            objCryptoStream.Close()
            Return Convert.ToBase64String(bytCipherText)

        Catch ex As Exception

            ' Return error text string
            Return String.Format(strTextErrorString, ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' Pads with "X" or truncates so the key has exactly 32 characters; "abc" becomes "abc"
    ''' followed by 29 X's. A Nothing key makes strKey.Length throw, and the function returns
    ''' Nothing.
    ''' </summary>
    Private Function ConvertKeyToBytes(ByVal strKey As String) As Byte()

        Dim bytKey() As Byte
        Dim intLength As Integer
        Try

            intLength = strKey.Length

            'Key needs to be 32 bytes
            If intLength < intKeySize Then
                strKey &= Microsoft.VisualBasic.StrDup(intKeySize - intLength, chrKeyFill)
            Else
                strKey = strKey.Substring(0, intKeySize)
            End If

            ' Get the Key in bytes
            bytKey = Text.Encoding.UTF8.GetBytes(strKey)
            Return bytKey

        Catch ex As Exception

            ' Return nothing
            Return Nothing

        End Try

    End Function


    ''' <summary>
    ''' Reverses EncryptString128Bit using the same key handling and IV. Invalid Base64, a wrong key
    ''' or bad padding all end in the "#ERROR - " text.
    ''' </summary>
    Public Function DecryptString128Bit(ByVal strCryptText As String, ByVal strKey As String) As String

        Dim bytCipherText() As Byte
        Dim bytPlainText() As Byte
        Dim bytKey() As Byte

        Dim objMemoryStream As IO.MemoryStream
        Dim objCryptoStream As Security.Cryptography.CryptoStream
        Dim objRijndaelManaged As Security.Cryptography.RijndaelManaged

        Try

            ' Create the streams used for decryption.
            objRijndaelManaged = New Security.Cryptography.RijndaelManaged

            ' Convert from base64 to binary
            bytCipherText = Convert.FromBase64String(strCryptText)

            ' Convert key to byte array
            bytKey = ConvertKeyToBytes(strKey)

            'Read the data out of the crypto stream.
            ReDim bytPlainText(bytCipherText.Length)
            objMemoryStream = New IO.MemoryStream(bytCipherText)

            'Create a CryptoStream, wrapping it around our MemoryStream
            ' containing the encrypted data
            objCryptoStream = New Security.Cryptography.CryptoStream(objMemoryStream, _
                                                                     objRijndaelManaged.CreateDecryptor(bytKey, bytIV), _
                                                                     Security.Cryptography.CryptoStreamMode.Read)

            ' Read and decrypt the data into the PlainText byte array
            objCryptoStream.Read(bytPlainText, 0, bytPlainText.Length)
            objMemoryStream.Close()
            objCryptoStream.Close()


            ' The buffer was sized from the ciphertext, so bytes past the decrypted text stay zero
            ' and decode as null characters. Replace removes them, along with any nulls inside the
            ' text.
            Return Text.Encoding.UTF8.GetString(bytPlainText).Replace(vbNullChar, String.Empty)

        Catch ex As Exception

            ' Return error message if error occurred
            Return String.Format(strTextErrorString, ex.Message)

        End Try

    End Function
    ''' <summary>
    ''' Stores the product name and the given key in a Setting subkey under HKLM\Software, the two
    ''' values ReadRegistry checks. Registry errors are not caught here and reach the caller.
    ''' </summary>
    Public Sub WriteRegistry(ByVal cryptProductKey As String)

        ' These assignments run before any registry access, so they take effect even when the
        ' write later fails.
        ESC = Chr(27)
        STX = Chr(3)
        ETX = Chr(2)

        regSW = Registry.LocalMachine.OpenSubKey("Software", True)

        If regSW Is Nothing Then
            If LC = Language.English Then
                ShowWarning("Software does not exist in ur local Machine!", "Warning")
            Else
                ShowWarning("软件还没有注册!", "警告")
            End If
            Exit Sub
        End If

        'Test the subkeynameA does exist 
        regLP = Registry.LocalMachine.OpenSubKey("Software\\WELVAVIA\\LORVEVEL", True)
        ' CreateSubKey opens the path when it exists and otherwise creates each missing level;
        ' either way it returns the key writable.
        regLP = regSW.CreateSubKey("WELVAVIA\\LORVEVEL\\Setting")
        regLP.SetValue("ProductName", Application.ProductName)
        regLP.SetValue("ProductKey", cryptProductKey)

    End Sub

    ''' <summary>
    ''' Returns True only when the stored name equals Application.ProductName and the stored key
    ''' equals the key rebuilt for this machine. A missing subkey gives False, and an exception
    ''' leaves the function's default value, False.
    ''' </summary>
    Public Function ReadRegistry() As Boolean
        Try

            regLP = Registry.LocalMachine.OpenSubKey("Software\\WELVAVIA\\LORVEVEL\\Setting", True)
            If regLP Is Nothing Then
                ReadRegistry = False
                Exit Function
            End If

            Dim addStr As String = ""
            Dim deString As String = ""
            Dim strDecrypt1 As String = ""
            Dim strEncrypt1 As String = ""
            Dim strEncrypt2 As String = ""
            Dim strEncryptPart As String = ""
            Dim strEncryptPart2 As String = ""

            regSetting = Registry.LocalMachine.OpenSubKey("Software\\WELVAVIA\\LORVEVEL\\Setting", True)
            addStr = regSetting.GetValue("ProductName", "")
            deString = regSetting.GetValue("ProductKey", "")

            'Build the expected key for this machine


            strDecrypt1 = GetWindowProductID() & GetVolumeSerial("C")

            ' Uses the same seed and slicing as ConvertProductKey; if either changes, keys written
            ' earlier stop matching.
            strEncryptPart = Mid(Right(strDecrypt1, 5), 1, 5) & Mid(Mid(strDecrypt1, 1, 9), 4, 5)
            strEncrypt1 = Mid(Encryption(strEncryptPart), 1, 6)
            strEncrypt2 = Mid(Encryption(strEncryptPart), 7, 6)

            strEncryptPart2 = strEncrypt1.ToUpper & strEncrypt2.ToUpper

            'Compare
            If addStr = Application.ProductName And deString = strEncryptPart2 Then
                ReadRegistry = True
                Exit Function
            Else
                ReadRegistry = False
            End If

        Catch ex As Exception
        End Try
    End Function


    ' The language held in LC (and Setting.LanguageChose).
    Public Enum Language
        English = 0
        Chinese = 1
    End Enum

    ''' <summary>
    ''' An open connection to data.accdb beside the program.
    ''' </summary>
    Public Function GetConnection() As OleDb.OleDbConnection
        ' Uses the ACE OLEDB 12.0 provider, and Open throws when the provider or the file is
        ' missing. The caller owns the open connection and must close it.
        Dim conn As New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\data.accdb")
        conn.Open()
        Return conn
    End Function

    ''' <summary>
    ''' True, with the child brought to the front, when an MDI child of that name is open in the
    ''' main window. frmParent is the main window or one of its children.
    ''' </summary>
    Public Function IsMdiChildExist(ByVal frmParent As Form, ByVal strName As String) As Boolean
        ' A form that is not an MDI container is replaced by g_frmMain, so a child form can pass
        ' itself.
        If Not frmParent.IsMdiContainer Then frmParent = g_frmMain
        For Each frmChild As Form In frmParent.MdiChildren
            ' Matches the form's Name property, not its caption, and activates the first match.
            If frmChild.Name = strName Then
                frmChild.Activate()
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Parents the form to g_frmMain and shows it without checking for an existing copy;
    ''' IsMdiChildExist performs that check.
    ''' </summary>
    Public Sub ShowMdiForm(ByVal frm As Form)
        frm.MdiParent = g_frmMain
        frm.Show()
    End Sub

End Module
