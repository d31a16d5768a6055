' Stand-in for the Crystal Reports viewer: shows the report's name and its parameter values.
Namespace CrystalDecisions.Windows.Forms
    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.TextBox

        Private source As CrystalDecisions.CrystalReports.Engine.ReportDocument

        Public Sub New()
            Multiline = True
            [ReadOnly] = True
        End Sub

        Public Property ReportSource() As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                ' A report file path, which the Crystal viewer accepts, fails this cast here.
                source = CType(value, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                Text = ""
                If source Is Nothing Then Return
                Text = source.ResourceName
                For Each p As KeyValuePair(Of String, Object) In source.ParameterValues
                    Text &= vbCrLf & p.Key & " = " & Convert.ToString(p.Value)
                Next
            End Set
        End Property
    End Class
End Namespace
