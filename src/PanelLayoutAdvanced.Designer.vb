<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelLayoutAdvanced
    Inherits _base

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
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelLayoutAdvanced))
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.RepositoryItemComboBox4 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.btnOk = New DevExpress.XtraEditors.SimpleButton
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.colstrUserID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colstrPanelName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colintColumn = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colintSort = New DevExpress.XtraGrid.Columns.GridColumn
        Me.tabColumnSetup = New DevExpress.XtraTab.XtraTabControl
        Me.tabColumn1 = New DevExpress.XtraTab.XtraTabPage
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.gvwColumn1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colRow = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repDeleteButton1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.colPanelName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repPanelNameComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.colWidth = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colHeight = New DevExpress.XtraGrid.Columns.GridColumn
        Me.lblUp1 = New DevExpress.XtraEditors.LabelControl
        Me.lblDown1 = New DevExpress.XtraEditors.LabelControl
        Me.btnDown1 = New DevExpress.XtraEditors.SimpleButton
        Me.btnUp1 = New DevExpress.XtraEditors.SimpleButton
        Me.lblPixels1 = New DevExpress.XtraEditors.LabelControl
        Me.tabColumn2 = New DevExpress.XtraTab.XtraTabPage
        Me.lblPixel2 = New DevExpress.XtraEditors.LabelControl
        Me.lblUp2 = New DevExpress.XtraEditors.LabelControl
        Me.lblDown2 = New DevExpress.XtraEditors.LabelControl
        Me.btnDown2 = New DevExpress.XtraEditors.SimpleButton
        Me.btnUp2 = New DevExpress.XtraEditors.SimpleButton
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl
        Me.gvwColumn2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colRow2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repDeleteButton2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.colPanelName2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repPanelNameComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.colWidth2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colHeight2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.tabColumn3 = New DevExpress.XtraTab.XtraTabPage
        Me.lblPixel3 = New DevExpress.XtraEditors.LabelControl
        Me.GridControl3 = New DevExpress.XtraGrid.GridControl
        Me.gvwColumn3 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colRow3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repDeleteButton3 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.colPanelName3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repPanelNameComboBox3 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.colWidth3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colHeight3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.lblUp3 = New DevExpress.XtraEditors.LabelControl
        Me.lblDown3 = New DevExpress.XtraEditors.LabelControl
        Me.btnDown3 = New DevExpress.XtraEditors.SimpleButton
        Me.btnUp3 = New DevExpress.XtraEditors.SimpleButton
        Me.tabColumn4 = New DevExpress.XtraTab.XtraTabPage
        Me.GridControl4 = New DevExpress.XtraGrid.GridControl
        Me.gvwColumn4 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.lblUp4 = New DevExpress.XtraEditors.LabelControl
        Me.lblDown4 = New DevExpress.XtraEditors.LabelControl
        Me.btnDown4 = New DevExpress.XtraEditors.SimpleButton
        Me.btnUp4 = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddNewPanel = New DevExpress.XtraEditors.SimpleButton
        Me.lblTabName = New DevExpress.XtraEditors.LabelControl
        Me.txtTabName = New DevExpress.XtraEditors.TextEdit
        Me.txtFiscalYear = New DevExpress.XtraEditors.TextEdit
        Me.lblFiscalYear = New DevExpress.XtraEditors.LabelControl
        CType(Me.RepositoryItemComboBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabColumnSetup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabColumnSetup.SuspendLayout()
        Me.tabColumn1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvwColumn1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repDeleteButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repPanelNameComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabColumn2.SuspendLayout()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvwColumn2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repDeleteButton2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repPanelNameComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabColumn3.SuspendLayout()
        CType(Me.GridControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvwColumn3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repDeleteButton3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repPanelNameComboBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabColumn4.SuspendLayout()
        CType(Me.GridControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvwColumn4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTabName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFiscalYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RepositoryItemComboBox4
        '
        Me.RepositoryItemComboBox4.AutoHeight = False
        SerializableAppearanceObject1.Options.UseTextOptions = True
        SerializableAppearanceObject1.TextOptions.HotkeyPrefix = DevExpress.Utils.HKeyPrefix.Show
        Me.RepositoryItemComboBox4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(2, DevExpress.XtraEditors.Controls.ButtonPredefines), "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, False), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox4.DropDownRows = 35
        Me.RepositoryItemComboBox4.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Standard
        Me.RepositoryItemComboBox4.Name = "RepositoryItemComboBox4"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(2, DevExpress.XtraEditors.Controls.ButtonPredefines), "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, False), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(283, 416)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(364, 416)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'colstrUserID
        '
        Me.colstrUserID.Caption = "User Name"
        Me.colstrUserID.FieldName = "strUserID"
        Me.colstrUserID.Name = "colstrUserID"
        '
        'colstrPanelName
        '
        Me.colstrPanelName.Caption = "Panel Name"
        Me.colstrPanelName.FieldName = "strPanelName"
        Me.colstrPanelName.Name = "colstrPanelName"
        Me.colstrPanelName.Visible = True
        Me.colstrPanelName.VisibleIndex = 0
        Me.colstrPanelName.Width = 200
        '
        'colintColumn
        '
        Me.colintColumn.Caption = "Column"
        Me.colintColumn.FieldName = "intColumn"
        Me.colintColumn.Name = "colintColumn"
        Me.colintColumn.Visible = True
        Me.colintColumn.VisibleIndex = 1
        '
        'colintSort
        '
        Me.colintSort.Caption = "Sort"
        Me.colintSort.FieldName = "intSort"
        Me.colintSort.Name = "colintSort"
        Me.colintSort.Visible = True
        Me.colintSort.VisibleIndex = 2
        '
        'tabColumnSetup
        '
        Me.tabColumnSetup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabColumnSetup.Location = New System.Drawing.Point(12, 49)
        Me.tabColumnSetup.Name = "tabColumnSetup"
        Me.tabColumnSetup.SelectedTabPage = Me.tabColumn1
        Me.tabColumnSetup.Size = New System.Drawing.Size(427, 361)
        Me.tabColumnSetup.TabIndex = 0
        Me.tabColumnSetup.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabColumn1, Me.tabColumn2, Me.tabColumn3, Me.tabColumn4})
        '
        'tabColumn1
        '
        Me.tabColumn1.Controls.Add(Me.GridControl1)
        Me.tabColumn1.Controls.Add(Me.lblUp1)
        Me.tabColumn1.Controls.Add(Me.lblDown1)
        Me.tabColumn1.Controls.Add(Me.btnDown1)
        Me.tabColumn1.Controls.Add(Me.btnUp1)
        Me.tabColumn1.Controls.Add(Me.lblPixels1)
        Me.tabColumn1.Name = "tabColumn1"
        Me.tabColumn1.Size = New System.Drawing.Size(424, 334)
        Me.tabColumn1.Text = "Column 1"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(25, 60)
        Me.GridControl1.MainView = Me.gvwColumn1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repPanelNameComboBox1, Me.repDeleteButton1})
        Me.GridControl1.Size = New System.Drawing.Size(357, 261)
        Me.GridControl1.TabIndex = 5
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvwColumn1})
        '
        'gvwColumn1
        '
        Me.gvwColumn1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colRow, Me.colPanelName, Me.colWidth, Me.colHeight})
        Me.gvwColumn1.GridControl = Me.GridControl1
        Me.gvwColumn1.Name = "gvwColumn1"
        Me.gvwColumn1.OptionsView.ShowGroupPanel = False
        Me.gvwColumn1.OptionsView.ShowIndicator = False
        Me.gvwColumn1.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'colRow
        '
        Me.colRow.AppearanceCell.Options.UseTextOptions = True
        Me.colRow.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colRow.AppearanceHeader.Options.UseTextOptions = True
        Me.colRow.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colRow.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colRow.Caption = "Row"
        Me.colRow.ColumnEdit = Me.repDeleteButton1
        Me.colRow.FieldName = "intRow"
        Me.colRow.Name = "colRow"
        Me.colRow.OptionsColumn.FixedWidth = True
        Me.colRow.Visible = True
        Me.colRow.VisibleIndex = 0
        Me.colRow.Width = 35
        '
        'repDeleteButton1
        '
        Me.repDeleteButton1.AutoHeight = False
        Me.repDeleteButton1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.repDeleteButton1.Name = "repDeleteButton1"
        '
        'colPanelName
        '
        Me.colPanelName.AppearanceCell.Options.UseTextOptions = True
        Me.colPanelName.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colPanelName.AppearanceHeader.Options.UseTextOptions = True
        Me.colPanelName.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colPanelName.Caption = "Panel Name"
        Me.colPanelName.ColumnEdit = Me.repPanelNameComboBox1
        Me.colPanelName.FieldName = "strPanelName"
        Me.colPanelName.Name = "colPanelName"
        Me.colPanelName.OptionsColumn.AllowSize = False
        Me.colPanelName.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colPanelName.OptionsFilter.AllowAutoFilter = False
        Me.colPanelName.OptionsFilter.AllowFilter = False
        Me.colPanelName.Visible = True
        Me.colPanelName.VisibleIndex = 1
        Me.colPanelName.Width = 238
        '
        'repPanelNameComboBox1
        '
        Me.repPanelNameComboBox1.AutoHeight = False
        SerializableAppearanceObject4.Options.UseTextOptions = True
        SerializableAppearanceObject4.TextOptions.HotkeyPrefix = DevExpress.Utils.HKeyPrefix.Show
        Me.repPanelNameComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, False, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repPanelNameComboBox1.DropDownRows = 35
        Me.repPanelNameComboBox1.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Standard
        Me.repPanelNameComboBox1.Name = "repPanelNameComboBox1"
        '
        'colWidth
        '
        Me.colWidth.AppearanceCell.Options.UseTextOptions = True
        Me.colWidth.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colWidth.AppearanceHeader.Options.UseTextOptions = True
        Me.colWidth.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colWidth.Caption = "Width"
        Me.colWidth.FieldName = "intWidth"
        Me.colWidth.Name = "colWidth"
        Me.colWidth.OptionsColumn.FixedWidth = True
        Me.colWidth.Visible = True
        Me.colWidth.VisibleIndex = 2
        Me.colWidth.Width = 40
        '
        'colHeight
        '
        Me.colHeight.AppearanceCell.Options.UseTextOptions = True
        Me.colHeight.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colHeight.AppearanceHeader.Options.UseTextOptions = True
        Me.colHeight.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colHeight.Caption = "Height"
        Me.colHeight.FieldName = "intHeight"
        Me.colHeight.Name = "colHeight"
        Me.colHeight.OptionsColumn.FixedWidth = True
        Me.colHeight.Visible = True
        Me.colHeight.VisibleIndex = 3
        Me.colHeight.Width = 40
        '
        'lblUp1
        '
        Me.lblUp1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUp1.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblUp1.Appearance.Options.UseFont = True
        Me.lblUp1.Appearance.Options.UseTextOptions = True
        Me.lblUp1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblUp1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblUp1.Location = New System.Drawing.Point(388, 106)
        Me.lblUp1.Name = "lblUp1"
        Me.lblUp1.Size = New System.Drawing.Size(25, 11)
        Me.lblUp1.TabIndex = 70
        Me.lblUp1.Text = "Up"
        '
        'lblDown1
        '
        Me.lblDown1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDown1.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblDown1.Appearance.Options.UseFont = True
        Me.lblDown1.Appearance.Options.UseTextOptions = True
        Me.lblDown1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDown1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblDown1.Location = New System.Drawing.Point(388, 154)
        Me.lblDown1.Name = "lblDown1"
        Me.lblDown1.Size = New System.Drawing.Size(25, 11)
        Me.lblDown1.TabIndex = 69
        Me.lblDown1.Text = "Down"
        '
        'btnDown1
        '
        Me.btnDown1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDown1.Image = Global.iGuide.My.Resources.Resources.Down
        Me.btnDown1.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDown1.Location = New System.Drawing.Point(388, 130)
        Me.btnDown1.Name = "btnDown1"
        Me.btnDown1.Size = New System.Drawing.Size(25, 23)
        Me.btnDown1.TabIndex = 68
        Me.btnDown1.Text = "OK"
        '
        'btnUp1
        '
        Me.btnUp1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUp1.Image = Global.iGuide.My.Resources.Resources.Up
        Me.btnUp1.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnUp1.Location = New System.Drawing.Point(388, 82)
        Me.btnUp1.Name = "btnUp1"
        Me.btnUp1.Size = New System.Drawing.Size(25, 23)
        Me.btnUp1.TabIndex = 67
        Me.btnUp1.Text = "OK"
        '
        'lblPixels1
        '
        Me.lblPixels1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPixels1.Appearance.Options.UseTextOptions = True
        Me.lblPixels1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblPixels1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblPixels1.Location = New System.Drawing.Point(25, 9)
        Me.lblPixels1.Name = "lblPixels1"
        Me.lblPixels1.Size = New System.Drawing.Size(357, 39)
        Me.lblPixels1.TabIndex = 66
        Me.lblPixels1.Text = resources.GetString("lblPixels1.Text")
        '
        'tabColumn2
        '
        Me.tabColumn2.Controls.Add(Me.lblPixel2)
        Me.tabColumn2.Controls.Add(Me.lblUp2)
        Me.tabColumn2.Controls.Add(Me.lblDown2)
        Me.tabColumn2.Controls.Add(Me.btnDown2)
        Me.tabColumn2.Controls.Add(Me.btnUp2)
        Me.tabColumn2.Controls.Add(Me.GridControl2)
        Me.tabColumn2.Name = "tabColumn2"
        Me.tabColumn2.Size = New System.Drawing.Size(424, 334)
        Me.tabColumn2.Text = "Column 2"
        '
        'lblPixel2
        '
        Me.lblPixel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPixel2.Appearance.Options.UseTextOptions = True
        Me.lblPixel2.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblPixel2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblPixel2.Location = New System.Drawing.Point(25, 9)
        Me.lblPixel2.Name = "lblPixel2"
        Me.lblPixel2.Size = New System.Drawing.Size(357, 39)
        Me.lblPixel2.TabIndex = 67
        Me.lblPixel2.Text = resources.GetString("lblPixel2.Text")
        '
        'lblUp2
        '
        Me.lblUp2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUp2.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblUp2.Appearance.Options.UseFont = True
        Me.lblUp2.Appearance.Options.UseTextOptions = True
        Me.lblUp2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblUp2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblUp2.Location = New System.Drawing.Point(388, 106)
        Me.lblUp2.Name = "lblUp2"
        Me.lblUp2.Size = New System.Drawing.Size(25, 11)
        Me.lblUp2.TabIndex = 45
        Me.lblUp2.Text = "Up"
        '
        'lblDown2
        '
        Me.lblDown2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDown2.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblDown2.Appearance.Options.UseFont = True
        Me.lblDown2.Appearance.Options.UseTextOptions = True
        Me.lblDown2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDown2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblDown2.Location = New System.Drawing.Point(388, 154)
        Me.lblDown2.Name = "lblDown2"
        Me.lblDown2.Size = New System.Drawing.Size(25, 11)
        Me.lblDown2.TabIndex = 44
        Me.lblDown2.Text = "Down"
        '
        'btnDown2
        '
        Me.btnDown2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDown2.Image = Global.iGuide.My.Resources.Resources.Down
        Me.btnDown2.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDown2.Location = New System.Drawing.Point(388, 130)
        Me.btnDown2.Name = "btnDown2"
        Me.btnDown2.Size = New System.Drawing.Size(25, 23)
        Me.btnDown2.TabIndex = 43
        Me.btnDown2.Text = "OK"
        '
        'btnUp2
        '
        Me.btnUp2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUp2.Image = Global.iGuide.My.Resources.Resources.Up
        Me.btnUp2.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnUp2.Location = New System.Drawing.Point(388, 82)
        Me.btnUp2.Name = "btnUp2"
        Me.btnUp2.Size = New System.Drawing.Size(25, 23)
        Me.btnUp2.TabIndex = 42
        Me.btnUp2.Text = "OK"
        '
        'GridControl2
        '
        Me.GridControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl2.Location = New System.Drawing.Point(25, 60)
        Me.GridControl2.MainView = Me.gvwColumn2
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repPanelNameComboBox2, Me.repDeleteButton2})
        Me.GridControl2.Size = New System.Drawing.Size(357, 261)
        Me.GridControl2.TabIndex = 2
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvwColumn2})
        '
        'gvwColumn2
        '
        Me.gvwColumn2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colRow2, Me.colPanelName2, Me.colWidth2, Me.colHeight2})
        Me.gvwColumn2.GridControl = Me.GridControl2
        Me.gvwColumn2.Name = "gvwColumn2"
        Me.gvwColumn2.OptionsView.ShowGroupPanel = False
        Me.gvwColumn2.OptionsView.ShowIndicator = False
        Me.gvwColumn2.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'colRow2
        '
        Me.colRow2.AppearanceCell.Options.UseTextOptions = True
        Me.colRow2.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colRow2.AppearanceHeader.Options.UseTextOptions = True
        Me.colRow2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colRow2.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colRow2.Caption = "Row"
        Me.colRow2.ColumnEdit = Me.repDeleteButton2
        Me.colRow2.FieldName = "intRow"
        Me.colRow2.Name = "colRow2"
        Me.colRow2.OptionsColumn.FixedWidth = True
        Me.colRow2.OptionsColumn.ReadOnly = True
        Me.colRow2.OptionsColumn.TabStop = False
        Me.colRow2.Visible = True
        Me.colRow2.VisibleIndex = 0
        Me.colRow2.Width = 35
        '
        'repDeleteButton2
        '
        Me.repDeleteButton2.AutoHeight = False
        Me.repDeleteButton2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, "", Nothing, Nothing, True)})
        Me.repDeleteButton2.Name = "repDeleteButton2"
        '
        'colPanelName2
        '
        Me.colPanelName2.AppearanceCell.Options.UseTextOptions = True
        Me.colPanelName2.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colPanelName2.AppearanceHeader.Options.UseTextOptions = True
        Me.colPanelName2.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colPanelName2.Caption = "Panel Name"
        Me.colPanelName2.ColumnEdit = Me.repPanelNameComboBox2
        Me.colPanelName2.FieldName = "strPanelName"
        Me.colPanelName2.Name = "colPanelName2"
        Me.colPanelName2.OptionsColumn.AllowSize = False
        Me.colPanelName2.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colPanelName2.OptionsFilter.AllowAutoFilter = False
        Me.colPanelName2.OptionsFilter.AllowFilter = False
        Me.colPanelName2.Visible = True
        Me.colPanelName2.VisibleIndex = 1
        Me.colPanelName2.Width = 238
        '
        'repPanelNameComboBox2
        '
        Me.repPanelNameComboBox2.AutoHeight = False
        SerializableAppearanceObject6.Options.UseTextOptions = True
        SerializableAppearanceObject6.TextOptions.HotkeyPrefix = DevExpress.Utils.HKeyPrefix.Show
        Me.repPanelNameComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(2, DevExpress.XtraEditors.Controls.ButtonPredefines), "", -1, True, False, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject6, "", Nothing, Nothing, False), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repPanelNameComboBox2.DropDownRows = 35
        Me.repPanelNameComboBox2.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Standard
        Me.repPanelNameComboBox2.Name = "repPanelNameComboBox2"
        '
        'colWidth2
        '
        Me.colWidth2.AppearanceCell.Options.UseTextOptions = True
        Me.colWidth2.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colWidth2.AppearanceHeader.Options.UseTextOptions = True
        Me.colWidth2.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colWidth2.Caption = "Width"
        Me.colWidth2.FieldName = "intWidth"
        Me.colWidth2.Name = "colWidth2"
        Me.colWidth2.OptionsColumn.FixedWidth = True
        Me.colWidth2.Visible = True
        Me.colWidth2.VisibleIndex = 2
        Me.colWidth2.Width = 40
        '
        'colHeight2
        '
        Me.colHeight2.AppearanceCell.Options.UseTextOptions = True
        Me.colHeight2.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colHeight2.AppearanceHeader.Options.UseTextOptions = True
        Me.colHeight2.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colHeight2.Caption = "Height"
        Me.colHeight2.FieldName = "intHeight"
        Me.colHeight2.Name = "colHeight2"
        Me.colHeight2.OptionsColumn.FixedWidth = True
        Me.colHeight2.Visible = True
        Me.colHeight2.VisibleIndex = 3
        Me.colHeight2.Width = 40
        '
        'tabColumn3
        '
        Me.tabColumn3.Controls.Add(Me.lblPixel3)
        Me.tabColumn3.Controls.Add(Me.GridControl3)
        Me.tabColumn3.Controls.Add(Me.lblUp3)
        Me.tabColumn3.Controls.Add(Me.lblDown3)
        Me.tabColumn3.Controls.Add(Me.btnDown3)
        Me.tabColumn3.Controls.Add(Me.btnUp3)
        Me.tabColumn3.Name = "tabColumn3"
        Me.tabColumn3.Size = New System.Drawing.Size(424, 334)
        Me.tabColumn3.Text = "Column 3"
        '
        'lblPixel3
        '
        Me.lblPixel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPixel3.Appearance.Options.UseTextOptions = True
        Me.lblPixel3.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblPixel3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblPixel3.Location = New System.Drawing.Point(25, 9)
        Me.lblPixel3.Name = "lblPixel3"
        Me.lblPixel3.Size = New System.Drawing.Size(357, 39)
        Me.lblPixel3.TabIndex = 67
        Me.lblPixel3.Text = resources.GetString("lblPixel3.Text")
        '
        'GridControl3
        '
        Me.GridControl3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl3.Location = New System.Drawing.Point(25, 60)
        Me.GridControl3.MainView = Me.gvwColumn3
        Me.GridControl3.Name = "GridControl3"
        Me.GridControl3.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repPanelNameComboBox3, Me.repDeleteButton3})
        Me.GridControl3.Size = New System.Drawing.Size(357, 261)
        Me.GridControl3.TabIndex = 2
        Me.GridControl3.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvwColumn3})
        '
        'gvwColumn3
        '
        Me.gvwColumn3.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colRow3, Me.colPanelName3, Me.colWidth3, Me.colHeight3})
        Me.gvwColumn3.GridControl = Me.GridControl3
        Me.gvwColumn3.Name = "gvwColumn3"
        Me.gvwColumn3.OptionsView.ShowGroupPanel = False
        Me.gvwColumn3.OptionsView.ShowIndicator = False
        Me.gvwColumn3.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'colRow3
        '
        Me.colRow3.AppearanceCell.Options.UseTextOptions = True
        Me.colRow3.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colRow3.AppearanceHeader.Options.UseTextOptions = True
        Me.colRow3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colRow3.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colRow3.Caption = "Row"
        Me.colRow3.ColumnEdit = Me.repDeleteButton3
        Me.colRow3.FieldName = "intRow"
        Me.colRow3.Name = "colRow3"
        Me.colRow3.OptionsColumn.FixedWidth = True
        Me.colRow3.Visible = True
        Me.colRow3.VisibleIndex = 0
        Me.colRow3.Width = 35
        '
        'repDeleteButton3
        '
        Me.repDeleteButton3.AutoHeight = False
        Me.repDeleteButton3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject7, "", Nothing, Nothing, True)})
        Me.repDeleteButton3.Name = "repDeleteButton3"
        '
        'colPanelName3
        '
        Me.colPanelName3.AppearanceCell.Options.UseTextOptions = True
        Me.colPanelName3.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colPanelName3.AppearanceHeader.Options.UseTextOptions = True
        Me.colPanelName3.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colPanelName3.Caption = "Panel Name"
        Me.colPanelName3.ColumnEdit = Me.repPanelNameComboBox3
        Me.colPanelName3.FieldName = "strPanelName"
        Me.colPanelName3.Name = "colPanelName3"
        Me.colPanelName3.OptionsColumn.AllowSize = False
        Me.colPanelName3.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colPanelName3.OptionsFilter.AllowAutoFilter = False
        Me.colPanelName3.OptionsFilter.AllowFilter = False
        Me.colPanelName3.Visible = True
        Me.colPanelName3.VisibleIndex = 1
        Me.colPanelName3.Width = 203
        '
        'repPanelNameComboBox3
        '
        Me.repPanelNameComboBox3.AutoHeight = False
        SerializableAppearanceObject8.Options.UseTextOptions = True
        SerializableAppearanceObject8.TextOptions.HotkeyPrefix = DevExpress.Utils.HKeyPrefix.Show
        Me.repPanelNameComboBox3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(2, DevExpress.XtraEditors.Controls.ButtonPredefines), "", -1, True, False, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject8, "", Nothing, Nothing, False), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repPanelNameComboBox3.DropDownRows = 35
        Me.repPanelNameComboBox3.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Standard
        Me.repPanelNameComboBox3.Name = "repPanelNameComboBox3"
        '
        'colWidth3
        '
        Me.colWidth3.AppearanceCell.Options.UseTextOptions = True
        Me.colWidth3.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colWidth3.AppearanceHeader.Options.UseTextOptions = True
        Me.colWidth3.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colWidth3.Caption = "Width"
        Me.colWidth3.FieldName = "intWidth"
        Me.colWidth3.Name = "colWidth3"
        Me.colWidth3.OptionsColumn.FixedWidth = True
        Me.colWidth3.Visible = True
        Me.colWidth3.VisibleIndex = 2
        Me.colWidth3.Width = 40
        '
        'colHeight3
        '
        Me.colHeight3.AppearanceCell.Options.UseTextOptions = True
        Me.colHeight3.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colHeight3.AppearanceHeader.Options.UseTextOptions = True
        Me.colHeight3.AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.colHeight3.Caption = "Height"
        Me.colHeight3.FieldName = "intHeight"
        Me.colHeight3.Name = "colHeight3"
        Me.colHeight3.OptionsColumn.FixedWidth = True
        Me.colHeight3.Visible = True
        Me.colHeight3.VisibleIndex = 3
        Me.colHeight3.Width = 40
        '
        'lblUp3
        '
        Me.lblUp3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUp3.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblUp3.Appearance.Options.UseFont = True
        Me.lblUp3.Appearance.Options.UseTextOptions = True
        Me.lblUp3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblUp3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblUp3.Location = New System.Drawing.Point(388, 106)
        Me.lblUp3.Name = "lblUp3"
        Me.lblUp3.Size = New System.Drawing.Size(25, 11)
        Me.lblUp3.TabIndex = 54
        Me.lblUp3.Text = "Up"
        '
        'lblDown3
        '
        Me.lblDown3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDown3.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblDown3.Appearance.Options.UseFont = True
        Me.lblDown3.Appearance.Options.UseTextOptions = True
        Me.lblDown3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDown3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblDown3.Location = New System.Drawing.Point(388, 154)
        Me.lblDown3.Name = "lblDown3"
        Me.lblDown3.Size = New System.Drawing.Size(25, 11)
        Me.lblDown3.TabIndex = 53
        Me.lblDown3.Text = "Down"
        '
        'btnDown3
        '
        Me.btnDown3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDown3.Image = Global.iGuide.My.Resources.Resources.Down
        Me.btnDown3.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDown3.Location = New System.Drawing.Point(388, 130)
        Me.btnDown3.Name = "btnDown3"
        Me.btnDown3.Size = New System.Drawing.Size(25, 23)
        Me.btnDown3.TabIndex = 52
        Me.btnDown3.Text = "OK"
        '
        'btnUp3
        '
        Me.btnUp3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUp3.Image = Global.iGuide.My.Resources.Resources.Up
        Me.btnUp3.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnUp3.Location = New System.Drawing.Point(388, 82)
        Me.btnUp3.Name = "btnUp3"
        Me.btnUp3.Size = New System.Drawing.Size(25, 23)
        Me.btnUp3.TabIndex = 51
        Me.btnUp3.Text = "OK"
        '
        'tabColumn4
        '
        Me.tabColumn4.Controls.Add(Me.GridControl4)
        Me.tabColumn4.Controls.Add(Me.lblUp4)
        Me.tabColumn4.Controls.Add(Me.lblDown4)
        Me.tabColumn4.Controls.Add(Me.btnDown4)
        Me.tabColumn4.Controls.Add(Me.btnUp4)
        Me.tabColumn4.Name = "tabColumn4"
        Me.tabColumn4.Size = New System.Drawing.Size(424, 334)
        Me.tabColumn4.Text = "Column 4"
        '
        'GridControl4
        '
        Me.GridControl4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl4.Location = New System.Drawing.Point(25, 60)
        Me.GridControl4.MainView = Me.gvwColumn4
        Me.GridControl4.Name = "GridControl4"
        Me.GridControl4.Size = New System.Drawing.Size(357, 261)
        Me.GridControl4.TabIndex = 2
        Me.GridControl4.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvwColumn4})
        '
        'gvwColumn4
        '
        Me.gvwColumn4.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn4})
        Me.gvwColumn4.GridControl = Me.GridControl4
        Me.gvwColumn4.Name = "gvwColumn4"
        Me.gvwColumn4.OptionsView.ShowGroupPanel = False
        Me.gvwColumn4.OptionsView.ShowIndicator = False
        Me.gvwColumn4.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Column 4"
        Me.GridColumn4.ColumnEdit = Me.RepositoryItemComboBox4
        Me.GridColumn4.FieldName = "strPanelName"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowSize = False
        Me.GridColumn4.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn4.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn4.OptionsFilter.AllowFilter = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 0
        '
        'lblUp4
        '
        Me.lblUp4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUp4.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblUp4.Appearance.Options.UseFont = True
        Me.lblUp4.Appearance.Options.UseTextOptions = True
        Me.lblUp4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblUp4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblUp4.Location = New System.Drawing.Point(388, 106)
        Me.lblUp4.Name = "lblUp4"
        Me.lblUp4.Size = New System.Drawing.Size(25, 11)
        Me.lblUp4.TabIndex = 76
        Me.lblUp4.Text = "Up"
        '
        'lblDown4
        '
        Me.lblDown4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDown4.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblDown4.Appearance.Options.UseFont = True
        Me.lblDown4.Appearance.Options.UseTextOptions = True
        Me.lblDown4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDown4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblDown4.Location = New System.Drawing.Point(388, 154)
        Me.lblDown4.Name = "lblDown4"
        Me.lblDown4.Size = New System.Drawing.Size(25, 11)
        Me.lblDown4.TabIndex = 75
        Me.lblDown4.Text = "Down"
        '
        'btnDown4
        '
        Me.btnDown4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDown4.Image = Global.iGuide.My.Resources.Resources.Down
        Me.btnDown4.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDown4.Location = New System.Drawing.Point(388, 130)
        Me.btnDown4.Name = "btnDown4"
        Me.btnDown4.Size = New System.Drawing.Size(25, 23)
        Me.btnDown4.TabIndex = 74
        Me.btnDown4.Text = "OK"
        '
        'btnUp4
        '
        Me.btnUp4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUp4.Image = Global.iGuide.My.Resources.Resources.Up
        Me.btnUp4.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnUp4.Location = New System.Drawing.Point(388, 82)
        Me.btnUp4.Name = "btnUp4"
        Me.btnUp4.Size = New System.Drawing.Size(25, 23)
        Me.btnUp4.TabIndex = 73
        Me.btnUp4.Text = "OK"
        '
        'btnAddNewPanel
        '
        Me.btnAddNewPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAddNewPanel.Location = New System.Drawing.Point(12, 416)
        Me.btnAddNewPanel.Name = "btnAddNewPanel"
        Me.btnAddNewPanel.Size = New System.Drawing.Size(93, 23)
        Me.btnAddNewPanel.TabIndex = 3
        Me.btnAddNewPanel.Text = "Add New Panel"
        '
        'lblTabName
        '
        Me.lblTabName.Location = New System.Drawing.Point(14, 14)
        Me.lblTabName.Name = "lblTabName"
        Me.lblTabName.Size = New System.Drawing.Size(48, 13)
        Me.lblTabName.TabIndex = 86
        Me.lblTabName.Text = "Tab Name"
        '
        'txtTabName
        '
        Me.txtTabName.EditValue = "Home"
        Me.txtTabName.Location = New System.Drawing.Point(72, 11)
        Me.txtTabName.Name = "txtTabName"
        Me.txtTabName.Properties.AllowFocused = False
        Me.txtTabName.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTabName.Properties.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.txtTabName.Properties.Appearance.Options.UseFont = True
        Me.txtTabName.Properties.Appearance.Options.UseForeColor = True
        Me.txtTabName.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.White
        Me.txtTabName.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtTabName.Properties.ReadOnly = True
        Me.txtTabName.Size = New System.Drawing.Size(155, 20)
        Me.txtTabName.TabIndex = 87
        Me.txtTabName.TabStop = False
        '
        'txtFiscalYear
        '
        Me.txtFiscalYear.EditValue = "10-01-2010 to 09-30-2011"
        Me.txtFiscalYear.Location = New System.Drawing.Point(291, 11)
        Me.txtFiscalYear.Name = "txtFiscalYear"
        Me.txtFiscalYear.Properties.AllowFocused = False
        Me.txtFiscalYear.Properties.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.txtFiscalYear.Properties.Appearance.Options.UseForeColor = True
        Me.txtFiscalYear.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.White
        Me.txtFiscalYear.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtFiscalYear.Properties.ReadOnly = True
        Me.txtFiscalYear.Size = New System.Drawing.Size(148, 20)
        Me.txtFiscalYear.TabIndex = 89
        Me.txtFiscalYear.TabStop = False
        '
        'lblFiscalYear
        '
        Me.lblFiscalYear.Location = New System.Drawing.Point(233, 14)
        Me.lblFiscalYear.Name = "lblFiscalYear"
        Me.lblFiscalYear.Size = New System.Drawing.Size(51, 13)
        Me.lblFiscalYear.TabIndex = 88
        Me.lblFiscalYear.Text = "Fiscal Year"
        '
        'PanelLayoutAdvanced
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(449, 452)
        Me.Controls.Add(Me.txtFiscalYear)
        Me.Controls.Add(Me.lblFiscalYear)
        Me.Controls.Add(Me.txtTabName)
        Me.Controls.Add(Me.lblTabName)
        Me.Controls.Add(Me.btnAddNewPanel)
        Me.Controls.Add(Me.tabColumnSetup)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "iRely Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MinimumSize = New System.Drawing.Size(465, 490)
        Me.Name = "PanelLayoutAdvanced"
        Me.Text = "Advanced Panel Layout"
        CType(Me.RepositoryItemComboBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabColumnSetup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabColumnSetup.ResumeLayout(False)
        Me.tabColumn1.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvwColumn1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repDeleteButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repPanelNameComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabColumn2.ResumeLayout(False)
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvwColumn2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repDeleteButton2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repPanelNameComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabColumn3.ResumeLayout(False)
        CType(Me.GridControl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvwColumn3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repDeleteButton3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repPanelNameComboBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabColumn4.ResumeLayout(False)
        CType(Me.GridControl4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvwColumn4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTabName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFiscalYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colstrUserID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colstrPanelName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colintColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colintSort As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents tabColumnSetup As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabColumn1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabColumn2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabColumn3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabColumn4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lblPixels1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvwColumn1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colPanelName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents repPanelNameComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents lblUp1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDown1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnDown1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUp1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblUp2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDown2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnDown2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUp2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvwColumn2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colPanelName2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents repPanelNameComboBox2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents GridControl3 As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvwColumn3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colPanelName3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents repPanelNameComboBox3 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents lblUp3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDown3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnDown3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUp3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridControl4 As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvwColumn4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lblUp4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDown4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnDown4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUp4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddNewPanel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblTabName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTabName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFiscalYear As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblFiscalYear As DevExpress.XtraEditors.LabelControl
    Friend WithEvents colWidth As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHeight As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWidth2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHeight2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRow2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents repDeleteButton2 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemComboBox4 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents colRow As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents repDeleteButton1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents lblPixel2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPixel3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents colRow3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWidth3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHeight3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents repDeleteButton3 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
End Class
