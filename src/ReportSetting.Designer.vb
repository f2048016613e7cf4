Partial Class ReportSetting
    Inherits iGuide._base

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportSetting))
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDashboardSettings = New DevExpress.XtraBars.Bar()
        Me.btnNew = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnSave = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnDelete = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnUndo = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnRename = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnDuplicate = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnReportDesigner = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnTestQuery = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnImport = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnExport = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnClose = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.tabReportSetting = New DevExpress.XtraTab.XtraTabControl()
        Me.pgeReportSetting = New DevExpress.XtraTab.XtraTabPage()
        Me.lblReportTemplate = New DevExpress.XtraEditors.LabelControl()
        Me.cboReportTemplate = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.tabFilter = New DevExpress.XtraTab.XtraTabControl()
        Me.pgeFilter = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.lblUp = New DevExpress.XtraEditors.LabelControl()
        Me.lblDown = New DevExpress.XtraEditors.LabelControl()
        Me.btnMoveDownColumn = New DevExpress.XtraEditors.SimpleButton()
        Me.btnMoveUpColumn = New DevExpress.XtraEditors.SimpleButton()
        Me.grdFilter = New DevExpress.XtraGrid.GridControl()
        Me.gvwFilter = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.repColumnComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.colDataType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.repDataTypeComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.colCondition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.repConditionComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.colCriteria = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCriteria2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colJoin = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.repJoinComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.colSort = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colReportName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.repColumnNameComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.repDateEdit = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.repSearchLookUpEdit = New DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit()
        Me.RepositoryItemSearchLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.cboDataSource = New DevExpress.XtraEditors.MemoExEdit()
        Me.btnTest = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOk = New DevExpress.XtraEditors.SimpleButton()
        Me.lblSize = New DevExpress.XtraEditors.LabelControl()
        Me.lblDateModified = New DevExpress.XtraEditors.LabelControl()
        Me.lblGroup = New DevExpress.XtraEditors.LabelControl()
        Me.txtSize = New DevExpress.XtraEditors.TextEdit()
        Me.cboGroup = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboConnectionName = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblConnectionName = New DevExpress.XtraEditors.LabelControl()
        Me.lblDataSource = New DevExpress.XtraEditors.LabelControl()
        Me.txtReportName = New DevExpress.XtraEditors.TextEdit()
        Me.lblReportName = New DevExpress.XtraEditors.LabelControl()
        Me.lblDescription = New DevExpress.XtraEditors.LabelControl()
        Me.txtDescription = New DevExpress.XtraEditors.MemoEdit()
        Me.txtDateModified = New DevExpress.XtraEditors.TextEdit()
        Me.txtPanelNameDuplicate = New DevExpress.XtraEditors.TextEdit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabReportSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabReportSetting.SuspendLayout()
        Me.pgeReportSetting.SuspendLayout()
        CType(Me.cboReportTemplate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFilter.SuspendLayout()
        Me.pgeFilter.SuspendLayout()
        CType(Me.grdFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvwFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repColumnComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repDataTypeComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repConditionComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repJoinComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repColumnNameComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repDateEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repDateEdit.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repSearchLookUpEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDataSource.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboConnectionName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateModified.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPanelNameDuplicate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barDashboardSettings})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnNew, Me.btnDelete, Me.btnSave, Me.btnClose, Me.btnUndo, Me.btnExport, Me.btnImport, Me.btnDuplicate, Me.btnRename, Me.btnReportDesigner, Me.btnTestQuery})
        Me.BarManager1.MainMenu = Me.barDashboardSettings
        Me.BarManager1.MaxItemId = 21
        '
        'barDashboardSettings
        '
        Me.barDashboardSettings.BarName = "Main menu"
        Me.barDashboardSettings.DockCol = 0
        Me.barDashboardSettings.DockRow = 0
        Me.barDashboardSettings.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barDashboardSettings.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnNew, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSave), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDelete), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUndo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRename), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDuplicate), New DevExpress.XtraBars.LinkPersistInfo(Me.btnReportDesigner, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTestQuery), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnImport, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnExport, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnClose, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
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
        'btnReportDesigner
        '
        Me.btnReportDesigner.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnReportDesigner.Appearance.Options.UseFont = True
        Me.btnReportDesigner.Caption = "Designer"
        Me.btnReportDesigner.Id = 19
        Me.btnReportDesigner.LargeGlyph = My.Resources.Resources.ReportDesigner
        Me.btnReportDesigner.Name = "btnReportDesigner"
        '
        'btnTestQuery
        '
        Me.btnTestQuery.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnTestQuery.Appearance.Options.UseFont = True
        Me.btnTestQuery.Caption = "Test Query"
        Me.btnTestQuery.Id = 20
        Me.btnTestQuery.LargeGlyph = My.Resources.Resources.Connect
        Me.btnTestQuery.Name = "btnTestQuery"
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
        Me.barDockControlTop.Size = New System.Drawing.Size(743, 56)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 513)
        Me.barDockControlBottom.Size = New System.Drawing.Size(743, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 56)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 457)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(743, 56)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 457)
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'tabReportSetting
        '
        Me.tabReportSetting.Location = New System.Drawing.Point(4, 62)
        Me.tabReportSetting.Name = "tabReportSetting"
        Me.tabReportSetting.SelectedTabPage = Me.pgeReportSetting
        Me.tabReportSetting.Size = New System.Drawing.Size(736, 448)
        Me.tabReportSetting.TabIndex = 158
        Me.tabReportSetting.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.pgeReportSetting})
        '
        'pgeReportSetting
        '
        Me.pgeReportSetting.Controls.Add(Me.lblReportTemplate)
        Me.pgeReportSetting.Controls.Add(Me.cboReportTemplate)
        Me.pgeReportSetting.Controls.Add(Me.LabelControl2)
        Me.pgeReportSetting.Controls.Add(Me.tabFilter)
        Me.pgeReportSetting.Controls.Add(Me.cboDataSource)
        Me.pgeReportSetting.Controls.Add(Me.btnTest)
        Me.pgeReportSetting.Controls.Add(Me.btnCancel)
        Me.pgeReportSetting.Controls.Add(Me.btnOk)
        Me.pgeReportSetting.Controls.Add(Me.lblSize)
        Me.pgeReportSetting.Controls.Add(Me.lblDateModified)
        Me.pgeReportSetting.Controls.Add(Me.lblGroup)
        Me.pgeReportSetting.Controls.Add(Me.txtSize)
        Me.pgeReportSetting.Controls.Add(Me.cboGroup)
        Me.pgeReportSetting.Controls.Add(Me.cboConnectionName)
        Me.pgeReportSetting.Controls.Add(Me.lblConnectionName)
        Me.pgeReportSetting.Controls.Add(Me.lblDataSource)
        Me.pgeReportSetting.Controls.Add(Me.txtReportName)
        Me.pgeReportSetting.Controls.Add(Me.lblReportName)
        Me.pgeReportSetting.Controls.Add(Me.lblDescription)
        Me.pgeReportSetting.Controls.Add(Me.txtDescription)
        Me.pgeReportSetting.Controls.Add(Me.txtDateModified)
        Me.pgeReportSetting.Name = "pgeReportSetting"
        Me.pgeReportSetting.Size = New System.Drawing.Size(733, 422)
        Me.pgeReportSetting.Text = "Settings"
        '
        'lblReportTemplate
        '
        Me.lblReportTemplate.Location = New System.Drawing.Point(367, 48)
        Me.lblReportTemplate.Name = "lblReportTemplate"
        Me.lblReportTemplate.Size = New System.Drawing.Size(80, 13)
        Me.lblReportTemplate.TabIndex = 216
        Me.lblReportTemplate.Text = "Report Template"
        '
        'cboReportTemplate
        '
        Me.cboReportTemplate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboReportTemplate.EditValue = "Standard Report"
        Me.cboReportTemplate.Location = New System.Drawing.Point(453, 45)
        Me.cboReportTemplate.Name = "cboReportTemplate"
        Me.cboReportTemplate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboReportTemplate.Properties.DropDownRows = 35
        Me.cboReportTemplate.Properties.ImmediatePopup = True
        Me.cboReportTemplate.Properties.Items.AddRange(New Object() {"Empty Report", "Standard Report", "Table Report"})
        Me.cboReportTemplate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboReportTemplate.Size = New System.Drawing.Size(266, 20)
        Me.cboReportTemplate.TabIndex = 3
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.LabelControl2.Location = New System.Drawing.Point(104, 143)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(521, 13)
        Me.LabelControl2.TabIndex = 213
        Me.LabelControl2.Text = "Optionally add default filters for the report which will be automatically applied" & _
            " each time you run the report.  "
        '
        'tabFilter
        '
        Me.tabFilter.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabFilter.Location = New System.Drawing.Point(16, 140)
        Me.tabFilter.Name = "tabFilter"
        Me.tabFilter.SelectedTabPage = Me.pgeFilter
        Me.tabFilter.Size = New System.Drawing.Size(703, 250)
        Me.tabFilter.TabIndex = 212
        Me.tabFilter.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.pgeFilter})
        '
        'pgeFilter
        '
        Me.pgeFilter.Controls.Add(Me.LabelControl3)
        Me.pgeFilter.Controls.Add(Me.lblUp)
        Me.pgeFilter.Controls.Add(Me.lblDown)
        Me.pgeFilter.Controls.Add(Me.btnMoveDownColumn)
        Me.pgeFilter.Controls.Add(Me.btnMoveUpColumn)
        Me.pgeFilter.Controls.Add(Me.grdFilter)
        Me.pgeFilter.Name = "pgeFilter"
        Me.pgeFilter.Size = New System.Drawing.Size(700, 224)
        Me.pgeFilter.Text = "Filters"
        '
        'LabelControl3
        '
        Me.LabelControl3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(672, 10)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(25, 11)
        Me.LabelControl3.TabIndex = 189
        Me.LabelControl3.Text = "Move"
        '
        'lblUp
        '
        Me.lblUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUp.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblUp.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblUp.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblUp.Location = New System.Drawing.Point(672, 48)
        Me.lblUp.Name = "lblUp"
        Me.lblUp.Size = New System.Drawing.Size(25, 11)
        Me.lblUp.TabIndex = 188
        Me.lblUp.Text = "Up"
        '
        'lblDown
        '
        Me.lblDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDown.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblDown.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDown.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDown.Location = New System.Drawing.Point(672, 91)
        Me.lblDown.Name = "lblDown"
        Me.lblDown.Size = New System.Drawing.Size(25, 11)
        Me.lblDown.TabIndex = 187
        Me.lblDown.Text = "Down"
        '
        'btnMoveDownColumn
        '
        Me.btnMoveDownColumn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMoveDownColumn.Image = My.Resources.Resources.Down
        Me.btnMoveDownColumn.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnMoveDownColumn.Location = New System.Drawing.Point(672, 67)
        Me.btnMoveDownColumn.Name = "btnMoveDownColumn"
        Me.btnMoveDownColumn.Size = New System.Drawing.Size(25, 23)
        Me.btnMoveDownColumn.TabIndex = 186
        Me.btnMoveDownColumn.TabStop = False
        Me.btnMoveDownColumn.Text = "OK"
        '
        'btnMoveUpColumn
        '
        Me.btnMoveUpColumn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMoveUpColumn.Image = My.Resources.Resources.Up
        Me.btnMoveUpColumn.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnMoveUpColumn.Location = New System.Drawing.Point(672, 24)
        Me.btnMoveUpColumn.Name = "btnMoveUpColumn"
        Me.btnMoveUpColumn.Size = New System.Drawing.Size(25, 23)
        Me.btnMoveUpColumn.TabIndex = 185
        Me.btnMoveUpColumn.TabStop = False
        Me.btnMoveUpColumn.Text = "OK"
        '
        'grdFilter
        '
        Me.grdFilter.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdFilter.Location = New System.Drawing.Point(3, 3)
        Me.grdFilter.MainView = Me.gvwFilter
        Me.grdFilter.Name = "grdFilter"
        Me.grdFilter.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repConditionComboBox, Me.repJoinComboBox, Me.repColumnNameComboBox, Me.repDataTypeComboBox, Me.repDateEdit, Me.repSearchLookUpEdit, Me.repColumnComboBox})
        Me.grdFilter.Size = New System.Drawing.Size(667, 221)
        Me.grdFilter.TabIndex = 6
        Me.grdFilter.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvwFilter})
        '
        'gvwFilter
        '
        Me.gvwFilter.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gvwFilter.Appearance.FocusedCell.ForeColor = System.Drawing.Color.White
        Me.gvwFilter.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvwFilter.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvwFilter.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gvwFilter.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gvwFilter.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvwFilter.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvwFilter.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.gvwFilter.Appearance.Row.Options.UseBackColor = True
        Me.gvwFilter.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colColumn, Me.colDataType, Me.colCondition, Me.colCriteria, Me.colCriteria2, Me.colJoin, Me.colSort, Me.colReportName, Me.colID})
        Me.gvwFilter.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.gvwFilter.GridControl = Me.grdFilter
        Me.gvwFilter.HorzScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Never
        Me.gvwFilter.Name = "gvwFilter"
        Me.gvwFilter.OptionsCustomization.AllowFilter = False
        Me.gvwFilter.OptionsCustomization.AllowSort = False
        Me.gvwFilter.OptionsFilter.AllowFilterEditor = False
        Me.gvwFilter.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.gvwFilter.OptionsView.ShowGroupPanel = False
        Me.gvwFilter.OptionsView.ShowIndicator = False
        Me.gvwFilter.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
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
        '
        'repColumnComboBox
        '
        Me.repColumnComboBox.AutoHeight = False
        Me.repColumnComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject11, "", Nothing, Nothing, True)})
        Me.repColumnComboBox.DropDownRows = 35
        Me.repColumnComboBox.Name = "repColumnComboBox"
        '
        'colDataType
        '
        Me.colDataType.AppearanceCell.Options.UseTextOptions = True
        Me.colDataType.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colDataType.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataType.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colDataType.Caption = "Data Type"
        Me.colDataType.ColumnEdit = Me.repDataTypeComboBox
        Me.colDataType.FieldName = "strDataType"
        Me.colDataType.Name = "colDataType"
        Me.colDataType.OptionsColumn.FixedWidth = True
        Me.colDataType.Visible = True
        Me.colDataType.VisibleIndex = 1
        Me.colDataType.Width = 68
        '
        'repDataTypeComboBox
        '
        Me.repDataTypeComboBox.AutoHeight = False
        Me.repDataTypeComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repDataTypeComboBox.DropDownRows = 35
        Me.repDataTypeComboBox.Items.AddRange(New Object() {"Text", "Date", "Number", "Boolean"})
        Me.repDataTypeComboBox.Name = "repDataTypeComboBox"
        Me.repDataTypeComboBox.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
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
        Me.colCondition.VisibleIndex = 2
        Me.colCondition.Width = 135
        '
        'repConditionComboBox
        '
        Me.repConditionComboBox.AutoHeight = False
        Me.repConditionComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repConditionComboBox.DropDownRows = 35
        Me.repConditionComboBox.Name = "repConditionComboBox"
        Me.repConditionComboBox.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'colCriteria
        '
        Me.colCriteria.AppearanceCell.Options.UseTextOptions = True
        Me.colCriteria.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colCriteria.AppearanceHeader.Options.UseTextOptions = True
        Me.colCriteria.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colCriteria.Caption = "Criteria"
        Me.colCriteria.FieldName = "strCriteria"
        Me.colCriteria.Name = "colCriteria"
        Me.colCriteria.OptionsColumn.FixedWidth = True
        Me.colCriteria.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowForFocusedRow
        Me.colCriteria.Visible = True
        Me.colCriteria.VisibleIndex = 3
        Me.colCriteria.Width = 100
        '
        'colCriteria2
        '
        Me.colCriteria2.AppearanceCell.Options.UseTextOptions = True
        Me.colCriteria2.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colCriteria2.AppearanceHeader.Options.UseTextOptions = True
        Me.colCriteria2.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colCriteria2.Caption = "Criteria Between"
        Me.colCriteria2.FieldName = "strCriteria2"
        Me.colCriteria2.Name = "colCriteria2"
        Me.colCriteria2.OptionsColumn.FixedWidth = True
        Me.colCriteria2.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowForFocusedRow
        Me.colCriteria2.Visible = True
        Me.colCriteria2.VisibleIndex = 4
        Me.colCriteria2.Width = 100
        '
        'colJoin
        '
        Me.colJoin.Caption = "Join"
        Me.colJoin.ColumnEdit = Me.repJoinComboBox
        Me.colJoin.FieldName = "strJoin"
        Me.colJoin.Name = "colJoin"
        Me.colJoin.OptionsColumn.FixedWidth = True
        Me.colJoin.Visible = True
        Me.colJoin.VisibleIndex = 5
        Me.colJoin.Width = 40
        '
        'repJoinComboBox
        '
        Me.repJoinComboBox.AutoHeight = False
        Me.repJoinComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repJoinComboBox.Items.AddRange(New Object() {"And", "Or"})
        Me.repJoinComboBox.Name = "repJoinComboBox"
        Me.repJoinComboBox.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'colSort
        '
        Me.colSort.Caption = "Sort"
        Me.colSort.FieldName = "intSort"
        Me.colSort.Name = "colSort"
        Me.colSort.OptionsColumn.FixedWidth = True
        Me.colSort.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Max)})
        '
        'colReportName
        '
        Me.colReportName.AppearanceCell.Options.UseTextOptions = True
        Me.colReportName.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colReportName.AppearanceHeader.Options.UseTextOptions = True
        Me.colReportName.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colReportName.Caption = "Report Name"
        Me.colReportName.FieldName = "strReportName"
        Me.colReportName.Name = "colReportName"
        Me.colReportName.OptionsColumn.FixedWidth = True
        '
        'colID
        '
        Me.colID.Caption = "ID"
        Me.colID.FieldName = "intID"
        Me.colID.Name = "colID"
        Me.colID.Width = 30
        '
        'repColumnNameComboBox
        '
        Me.repColumnNameComboBox.AutoHeight = False
        Me.repColumnNameComboBox.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.repColumnNameComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject12, "", Nothing, Nothing, True)})
        Me.repColumnNameComboBox.DisplayMember = "strColumn"
        Me.repColumnNameComboBox.Name = "repColumnNameComboBox"
        Me.repColumnNameComboBox.NullText = ""
        Me.repColumnNameComboBox.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.repColumnNameComboBox.ValueMember = "strColumn"
        Me.repColumnNameComboBox.View = Me.RepositoryItemGridLookUpEdit1View
        '
        'RepositoryItemGridLookUpEdit1View
        '
        Me.RepositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit1View.Name = "RepositoryItemGridLookUpEdit1View"
        Me.RepositoryItemGridLookUpEdit1View.OptionsFind.AlwaysVisible = True
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'repDateEdit
        '
        Me.repDateEdit.AutoHeight = False
        Me.repDateEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("repDateEdit.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject7, "", Nothing, Nothing, True)})
        Me.repDateEdit.DisplayFormat.FormatString = "MM/dd/yyyy"
        Me.repDateEdit.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.repDateEdit.EditFormat.FormatString = "MM/dd/yyyy"
        Me.repDateEdit.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.repDateEdit.Mask.EditMask = "MM/dd/yyyy"
        Me.repDateEdit.Mask.ShowPlaceHolders = False
        Me.repDateEdit.Name = "repDateEdit"
        Me.repDateEdit.NullDate = ""
        Me.repDateEdit.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.repDateEdit.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'repSearchLookUpEdit
        '
        Me.repSearchLookUpEdit.AutoHeight = False
        Me.repSearchLookUpEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repSearchLookUpEdit.Name = "repSearchLookUpEdit"
        Me.repSearchLookUpEdit.View = Me.RepositoryItemSearchLookUpEdit1View
        '
        'RepositoryItemSearchLookUpEdit1View
        '
        Me.RepositoryItemSearchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemSearchLookUpEdit1View.Name = "RepositoryItemSearchLookUpEdit1View"
        Me.RepositoryItemSearchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemSearchLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'cboDataSource
        '
        Me.cboDataSource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDataSource.Location = New System.Drawing.Point(102, 109)
        Me.cboDataSource.Name = "cboDataSource"
        Me.cboDataSource.Properties.AcceptsTab = False
        Me.cboDataSource.Properties.Appearance.Options.UseTextOptions = True
        Me.cboDataSource.Properties.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.Word
        Me.cboDataSource.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, "", Nothing, Nothing, False)})
        Me.cboDataSource.Properties.PopupFormSize = New System.Drawing.Size(500, 225)
        Me.cboDataSource.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
        Me.cboDataSource.Properties.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.cboDataSource.Properties.ShowIcon = False
        Me.cboDataSource.Size = New System.Drawing.Size(617, 20)
        Me.cboDataSource.TabIndex = 5
        '
        'btnTest
        '
        Me.btnTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTest.Location = New System.Drawing.Point(482, 396)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(75, 23)
        Me.btnTest.TabIndex = 7
        Me.btnTest.Text = "Test"
        Me.btnTest.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(644, 396)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.Visible = False
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(563, 396)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 8
        Me.btnOk.Text = "OK"
        Me.btnOk.Visible = False
        '
        'lblSize
        '
        Me.lblSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSize.Location = New System.Drawing.Point(264, 399)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(19, 13)
        Me.lblSize.TabIndex = 207
        Me.lblSize.Text = "Size"
        '
        'lblDateModified
        '
        Me.lblDateModified.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDateModified.Location = New System.Drawing.Point(20, 399)
        Me.lblDateModified.Name = "lblDateModified"
        Me.lblDateModified.Size = New System.Drawing.Size(66, 13)
        Me.lblDateModified.TabIndex = 206
        Me.lblDateModified.Text = "Date Modified"
        '
        'lblGroup
        '
        Me.lblGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGroup.Location = New System.Drawing.Point(479, 22)
        Me.lblGroup.Name = "lblGroup"
        Me.lblGroup.Size = New System.Drawing.Size(29, 13)
        Me.lblGroup.TabIndex = 205
        Me.lblGroup.Text = "Group"
        '
        'txtSize
        '
        Me.txtSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSize.EditValue = "282 KB"
        Me.txtSize.Enabled = False
        Me.txtSize.Location = New System.Drawing.Point(289, 396)
        Me.txtSize.Name = "txtSize"
        Me.txtSize.Properties.ReadOnly = True
        Me.txtSize.Size = New System.Drawing.Size(60, 20)
        Me.txtSize.TabIndex = 11
        Me.txtSize.TabStop = False
        '
        'cboGroup
        '
        Me.cboGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboGroup.EditValue = ""
        Me.cboGroup.Location = New System.Drawing.Point(514, 19)
        Me.cboGroup.Name = "cboGroup"
        Me.cboGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboGroup.Properties.DropDownRows = 35
        Me.cboGroup.Properties.ImmediatePopup = True
        Me.cboGroup.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboGroup.Size = New System.Drawing.Size(205, 20)
        Me.cboGroup.TabIndex = 1
        '
        'cboConnectionName
        '
        Me.cboConnectionName.EditValue = ""
        Me.cboConnectionName.Location = New System.Drawing.Point(102, 45)
        Me.cboConnectionName.Name = "cboConnectionName"
        Me.cboConnectionName.Properties.ActionButtonIndex = 1
        Me.cboConnectionName.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.cboConnectionName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboConnectionName.Properties.DropDownRows = 35
        Me.cboConnectionName.Properties.ImmediatePopup = True
        Me.cboConnectionName.Properties.Sorted = True
        Me.cboConnectionName.Size = New System.Drawing.Size(259, 20)
        Me.cboConnectionName.TabIndex = 2
        '
        'lblConnectionName
        '
        Me.lblConnectionName.Location = New System.Drawing.Point(20, 48)
        Me.lblConnectionName.Name = "lblConnectionName"
        Me.lblConnectionName.Size = New System.Drawing.Size(54, 13)
        Me.lblConnectionName.TabIndex = 198
        Me.lblConnectionName.Text = "Connection"
        '
        'lblDataSource
        '
        Me.lblDataSource.Location = New System.Drawing.Point(20, 112)
        Me.lblDataSource.Name = "lblDataSource"
        Me.lblDataSource.Size = New System.Drawing.Size(30, 13)
        Me.lblDataSource.TabIndex = 197
        Me.lblDataSource.Text = "Query"
        '
        'txtReportName
        '
        Me.txtReportName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReportName.Location = New System.Drawing.Point(102, 19)
        Me.txtReportName.Name = "txtReportName"
        Me.txtReportName.Size = New System.Drawing.Size(368, 20)
        Me.txtReportName.TabIndex = 0
        '
        'lblReportName
        '
        Me.lblReportName.Location = New System.Drawing.Point(20, 22)
        Me.lblReportName.Name = "lblReportName"
        Me.lblReportName.Size = New System.Drawing.Size(63, 13)
        Me.lblReportName.TabIndex = 195
        Me.lblReportName.Text = "Report Name"
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(20, 73)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(53, 13)
        Me.lblDescription.TabIndex = 196
        Me.lblDescription.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.EditValue = ""
        Me.txtDescription.Location = New System.Drawing.Point(102, 71)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(617, 32)
        Me.txtDescription.TabIndex = 4
        '
        'txtDateModified
        '
        Me.txtDateModified.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDateModified.EditValue = "12/25/2011 11:44:13 AM"
        Me.txtDateModified.Enabled = False
        Me.txtDateModified.Location = New System.Drawing.Point(102, 396)
        Me.txtDateModified.Name = "txtDateModified"
        Me.txtDateModified.Properties.ReadOnly = True
        Me.txtDateModified.Size = New System.Drawing.Size(148, 20)
        Me.txtDateModified.TabIndex = 10
        Me.txtDateModified.TabStop = False
        '
        'txtPanelNameDuplicate
        '
        Me.txtPanelNameDuplicate.Location = New System.Drawing.Point(12, 653)
        Me.txtPanelNameDuplicate.Name = "txtPanelNameDuplicate"
        Me.txtPanelNameDuplicate.Size = New System.Drawing.Size(138, 20)
        Me.txtPanelNameDuplicate.TabIndex = 163
        Me.txtPanelNameDuplicate.Visible = False
        '
        'ReportSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(743, 513)
        Me.Controls.Add(Me.txtPanelNameDuplicate)
        Me.Controls.Add(Me.tabReportSetting)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "iRely Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "ReportSetting"
        Me.Text = "Report Settings"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabReportSetting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabReportSetting.ResumeLayout(False)
        Me.pgeReportSetting.ResumeLayout(False)
        Me.pgeReportSetting.PerformLayout()
        CType(Me.cboReportTemplate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabFilter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFilter.ResumeLayout(False)
        Me.pgeFilter.ResumeLayout(False)
        CType(Me.grdFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvwFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repColumnComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repDataTypeComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repConditionComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repJoinComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repColumnNameComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repDateEdit.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repDateEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repSearchLookUpEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDataSource.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboConnectionName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateModified.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPanelNameDuplicate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


End Class
