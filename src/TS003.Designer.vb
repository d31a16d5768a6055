<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TS003
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TS003))
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.BtnSave = New DevExpress.XtraEditors.SimpleButton
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.DataSet1 = New System.Data.DataSet
        Me.DataTable1 = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.DataColumn4 = New System.Data.DataColumn
        Me.DataColumn5 = New System.Data.DataColumn
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colCUST_CODE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colMIN_DIFF = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepDecimal = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.colMAX_DIFF = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colUSER_ID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colUPDATE_TIME = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepChk = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepINT = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.DataColumn6 = New System.Data.DataColumn
        Me.DataColumn7 = New System.Data.DataColumn
        Me.colWT_MIN = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colWT_MAX = New DevExpress.XtraGrid.Columns.GridColumn
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepDecimal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepChk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepINT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PanelControl1.Size = New System.Drawing.Size(530, 45)
        Me.PanelControl1.TabIndex = 2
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
        Me.LabelControl1.Size = New System.Drawing.Size(159, 40)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Define %Diff"
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.Appearance.Options.UseFont = True
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.Location = New System.Drawing.Point(422, 615)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(95, 39)
        Me.BtnSave.TabIndex = 4
        Me.BtnSave.Text = "SAVE"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridControl1.DataMember = "Table1"
        Me.GridControl1.DataSource = Me.DataSet1
        '
        '
        '
        Me.GridControl1.EmbeddedNavigator.Buttons.CancelEdit.Visible = False
        Me.GridControl1.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.GridControl1.EmbeddedNavigator.Buttons.EndEdit.Visible = False
        Me.GridControl1.EmbeddedNavigator.Buttons.First.Visible = False
        Me.GridControl1.EmbeddedNavigator.Buttons.Last.Visible = False
        Me.GridControl1.EmbeddedNavigator.Buttons.Next.Visible = False
        Me.GridControl1.EmbeddedNavigator.Buttons.NextPage.Visible = False
        Me.GridControl1.EmbeddedNavigator.Buttons.Prev.Visible = False
        Me.GridControl1.EmbeddedNavigator.Buttons.PrevPage.Visible = False
        Me.GridControl1.EmbeddedNavigator.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.GridControl1.EmbeddedNavigator.Name = ""
        Me.GridControl1.Location = New System.Drawing.Point(12, 51)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepChk, Me.RepINT, Me.RepDecimal, Me.RepositoryItemTextEdit2})
        Me.GridControl1.Size = New System.Drawing.Size(506, 558)
        Me.GridControl1.TabIndex = 3
        Me.GridControl1.UseEmbeddedNavigator = True
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "CUST_CODE"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "MIN_DIFF"
        Me.DataColumn2.DataType = GetType(Decimal)
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "MAX_DIFF"
        Me.DataColumn3.DataType = GetType(Decimal)
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "USER_ID"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "UPDATE_TIME"
        '
        'GridView1
        '
        Me.GridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView1.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridView1.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCUST_CODE, Me.colWT_MIN, Me.colWT_MAX, Me.colMIN_DIFF, Me.colMAX_DIFF, Me.colUSER_ID, Me.colUPDATE_TIME})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsNavigation.EnterMoveNextColumn = True
        Me.GridView1.OptionsPrint.UsePrintStyles = True
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'colCUST_CODE
        '
        Me.colCUST_CODE.Caption = "CUST CODE"
        Me.colCUST_CODE.FieldName = "CUST_CODE"
        Me.colCUST_CODE.Name = "colCUST_CODE"
        Me.colCUST_CODE.Visible = True
        Me.colCUST_CODE.VisibleIndex = 0
        Me.colCUST_CODE.Width = 96
        '
        'colMIN_DIFF
        '
        Me.colMIN_DIFF.Caption = "(-) %DIFF"
        Me.colMIN_DIFF.ColumnEdit = Me.RepDecimal
        Me.colMIN_DIFF.FieldName = "MIN_DIFF"
        Me.colMIN_DIFF.Name = "colMIN_DIFF"
        Me.colMIN_DIFF.Visible = True
        Me.colMIN_DIFF.VisibleIndex = 3
        Me.colMIN_DIFF.Width = 104
        '
        'RepDecimal
        '
        Me.RepDecimal.AutoHeight = False
        Me.RepDecimal.DisplayFormat.FormatString = "n2"
        Me.RepDecimal.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepDecimal.Mask.EditMask = "n2"
        Me.RepDecimal.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepDecimal.Name = "RepDecimal"
        '
        'colMAX_DIFF
        '
        Me.colMAX_DIFF.Caption = "(+) %DIFF"
        Me.colMAX_DIFF.ColumnEdit = Me.RepDecimal
        Me.colMAX_DIFF.FieldName = "MAX_DIFF"
        Me.colMAX_DIFF.Name = "colMAX_DIFF"
        Me.colMAX_DIFF.Visible = True
        Me.colMAX_DIFF.VisibleIndex = 4
        Me.colMAX_DIFF.Width = 113
        '
        'colUSER_ID
        '
        Me.colUSER_ID.Caption = "USER ID"
        Me.colUSER_ID.FieldName = "USER_ID"
        Me.colUSER_ID.Name = "colUSER_ID"
        Me.colUSER_ID.Visible = True
        Me.colUSER_ID.VisibleIndex = 5
        Me.colUSER_ID.Width = 87
        '
        'colUPDATE_TIME
        '
        Me.colUPDATE_TIME.Caption = "UPDATE TIME"
        Me.colUPDATE_TIME.FieldName = "UPDATE_TIME"
        Me.colUPDATE_TIME.Name = "colUPDATE_TIME"
        Me.colUPDATE_TIME.Visible = True
        Me.colUPDATE_TIME.VisibleIndex = 6
        Me.colUPDATE_TIME.Width = 85
        '
        'RepChk
        '
        Me.RepChk.AutoHeight = False
        Me.RepChk.Name = "RepChk"
        Me.RepChk.ValueChecked = "*"
        Me.RepChk.ValueUnchecked = Nothing
        '
        'RepINT
        '
        Me.RepINT.AutoHeight = False
        Me.RepINT.DisplayFormat.FormatString = "{0:N0}"
        Me.RepINT.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepINT.EditFormat.FormatString = "{0:N0}"
        Me.RepINT.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepINT.Name = "RepINT"
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "WT_MIN"
        Me.DataColumn6.DataType = GetType(Integer)
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "WT_MAX"
        Me.DataColumn7.DataType = GetType(Integer)
        '
        'colWT_MIN
        '
        Me.colWT_MIN.Caption = "WT MIN"
        Me.colWT_MIN.ColumnEdit = Me.RepINT
        Me.colWT_MIN.FieldName = "WT_MIN"
        Me.colWT_MIN.Name = "colWT_MIN"
        Me.colWT_MIN.Visible = True
        Me.colWT_MIN.VisibleIndex = 1
        '
        'colWT_MAX
        '
        Me.colWT_MAX.Caption = "WT MAX"
        Me.colWT_MAX.ColumnEdit = Me.RepINT
        Me.colWT_MAX.FieldName = "WT_MAX"
        Me.colWT_MAX.Name = "colWT_MAX"
        Me.colWT_MAX.Visible = True
        Me.colWT_MAX.VisibleIndex = 2
        '
        'TS003
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(530, 660)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Name = "TS003"
        Me.Text = "TS003"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepDecimal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepChk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepINT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BtnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepINT As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepChk As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents colCUST_CODE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMIN_DIFF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMAX_DIFF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUSER_ID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUPDATE_TIME As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepDecimal As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents colWT_MIN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWT_MAX As DevExpress.XtraGrid.Columns.GridColumn
End Class
