' The form edits the stored settings: language, birthday reminder days, printer and copy count. On
' load it sets captions and images, fills the language and day lists, and lists the installed
' printers with the default one selected. It then shows the values read from the Setting table
' over those defaults. Save checks the day field and inserts a row when the table is empty, or
' updates it otherwise. It then copies the saved values into dayRemind, ReceiptPrinter and
' NoOfCopy, and restarts the application if the language changed.
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing.Printing

Public Class frmSetting

#Region "Form Key KeyDown"
  Private Sub frmSetting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    Select Case e.KeyCode
      Case Keys.Escape
        ' Escape reuses the Close button handler, so both paths just close the form.
        btnClose_Click(sender, e)
    End Select
  End Sub
#End Region

#Region "Form Load"
  Private Sub frmSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Call LoadLanguage()
    Call LoadImageButton()
    Call InitLoading()
    Call LoadPrinters()
    ' DisplayDetails runs last so the stored values replace the defaults set by InitLoading and
    ' LoadPrinters.
    Call DisplayDetails()
  End Sub
#End Region

#Region "Load Language"
  Private Sub LoadLanguage()

    ' Only Chinese replaces the designer captions; any other language keeps the designer text.
    If LC = Language.Chinese Then
      Me.Text = "设定"
      Me.Label1.Text = "语言"
      Me.Label3.Text = "生日倒数日"
      Me.Label6.Text = "打印机"
      Me.Label8.Text = "打印数量"
      Me.btnSave.Text = "储存"
      Me.btnClose.Text = "关闭"
    End If
  End Sub
#End Region

#Region "Load image"
  Private Sub LoadImageButton()
    Me.btnSave.Image = My.Resources.resImage.Save
    Me.btnClose.Image = My.Resources.resImage.Close
  End Sub
#End Region

#Region "Initial loading"
  Private Sub InitLoading()
    Try
      'add combo language
      If LC = Language.English Then
        With Me.cboLanguage
          .Items.Add("English")
          .Items.Add("Chinese")
        End With
      ElseIf LC = Language.Chinese Then
        With Me.cboLanguage
          .Items.Add("英语")
          .Items.Add("华语")
        End With
      End If
      ' Items are added in the same order for both languages, so the current LC value doubles as
      ' the list index.
      Me.cboLanguage.SelectedIndex = LC

      'load day remind
      Dim i As Integer
      ' The list offers 1 to 60 days, but the text can still be typed freely.
      For i = 1 To 60
        Me.cboDayRemind.Items.Add(i)
      Next i
      ' dayRemind is shown as text, so a value outside the list still appears.
      Me.cboDayRemind.Text = dayRemind
    Catch ex As Exception
    End Try

  End Sub
#End Region

#Region "Load Printers"
  Private Sub LoadPrinters()
    Try
      Dim myPrintDocument As New PrintDocument
      Dim myPrinterName As String = myPrintDocument.PrinterSettings.PrinterName
      With Me.cboPrinter
        For Each myString As String In PrinterSettings.InstalledPrinters
          .Items.Add(myString)
          ' Only the printer matching the system default is preselected. If none matches, nothing
          ' is selected until DisplayDetails sets the saved name.
          If myString = myPrinterName Then
            .SelectedIndex = .Items.IndexOf(myString)
          End If
        Next
      End With
    Catch ex As Exception
    End Try
  End Sub
#End Region

#Region "Dayremind Selected change"
  Private Sub cboDayRemind_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDayRemind.SelectedIndexChanged
    If Not IsNumeric(Me.cboDayRemind.Text.Trim) Then
      Me.cboDayRemind.Text = 1
    End If
  End Sub
#End Region

#Region "Save Command"
  Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
    If Validation() Then
      If UpdateRecord() Then
        If LC = Language.English Then
          ShowMessage("Setting Saved", "Successful")
        Else
          ShowMessage("设定已经储存", "成功")
        End If
        Me.Close()
        ' LC still holds the old language here, so a different list index means the user switched
        ' languages and a restart is needed to apply it.
        If LC <> Me.cboLanguage.SelectedIndex Then
          If LC = Language.English Then
            ShowMessage("FIRST SMS Will Restart", "Restart")
          Else
            ShowMessage("系统会重新进入", "重新")
          End If
          Application.Restart()
        End If

      End If
    End If
  End Sub
