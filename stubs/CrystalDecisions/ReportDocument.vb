' Stand-in for the Crystal Reports engine (a renderer, not rebuilt): a report keeps its layout's
' name and the parameter values it is given.
Namespace CrystalDecisions.CrystalReports.Engine
    Public Class ReportDocument
        Public ReadOnly ParameterValues As New Dictionary(Of String, Object)

        Public Overridable Property ResourceName() As String = ""

        Public Sub SetParameterValue(ByVal name As String, ByVal val As Object)
            ParameterValues(name) = val
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument
    End Class
End Namespace
