<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportManager
    Inherits _base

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
        Me.components = New System.ComponentModel.Container
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportManager))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDashboard = New DevExpress.XtraBars.Bar
        Me.btnNew = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnPrint = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnSetting = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnReportDesigner = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnReportGroup = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnReportList = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnImport = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnExport = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnClose = New DevExpress.XtraBars.BarLargeButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.lblLine = New DevExpress.XtraEditors.LabelControl
        Me.lblMove = New DevExpress.XtraEditors.LabelControl
        Me.lblUp = New DevExpress.XtraEditors.LabelControl
        Me.lblDown = New DevExpress.XtraEditors.LabelControl
        Me.btnMoveDown = New DevExpress.XtraEditors.SimpleButton
        Me.btnMoveUp = New DevExpress.XtraEditors.SimpleButton
        Me.grdReport = New DevExpress.XtraGrid.GridControl
        Me.gvwReport = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colReportName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repButton = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.colDescription = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSort = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repAlignmentComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.repFormatComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.repFooterComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.grdGroup = New DevExpress.XtraGrid.GridControl
        Me.gvwGroup = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colReportGroup = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSortGroup = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colIdGroup = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemComboBox3 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemComboBox4 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.txtDescription = New DevExpress.XtraEditors.TextEdit
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvwReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repAlignmentComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repFormatComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repFooterComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvwGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barDashboard})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnPrint, Me.btnNew, Me.btnClose, Me.btnReportDesigner, Me.btnImport, Me.btnExport, Me.btnReportList, Me.btnReportGroup, Me.btnSetting})
        Me.BarManager1.MainMenu = Me.barDashboard
        Me.BarManager1.MaxItemId = 23
        '
        'barDashboard
        '
        Me.barDashboard.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.barDashboard.Appearance.Options.UseBorderColor = True
        Me.barDashboard.BarItemHorzIndent = 5
        Me.barDashboard.BarName = "Main menu"
        Me.barDashboard.DockCol = 0
        Me.barDashboard.DockRow = 0
        Me.barDashboard.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barDashboard.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnNew, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnPrint, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSetting, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnReportDesigner), New DevExpress.XtraBars.LinkPersistInfo(Me.btnReportGroup, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnReportList), New DevExpress.XtraBars.LinkPersistInfo(Me.btnImport, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnExport), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnClose, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.barDashboard.OptionsBar.AllowQuickCustomization = False
        Me.barDashboard.OptionsBar.DrawDragBorder = False
        Me.barDashboard.OptionsBar.UseWholeRow = True
        Me.barDashboard.Text = "Toolbar"
        '
        'btnNew
        '
        Me.btnNew.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnNew.Appearance.Options.UseFont = True
        Me.btnNew.Caption = "New"
        Me.btnNew.Id = 1
        Me.btnNew.LargeGlyph = CType(XRDesignRibbonControllerResources.RibbonUserDesigner_NewReportWizardLarge, System.Drawing.Image)
        Me.btnNew.Name = "btnNew"
        '
        'btnPrint
        '
        Me.btnPrint.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnPrint.Appearance.Options.UseFont = True
        Me.btnPrint.Caption = "Print"
        Me.btnPrint.Glyph = My.Resources.Resources.Print
        Me.btnPrint.Id = 0
        Me.btnPrint.LargeGlyph = My.Resources.Resources.Print
        Me.btnPrint.Name = "btnPrint"
        '
        'btnSetting
        '
        Me.btnSetting.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnSetting.Appearance.Options.UseFont = True
        Me.btnSetting.Caption = "Settings"
        Me.btnSetting.Id = 22
        Me.btnSetting.LargeGlyph = My.Resources.Resources.Format
        Me.btnSetting.Name = "btnSetting"
        '
        'btnReportDesigner
        '
        Me.btnReportDesigner.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnReportDesigner.Appearance.Options.UseFont = True
        Me.btnReportDesigner.Caption = "Designer"
        Me.btnReportDesigner.Id = 12
        Me.btnReportDesigner.LargeGlyph = My.Resources.Resources.ReportDesigner
        Me.btnReportDesigner.Name = "btnReportDesigner"
        '
        'btnReportGroup
        '
        Me.btnReportGroup.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnReportGroup.Appearance.Options.UseFont = True
        Me.btnReportGroup.Caption = "Report Groups"
        Me.btnReportGroup.Id = 20
        Me.btnReportGroup.LargeGlyph = My.Resources.Resources.Duplicate
        Me.btnReportGroup.Name = "btnReportGroup"
        '
        'btnReportList
        '
        Me.btnReportList.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnReportList.Appearance.Options.UseFont = True
        Me.btnReportList.Caption = "Report List"
        Me.btnReportList.Id = 18
        Me.btnReportList.LargeGlyph = My.Resources.Resources.PanelManager
        Me.btnReportList.Name = "btnReportList"
        '
        'btnImport
        '
        Me.btnImport.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnImport.Appearance.Options.UseFont = True
        Me.btnImport.Caption = "Import"
        Me.btnImport.Id = 16
        Me.btnImport.LargeGlyph = My.Resources.Resources.Import
        Me.btnImport.Name = "btnImport"
        '
        'btnExport
        '
        Me.btnExport.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnExport.Appearance.Options.UseFont = True
        Me.btnExport.Caption = "Export"
        Me.btnExport.Id = 17
        Me.btnExport.LargeGlyph = My.Resources.Resources.Export
        Me.btnExport.Name = "btnExport"
        '
        'btnClose
        '
        Me.btnClose.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.btnClose.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnClose.Appearance.Options.UseFont = True
        Me.btnClose.Caption = "Close"
        Me.btnClose.Glyph = My.Resources.Resources.Close
        Me.btnClose.Id = 4
        Me.btnClose.Name = "btnClose"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(619, 56)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 512)
        Me.barDockControlBottom.Size = New System.Drawing.Size(619, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 56)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 456)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(619, 56)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 456)
        '
        'lblLine
        '
        Me.lblLine.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.lblLine.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblLine.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblLine.Location = New System.Drawing.Point(0, 57)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(854, 1)
        Me.lblLine.TabIndex = 19
        '
        'lblMove
        '
        Me.lblMove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMove.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblMove.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblMove.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMove.Location = New System.Drawing.Point(589, 76)
        Me.lblMove.Name = "lblMove"
        Me.lblMove.Size = New System.Drawing.Size(25, 11)
        Me.lblMove.TabIndex = 189
        Me.lblMove.Text = "Move"
        '
        'lblUp
        '
        Me.lblUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUp.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblUp.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblUp.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblUp.Location = New System.Drawing.Point(589, 114)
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
        Me.lblDown.Location = New System.Drawing.Point(589, 157)
        Me.lblDown.Name = "lblDown"
        Me.lblDown.Size = New System.Drawing.Size(25, 11)
        Me.lblDown.TabIndex = 187
        Me.lblDown.Text = "Down"
        '
        'btnMoveDown
        '
        Me.btnMoveDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMoveDown.Image = My.Resources.Resources.Down
        Me.btnMoveDown.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnMoveDown.Location = New System.Drawing.Point(589, 133)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.Size = New System.Drawing.Size(25, 23)
        Me.btnMoveDown.TabIndex = 186
        Me.btnMoveDown.TabStop = False
        Me.btnMoveDown.Text = "OK"
        '
        'btnMoveUp
        '
        Me.btnMoveUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMoveUp.Image = My.Resources.Resources.Up
        Me.btnMoveUp.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnMoveUp.Location = New System.Drawing.Point(589, 90)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.Size = New System.Drawing.Size(25, 23)
        Me.btnMoveUp.TabIndex = 185
        Me.btnMoveUp.TabStop = False
        Me.btnMoveUp.Text = "OK"
        '
        'grdReport
        '
        Me.grdReport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdReport.Location = New System.Drawing.Point(199, 76)
        Me.grdReport.MainView = Me.gvwReport
        Me.grdReport.MenuManager = Me.BarManager1
        Me.grdReport.Name = "grdReport"
        Me.grdReport.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repAlignmentComboBox, Me.repFormatComboBox, Me.repFooterComboBox, Me.repButton})
        Me.grdReport.Size = New System.Drawing.Size(386, 344)
        Me.grdReport.TabIndex = 194
        Me.grdReport.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvwReport})
        '
        'gvwReport
        '
        Me.gvwReport.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colReportName, Me.colDescription, Me.colSort, Me.colID})
        Me.gvwReport.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.gvwReport.GridControl = Me.grdReport
        Me.gvwReport.Name = "gvwReport"
        Me.gvwReport.OptionsView.ShowGroupPanel = False
        Me.gvwReport.OptionsView.ShowIndicator = False
        Me.gvwReport.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'colReportName
        '
        Me.colReportName.AppearanceCell.Options.UseTextOptions = True
        Me.colReportName.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colReportName.AppearanceHeader.Options.UseTextOptions = True
        Me.colReportName.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colReportName.Caption = "Reports"
        Me.colReportName.ColumnEdit = Me.repButton
        Me.colReportName.FieldName = "strReportName"
        Me.colReportName.Name = "colReportName"
        Me.colReportName.OptionsColumn.AllowEdit = False
        Me.colReportName.Visible = True
        Me.colReportName.VisibleIndex = 0
        Me.colReportName.Width = 150
        '
        'repButton
        '
        Me.repButton.AutoHeight = False
        Me.repButton.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Right, "", -1, True, False, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close, "", -1, True, False, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.repButton.DropDownRows = 35
        Me.repButton.Name = "repButton"
        '
        'colDescription
        '
        Me.colDescription.Caption = "Description"
        Me.colDescription.FieldName = "strDescription"
        Me.colDescription.Name = "colDescription"
        '
        'colSort
        '
        Me.colSort.Caption = "Sort"
        Me.colSort.FieldName = "intSort"
        Me.colSort.Name = "colSort"
        '
        'colID
        '
        Me.colID.Caption = "ID"
        Me.colID.FieldName = "intID"
        Me.colID.Name = "colID"
        Me.colID.Width = 30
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
        'repFormatComboBox
        '
        Me.repFormatComboBox.AutoHeight = False
        Me.repFormatComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repFormatComboBox.DropDownRows = 35
        Me.repFormatComboBox.Items.AddRange(New Object() {"", "#,##0.00", "#,###.00", "#,###", "Date", "Yes/No", "True/False", "Boolean"})
        Me.repFormatComboBox.Name = "repFormatComboBox"
        Me.repFormatComboBox.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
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
        'grdGroup
        '
        Me.grdGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdGroup.Location = New System.Drawing.Point(12, 76)
        Me.grdGroup.MainView = Me.gvwGroup
        Me.grdGroup.MenuManager = Me.BarManager1
        Me.grdGroup.Name = "grdGroup"
        Me.grdGroup.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox2, Me.RepositoryItemComboBox3, Me.RepositoryItemComboBox4, Me.RepositoryItemComboBox1})
        Me.grdGroup.Size = New System.Drawing.Size(181, 424)
        Me.grdGroup.TabIndex = 199
        Me.grdGroup.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvwGroup})
        '
        'gvwGroup
        '
        Me.gvwGroup.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colReportGroup, Me.colSortGroup, Me.colIdGroup})
        Me.gvwGroup.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.gvwGroup.GridControl = Me.grdGroup
        Me.gvwGroup.Name = "gvwGroup"
        Me.gvwGroup.OptionsView.ShowGroupPanel = False
        Me.gvwGroup.OptionsView.ShowIndicator = False
        Me.gvwGroup.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'colReportGroup
        '
        Me.colReportGroup.AppearanceCell.Options.UseTextOptions = True
        Me.colReportGroup.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colReportGroup.AppearanceHeader.Options.UseTextOptions = True
        Me.colReportGroup.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colReportGroup.Caption = "Report Groups"
        Me.colReportGroup.FieldName = "strGroup"
        Me.colReportGroup.Name = "colReportGroup"
        Me.colReportGroup.OptionsColumn.AllowEdit = False
        Me.colReportGroup.Visible = True
        Me.colReportGroup.VisibleIndex = 0
        Me.colReportGroup.Width = 150
        '
        'colSortGroup
        '
        Me.colSortGroup.Caption = "Sort"
        Me.colSortGroup.FieldName = "intSort"
        Me.colSortGroup.Name = "colSortGroup"
        '
        'colIdGroup
        '
        Me.colIdGroup.Caption = "ID"
        Me.colIdGroup.FieldName = "intID"
        Me.colIdGroup.Name = "colIdGroup"
        Me.colIdGroup.Width = 30
        '
        'RepositoryItemComboBox2
        '
        Me.RepositoryItemComboBox2.AutoHeight = False
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox2.DropDownRows = 35
        Me.RepositoryItemComboBox2.Items.AddRange(New Object() {"Left", "Center", "Right"})
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        Me.RepositoryItemComboBox2.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemComboBox3
        '
        Me.RepositoryItemComboBox3.AutoHeight = False
        Me.RepositoryItemComboBox3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox3.DropDownRows = 35
        Me.RepositoryItemComboBox3.Items.AddRange(New Object() {"", "#,##0.00", "#,###.00", "#,###", "Date", "Yes/No", "True/False", "Boolean"})
        Me.RepositoryItemComboBox3.Name = "RepositoryItemComboBox3"
        Me.RepositoryItemComboBox3.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemComboBox4
        '
        Me.RepositoryItemComboBox4.AutoHeight = False
        Me.RepositoryItemComboBox4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox4.DropDownRows = 35
        Me.RepositoryItemComboBox4.Items.AddRange(New Object() {"", "Sum", "Count", "Average", "Max", "Min"})
        Me.RepositoryItemComboBox4.Name = "RepositoryItemComboBox4"
        Me.RepositoryItemComboBox4.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.DropDownRows = 35
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Location = New System.Drawing.Point(5, 25)
        Me.txtDescription.MenuManager = Me.BarManager1
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDescription.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtDescription.Properties.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.txtDescription.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.txtDescription.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.txtDescription.Properties.AutoHeight = False
        Me.txtDescription.Size = New System.Drawing.Size(375, 46)
        Me.txtDescription.TabIndex = 204
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.Controls.Add(Me.txtDescription)
        Me.GroupControl1.Location = New System.Drawing.Point(200, 424)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(385, 76)
        Me.GroupControl1.TabIndex = 209
        Me.GroupControl1.Text = "Report Description"
        '
        'ReportManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 512)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.grdGroup)
        Me.Controls.Add(Me.grdReport)
        Me.Controls.Add(Me.lblMove)
        Me.Controls.Add(Me.lblUp)
        Me.Controls.Add(Me.lblDown)
        Me.Controls.Add(Me.btnMoveDown)
        Me.Controls.Add(Me.btnMoveUp)
        Me.Controls.Add(Me.lblLine)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(542, 294)
        Me.LookAndFeel.SkinName = "iRely Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "ReportManager"
        Me.Text = "Report Manager"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvwReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repAlignmentComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repFormatComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repFooterComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvwGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDashboard As DevExpress.XtraBars.Bar
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents btnNew As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnClose As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents lblLine As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnReportDesigner As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnImport As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnExport As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents lblMove As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblUp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDown As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMoveDown As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnMoveUp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grdReport As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvwReport As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colReportName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents repButton As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents colSort As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents repAlignmentComboBox As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents repFormatComboBox As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents repFooterComboBox As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents btnReportList As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents grdGroup As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvwGroup As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colReportGroup As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSortGroup As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIdGroup As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemComboBox2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox3 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox4 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents btnReportGroup As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents txtDescription As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents colDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnSetting As DevExpress.XtraBars.BarLargeButtonItem
End Class
