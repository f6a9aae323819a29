' STAND-IN for Crystal Reports (CrystalDecisions.*), a report renderer that cannot be had here.
' Only the members that the program calls. A report file (Reports\*.rpt) is a plain placeholder
' whose line "Table=<name>" names the data table the report reads; the viewer shows that table's
' rows and columns in a grid instead of a rendered layout.
Imports System.ComponentModel
Imports System.IO

Namespace Global.CrystalDecisions.Shared
    Public Class RequestContext
    End Class

    Public Class ExportOptions
    End Class
End Namespace

Namespace Global.CrystalDecisions.ReportSource
    Public Interface ICachedReport
        Property IsCacheable() As Boolean
        Property ShareDBLogonInfo() As Boolean
        Property CacheTimeOut() As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public NotInheritable Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromMinutes(5)
    End Class
End Namespace

Namespace Global.CrystalDecisions.CrystalReports.Engine
    Public Class Section
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New List(Of Section)
    End Class

    Public Class ReportDocument
        Inherits Component

        Public ReadOnly Property ReportDefinition As New ReportDefinition
        ' The table named by the report file, and the data handed in by SetDataSource.
        Public Property TableName As String = ""
        Public Property DataSource As DataSet

        Public Overridable Property ResourceName() As String = ""

        Public Sub Load(ByVal filename As String)
            For Each line As String In File.ReadAllLines(filename)
                If line.StartsWith("Table=") Then TableName = line.Substring(6).Trim()
            Next
        End Sub

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            DataSource = dataSet
        End Sub

        ' The table the report shows: the one its file names, found case-insensitively.
        Public Function ReportTable() As DataTable
            If DataSource Is Nothing OrElse Not DataSource.Tables.Contains(TableName) Then Return Nothing
            Return DataSource.Tables(TableName)
        End Function
    End Class

    Public Class ReportClass
        Inherits ReportDocument
    End Class
End Namespace

Namespace Global.CrystalDecisions.Windows.Forms
    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}

        Public Property ReportSource As Object
        Public Property ShowRefreshButton As Boolean = True

        Public Sub New()
            Controls.Add(grid)
        End Sub

        Public Overrides Sub Refresh()
            Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
            If rpt IsNot Nothing Then grid.DataSource = rpt.ReportTable()
            MyBase.Refresh()
        End Sub
    End Class
End Namespace
