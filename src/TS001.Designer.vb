<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TS001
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
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.ChkCANCEL_FLAG = New DevExpress.XtraEditors.CheckEdit()
        Me.BtnClear = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.CboCUST_CODE = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.CboLICENSE_PLATE = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.CboTRUCK_TYPE = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxDRIVER_NAME = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxTRUCK_WT = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxUPDATE_TIME = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxUSER_ID = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxDRIVER_PHONE = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxDRIVER_CODE = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxCOMPANY_CODE = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxCOMPANY_NAME = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.ChkCANCEL_FLAG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboCUST_CODE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboLICENSE_PLATE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboTRUCK_TYPE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDRIVER_NAME.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxTRUCK_WT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxUPDATE_TIME.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxUSER_ID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDRIVER_PHONE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDRIVER_CODE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxCOMPANY_CODE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxCOMPANY_NAME.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.SkyBlue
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
        Me.PanelControl1.Size = New System.Drawing.Size(816, 45)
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
        Me.LabelControl1.Size = New System.Drawing.Size(248, 40)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Manage Truck Data"
        '
        'PanelControl2
        '
        Me.PanelControl2.Appearance.BackColor = System.Drawing.Color.AliceBlue
        Me.PanelControl2.Appearance.Options.UseBackColor = True
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.ChkCANCEL_FLAG)
        Me.PanelControl2.Controls.Add(Me.BtnClear)
        Me.PanelControl2.Controls.Add(Me.BtnCancel)
        Me.PanelControl2.Controls.Add(Me.BtnSave)
        Me.PanelControl2.Controls.Add(Me.CboCUST_CODE)
        Me.PanelControl2.Controls.Add(Me.LabelControl7)
        Me.PanelControl2.Controls.Add(Me.CboLICENSE_PLATE)
        Me.PanelControl2.Controls.Add(Me.CboTRUCK_TYPE)
        Me.PanelControl2.Controls.Add(Me.LabelControl6)
        Me.PanelControl2.Controls.Add(Me.LabelControl4)
        Me.PanelControl2.Controls.Add(Me.TbxDRIVER_NAME)
        Me.PanelControl2.Controls.Add(Me.LabelControl8)
        Me.PanelControl2.Controls.Add(Me.TbxTRUCK_WT)
        Me.PanelControl2.Controls.Add(Me.LabelControl10)
        Me.PanelControl2.Controls.Add(Me.TbxUPDATE_TIME)
        Me.PanelControl2.Controls.Add(Me.LabelControl12)
        Me.PanelControl2.Controls.Add(Me.TbxUSER_ID)
        Me.PanelControl2.Controls.Add(Me.LabelControl11)
        Me.PanelControl2.Controls.Add(Me.TbxDRIVER_PHONE)
        Me.PanelControl2.Controls.Add(Me.LabelControl9)
        Me.PanelControl2.Controls.Add(Me.TbxDRIVER_CODE)
        Me.PanelControl2.Controls.Add(Me.LabelControl5)
        Me.PanelControl2.Controls.Add(Me.TbxCOMPANY_CODE)
        Me.PanelControl2.Controls.Add(Me.LabelControl3)
        Me.PanelControl2.Controls.Add(Me.TbxCOMPANY_NAME)
        Me.PanelControl2.Controls.Add(Me.LabelControl2)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 45)
        Me.PanelControl2.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(816, 498)
        Me.PanelControl2.TabIndex = 0
        Me.PanelControl2.Text = "PanelControl2"
        '
        'ChkCANCEL_FLAG
        '
        Me.ChkCANCEL_FLAG.Location = New System.Drawing.Point(174, 456)
        Me.ChkCANCEL_FLAG.Name = "ChkCANCEL_FLAG"
        Me.ChkCANCEL_FLAG.Properties.AllowFocused = False
        Me.ChkCANCEL_FLAG.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkCANCEL_FLAG.Properties.Appearance.Options.UseFont = True
        Me.ChkCANCEL_FLAG.Properties.Caption = "Cancelled"
        Me.ChkCANCEL_FLAG.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.ChkCANCEL_FLAG.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ChkCANCEL_FLAG.Properties.ReadOnly = True
        Me.ChkCANCEL_FLAG.Size = New System.Drawing.Size(116, 30)
        Me.ChkCANCEL_FLAG.TabIndex = 12
        '
        'BtnClear
        '
        Me.BtnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClear.Appearance.BackColor = System.Drawing.Color.SkyBlue
        Me.BtnClear.Appearance.BorderColor = System.Drawing.Color.White
        Me.BtnClear.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BtnClear.Appearance.Options.UseBackColor = True
        Me.BtnClear.Appearance.Options.UseBorderColor = True
        Me.BtnClear.Appearance.Options.UseFont = True
        Me.BtnClear.Appearance.Options.UseForeColor = True
        Me.BtnClear.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.BtnClear.Location = New System.Drawing.Point(650, 449)
        Me.BtnClear.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.BtnClear.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(154, 37)
        Me.BtnClear.TabIndex = 10
        Me.BtnClear.Text = "Clear"
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.Appearance.BackColor = System.Drawing.Color.SkyBlue
        Me.BtnCancel.Appearance.BorderColor = System.Drawing.Color.White
        Me.BtnCancel.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BtnCancel.Appearance.Options.UseBackColor = True
        Me.BtnCancel.Appearance.Options.UseBorderColor = True
        Me.BtnCancel.Appearance.Options.UseFont = True
        Me.BtnCancel.Appearance.Options.UseForeColor = True
        Me.BtnCancel.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.BtnCancel.Location = New System.Drawing.Point(12, 449)
        Me.BtnCancel.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.BtnCancel.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(154, 37)
        Me.BtnCancel.TabIndex = 11
        Me.BtnCancel.Text = "Cancel"
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Appearance.BackColor = System.Drawing.Color.SkyBlue
        Me.BtnSave.Appearance.BorderColor = System.Drawing.Color.White
        Me.BtnSave.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BtnSave.Appearance.Options.UseBackColor = True
        Me.BtnSave.Appearance.Options.UseBorderColor = True
        Me.BtnSave.Appearance.Options.UseFont = True
        Me.BtnSave.Appearance.Options.UseForeColor = True
        Me.BtnSave.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.BtnSave.Location = New System.Drawing.Point(490, 449)
        Me.BtnSave.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.BtnSave.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(154, 37)
        Me.BtnSave.TabIndex = 9
        Me.BtnSave.Text = "Save"
        '
        'CboCUST_CODE
        '
        Me.CboCUST_CODE.EditValue = ""
        Me.CboCUST_CODE.EnterMoveNextControl = True
        Me.CboCUST_CODE.Location = New System.Drawing.Point(460, 153)
        Me.CboCUST_CODE.Name = "CboCUST_CODE"
        Me.CboCUST_CODE.Properties.Appearance.BackColor = System.Drawing.Color.PaleTurquoise
        Me.CboCUST_CODE.Properties.Appearance.BorderColor = System.Drawing.Color.White
        Me.CboCUST_CODE.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboCUST_CODE.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CboCUST_CODE.Properties.Appearance.Options.UseBackColor = True
        Me.CboCUST_CODE.Properties.Appearance.Options.UseBorderColor = True
        Me.CboCUST_CODE.Properties.Appearance.Options.UseFont = True
        Me.CboCUST_CODE.Properties.Appearance.Options.UseForeColor = True
        Me.CboCUST_CODE.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.PaleTurquoise
        Me.CboCUST_CODE.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboCUST_CODE.Properties.AppearanceDropDown.ForeColor = System.Drawing.Color.Black
        Me.CboCUST_CODE.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.CboCUST_CODE.Properties.AppearanceDropDown.Options.UseFont = True
        Me.CboCUST_CODE.Properties.AppearanceDropDown.Options.UseForeColor = True
        Me.CboCUST_CODE.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        SerializableAppearanceObject6.BackColor = System.Drawing.Color.LightBlue
        SerializableAppearanceObject6.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject6.Options.UseBackColor = True
        SerializableAppearanceObject6.Options.UseForeColor = True
        Me.CboCUST_CODE.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, DevExpress.Utils.HorzAlignment.Center, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject6)})
        Me.CboCUST_CODE.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.CboCUST_CODE.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CboCUST_CODE.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.CboCUST_CODE.Size = New System.Drawing.Size(75, 32)
        Me.CboCUST_CODE.TabIndex = 5
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl7.Appearance.Options.UseBackColor = True
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Appearance.Options.UseForeColor = True
        Me.LabelControl7.Location = New System.Drawing.Point(386, 160)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(68, 21)
        Me.LabelControl7.TabIndex = 4
        Me.LabelControl7.Text = "Customer"
        '
        'CboLICENSE_PLATE
        '
        Me.CboLICENSE_PLATE.EditValue = ""
        Me.CboLICENSE_PLATE.EnterMoveNextControl = True
        Me.CboLICENSE_PLATE.Location = New System.Drawing.Point(157, 34)
        Me.CboLICENSE_PLATE.Name = "CboLICENSE_PLATE"
        Me.CboLICENSE_PLATE.Properties.Appearance.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CboLICENSE_PLATE.Properties.Appearance.BorderColor = System.Drawing.Color.White
        Me.CboLICENSE_PLATE.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboLICENSE_PLATE.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.CboLICENSE_PLATE.Properties.Appearance.Options.UseBackColor = True
        Me.CboLICENSE_PLATE.Properties.Appearance.Options.UseBorderColor = True
        Me.CboLICENSE_PLATE.Properties.Appearance.Options.UseFont = True
        Me.CboLICENSE_PLATE.Properties.Appearance.Options.UseForeColor = True
        Me.CboLICENSE_PLATE.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CboLICENSE_PLATE.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboLICENSE_PLATE.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.CboLICENSE_PLATE.Properties.AppearanceDropDown.Options.UseFont = True
        Me.CboLICENSE_PLATE.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        SerializableAppearanceObject4.BackColor = System.Drawing.Color.LightBlue
        SerializableAppearanceObject4.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject4.Options.UseBackColor = True
        SerializableAppearanceObject4.Options.UseForeColor = True
        Me.CboLICENSE_PLATE.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, DevExpress.Utils.HorzAlignment.Center, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4)})
        Me.CboLICENSE_PLATE.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.CboLICENSE_PLATE.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CboLICENSE_PLATE.Size = New System.Drawing.Size(188, 32)
        Me.CboLICENSE_PLATE.TabIndex = 0
        '
        'CboTRUCK_TYPE
        '
        Me.CboTRUCK_TYPE.EditValue = "10W"
        Me.CboTRUCK_TYPE.EnterMoveNextControl = True
        Me.CboTRUCK_TYPE.Location = New System.Drawing.Point(157, 84)
        Me.CboTRUCK_TYPE.Name = "CboTRUCK_TYPE"
        Me.CboTRUCK_TYPE.Properties.Appearance.BackColor = System.Drawing.Color.PaleTurquoise
        Me.CboTRUCK_TYPE.Properties.Appearance.BorderColor = System.Drawing.Color.White
        Me.CboTRUCK_TYPE.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboTRUCK_TYPE.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CboTRUCK_TYPE.Properties.Appearance.Options.UseBackColor = True
        Me.CboTRUCK_TYPE.Properties.Appearance.Options.UseBorderColor = True
        Me.CboTRUCK_TYPE.Properties.Appearance.Options.UseFont = True
        Me.CboTRUCK_TYPE.Properties.Appearance.Options.UseForeColor = True
        Me.CboTRUCK_TYPE.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.PaleTurquoise
        Me.CboTRUCK_TYPE.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboTRUCK_TYPE.Properties.AppearanceDropDown.ForeColor = System.Drawing.Color.Black
        Me.CboTRUCK_TYPE.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.CboTRUCK_TYPE.Properties.AppearanceDropDown.Options.UseFont = True
        Me.CboTRUCK_TYPE.Properties.AppearanceDropDown.Options.UseForeColor = True
        Me.CboTRUCK_TYPE.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        SerializableAppearanceObject5.BackColor = System.Drawing.Color.LightBlue
        SerializableAppearanceObject5.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject5.Options.UseBackColor = True
        SerializableAppearanceObject5.Options.UseForeColor = True
        Me.CboTRUCK_TYPE.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, DevExpress.Utils.HorzAlignment.Center, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5)})
        Me.CboTRUCK_TYPE.Properties.Items.AddRange(New Object() {"4W", "6W", "10W", "18W"})
        Me.CboTRUCK_TYPE.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.CboTRUCK_TYPE.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CboTRUCK_TYPE.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.CboTRUCK_TYPE.Size = New System.Drawing.Size(75, 32)
        Me.CboTRUCK_TYPE.TabIndex = 1
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl6.Appearance.Options.UseBackColor = True
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Appearance.Options.UseForeColor = True
        Me.LabelControl6.Location = New System.Drawing.Point(76, 92)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(75, 21)
        Me.LabelControl6.TabIndex = 4
        Me.LabelControl6.Text = "Truck Type"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl4.Appearance.Options.UseBackColor = True
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Appearance.Options.UseForeColor = True
        Me.LabelControl4.Location = New System.Drawing.Point(20, 40)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(131, 21)
        Me.LabelControl4.TabIndex = 4
        Me.LabelControl4.Text = "Truck License Plate"
        '
        'TbxDRIVER_NAME
        '
        Me.TbxDRIVER_NAME.EditValue = ""
        Me.TbxDRIVER_NAME.EnterMoveNextControl = True
        Me.TbxDRIVER_NAME.Location = New System.Drawing.Point(460, 192)
        Me.TbxDRIVER_NAME.Name = "TbxDRIVER_NAME"
        Me.TbxDRIVER_NAME.Properties.Appearance.BackColor = System.Drawing.Color.PaleTurquoise
        Me.TbxDRIVER_NAME.Properties.Appearance.BorderColor = System.Drawing.Color.White
        Me.TbxDRIVER_NAME.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxDRIVER_NAME.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TbxDRIVER_NAME.Properties.Appearance.Options.UseBackColor = True
        Me.TbxDRIVER_NAME.Properties.Appearance.Options.UseBorderColor = True
        Me.TbxDRIVER_NAME.Properties.Appearance.Options.UseFont = True
        Me.TbxDRIVER_NAME.Properties.Appearance.Options.UseForeColor = True
        Me.TbxDRIVER_NAME.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.TbxDRIVER_NAME.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.TbxDRIVER_NAME.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDRIVER_NAME.Size = New System.Drawing.Size(309, 29)
        Me.TbxDRIVER_NAME.TabIndex = 7
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Appearance.Options.UseForeColor = True
        Me.LabelControl8.Location = New System.Drawing.Point(365, 195)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(89, 21)
        Me.LabelControl8.TabIndex = 4
        Me.LabelControl8.Text = "Driver Name"
        '
        'TbxTRUCK_WT
        '
        Me.TbxTRUCK_WT.EditValue = ""
        Me.TbxTRUCK_WT.EnterMoveNextControl = True
        Me.TbxTRUCK_WT.Location = New System.Drawing.Point(460, 87)
        Me.TbxTRUCK_WT.Name = "TbxTRUCK_WT"
        Me.TbxTRUCK_WT.Properties.Appearance.BackColor = System.Drawing.Color.PaleTurquoise
        Me.TbxTRUCK_WT.Properties.Appearance.BorderColor = System.Drawing.Color.White
        Me.TbxTRUCK_WT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxTRUCK_WT.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TbxTRUCK_WT.Properties.Appearance.Options.UseBackColor = True
        Me.TbxTRUCK_WT.Properties.Appearance.Options.UseBorderColor = True
        Me.TbxTRUCK_WT.Properties.Appearance.Options.UseFont = True
        Me.TbxTRUCK_WT.Properties.Appearance.Options.UseForeColor = True
        Me.TbxTRUCK_WT.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.TbxTRUCK_WT.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.TbxTRUCK_WT.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxTRUCK_WT.Properties.Mask.EditMask = "d"
        Me.TbxTRUCK_WT.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxTRUCK_WT.Size = New System.Drawing.Size(101, 29)
        Me.TbxTRUCK_WT.TabIndex = 2
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Appearance.Options.UseForeColor = True
        Me.LabelControl10.Location = New System.Drawing.Point(362, 90)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(92, 21)
        Me.LabelControl10.TabIndex = 4
        Me.LabelControl10.Text = "Truck Weight"
        '
        'TbxUPDATE_TIME
        '
        Me.TbxUPDATE_TIME.EditValue = ""
        Me.TbxUPDATE_TIME.Enabled = False
        Me.TbxUPDATE_TIME.EnterMoveNextControl = True
        Me.TbxUPDATE_TIME.Location = New System.Drawing.Point(460, 289)
        Me.TbxUPDATE_TIME.Name = "TbxUPDATE_TIME"
        Me.TbxUPDATE_TIME.Properties.Appearance.BackColor = System.Drawing.Color.PaleTurquoise
        Me.TbxUPDATE_TIME.Properties.Appearance.BorderColor = System.Drawing.Color.White
        Me.TbxUPDATE_TIME.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxUPDATE_TIME.Properties.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.TbxUPDATE_TIME.Properties.Appearance.Options.UseBackColor = True
        Me.TbxUPDATE_TIME.Properties.Appearance.Options.UseBorderColor = True
        Me.TbxUPDATE_TIME.Properties.Appearance.Options.UseFont = True
        Me.TbxUPDATE_TIME.Properties.Appearance.Options.UseForeColor = True
        Me.TbxUPDATE_TIME.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.TbxUPDATE_TIME.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.TbxUPDATE_TIME.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxUPDATE_TIME.Size = New System.Drawing.Size(309, 29)
        Me.TbxUPDATE_TIME.TabIndex = 8
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Appearance.Options.UseForeColor = True
        Me.LabelControl12.Location = New System.Drawing.Point(366, 292)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(88, 21)
        Me.LabelControl12.TabIndex = 4
        Me.LabelControl12.Text = "Update Time"
        '
        'TbxUSER_ID
        '
        Me.TbxUSER_ID.EditValue = ""
        Me.TbxUSER_ID.Enabled = False
        Me.TbxUSER_ID.EnterMoveNextControl = True
        Me.TbxUSER_ID.Location = New System.Drawing.Point(157, 289)
        Me.TbxUSER_ID.Name = "TbxUSER_ID"
        Me.TbxUSER_ID.Properties.Appearance.BackColor = System.Drawing.Color.PaleTurquoise
        Me.TbxUSER_ID.Properties.Appearance.BorderColor = System.Drawing.Color.White
        Me.TbxUSER_ID.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxUSER_ID.Properties.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.TbxUSER_ID.Properties.Appearance.Options.UseBackColor = True
        Me.TbxUSER_ID.Properties.Appearance.Options.UseBorderColor = True
        Me.TbxUSER_ID.Properties.Appearance.Options.UseFont = True
        Me.TbxUSER_ID.Properties.Appearance.Options.UseForeColor = True
        Me.TbxUSER_ID.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.TbxUSER_ID.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.TbxUSER_ID.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxUSER_ID.Size = New System.Drawing.Size(188, 29)
        Me.TbxUSER_ID.TabIndex = 8
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Appearance.Options.UseForeColor = True
        Me.LabelControl11.Location = New System.Drawing.Point(65, 292)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(86, 21)
        Me.LabelControl11.TabIndex = 4
        Me.LabelControl11.Text = "Update User"
        '
        'TbxDRIVER_PHONE
        '
        Me.TbxDRIVER_PHONE.EditValue = ""
        Me.TbxDRIVER_PHONE.EnterMoveNextControl = True
        Me.TbxDRIVER_PHONE.Location = New System.Drawing.Point(157, 227)
        Me.TbxDRIVER_PHONE.Name = "TbxDRIVER_PHONE"
        Me.TbxDRIVER_PHONE.Properties.Appearance.BackColor = System.Drawing.Color.PaleTurquoise
        Me.TbxDRIVER_PHONE.Properties.Appearance.BorderColor = System.Drawing.Color.White
        Me.TbxDRIVER_PHONE.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxDRIVER_PHONE.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TbxDRIVER_PHONE.Properties.Appearance.Options.UseBackColor = True
        Me.TbxDRIVER_PHONE.Properties.Appearance.Options.UseBorderColor = True
        Me.TbxDRIVER_PHONE.Properties.Appearance.Options.UseFont = True
        Me.TbxDRIVER_PHONE.Properties.Appearance.Options.UseForeColor = True
        Me.TbxDRIVER_PHONE.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.TbxDRIVER_PHONE.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.TbxDRIVER_PHONE.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDRIVER_PHONE.Size = New System.Drawing.Size(188, 29)
        Me.TbxDRIVER_PHONE.TabIndex = 8
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Appearance.Options.UseForeColor = True
        Me.LabelControl9.Location = New System.Drawing.Point(32, 230)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(119, 21)
        Me.LabelControl9.TabIndex = 4
        Me.LabelControl9.Text = "Driver Phone No."
        '
        'TbxDRIVER_CODE
        '
        Me.TbxDRIVER_CODE.EditValue = ""
        Me.TbxDRIVER_CODE.EnterMoveNextControl = True
        Me.TbxDRIVER_CODE.Location = New System.Drawing.Point(157, 192)
        Me.TbxDRIVER_CODE.Name = "TbxDRIVER_CODE"
        Me.TbxDRIVER_CODE.Properties.Appearance.BackColor = System.Drawing.Color.PaleTurquoise
        Me.TbxDRIVER_CODE.Properties.Appearance.BorderColor = System.Drawing.Color.White
        Me.TbxDRIVER_CODE.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxDRIVER_CODE.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TbxDRIVER_CODE.Properties.Appearance.Options.UseBackColor = True
        Me.TbxDRIVER_CODE.Properties.Appearance.Options.UseBorderColor = True
        Me.TbxDRIVER_CODE.Properties.Appearance.Options.UseFont = True
        Me.TbxDRIVER_CODE.Properties.Appearance.Options.UseForeColor = True
        Me.TbxDRIVER_CODE.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.TbxDRIVER_CODE.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.TbxDRIVER_CODE.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDRIVER_CODE.Size = New System.Drawing.Size(188, 29)
        Me.TbxDRIVER_CODE.TabIndex = 6
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Appearance.Options.UseForeColor = True
        Me.LabelControl5.Location = New System.Drawing.Point(68, 195)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(83, 21)
        Me.LabelControl5.TabIndex = 4
        Me.LabelControl5.Text = "Driver Code"
        '
        'TbxCOMPANY_CODE
        '
        Me.TbxCOMPANY_CODE.EditValue = ""
        Me.TbxCOMPANY_CODE.EnterMoveNextControl = True
        Me.TbxCOMPANY_CODE.Location = New System.Drawing.Point(157, 157)
        Me.TbxCOMPANY_CODE.Name = "TbxCOMPANY_CODE"
        Me.TbxCOMPANY_CODE.Properties.Appearance.BackColor = System.Drawing.Color.PaleTurquoise
        Me.TbxCOMPANY_CODE.Properties.Appearance.BorderColor = System.Drawing.Color.White
        Me.TbxCOMPANY_CODE.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxCOMPANY_CODE.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TbxCOMPANY_CODE.Properties.Appearance.Options.UseBackColor = True
        Me.TbxCOMPANY_CODE.Properties.Appearance.Options.UseBorderColor = True
        Me.TbxCOMPANY_CODE.Properties.Appearance.Options.UseFont = True
        Me.TbxCOMPANY_CODE.Properties.Appearance.Options.UseForeColor = True
        Me.TbxCOMPANY_CODE.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.TbxCOMPANY_CODE.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.TbxCOMPANY_CODE.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxCOMPANY_CODE.Size = New System.Drawing.Size(188, 29)
        Me.TbxCOMPANY_CODE.TabIndex = 4
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseForeColor = True
        Me.LabelControl3.Location = New System.Drawing.Point(44, 160)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(107, 21)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "Company Code"
        '
        'TbxCOMPANY_NAME
        '
        Me.TbxCOMPANY_NAME.EditValue = "test"
        Me.TbxCOMPANY_NAME.EnterMoveNextControl = True
        Me.TbxCOMPANY_NAME.Location = New System.Drawing.Point(157, 122)
        Me.TbxCOMPANY_NAME.Name = "TbxCOMPANY_NAME"
        Me.TbxCOMPANY_NAME.Properties.Appearance.BackColor = System.Drawing.Color.PaleTurquoise
        Me.TbxCOMPANY_NAME.Properties.Appearance.BorderColor = System.Drawing.Color.White
        Me.TbxCOMPANY_NAME.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxCOMPANY_NAME.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TbxCOMPANY_NAME.Properties.Appearance.Options.UseBackColor = True
        Me.TbxCOMPANY_NAME.Properties.Appearance.Options.UseBorderColor = True
        Me.TbxCOMPANY_NAME.Properties.Appearance.Options.UseFont = True
        Me.TbxCOMPANY_NAME.Properties.Appearance.Options.UseForeColor = True
        Me.TbxCOMPANY_NAME.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.TbxCOMPANY_NAME.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.TbxCOMPANY_NAME.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxCOMPANY_NAME.Size = New System.Drawing.Size(612, 29)
        Me.TbxCOMPANY_NAME.TabIndex = 3
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.Location = New System.Drawing.Point(84, 125)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(67, 21)
        Me.LabelControl2.TabIndex = 4
        Me.LabelControl2.Text = "Company"
        '
        'TS001
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(816, 543)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.Name = "TS001"
        Me.Text = "TS001"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.ChkCANCEL_FLAG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboCUST_CODE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboLICENSE_PLATE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboTRUCK_TYPE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDRIVER_NAME.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxTRUCK_WT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxUPDATE_TIME.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxUSER_ID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDRIVER_PHONE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDRIVER_CODE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxCOMPANY_CODE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxCOMPANY_NAME.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxCOMPANY_CODE As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxCOMPANY_NAME As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxDRIVER_CODE As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CboTRUCK_TYPE As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CboCUST_CODE As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxDRIVER_NAME As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CboLICENSE_PLATE As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TbxTRUCK_WT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxDRIVER_PHONE As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BtnClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TbxUPDATE_TIME As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxUSER_ID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChkCANCEL_FLAG As DevExpress.XtraEditors.CheckEdit
End Class
