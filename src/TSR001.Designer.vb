<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TSR001
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ' Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    Friend WithEvents ReportViewerMini1 As VallaRia.ReportViewerMini
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ReportViewerMini1 = New VallaRia.ReportViewerMini
        Me.SuspendLayout()
        '
        'ReportViewerMini1
        '
        Me.ReportViewerMini1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ReportViewerMini1.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewerMini1.Name = "ReportViewerMini1"
        Me.ReportViewerMini1.Size = New System.Drawing.Size(811, 559)
        Me.ReportViewerMini1.TabIndex = 0
        '
        'TSR001
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(811, 559)
        Me.Controls.Add(Me.ReportViewerMini1)
        Me.Name = "TSR001"
        Me.Text = "TSR001"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
