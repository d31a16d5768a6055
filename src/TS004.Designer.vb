<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TS004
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
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxTRANS_NO = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxLICENSE_PLATE = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxIN_DATE = New DevExpress.XtraEditors.TextEdit()
        Me.TbxIN_TIME = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxOUT_DATE = New DevExpress.XtraEditors.TextEdit()
        Me.TbxOUT_TIME = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxTRUCK_WT = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxLOADED_WT = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxNET_WT = New DevExpress.XtraEditors.TextEdit()
        Me.BtnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnClear = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl1.SuspendLayout()
        Me.PanelControl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(380, 45)
        Me.PanelControl1.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 14)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(150, 16)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Edit Transaction"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.LabelControl2)
        Me.PanelControl2.Controls.Add(Me.TbxTRANS_NO)
        Me.PanelControl2.Controls.Add(Me.LabelControl3)
        Me.PanelControl2.Controls.Add(Me.TbxLICENSE_PLATE)
        Me.PanelControl2.Controls.Add(Me.LabelControl4)
        Me.PanelControl2.Controls.Add(Me.TbxIN_DATE)
        Me.PanelControl2.Controls.Add(Me.TbxIN_TIME)
        Me.PanelControl2.Controls.Add(Me.LabelControl5)
        Me.PanelControl2.Controls.Add(Me.TbxOUT_DATE)
        Me.PanelControl2.Controls.Add(Me.TbxOUT_TIME)
        Me.PanelControl2.Controls.Add(Me.LabelControl6)
        Me.PanelControl2.Controls.Add(Me.TbxTRUCK_WT)
        Me.PanelControl2.Controls.Add(Me.LabelControl7)
        Me.PanelControl2.Controls.Add(Me.TbxLOADED_WT)
        Me.PanelControl2.Controls.Add(Me.LabelControl8)
        Me.PanelControl2.Controls.Add(Me.TbxNET_WT)
        Me.PanelControl2.Controls.Add(Me.BtnSave)
        Me.PanelControl2.Controls.Add(Me.BtnClear)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 45)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(380, 315)
        Me.PanelControl2.TabIndex = 0
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(20, 24)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(110, 16)
        Me.LabelControl2.TabIndex = 11
        Me.LabelControl2.Text = "Transaction No"
        '
        'TbxTRANS_NO
        '
        Me.TbxTRANS_NO.EnterMoveNextControl = True
        Me.TbxTRANS_NO.Location = New System.Drawing.Point(157, 20)
        Me.TbxTRANS_NO.Name = "TbxTRANS_NO"
        Me.TbxTRANS_NO.Size = New System.Drawing.Size(188, 24)
        Me.TbxTRANS_NO.TabIndex = 0
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(20, 59)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(110, 16)
        Me.LabelControl3.TabIndex = 12
        Me.LabelControl3.Text = "License Plate"
        '
        'TbxLICENSE_PLATE
        '
        Me.TbxLICENSE_PLATE.Enabled = False
        Me.TbxLICENSE_PLATE.Location = New System.Drawing.Point(157, 55)
        Me.TbxLICENSE_PLATE.Name = "TbxLICENSE_PLATE"
        Me.TbxLICENSE_PLATE.Size = New System.Drawing.Size(188, 24)
        Me.TbxLICENSE_PLATE.TabIndex = 5
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(20, 94)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(110, 16)
        Me.LabelControl4.TabIndex = 13
        Me.LabelControl4.Text = "IN Date / Time"
        '
        'TbxIN_DATE
        '
        Me.TbxIN_DATE.Enabled = False
        Me.TbxIN_DATE.Location = New System.Drawing.Point(157, 90)
        Me.TbxIN_DATE.Name = "TbxIN_DATE"
        Me.TbxIN_DATE.Size = New System.Drawing.Size(100, 24)
        Me.TbxIN_DATE.TabIndex = 6
        '
        'TbxIN_TIME
        '
        Me.TbxIN_TIME.Enabled = False
        Me.TbxIN_TIME.Location = New System.Drawing.Point(262, 90)
        Me.TbxIN_TIME.Name = "TbxIN_TIME"
        Me.TbxIN_TIME.Size = New System.Drawing.Size(83, 24)
        Me.TbxIN_TIME.TabIndex = 7
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(20, 129)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(110, 16)
        Me.LabelControl5.TabIndex = 14
        Me.LabelControl5.Text = "OUT Date / Time"
        '
        'TbxOUT_DATE
        '
        Me.TbxOUT_DATE.Enabled = False
        Me.TbxOUT_DATE.Location = New System.Drawing.Point(157, 125)
        Me.TbxOUT_DATE.Name = "TbxOUT_DATE"
        Me.TbxOUT_DATE.Size = New System.Drawing.Size(100, 24)
        Me.TbxOUT_DATE.TabIndex = 8
        '
        'TbxOUT_TIME
        '
        Me.TbxOUT_TIME.Enabled = False
        Me.TbxOUT_TIME.Location = New System.Drawing.Point(262, 125)
        Me.TbxOUT_TIME.Name = "TbxOUT_TIME"
        Me.TbxOUT_TIME.Size = New System.Drawing.Size(83, 24)
        Me.TbxOUT_TIME.TabIndex = 9
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(20, 164)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(110, 16)
        Me.LabelControl6.TabIndex = 15
        Me.LabelControl6.Text = "Truck Weight"
        '
        'TbxTRUCK_WT
        '
        Me.TbxTRUCK_WT.EnterMoveNextControl = True
        Me.TbxTRUCK_WT.Location = New System.Drawing.Point(157, 160)
        Me.TbxTRUCK_WT.Name = "TbxTRUCK_WT"
        Me.TbxTRUCK_WT.Properties.Mask.EditMask = "d"
        Me.TbxTRUCK_WT.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxTRUCK_WT.Size = New System.Drawing.Size(101, 24)
        Me.TbxTRUCK_WT.TabIndex = 1
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(20, 199)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(110, 16)
        Me.LabelControl7.TabIndex = 16
        Me.LabelControl7.Text = "Loaded Weight"
        '
        'TbxLOADED_WT
        '
        Me.TbxLOADED_WT.EnterMoveNextControl = True
        Me.TbxLOADED_WT.Location = New System.Drawing.Point(157, 195)
        Me.TbxLOADED_WT.Name = "TbxLOADED_WT"
        Me.TbxLOADED_WT.Properties.Mask.EditMask = "d"
        Me.TbxLOADED_WT.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxLOADED_WT.Size = New System.Drawing.Size(101, 24)
        Me.TbxLOADED_WT.TabIndex = 2
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(20, 234)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(110, 16)
        Me.LabelControl8.TabIndex = 17
        Me.LabelControl8.Text = "Net Weight"
        '
        'TbxNET_WT
        '
        Me.TbxNET_WT.Enabled = False
        Me.TbxNET_WT.Location = New System.Drawing.Point(157, 230)
        Me.TbxNET_WT.Name = "TbxNET_WT"
        Me.TbxNET_WT.Properties.Mask.EditMask = "d"
        Me.TbxNET_WT.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxNET_WT.Size = New System.Drawing.Size(101, 24)
        Me.TbxNET_WT.TabIndex = 10
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(157, 270)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(90, 30)
        Me.BtnSave.TabIndex = 3
        Me.BtnSave.Text = "Save"
        '
        'BtnClear
        '
        Me.BtnClear.Location = New System.Drawing.Point(255, 270)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(90, 30)
        Me.BtnClear.TabIndex = 4
        Me.BtnClear.Text = "Clear"
        '
        'TS004
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(380, 360)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.Name = "TS004"
        Me.Text = "TS004"
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxTRANS_NO As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxLICENSE_PLATE As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxIN_DATE As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxIN_TIME As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxOUT_DATE As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxOUT_TIME As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxTRUCK_WT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxLOADED_WT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxNET_WT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BtnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnClear As DevExpress.XtraEditors.SimpleButton
End Class
