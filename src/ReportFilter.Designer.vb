<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportFilter
    Inherits iGuide._base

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
        Me.components = New System.ComponentModel.Container
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportFilter))
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDashboardSettings = New DevExpress.XtraBars.Bar
        Me.btnFilter = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnClose = New DevExpress.XtraBars.BarLargeButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.tabReportFilter = New DevExpress.XtraTab.XtraTabControl
        Me.pgeReportFilter = New DevExpress.XtraTab.XtraTabPage
        Me.grdFilter = New DevExpress.XtraGrid.GridControl
        Me.gvwFilter = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.repColumnNameComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colDataType = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repDataTypeComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.colCondition = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repConditionComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.colCriteria = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCriteria2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colJoin = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repJoinComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.colSort = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colReportName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repDateEdit = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.colColumn = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repColumnComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabReportFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabReportFilter.SuspendLayout()
        Me.pgeReportFilter.SuspendLayout()
        CType(Me.grdFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvwFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repColumnNameComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repDataTypeComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repConditionComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repJoinComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repDateEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repDateEdit.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repColumnComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnFilter, Me.btnClose})
        Me.BarManager1.MainMenu = Me.barDashboardSettings
        Me.BarManager1.MaxItemId = 24
        '
        'barDashboardSettings
        '
        Me.barDashboardSettings.BarName = "Main menu"
        Me.barDashboardSettings.DockCol = 0
        Me.barDashboardSettings.DockRow = 0
        Me.barDashboardSettings.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barDashboardSettings.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnFilter), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Caption, Me.btnClose, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.barDashboardSettings.OptionsBar.AllowQuickCustomization = False
        Me.barDashboardSettings.OptionsBar.DisableCustomization = True
        Me.barDashboardSettings.OptionsBar.DrawDragBorder = False
        Me.barDashboardSettings.OptionsBar.MultiLine = True
        Me.barDashboardSettings.OptionsBar.UseWholeRow = True
        Me.barDashboardSettings.Text = "Main menu"
        '
        'btnFilter
        '
        Me.btnFilter.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnFilter.Appearance.Options.UseFont = True
        Me.btnFilter.Caption = "Filter"
        Me.btnFilter.Id = 3
        Me.btnFilter.LargeGlyph = My.Resources.Resources.FilterReport
        Me.btnFilter.Name = "btnFilter"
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
        Me.barDockControlTop.Size = New System.Drawing.Size(687, 56)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 352)
        Me.barDockControlBottom.Size = New System.Drawing.Size(687, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 56)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 296)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(687, 56)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 296)
        '
        'tabReportFilter
        '
        Me.tabReportFilter.Location = New System.Drawing.Point(5, 62)
        Me.tabReportFilter.Name = "tabReportFilter"
        Me.tabReportFilter.SelectedTabPage = Me.pgeReportFilter
        Me.tabReportFilter.Size = New System.Drawing.Size(677, 286)
        Me.tabReportFilter.TabIndex = 158
        Me.tabReportFilter.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.pgeReportFilter})
        '
        'pgeReportFilter
        '
        Me.pgeReportFilter.Controls.Add(Me.grdFilter)
        Me.pgeReportFilter.Name = "pgeReportFilter"
        Me.pgeReportFilter.Size = New System.Drawing.Size(674, 260)
        Me.pgeReportFilter.Text = "Report Filter"
        '
        'grdFilter
        '
        Me.grdFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdFilter.Location = New System.Drawing.Point(3, 3)
        Me.grdFilter.MainView = Me.gvwFilter
        Me.grdFilter.Name = "grdFilter"
        Me.grdFilter.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repConditionComboBox, Me.repJoinComboBox, Me.repColumnNameComboBox, Me.repDataTypeComboBox, Me.repDateEdit, Me.repColumnComboBox})
        Me.grdFilter.Size = New System.Drawing.Size(666, 257)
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
        Me.gvwFilter.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowOnlyInEditor
        '
        'repColumnNameComboBox
        '
        Me.repColumnNameComboBox.AutoHeight = False
        Me.repColumnNameComboBox.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.repColumnNameComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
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
        'colDataType
        '
        Me.colDataType.AppearanceCell.Options.UseTextOptions = True
        Me.colDataType.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colDataType.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataType.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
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
        Me.repDataTypeComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.repDataTypeComboBox.DropDownRows = 35
        Me.repDataTypeComboBox.Items.AddRange(New Object() {"Text", "Date", "Number", "Boolean"})
        Me.repDataTypeComboBox.Name = "repDataTypeComboBox"
        Me.repDataTypeComboBox.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'colCondition
        '
        Me.colCondition.AppearanceCell.Options.UseTextOptions = True
        Me.colCondition.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colCondition.AppearanceHeader.Options.UseTextOptions = True
        Me.colCondition.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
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
        Me.repConditionComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.repConditionComboBox.DropDownRows = 35
        Me.repConditionComboBox.Name = "repConditionComboBox"
        Me.repConditionComboBox.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'colCriteria
        '
        Me.colCriteria.AppearanceCell.Options.UseTextOptions = True
        Me.colCriteria.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colCriteria.AppearanceHeader.Options.UseTextOptions = True
        Me.colCriteria.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colCriteria.Caption = "Criteria"
        Me.colCriteria.FieldName = "strCriteria"
        Me.colCriteria.Name = "colCriteria"
        Me.colCriteria.OptionsColumn.FixedWidth = True
        Me.colCriteria.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.colCriteria.Visible = True
        Me.colCriteria.VisibleIndex = 3
        Me.colCriteria.Width = 100
        '
        'colCriteria2
        '
        Me.colCriteria2.AppearanceCell.Options.UseTextOptions = True
        Me.colCriteria2.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colCriteria2.AppearanceHeader.Options.UseTextOptions = True
        Me.colCriteria2.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colCriteria2.Caption = "Criteria Between"
        Me.colCriteria2.FieldName = "strCriteria2"
        Me.colCriteria2.Name = "colCriteria2"
        Me.colCriteria2.OptionsColumn.FixedWidth = True
        Me.colCriteria2.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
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
        Me.repJoinComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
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
        Me.colSort.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count)})
        '
        'colReportName
        '
        Me.colReportName.AppearanceCell.Options.UseTextOptions = True
        Me.colReportName.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colReportName.AppearanceHeader.Options.UseTextOptions = True
        Me.colReportName.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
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
        'repDateEdit
        '
        Me.repDateEdit.AutoHeight = False
        Me.repDateEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("repDateEdit.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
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
        'colColumn
        '
        Me.colColumn.AppearanceCell.Options.UseTextOptions = True
        Me.colColumn.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colColumn.AppearanceHeader.Options.UseTextOptions = True
        Me.colColumn.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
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
        Me.repColumnComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.repColumnComboBox.Name = "repColumnComboBox"
        '
        'ReportFilter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(687, 352)
        Me.Controls.Add(Me.tabReportFilter)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "braneTra Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "ReportFilter"
        Me.Text = "Report Filter"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabReportFilter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabReportFilter.ResumeLayout(False)
        Me.pgeReportFilter.ResumeLayout(False)
        CType(Me.grdFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvwFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repColumnNameComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repDataTypeComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repConditionComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repJoinComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repDateEdit.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repDateEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repColumnComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDashboardSettings As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents btnFilter As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnClose As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents tabReportFilter As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents pgeReportFilter As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents grdFilter As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvwFilter As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents repColumnNameComboBox As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colDataType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents repDataTypeComboBox As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents colCondition As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents repConditionComboBox As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents colCriteria As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCriteria2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colJoin As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents repJoinComboBox As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents colSort As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colReportName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents repDateEdit As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents colColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents repColumnComboBox As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
End Class
