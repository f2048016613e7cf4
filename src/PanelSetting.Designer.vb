Partial Class PanelSetting
    Inherits iGuide._base

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem4 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelSetting))
        Me.lblRowsVisible = New DevExpress.XtraEditors.LabelControl
        Me.cboRowsVisible = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblPanelRowsReturned = New DevExpress.XtraEditors.LabelControl
        Me.cboRowsReturned = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblDataSource = New DevExpress.XtraEditors.LabelControl
        Me.txtCaption = New DevExpress.XtraEditors.TextEdit
        Me.lblPanelCaption = New DevExpress.XtraEditors.LabelControl
        Me.txtPanelName = New DevExpress.XtraEditors.TextEdit
        Me.lblPanelName = New DevExpress.XtraEditors.LabelControl
        Me.cboDataSource = New DevExpress.XtraEditors.MemoExEdit
        Me.lblStyle = New DevExpress.XtraEditors.LabelControl
        Me.cboStyle = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblChart = New DevExpress.XtraEditors.LabelControl
        Me.cboChart = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblLoadTime = New DevExpress.XtraEditors.LabelControl
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDashboardSettings = New DevExpress.XtraBars.Bar
        Me.btnNew = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnSave = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnDelete = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnUndo = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnRename = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnDuplicate = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnRefresh = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnImport = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnExport = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnUpload = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnClose = New DevExpress.XtraBars.BarLargeButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.chkChartLegend = New DevExpress.XtraEditors.CheckEdit
        Me.chkDisplayTitleSeries1AxisX = New DevExpress.XtraEditors.CheckEdit
        Me.chkDisplayTitleSeries1AxisY = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.lblHeight = New DevExpress.XtraEditors.LabelControl
        Me.cboChartColor = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboChartHeight = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboFormatSeries1AxisX = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblFormatChart = New DevExpress.XtraEditors.LabelControl
        Me.cboFormatSeries1AxisY = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblFieldNameChart = New DevExpress.XtraEditors.LabelControl
        Me.lblZoom = New DevExpress.XtraEditors.LabelControl
        Me.cboChartZoom = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboFieldNameSeries1AxisY = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblPosition = New DevExpress.XtraEditors.LabelControl
        Me.lblTitleChart = New DevExpress.XtraEditors.LabelControl
        Me.lblAxisY = New DevExpress.XtraEditors.LabelControl
        Me.cboChartPosition = New DevExpress.XtraEditors.ComboBoxEdit
        Me.txtCaptionSeries1AxisY = New DevExpress.XtraEditors.TextEdit
        Me.lblAxisX = New DevExpress.XtraEditors.LabelControl
        Me.lblDisplayTitleChart = New DevExpress.XtraEditors.LabelControl
        Me.txtCaptionSeries1AxisX = New DevExpress.XtraEditors.TextEdit
        Me.cboFieldNameSeries1AxisX = New DevExpress.XtraEditors.ComboBoxEdit
        Me.txtDescription = New DevExpress.XtraEditors.MemoEdit
        Me.lblDescription = New DevExpress.XtraEditors.LabelControl
        Me.cboConnectionName = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblConnectionName = New DevExpress.XtraEditors.LabelControl
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.lblDateField = New DevExpress.XtraEditors.LabelControl
        Me.cboDateCondition = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblDateVariable = New DevExpress.XtraEditors.LabelControl
        Me.cboDateFieldName = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboDateVariable = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblDateCondition = New DevExpress.XtraEditors.LabelControl
        Me.lblPanelType = New DevExpress.XtraEditors.LabelControl
        Me.txtPanelType = New DevExpress.XtraEditors.TextEdit
        Me.tabPanelSetting = New DevExpress.XtraTab.XtraTabControl
        Me.pgePanelSetting = New DevExpress.XtraTab.XtraTabPage
        Me.cboDefaultWidth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblDefaultWidth = New DevExpress.XtraEditors.LabelControl
        Me.cboDefaultTab = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblDefaultTab = New DevExpress.XtraEditors.LabelControl
        Me.cboDefaultRow = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblDefaultRow = New DevExpress.XtraEditors.LabelControl
        Me.cboDefaultColumn = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblDefaultColumn = New DevExpress.XtraEditors.LabelControl
        Me.tabPanelOptions = New DevExpress.XtraTab.XtraTabControl
        Me.pgeGrid = New DevExpress.XtraTab.XtraTabPage
        Me.btnClearLayout = New DevExpress.XtraEditors.SimpleButton
        Me.lblClearLayout = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.lblUp = New DevExpress.XtraEditors.LabelControl
        Me.lblDown = New DevExpress.XtraEditors.LabelControl
        Me.btnMoveDownColumn = New DevExpress.XtraEditors.SimpleButton
        Me.btnMoveUpColumn = New DevExpress.XtraEditors.SimpleButton
        Me.grdColumn = New DevExpress.XtraGrid.GridControl
        Me.gvwColumn = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colColumn = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repColumnComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.colCaption = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colWidth = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colAlignment = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repAlignmentComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.colFormat = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repFormatComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.colFooter = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repFooterComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.colDrillDownColumn = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSort = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPanelName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colFormatTrue = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colFormatFalse = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colVisible = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colType = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colArea = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repAreaComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.pgeFormat = New DevExpress.XtraTab.XtraTabPage
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.btnMoveDownFormat = New DevExpress.XtraEditors.SimpleButton
        Me.btnMoveUpFormat = New DevExpress.XtraEditors.SimpleButton
        Me.grdFormatCondition = New DevExpress.XtraGrid.GridControl
        Me.gvwFormatCondition = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colColumnName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repFormatColumnComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.colCondition = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repConditionComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.colValue1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colValue2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colBackColor = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repBackColorEdit = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
        Me.colFontStyle = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repFontStyleComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.colFontColor = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repFontColorEdit = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
        Me.colApplyTo = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repApplyToComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.colSortColumn = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPanelNameColumn = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colFormatType = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colIDFormat = New DevExpress.XtraGrid.Columns.GridColumn
        Me.pgeChart = New DevExpress.XtraTab.XtraTabPage
        Me.pgeChart2 = New DevExpress.XtraTab.XtraTabPage
        Me.cboDateVariable2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblDateCondition2 = New DevExpress.XtraEditors.LabelControl
        Me.cboDateFieldName2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblDateVariable2 = New DevExpress.XtraEditors.LabelControl
        Me.lblDateField2 = New DevExpress.XtraEditors.LabelControl
        Me.chkDisplayTitleSeries2AxisX = New DevExpress.XtraEditors.CheckEdit
        Me.cboDataSource2 = New DevExpress.XtraEditors.MemoExEdit
        Me.chkDisplayTitleSeries2AxisY = New DevExpress.XtraEditors.CheckEdit
        Me.lblDataSource2 = New DevExpress.XtraEditors.LabelControl
        Me.cboFormatSeries2AxisX = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboFieldNameSeries2AxisX = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblFormatChart2 = New DevExpress.XtraEditors.LabelControl
        Me.txtCaptionSeries2AxisX = New DevExpress.XtraEditors.TextEdit
        Me.cboFormatSeries2AxisY = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblDisplayTitleChart2 = New DevExpress.XtraEditors.LabelControl
        Me.lblFieldNameChart2 = New DevExpress.XtraEditors.LabelControl
        Me.lblAxisX2 = New DevExpress.XtraEditors.LabelControl
        Me.cboFieldNameSeries2AxisY = New DevExpress.XtraEditors.ComboBoxEdit
        Me.txtCaptionSeries2AxisY = New DevExpress.XtraEditors.TextEdit
        Me.lblTitleChart2 = New DevExpress.XtraEditors.LabelControl
        Me.lblAxisY2 = New DevExpress.XtraEditors.LabelControl
        Me.cboDateCondition2 = New DevExpress.XtraEditors.TextEdit
        Me.lblDrillDownPanel = New DevExpress.XtraEditors.LabelControl
        Me.cboDrillDownPanel = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboClass = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblClass = New DevExpress.XtraEditors.LabelControl
        Me.txtPanelNameDuplicate = New DevExpress.XtraEditors.TextEdit
        CType(Me.cboRowsVisible.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboRowsReturned.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaption.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPanelName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDataSource.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStyle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboChart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkChartLegend.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDisplayTitleSeries1AxisX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDisplayTitleSeries1AxisY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboChartColor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboChartHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFormatSeries1AxisX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFormatSeries1AxisY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboChartZoom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFieldNameSeries1AxisY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboChartPosition.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaptionSeries1AxisY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaptionSeries1AxisX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFieldNameSeries1AxisX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboConnectionName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDateCondition.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDateFieldName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDateVariable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPanelType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabPanelSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPanelSetting.SuspendLayout()
        Me.pgePanelSetting.SuspendLayout()
        CType(Me.cboDefaultWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDefaultTab.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDefaultRow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDefaultColumn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabPanelOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPanelOptions.SuspendLayout()
        Me.pgeGrid.SuspendLayout()
        CType(Me.grdColumn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvwColumn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repColumnComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repAlignmentComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repFormatComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repFooterComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repAreaComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeFormat.SuspendLayout()
        CType(Me.grdFormatCondition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvwFormatCondition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repFormatColumnComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repConditionComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repBackColorEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repFontStyleComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repFontColorEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repApplyToComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeChart.SuspendLayout()
        Me.pgeChart2.SuspendLayout()
        CType(Me.cboDateVariable2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDateFieldName2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDisplayTitleSeries2AxisX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDataSource2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDisplayTitleSeries2AxisY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFormatSeries2AxisX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFieldNameSeries2AxisX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaptionSeries2AxisX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFormatSeries2AxisY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFieldNameSeries2AxisY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaptionSeries2AxisY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDateCondition2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDrillDownPanel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboClass.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPanelNameDuplicate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblRowsVisible
        '
        Me.lblRowsVisible.Location = New System.Drawing.Point(470, 47)
        Me.lblRowsVisible.Name = "lblRowsVisible"
        Me.lblRowsVisible.Size = New System.Drawing.Size(58, 13)
        Me.lblRowsVisible.TabIndex = 76
        Me.lblRowsVisible.Text = "Rows Visible"
        '
        'cboRowsVisible
        '
        Me.cboRowsVisible.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboRowsVisible.EditValue = "5"
        Me.cboRowsVisible.Location = New System.Drawing.Point(549, 44)
        Me.cboRowsVisible.Name = "cboRowsVisible"
        Me.cboRowsVisible.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboRowsVisible.Properties.DropDownRows = 35
        Me.cboRowsVisible.Properties.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "20", "25", "30", "35", "40", "45", "50"})
        Me.cboRowsVisible.Size = New System.Drawing.Size(181, 20)
        Me.cboRowsVisible.TabIndex = 5
        '
        'lblPanelRowsReturned
        '
        Me.lblPanelRowsReturned.Location = New System.Drawing.Point(511, 21)
        Me.lblPanelRowsReturned.Name = "lblPanelRowsReturned"
        Me.lblPanelRowsReturned.Size = New System.Drawing.Size(98, 13)
        Me.lblPanelRowsReturned.TabIndex = 75
        Me.lblPanelRowsReturned.Text = "Limit Rows Returned"
        '
        'cboRowsReturned
        '
        Me.cboRowsReturned.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboRowsReturned.EditValue = "5"
        Me.cboRowsReturned.Location = New System.Drawing.Point(615, 18)
        Me.cboRowsReturned.Name = "cboRowsReturned"
        Me.cboRowsReturned.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboRowsReturned.Properties.DropDownRows = 35
        Me.cboRowsReturned.Properties.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "20", "25", "30", "35", "40", "45", "50"})
        Me.cboRowsReturned.Size = New System.Drawing.Size(115, 20)
        Me.cboRowsReturned.TabIndex = 2
        '
        'lblDataSource
        '
        Me.lblDataSource.Location = New System.Drawing.Point(12, 125)
        Me.lblDataSource.Name = "lblDataSource"
        Me.lblDataSource.Size = New System.Drawing.Size(30, 13)
        Me.lblDataSource.TabIndex = 74
        Me.lblDataSource.Text = "Query"
        '
        'txtCaption
        '
        Me.txtCaption.Location = New System.Drawing.Point(94, 44)
        Me.txtCaption.Name = "txtCaption"
        Me.txtCaption.Size = New System.Drawing.Size(249, 20)
        Me.txtCaption.TabIndex = 3
        '
        'lblPanelCaption
        '
        Me.lblPanelCaption.Location = New System.Drawing.Point(12, 47)
        Me.lblPanelCaption.Name = "lblPanelCaption"
        Me.lblPanelCaption.Size = New System.Drawing.Size(66, 13)
        Me.lblPanelCaption.TabIndex = 73
        Me.lblPanelCaption.Text = "Panel Caption"
        '
        'txtPanelName
        '
        Me.txtPanelName.Location = New System.Drawing.Point(94, 18)
        Me.txtPanelName.Name = "txtPanelName"
        Me.txtPanelName.Size = New System.Drawing.Size(249, 20)
        Me.txtPanelName.TabIndex = 0
        '
        'lblPanelName
        '
        Me.lblPanelName.Location = New System.Drawing.Point(12, 21)
        Me.lblPanelName.Name = "lblPanelName"
        Me.lblPanelName.Size = New System.Drawing.Size(56, 13)
        Me.lblPanelName.TabIndex = 81
        Me.lblPanelName.Text = "Panel Name"
        '
        'cboDataSource
        '
        Me.cboDataSource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDataSource.Location = New System.Drawing.Point(94, 122)
        Me.cboDataSource.Name = "cboDataSource"
        Me.cboDataSource.Properties.AcceptsTab = False
        Me.cboDataSource.Properties.Appearance.Options.UseTextOptions = True
        Me.cboDataSource.Properties.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.Word
        Me.cboDataSource.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, False)})
        Me.cboDataSource.Properties.PopupFormSize = New System.Drawing.Size(500, 225)
        Me.cboDataSource.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
        Me.cboDataSource.Properties.ShowIcon = False
        Me.cboDataSource.Size = New System.Drawing.Size(636, 20)
        Me.cboDataSource.TabIndex = 11
        '
        'lblStyle
        '
        Me.lblStyle.Location = New System.Drawing.Point(354, 47)
        Me.lblStyle.Name = "lblStyle"
        Me.lblStyle.Size = New System.Drawing.Size(24, 13)
        Me.lblStyle.TabIndex = 83
        Me.lblStyle.Text = "Style"
        '
        'cboStyle
        '
        Me.cboStyle.EditValue = "Grid"
        Me.cboStyle.Location = New System.Drawing.Point(384, 44)
        Me.cboStyle.Name = "cboStyle"
        Me.cboStyle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboStyle.Properties.DropDownRows = 35
        Me.cboStyle.Properties.Items.AddRange(New Object() {"Grid", "Pivot Grid", "Chart"})
        Me.cboStyle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboStyle.Size = New System.Drawing.Size(80, 20)
        Me.cboStyle.TabIndex = 4
        '
        'lblChart
        '
        Me.lblChart.Location = New System.Drawing.Point(470, 47)
        Me.lblChart.Name = "lblChart"
        Me.lblChart.Size = New System.Drawing.Size(27, 13)
        Me.lblChart.TabIndex = 85
        Me.lblChart.Text = "Chart"
        Me.lblChart.Visible = False
        '
        'cboChart
        '
        Me.cboChart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboChart.EditValue = "Stacked Spline Area 3D"
        Me.cboChart.Location = New System.Drawing.Point(549, 44)
        Me.cboChart.Name = "cboChart"
        Me.cboChart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboChart.Properties.DropDownRows = 35
        Me.cboChart.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboChart.Size = New System.Drawing.Size(181, 20)
        Me.cboChart.TabIndex = 5
        Me.cboChart.Visible = False
        '
        'lblLoadTime
        '
        Me.lblLoadTime.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLoadTime.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.lblLoadTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblLoadTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblLoadTime.Location = New System.Drawing.Point(526, 203)
        Me.lblLoadTime.Name = "lblLoadTime"
        Me.lblLoadTime.Size = New System.Drawing.Size(203, 14)
        Me.lblLoadTime.TabIndex = 87
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barDashboardSettings})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnNew, Me.btnDelete, Me.btnSave, Me.btnClose, Me.btnUndo, Me.btnRefresh, Me.btnExport, Me.btnImport, Me.btnDuplicate, Me.btnUpload, Me.btnRename})
        Me.BarManager1.MainMenu = Me.barDashboardSettings
        Me.BarManager1.MaxItemId = 19
        '
        'barDashboardSettings
        '
        Me.barDashboardSettings.BarName = "Main menu"
        Me.barDashboardSettings.DockCol = 0
        Me.barDashboardSettings.DockRow = 0
        Me.barDashboardSettings.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barDashboardSettings.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnNew, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSave), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDelete), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUndo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRename), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDuplicate), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRefresh), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnImport, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnExport, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnUpload, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnClose, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.barDashboardSettings.OptionsBar.AllowQuickCustomization = False
        Me.barDashboardSettings.OptionsBar.DisableCustomization = True
        Me.barDashboardSettings.OptionsBar.DrawDragBorder = False
        Me.barDashboardSettings.OptionsBar.MultiLine = True
        Me.barDashboardSettings.OptionsBar.UseWholeRow = True
        Me.barDashboardSettings.Text = "Main menu"
        '
        'btnNew
        '
        Me.btnNew.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnNew.Appearance.Options.UseFont = True
        Me.btnNew.Caption = "New"
        Me.btnNew.Id = 0
        Me.btnNew.LargeGlyph = My.Resources.Resources.NewPanel
        Me.btnNew.Name = "btnNew"
        '
        'btnSave
        '
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.Caption = "Save"
        Me.btnSave.Id = 3
        Me.btnSave.LargeGlyph = My.Resources.Resources.Save
        Me.btnSave.Name = "btnSave"
        '
        'btnDelete
        '
        Me.btnDelete.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnDelete.Appearance.Options.UseFont = True
        Me.btnDelete.Caption = "Delete"
        Me.btnDelete.Id = 1
        Me.btnDelete.LargeGlyph = My.Resources.Resources.Delete2
        Me.btnDelete.Name = "btnDelete"
        '
        'btnUndo
        '
        Me.btnUndo.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnUndo.Appearance.Options.UseFont = True
        Me.btnUndo.Caption = "Undo"
        Me.btnUndo.Id = 6
        Me.btnUndo.LargeGlyph = My.Resources.Resources.Undo
        Me.btnUndo.Name = "btnUndo"
        '
        'btnRename
        '
        Me.btnRename.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnRename.Appearance.Options.UseFont = True
        Me.btnRename.Caption = "Rename"
        Me.btnRename.Id = 18
        Me.btnRename.LargeGlyph = My.Resources.Resources.Rename
        Me.btnRename.Name = "btnRename"
        '
        'btnDuplicate
        '
        Me.btnDuplicate.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnDuplicate.Appearance.Options.UseFont = True
        Me.btnDuplicate.Caption = "Duplicate"
        Me.btnDuplicate.Id = 13
        Me.btnDuplicate.LargeGlyph = My.Resources.Resources.Duplicate
        Me.btnDuplicate.Name = "btnDuplicate"
        '
        'btnRefresh
        '
        Me.btnRefresh.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnRefresh.Appearance.Options.UseFont = True
        Me.btnRefresh.Caption = "Refresh"
        Me.btnRefresh.Id = 7
        Me.btnRefresh.LargeGlyph = My.Resources.Resources.Refresh
        Me.btnRefresh.Name = "btnRefresh"
        '
        'btnImport
        '
        Me.btnImport.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnImport.Appearance.Options.UseFont = True
        Me.btnImport.Caption = "Import"
        Me.btnImport.Id = 12
        Me.btnImport.LargeGlyph = My.Resources.Resources.Import
        Me.btnImport.Name = "btnImport"
        '
        'btnExport
        '
        Me.btnExport.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnExport.Appearance.Options.UseFont = True
        Me.btnExport.Caption = "Export"
        Me.btnExport.Id = 11
        Me.btnExport.LargeGlyph = My.Resources.Resources.Export
        Me.btnExport.Name = "btnExport"
        '
        'btnUpload
        '
        Me.btnUpload.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnUpload.Appearance.Options.UseFont = True
        Me.btnUpload.Caption = "Upload"
        Me.btnUpload.Id = 14
        Me.btnUpload.LargeGlyph = My.Resources.Resources.Upload
        Me.btnUpload.Name = "btnUpload"
        '
        'btnClose
        '
        Me.btnClose.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnClose.Appearance.Options.UseFont = True
        Me.btnClose.Caption = "Close"
        Me.btnClose.Id = 5
        Me.btnClose.LargeGlyph = My.Resources.Resources.Close
        Me.btnClose.Name = "btnClose"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(754, 56)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 522)
        Me.barDockControlBottom.Size = New System.Drawing.Size(754, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 56)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 466)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(754, 56)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 466)
        '
        'chkChartLegend
        '
        Me.chkChartLegend.EditValue = True
        Me.chkChartLegend.Location = New System.Drawing.Point(5, 15)
        Me.chkChartLegend.Name = "chkChartLegend"
        Me.chkChartLegend.Properties.Caption = "Legend"
        Me.chkChartLegend.Properties.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.chkChartLegend.Properties.NullText = "True"
        Me.chkChartLegend.Size = New System.Drawing.Size(60, 18)
        Me.chkChartLegend.TabIndex = 106
        '
        'chkDisplayTitleSeries1AxisX
        '
        Me.chkDisplayTitleSeries1AxisX.EditValue = True
        Me.chkDisplayTitleSeries1AxisX.Location = New System.Drawing.Point(505, 92)
        Me.chkDisplayTitleSeries1AxisX.Name = "chkDisplayTitleSeries1AxisX"
        Me.chkDisplayTitleSeries1AxisX.Properties.Caption = ""
        Me.chkDisplayTitleSeries1AxisX.Properties.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.chkDisplayTitleSeries1AxisX.Properties.NullText = "True"
        Me.chkDisplayTitleSeries1AxisX.Size = New System.Drawing.Size(18, 18)
        Me.chkDisplayTitleSeries1AxisX.TabIndex = 113
        '
        'chkDisplayTitleSeries1AxisY
        '
        Me.chkDisplayTitleSeries1AxisY.EditValue = True
        Me.chkDisplayTitleSeries1AxisY.Location = New System.Drawing.Point(505, 119)
        Me.chkDisplayTitleSeries1AxisY.Name = "chkDisplayTitleSeries1AxisY"
        Me.chkDisplayTitleSeries1AxisY.Properties.Caption = ""
        Me.chkDisplayTitleSeries1AxisY.Properties.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.chkDisplayTitleSeries1AxisY.Properties.NullText = "True"
        Me.chkDisplayTitleSeries1AxisY.Size = New System.Drawing.Size(18, 18)
        Me.chkDisplayTitleSeries1AxisY.TabIndex = 117
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(520, 18)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl1.TabIndex = 128
        Me.LabelControl1.Text = "Color"
        '
        'lblHeight
        '
        Me.lblHeight.Location = New System.Drawing.Point(423, 18)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(31, 13)
        Me.lblHeight.TabIndex = 126
        Me.lblHeight.Text = "Height"
        '
        'cboChartColor
        '
        Me.cboChartColor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboChartColor.EditValue = "Chameleon"
        Me.cboChartColor.Location = New System.Drawing.Point(548, 15)
        Me.cboChartColor.Name = "cboChartColor"
        Me.cboChartColor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboChartColor.Properties.DropDownRows = 35
        Me.cboChartColor.Properties.Items.AddRange(New Object() {"Apex", "Aspect", "Black and White", "Chameleon", "Civic", "Concourse", "Equity", "Flow", "Foundry", "Grayscale", "In A Fog", "Median", "Metro", "Mixed", "Module", "Nature Colors", "Northern Lights", "Office", "Opulent", "Oriel", "Paper", "Pastel Kit", "Solstice", "Technic", "Terracotta Pie", "The Trees", "Trek", "Urban", "Verve"})
        Me.cboChartColor.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboChartColor.Size = New System.Drawing.Size(169, 20)
        Me.cboChartColor.TabIndex = 110
        '
        'cboChartHeight
        '
        Me.cboChartHeight.EditValue = "250"
        Me.cboChartHeight.Location = New System.Drawing.Point(460, 15)
        Me.cboChartHeight.Name = "cboChartHeight"
        Me.cboChartHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboChartHeight.Properties.DropDownRows = 35
        Me.cboChartHeight.Properties.Items.AddRange(New Object() {"200", "225", "250", "275", "300", "325", "350", "375", "400"})
        Me.cboChartHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboChartHeight.Size = New System.Drawing.Size(44, 20)
        Me.cboChartHeight.TabIndex = 109
        '
        'cboFormatSeries1AxisX
        '
        Me.cboFormatSeries1AxisX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFormatSeries1AxisX.EditValue = ""
        Me.cboFormatSeries1AxisX.Location = New System.Drawing.Point(552, 92)
        Me.cboFormatSeries1AxisX.Name = "cboFormatSeries1AxisX"
        Me.cboFormatSeries1AxisX.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFormatSeries1AxisX.Properties.DropDownRows = 35
        Me.cboFormatSeries1AxisX.Properties.Items.AddRange(New Object() {"", "#,##0.00", "#,###.00", "#,###", "Date"})
        Me.cboFormatSeries1AxisX.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboFormatSeries1AxisX.Size = New System.Drawing.Size(165, 20)
        Me.cboFormatSeries1AxisX.TabIndex = 114
        '
        'lblFormatChart
        '
        Me.lblFormatChart.Location = New System.Drawing.Point(552, 73)
        Me.lblFormatChart.Name = "lblFormatChart"
        Me.lblFormatChart.Size = New System.Drawing.Size(34, 13)
        Me.lblFormatChart.TabIndex = 125
        Me.lblFormatChart.Text = "Format"
        '
        'cboFormatSeries1AxisY
        '
        Me.cboFormatSeries1AxisY.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFormatSeries1AxisY.EditValue = ""
        Me.cboFormatSeries1AxisY.Location = New System.Drawing.Point(552, 119)
        Me.cboFormatSeries1AxisY.Name = "cboFormatSeries1AxisY"
        Me.cboFormatSeries1AxisY.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFormatSeries1AxisY.Properties.DropDownRows = 35
        Me.cboFormatSeries1AxisY.Properties.Items.AddRange(New Object() {"", "#,##0.00", "#,###.00", "#,###", "Date"})
        Me.cboFormatSeries1AxisY.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboFormatSeries1AxisY.Size = New System.Drawing.Size(165, 20)
        Me.cboFormatSeries1AxisY.TabIndex = 118
        '
        'lblFieldNameChart
        '
        Me.lblFieldNameChart.Location = New System.Drawing.Point(82, 73)
        Me.lblFieldNameChart.Name = "lblFieldNameChart"
        Me.lblFieldNameChart.Size = New System.Drawing.Size(65, 13)
        Me.lblFieldNameChart.TabIndex = 124
        Me.lblFieldNameChart.Text = "Column Name"
        '
        'lblZoom
        '
        Me.lblZoom.Location = New System.Drawing.Point(77, 17)
        Me.lblZoom.Name = "lblZoom"
        Me.lblZoom.Size = New System.Drawing.Size(26, 13)
        Me.lblZoom.TabIndex = 123
        Me.lblZoom.Text = "Zoom"
        '
        'cboChartZoom
        '
        Me.cboChartZoom.EditValue = "100"
        Me.cboChartZoom.Location = New System.Drawing.Point(109, 14)
        Me.cboChartZoom.Name = "cboChartZoom"
        Me.cboChartZoom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboChartZoom.Properties.DropDownRows = 35
        Me.cboChartZoom.Properties.Items.AddRange(New Object() {"50", "60", "70", "80", "90", "100", "110", "120", "130", "140", "150"})
        Me.cboChartZoom.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboChartZoom.Size = New System.Drawing.Size(42, 20)
        Me.cboChartZoom.TabIndex = 107
        '
        'cboFieldNameSeries1AxisY
        '
        Me.cboFieldNameSeries1AxisY.EditValue = ""
        Me.cboFieldNameSeries1AxisY.Location = New System.Drawing.Point(80, 119)
        Me.cboFieldNameSeries1AxisY.Name = "cboFieldNameSeries1AxisY"
        Me.cboFieldNameSeries1AxisY.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFieldNameSeries1AxisY.Properties.DropDownRows = 35
        Me.cboFieldNameSeries1AxisY.Size = New System.Drawing.Size(179, 20)
        Me.cboFieldNameSeries1AxisY.TabIndex = 115
        '
        'lblPosition
        '
        Me.lblPosition.Location = New System.Drawing.Point(159, 17)
        Me.lblPosition.Name = "lblPosition"
        Me.lblPosition.Size = New System.Drawing.Size(65, 13)
        Me.lblPosition.TabIndex = 121
        Me.lblPosition.Text = "Label Position"
        '
        'lblTitleChart
        '
        Me.lblTitleChart.Location = New System.Drawing.Point(271, 73)
        Me.lblTitleChart.Name = "lblTitleChart"
        Me.lblTitleChart.Size = New System.Drawing.Size(65, 13)
        Me.lblTitleChart.TabIndex = 117
        Me.lblTitleChart.Text = "Title / Legend"
        '
        'lblAxisY
        '
        Me.lblAxisY.Location = New System.Drawing.Point(6, 95)
        Me.lblAxisY.Name = "lblAxisY"
        Me.lblAxisY.Size = New System.Drawing.Size(29, 13)
        Me.lblAxisY.TabIndex = 120
        Me.lblAxisY.Text = "Axis X"
        '
        'cboChartPosition
        '
        Me.cboChartPosition.EditValue = ""
        Me.cboChartPosition.Location = New System.Drawing.Point(226, 15)
        Me.cboChartPosition.Name = "cboChartPosition"
        Me.cboChartPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboChartPosition.Properties.DropDownRows = 35
        Me.cboChartPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboChartPosition.Size = New System.Drawing.Size(179, 20)
        Me.cboChartPosition.TabIndex = 108
        '
        'txtCaptionSeries1AxisY
        '
        Me.txtCaptionSeries1AxisY.Location = New System.Drawing.Point(270, 119)
        Me.txtCaptionSeries1AxisY.Name = "txtCaptionSeries1AxisY"
        Me.txtCaptionSeries1AxisY.Size = New System.Drawing.Size(208, 20)
        Me.txtCaptionSeries1AxisY.TabIndex = 116
        '
        'lblAxisX
        '
        Me.lblAxisX.Location = New System.Drawing.Point(6, 122)
        Me.lblAxisX.Name = "lblAxisX"
        Me.lblAxisX.Size = New System.Drawing.Size(29, 13)
        Me.lblAxisX.TabIndex = 119
        Me.lblAxisX.Text = "Axis Y"
        '
        'lblDisplayTitleChart
        '
        Me.lblDisplayTitleChart.Location = New System.Drawing.Point(484, 73)
        Me.lblDisplayTitleChart.Name = "lblDisplayTitleChart"
        Me.lblDisplayTitleChart.Size = New System.Drawing.Size(57, 13)
        Me.lblDisplayTitleChart.TabIndex = 118
        Me.lblDisplayTitleChart.Text = "Display Title"
        '
        'txtCaptionSeries1AxisX
        '
        Me.txtCaptionSeries1AxisX.Location = New System.Drawing.Point(270, 92)
        Me.txtCaptionSeries1AxisX.Name = "txtCaptionSeries1AxisX"
        Me.txtCaptionSeries1AxisX.Size = New System.Drawing.Size(208, 20)
        Me.txtCaptionSeries1AxisX.TabIndex = 112
        '
        'cboFieldNameSeries1AxisX
        '
        Me.cboFieldNameSeries1AxisX.EditValue = ""
        Me.cboFieldNameSeries1AxisX.Location = New System.Drawing.Point(80, 92)
        Me.cboFieldNameSeries1AxisX.Name = "cboFieldNameSeries1AxisX"
        Me.cboFieldNameSeries1AxisX.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFieldNameSeries1AxisX.Properties.DropDownRows = 35
        Me.cboFieldNameSeries1AxisX.Size = New System.Drawing.Size(179, 20)
        Me.cboFieldNameSeries1AxisX.TabIndex = 111
        '
        'txtDescription
        '
        Me.txtDescription.EditValue = ""
        Me.txtDescription.Location = New System.Drawing.Point(94, 70)
        Me.txtDescription.MenuManager = Me.BarManager1
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(370, 46)
        Me.txtDescription.TabIndex = 6
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(12, 72)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(53, 13)
        Me.lblDescription.TabIndex = 125
        Me.lblDescription.Text = "Description"
        '
        'cboConnectionName
        '
        Me.cboConnectionName.EditValue = ""
        Me.cboConnectionName.Location = New System.Drawing.Point(94, 174)
        Me.cboConnectionName.Name = "cboConnectionName"
        Me.cboConnectionName.Properties.ActionButtonIndex = 1
        Me.cboConnectionName.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        Me.cboConnectionName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboConnectionName.Properties.DropDownRows = 35
        Me.cboConnectionName.Properties.Sorted = True
        Me.cboConnectionName.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboConnectionName.Size = New System.Drawing.Size(179, 20)
        Me.cboConnectionName.TabIndex = 15
        '
        'lblConnectionName
        '
        Me.lblConnectionName.Location = New System.Drawing.Point(12, 177)
        Me.lblConnectionName.Name = "lblConnectionName"
        Me.lblConnectionName.Size = New System.Drawing.Size(54, 13)
        Me.lblConnectionName.TabIndex = 133
        Me.lblConnectionName.Text = "Connection"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'lblDateField
        '
        Me.lblDateField.Location = New System.Drawing.Point(450, 151)
        Me.lblDateField.Name = "lblDateField"
        Me.lblDateField.Size = New System.Drawing.Size(48, 13)
        Me.lblDateField.TabIndex = 139
        Me.lblDateField.Text = "Date Field"
        '
        'cboDateCondition
        '
        Me.cboDateCondition.EditValue = "None"
        Me.cboDateCondition.Location = New System.Drawing.Point(94, 148)
        Me.cboDateCondition.Name = "cboDateCondition"
        Me.cboDateCondition.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        Me.cboDateCondition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDateCondition.Properties.DropDownRows = 35
        Me.cboDateCondition.Properties.Items.AddRange(New Object() {"None", "All Dates", "Custom", "Today", "Yesterday", "2 Days Ago", "This Week", "This Month", "This Quarter", "This Year", "Last Week", "Last Week Sat to Fri", "Last 7 Days", "Last 7 to Next 7 Days", "Last Week to Date", "Last Month", "Last 30 Days", "Last 30 to Next 30 Days", "Last Month to Date", "Last Quarter", "Last Quarter to Date", "Last Year", "Last Year to Date", "Year To Date"})
        Me.cboDateCondition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboDateCondition.Size = New System.Drawing.Size(179, 20)
        Me.cboDateCondition.TabIndex = 12
        '
        'lblDateVariable
        '
        Me.lblDateVariable.Location = New System.Drawing.Point(279, 151)
        Me.lblDateVariable.Name = "lblDateVariable"
        Me.lblDateVariable.Size = New System.Drawing.Size(64, 13)
        Me.lblDateVariable.TabIndex = 141
        Me.lblDateVariable.Text = "Date Variable"
        '
        'cboDateFieldName
        '
        Me.cboDateFieldName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDateFieldName.EditValue = ""
        Me.cboDateFieldName.Location = New System.Drawing.Point(505, 148)
        Me.cboDateFieldName.Name = "cboDateFieldName"
        Me.cboDateFieldName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDateFieldName.Size = New System.Drawing.Size(225, 20)
        Me.cboDateFieldName.TabIndex = 14
        '
        'cboDateVariable
        '
        Me.cboDateVariable.EditValue = "@DATE@"
        Me.cboDateVariable.Location = New System.Drawing.Point(346, 148)
        Me.cboDateVariable.Name = "cboDateVariable"
        Me.cboDateVariable.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        Me.cboDateVariable.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDateVariable.Properties.DropDownRows = 35
        Me.cboDateVariable.Properties.Items.AddRange(New Object() {"@DATE@", "#DATE#", "$DATE$", "<DATE>"})
        Me.cboDateVariable.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboDateVariable.Size = New System.Drawing.Size(98, 20)
        SuperToolTip2.DistanceBetweenItems = 5
        ToolTipTitleItem4.Appearance.Image = My.Resources.Resources.DateMini
        ToolTipTitleItem4.Appearance.Options.UseImage = True
        ToolTipTitleItem4.Image = My.Resources.Resources.DateMini
        ToolTipTitleItem4.Text = "Date Variable example using @DATE@"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "SELECT dtmDate, dblTotal " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM tblInvoice" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE dtmDate >= '1-1-2010' And dtmDate <= '12-31-2010'" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ORDER BY dtmDate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        ToolTipTitleItem5.LeftIndent = 6
        ToolTipTitleItem5.Text = "  SELECT dtmDate, dblTotal " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  FROM tblInvoice" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  WHERE @DATE@" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  ORDER BY dtmDate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip2.Items.Add(ToolTipTitleItem4)
        SuperToolTip2.Items.Add(ToolTipItem6)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipTitleItem5)
        Me.cboDateVariable.SuperTip = SuperToolTip2
        Me.cboDateVariable.TabIndex = 13
        '
        'lblDateCondition
        '
        Me.lblDateCondition.Location = New System.Drawing.Point(12, 151)
        Me.lblDateCondition.Name = "lblDateCondition"
        Me.lblDateCondition.Size = New System.Drawing.Size(71, 13)
        Me.lblDateCondition.TabIndex = 147
        Me.lblDateCondition.Text = "Date Condition"
        '
        'lblPanelType
        '
        Me.lblPanelType.Location = New System.Drawing.Point(279, 177)
        Me.lblPanelType.Name = "lblPanelType"
        Me.lblPanelType.Size = New System.Drawing.Size(32, 13)
        Me.lblPanelType.TabIndex = 153
        Me.lblPanelType.Text = "Owner"
        '
        'txtPanelType
        '
        Me.txtPanelType.EditValue = "User"
        Me.txtPanelType.Enabled = False
        Me.txtPanelType.Location = New System.Drawing.Point(346, 174)
        Me.txtPanelType.Name = "txtPanelType"
        Me.txtPanelType.Size = New System.Drawing.Size(98, 20)
        Me.txtPanelType.TabIndex = 16
        Me.txtPanelType.TabStop = False
        '
        'tabPanelSetting
        '
        Me.tabPanelSetting.Location = New System.Drawing.Point(5, 65)
        Me.tabPanelSetting.Name = "tabPanelSetting"
        Me.tabPanelSetting.SelectedTabPage = Me.pgePanelSetting
        Me.tabPanelSetting.Size = New System.Drawing.Size(745, 453)
        Me.tabPanelSetting.TabIndex = 158
        Me.tabPanelSetting.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.pgePanelSetting})
        '
        'pgePanelSetting
        '
        Me.pgePanelSetting.Controls.Add(Me.cboDefaultWidth)
        Me.pgePanelSetting.Controls.Add(Me.lblDefaultWidth)
        Me.pgePanelSetting.Controls.Add(Me.cboDefaultTab)
        Me.pgePanelSetting.Controls.Add(Me.lblDefaultTab)
        Me.pgePanelSetting.Controls.Add(Me.cboDefaultRow)
        Me.pgePanelSetting.Controls.Add(Me.lblDefaultRow)
        Me.pgePanelSetting.Controls.Add(Me.cboDefaultColumn)
        Me.pgePanelSetting.Controls.Add(Me.lblDefaultColumn)
        Me.pgePanelSetting.Controls.Add(Me.lblLoadTime)
        Me.pgePanelSetting.Controls.Add(Me.tabPanelOptions)
        Me.pgePanelSetting.Controls.Add(Me.lblDrillDownPanel)
        Me.pgePanelSetting.Controls.Add(Me.cboDrillDownPanel)
        Me.pgePanelSetting.Controls.Add(Me.cboClass)
        Me.pgePanelSetting.Controls.Add(Me.lblClass)
        Me.pgePanelSetting.Controls.Add(Me.txtPanelName)
        Me.pgePanelSetting.Controls.Add(Me.txtPanelType)
        Me.pgePanelSetting.Controls.Add(Me.cboChart)
        Me.pgePanelSetting.Controls.Add(Me.lblPanelType)
        Me.pgePanelSetting.Controls.Add(Me.lblPanelCaption)
        Me.pgePanelSetting.Controls.Add(Me.cboDateVariable)
        Me.pgePanelSetting.Controls.Add(Me.txtCaption)
        Me.pgePanelSetting.Controls.Add(Me.lblDateCondition)
        Me.pgePanelSetting.Controls.Add(Me.lblDataSource)
        Me.pgePanelSetting.Controls.Add(Me.cboDateFieldName)
        Me.pgePanelSetting.Controls.Add(Me.cboRowsReturned)
        Me.pgePanelSetting.Controls.Add(Me.cboDateCondition)
        Me.pgePanelSetting.Controls.Add(Me.lblPanelRowsReturned)
        Me.pgePanelSetting.Controls.Add(Me.lblDateVariable)
        Me.pgePanelSetting.Controls.Add(Me.cboRowsVisible)
        Me.pgePanelSetting.Controls.Add(Me.lblDateField)
        Me.pgePanelSetting.Controls.Add(Me.lblRowsVisible)
        Me.pgePanelSetting.Controls.Add(Me.cboConnectionName)
        Me.pgePanelSetting.Controls.Add(Me.lblPanelName)
        Me.pgePanelSetting.Controls.Add(Me.lblConnectionName)
        Me.pgePanelSetting.Controls.Add(Me.cboDataSource)
        Me.pgePanelSetting.Controls.Add(Me.lblDescription)
        Me.pgePanelSetting.Controls.Add(Me.cboStyle)
        Me.pgePanelSetting.Controls.Add(Me.txtDescription)
        Me.pgePanelSetting.Controls.Add(Me.lblStyle)
        Me.pgePanelSetting.Controls.Add(Me.lblChart)
        Me.pgePanelSetting.Name = "pgePanelSetting"
        Me.pgePanelSetting.Size = New System.Drawing.Size(742, 427)
        Me.pgePanelSetting.Text = "Panel Settings"
        '
        'cboDefaultWidth
        '
        Me.cboDefaultWidth.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDefaultWidth.EditValue = ""
        Me.cboDefaultWidth.Location = New System.Drawing.Point(661, 96)
        Me.cboDefaultWidth.Name = "cboDefaultWidth"
        Me.cboDefaultWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDefaultWidth.Properties.DropDownRows = 35
        Me.cboDefaultWidth.Properties.Items.AddRange(New Object() {"", "300", "325", "350", "375", "400", "425", "450", "475", "500", "525", "550", "575", "600", "700", "800", "900", "1000"})
        Me.cboDefaultWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboDefaultWidth.Size = New System.Drawing.Size(68, 20)
        Me.cboDefaultWidth.TabIndex = 10
        '
        'lblDefaultWidth
        '
        Me.lblDefaultWidth.Location = New System.Drawing.Point(589, 99)
        Me.lblDefaultWidth.Name = "lblDefaultWidth"
        Me.lblDefaultWidth.Size = New System.Drawing.Size(66, 13)
        Me.lblDefaultWidth.TabIndex = 177
        Me.lblDefaultWidth.Text = "Default Width"
        '
        'cboDefaultTab
        '
        Me.cboDefaultTab.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDefaultTab.EditValue = ""
        Me.cboDefaultTab.Location = New System.Drawing.Point(661, 70)
        Me.cboDefaultTab.Name = "cboDefaultTab"
        Me.cboDefaultTab.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDefaultTab.Properties.DropDownRows = 35
        Me.cboDefaultTab.Size = New System.Drawing.Size(68, 20)
        Me.cboDefaultTab.TabIndex = 9
        '
        'lblDefaultTab
        '
        Me.lblDefaultTab.Location = New System.Drawing.Point(589, 72)
        Me.lblDefaultTab.Name = "lblDefaultTab"
        Me.lblDefaultTab.Size = New System.Drawing.Size(56, 13)
        Me.lblDefaultTab.TabIndex = 175
        Me.lblDefaultTab.Text = "Default Tab"
        '
        'cboDefaultRow
        '
        Me.cboDefaultRow.EditValue = ""
        Me.cboDefaultRow.Location = New System.Drawing.Point(549, 96)
        Me.cboDefaultRow.Name = "cboDefaultRow"
        Me.cboDefaultRow.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDefaultRow.Properties.DropDownRows = 35
        Me.cboDefaultRow.Properties.Items.AddRange(New Object() {"", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.cboDefaultRow.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboDefaultRow.Size = New System.Drawing.Size(34, 20)
        Me.cboDefaultRow.TabIndex = 8
        '
        'lblDefaultRow
        '
        Me.lblDefaultRow.Location = New System.Drawing.Point(470, 99)
        Me.lblDefaultRow.Name = "lblDefaultRow"
        Me.lblDefaultRow.Size = New System.Drawing.Size(59, 13)
        Me.lblDefaultRow.TabIndex = 173
        Me.lblDefaultRow.Text = "Default Row"
        '
        'cboDefaultColumn
        '
        Me.cboDefaultColumn.EditValue = ""
        Me.cboDefaultColumn.Location = New System.Drawing.Point(549, 70)
        Me.cboDefaultColumn.Name = "cboDefaultColumn"
        Me.cboDefaultColumn.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDefaultColumn.Properties.DropDownRows = 35
        Me.cboDefaultColumn.Properties.Items.AddRange(New Object() {"", "1", "2", "3", "4", "5", "6"})
        Me.cboDefaultColumn.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboDefaultColumn.Size = New System.Drawing.Size(34, 20)
        Me.cboDefaultColumn.TabIndex = 7
        '
        'lblDefaultColumn
        '
        Me.lblDefaultColumn.Location = New System.Drawing.Point(470, 72)
        Me.lblDefaultColumn.Name = "lblDefaultColumn"
        Me.lblDefaultColumn.Size = New System.Drawing.Size(73, 13)
        Me.lblDefaultColumn.TabIndex = 171
        Me.lblDefaultColumn.Text = "Default Column"
        '
        'tabPanelOptions
        '
        Me.tabPanelOptions.Location = New System.Drawing.Point(7, 200)
        Me.tabPanelOptions.Name = "tabPanelOptions"
        Me.tabPanelOptions.SelectedTabPage = Me.pgeGrid
        Me.tabPanelOptions.Size = New System.Drawing.Size(726, 224)
        Me.tabPanelOptions.TabIndex = 18
        Me.tabPanelOptions.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.pgeGrid, Me.pgeFormat, Me.pgeChart, Me.pgeChart2})
        '
        'pgeGrid
        '
        Me.pgeGrid.Controls.Add(Me.btnClearLayout)
        Me.pgeGrid.Controls.Add(Me.lblClearLayout)
        Me.pgeGrid.Controls.Add(Me.LabelControl2)
        Me.pgeGrid.Controls.Add(Me.lblUp)
        Me.pgeGrid.Controls.Add(Me.lblDown)
        Me.pgeGrid.Controls.Add(Me.btnMoveDownColumn)
        Me.pgeGrid.Controls.Add(Me.btnMoveUpColumn)
        Me.pgeGrid.Controls.Add(Me.grdColumn)
        Me.pgeGrid.Name = "pgeGrid"
        Me.pgeGrid.Size = New System.Drawing.Size(723, 198)
        Me.pgeGrid.Text = "Column Settings"
        '
        'btnClearLayout
        '
        Me.btnClearLayout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearLayout.Image = My.Resources.Resources.Clear
        Me.btnClearLayout.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnClearLayout.Location = New System.Drawing.Point(695, 148)
        Me.btnClearLayout.Name = "btnClearLayout"
        Me.btnClearLayout.Size = New System.Drawing.Size(25, 23)
        Me.btnClearLayout.TabIndex = 186
        Me.btnClearLayout.TabStop = False
        Me.btnClearLayout.Text = "OK"
        '
        'lblClearLayout
        '
        Me.lblClearLayout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblClearLayout.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblClearLayout.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblClearLayout.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblClearLayout.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblClearLayout.Location = New System.Drawing.Point(693, 174)
        Me.lblClearLayout.Name = "lblClearLayout"
        Me.lblClearLayout.Size = New System.Drawing.Size(29, 25)
        Me.lblClearLayout.TabIndex = 185
        Me.lblClearLayout.Text = "Clear layout"
        '
        'LabelControl2
        '
        Me.LabelControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(695, 10)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(25, 11)
        Me.LabelControl2.TabIndex = 184
        Me.LabelControl2.Text = "Move"
        '
        'lblUp
        '
        Me.lblUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUp.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblUp.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblUp.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblUp.Location = New System.Drawing.Point(695, 48)
        Me.lblUp.Name = "lblUp"
        Me.lblUp.Size = New System.Drawing.Size(25, 11)
        Me.lblUp.TabIndex = 183
        Me.lblUp.Text = "Up"
        '
        'lblDown
        '
        Me.lblDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDown.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblDown.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDown.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblDown.Location = New System.Drawing.Point(695, 91)
        Me.lblDown.Name = "lblDown"
        Me.lblDown.Size = New System.Drawing.Size(25, 11)
        Me.lblDown.TabIndex = 182
        Me.lblDown.Text = "Down"
        '
        'btnMoveDownColumn
        '
        Me.btnMoveDownColumn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMoveDownColumn.Image = My.Resources.Resources.Down
        Me.btnMoveDownColumn.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnMoveDownColumn.Location = New System.Drawing.Point(695, 67)
        Me.btnMoveDownColumn.Name = "btnMoveDownColumn"
        Me.btnMoveDownColumn.Size = New System.Drawing.Size(25, 23)
        Me.btnMoveDownColumn.TabIndex = 181
        Me.btnMoveDownColumn.TabStop = False
        Me.btnMoveDownColumn.Text = "OK"
        '
        'btnMoveUpColumn
        '
        Me.btnMoveUpColumn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMoveUpColumn.Image = My.Resources.Resources.Up
        Me.btnMoveUpColumn.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnMoveUpColumn.Location = New System.Drawing.Point(695, 24)
        Me.btnMoveUpColumn.Name = "btnMoveUpColumn"
        Me.btnMoveUpColumn.Size = New System.Drawing.Size(25, 23)
        Me.btnMoveUpColumn.TabIndex = 180
        Me.btnMoveUpColumn.TabStop = False
        Me.btnMoveUpColumn.Text = "OK"
        '
        'grdColumn
        '
        Me.grdColumn.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdColumn.Location = New System.Drawing.Point(3, 3)
        Me.grdColumn.MainView = Me.gvwColumn
        Me.grdColumn.MenuManager = Me.BarManager1
        Me.grdColumn.Name = "grdColumn"
        Me.grdColumn.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repAlignmentComboBox, Me.repFormatComboBox, Me.repFooterComboBox, Me.repColumnComboBox, Me.repAreaComboBox})
        Me.grdColumn.Size = New System.Drawing.Size(689, 194)
        Me.grdColumn.TabIndex = 19
        Me.grdColumn.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvwColumn})
        '
        'gvwColumn
        '
        Me.gvwColumn.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colColumn, Me.colCaption, Me.colWidth, Me.colAlignment, Me.colFormat, Me.colFooter, Me.colDrillDownColumn, Me.colSort, Me.colPanelName, Me.colFormatTrue, Me.colFormatFalse, Me.colVisible, Me.colType, Me.colArea, Me.colID})
        Me.gvwColumn.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.gvwColumn.GridControl = Me.grdColumn
        Me.gvwColumn.Name = "gvwColumn"
        Me.gvwColumn.OptionsView.ShowGroupPanel = False
        Me.gvwColumn.OptionsView.ShowIndicator = False
        Me.gvwColumn.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowForFocusedRow
        '
        'colColumn
        '
        Me.colColumn.AppearanceCell.Options.UseTextOptions = True
        Me.colColumn.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colColumn.AppearanceHeader.Options.UseTextOptions = True
        Me.colColumn.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colColumn.Caption = "Column Name"
        Me.colColumn.ColumnEdit = Me.repColumnComboBox
        Me.colColumn.FieldName = "strColumn"
        Me.colColumn.Name = "colColumn"
        Me.colColumn.Visible = True
        Me.colColumn.VisibleIndex = 0
        Me.colColumn.Width = 153
        '
        'repColumnComboBox
        '
        Me.repColumnComboBox.AutoHeight = False
        Me.repColumnComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Right, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject7, "", Nothing, Nothing, True)})
        Me.repColumnComboBox.DropDownRows = 35
        Me.repColumnComboBox.Name = "repColumnComboBox"
        '
        'colCaption
        '
        Me.colCaption.AppearanceCell.Options.UseTextOptions = True
        Me.colCaption.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colCaption.AppearanceHeader.Options.UseTextOptions = True
        Me.colCaption.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colCaption.Caption = "Caption"
        Me.colCaption.FieldName = "strCaption"
        Me.colCaption.Name = "colCaption"
        Me.colCaption.Visible = True
        Me.colCaption.VisibleIndex = 1
        Me.colCaption.Width = 122
        '
        'colWidth
        '
        Me.colWidth.AppearanceCell.Options.UseTextOptions = True
        Me.colWidth.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colWidth.AppearanceHeader.Options.UseTextOptions = True
        Me.colWidth.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colWidth.Caption = "Width"
        Me.colWidth.FieldName = "intWidth"
        Me.colWidth.Name = "colWidth"
        Me.colWidth.OptionsColumn.FixedWidth = True
        Me.colWidth.Visible = True
        Me.colWidth.VisibleIndex = 2
        Me.colWidth.Width = 40
        '
        'colAlignment
        '
        Me.colAlignment.AppearanceCell.Options.UseTextOptions = True
        Me.colAlignment.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colAlignment.AppearanceHeader.Options.UseTextOptions = True
        Me.colAlignment.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colAlignment.Caption = "Align"
        Me.colAlignment.ColumnEdit = Me.repAlignmentComboBox
        Me.colAlignment.FieldName = "strAlignment"
        Me.colAlignment.Name = "colAlignment"
        Me.colAlignment.OptionsColumn.FixedWidth = True
        Me.colAlignment.Visible = True
        Me.colAlignment.VisibleIndex = 3
        Me.colAlignment.Width = 55
        '
        'repAlignmentComboBox
        '
        Me.repAlignmentComboBox.AutoHeight = False
        Me.repAlignmentComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repAlignmentComboBox.DropDownRows = 35
        Me.repAlignmentComboBox.Items.AddRange(New Object() {"Left", "Center", "Right"})
        Me.repAlignmentComboBox.Name = "repAlignmentComboBox"
        Me.repAlignmentComboBox.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'colFormat
        '
        Me.colFormat.AppearanceCell.Options.UseTextOptions = True
        Me.colFormat.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colFormat.AppearanceHeader.Options.UseTextOptions = True
        Me.colFormat.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colFormat.Caption = "Format"
        Me.colFormat.ColumnEdit = Me.repFormatComboBox
        Me.colFormat.FieldName = "strFormat"
        Me.colFormat.Name = "colFormat"
        Me.colFormat.OptionsColumn.FixedWidth = True
        Me.colFormat.Visible = True
        Me.colFormat.VisibleIndex = 4
        '
        'repFormatComboBox
        '
        Me.repFormatComboBox.AutoHeight = False
        Me.repFormatComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repFormatComboBox.DropDownRows = 35
        Me.repFormatComboBox.Items.AddRange(New Object() {"", "#,##0.00", "#,###.00", "$#,##0.00", "$#,###.00", "$#,###", "#,###", "Date", "Yes/No", "True/False", "Boolean", "Hyperlink", "#,##0.000", "#,###.000", "$#,##0.000", "$#,###.000", "#,##0.0000", "#,###.0000", "$#,##0.0000", "$#,###.0000", "+#,##0.00", "##%", "##.#%", "##.##%", "##.###%"})
        Me.repFormatComboBox.Name = "repFormatComboBox"
        '
        'colFooter
        '
        Me.colFooter.AppearanceCell.Options.UseTextOptions = True
        Me.colFooter.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colFooter.AppearanceHeader.Options.UseTextOptions = True
        Me.colFooter.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colFooter.Caption = "Footer"
        Me.colFooter.ColumnEdit = Me.repFooterComboBox
        Me.colFooter.FieldName = "strFooter"
        Me.colFooter.Name = "colFooter"
        Me.colFooter.OptionsColumn.FixedWidth = True
        Me.colFooter.Visible = True
        Me.colFooter.VisibleIndex = 5
        Me.colFooter.Width = 60
        '
        'repFooterComboBox
        '
        Me.repFooterComboBox.AutoHeight = False
        Me.repFooterComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repFooterComboBox.DropDownRows = 35
        Me.repFooterComboBox.Items.AddRange(New Object() {"", "Sum", "Count", "Average", "Max", "Min"})
        Me.repFooterComboBox.Name = "repFooterComboBox"
        Me.repFooterComboBox.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'colDrillDownColumn
        '
        Me.colDrillDownColumn.AppearanceCell.Options.UseTextOptions = True
        Me.colDrillDownColumn.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colDrillDownColumn.AppearanceHeader.Options.UseTextOptions = True
        Me.colDrillDownColumn.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colDrillDownColumn.Caption = "Drill Down Column"
        Me.colDrillDownColumn.FieldName = "strDrillDownColumn"
        Me.colDrillDownColumn.Name = "colDrillDownColumn"
        Me.colDrillDownColumn.Visible = True
        Me.colDrillDownColumn.VisibleIndex = 6
        Me.colDrillDownColumn.Width = 104
        '
        'colSort
        '
        Me.colSort.Caption = "Sort"
        Me.colSort.FieldName = "intSort"
        Me.colSort.Name = "colSort"
        '
        'colPanelName
        '
        Me.colPanelName.Caption = "Panel Name"
        Me.colPanelName.FieldName = "strPanelName"
        Me.colPanelName.Name = "colPanelName"
        '
        'colFormatTrue
        '
        Me.colFormatTrue.Caption = "Format True"
        Me.colFormatTrue.FieldName = "strFormatTrue"
        Me.colFormatTrue.Name = "colFormatTrue"
        '
        'colFormatFalse
        '
        Me.colFormatFalse.Caption = "Format False"
        Me.colFormatFalse.FieldName = "strFormatFalse"
        Me.colFormatFalse.Name = "colFormatFalse"
        '
        'colVisible
        '
        Me.colVisible.Caption = "Visible"
        Me.colVisible.FieldName = "ysnVisible"
        Me.colVisible.Name = "colVisible"
        Me.colVisible.Width = 30
        '
        'colType
        '
        Me.colType.Caption = "Type"
        Me.colType.FieldName = "strType"
        Me.colType.Name = "colType"
        Me.colType.OptionsColumn.FixedWidth = True
        Me.colType.Width = 60
        '
        'colArea
        '
        Me.colArea.Caption = "Area"
        Me.colArea.ColumnEdit = Me.repAreaComboBox
        Me.colArea.FieldName = "strArea"
        Me.colArea.Name = "colArea"
        Me.colArea.OptionsColumn.FixedWidth = True
        Me.colArea.Width = 60
        '
        'repAreaComboBox
        '
        Me.repAreaComboBox.AutoHeight = False
        Me.repAreaComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repAreaComboBox.DropDownRows = 30
        Me.repAreaComboBox.Items.AddRange(New Object() {"", "Row", "Column", "Filter", "Data"})
        Me.repAreaComboBox.Name = "repAreaComboBox"
        '
        'colID
        '
        Me.colID.Caption = "ID"
        Me.colID.FieldName = "intID"
        Me.colID.Name = "colID"
        Me.colID.Width = 30
        '
        'pgeFormat
        '
        Me.pgeFormat.Controls.Add(Me.LabelControl3)
        Me.pgeFormat.Controls.Add(Me.LabelControl4)
        Me.pgeFormat.Controls.Add(Me.LabelControl5)
        Me.pgeFormat.Controls.Add(Me.btnMoveDownFormat)
        Me.pgeFormat.Controls.Add(Me.btnMoveUpFormat)
        Me.pgeFormat.Controls.Add(Me.grdFormatCondition)
        Me.pgeFormat.Name = "pgeFormat"
        Me.pgeFormat.Size = New System.Drawing.Size(723, 198)
        Me.pgeFormat.Text = "Conditional Format"
        '
        'LabelControl3
        '
        Me.LabelControl3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(695, 10)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(25, 11)
        Me.LabelControl3.TabIndex = 189
        Me.LabelControl3.Text = "Move"
        '
        'LabelControl4
        '
        Me.LabelControl4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(695, 48)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(25, 11)
        Me.LabelControl4.TabIndex = 188
        Me.LabelControl4.Text = "Up"
        '
        'LabelControl5
        '
        Me.LabelControl5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(695, 91)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(25, 11)
        Me.LabelControl5.TabIndex = 187
        Me.LabelControl5.Text = "Down"
        '
        'btnMoveDownFormat
        '
        Me.btnMoveDownFormat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMoveDownFormat.Image = My.Resources.Resources.Down
        Me.btnMoveDownFormat.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnMoveDownFormat.Location = New System.Drawing.Point(695, 67)
        Me.btnMoveDownFormat.Name = "btnMoveDownFormat"
        Me.btnMoveDownFormat.Size = New System.Drawing.Size(25, 23)
        Me.btnMoveDownFormat.TabIndex = 186
        Me.btnMoveDownFormat.TabStop = False
        Me.btnMoveDownFormat.Text = "OK"
        '
        'btnMoveUpFormat
        '
        Me.btnMoveUpFormat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMoveUpFormat.Image = My.Resources.Resources.Up
        Me.btnMoveUpFormat.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnMoveUpFormat.Location = New System.Drawing.Point(695, 24)
        Me.btnMoveUpFormat.Name = "btnMoveUpFormat"
        Me.btnMoveUpFormat.Size = New System.Drawing.Size(25, 23)
        Me.btnMoveUpFormat.TabIndex = 185
        Me.btnMoveUpFormat.TabStop = False
        Me.btnMoveUpFormat.Text = "OK"
        '
        'grdFormatCondition
        '
        Me.grdFormatCondition.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdFormatCondition.Location = New System.Drawing.Point(3, 3)
        Me.grdFormatCondition.MainView = Me.gvwFormatCondition
        Me.grdFormatCondition.Name = "grdFormatCondition"
        Me.grdFormatCondition.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repFontStyleComboBox, Me.repFontColorEdit, Me.repApplyToComboBox, Me.repBackColorEdit, Me.repConditionComboBox, Me.repFormatColumnComboBox})
        Me.grdFormatCondition.Size = New System.Drawing.Size(689, 194)
        Me.grdFormatCondition.TabIndex = 20
        Me.grdFormatCondition.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvwFormatCondition})
        '
        'gvwFormatCondition
        '
        Me.gvwFormatCondition.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gvwFormatCondition.Appearance.FocusedCell.ForeColor = System.Drawing.Color.White
        Me.gvwFormatCondition.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvwFormatCondition.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvwFormatCondition.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gvwFormatCondition.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gvwFormatCondition.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvwFormatCondition.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvwFormatCondition.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.gvwFormatCondition.Appearance.Row.Options.UseBackColor = True
        Me.gvwFormatCondition.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colColumnName, Me.colCondition, Me.colValue1, Me.colValue2, Me.colBackColor, Me.colFontStyle, Me.colFontColor, Me.colApplyTo, Me.colSortColumn, Me.colPanelNameColumn, Me.colFormatType, Me.colIDFormat})
        Me.gvwFormatCondition.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.gvwFormatCondition.GridControl = Me.grdFormatCondition
        Me.gvwFormatCondition.HorzScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Never
        Me.gvwFormatCondition.Name = "gvwFormatCondition"
        Me.gvwFormatCondition.OptionsCustomization.AllowFilter = False
        Me.gvwFormatCondition.OptionsCustomization.AllowSort = False
        Me.gvwFormatCondition.OptionsFilter.AllowFilterEditor = False
        Me.gvwFormatCondition.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.gvwFormatCondition.OptionsView.ShowGroupPanel = False
        Me.gvwFormatCondition.OptionsView.ShowIndicator = False
        Me.gvwFormatCondition.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowForFocusedRow
        '
        'colColumnName
        '
        Me.colColumnName.AppearanceCell.Options.UseTextOptions = True
        Me.colColumnName.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colColumnName.AppearanceHeader.Options.UseTextOptions = True
        Me.colColumnName.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colColumnName.Caption = "Column Name"
        Me.colColumnName.ColumnEdit = Me.repFormatColumnComboBox
        Me.colColumnName.FieldName = "strColumn"
        Me.colColumnName.Name = "colColumnName"
        Me.colColumnName.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.colColumnName.OptionsFilter.AllowAutoFilter = False
        Me.colColumnName.OptionsFilter.AllowFilter = False
        Me.colColumnName.Visible = True
        Me.colColumnName.VisibleIndex = 0
        Me.colColumnName.Width = 183
        '
        'repFormatColumnComboBox
        '
        Me.repFormatColumnComboBox.AutoHeight = False
        Me.repFormatColumnComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Right, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, "", Nothing, Nothing, True)})
        Me.repFormatColumnComboBox.DropDownRows = 35
        Me.repFormatColumnComboBox.Name = "repFormatColumnComboBox"
        '
        'colCondition
        '
        Me.colCondition.AppearanceCell.Options.UseTextOptions = True
        Me.colCondition.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colCondition.AppearanceHeader.Options.UseTextOptions = True
        Me.colCondition.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colCondition.Caption = "Condition"
        Me.colCondition.ColumnEdit = Me.repConditionComboBox
        Me.colCondition.FieldName = "strCondition"
        Me.colCondition.Name = "colCondition"
        Me.colCondition.OptionsColumn.FixedWidth = True
        Me.colCondition.Visible = True
        Me.colCondition.VisibleIndex = 1
        Me.colCondition.Width = 63
        '
        'repConditionComboBox
        '
        Me.repConditionComboBox.AutoHeight = False
        Me.repConditionComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repConditionComboBox.Items.AddRange(New Object() {"Between", "=", ">", ">=", "<", "<=", "<>"})
        Me.repConditionComboBox.Name = "repConditionComboBox"
        Me.repConditionComboBox.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'colValue1
        '
        Me.colValue1.AppearanceCell.Options.UseTextOptions = True
        Me.colValue1.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colValue1.AppearanceHeader.Options.UseTextOptions = True
        Me.colValue1.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colValue1.Caption = "Value 1"
        Me.colValue1.FieldName = "strValue1"
        Me.colValue1.Name = "colValue1"
        Me.colValue1.Visible = True
        Me.colValue1.VisibleIndex = 2
        Me.colValue1.Width = 100
        '
        'colValue2
        '
        Me.colValue2.AppearanceCell.Options.UseTextOptions = True
        Me.colValue2.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colValue2.AppearanceHeader.Options.UseTextOptions = True
        Me.colValue2.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colValue2.Caption = "Value 2"
        Me.colValue2.FieldName = "strValue2"
        Me.colValue2.Name = "colValue2"
        Me.colValue2.Visible = True
        Me.colValue2.VisibleIndex = 3
        Me.colValue2.Width = 100
        '
        'colBackColor
        '
        Me.colBackColor.AppearanceCell.Options.UseTextOptions = True
        Me.colBackColor.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colBackColor.AppearanceHeader.Options.UseTextOptions = True
        Me.colBackColor.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colBackColor.Caption = "Back Color"
        Me.colBackColor.ColumnEdit = Me.repBackColorEdit
        Me.colBackColor.FieldName = "intBackColor"
        Me.colBackColor.Name = "colBackColor"
        Me.colBackColor.OptionsColumn.FixedWidth = True
        Me.colBackColor.Visible = True
        Me.colBackColor.VisibleIndex = 4
        Me.colBackColor.Width = 60
        '
        'repBackColorEdit
        '
        Me.repBackColorEdit.AutoHeight = False
        Me.repBackColorEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repBackColorEdit.ColorAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.repBackColorEdit.ColorText = DevExpress.XtraEditors.Controls.ColorText.WebColor
        Me.repBackColorEdit.Name = "repBackColorEdit"
        Me.repBackColorEdit.ShowWebColors = False
        Me.repBackColorEdit.StoreColorAsInteger = True
        '
        'colFontStyle
        '
        Me.colFontStyle.AppearanceCell.Options.UseTextOptions = True
        Me.colFontStyle.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colFontStyle.AppearanceHeader.Options.UseTextOptions = True
        Me.colFontStyle.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colFontStyle.Caption = "Font Style"
        Me.colFontStyle.ColumnEdit = Me.repFontStyleComboBox
        Me.colFontStyle.FieldName = "strFontStyle"
        Me.colFontStyle.Name = "colFontStyle"
        Me.colFontStyle.OptionsColumn.FixedWidth = True
        Me.colFontStyle.Visible = True
        Me.colFontStyle.VisibleIndex = 5
        Me.colFontStyle.Width = 60
        '
        'repFontStyleComboBox
        '
        Me.repFontStyleComboBox.AutoHeight = False
        Me.repFontStyleComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repFontStyleComboBox.Items.AddRange(New Object() {"Regular", "Bold", "Italic"})
        Me.repFontStyleComboBox.Name = "repFontStyleComboBox"
        Me.repFontStyleComboBox.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'colFontColor
        '
        Me.colFontColor.AppearanceCell.Options.UseTextOptions = True
        Me.colFontColor.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colFontColor.AppearanceHeader.Options.UseTextOptions = True
        Me.colFontColor.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colFontColor.Caption = "Font Color"
        Me.colFontColor.ColumnEdit = Me.repFontColorEdit
        Me.colFontColor.FieldName = "intFontColor"
        Me.colFontColor.Name = "colFontColor"
        Me.colFontColor.OptionsColumn.FixedWidth = True
        Me.colFontColor.Visible = True
        Me.colFontColor.VisibleIndex = 6
        Me.colFontColor.Width = 60
        '
        'repFontColorEdit
        '
        Me.repFontColorEdit.AutoHeight = False
        Me.repFontColorEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repFontColorEdit.ColorAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.repFontColorEdit.ColorText = DevExpress.XtraEditors.Controls.ColorText.WebColor
        Me.repFontColorEdit.Name = "repFontColorEdit"
        Me.repFontColorEdit.StoreColorAsInteger = True
        '
        'colApplyTo
        '
        Me.colApplyTo.AppearanceCell.Options.UseTextOptions = True
        Me.colApplyTo.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colApplyTo.AppearanceHeader.Options.UseTextOptions = True
        Me.colApplyTo.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colApplyTo.Caption = "Apply To"
        Me.colApplyTo.ColumnEdit = Me.repApplyToComboBox
        Me.colApplyTo.FieldName = "strApplyTo"
        Me.colApplyTo.Name = "colApplyTo"
        Me.colApplyTo.OptionsColumn.FixedWidth = True
        Me.colApplyTo.Visible = True
        Me.colApplyTo.VisibleIndex = 7
        Me.colApplyTo.Width = 52
        '
        'repApplyToComboBox
        '
        Me.repApplyToComboBox.AutoHeight = False
        Me.repApplyToComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repApplyToComboBox.Items.AddRange(New Object() {"Cell", "Row"})
        Me.repApplyToComboBox.Name = "repApplyToComboBox"
        Me.repApplyToComboBox.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'colSortColumn
        '
        Me.colSortColumn.Caption = "Sort"
        Me.colSortColumn.FieldName = "intSort"
        Me.colSortColumn.Name = "colSortColumn"
        Me.colSortColumn.OptionsColumn.FixedWidth = True
        Me.colSortColumn.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Max)})
        '
        'colPanelNameColumn
        '
        Me.colPanelNameColumn.AppearanceCell.Options.UseTextOptions = True
        Me.colPanelNameColumn.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colPanelNameColumn.AppearanceHeader.Options.UseTextOptions = True
        Me.colPanelNameColumn.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colPanelNameColumn.Caption = "Panel Name"
        Me.colPanelNameColumn.FieldName = "strPanelName"
        Me.colPanelNameColumn.Name = "colPanelNameColumn"
        Me.colPanelNameColumn.OptionsColumn.FixedWidth = True
        '
        'colFormatType
        '
        Me.colFormatType.Caption = "Type"
        Me.colFormatType.FieldName = "strType"
        Me.colFormatType.Name = "colFormatType"
        '
        'colIDFormat
        '
        Me.colIDFormat.Caption = "ID"
        Me.colIDFormat.FieldName = "intID"
        Me.colIDFormat.Name = "colIDFormat"
        Me.colIDFormat.Width = 30
        '
        'pgeChart
        '
        Me.pgeChart.Controls.Add(Me.chkChartLegend)
        Me.pgeChart.Controls.Add(Me.cboFieldNameSeries1AxisX)
        Me.pgeChart.Controls.Add(Me.chkDisplayTitleSeries1AxisX)
        Me.pgeChart.Controls.Add(Me.txtCaptionSeries1AxisX)
        Me.pgeChart.Controls.Add(Me.chkDisplayTitleSeries1AxisY)
        Me.pgeChart.Controls.Add(Me.lblDisplayTitleChart)
        Me.pgeChart.Controls.Add(Me.LabelControl1)
        Me.pgeChart.Controls.Add(Me.lblAxisX)
        Me.pgeChart.Controls.Add(Me.lblHeight)
        Me.pgeChart.Controls.Add(Me.txtCaptionSeries1AxisY)
        Me.pgeChart.Controls.Add(Me.cboChartColor)
        Me.pgeChart.Controls.Add(Me.cboChartPosition)
        Me.pgeChart.Controls.Add(Me.cboChartHeight)
        Me.pgeChart.Controls.Add(Me.lblAxisY)
        Me.pgeChart.Controls.Add(Me.cboFormatSeries1AxisX)
        Me.pgeChart.Controls.Add(Me.lblTitleChart)
        Me.pgeChart.Controls.Add(Me.lblFormatChart)
        Me.pgeChart.Controls.Add(Me.lblPosition)
        Me.pgeChart.Controls.Add(Me.cboFormatSeries1AxisY)
        Me.pgeChart.Controls.Add(Me.cboFieldNameSeries1AxisY)
        Me.pgeChart.Controls.Add(Me.lblFieldNameChart)
        Me.pgeChart.Controls.Add(Me.cboChartZoom)
        Me.pgeChart.Controls.Add(Me.lblZoom)
        Me.pgeChart.Name = "pgeChart"
        Me.pgeChart.Size = New System.Drawing.Size(723, 198)
        Me.pgeChart.Text = "Chart Series 1"
        '
        'pgeChart2
        '
        Me.pgeChart2.Controls.Add(Me.cboDateVariable2)
        Me.pgeChart2.Controls.Add(Me.lblDateCondition2)
        Me.pgeChart2.Controls.Add(Me.cboDateFieldName2)
        Me.pgeChart2.Controls.Add(Me.lblDateVariable2)
        Me.pgeChart2.Controls.Add(Me.lblDateField2)
        Me.pgeChart2.Controls.Add(Me.chkDisplayTitleSeries2AxisX)
        Me.pgeChart2.Controls.Add(Me.cboDataSource2)
        Me.pgeChart2.Controls.Add(Me.chkDisplayTitleSeries2AxisY)
        Me.pgeChart2.Controls.Add(Me.lblDataSource2)
        Me.pgeChart2.Controls.Add(Me.cboFormatSeries2AxisX)
        Me.pgeChart2.Controls.Add(Me.cboFieldNameSeries2AxisX)
        Me.pgeChart2.Controls.Add(Me.lblFormatChart2)
        Me.pgeChart2.Controls.Add(Me.txtCaptionSeries2AxisX)
        Me.pgeChart2.Controls.Add(Me.cboFormatSeries2AxisY)
        Me.pgeChart2.Controls.Add(Me.lblDisplayTitleChart2)
        Me.pgeChart2.Controls.Add(Me.lblFieldNameChart2)
        Me.pgeChart2.Controls.Add(Me.lblAxisX2)
        Me.pgeChart2.Controls.Add(Me.cboFieldNameSeries2AxisY)
        Me.pgeChart2.Controls.Add(Me.txtCaptionSeries2AxisY)
        Me.pgeChart2.Controls.Add(Me.lblTitleChart2)
        Me.pgeChart2.Controls.Add(Me.lblAxisY2)
        Me.pgeChart2.Controls.Add(Me.cboDateCondition2)
        Me.pgeChart2.Name = "pgeChart2"
        Me.pgeChart2.Size = New System.Drawing.Size(723, 198)
        Me.pgeChart2.Text = "Chart Series 2"
        '
        'cboDateVariable2
        '
        Me.cboDateVariable2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDateVariable2.EditValue = "@DATE@"
        Me.cboDateVariable2.Location = New System.Drawing.Point(572, 41)
        Me.cboDateVariable2.Name = "cboDateVariable2"
        Me.cboDateVariable2.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        Me.cboDateVariable2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDateVariable2.Properties.DropDownRows = 35
        Me.cboDateVariable2.Properties.Items.AddRange(New Object() {"@DATE@", "#DATE#", "$DATE$", "<DATE>"})
        Me.cboDateVariable2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboDateVariable2.Size = New System.Drawing.Size(145, 20)
        SuperToolTip1.DistanceBetweenItems = 5
        ToolTipTitleItem1.Appearance.Image = My.Resources.Resources.DateMini
        ToolTipTitleItem1.Appearance.Options.UseImage = True
        ToolTipTitleItem1.Image = My.Resources.Resources.DateMini
        ToolTipTitleItem1.Text = "Date Variable example using @DATE@"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "SELECT dtmDate, dblTotal FROM tblInvoice" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE dtmDate >= '1-1-2010' And dtmDate <= '12-31-2010'" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ORDER BY dtmDate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        ToolTipTitleItem2.LeftIndent = 6
        ToolTipTitleItem2.Text = "  SELECT dtmDate, dblTotal FROM tblInvoice" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  WHERE @DATE@" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  ORDER BY dtmDate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem3)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipTitleItem2)
        Me.cboDateVariable2.SuperTip = SuperToolTip1
        Me.cboDateVariable2.TabIndex = 123
        '
        'lblDateCondition2
        '
        Me.lblDateCondition2.Location = New System.Drawing.Point(6, 44)
        Me.lblDateCondition2.Name = "lblDateCondition2"
        Me.lblDateCondition2.Size = New System.Drawing.Size(71, 13)
        Me.lblDateCondition2.TabIndex = 161
        Me.lblDateCondition2.Text = "Date Condition"
        '
        'cboDateFieldName2
        '
        Me.cboDateFieldName2.EditValue = ""
        Me.cboDateFieldName2.Location = New System.Drawing.Point(303, 41)
        Me.cboDateFieldName2.Name = "cboDateFieldName2"
        Me.cboDateFieldName2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, False, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject11, "", Nothing, Nothing, True)})
        Me.cboDateFieldName2.Size = New System.Drawing.Size(195, 20)
        Me.cboDateFieldName2.TabIndex = 122
        '
        'lblDateVariable2
        '
        Me.lblDateVariable2.Location = New System.Drawing.Point(504, 44)
        Me.lblDateVariable2.Name = "lblDateVariable2"
        Me.lblDateVariable2.Size = New System.Drawing.Size(64, 13)
        Me.lblDateVariable2.TabIndex = 160
        Me.lblDateVariable2.Text = "Date Variable"
        '
        'lblDateField2
        '
        Me.lblDateField2.Location = New System.Drawing.Point(249, 44)
        Me.lblDateField2.Name = "lblDateField2"
        Me.lblDateField2.Size = New System.Drawing.Size(48, 13)
        Me.lblDateField2.TabIndex = 159
        Me.lblDateField2.Text = "Date Field"
        '
        'chkDisplayTitleSeries2AxisX
        '
        Me.chkDisplayTitleSeries2AxisX.EditValue = True
        Me.chkDisplayTitleSeries2AxisX.Location = New System.Drawing.Point(505, 92)
        Me.chkDisplayTitleSeries2AxisX.Name = "chkDisplayTitleSeries2AxisX"
        Me.chkDisplayTitleSeries2AxisX.Properties.Caption = ""
        Me.chkDisplayTitleSeries2AxisX.Properties.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.chkDisplayTitleSeries2AxisX.Properties.NullText = "True"
        Me.chkDisplayTitleSeries2AxisX.Size = New System.Drawing.Size(18, 18)
        Me.chkDisplayTitleSeries2AxisX.TabIndex = 126
        '
        'cboDataSource2
        '
        Me.cboDataSource2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDataSource2.Location = New System.Drawing.Point(80, 15)
        Me.cboDataSource2.Name = "cboDataSource2"
        Me.cboDataSource2.Properties.Appearance.Options.UseTextOptions = True
        Me.cboDataSource2.Properties.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.Word
        Me.cboDataSource2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject12, "", Nothing, Nothing, False)})
        Me.cboDataSource2.Properties.PopupFormSize = New System.Drawing.Size(500, 100)
        Me.cboDataSource2.Properties.ShowIcon = False
        Me.cboDataSource2.Size = New System.Drawing.Size(637, 20)
        Me.cboDataSource2.TabIndex = 120
        '
        'chkDisplayTitleSeries2AxisY
        '
        Me.chkDisplayTitleSeries2AxisY.EditValue = True
        Me.chkDisplayTitleSeries2AxisY.Location = New System.Drawing.Point(505, 119)
        Me.chkDisplayTitleSeries2AxisY.Name = "chkDisplayTitleSeries2AxisY"
        Me.chkDisplayTitleSeries2AxisY.Properties.Caption = ""
        Me.chkDisplayTitleSeries2AxisY.Properties.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.chkDisplayTitleSeries2AxisY.Properties.NullText = "True"
        Me.chkDisplayTitleSeries2AxisY.Size = New System.Drawing.Size(18, 18)
        Me.chkDisplayTitleSeries2AxisY.TabIndex = 130
        '
        'lblDataSource2
        '
        Me.lblDataSource2.Location = New System.Drawing.Point(6, 18)
        Me.lblDataSource2.Name = "lblDataSource2"
        Me.lblDataSource2.Size = New System.Drawing.Size(30, 13)
        Me.lblDataSource2.TabIndex = 141
        Me.lblDataSource2.Text = "Query"
        '
        'cboFormatSeries2AxisX
        '
        Me.cboFormatSeries2AxisX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFormatSeries2AxisX.EditValue = ""
        Me.cboFormatSeries2AxisX.Location = New System.Drawing.Point(552, 92)
        Me.cboFormatSeries2AxisX.Name = "cboFormatSeries2AxisX"
        Me.cboFormatSeries2AxisX.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFormatSeries2AxisX.Properties.DropDownRows = 35
        Me.cboFormatSeries2AxisX.Properties.Items.AddRange(New Object() {"", "#,##0.00", "#,###.00", "#,###", "Date"})
        Me.cboFormatSeries2AxisX.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboFormatSeries2AxisX.Size = New System.Drawing.Size(165, 20)
        Me.cboFormatSeries2AxisX.TabIndex = 127
        '
        'cboFieldNameSeries2AxisX
        '
        Me.cboFieldNameSeries2AxisX.EditValue = ""
        Me.cboFieldNameSeries2AxisX.Location = New System.Drawing.Point(80, 92)
        Me.cboFieldNameSeries2AxisX.Name = "cboFieldNameSeries2AxisX"
        Me.cboFieldNameSeries2AxisX.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFieldNameSeries2AxisX.Properties.DropDownRows = 35
        Me.cboFieldNameSeries2AxisX.Size = New System.Drawing.Size(179, 20)
        Me.cboFieldNameSeries2AxisX.TabIndex = 124
        '
        'lblFormatChart2
        '
        Me.lblFormatChart2.Location = New System.Drawing.Point(552, 73)
        Me.lblFormatChart2.Name = "lblFormatChart2"
        Me.lblFormatChart2.Size = New System.Drawing.Size(34, 13)
        Me.lblFormatChart2.TabIndex = 155
        Me.lblFormatChart2.Text = "Format"
        '
        'txtCaptionSeries2AxisX
        '
        Me.txtCaptionSeries2AxisX.Location = New System.Drawing.Point(270, 92)
        Me.txtCaptionSeries2AxisX.Name = "txtCaptionSeries2AxisX"
        Me.txtCaptionSeries2AxisX.Size = New System.Drawing.Size(208, 20)
        Me.txtCaptionSeries2AxisX.TabIndex = 125
        '
        'cboFormatSeries2AxisY
        '
        Me.cboFormatSeries2AxisY.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFormatSeries2AxisY.EditValue = ""
        Me.cboFormatSeries2AxisY.Location = New System.Drawing.Point(552, 119)
        Me.cboFormatSeries2AxisY.Name = "cboFormatSeries2AxisY"
        Me.cboFormatSeries2AxisY.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFormatSeries2AxisY.Properties.DropDownRows = 35
        Me.cboFormatSeries2AxisY.Properties.Items.AddRange(New Object() {"", "#,##0.00", "#,###.00", "#,###", "Date"})
        Me.cboFormatSeries2AxisY.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboFormatSeries2AxisY.Size = New System.Drawing.Size(165, 20)
        Me.cboFormatSeries2AxisY.TabIndex = 131
        '
        'lblDisplayTitleChart2
        '
        Me.lblDisplayTitleChart2.Location = New System.Drawing.Point(484, 73)
        Me.lblDisplayTitleChart2.Name = "lblDisplayTitleChart2"
        Me.lblDisplayTitleChart2.Size = New System.Drawing.Size(57, 13)
        Me.lblDisplayTitleChart2.TabIndex = 151
        Me.lblDisplayTitleChart2.Text = "Display Title"
        '
        'lblFieldNameChart2
        '
        Me.lblFieldNameChart2.Location = New System.Drawing.Point(82, 73)
        Me.lblFieldNameChart2.Name = "lblFieldNameChart2"
        Me.lblFieldNameChart2.Size = New System.Drawing.Size(65, 13)
        Me.lblFieldNameChart2.TabIndex = 154
        Me.lblFieldNameChart2.Text = "Column Name"
        '
        'lblAxisX2
        '
        Me.lblAxisX2.Location = New System.Drawing.Point(6, 122)
        Me.lblAxisX2.Name = "lblAxisX2"
        Me.lblAxisX2.Size = New System.Drawing.Size(29, 13)
        Me.lblAxisX2.TabIndex = 152
        Me.lblAxisX2.Text = "Axis Y"
        '
        'cboFieldNameSeries2AxisY
        '
        Me.cboFieldNameSeries2AxisY.EditValue = ""
        Me.cboFieldNameSeries2AxisY.Location = New System.Drawing.Point(80, 119)
        Me.cboFieldNameSeries2AxisY.Name = "cboFieldNameSeries2AxisY"
        Me.cboFieldNameSeries2AxisY.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFieldNameSeries2AxisY.Properties.DropDownRows = 35
        Me.cboFieldNameSeries2AxisY.Size = New System.Drawing.Size(179, 20)
        Me.cboFieldNameSeries2AxisY.TabIndex = 128
        '
        'txtCaptionSeries2AxisY
        '
        Me.txtCaptionSeries2AxisY.Location = New System.Drawing.Point(270, 119)
        Me.txtCaptionSeries2AxisY.Name = "txtCaptionSeries2AxisY"
        Me.txtCaptionSeries2AxisY.Size = New System.Drawing.Size(208, 20)
        Me.txtCaptionSeries2AxisY.TabIndex = 129
        '
        'lblTitleChart2
        '
        Me.lblTitleChart2.Location = New System.Drawing.Point(271, 73)
        Me.lblTitleChart2.Name = "lblTitleChart2"
        Me.lblTitleChart2.Size = New System.Drawing.Size(65, 13)
        Me.lblTitleChart2.TabIndex = 150
        Me.lblTitleChart2.Text = "Title / Legend"
        '
        'lblAxisY2
        '
        Me.lblAxisY2.Location = New System.Drawing.Point(6, 95)
        Me.lblAxisY2.Name = "lblAxisY2"
        Me.lblAxisY2.Size = New System.Drawing.Size(29, 13)
        Me.lblAxisY2.TabIndex = 153
        Me.lblAxisY2.Text = "Axis X"
        '
        'cboDateCondition2
        '
        Me.cboDateCondition2.EditValue = "None"
        Me.cboDateCondition2.Enabled = False
        Me.cboDateCondition2.Location = New System.Drawing.Point(80, 41)
        Me.cboDateCondition2.Name = "cboDateCondition2"
        Me.cboDateCondition2.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        Me.cboDateCondition2.Size = New System.Drawing.Size(149, 20)
        Me.cboDateCondition2.TabIndex = 121
        '
        'lblDrillDownPanel
        '
        Me.lblDrillDownPanel.Location = New System.Drawing.Point(450, 177)
        Me.lblDrillDownPanel.Name = "lblDrillDownPanel"
        Me.lblDrillDownPanel.Size = New System.Drawing.Size(47, 13)
        Me.lblDrillDownPanel.TabIndex = 169
        Me.lblDrillDownPanel.Text = "Drill Down"
        '
        'cboDrillDownPanel
        '
        Me.cboDrillDownPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDrillDownPanel.EditValue = ""
        Me.cboDrillDownPanel.Location = New System.Drawing.Point(505, 174)
        Me.cboDrillDownPanel.Name = "cboDrillDownPanel"
        Me.cboDrillDownPanel.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        Me.cboDrillDownPanel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDrillDownPanel.Properties.DropDownRows = 35
        Me.cboDrillDownPanel.Properties.Items.AddRange(New Object() {"None"})
        Me.cboDrillDownPanel.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboDrillDownPanel.Size = New System.Drawing.Size(225, 20)
        ToolTipTitleItem3.Text = "Drill Down Query Syntax"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Make sure all your query commands are UPPER CASE for the drill down queries." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Example: " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SELECT Date, Amount " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM Invoice" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "WHERE Amount >= 100" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "GROUP BY Date" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ORDER BY Amount" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        ToolTipTitleItem6.LeftIndent = 6
        ToolTipTitleItem6.Text = "* Required for SQL Commands"
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem4)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip3.Items.Add(ToolTipTitleItem6)
        Me.cboDrillDownPanel.SuperTip = SuperToolTip3
        Me.cboDrillDownPanel.TabIndex = 17
        '
        'cboClass
        '
        Me.cboClass.EditValue = "Master"
        Me.cboClass.Location = New System.Drawing.Point(384, 18)
        Me.cboClass.Name = "cboClass"
        Me.cboClass.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboClass.Properties.DropDownRows = 35
        Me.cboClass.Properties.Items.AddRange(New Object() {"Master", "Subpanel"})
        Me.cboClass.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboClass.Size = New System.Drawing.Size(121, 20)
        Me.cboClass.TabIndex = 1
        '
        'lblClass
        '
        Me.lblClass.Location = New System.Drawing.Point(354, 21)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Size = New System.Drawing.Size(25, 13)
        Me.lblClass.TabIndex = 165
        Me.lblClass.Text = "Class"
        '
        'txtPanelNameDuplicate
        '
        Me.txtPanelNameDuplicate.Location = New System.Drawing.Point(12, 534)
        Me.txtPanelNameDuplicate.Name = "txtPanelNameDuplicate"
        Me.txtPanelNameDuplicate.Size = New System.Drawing.Size(138, 20)
        Me.txtPanelNameDuplicate.TabIndex = 163
        Me.txtPanelNameDuplicate.Visible = False
        '
        'PanelSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(754, 522)
        Me.Controls.Add(Me.txtPanelNameDuplicate)
        Me.Controls.Add(Me.tabPanelSetting)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "iRely Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MinimumSize = New System.Drawing.Size(770, 500)
        Me.Name = "PanelSetting"
        Me.Text = "Panel Settings"
        CType(Me.cboRowsVisible.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboRowsReturned.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaption.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPanelName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDataSource.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStyle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboChart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkChartLegend.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDisplayTitleSeries1AxisX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDisplayTitleSeries1AxisY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboChartColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboChartHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFormatSeries1AxisX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFormatSeries1AxisY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboChartZoom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFieldNameSeries1AxisY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboChartPosition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaptionSeries1AxisY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaptionSeries1AxisX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFieldNameSeries1AxisX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboConnectionName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDateCondition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDateFieldName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDateVariable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPanelType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabPanelSetting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPanelSetting.ResumeLayout(False)
        Me.pgePanelSetting.ResumeLayout(False)
        Me.pgePanelSetting.PerformLayout()
        CType(Me.cboDefaultWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDefaultTab.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDefaultRow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDefaultColumn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabPanelOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPanelOptions.ResumeLayout(False)
        Me.pgeGrid.ResumeLayout(False)
        CType(Me.grdColumn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvwColumn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repColumnComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repAlignmentComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repFormatComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repFooterComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repAreaComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeFormat.ResumeLayout(False)
        CType(Me.grdFormatCondition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvwFormatCondition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repFormatColumnComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repConditionComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repBackColorEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repFontStyleComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repFontColorEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repApplyToComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeChart.ResumeLayout(False)
        Me.pgeChart.PerformLayout()
        Me.pgeChart2.ResumeLayout(False)
        Me.pgeChart2.PerformLayout()
        CType(Me.cboDateVariable2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDateFieldName2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDisplayTitleSeries2AxisX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDataSource2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDisplayTitleSeries2AxisY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFormatSeries2AxisX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFieldNameSeries2AxisX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaptionSeries2AxisX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFormatSeries2AxisY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFieldNameSeries2AxisY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaptionSeries2AxisY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDateCondition2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDrillDownPanel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboClass.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPanelNameDuplicate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
