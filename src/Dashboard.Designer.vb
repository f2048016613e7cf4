<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dashboard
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
        Me.components = New System.ComponentModel.Container()
        Dim StyleFormatCondition4 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim XYDiagram5 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series6 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel7 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim Series8 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel9 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesLabel10 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dashboard))
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridDashboard = New DevExpress.XtraGrid.GridControl()
        Me.gvwDashboard = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDashboard = New DevExpress.XtraBars.Bar()
        Me.btnNew = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnRefresh = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnPrint = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnPanelLayout = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnManage = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnConnection = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnTabSetup = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnOption = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnReport = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnClose = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnAbout = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.lblLine = New DevExpress.XtraEditors.LabelControl()
        Me.lblBottomGap = New DevExpress.XtraEditors.LabelControl()
        Me.tabDashboardTest = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.chtDashboard = New DevExpress.XtraCharts.ChartControl()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditPanelMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshPanelMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportPanelMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPanelMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pivotGridDashboard = New DevExpress.XtraPivotGrid.PivotGridControl()
        Me.PivotGridField1 = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.PivotGridField2 = New DevExpress.XtraPivotGrid.PivotGridField()
        CType(Me.gridDashboard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvwDashboard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabDashboardTest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDashboardTest.SuspendLayout()
        CType(Me.chtDashboard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XYDiagram5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.pivotGridDashboard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn2.Caption = "GridColumn2"
        Me.GridColumn2.FieldName = "GridColumn2"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 50
        '
        'gridDashboard
        '
        Me.gridDashboard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gridDashboard.EmbeddedNavigator.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.gridDashboard.Location = New System.Drawing.Point(12, 73)
        Me.gridDashboard.MainView = Me.gvwDashboard
        Me.gridDashboard.Name = "gridDashboard"
        Me.gridDashboard.Size = New System.Drawing.Size(375, 250)
        Me.gridDashboard.TabIndex = 0
        Me.gridDashboard.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvwDashboard, Me.GridView2})
        Me.gridDashboard.Visible = False
        '
        'gvwDashboard
        '
        Me.gvwDashboard.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvwDashboard.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvwDashboard.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvwDashboard.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvwDashboard.ColumnPanelRowHeight = 20
        Me.gvwDashboard.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2})
        StyleFormatCondition4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition4.Appearance.ForeColor = System.Drawing.Color.Red
        StyleFormatCondition4.Appearance.Options.UseFont = True
        StyleFormatCondition4.Appearance.Options.UseForeColor = True
        StyleFormatCondition4.Column = Me.GridColumn2
        StyleFormatCondition4.Condition = DevExpress.XtraGrid.FormatConditionEnum.Expression
        StyleFormatCondition4.Expression = "[dblOrderTotal]>1000"
        Me.gvwDashboard.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition4})
        Me.gvwDashboard.GridControl = Me.gridDashboard
        Me.gvwDashboard.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "test1", Nothing, "")})
        Me.gvwDashboard.Name = "gvwDashboard"
        Me.gvwDashboard.OptionsView.HeaderFilterButtonShowMode = DevExpress.XtraEditors.Controls.FilterButtonShowMode.SmartTag
        Me.gvwDashboard.OptionsView.ShowGroupPanel = False
        Me.gvwDashboard.OptionsView.ShowIndicator = False
        Me.gvwDashboard.RowHeight = 20
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "DO NOT DELETE THIS GRID - Having it makes the dashboard load faster."
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 185
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.gridDashboard
        Me.GridView2.Name = "GridView2"
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barDashboard})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnPrint, Me.btnRefresh, Me.btnPanelLayout, Me.btnConnection, Me.btnClose, Me.btnHelp, Me.btnNew, Me.btnManage, Me.btnAbout, Me.btnTabSetup, Me.btnOption, Me.btnReport})
        Me.BarManager1.MainMenu = Me.barDashboard
        Me.BarManager1.MaxItemId = 16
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
        Me.barDashboard.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnNew, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnRefresh, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnPrint, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnPanelLayout, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnManage, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnConnection, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnTabSetup, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOption), New DevExpress.XtraBars.LinkPersistInfo(Me.btnReport, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnClose, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnAbout, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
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
        Me.btnNew.Glyph = Global.iGuide.My.Resources.Resources.NewPanel1
        Me.btnNew.Id = 6
        Me.btnNew.LargeGlyph = Global.iGuide.My.Resources.Resources.NewPanel1
        Me.btnNew.Name = "btnNew"
        '
        'btnRefresh
        '
        Me.btnRefresh.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnRefresh.Appearance.Options.UseFont = True
        Me.btnRefresh.Caption = "Refresh"
        Me.btnRefresh.Glyph = Global.iGuide.My.Resources.Resources.Refresh
        Me.btnRefresh.Id = 1
        Me.btnRefresh.Name = "btnRefresh"
        '
        'btnPrint
        '
        Me.btnPrint.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnPrint.Appearance.Options.UseFont = True
        Me.btnPrint.Caption = "Print"
        Me.btnPrint.Glyph = Global.iGuide.My.Resources.Resources.Print
        Me.btnPrint.Id = 0
        Me.btnPrint.LargeGlyph = Global.iGuide.My.Resources.Resources.Print
        Me.btnPrint.Name = "btnPrint"
        '
        'btnHelp
        '
        Me.btnHelp.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.btnHelp.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnHelp.Appearance.Options.UseFont = True
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.Glyph = Global.iGuide.My.Resources.Resources.Help
        Me.btnHelp.Id = 5
        Me.btnHelp.LargeGlyph = Global.iGuide.My.Resources.Resources.Help
        Me.btnHelp.Name = "btnHelp"
        '
        'btnPanelLayout
        '
        Me.btnPanelLayout.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnPanelLayout.Appearance.Options.UseFont = True
        Me.btnPanelLayout.Caption = "Panel Layout"
        Me.btnPanelLayout.Glyph = Global.iGuide.My.Resources.Resources.PanelSetup
        Me.btnPanelLayout.Id = 2
        Me.btnPanelLayout.LargeGlyph = Global.iGuide.My.Resources.Resources.PanelSetup
        Me.btnPanelLayout.Name = "btnPanelLayout"
        '
        'btnManage
        '
        Me.btnManage.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnManage.Appearance.Options.UseFont = True
        Me.btnManage.Caption = "Panel List"
        Me.btnManage.Glyph = Global.iGuide.My.Resources.Resources.PanelManager
        Me.btnManage.Id = 8
        Me.btnManage.Name = "btnManage"
        '
        'btnConnection
        '
        Me.btnConnection.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnConnection.Appearance.Options.UseFont = True
        Me.btnConnection.Caption = "Connections"
        Me.btnConnection.Glyph = Global.iGuide.My.Resources.Resources.Connect
        Me.btnConnection.Id = 3
        Me.btnConnection.Name = "btnConnection"
        '
        'btnTabSetup
        '
        Me.btnTabSetup.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnTabSetup.Appearance.Options.UseFont = True
        Me.btnTabSetup.Caption = "Tab Setup"
        Me.btnTabSetup.Id = 10
        Me.btnTabSetup.LargeGlyph = Global.iGuide.My.Resources.Resources.Tabs
        Me.btnTabSetup.Name = "btnTabSetup"
        '
        'btnOption
        '
        Me.btnOption.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnOption.Appearance.Options.UseFont = True
        Me.btnOption.Caption = "Options"
        Me.btnOption.Id = 11
        Me.btnOption.LargeGlyph = Global.iGuide.My.Resources.Resources.Settings
        Me.btnOption.Name = "btnOption"
        '
        'btnReport
        '
        Me.btnReport.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnReport.Appearance.Options.UseFont = True
        Me.btnReport.Caption = "Reports"
        Me.btnReport.Id = 15
        Me.btnReport.LargeGlyph = Global.iGuide.My.Resources.Resources.Reports
        Me.btnReport.Name = "btnReport"
        '
        'btnClose
        '
        Me.btnClose.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.btnClose.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnClose.Appearance.Options.UseFont = True
        Me.btnClose.Caption = "Close"
        Me.btnClose.Glyph = Global.iGuide.My.Resources.Resources.Close
        Me.btnClose.Id = 4
        Me.btnClose.Name = "btnClose"
        '
        'btnAbout
        '
        Me.btnAbout.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.btnAbout.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnAbout.Appearance.Options.UseFont = True
        Me.btnAbout.Caption = "About"
        Me.btnAbout.Glyph = Global.iGuide.My.Resources.Resources.WWW
        Me.btnAbout.Id = 9
        Me.btnAbout.Name = "btnAbout"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(855, 56)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 622)
        Me.barDockControlBottom.Size = New System.Drawing.Size(855, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 56)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 566)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(855, 56)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 566)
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
        'lblBottomGap
        '
        Me.lblBottomGap.Location = New System.Drawing.Point(12, 308)
        Me.lblBottomGap.Name = "lblBottomGap"
        Me.lblBottomGap.Size = New System.Drawing.Size(0, 13)
        Me.lblBottomGap.TabIndex = 24
        '
        'tabDashboardTest
        '
        Me.tabDashboardTest.Location = New System.Drawing.Point(12, 329)
        Me.tabDashboardTest.Name = "tabDashboardTest"
        Me.tabDashboardTest.SelectedTabPage = Me.XtraTabPage2
        Me.tabDashboardTest.Size = New System.Drawing.Size(375, 221)
        Me.tabDashboardTest.TabIndex = 29
        Me.tabDashboardTest.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage2, Me.XtraTabPage1})
        Me.tabDashboardTest.Visible = False
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(372, 195)
        Me.XtraTabPage2.Text = "XtraTabPage2"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(372, 195)
        Me.XtraTabPage1.Text = "XtraTabPage1"
        '
        'chtDashboard
        '
        XYDiagram5.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XYDiagram5.AxisX.Range.SideMarginsEnabled = True
        XYDiagram5.AxisX.VisibleInPanesSerializable = "-1"
        XYDiagram5.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XYDiagram5.AxisY.Range.SideMarginsEnabled = True
        XYDiagram5.AxisY.VisibleInPanesSerializable = "-1"
        Me.chtDashboard.Diagram = XYDiagram5
        Me.chtDashboard.Location = New System.Drawing.Point(394, 73)
        Me.chtDashboard.Name = "chtDashboard"
        SideBySideBarSeriesLabel7.LineVisible = True
        Series6.Label = SideBySideBarSeriesLabel7
        Series6.Name = "Series 1"
        SideBySideBarSeriesLabel9.LineVisible = True
        Series8.Label = SideBySideBarSeriesLabel9
        Series8.Name = "Series 2"
        Me.chtDashboard.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series6, Series8}
        SideBySideBarSeriesLabel10.LineVisible = True
        Me.chtDashboard.SeriesTemplate.Label = SideBySideBarSeriesLabel10
        Me.chtDashboard.Size = New System.Drawing.Size(333, 248)
        Me.chtDashboard.TabIndex = 34
        Me.chtDashboard.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditPanelMenuItem, Me.RefreshPanelMenuItem, Me.ExportPanelMenuItem, Me.PrintPanelMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(172, 92)
        '
        'EditPanelMenuItem
        '
        Me.EditPanelMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.EditPanelMenuItem.Image = Global.iGuide.My.Resources.Resources.MenuPanelSetting
        Me.EditPanelMenuItem.Name = "EditPanelMenuItem"
        Me.EditPanelMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.EditPanelMenuItem.Text = "Edit Panel Settings"
        '
        'RefreshPanelMenuItem
        '
        Me.RefreshPanelMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.RefreshPanelMenuItem.Image = Global.iGuide.My.Resources.Resources.MenuRefresh
        Me.RefreshPanelMenuItem.Name = "RefreshPanelMenuItem"
        Me.RefreshPanelMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.RefreshPanelMenuItem.Text = "Refresh Panel"
        '
        'ExportPanelMenuItem
        '
        Me.ExportPanelMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ExportPanelMenuItem.Image = Global.iGuide.My.Resources.Resources.MenuExport
        Me.ExportPanelMenuItem.Name = "ExportPanelMenuItem"
        Me.ExportPanelMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.ExportPanelMenuItem.Text = "Export Panel"
        '
        'PrintPanelMenuItem
        '
        Me.PrintPanelMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PrintPanelMenuItem.Image = Global.iGuide.My.Resources.Resources.PrintMenu
        Me.PrintPanelMenuItem.Name = "PrintPanelMenuItem"
        Me.PrintPanelMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.PrintPanelMenuItem.Text = "Print Panel"
        '
        'pivotGridDashboard
        '
        Me.pivotGridDashboard.Fields.AddRange(New DevExpress.XtraPivotGrid.PivotGridField() {Me.PivotGridField1, Me.PivotGridField2})
        Me.pivotGridDashboard.Location = New System.Drawing.Point(394, 350)
        Me.pivotGridDashboard.Name = "pivotGridDashboard"
        Me.pivotGridDashboard.Size = New System.Drawing.Size(333, 200)
        Me.pivotGridDashboard.TabIndex = 39
        Me.pivotGridDashboard.Visible = False
        '
        'PivotGridField1
        '
        Me.PivotGridField1.Area = DevExpress.XtraPivotGrid.PivotArea.ColumnArea
        Me.PivotGridField1.AreaIndex = 0
        Me.PivotGridField1.Name = "PivotGridField1"
        '
        'PivotGridField2
        '
        Me.PivotGridField2.Area = DevExpress.XtraPivotGrid.PivotArea.ColumnArea
        Me.PivotGridField2.AreaIndex = 1
        Me.PivotGridField2.Name = "PivotGridField2"
        '
        'Dashboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(855, 622)
        Me.Controls.Add(Me.pivotGridDashboard)
        Me.Controls.Add(Me.chtDashboard)
        Me.Controls.Add(Me.tabDashboardTest)
        Me.Controls.Add(Me.lblBottomGap)
        Me.Controls.Add(Me.gridDashboard)
        Me.Controls.Add(Me.lblLine)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(542, 294)
        Me.LookAndFeel.SkinName = "braneTra Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MinimumSize = New System.Drawing.Size(323, 329)
        Me.Name = "Dashboard"
        Me.Text = "iGuide by braneTra™"
        CType(Me.gridDashboard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvwDashboard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabDashboardTest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDashboardTest.ResumeLayout(False)
        CType(XYDiagram5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chtDashboard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.pivotGridDashboard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gridDashboard As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvwDashboard As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDashboard As DevExpress.XtraBars.Bar
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents btnRefresh As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnPanelLayout As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnConnection As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnClose As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnNew As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnManage As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lblLine As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAbout As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents lblBottomGap As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnTabSetup As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents tabDashboardTest As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents btnOption As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents chtDashboard As DevExpress.XtraCharts.ChartControl
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RefreshPanelMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditPanelMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportPanelMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPanelMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnReport As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents pivotGridDashboard As DevExpress.XtraPivotGrid.PivotGridControl
    Friend WithEvents PivotGridField1 As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents PivotGridField2 As DevExpress.XtraPivotGrid.PivotGridField

End Class
