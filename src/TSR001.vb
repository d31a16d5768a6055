''' <summary>
''' Loads a fresh TSR001_report into the embedded viewer, passes the transaction number as its
''' parameter, then shows this form.
''' </summary>
Public Class TSR001

    Public Sub ViewReport(ByVal TRANS_NO As String)
        Me.ReportViewerMini1.ClearReport()
        Me.ReportViewerMini1.InitReport(New TSR001_report)
        Me.ReportViewerMini1.AddParameterWithValue("TRANS_NO", TRANS_NO)
        ' The report is rendered before the form is shown.
        Me.ReportViewerMini1.ViewReport()

        Me.Show()
    End Sub

End Class
