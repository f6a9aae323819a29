' Placeholder until its issue brings the real form: only the members its callers use.
Public Class frmReportViewer
    Inherits Form
    Public m_rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
    Public cvwReport As New CrystalDecisions.Windows.Forms.CrystalReportViewer
    Public Function LoadReport(ByVal path As String) As Boolean
    Return False
    End Function
    Public Sub DisplayReport()
    End Sub
End Class
