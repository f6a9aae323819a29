' Records an error twice: first as an entry appended to a log file in the application's startup
' folder, then as an error message box. The box's title shows the product name and version.
Imports System.IO

Public Class ErrorLog

    Public Const ErrorLogFile As String = "Error.log"
    ' ===============================================================================
    ' Show Error
    ' ===============================================================================
    Public Shared Sub ShowError(ByVal strModule As String, _
                                ByVal strProcedure As String, _
                                ByVal strErrorSource As String, _
                                ByVal strErrorDescription As String)
        Dim strMsg As String
        ' If the startup folder cannot be written to, AppendText throws, and no message box
        ' appears.
        Dim FilePath As String = Application.StartupPath & "\" & ErrorLogFile
        Dim fInfo As New FileInfo(FilePath)
        ' AppendText creates Error.log when it is missing and otherwise appends to it, so earlier
        ' entries are kept.
        Dim strLog As StreamWriter = fInfo.AppendText
        strMsg = "Source: " & strErrorSource & vbCrLf & _
                 "Module: " & strModule & vbCrLf & _
                 "Procedure: " & strProcedure & vbCrLf & _
                 "Description: " & strErrorDescription
        Dim strTitleBar As String = Application.ProductName & " Version " & Application.ProductVersion
        strLog.WriteLine("")
        ' Each entry begins with a blank line and a timestamp in the current culture's format,
        ' followed by the same four fields that the message box shows.
        strLog.WriteLine("*** Error Encountered " & Date.Now.ToString & " ***")
        strLog.WriteLine("Source: " & strErrorSource)
        strLog.WriteLine("Module: " & strModule)
        strLog.WriteLine("Procedure: " & strProcedure)
        strLog.WriteLine("Description: " & strErrorDescription)
        strLog.Flush()
        strLog.Close()
        ' The box opens only after the writer is closed, so the entry is already on disk while the
        ' dialog waits.
        MessageBox.Show(strMsg, strTitleBar, MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

End Class
