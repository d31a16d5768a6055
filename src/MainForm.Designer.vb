Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Creates, names and places every control of the main window.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.BtnTruckData = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnHistory = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnDefineDiff = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnReport = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnEditTrans = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnExpand = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LblLoginUser = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LblCurrentConnection = New DevExpress.XtraEditors.LabelControl()
        Me.LblVersion = New DevExpress.XtraEditors.LabelControl()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.CboBranch = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.CboCOM = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.BtnConnect = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxRawWt = New DevExpress.XtraEditors.TextEdit()
        Me.BtnUp = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnDown = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.CboLICENSE_PLATE = New VallaRia.textboxSearchPFRF()
        Me.BtnGetWeight = New DevExpress.XtraEditors.SimpleButton()
        Me.TbxTimer = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxDriverName = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxTransaction = New DevExpress.XtraEditors.TextEdit()
        Me.GC_IN = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxInDate = New DevExpress.XtraEditors.TextEdit()
        Me.TbxInTime = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxTruckWt = New DevExpress.XtraEditors.TextEdit()
        Me.GC_OUT = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxOutDate = New DevExpress.XtraEditors.TextEdit()
        Me.TbxOutTime = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxLoadWt = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxNetWt = New DevExpress.XtraEditors.TextEdit()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxMasterSheetNo = New DevExpress.XtraEditors.TextEdit()
        Me.BtnScrap = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnClearMasterList = New DevExpress.XtraEditors.SimpleButton()
        Me.TbxMasterList = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxCustomer = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxVender = New DevExpress.XtraEditors.TextEdit()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxSumNetWt = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxSumDOWt = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxSumDiffWt = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxSumDiffPercent = New DevExpress.XtraEditors.TextEdit()
        Me.MemoEdit1 = New DevExpress.XtraEditors.MemoEdit()
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl()
        Me.BtnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnCutStock = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnINCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnOutCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.PnlWeb = New System.Windows.Forms.Panel()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TbxWebAddress = New DevExpress.XtraEditors.TextEdit()
        Me.BtnWebRefresh = New DevExpress.XtraEditors.SimpleButton()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colMASTER_SHEET_NO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDO_NO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCUST_CODE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVENDOR_NAME = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDO_QTY = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDO_WT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCHECK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSL_CHECK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ResCheck = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.DataSet1 = New System.Data.DataSet()
        Me.DT_DO = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.PanelControl2.SuspendLayout()
        Me.PanelControl3.SuspendLayout()
        Me.PanelControl4.SuspendLayout()
        Me.GC_IN.SuspendLayout()
        Me.GC_OUT.SuspendLayout()
        Me.PanelControl5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelControl6.SuspendLayout()
        Me.PanelControl7.SuspendLayout()
        Me.PnlWeb.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.DT_DO})
        '
        'DT_DO
        '
        Me.DT_DO.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9})
        Me.DT_DO.TableName = "DT_DO"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "DO_NO"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "CUST_CODE"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "DO_QTY"
        Me.DataColumn3.DataType = GetType(Decimal)
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "DO_WT"
        Me.DataColumn4.DataType = GetType(Decimal)
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "MASTER_SHEET_NO"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "DO_TYPE"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "VENDOR_NAME"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "LD_CHECK"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "SL_CHECK"
        '
        'ResCheck
        '
        Me.ResCheck.AutoHeight = False
        Me.ResCheck.Name = "ResCheck"
        Me.ResCheck.ValueChecked = "*"
        Me.ResCheck.ValueUnchecked = Nothing
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colMASTER_SHEET_NO, Me.colDO_NO, Me.colCUST_CODE, Me.colVENDOR_NAME, Me.colDO_QTY, Me.colDO_WT, Me.colCHECK, Me.colSL_CHECK})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'colMASTER_SHEET_NO
        '
        Me.colMASTER_SHEET_NO.Caption = "Master Sheet No."
        Me.colMASTER_SHEET_NO.FieldName = "MASTER_SHEET_NO"
        Me.colMASTER_SHEET_NO.GroupIndex = 0
        Me.colMASTER_SHEET_NO.Name = "colMASTER_SHEET_NO"
        Me.colMASTER_SHEET_NO.Visible = True
        Me.colMASTER_SHEET_NO.VisibleIndex = 0
        '
        'colDO_NO
        '
        Me.colDO_NO.Caption = "D/O No."
        Me.colDO_NO.FieldName = "DO_NO"
        Me.colDO_NO.Name = "colDO_NO"
        Me.colDO_NO.Visible = True
        Me.colDO_NO.VisibleIndex = 1
        '
        'colCUST_CODE
        '
        Me.colCUST_CODE.Caption = "Customer"
        Me.colCUST_CODE.FieldName = "CUST_CODE"
        Me.colCUST_CODE.Name = "colCUST_CODE"
        Me.colCUST_CODE.Visible = True
        Me.colCUST_CODE.VisibleIndex = 2
        '
        'colVENDOR_NAME
        '
        Me.colVENDOR_NAME.Caption = "Vender"
        Me.colVENDOR_NAME.FieldName = "VENDOR_NAME"
        Me.colVENDOR_NAME.Name = "colVENDOR_NAME"
        Me.colVENDOR_NAME.Visible = True
        Me.colVENDOR_NAME.VisibleIndex = 3
        '
        'colDO_QTY
        '
        Me.colDO_QTY.Caption = "Qty"
        Me.colDO_QTY.FieldName = "DO_QTY"
        Me.colDO_QTY.Name = "colDO_QTY"
        Me.colDO_QTY.Visible = True
        Me.colDO_QTY.VisibleIndex = 4
        '
        'colDO_WT
        '
        Me.colDO_WT.Caption = "Weight"
        Me.colDO_WT.FieldName = "DO_WT"
        Me.colDO_WT.Name = "colDO_WT"
        Me.colDO_WT.SummaryItem.DisplayFormat = "{0:n0}"
        Me.colDO_WT.SummaryItem.FieldName = "DO_WT"
        Me.colDO_WT.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.colDO_WT.Visible = True
        Me.colDO_WT.VisibleIndex = 5
        '
        'colCHECK
        '
        Me.colCHECK.Caption = "Loading Check"
        Me.colCHECK.ColumnEdit = Me.ResCheck
        Me.colCHECK.FieldName = "LD_CHECK"
        Me.colCHECK.Name = "colCHECK"
        Me.colCHECK.Visible = True
        Me.colCHECK.VisibleIndex = 6
        '
        'colSL_CHECK
        '
        Me.colSL_CHECK.Caption = "Scale Check"
        Me.colSL_CHECK.ColumnEdit = Me.ResCheck
        Me.colSL_CHECK.FieldName = "SL_CHECK"
        Me.colSL_CHECK.Name = "colSL_CHECK"
        Me.colSL_CHECK.Visible = True
        Me.colSL_CHECK.VisibleIndex = 7
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.BtnTruckData)
        Me.PanelControl1.Controls.Add(Me.BtnHistory)
        Me.PanelControl1.Controls.Add(Me.BtnDefineDiff)
        Me.PanelControl1.Controls.Add(Me.BtnReport)
        Me.PanelControl1.Controls.Add(Me.BtnEditTrans)
        Me.PanelControl1.Controls.Add(Me.BtnExpand)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1280, 45)
        Me.PanelControl1.TabIndex = 2
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Truck Scale"
        '
        'BtnTruckData
        '
        Me.BtnTruckData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnTruckData.Location = New System.Drawing.Point(700, 8)
        Me.BtnTruckData.Name = "BtnTruckData"
        Me.BtnTruckData.Size = New System.Drawing.Size(90, 30)
        Me.BtnTruckData.TabIndex = 1
        Me.BtnTruckData.Text = "Truck Data"
        '
        'BtnHistory
        '
        Me.BtnHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnHistory.Location = New System.Drawing.Point(795, 8)
        Me.BtnHistory.Name = "BtnHistory"
        Me.BtnHistory.Size = New System.Drawing.Size(90, 30)
        Me.BtnHistory.TabIndex = 2
        Me.BtnHistory.Text = "History"
        '
        'BtnDefineDiff
        '
        Me.BtnDefineDiff.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDefineDiff.Location = New System.Drawing.Point(890, 8)
        Me.BtnDefineDiff.Name = "BtnDefineDiff"
        Me.BtnDefineDiff.Size = New System.Drawing.Size(90, 30)
        Me.BtnDefineDiff.TabIndex = 3
        Me.BtnDefineDiff.Text = "Tolerance"
        '
        'BtnReport
        '
        Me.BtnReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnReport.Location = New System.Drawing.Point(985, 8)
        Me.BtnReport.Name = "BtnReport"
        Me.BtnReport.Size = New System.Drawing.Size(90, 30)
        Me.BtnReport.TabIndex = 4
        Me.BtnReport.Text = "Report"
        '
        'BtnEditTrans
        '
        Me.BtnEditTrans.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEditTrans.Location = New System.Drawing.Point(1080, 8)
        Me.BtnEditTrans.Name = "BtnEditTrans"
        Me.BtnEditTrans.Size = New System.Drawing.Size(90, 30)
        Me.BtnEditTrans.TabIndex = 5
        Me.BtnEditTrans.Text = "Edit Trans"
        '
        'BtnExpand
        '
        Me.BtnExpand.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExpand.Location = New System.Drawing.Point(1175, 8)
        Me.BtnExpand.Name = "BtnExpand"
        Me.BtnExpand.Size = New System.Drawing.Size(90, 30)
        Me.BtnExpand.TabIndex = 6
        Me.BtnExpand.Text = "Expand"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.LabelControl9)
        Me.PanelControl2.Controls.Add(Me.LblLoginUser)
        Me.PanelControl2.Controls.Add(Me.LabelControl2)
        Me.PanelControl2.Controls.Add(Me.LblCurrentConnection)
        Me.PanelControl2.Controls.Add(Me.LblVersion)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(0, 732)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(1280, 28)
        Me.PanelControl2.TabIndex = 1
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(12, 6)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(30, 16)
        Me.LabelControl9.TabIndex = 0
        Me.LabelControl9.Text = "User"
        '
        'LblLoginUser
        '
        Me.LblLoginUser.Location = New System.Drawing.Point(48, 6)
        Me.LblLoginUser.Name = "LblLoginUser"
        Me.LblLoginUser.Size = New System.Drawing.Size(140, 16)
        Me.LblLoginUser.TabIndex = 1
        Me.LblLoginUser.Text = "-"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(200, 6)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(70, 16)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Connection"
        '
        'LblCurrentConnection
        '
        Me.LblCurrentConnection.Location = New System.Drawing.Point(276, 6)
        Me.LblCurrentConnection.Name = "LblCurrentConnection"
        Me.LblCurrentConnection.Size = New System.Drawing.Size(400, 16)
        Me.LblCurrentConnection.TabIndex = 3
        Me.LblCurrentConnection.Text = "-"
        '
        'LblVersion
        '
        Me.LblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblVersion.Location = New System.Drawing.Point(1200, 6)
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Size = New System.Drawing.Size(60, 16)
        Me.LblVersion.TabIndex = 4
        Me.LblVersion.Text = "Version"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 45)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl3)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl4)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl5)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Panel2)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl6)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl7)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PnlWeb)
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1280, 687)
        Me.SplitContainerControl1.SplitterPosition = 860
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'PanelControl3
        '
        Me.PanelControl3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl3.Controls.Add(Me.LabelControl5)
        Me.PanelControl3.Controls.Add(Me.CboBranch)
        Me.PanelControl3.Controls.Add(Me.CboCOM)
        Me.PanelControl3.Controls.Add(Me.BtnConnect)
        Me.PanelControl3.Controls.Add(Me.LabelControl4)
        Me.PanelControl3.Controls.Add(Me.TbxRawWt)
        Me.PanelControl3.Controls.Add(Me.BtnUp)
        Me.PanelControl3.Controls.Add(Me.BtnDown)
        Me.PanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(860, 50)
        Me.PanelControl3.TabIndex = 0
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(8, 16)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl5.TabIndex = 0
        Me.LabelControl5.Text = "Branch / COM"
        '
        'CboBranch
        '
        Me.CboBranch.Location = New System.Drawing.Point(95, 12)
        Me.CboBranch.Name = "CboBranch"
        Me.CboBranch.Properties.Items.AddRange(New Object() {"WELLGROW", "NAVA", "SRIRACHA"})
        Me.CboBranch.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.CboBranch.Size = New System.Drawing.Size(110, 24)
        Me.CboBranch.TabIndex = 1
        '
        'CboCOM
        '
        Me.CboCOM.Location = New System.Drawing.Point(210, 12)
        Me.CboCOM.Name = "CboCOM"
        Me.CboCOM.Size = New System.Drawing.Size(80, 24)
        Me.CboCOM.TabIndex = 2
        '
        'BtnConnect
        '
        Me.BtnConnect.Location = New System.Drawing.Point(295, 9)
        Me.BtnConnect.Name = "BtnConnect"
        Me.BtnConnect.Size = New System.Drawing.Size(90, 30)
        Me.BtnConnect.TabIndex = 3
        Me.BtnConnect.Tag = "DISCONNECT"
        Me.BtnConnect.Text = "Connect"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(405, 16)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(70, 16)
        Me.LabelControl4.TabIndex = 4
        Me.LabelControl4.Text = "Raw Weight"
        '
        'TbxRawWt
        '
        Me.TbxRawWt.EditValue = "0"
        Me.TbxRawWt.Location = New System.Drawing.Point(480, 9)
        Me.TbxRawWt.Name = "TbxRawWt"
        Me.TbxRawWt.Size = New System.Drawing.Size(150, 30)
        Me.TbxRawWt.TabIndex = 5
        '
        'BtnUp
        '
        Me.BtnUp.Location = New System.Drawing.Point(640, 9)
        Me.BtnUp.Name = "BtnUp"
        Me.BtnUp.Size = New System.Drawing.Size(70, 30)
        Me.BtnUp.TabIndex = 6
        Me.BtnUp.Text = "Up"
        '
        'BtnDown
        '
        Me.BtnDown.Location = New System.Drawing.Point(715, 9)
        Me.BtnDown.Name = "BtnDown"
        Me.BtnDown.Size = New System.Drawing.Size(70, 30)
        Me.BtnDown.TabIndex = 7
        Me.BtnDown.Text = "Down"
        '
        'PanelControl4
        '
        Me.PanelControl4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl4.Controls.Add(Me.LabelControl11)
        Me.PanelControl4.Controls.Add(Me.CboLICENSE_PLATE)
        Me.PanelControl4.Controls.Add(Me.BtnGetWeight)
        Me.PanelControl4.Controls.Add(Me.TbxTimer)
        Me.PanelControl4.Controls.Add(Me.LabelControl6)
        Me.PanelControl4.Controls.Add(Me.TbxDriverName)
        Me.PanelControl4.Controls.Add(Me.LabelControl10)
        Me.PanelControl4.Controls.Add(Me.TbxTransaction)
        Me.PanelControl4.Controls.Add(Me.GC_IN)
        Me.PanelControl4.Controls.Add(Me.GC_OUT)
        Me.PanelControl4.Location = New System.Drawing.Point(0, 50)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(860, 170)
        Me.PanelControl4.TabIndex = 1
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(8, 14)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl11.TabIndex = 0
        Me.LabelControl11.Text = "License Plate"
        '
        'CboLICENSE_PLATE
        '
        Me.CboLICENSE_PLATE.Location = New System.Drawing.Point(95, 6)
        Me.CboLICENSE_PLATE.Name = "CboLICENSE_PLATE"
        Me.CboLICENSE_PLATE.Size = New System.Drawing.Size(300, 34)
        Me.CboLICENSE_PLATE.TabIndex = 1
        '
        'BtnGetWeight
        '
        Me.BtnGetWeight.Location = New System.Drawing.Point(405, 8)
        Me.BtnGetWeight.Name = "BtnGetWeight"
        Me.BtnGetWeight.Size = New System.Drawing.Size(100, 30)
        Me.BtnGetWeight.TabIndex = 2
        Me.BtnGetWeight.Text = "Get Weight"
        '
        'TbxTimer
        '
        Me.TbxTimer.Location = New System.Drawing.Point(510, 10)
        Me.TbxTimer.Name = "TbxTimer"
        Me.TbxTimer.Size = New System.Drawing.Size(50, 24)
        Me.TbxTimer.TabIndex = 3
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(580, 14)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(40, 16)
        Me.LabelControl6.TabIndex = 4
        Me.LabelControl6.Text = "Driver"
        '
        'TbxDriverName
        '
        Me.TbxDriverName.Location = New System.Drawing.Point(625, 10)
        Me.TbxDriverName.Name = "TbxDriverName"
        Me.TbxDriverName.Size = New System.Drawing.Size(225, 24)
        Me.TbxDriverName.TabIndex = 5
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(8, 50)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl10.TabIndex = 6
        Me.LabelControl10.Text = "Trans No."
        '
        'TbxTransaction
        '
        Me.TbxTransaction.Location = New System.Drawing.Point(95, 46)
        Me.TbxTransaction.Name = "TbxTransaction"
        Me.TbxTransaction.Size = New System.Drawing.Size(200, 24)
        Me.TbxTransaction.TabIndex = 7
        '
        'GC_IN
        '
        Me.GC_IN.Controls.Add(Me.LabelControl12)
        Me.GC_IN.Controls.Add(Me.TbxInDate)
        Me.GC_IN.Controls.Add(Me.TbxInTime)
        Me.GC_IN.Controls.Add(Me.LabelControl13)
        Me.GC_IN.Controls.Add(Me.TbxTruckWt)
        Me.GC_IN.Location = New System.Drawing.Point(8, 76)
        Me.GC_IN.Name = "GC_IN"
        Me.GC_IN.Size = New System.Drawing.Size(415, 88)
        Me.GC_IN.TabIndex = 8
        Me.GC_IN.Text = "IN"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(10, 32)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(70, 16)
        Me.LabelControl12.TabIndex = 0
        Me.LabelControl12.Text = "Date / Time"
        '
        'TbxInDate
        '
        Me.TbxInDate.Location = New System.Drawing.Point(90, 28)
        Me.TbxInDate.Name = "TbxInDate"
        Me.TbxInDate.Size = New System.Drawing.Size(100, 24)
        Me.TbxInDate.TabIndex = 1
        '
        'TbxInTime
        '
        Me.TbxInTime.Location = New System.Drawing.Point(195, 28)
        Me.TbxInTime.Name = "TbxInTime"
        Me.TbxInTime.Size = New System.Drawing.Size(80, 24)
        Me.TbxInTime.TabIndex = 2
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(10, 60)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(70, 16)
        Me.LabelControl13.TabIndex = 3
        Me.LabelControl13.Text = "Truck Wt"
        '
        'TbxTruckWt
        '
        Me.TbxTruckWt.Location = New System.Drawing.Point(90, 56)
        Me.TbxTruckWt.Name = "TbxTruckWt"
        Me.TbxTruckWt.Properties.Mask.EditMask = "n0"
        Me.TbxTruckWt.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxTruckWt.Properties.ReadOnly = True
        Me.TbxTruckWt.Size = New System.Drawing.Size(120, 24)
        Me.TbxTruckWt.TabIndex = 4
        '
        'GC_OUT
        '
        Me.GC_OUT.Controls.Add(Me.LabelControl14)
        Me.GC_OUT.Controls.Add(Me.TbxOutDate)
        Me.GC_OUT.Controls.Add(Me.TbxOutTime)
        Me.GC_OUT.Controls.Add(Me.LabelControl15)
        Me.GC_OUT.Controls.Add(Me.TbxLoadWt)
        Me.GC_OUT.Controls.Add(Me.LabelControl7)
        Me.GC_OUT.Controls.Add(Me.TbxNetWt)
        Me.GC_OUT.Location = New System.Drawing.Point(433, 76)
        Me.GC_OUT.Name = "GC_OUT"
        Me.GC_OUT.Size = New System.Drawing.Size(420, 88)
        Me.GC_OUT.TabIndex = 9
        Me.GC_OUT.Text = "OUT"
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(10, 32)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(70, 16)
        Me.LabelControl14.TabIndex = 0
        Me.LabelControl14.Text = "Date / Time"
        '
        'TbxOutDate
        '
        Me.TbxOutDate.Location = New System.Drawing.Point(90, 28)
        Me.TbxOutDate.Name = "TbxOutDate"
        Me.TbxOutDate.Size = New System.Drawing.Size(100, 24)
        Me.TbxOutDate.TabIndex = 1
        '
        'TbxOutTime
        '
        Me.TbxOutTime.Location = New System.Drawing.Point(195, 28)
        Me.TbxOutTime.Name = "TbxOutTime"
        Me.TbxOutTime.Size = New System.Drawing.Size(80, 24)
        Me.TbxOutTime.TabIndex = 2
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(10, 60)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(70, 16)
        Me.LabelControl15.TabIndex = 3
        Me.LabelControl15.Text = "Loaded Wt"
        '
        'TbxLoadWt
        '
        Me.TbxLoadWt.Location = New System.Drawing.Point(90, 56)
        Me.TbxLoadWt.Name = "TbxLoadWt"
        Me.TbxLoadWt.Properties.Mask.EditMask = "n0"
        Me.TbxLoadWt.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxLoadWt.Properties.ReadOnly = True
        Me.TbxLoadWt.Size = New System.Drawing.Size(120, 24)
        Me.TbxLoadWt.TabIndex = 4
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(220, 60)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(40, 16)
        Me.LabelControl7.TabIndex = 5
        Me.LabelControl7.Text = "Net Wt"
        '
        'TbxNetWt
        '
        Me.TbxNetWt.Location = New System.Drawing.Point(265, 56)
        Me.TbxNetWt.Name = "TbxNetWt"
        Me.TbxNetWt.Properties.Mask.EditMask = "f0"
        Me.TbxNetWt.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxNetWt.Properties.ReadOnly = True
        Me.TbxNetWt.Size = New System.Drawing.Size(120, 24)
        Me.TbxNetWt.TabIndex = 6
        '
        'PanelControl5
        '
        Me.PanelControl5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl5.Controls.Add(Me.LabelControl16)
        Me.PanelControl5.Controls.Add(Me.TbxMasterSheetNo)
        Me.PanelControl5.Controls.Add(Me.BtnScrap)
        Me.PanelControl5.Controls.Add(Me.BtnClearMasterList)
        Me.PanelControl5.Controls.Add(Me.TbxMasterList)
        Me.PanelControl5.Controls.Add(Me.LabelControl21)
        Me.PanelControl5.Controls.Add(Me.TbxCustomer)
        Me.PanelControl5.Controls.Add(Me.LabelControl22)
        Me.PanelControl5.Controls.Add(Me.TbxVender)
        Me.PanelControl5.Location = New System.Drawing.Point(0, 220)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(860, 70)
        Me.PanelControl5.TabIndex = 2
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(8, 10)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(95, 16)
        Me.LabelControl16.TabIndex = 0
        Me.LabelControl16.Text = "Master Sheet No."
        '
        'TbxMasterSheetNo
        '
        Me.TbxMasterSheetNo.Location = New System.Drawing.Point(110, 6)
        Me.TbxMasterSheetNo.Name = "TbxMasterSheetNo"
        Me.TbxMasterSheetNo.Size = New System.Drawing.Size(160, 24)
        Me.TbxMasterSheetNo.TabIndex = 1
        '
        'BtnScrap
        '
        Me.BtnScrap.Location = New System.Drawing.Point(275, 4)
        Me.BtnScrap.Name = "BtnScrap"
        Me.BtnScrap.Size = New System.Drawing.Size(70, 28)
        Me.BtnScrap.TabIndex = 2
        Me.BtnScrap.Text = "Scrap"
        '
        'BtnClearMasterList
        '
        Me.BtnClearMasterList.Location = New System.Drawing.Point(350, 4)
        Me.BtnClearMasterList.Name = "BtnClearMasterList"
        Me.BtnClearMasterList.Size = New System.Drawing.Size(70, 28)
        Me.BtnClearMasterList.TabIndex = 3
        Me.BtnClearMasterList.Text = "Clear"
        '
        'TbxMasterList
        '
        Me.TbxMasterList.Location = New System.Drawing.Point(430, 6)
        Me.TbxMasterList.Name = "TbxMasterList"
        Me.TbxMasterList.Size = New System.Drawing.Size(420, 24)
        Me.TbxMasterList.TabIndex = 4
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(8, 40)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(95, 16)
        Me.LabelControl21.TabIndex = 5
        Me.LabelControl21.Text = "Customer"
        '
        'TbxCustomer
        '
        Me.TbxCustomer.Location = New System.Drawing.Point(110, 36)
        Me.TbxCustomer.Name = "TbxCustomer"
        Me.TbxCustomer.Size = New System.Drawing.Size(310, 24)
        Me.TbxCustomer.TabIndex = 6
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(430, 40)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(45, 16)
        Me.LabelControl22.TabIndex = 7
        Me.LabelControl22.Text = "Vender"
        '
        'TbxVender
        '
        Me.TbxVender.Location = New System.Drawing.Point(480, 36)
        Me.TbxVender.Name = "TbxVender"
        Me.TbxVender.Size = New System.Drawing.Size(370, 24)
        Me.TbxVender.TabIndex = 8
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.GridControl1)
        Me.Panel2.Location = New System.Drawing.Point(0, 290)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(860, 297)
        Me.Panel2.TabIndex = 3
        '
        'GridControl1
        '
        Me.GridControl1.DataMember = "DT_DO"
        Me.GridControl1.DataSource = Me.DataSet1
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.ResCheck})
        Me.GridControl1.Size = New System.Drawing.Size(860, 297)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'PanelControl6
        '
        Me.PanelControl6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl6.Controls.Add(Me.LabelControl17)
        Me.PanelControl6.Controls.Add(Me.TbxSumNetWt)
        Me.PanelControl6.Controls.Add(Me.LabelControl18)
        Me.PanelControl6.Controls.Add(Me.TbxSumDOWt)
        Me.PanelControl6.Controls.Add(Me.LabelControl19)
        Me.PanelControl6.Controls.Add(Me.TbxSumDiffWt)
        Me.PanelControl6.Controls.Add(Me.LabelControl20)
        Me.PanelControl6.Controls.Add(Me.TbxSumDiffPercent)
        Me.PanelControl6.Controls.Add(Me.MemoEdit1)
        Me.PanelControl6.Location = New System.Drawing.Point(0, 587)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(860, 50)
        Me.PanelControl6.TabIndex = 4
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(8, 16)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(45, 16)
        Me.LabelControl17.TabIndex = 0
        Me.LabelControl17.Text = "Net Wt"
        '
        'TbxSumNetWt
        '
        Me.TbxSumNetWt.Location = New System.Drawing.Point(58, 12)
        Me.TbxSumNetWt.Name = "TbxSumNetWt"
        Me.TbxSumNetWt.Properties.Mask.EditMask = "f0"
        Me.TbxSumNetWt.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxSumNetWt.Properties.ReadOnly = True
        Me.TbxSumNetWt.Size = New System.Drawing.Size(110, 24)
        Me.TbxSumNetWt.TabIndex = 1
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(180, 16)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(45, 16)
        Me.LabelControl18.TabIndex = 2
        Me.LabelControl18.Text = "D/O Wt"
        '
        'TbxSumDOWt
        '
        Me.TbxSumDOWt.Location = New System.Drawing.Point(230, 12)
        Me.TbxSumDOWt.Name = "TbxSumDOWt"
        Me.TbxSumDOWt.Properties.Mask.EditMask = "n0"
        Me.TbxSumDOWt.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxSumDOWt.Properties.ReadOnly = True
        Me.TbxSumDOWt.Size = New System.Drawing.Size(110, 24)
        Me.TbxSumDOWt.TabIndex = 3
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(352, 16)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(45, 16)
        Me.LabelControl19.TabIndex = 4
        Me.LabelControl19.Text = "Diff Wt"
        '
        'TbxSumDiffWt
        '
        Me.TbxSumDiffWt.Location = New System.Drawing.Point(402, 12)
        Me.TbxSumDiffWt.Name = "TbxSumDiffWt"
        Me.TbxSumDiffWt.Properties.Mask.EditMask = "n0"
        Me.TbxSumDiffWt.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxSumDiffWt.Properties.ReadOnly = True
        Me.TbxSumDiffWt.Size = New System.Drawing.Size(110, 24)
        Me.TbxSumDiffWt.TabIndex = 5
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(524, 16)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(40, 16)
        Me.LabelControl20.TabIndex = 6
        Me.LabelControl20.Text = "Diff %"
        '
        'TbxSumDiffPercent
        '
        Me.TbxSumDiffPercent.Location = New System.Drawing.Point(568, 12)
        Me.TbxSumDiffPercent.Name = "TbxSumDiffPercent"
        Me.TbxSumDiffPercent.Properties.Mask.EditMask = "n2"
        Me.TbxSumDiffPercent.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxSumDiffPercent.Properties.ReadOnly = True
        Me.TbxSumDiffPercent.Size = New System.Drawing.Size(80, 24)
        Me.TbxSumDiffPercent.TabIndex = 7
        '
        'MemoEdit1
        '
        Me.MemoEdit1.Location = New System.Drawing.Point(660, 4)
        Me.MemoEdit1.Name = "MemoEdit1"
        Me.MemoEdit1.Size = New System.Drawing.Size(190, 42)
        Me.MemoEdit1.TabIndex = 8
        '
        'PanelControl7
        '
        Me.PanelControl7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl7.Controls.Add(Me.BtnSave)
        Me.PanelControl7.Controls.Add(Me.BtnPrint)
        Me.PanelControl7.Controls.Add(Me.BtnCutStock)
        Me.PanelControl7.Controls.Add(Me.BtnINCancel)
        Me.PanelControl7.Controls.Add(Me.BtnOutCancel)
        Me.PanelControl7.Location = New System.Drawing.Point(0, 637)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(860, 50)
        Me.PanelControl7.TabIndex = 5
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(8, 8)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 34)
        Me.BtnSave.TabIndex = 0
        Me.BtnSave.Text = "Save"
        '
        'BtnPrint
        '
        Me.BtnPrint.Location = New System.Drawing.Point(113, 8)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(100, 34)
        Me.BtnPrint.TabIndex = 1
        Me.BtnPrint.Text = "Print"
        '
        'BtnCutStock
        '
        Me.BtnCutStock.Location = New System.Drawing.Point(218, 8)
        Me.BtnCutStock.Name = "BtnCutStock"
        Me.BtnCutStock.Size = New System.Drawing.Size(100, 34)
        Me.BtnCutStock.TabIndex = 2
        Me.BtnCutStock.Text = "Cut Stock"
        '
        'BtnINCancel
        '
        Me.BtnINCancel.Location = New System.Drawing.Point(323, 8)
        Me.BtnINCancel.Name = "BtnINCancel"
        Me.BtnINCancel.Size = New System.Drawing.Size(100, 34)
        Me.BtnINCancel.TabIndex = 3
        Me.BtnINCancel.Text = "Cancel IN"
        '
        'BtnOutCancel
        '
        Me.BtnOutCancel.Location = New System.Drawing.Point(428, 8)
        Me.BtnOutCancel.Name = "BtnOutCancel"
        Me.BtnOutCancel.Size = New System.Drawing.Size(100, 34)
        Me.BtnOutCancel.TabIndex = 4
        Me.BtnOutCancel.Text = "Cancel OUT"
        '
        'PnlWeb
        '
        Me.PnlWeb.Controls.Add(Me.LabelControl3)
        Me.PnlWeb.Controls.Add(Me.TbxWebAddress)
        Me.PnlWeb.Controls.Add(Me.BtnWebRefresh)
        Me.PnlWeb.Controls.Add(Me.WebBrowser1)
        Me.PnlWeb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlWeb.Location = New System.Drawing.Point(0, 0)
        Me.PnlWeb.Name = "PnlWeb"
        Me.PnlWeb.Size = New System.Drawing.Size(415, 687)
        Me.PnlWeb.TabIndex = 0
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(6, 10)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(45, 16)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "Address"
        '
        'TbxWebAddress
        '
        Me.TbxWebAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbxWebAddress.Location = New System.Drawing.Point(55, 6)
        Me.TbxWebAddress.Name = "TbxWebAddress"
        Me.TbxWebAddress.Size = New System.Drawing.Size(255, 24)
        Me.TbxWebAddress.TabIndex = 1
        '
        'BtnWebRefresh
        '
        Me.BtnWebRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnWebRefresh.Location = New System.Drawing.Point(318, 4)
        Me.BtnWebRefresh.Name = "BtnWebRefresh"
        Me.BtnWebRefresh.Size = New System.Drawing.Size(90, 28)
        Me.BtnWebRefresh.TabIndex = 2
        Me.BtnWebRefresh.Text = "Refresh"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 38)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(415, 649)
        Me.WebBrowser1.TabIndex = 3
        '
        'Timer1
        '
        Me.Timer1.Interval = 100
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1280, 760)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.Name = "MainForm"
        Me.Text = "VallaRia"
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResCheck, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl4.ResumeLayout(False)
        Me.GC_IN.ResumeLayout(False)
        Me.GC_OUT.ResumeLayout(False)
        Me.PanelControl5.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.PanelControl6.ResumeLayout(False)
        Me.PanelControl7.ResumeLayout(False)
        Me.PnlWeb.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LblVersion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LblCurrentConnection As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LblLoginUser As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PnlWeb As System.Windows.Forms.Panel
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents BtnWebRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TbxWebAddress As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxRawWt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BtnGetWeight As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TbxTruckWt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BtnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TbxNetWt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxLoadWt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CboCOM As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents BtnConnect As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GC_OUT As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GC_IN As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TbxInDate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxInTime As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents DT_DO As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents colDO_NO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCUST_CODE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDO_QTY As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDO_WT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TbxMasterSheetNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxTransaction As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxOutTime As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxOutDate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BtnCutStock As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnTruckData As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxSumDiffPercent As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxSumDiffWt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxSumDOWt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
End Class
