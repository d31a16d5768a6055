' Sets the period boxes on load and, when the first report choice is checked, shows a report in
' the embedded viewer for a date range. Closing the form turns the main form's report button back
' on.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Public Class TSR000

    Private Sub InitControl()

    End Sub

    Private Sub TSR000_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MainForm.BtnReport.Enabled = True
    End Sub

    Private Sub TSR000_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both date boxes start at today in DateFunction's format, which ThDate2DBDate converts
        ' back when the report is viewed.
        TbxR1_DateFrom.Text = DateFunction.THDateNow
        TbxR1_DateTo.Text = DateFunction.THDateNow
        TbxR2_Year.Text = Date.Now.Year.ToString
        TbxR2_Month.Text = Date.Now.Month.ToString
    End Sub

    Private Sub BtnViewReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnViewReport.Click

        ' The first choice takes precedence, so ChkReport2 is checked only when ChkReport1 is not.
        If ChkReport1.Checked = True Then
            'Report Type-1
            ReportViewerMini1.InitReport(New TSR004_report)
            ' The trimmed box text is converted to the database date form before being passed as
            ' BDATE and EDATE.
            ReportViewerMini1.AddParameterWithValue("BDATE", DateFunction.ThDate2DBDate(TbxR1_DateFrom.Text.Trim))
            ReportViewerMini1.AddParameterWithValue("EDATE", DateFunction.ThDate2DBDate(TbxR1_DateTo.Text.Trim))

            ReportViewerMini1.ViewReport()

        ElseIf ChkReport2.Checked = True Then
            'Report Type-2

        End If
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        ReportViewerMini1.ClearReport()
    End Sub
End Class
