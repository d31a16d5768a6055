<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TS002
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
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colTRANS_NO1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDO_MASTER_SHEET_NO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDO_NO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.DataSet1 = New System.Data.DataSet()
        Me.DT_TRANS = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.DataColumn17 = New System.Data.DataColumn()
        Me.DataColumn18 = New System.Data.DataColumn()
        Me.DT_DO = New System.Data.DataTable()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.DataColumn15 = New System.Data.DataColumn()
        Me.DataColumn16 = New System.Data.DataColumn()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colTRANS_NO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLICENSE_PLATE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIN_DATE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colOUT_DATE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTRUCK_WT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLOADED_WT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNET_WT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDO_WT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDIFF_WT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDIFF_PERCENT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCUT_STOCK_FLAG = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ResCheck = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.colCUSTOMER = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVENDER = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUSER_ID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUPDATE_TIME = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.BtnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.TbxR1_DateTo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxR1_DateFrom = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.BtnPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnClear = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_TRANS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_DO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.TbxR1_DateTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxR1_DateFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridView2
        '
        Me.GridView2.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.GridView2.Appearance.Empty.BorderColor = System.Drawing.Color.Black
        Me.GridView2.Appearance.Empty.Options.UseBackColor = True
        Me.GridView2.Appearance.Empty.Options.UseBorderColor = True
        Me.GridView2.Appearance.FixedLine.BorderColor = System.Drawing.Color.Black
        Me.GridView2.Appearance.FixedLine.Options.UseBorderColor = True
        Me.GridView2.Appearance.FooterPanel.BackColor = System.Drawing.Color.LightSeaGreen
        Me.GridView2.Appearance.FooterPanel.BorderColor = System.Drawing.Color.Black
        Me.GridView2.Appearance.FooterPanel.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.GridView2.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridView2.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridView2.Appearance.FooterPanel.Options.UseFont = True
        Me.GridView2.Appearance.GroupRow.BackColor = System.Drawing.Color.OldLace
        Me.GridView2.Appearance.GroupRow.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.GridView2.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridView2.Appearance.GroupRow.Options.UseFont = True
        Me.GridView2.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.GridView2.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.Black
        Me.GridView2.Appearance.HeaderPanel.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.GridView2.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.White
        Me.GridView2.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridView2.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridView2.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView2.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridView2.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridView2.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridView2.Appearance.HorzLine.BackColor = System.Drawing.Color.Black
        Me.GridView2.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridView2.Appearance.Row.BackColor = System.Drawing.Color.Transparent
        Me.GridView2.Appearance.Row.BorderColor = System.Drawing.Color.Black
        Me.GridView2.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.GridView2.Appearance.Row.Options.UseBackColor = True
        Me.GridView2.Appearance.Row.Options.UseBorderColor = True
        Me.GridView2.Appearance.Row.Options.UseFont = True
        Me.GridView2.Appearance.RowSeparator.ForeColor = System.Drawing.Color.Black
        Me.GridView2.Appearance.RowSeparator.Options.UseForeColor = True
        Me.GridView2.Appearance.SelectedRow.BackColor = System.Drawing.Color.PaleVioletRed
        Me.GridView2.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridView2.Appearance.VertLine.BackColor = System.Drawing.Color.Black
        Me.GridView2.Appearance.VertLine.Options.UseBackColor = True
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colTRANS_NO1, Me.colDO_MASTER_SHEET_NO, Me.colDO_NO})
        Me.GridView2.GridControl = Me.GridControl1
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsCustomization.AllowColumnMoving = False
        Me.GridView2.OptionsCustomization.AllowFilter = False
        Me.GridView2.OptionsCustomization.AllowGroup = False
        Me.GridView2.OptionsView.ColumnAutoWidth = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        Me.GridView2.OptionsView.ShowIndicator = False
        '
        'colTRANS_NO1
        '
        Me.colTRANS_NO1.Caption = "Transaction No."
        Me.colTRANS_NO1.FieldName = "TRANS_NO"
        Me.colTRANS_NO1.Name = "colTRANS_NO1"
        Me.colTRANS_NO1.Width = 117
        '
        'colDO_MASTER_SHEET_NO
        '
        Me.colDO_MASTER_SHEET_NO.Caption = "D/O Master Sheet No."
        Me.colDO_MASTER_SHEET_NO.FieldName = "DO_MASTER_SHEET_NO"
        Me.colDO_MASTER_SHEET_NO.Name = "colDO_MASTER_SHEET_NO"
        Me.colDO_MASTER_SHEET_NO.Visible = True
        Me.colDO_MASTER_SHEET_NO.VisibleIndex = 0
        Me.colDO_MASTER_SHEET_NO.Width = 161
        '
        'colDO_NO
        '
        Me.colDO_NO.Caption = "D/O No."
        Me.colDO_NO.FieldName = "DO_NO"
        Me.colDO_NO.Name = "colDO_NO"
        Me.colDO_NO.Visible = True
        Me.colDO_NO.VisibleIndex = 1
        Me.colDO_NO.Width = 123
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridControl1.DataMember = "TRANS"
        Me.GridControl1.DataSource = Me.DataSet1
        Me.GridControl1.EmbeddedNavigator.Name = ""
        GridLevelNode1.LevelTemplate = Me.GridView2
        GridLevelNode1.RelationName = "D/O List"
        Me.GridControl1.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.GridControl1.Location = New System.Drawing.Point(12, 47)
        Me.GridControl1.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.GridControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.ResCheck})
        Me.GridControl1.Size = New System.Drawing.Size(878, 483)
        Me.GridControl1.TabIndex = 2
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1, Me.GridView2})
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        Me.DataSet1.Relations.AddRange(New System.Data.DataRelation() {New System.Data.DataRelation("D/O List", "TRANS", "DO", New String() {"TRANS_NO"}, New String() {"TRANS_NO"}, False)})
        Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.DT_TRANS, Me.DT_DO})
        '
        'DT_TRANS
        '
        Me.DT_TRANS.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn17, Me.DataColumn18})
        Me.DT_TRANS.Constraints.AddRange(New System.Data.Constraint() {New System.Data.UniqueConstraint("Constraint1", New String() {"TRANS_NO"}, True)})
        Me.DT_TRANS.PrimaryKey = New System.Data.DataColumn() {Me.DataColumn1}
        Me.DT_TRANS.TableName = "TRANS"
        '
        'DataColumn1
        '
        Me.DataColumn1.AllowDBNull = False
        Me.DataColumn1.ColumnName = "TRANS_NO"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "LICENSE_PLATE"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "IN_DATE"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "OUT_DATE"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "TRUCK_WT"
        Me.DataColumn5.DataType = GetType(Integer)
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "LOADED_WT"
        Me.DataColumn6.DataType = GetType(Integer)
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "NET_WT"
        Me.DataColumn7.DataType = GetType(Integer)
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "DO_WT"
        Me.DataColumn8.DataType = GetType(Integer)
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "DIFF_WT"
        Me.DataColumn9.DataType = GetType(Integer)
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "DIFF_PERCENT"
        Me.DataColumn10.DataType = GetType(Decimal)
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "CUT_STOCK_FLAG"
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "USER_ID"
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "UPDATE_TIME"
        '
        'DataColumn17
        '
        Me.DataColumn17.ColumnName = "CUSTOMER"
        '
        'DataColumn18
        '
        Me.DataColumn18.ColumnName = "VENDER"
        '
        'DT_DO
        '
        Me.DT_DO.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn14, Me.DataColumn15, Me.DataColumn16})
        Me.DT_DO.Constraints.AddRange(New System.Data.Constraint() {New System.Data.ForeignKeyConstraint("Relation1", "TRANS", New String() {"TRANS_NO"}, New String() {"TRANS_NO"}, System.Data.AcceptRejectRule.None, System.Data.Rule.Cascade, System.Data.Rule.Cascade)})
        Me.DT_DO.TableName = "DO"
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "TRANS_NO"
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "DO_MASTER_SHEET_NO"
        '
        'DataColumn16
        '
        Me.DataColumn16.ColumnName = "DO_NO"
        '
        'GridView1
        '
        Me.GridView1.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.GridView1.Appearance.Empty.BorderColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.Empty.Options.UseBackColor = True
        Me.GridView1.Appearance.Empty.Options.UseBorderColor = True
        Me.GridView1.Appearance.FixedLine.BorderColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.FixedLine.Options.UseBorderColor = True
        Me.GridView1.Appearance.FooterPanel.BackColor = System.Drawing.Color.LightSeaGreen
        Me.GridView1.Appearance.FooterPanel.BorderColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.GridView1.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridView1.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridView1.Appearance.FooterPanel.Options.UseFont = True
        Me.GridView1.Appearance.GroupRow.BackColor = System.Drawing.Color.OldLace
        Me.GridView1.Appearance.GroupRow.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.GridView1.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridView1.Appearance.GroupRow.Options.UseFont = True
        Me.GridView1.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.GridView1.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.GridView1.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.White
        Me.GridView1.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridView1.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView1.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridView1.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridView1.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridView1.Appearance.HorzLine.BackColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridView1.Appearance.Row.BackColor = System.Drawing.Color.Transparent
        Me.GridView1.Appearance.Row.BorderColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.GridView1.Appearance.Row.Options.UseBackColor = True
        Me.GridView1.Appearance.Row.Options.UseBorderColor = True
        Me.GridView1.Appearance.Row.Options.UseFont = True
        Me.GridView1.Appearance.RowSeparator.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.RowSeparator.Options.UseForeColor = True
        Me.GridView1.Appearance.SelectedRow.BackColor = System.Drawing.Color.PaleVioletRed
        Me.GridView1.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridView1.Appearance.VertLine.BackColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.VertLine.Options.UseBackColor = True
        Me.GridView1.ChildGridLevelName = "D/O List"
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colTRANS_NO, Me.colLICENSE_PLATE, Me.colIN_DATE, Me.colOUT_DATE, Me.colTRUCK_WT, Me.colLOADED_WT, Me.colNET_WT, Me.colDO_WT, Me.colDIFF_WT, Me.colDIFF_PERCENT, Me.colCUT_STOCK_FLAG, Me.colCUSTOMER, Me.colVENDER, Me.colUSER_ID, Me.colUPDATE_TIME})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsDetail.ShowDetailTabs = False
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        Me.GridView1.PaintStyleName = "UltraFlat"
        '
        'colTRANS_NO
        '
        Me.colTRANS_NO.Caption = "Transaction No."
        Me.colTRANS_NO.FieldName = "TRANS_NO"
        Me.colTRANS_NO.Name = "colTRANS_NO"
        Me.colTRANS_NO.OptionsColumn.AllowEdit = False
        Me.colTRANS_NO.Visible = True
        Me.colTRANS_NO.VisibleIndex = 0
        Me.colTRANS_NO.Width = 117
        '
        'colLICENSE_PLATE
        '
        Me.colLICENSE_PLATE.Caption = "Truck License Plate"
        Me.colLICENSE_PLATE.FieldName = "LICENSE_PLATE"
        Me.colLICENSE_PLATE.Name = "colLICENSE_PLATE"
        Me.colLICENSE_PLATE.OptionsColumn.AllowEdit = False
        Me.colLICENSE_PLATE.Visible = True
        Me.colLICENSE_PLATE.VisibleIndex = 1
        Me.colLICENSE_PLATE.Width = 140
        '
        'colIN_DATE
        '
        Me.colIN_DATE.Caption = "IN Datetime"
        Me.colIN_DATE.FieldName = "IN_DATE"
        Me.colIN_DATE.Name = "colIN_DATE"
        Me.colIN_DATE.OptionsColumn.AllowEdit = False
        Me.colIN_DATE.Visible = True
        Me.colIN_DATE.VisibleIndex = 2
        Me.colIN_DATE.Width = 145
        '
        'colOUT_DATE
        '
        Me.colOUT_DATE.Caption = "OUT Datetime"
        Me.colOUT_DATE.FieldName = "OUT_DATE"
        Me.colOUT_DATE.Name = "colOUT_DATE"
        Me.colOUT_DATE.OptionsColumn.AllowEdit = False
        Me.colOUT_DATE.Visible = True
        Me.colOUT_DATE.VisibleIndex = 3
        Me.colOUT_DATE.Width = 146
        '
        'colTRUCK_WT
        '
        Me.colTRUCK_WT.Caption = "Truck Wt"
        Me.colTRUCK_WT.FieldName = "TRUCK_WT"
        Me.colTRUCK_WT.Name = "colTRUCK_WT"
        Me.colTRUCK_WT.OptionsColumn.AllowEdit = False
        Me.colTRUCK_WT.Visible = True
        Me.colTRUCK_WT.VisibleIndex = 4
        Me.colTRUCK_WT.Width = 71
        '
        'colLOADED_WT
        '
        Me.colLOADED_WT.Caption = "Loaded Wt"
        Me.colLOADED_WT.FieldName = "LOADED_WT"
        Me.colLOADED_WT.Name = "colLOADED_WT"
        Me.colLOADED_WT.OptionsColumn.AllowEdit = False
        Me.colLOADED_WT.Visible = True
        Me.colLOADED_WT.VisibleIndex = 5
        Me.colLOADED_WT.Width = 84
        '
        'colNET_WT
        '
        Me.colNET_WT.Caption = "Net Wt"
        Me.colNET_WT.FieldName = "NET_WT"
        Me.colNET_WT.Name = "colNET_WT"
        Me.colNET_WT.OptionsColumn.AllowEdit = False
        Me.colNET_WT.Visible = True
        Me.colNET_WT.VisibleIndex = 6
        Me.colNET_WT.Width = 58
        '
        'colDO_WT
        '
        Me.colDO_WT.Caption = "D/O Wt"
        Me.colDO_WT.FieldName = "DO_WT"
        Me.colDO_WT.Name = "colDO_WT"
        Me.colDO_WT.OptionsColumn.AllowEdit = False
        Me.colDO_WT.Visible = True
        Me.colDO_WT.VisibleIndex = 7
        Me.colDO_WT.Width = 62
        '
        'colDIFF_WT
        '
        Me.colDIFF_WT.Caption = "Diff Wt"
        Me.colDIFF_WT.FieldName = "DIFF_WT"
        Me.colDIFF_WT.Name = "colDIFF_WT"
        Me.colDIFF_WT.OptionsColumn.AllowEdit = False
        Me.colDIFF_WT.Visible = True
        Me.colDIFF_WT.VisibleIndex = 8
        Me.colDIFF_WT.Width = 58
        '
        'colDIFF_PERCENT
        '
        Me.colDIFF_PERCENT.Caption = "Diff %"
        Me.colDIFF_PERCENT.FieldName = "DIFF_PERCENT"
        Me.colDIFF_PERCENT.Name = "colDIFF_PERCENT"
        Me.colDIFF_PERCENT.OptionsColumn.AllowEdit = False
        Me.colDIFF_PERCENT.Visible = True
        Me.colDIFF_PERCENT.VisibleIndex = 9
        Me.colDIFF_PERCENT.Width = 51
        '
        'colCUT_STOCK_FLAG
        '
        Me.colCUT_STOCK_FLAG.Caption = "Cut Stock"
        Me.colCUT_STOCK_FLAG.ColumnEdit = Me.ResCheck
        Me.colCUT_STOCK_FLAG.FieldName = "CUT_STOCK_FLAG"
        Me.colCUT_STOCK_FLAG.Name = "colCUT_STOCK_FLAG"
        Me.colCUT_STOCK_FLAG.OptionsColumn.AllowEdit = False
        Me.colCUT_STOCK_FLAG.Visible = True
        Me.colCUT_STOCK_FLAG.VisibleIndex = 10
        '
        'ResCheck
        '
        Me.ResCheck.AutoHeight = False
        Me.ResCheck.Name = "ResCheck"
        Me.ResCheck.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Grayed
        Me.ResCheck.ValueChecked = "*"
        Me.ResCheck.ValueUnchecked = Nothing
        '
        'colCUSTOMER
        '
        Me.colCUSTOMER.Caption = "Customer"
        Me.colCUSTOMER.FieldName = "CUSTOMER"
        Me.colCUSTOMER.Name = "colCUSTOMER"
        Me.colCUSTOMER.Visible = True
        Me.colCUSTOMER.VisibleIndex = 11
        '
        'colVENDER
        '
        Me.colVENDER.Caption = "Vender"
        Me.colVENDER.FieldName = "VENDER"
        Me.colVENDER.Name = "colVENDER"
        Me.colVENDER.Visible = True
        Me.colVENDER.VisibleIndex = 12
        '
        'colUSER_ID
        '
        Me.colUSER_ID.Caption = "Update User"
        Me.colUSER_ID.FieldName = "USER_ID"
        Me.colUSER_ID.Name = "colUSER_ID"
        Me.colUSER_ID.OptionsColumn.AllowEdit = False
        Me.colUSER_ID.Visible = True
        Me.colUSER_ID.VisibleIndex = 13
        Me.colUSER_ID.Width = 95
        '
        'colUPDATE_TIME
        '
        Me.colUPDATE_TIME.Caption = "Update Time"
        Me.colUPDATE_TIME.FieldName = "UPDATE_TIME"
        Me.colUPDATE_TIME.Name = "colUPDATE_TIME"
        Me.colUPDATE_TIME.OptionsColumn.AllowEdit = False
        Me.colUPDATE_TIME.Visible = True
        Me.colUPDATE_TIME.VisibleIndex = 14
        Me.colUPDATE_TIME.Width = 109
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.MediumAquamarine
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
        Me.PanelControl1.Size = New System.Drawing.Size(902, 45)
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
        Me.LabelControl1.Size = New System.Drawing.Size(240, 40)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Truck Scale History"
        '
        'PanelControl2
        '
        Me.PanelControl2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.PanelControl2.Appearance.Options.UseBackColor = True
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.BtnSave)
        Me.PanelControl2.Controls.Add(Me.TbxR1_DateTo)
        Me.PanelControl2.Controls.Add(Me.LabelControl4)
        Me.PanelControl2.Controls.Add(Me.TbxR1_DateFrom)
        Me.PanelControl2.Controls.Add(Me.LabelControl12)
        Me.PanelControl2.Controls.Add(Me.BtnPrint)
        Me.PanelControl2.Controls.Add(Me.BtnClear)
        Me.PanelControl2.Controls.Add(Me.GridControl1)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 45)
        Me.PanelControl2.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(902, 585)
        Me.PanelControl2.TabIndex = 0
        Me.PanelControl2.Text = "PanelControl2"
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Appearance.BackColor = System.Drawing.Color.Turquoise
        Me.BtnSave.Appearance.BorderColor = System.Drawing.Color.White
        Me.BtnSave.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BtnSave.Appearance.Options.UseBackColor = True
        Me.BtnSave.Appearance.Options.UseBorderColor = True
        Me.BtnSave.Appearance.Options.UseFont = True
        Me.BtnSave.Appearance.Options.UseForeColor = True
        Me.BtnSave.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.BtnSave.Location = New System.Drawing.Point(416, 536)
        Me.BtnSave.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.BtnSave.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(154, 37)
        Me.BtnSave.TabIndex = 20
        Me.BtnSave.Text = "Save"
        '
        'TbxR1_DateTo
        '
        Me.TbxR1_DateTo.EditValue = "01/01/2000"
        Me.TbxR1_DateTo.EnterMoveNextControl = True
        Me.TbxR1_DateTo.Location = New System.Drawing.Point(241, 13)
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
        Me.TbxR1_DateTo.TabIndex = 17
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Appearance.Options.UseForeColor = True
        Me.LabelControl4.Location = New System.Drawing.Point(185, 17)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(46, 17)
        Me.LabelControl4.TabIndex = 19
        Me.LabelControl4.Text = "To Date"
        '
        'TbxR1_DateFrom
        '
        Me.TbxR1_DateFrom.EditValue = "01/01/2000"
        Me.TbxR1_DateFrom.EnterMoveNextControl = True
        Me.TbxR1_DateFrom.Location = New System.Drawing.Point(80, 13)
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
        Me.TbxR1_DateFrom.TabIndex = 16
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Appearance.Options.UseForeColor = True
        Me.LabelControl12.Location = New System.Drawing.Point(13, 17)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(61, 17)
        Me.LabelControl12.TabIndex = 18
        Me.LabelControl12.Text = "From Date"
        '
        'BtnPrint
        '
        Me.BtnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPrint.Appearance.BackColor = System.Drawing.Color.Turquoise
        Me.BtnPrint.Appearance.BorderColor = System.Drawing.Color.White
        Me.BtnPrint.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPrint.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BtnPrint.Appearance.Options.UseBackColor = True
        Me.BtnPrint.Appearance.Options.UseBorderColor = True
        Me.BtnPrint.Appearance.Options.UseFont = True
        Me.BtnPrint.Appearance.Options.UseForeColor = True
        Me.BtnPrint.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.BtnPrint.Location = New System.Drawing.Point(576, 536)
        Me.BtnPrint.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.BtnPrint.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(154, 37)
        Me.BtnPrint.TabIndex = 3
        Me.BtnPrint.Text = "Print"
        '
        'BtnClear
        '
        Me.BtnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClear.Appearance.BackColor = System.Drawing.Color.Turquoise
        Me.BtnClear.Appearance.BorderColor = System.Drawing.Color.White
        Me.BtnClear.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BtnClear.Appearance.Options.UseBackColor = True
        Me.BtnClear.Appearance.Options.UseBorderColor = True
        Me.BtnClear.Appearance.Options.UseFont = True
        Me.BtnClear.Appearance.Options.UseForeColor = True
        Me.BtnClear.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.BtnClear.Location = New System.Drawing.Point(736, 536)
        Me.BtnClear.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.BtnClear.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(154, 37)
        Me.BtnClear.TabIndex = 3
        Me.BtnClear.Text = "Refresh"
        '
        'TS002
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(902, 630)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.Name = "TS002"
        Me.Text = "TS002"
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_TRANS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_DO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.TbxR1_DateTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxR1_DateFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BtnClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colTRANS_NO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLICENSE_PLATE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIN_DATE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOUT_DATE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTRUCK_WT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLOADED_WT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNET_WT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDO_WT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDIFF_WT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDIFF_PERCENT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCUT_STOCK_FLAG As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUSER_ID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUPDATE_TIME As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ResCheck As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents DT_TRANS As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents DT_DO As System.Data.DataTable
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents DataColumn15 As System.Data.DataColumn
    Friend WithEvents DataColumn16 As System.Data.DataColumn
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colTRANS_NO1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDO_MASTER_SHEET_NO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDO_NO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DataColumn17 As System.Data.DataColumn
    Friend WithEvents DataColumn18 As System.Data.DataColumn
    Friend WithEvents colCUSTOMER As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVENDER As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TbxR1_DateTo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxR1_DateFrom As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BtnSave As DevExpress.XtraEditors.SimpleButton
End Class
