<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoginForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.TbxUserID = New DevExpress.XtraEditors.TextEdit
        Me.TbxPassword = New DevExpress.XtraEditors.TextEdit
        Me.BtnOK = New DevExpress.XtraEditors.SimpleButton
        Me.BtnCancel = New DevExpress.XtraEditors.SimpleButton
        CType(Me.TbxUserID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(20, 23)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "User ID"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(20, 57)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Password"
        '
        'TbxUserID
        '
        Me.TbxUserID.Location = New System.Drawing.Point(110, 20)
        Me.TbxUserID.Name = "TbxUserID"
        Me.TbxUserID.Size = New System.Drawing.Size(170, 20)
        Me.TbxUserID.TabIndex = 1
        '
        'TbxPassword
        '
        Me.TbxPassword.Location = New System.Drawing.Point(110, 54)
        Me.TbxPassword.Name = "TbxPassword"
        Me.TbxPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TbxPassword.Size = New System.Drawing.Size(170, 20)
        Me.TbxPassword.TabIndex = 3
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(110, 90)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(80, 26)
        Me.BtnOK.TabIndex = 4
        Me.BtnOK.Text = "Login"
        '
        'BtnCancel
        '
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(200, 90)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(80, 26)
        Me.BtnCancel.TabIndex = 5
        Me.BtnCancel.Text = "Cancel"
        '
        'LoginForm
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(300, 132)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.TbxUserID)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.TbxPassword)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.BtnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "LoginForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Login"
        CType(Me.TbxUserID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxUserID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnCancel As DevExpress.XtraEditors.SimpleButton
End Class
