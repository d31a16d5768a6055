' The program's report viewer: holds a report and its parameters and shows the report.
Public Class ReportViewerMini
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Set by InitReport and read by ViewReport; there is no report to show until InitReport has
    ''' run.
    ''' </summary>
    Private Report As CrystalDecisions.CrystalReports.Engine.ReportDocument
    ''' <summary>
    ''' Keyed by parameter name, so adding a name twice keeps only the last value, and every value
    ''' added is set on the report when ViewReport runs.
    ''' </summary>
    Private ReadOnly Parameters As New Dictionary(Of String, Object)
    Friend WithEvents CrystalReportViewer1 As New CrystalDecisions.Windows.Forms.CrystalReportViewer

    Public Sub New()
        CrystalReportViewer1.Dock = DockStyle.Fill
        Controls.Add(CrystalReportViewer1)
    End Sub

    Public Sub InitReport(ByVal rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        Report = rpt
        ' Clearing here keeps the previous report's values off the new report.
        Parameters.Clear()
    End Sub

    Public Sub AddParameterWithValue(ByVal name As String, ByVal value As Object)
        Parameters(name) = value
    End Sub

    Public Sub ViewReport()
        ' With parameters pending and no InitReport call, Report is Nothing and this line throws.
        For Each p As KeyValuePair(Of String, Object) In Parameters
            Report.SetParameterValue(p.Key, p.Value)
        Next
        CrystalReportViewer1.ReportSource = Report
    End Sub

    Public Sub ClearReport()
        ' Only detaches the report from the viewer; the report and its parameters stay held for a
        ' later ViewReport.
        CrystalReportViewer1.ReportSource = Nothing
    End Sub
End Class
