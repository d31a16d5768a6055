' The TSR004 report class, in the form of a generated report class naming its layout.
Public Class TSR004_report
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "TSR004_report.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
