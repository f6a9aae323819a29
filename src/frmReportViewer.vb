Imports System.IO

Public Class frmReportViewer
    ' The report document the caller loads and fills; cvwReport shows it.
    Public m_rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
    ' The name of the report file (without folder and extension), for the caption.
    Private strReportName As String = ""

    Private Sub frmReportViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadLanguage()
    End Sub

    Private Sub LoadLanguage()
        ' The caption names the report, e.g. "Report - CustomerList".
        If LC = Language.Chinese Then
            Me.Text = "报告 - " & strReportName
        Else
            Me.Text = "Report - " & strReportName
        End If
    End Sub

    ''' <summary>
    ''' True when the report file is there. Otherwise a warning names the file and the caller
    ''' shows nothing.
    ''' </summary>
    Public Function LoadReport(ByVal path As String) As Boolean
        Try
            ' The callers build the path with "\", which the file calls accept (MONO_IOMAP); the
            ' name is taken after the last separator of either kind.
            strReportName = IO.Path.GetFileNameWithoutExtension(path.Replace("\", "/"))
            If File.Exists(path) Then Return True

            If LC = Language.Chinese Then
                ShowWarning("找不到报告文件: " & path, "警告")
            Else
                ShowWarning("Report file not found: " & path, "Warning")
            End If
            Return False
        Catch ex As Exception
            Call ErrorLog.ShowError(Me.Name, "LoadReport", ex.Source, ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>Brings the shown report to the front.</summary>
    Public Sub DisplayReport()
        Me.BringToFront()
        Me.Activate()
        cvwReport.Focus()
    End Sub

    Private Sub frmReportViewer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