#End Region

#Region "Update Record"
  Private Function UpdateRecord()
    Dim oConn As OleDbConnection = Nothing
    Try
      oConn = GetConnection()
      Dim iLC, iDR, iCopy As Integer
      Dim printerName As String

      ' Insert Record
      iLC = Me.cboLanguage.SelectedIndex
      ' The text is converted to Integer here. Text that isn't a number throws, the error is shown
      ' and the save returns False.
      iDR = Me.cboDayRemind.Text.Trim
      printerName = Me.cboPrinter.Text.Trim
      iCopy = 1
      ' A blank copy count saves as 1. For example, "" gives 1 and "3" gives 3.
      If Me.cboNoOfCopy.Text.Trim <> String.Empty Then iCopy = Me.cboNoOfCopy.Text.Trim
      strSQL = "SELECT COUNT(*) AS Cnt FROM Setting"
      Dim oComm As OleDbCommand
      Dim count As Integer = 0
      oComm = New OleDbCommand(strSQL, oConn)
      count = oComm.ExecuteScalar()
      oComm.Dispose()

      ' An empty table gets its first row. Otherwise the UPDATE has no WHERE clause, so it
      ' rewrites every row with the same values.
      If count = 0 Then
        strSQL = "INSERT INTO Setting(LanguageChose,DayRemind,PrinterName,NoOfCopy) VALUES(" & iLC & "," & iDR & ",?," & iCopy & ") "
      Else
        strSQL = "UPDATE Setting SET LanguageChose = " & iLC & ",DayRemind = " & iDR & ",PrinterName = ?,NoOfCopy = " & iCopy & " "
      End If
      oComm = New OleDbCommand(strSQL, oConn)
      ' OleDb binds "?" markers by position, so this single parameter fills the printer name
      ' whatever its label.
      oComm.Parameters.AddWithValue("@PrinterName", printerName)
      oComm.ExecuteNonQuery()
      oComm.Dispose()
      oConn.Close()
      ' The in-memory settings change only after the database write succeeds.
      dayRemind = iDR

      ReceiptPrinter = printerName
      NoOfCopy = iCopy
      Return True
    Catch ex As Exception
      If oConn IsNot Nothing Then oConn.Close()
      ErrorLog.ShowError(Me.Name, "UpdateRecord", ex.Source, ex.Message)
      Return False
    End Try
  End Function
#End Region

#Region "Validation"
  Private Function Validation()
    Try
      ' Only the reminder field is required, since a blank copy count is saved as 1.
      If Me.cboDayRemind.Text.Trim = String.Empty Then
        If LC = Language.English Then
          ShowWarning("Please Key In Birthday Day Remind", "Warning")
        Else
          ShowWarning("请输入生日提醒天", "警告")
        End If
        Return False
      End If
      Return True
    Catch ex As Exception
      Return False
    End Try
  End Function
#End Region

#Region "Command Close"
  Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
    Me.Close()
  End Sub
#End Region

#Region "Combo No Of Copy Changed"
  Private Sub cboNoOfCopy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNoOfCopy.SelectedIndexChanged
    If Not IsNumeric(Me.cboNoOfCopy.Text.Trim) Then
      ' Non-numeric text is cleared, and a blank value is later saved as 1.
      Me.cboNoOfCopy.Text = ""
    End If
  End Sub
#End Region

#Region "Display Details"
  Private Sub DisplayDetails()
    Try
      Dim oConn As OleDbConnection = GetConnection()
      strSQL = "SELECT * FROM Setting"
      Dim oComm As New OleDbCommand(strSQL, oConn)
      Dim oDR As OleDbDataReader = oComm.ExecuteReader()

      ' Only the first row is read, which matches the single settings row kept by UpdateRecord.
      While oDR.Read()
        Me.cboLanguage.SelectedIndex = ProcessNull.GetInt16(oDR("LanguageChose"))
        Me.cboDayRemind.Text = ProcessNull.GetString(oDR("DayRemind"))
        Me.cboPrinter.Text = ProcessNull.GetString(oDR("PrinterName"))
        Me.cboNoOfCopy.Text = ProcessNull.GetString(oDR("NoOfCopy"))
        Exit While
      End While
      oDR.Close()
      oComm.Dispose()
      oConn.Close()

    Catch ex As Exception
    End Try
  End Sub
#End Region

End Class
