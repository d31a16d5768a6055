<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TSR000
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.CboR1_Orderby = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.TbxR2_Month = New DevExpress.XtraEditors.TextEdit
        Me.TbxR2_Year = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.TbxR1_DateTo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.TbxR1_DateFrom = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.ChkReport2 = New DevExpress.XtraEditors.CheckEdit
        Me.ChkReport1 = New DevExpress.XtraEditors.CheckEdit
        Me.ReportViewerMini1 = New ReportViewerMini
        Me.BtnViewReport = New DevExpress.XtraEditors.SimpleButton
        Me.BtnClear = New DevExpress.XtraEditors.SimpleButton
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.CboR1_Orderby.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxR2_Month.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxR2_Year.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxR1_DateTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxR1_DateFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkReport2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkReport1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.Orchid
        Me.PanelControl1.Appearance.BorderColor = System.Drawing.Color.White
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Appearance.Options.UseBorderColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1039, 45)
        Me.PanelControl1.TabIndex = 1
        Me.PanelControl1.Text = "PanelControl1"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Location = New System.Drawing.Point(42, -1)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(235, 40)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Truck Scale Report"
        '
        'PanelControl2
        '
        Me.PanelControl2.Appearance.BackColor = System.Drawing.Color.LavenderBlush
        Me.PanelControl2.Appearance.Options.UseBackColor = True
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.CboR1_Orderby)
        Me.PanelControl2.Controls.Add(Me.LabelControl6)
        Me.PanelControl2.Controls.Add(Me.TbxR2_Month)
        Me.PanelControl2.Controls.Add(Me.TbxR2_Year)
        Me.PanelControl2.Controls.Add(Me.LabelControl3)
        Me.PanelControl2.Controls.Add(Me.LabelControl2)
        Me.PanelControl2.Controls.Add(Me.TbxR1_DateTo)
        Me.PanelControl2.Controls.Add(Me.LabelControl4)
        Me.PanelControl2.Controls.Add(Me.TbxR1_DateFrom)
        Me.PanelControl2.Controls.Add(Me.LabelControl12)
        Me.PanelControl2.Controls.Add(Me.ChkReport2)
        Me.PanelControl2.Controls.Add(Me.ChkReport1)
        Me.PanelControl2.Controls.Add(Me.ReportViewerMini1)
        Me.PanelControl2.Controls.Add(Me.BtnViewReport)
        Me.PanelControl2.Controls.Add(Me.BtnClear)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 45)
        Me.PanelControl2.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(1039, 622)
        Me.PanelControl2.TabIndex = 0
        Me.PanelControl2.Text = "PanelControl2"
        '
        'CboR1_Orderby
        '
        Me.CboR1_Orderby.EditValue = "Datetime"
        Me.CboR1_Orderby.EnterMoveNextControl = True
        Me.CboR1_Orderby.Location = New System.Drawing.Point(100, 98)
        Me.CboR1_Orderby.Name = "CboR1_Orderby"
        Me.CboR1_Orderby.Properties.Appearance.BackColor = System.Drawing.Color.Thistle
        Me.CboR1_Orderby.Properties.Appearance.BorderColor = System.Drawing.Color.White
        Me.CboR1_Orderby.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboR1_Orderby.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CboR1_Orderby.Properties.Appearance.Options.UseBackColor = True
        Me.CboR1_Orderby.Properties.Appearance.Options.UseBorderColor = True
        Me.CboR1_Orderby.Properties.Appearance.Options.UseFont = True
        Me.CboR1_Orderby.Properties.Appearance.Options.UseForeColor = True
        Me.CboR1_Orderby.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.Thistle
        Me.CboR1_Orderby.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboR1_Orderby.Properties.AppearanceDropDown.ForeColor = System.Drawing.Color.Black
        Me.CboR1_Orderby.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.CboR1_Orderby.Properties.AppearanceDropDown.Options.UseFont = True
        Me.CboR1_Orderby.Properties.AppearanceDropDown.Options.UseForeColor = True
        Me.CboR1_Orderby.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        SerializableAppearanceObject1.BackColor = System.Drawing.Color.Plum
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject1.Options.UseBackColor = True
        SerializableAppearanceObject1.Options.UseForeColor = True
        Me.CboR1_Orderby.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, DevExpress.Utils.HorzAlignment.Center, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1)})
        Me.CboR1_Orderby.Properties.Items.AddRange(New Object() {"Datetime", "Customer"})
        Me.CboR1_Orderby.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.CboR1_Orderby.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CboR1_Orderby.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.CboR1_Orderby.Size = New System.Drawing.Size(75, 24)
        Me.CboR1_Orderby.TabIndex = 2
        Me.CboR1_Orderby.Visible = False
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl6.Appearance.Options.UseBackColor = True
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Appearance.Options.UseForeColor = True
        Me.LabelControl6.Location = New System.Drawing.Point(32, 102)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(53, 17)
        Me.LabelControl6.TabIndex = 17
        Me.LabelControl6.Text = "Order by"
        Me.LabelControl6.Visible = False
        '
        'TbxR2_Month
        '
        Me.TbxR2_Month.EditValue = "7"
        Me.TbxR2_Month.EnterMoveNextControl = True
        Me.TbxR2_Month.Location = New System.Drawing.Point(157, 171)
        Me.TbxR2_Month.Name = "TbxR2_Month"
        Me.TbxR2_Month.Properties.Appearance.BackColor = System.Drawing.Color.Thistle
        Me.TbxR2_Month.Properties.Appearance.BorderColor = System.Drawing.Color.White
        Me.TbxR2_Month.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxR2_Month.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TbxR2_Month.Properties.Appearance.Options.UseBackColor = True
        Me.TbxR2_Month.Properties.Appearance.Options.UseBorderColor = True
        Me.TbxR2_Month.Properties.Appearance.Options.UseFont = True
        Me.TbxR2_Month.Properties.Appearance.Options.UseForeColor = True
        Me.TbxR2_Month.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.TbxR2_Month.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.TbxR2_Month.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxR2_Month.Properties.Mask.EditMask = "[1-9]|1[012]"
        Me.TbxR2_Month.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxR2_Month.Properties.Mask.ShowPlaceHolders = False
        Me.TbxR2_Month.Size = New System.Drawing.Size(27, 24)
        Me.TbxR2_Month.TabIndex = 5
        Me.TbxR2_Month.Visible = False
        '
        'TbxR2_Year
        '
        Me.TbxR2_Year.EditValue = "2013"
        Me.TbxR2_Year.EnterMoveNextControl = True
        Me.TbxR2_Year.Location = New System.Drawing.Point(64, 171)
        Me.TbxR2_Year.Name = "TbxR2_Year"
        Me.TbxR2_Year.Properties.Appearance.BackColor = System.Drawing.Color.Thistle
        Me.TbxR2_Year.Properties.Appearance.BorderColor = System.Drawing.Color.White
        Me.TbxR2_Year.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxR2_Year.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TbxR2_Year.Properties.Appearance.Options.UseBackColor = True
        Me.TbxR2_Year.Properties.Appearance.Options.UseBorderColor = True
        Me.TbxR2_Year.Properties.Appearance.Options.UseFont = True
        Me.TbxR2_Year.Properties.Appearance.Options.UseForeColor = True
        Me.TbxR2_Year.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.TbxR2_Year.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.TbxR2_Year.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxR2_Year.Properties.Mask.EditMask = "[0-9]{4}"
        Me.TbxR2_Year.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxR2_Year.Properties.Mask.ShowPlaceHolders = False
        Me.TbxR2_Year.Size = New System.Drawing.Size(40, 24)
        Me.TbxR2_Year.TabIndex = 4
        Me.TbxR2_Year.Visible = False
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseForeColor = True
        Me.LabelControl3.Location = New System.Drawing.Point(113, 175)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(38, 17)
        Me.LabelControl3.TabIndex = 15
        Me.LabelControl3.Text = "Month"
        Me.LabelControl3.Visible = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.Location = New System.Drawing.Point(32, 175)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(26, 17)
        Me.LabelControl2.TabIndex = 15
        Me.LabelControl2.Text = "Year"
        Me.LabelControl2.Visible = False
        '
        'TbxR1_DateTo
        '
        Me.TbxR1_DateTo.EditValue = "01/01/2000"
        Me.TbxR1_DateTo.EnterMoveNextControl = True
        Me.TbxR1_DateTo.Location = New System.Drawing.Point(99, 68)
        Me.TbxR1_DateTo.Name = "TbxR1_DateTo"
        Me.TbxR1_DateTo.Properties.Appearance.BackColor = System.Drawing.Color.Thistle
        Me.TbxR1_DateTo.Properties.Appearance.BorderColor = System.Drawing.Color.White
        Me.TbxR1_DateTo.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxR1_DateTo.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TbxR1_DateTo.Properties.Appearance.Options.UseBackColor = True
        Me.TbxR1_DateTo.Properties.Appearance.Options.UseBorderColor = True
        Me.TbxR1_DateTo.Properties.Appearance.Options.UseFont = True
        Me.TbxR1_DateTo.Properties.Appearance.Options.UseForeColor = True
        Me.TbxR1_DateTo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.TbxR1_DateTo.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.TbxR1_DateTo.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxR1_DateTo.Properties.Mask.EditMask = "([012][1-9]|[123]0|31)/(0[1-9]|1[012])/[0-9]{4}"
        Me.TbxR1_DateTo.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxR1_DateTo.Properties.Mask.ShowPlaceHolders = False
        Me.TbxR1_DateTo.Size = New System.Drawing.Size(76, 24)
        Me.TbxR1_DateTo.TabIndex = 1
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Appearance.Options.UseForeColor = True
        Me.LabelControl4.Location = New System.Drawing.Point(32, 72)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(46, 17)
        Me.LabelControl4.TabIndex = 15
        Me.LabelControl4.Text = "To Date"
        '
        'TbxR1_DateFrom
        '
        Me.TbxR1_DateFrom.EditValue = "01/01/2000"
        Me.TbxR1_DateFrom.EnterMoveNextControl = True
        Me.TbxR1_DateFrom.Location = New System.Drawing.Point(99, 38)
        Me.TbxR1_DateFrom.Name = "TbxR1_DateFrom"
        Me.TbxR1_DateFrom.Properties.Appearance.BackColor = System.Drawing.Color.Thistle
        Me.TbxR1_DateFrom.Properties.Appearance.BorderColor = System.Drawing.Color.White
        Me.TbxR1_DateFrom.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxR1_DateFrom.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TbxR1_DateFrom.Properties.Appearance.Options.UseBackColor = True
        Me.TbxR1_DateFrom.Properties.Appearance.Options.UseBorderColor = True
        Me.TbxR1_DateFrom.Properties.Appearance.Options.UseFont = True
        Me.TbxR1_DateFrom.Properties.Appearance.Options.UseForeColor = True
        Me.TbxR1_DateFrom.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.TbxR1_DateFrom.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.TbxR1_DateFrom.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxR1_DateFrom.Properties.Mask.EditMask = "([012][1-9]|[123]0|31)/(0[1-9]|1[012])/[0-9]{4}"
        Me.TbxR1_DateFrom.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxR1_DateFrom.Properties.Mask.ShowPlaceHolders = False
        Me.TbxR1_DateFrom.Size = New System.Drawing.Size(76, 24)
        Me.TbxR1_DateFrom.TabIndex = 1
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Appearance.Options.UseForeColor = True
        Me.LabelControl12.Location = New System.Drawing.Point(32, 42)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(61, 17)
        Me.LabelControl12.TabIndex = 15
        Me.LabelControl12.Text = "From Date"
        '
        'ChkReport2
        '
        Me.ChkReport2.Location = New System.Drawing.Point(10, 138)
        Me.ChkReport2.Name = "ChkReport2"
        Me.ChkReport2.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkReport2.Properties.Appearance.Options.UseFont = True
        Me.ChkReport2.Properties.Caption = "Monthly Report"
        Me.ChkReport2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ChkReport2.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.ChkReport2.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ChkReport2.Properties.RadioGroupIndex = 1
        Me.ChkReport2.Size = New System.Drawing.Size(205, 30)
        Me.ChkReport2.TabIndex = 3
        Me.ChkReport2.TabStop = False
        Me.ChkReport2.Visible = False
        '
        'ChkReport1
        '
        Me.ChkReport1.EditValue = True
        Me.ChkReport1.Location = New System.Drawing.Point(10, 6)
        Me.ChkReport1.Name = "ChkReport1"
        Me.ChkReport1.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkReport1.Properties.Appearance.Options.UseFont = True
        Me.ChkReport1.Properties.Caption = "Daily Report"
        Me.ChkReport1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ChkReport1.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.ChkReport1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ChkReport1.Properties.RadioGroupIndex = 1
        Me.ChkReport1.Size = New System.Drawing.Size(205, 30)
        Me.ChkReport1.TabIndex = 0
        '
        'ReportViewerMini1
        '
        Me.ReportViewerMini1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ReportViewerMini1.Location = New System.Drawing.Point(221, 6)
        Me.ReportViewerMini1.Name = "ReportViewerMini1"
        Me.ReportViewerMini1.Size = New System.Drawing.Size(806, 604)
        Me.ReportViewerMini1.TabIndex = 8
        '
        'BtnViewReport
        '
        Me.BtnViewReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnViewReport.Appearance.BackColor = System.Drawing.Color.Plum
        Me.BtnViewReport.Appearance.BorderColor = System.Drawing.Color.White
        Me.BtnViewReport.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnViewReport.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BtnViewReport.Appearance.Options.UseBackColor = True
        Me.BtnViewReport.Appearance.Options.UseBorderColor = True
        Me.BtnViewReport.Appearance.Options.UseFont = True
        Me.BtnViewReport.Appearance.Options.UseForeColor = True
        Me.BtnViewReport.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.BtnViewReport.Location = New System.Drawing.Point(12, 530)
        Me.BtnViewReport.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.BtnViewReport.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnViewReport.Name = "BtnViewReport"
        Me.BtnViewReport.Size = New System.Drawing.Size(203, 37)
        Me.BtnViewReport.TabIndex = 6
        Me.BtnViewReport.Text = "View"
        '
        'BtnClear
        '
        Me.BtnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnClear.Appearance.BackColor = System.Drawing.Color.Plum
        Me.BtnClear.Appearance.BorderColor = System.Drawing.Color.White
        Me.BtnClear.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BtnClear.Appearance.Options.UseBackColor = True
        Me.BtnClear.Appearance.Options.UseBorderColor = True
        Me.BtnClear.Appearance.Options.UseFont = True
        Me.BtnClear.Appearance.Options.UseForeColor = True
        Me.BtnClear.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.BtnClear.Location = New System.Drawing.Point(12, 573)
        Me.BtnClear.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.BtnClear.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(203, 37)
        Me.BtnClear.TabIndex = 7
        Me.BtnClear.Text = "Clear"
        '
        'TSR000
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1039, 667)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.Name = "TSR000"
        Me.Text = "TSR000"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.CboR1_Orderby.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxR2_Month.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxR2_Year.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxR1_DateTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxR1_DateFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkReport2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkReport1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ReportViewerMini1 As ReportViewerMini
    Friend WithEvents BtnClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnViewReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ChkReport1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChkReport2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TbxR1_DateFrom As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CboR1_Orderby As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxR2_Month As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxR2_Year As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxR1_DateTo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
End Class
