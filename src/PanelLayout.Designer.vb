Partial Class PanelLayout
    Inherits iGuide._base

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelLayout))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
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
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox11 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.lblUp1 = New DevExpress.XtraEditors.LabelControl
        Me.lblDown1 = New DevExpress.XtraEditors.LabelControl
        Me.btnDown1 = New DevExpress.XtraEditors.SimpleButton
        Me.btnUp1 = New DevExpress.XtraEditors.SimpleButton
        Me.lblPixels1 = New DevExpress.XtraEditors.LabelControl
        Me.lblColumnWidth1 = New DevExpress.XtraEditors.LabelControl
        Me.cboColumnWidth1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblDisplayColumns1 = New DevExpress.XtraEditors.LabelControl
        Me.cboDisplayColumns1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.tabColumn2 = New DevExpress.XtraTab.XtraTabPage
        Me.lblPixels2 = New DevExpress.XtraEditors.LabelControl
        Me.lblColumnWidth2 = New DevExpress.XtraEditors.LabelControl
        Me.cboColumnWidth2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblDisplayColumns2 = New DevExpress.XtraEditors.LabelControl
        Me.cboDisplayColumns2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblUp2 = New DevExpress.XtraEditors.LabelControl
        Me.lblDown2 = New DevExpress.XtraEditors.LabelControl
        Me.btnDown2 = New DevExpress.XtraEditors.SimpleButton
        Me.btnUp2 = New DevExpress.XtraEditors.SimpleButton
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl
        Me.gvwColumn2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.tabColumn3 = New DevExpress.XtraTab.XtraTabPage
        Me.lblPixels3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.cboColumnWidth3 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblDisplayColumns3 = New DevExpress.XtraEditors.LabelControl
        Me.cboDisplayColumns3 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GridControl3 = New DevExpress.XtraGrid.GridControl
        Me.gvwColumn3 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox3 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.lblUp3 = New DevExpress.XtraEditors.LabelControl
        Me.lblDown3 = New DevExpress.XtraEditors.LabelControl
        Me.btnDown3 = New DevExpress.XtraEditors.SimpleButton
        Me.btnUp3 = New DevExpress.XtraEditors.SimpleButton
        Me.tabColumn4 = New DevExpress.XtraTab.XtraTabPage
        Me.lblPixels4 = New DevExpress.XtraEditors.LabelControl
        Me.lblColumnWidth4 = New DevExpress.XtraEditors.LabelControl
        Me.cboColumnWidth4 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblDisplayColumns4 = New DevExpress.XtraEditors.LabelControl
        Me.cboDisplayColumns4 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GridControl4 = New DevExpress.XtraGrid.GridControl
        Me.gvwColumn4 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox4 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.lblUp4 = New DevExpress.XtraEditors.LabelControl
        Me.lblDown4 = New DevExpress.XtraEditors.LabelControl
        Me.btnDown4 = New DevExpress.XtraEditors.SimpleButton
        Me.btnUp4 = New DevExpress.XtraEditors.SimpleButton
        Me.tabColumn5 = New DevExpress.XtraTab.XtraTabPage
        Me.lblDisplayColumns5 = New DevExpress.XtraEditors.LabelControl
        Me.cboDisplayColumns5 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblPixels5 = New DevExpress.XtraEditors.LabelControl
        Me.lblColumnWidth5 = New DevExpress.XtraEditors.LabelControl
        Me.cboColumnWidth5 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GridControl5 = New DevExpress.XtraGrid.GridControl
        Me.gvwColumn5 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox5 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.lblUp5 = New DevExpress.XtraEditors.LabelControl
        Me.lblDown5 = New DevExpress.XtraEditors.LabelControl
        Me.btnDown5 = New DevExpress.XtraEditors.SimpleButton
        Me.btnUp5 = New DevExpress.XtraEditors.SimpleButton
        Me.tabColumn6 = New DevExpress.XtraTab.XtraTabPage
        Me.lblDisplayColumns6 = New DevExpress.XtraEditors.LabelControl
        Me.cboDisplayColumns6 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblPixels6 = New DevExpress.XtraEditors.LabelControl
        Me.lblColumnWidth6 = New DevExpress.XtraEditors.LabelControl
        Me.cboColumnWidth6 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GridControl6 = New DevExpress.XtraGrid.GridControl
        Me.gvwColumn6 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox6 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.lblUp6 = New DevExpress.XtraEditors.LabelControl
        Me.lblDown6 = New DevExpress.XtraEditors.LabelControl
        Me.btnDown6 = New DevExpress.XtraEditors.SimpleButton
        Me.btnUp6 = New DevExpress.XtraEditors.SimpleButton
        Me.lblTabName = New DevExpress.XtraEditors.LabelControl
        Me.txtTabName = New DevExpress.XtraEditors.TextEdit
        Me.txtFiscalYear = New DevExpress.XtraEditors.TextEdit
        Me.lblFiscalYear = New DevExpress.XtraEditors.LabelControl
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabColumnSetup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabColumnSetup.SuspendLayout()
        Me.tabColumn1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvwColumn1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboColumnWidth1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDisplayColumns1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabColumn2.SuspendLayout()
        CType(Me.cboColumnWidth2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDisplayColumns2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvwColumn2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabColumn3.SuspendLayout()
        CType(Me.cboColumnWidth3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDisplayColumns3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvwColumn3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabColumn4.SuspendLayout()
        CType(Me.cboColumnWidth4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDisplayColumns4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvwColumn4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabColumn5.SuspendLayout()
        CType(Me.cboDisplayColumns5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboColumnWidth5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvwColumn5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabColumn6.SuspendLayout()
        CType(Me.cboDisplayColumns6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboColumnWidth6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvwColumn6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTabName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFiscalYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Right, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, False), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(333, 416)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(414, 416)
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
        Me.tabColumnSetup.Size = New System.Drawing.Size(477, 361)
        Me.tabColumnSetup.TabIndex = 0
        Me.tabColumnSetup.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabColumn1, Me.tabColumn2, Me.tabColumn3, Me.tabColumn4, Me.tabColumn5, Me.tabColumn6})
        '
        'tabColumn1
        '
        Me.tabColumn1.Controls.Add(Me.GridControl1)
        Me.tabColumn1.Controls.Add(Me.lblUp1)
        Me.tabColumn1.Controls.Add(Me.lblDown1)
        Me.tabColumn1.Controls.Add(Me.btnDown1)
        Me.tabColumn1.Controls.Add(Me.btnUp1)
        Me.tabColumn1.Controls.Add(Me.lblPixels1)
        Me.tabColumn1.Controls.Add(Me.lblColumnWidth1)
        Me.tabColumn1.Controls.Add(Me.cboColumnWidth1)
        Me.tabColumn1.Controls.Add(Me.lblDisplayColumns1)
        Me.tabColumn1.Controls.Add(Me.cboDisplayColumns1)
        Me.tabColumn1.Name = "tabColumn1"
        Me.tabColumn1.Size = New System.Drawing.Size(474, 335)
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
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox11})
        Me.GridControl1.Size = New System.Drawing.Size(411, 265)
        Me.GridControl1.TabIndex = 5
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvwColumn1})
        '
        'gvwColumn1
        '
        Me.gvwColumn1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1})
        Me.gvwColumn1.GridControl = Me.GridControl1
        Me.gvwColumn1.Name = "gvwColumn1"
        Me.gvwColumn1.OptionsView.ShowGroupPanel = False
        Me.gvwColumn1.OptionsView.ShowIndicator = False
        Me.gvwColumn1.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Column 1"
        Me.GridColumn1.ColumnEdit = Me.RepositoryItemComboBox11
        Me.GridColumn1.FieldName = "strPanelName"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowSize = False
        Me.GridColumn1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn1.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn1.OptionsFilter.AllowFilter = False
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        '
        'RepositoryItemComboBox11
        '
        Me.RepositoryItemComboBox11.AutoHeight = False
        SerializableAppearanceObject2.Options.UseTextOptions = True
        SerializableAppearanceObject2.TextOptions.HotkeyPrefix = DevExpress.Utils.HKeyPrefix.Show
        Me.RepositoryItemComboBox11.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox11.DropDownRows = 35
        Me.RepositoryItemComboBox11.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Standard
        Me.RepositoryItemComboBox11.Name = "RepositoryItemComboBox11"
        '
        'lblUp1
        '
        Me.lblUp1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUp1.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblUp1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblUp1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblUp1.Location = New System.Drawing.Point(442, 106)
        Me.lblUp1.Name = "lblUp1"
        Me.lblUp1.Size = New System.Drawing.Size(25, 11)
        Me.lblUp1.TabIndex = 70
        Me.lblUp1.Text = "Up"
        '
        'lblDown1
        '
        Me.lblDown1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDown1.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblDown1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDown1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDown1.Location = New System.Drawing.Point(442, 154)
        Me.lblDown1.Name = "lblDown1"
        Me.lblDown1.Size = New System.Drawing.Size(25, 11)
        Me.lblDown1.TabIndex = 69
        Me.lblDown1.Text = "Down"
        '
        'btnDown1
        '
        Me.btnDown1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDown1.Image = My.Resources.Resources.Down
        Me.btnDown1.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDown1.Location = New System.Drawing.Point(442, 130)
        Me.btnDown1.Name = "btnDown1"
        Me.btnDown1.Size = New System.Drawing.Size(25, 23)
        Me.btnDown1.TabIndex = 68
        Me.btnDown1.Text = "OK"
        '
        'btnUp1
        '
        Me.btnUp1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUp1.Image = My.Resources.Resources.Up
        Me.btnUp1.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnUp1.Location = New System.Drawing.Point(442, 82)
        Me.btnUp1.Name = "btnUp1"
        Me.btnUp1.Size = New System.Drawing.Size(25, 23)
        Me.btnUp1.TabIndex = 67
        Me.btnUp1.Text = "OK"
        '
        'lblPixels1
        '
        Me.lblPixels1.Location = New System.Drawing.Point(311, 26)
        Me.lblPixels1.Name = "lblPixels1"
        Me.lblPixels1.Size = New System.Drawing.Size(151, 13)
        Me.lblPixels1.TabIndex = 66
        Me.lblPixels1.Text = "pixels (Approx 100 px = 1 inch)"
        '
        'lblColumnWidth1
        '
        Me.lblColumnWidth1.Location = New System.Drawing.Point(176, 26)
        Me.lblColumnWidth1.Name = "lblColumnWidth1"
        Me.lblColumnWidth1.Size = New System.Drawing.Size(66, 13)
        Me.lblColumnWidth1.TabIndex = 59
        Me.lblColumnWidth1.Text = "Column Width"
        '
        'cboColumnWidth1
        '
        Me.cboColumnWidth1.EditValue = "350"
        Me.cboColumnWidth1.Location = New System.Drawing.Point(248, 23)
        Me.cboColumnWidth1.Name = "cboColumnWidth1"
        Me.cboColumnWidth1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboColumnWidth1.Properties.DropDownRows = 35
        Me.cboColumnWidth1.Properties.Items.AddRange(New Object() {"300", "325", "350", "375", "400", "425", "450", "475", "500", "525", "550", "575", "600", "700", "800", "900", "1000"})
        Me.cboColumnWidth1.Size = New System.Drawing.Size(57, 20)
        Me.cboColumnWidth1.TabIndex = 4
        '
        'lblDisplayColumns1
        '
        Me.lblDisplayColumns1.Location = New System.Drawing.Point(25, 26)
        Me.lblDisplayColumns1.Name = "lblDisplayColumns1"
        Me.lblDisplayColumns1.Size = New System.Drawing.Size(77, 13)
        Me.lblDisplayColumns1.TabIndex = 57
        Me.lblDisplayColumns1.Text = "Display Columns"
        '
        'cboDisplayColumns1
        '
        Me.cboDisplayColumns1.EditValue = "2"
        Me.cboDisplayColumns1.Location = New System.Drawing.Point(108, 23)
        Me.cboDisplayColumns1.Name = "cboDisplayColumns1"
        Me.cboDisplayColumns1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDisplayColumns1.Properties.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        Me.cboDisplayColumns1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboDisplayColumns1.Size = New System.Drawing.Size(52, 20)
        Me.cboDisplayColumns1.TabIndex = 3
        '
        'tabColumn2
        '
        Me.tabColumn2.Controls.Add(Me.lblPixels2)
        Me.tabColumn2.Controls.Add(Me.lblColumnWidth2)
        Me.tabColumn2.Controls.Add(Me.cboColumnWidth2)
        Me.tabColumn2.Controls.Add(Me.lblDisplayColumns2)
        Me.tabColumn2.Controls.Add(Me.cboDisplayColumns2)
        Me.tabColumn2.Controls.Add(Me.lblUp2)
        Me.tabColumn2.Controls.Add(Me.lblDown2)
        Me.tabColumn2.Controls.Add(Me.btnDown2)
        Me.tabColumn2.Controls.Add(Me.btnUp2)
        Me.tabColumn2.Controls.Add(Me.GridControl2)
        Me.tabColumn2.Name = "tabColumn2"
        Me.tabColumn2.Size = New System.Drawing.Size(474, 335)
        Me.tabColumn2.Text = "Column 2"
        '
        'lblPixels2
        '
        Me.lblPixels2.Location = New System.Drawing.Point(311, 26)
        Me.lblPixels2.Name = "lblPixels2"
        Me.lblPixels2.Size = New System.Drawing.Size(151, 13)
        Me.lblPixels2.TabIndex = 72
        Me.lblPixels2.Text = "pixels (Approx 100 px = 1 inch)"
        '
        'lblColumnWidth2
        '
        Me.lblColumnWidth2.Location = New System.Drawing.Point(176, 26)
        Me.lblColumnWidth2.Name = "lblColumnWidth2"
        Me.lblColumnWidth2.Size = New System.Drawing.Size(66, 13)
        Me.lblColumnWidth2.TabIndex = 70
        Me.lblColumnWidth2.Text = "Column Width"
        '
        'cboColumnWidth2
        '
        Me.cboColumnWidth2.EditValue = "350"
        Me.cboColumnWidth2.Location = New System.Drawing.Point(248, 23)
        Me.cboColumnWidth2.Name = "cboColumnWidth2"
        Me.cboColumnWidth2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboColumnWidth2.Properties.DropDownRows = 35
        Me.cboColumnWidth2.Properties.Items.AddRange(New Object() {"300", "325", "350", "375", "400", "425", "450", "475", "500", "525", "550", "575", "600"})
        Me.cboColumnWidth2.Size = New System.Drawing.Size(57, 20)
        Me.cboColumnWidth2.TabIndex = 1
        '
        'lblDisplayColumns2
        '
        Me.lblDisplayColumns2.Location = New System.Drawing.Point(25, 26)
        Me.lblDisplayColumns2.Name = "lblDisplayColumns2"
        Me.lblDisplayColumns2.Size = New System.Drawing.Size(77, 13)
        Me.lblDisplayColumns2.TabIndex = 68
        Me.lblDisplayColumns2.Text = "Display Columns"
        '
        'cboDisplayColumns2
        '
        Me.cboDisplayColumns2.EditValue = "2"
        Me.cboDisplayColumns2.Location = New System.Drawing.Point(108, 23)
        Me.cboDisplayColumns2.Name = "cboDisplayColumns2"
        Me.cboDisplayColumns2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDisplayColumns2.Properties.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        Me.cboDisplayColumns2.Size = New System.Drawing.Size(52, 20)
        Me.cboDisplayColumns2.TabIndex = 0
        '
        'lblUp2
        '
        Me.lblUp2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUp2.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblUp2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblUp2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblUp2.Location = New System.Drawing.Point(440, 106)
        Me.lblUp2.Name = "lblUp2"
        Me.lblUp2.Size = New System.Drawing.Size(25, 11)
        Me.lblUp2.TabIndex = 45
        Me.lblUp2.Text = "Up"
        '
        'lblDown2
        '
        Me.lblDown2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDown2.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblDown2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDown2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDown2.Location = New System.Drawing.Point(440, 154)
        Me.lblDown2.Name = "lblDown2"
        Me.lblDown2.Size = New System.Drawing.Size(25, 11)
        Me.lblDown2.TabIndex = 44
        Me.lblDown2.Text = "Down"
        '
        'btnDown2
        '
        Me.btnDown2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDown2.Image = My.Resources.Resources.Down
        Me.btnDown2.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDown2.Location = New System.Drawing.Point(440, 130)
        Me.btnDown2.Name = "btnDown2"
        Me.btnDown2.Size = New System.Drawing.Size(25, 23)
        Me.btnDown2.TabIndex = 43
        Me.btnDown2.Text = "OK"
        '
        'btnUp2
        '
        Me.btnUp2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUp2.Image = My.Resources.Resources.Up
        Me.btnUp2.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnUp2.Location = New System.Drawing.Point(440, 82)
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
        Me.GridControl2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox2})
        Me.GridControl2.Size = New System.Drawing.Size(409, 265)
        Me.GridControl2.TabIndex = 2
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvwColumn2})
        '
        'gvwColumn2
        '
        Me.gvwColumn2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn2})
        Me.gvwColumn2.GridControl = Me.GridControl2
        Me.gvwColumn2.Name = "gvwColumn2"
        Me.gvwColumn2.OptionsView.ShowGroupPanel = False
        Me.gvwColumn2.OptionsView.ShowIndicator = False
        Me.gvwColumn2.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Column 2"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemComboBox2
        Me.GridColumn2.FieldName = "strPanelName"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowSize = False
        Me.GridColumn2.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn2.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn2.OptionsFilter.AllowFilter = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        '
        'RepositoryItemComboBox2
        '
        Me.RepositoryItemComboBox2.AutoHeight = False
        SerializableAppearanceObject3.Options.UseTextOptions = True
        SerializableAppearanceObject3.TextOptions.HotkeyPrefix = DevExpress.Utils.HKeyPrefix.Show
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Right, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, False), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox2.DropDownRows = 35
        Me.RepositoryItemComboBox2.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Standard
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        '
        'tabColumn3
        '
        Me.tabColumn3.Controls.Add(Me.lblPixels3)
        Me.tabColumn3.Controls.Add(Me.LabelControl12)
        Me.tabColumn3.Controls.Add(Me.cboColumnWidth3)
        Me.tabColumn3.Controls.Add(Me.lblDisplayColumns3)
        Me.tabColumn3.Controls.Add(Me.cboDisplayColumns3)
        Me.tabColumn3.Controls.Add(Me.GridControl3)
        Me.tabColumn3.Controls.Add(Me.lblUp3)
        Me.tabColumn3.Controls.Add(Me.lblDown3)
        Me.tabColumn3.Controls.Add(Me.btnDown3)
        Me.tabColumn3.Controls.Add(Me.btnUp3)
        Me.tabColumn3.Name = "tabColumn3"
        Me.tabColumn3.Size = New System.Drawing.Size(474, 335)
        Me.tabColumn3.Text = "Column 3"
        '
        'lblPixels3
        '
        Me.lblPixels3.Location = New System.Drawing.Point(311, 26)
        Me.lblPixels3.Name = "lblPixels3"
        Me.lblPixels3.Size = New System.Drawing.Size(151, 13)
        Me.lblPixels3.TabIndex = 72
        Me.lblPixels3.Text = "pixels (Approx 100 px = 1 inch)"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(176, 26)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl12.TabIndex = 70
        Me.LabelControl12.Text = "Column Width"
        '
        'cboColumnWidth3
        '
        Me.cboColumnWidth3.EditValue = "350"
        Me.cboColumnWidth3.Location = New System.Drawing.Point(248, 23)
        Me.cboColumnWidth3.Name = "cboColumnWidth3"
        Me.cboColumnWidth3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboColumnWidth3.Properties.DropDownRows = 35
        Me.cboColumnWidth3.Properties.Items.AddRange(New Object() {"300", "325", "350", "375", "400", "425", "450", "475", "500", "525", "550", "575", "600"})
        Me.cboColumnWidth3.Size = New System.Drawing.Size(57, 20)
        Me.cboColumnWidth3.TabIndex = 1
        '
        'lblDisplayColumns3
        '
        Me.lblDisplayColumns3.Location = New System.Drawing.Point(25, 26)
        Me.lblDisplayColumns3.Name = "lblDisplayColumns3"
        Me.lblDisplayColumns3.Size = New System.Drawing.Size(77, 13)
        Me.lblDisplayColumns3.TabIndex = 68
        Me.lblDisplayColumns3.Text = "Display Columns"
        '
        'cboDisplayColumns3
        '
        Me.cboDisplayColumns3.EditValue = "2"
        Me.cboDisplayColumns3.Location = New System.Drawing.Point(108, 23)
        Me.cboDisplayColumns3.Name = "cboDisplayColumns3"
        Me.cboDisplayColumns3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDisplayColumns3.Properties.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        Me.cboDisplayColumns3.Size = New System.Drawing.Size(52, 20)
        Me.cboDisplayColumns3.TabIndex = 0
        '
        'GridControl3
        '
        Me.GridControl3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl3.Location = New System.Drawing.Point(25, 60)
        Me.GridControl3.MainView = Me.gvwColumn3
        Me.GridControl3.Name = "GridControl3"
        Me.GridControl3.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox3})
        Me.GridControl3.Size = New System.Drawing.Size(409, 265)
        Me.GridControl3.TabIndex = 2
        Me.GridControl3.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvwColumn3})
        '
        'gvwColumn3
        '
        Me.gvwColumn3.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn3})
        Me.gvwColumn3.GridControl = Me.GridControl3
        Me.gvwColumn3.Name = "gvwColumn3"
        Me.gvwColumn3.OptionsView.ShowGroupPanel = False
        Me.gvwColumn3.OptionsView.ShowIndicator = False
        Me.gvwColumn3.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Column 3"
        Me.GridColumn3.ColumnEdit = Me.RepositoryItemComboBox3
        Me.GridColumn3.FieldName = "strPanelName"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowSize = False
        Me.GridColumn3.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn3.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn3.OptionsFilter.AllowFilter = False
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 0
        '
        'RepositoryItemComboBox3
        '
        Me.RepositoryItemComboBox3.AutoHeight = False
        SerializableAppearanceObject4.Options.UseTextOptions = True
        SerializableAppearanceObject4.TextOptions.HotkeyPrefix = DevExpress.Utils.HKeyPrefix.Show
        Me.RepositoryItemComboBox3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Right, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, False), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox3.DropDownRows = 35
        Me.RepositoryItemComboBox3.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Standard
        Me.RepositoryItemComboBox3.Name = "RepositoryItemComboBox3"
        '
        'lblUp3
        '
        Me.lblUp3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUp3.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblUp3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblUp3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblUp3.Location = New System.Drawing.Point(440, 106)
        Me.lblUp3.Name = "lblUp3"
        Me.lblUp3.Size = New System.Drawing.Size(25, 11)
        Me.lblUp3.TabIndex = 54
        Me.lblUp3.Text = "Up"
        '
        'lblDown3
        '
        Me.lblDown3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDown3.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblDown3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDown3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDown3.Location = New System.Drawing.Point(440, 154)
        Me.lblDown3.Name = "lblDown3"
        Me.lblDown3.Size = New System.Drawing.Size(25, 11)
        Me.lblDown3.TabIndex = 53
        Me.lblDown3.Text = "Down"
        '
        'btnDown3
        '
        Me.btnDown3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDown3.Image = My.Resources.Resources.Down
        Me.btnDown3.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDown3.Location = New System.Drawing.Point(440, 130)
        Me.btnDown3.Name = "btnDown3"
        Me.btnDown3.Size = New System.Drawing.Size(25, 23)
        Me.btnDown3.TabIndex = 52
        Me.btnDown3.Text = "OK"
        '
        'btnUp3
        '
        Me.btnUp3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUp3.Image = My.Resources.Resources.Up
        Me.btnUp3.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnUp3.Location = New System.Drawing.Point(440, 82)
        Me.btnUp3.Name = "btnUp3"
        Me.btnUp3.Size = New System.Drawing.Size(25, 23)
        Me.btnUp3.TabIndex = 51
        Me.btnUp3.Text = "OK"
        '
        'tabColumn4
        '
        Me.tabColumn4.Controls.Add(Me.lblPixels4)
        Me.tabColumn4.Controls.Add(Me.lblColumnWidth4)
        Me.tabColumn4.Controls.Add(Me.cboColumnWidth4)
        Me.tabColumn4.Controls.Add(Me.lblDisplayColumns4)
        Me.tabColumn4.Controls.Add(Me.cboDisplayColumns4)
        Me.tabColumn4.Controls.Add(Me.GridControl4)
        Me.tabColumn4.Controls.Add(Me.lblUp4)
        Me.tabColumn4.Controls.Add(Me.lblDown4)
        Me.tabColumn4.Controls.Add(Me.btnDown4)
        Me.tabColumn4.Controls.Add(Me.btnUp4)
        Me.tabColumn4.Name = "tabColumn4"
        Me.tabColumn4.Size = New System.Drawing.Size(474, 335)
        Me.tabColumn4.Text = "Column 4"
        '
        'lblPixels4
        '
        Me.lblPixels4.Location = New System.Drawing.Point(311, 26)
        Me.lblPixels4.Name = "lblPixels4"
        Me.lblPixels4.Size = New System.Drawing.Size(151, 13)
        Me.lblPixels4.TabIndex = 83
        Me.lblPixels4.Text = "pixels (Approx 100 px = 1 inch)"
        '
        'lblColumnWidth4
        '
        Me.lblColumnWidth4.Location = New System.Drawing.Point(176, 26)
        Me.lblColumnWidth4.Name = "lblColumnWidth4"
        Me.lblColumnWidth4.Size = New System.Drawing.Size(66, 13)
        Me.lblColumnWidth4.TabIndex = 81
        Me.lblColumnWidth4.Text = "Column Width"
        '
        'cboColumnWidth4
        '
        Me.cboColumnWidth4.EditValue = "350"
        Me.cboColumnWidth4.Location = New System.Drawing.Point(248, 23)
        Me.cboColumnWidth4.Name = "cboColumnWidth4"
        Me.cboColumnWidth4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboColumnWidth4.Properties.DropDownRows = 35
        Me.cboColumnWidth4.Properties.Items.AddRange(New Object() {"300", "325", "350", "375", "400", "425", "450", "475", "500", "525", "550", "575", "600"})
        Me.cboColumnWidth4.Size = New System.Drawing.Size(57, 20)
        Me.cboColumnWidth4.TabIndex = 1
        '
        'lblDisplayColumns4
        '
        Me.lblDisplayColumns4.Location = New System.Drawing.Point(25, 26)
        Me.lblDisplayColumns4.Name = "lblDisplayColumns4"
        Me.lblDisplayColumns4.Size = New System.Drawing.Size(77, 13)
        Me.lblDisplayColumns4.TabIndex = 79
        Me.lblDisplayColumns4.Text = "Display Columns"
        '
        'cboDisplayColumns4
        '
        Me.cboDisplayColumns4.EditValue = "2"
        Me.cboDisplayColumns4.Location = New System.Drawing.Point(108, 23)
        Me.cboDisplayColumns4.Name = "cboDisplayColumns4"
        Me.cboDisplayColumns4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDisplayColumns4.Properties.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        Me.cboDisplayColumns4.Size = New System.Drawing.Size(52, 20)
        Me.cboDisplayColumns4.TabIndex = 0
        '
        'GridControl4
        '
        Me.GridControl4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl4.Location = New System.Drawing.Point(25, 60)
        Me.GridControl4.MainView = Me.gvwColumn4
        Me.GridControl4.Name = "GridControl4"
        Me.GridControl4.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox4})
        Me.GridControl4.Size = New System.Drawing.Size(409, 265)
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
        'RepositoryItemComboBox4
        '
        Me.RepositoryItemComboBox4.AutoHeight = False
        SerializableAppearanceObject5.Options.UseTextOptions = True
        SerializableAppearanceObject5.TextOptions.HotkeyPrefix = DevExpress.Utils.HKeyPrefix.Show
        Me.RepositoryItemComboBox4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Right, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, "", Nothing, Nothing, False), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox4.DropDownRows = 35
        Me.RepositoryItemComboBox4.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Standard
        Me.RepositoryItemComboBox4.Name = "RepositoryItemComboBox4"
        '
        'lblUp4
        '
        Me.lblUp4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUp4.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblUp4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblUp4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblUp4.Location = New System.Drawing.Point(440, 106)
        Me.lblUp4.Name = "lblUp4"
        Me.lblUp4.Size = New System.Drawing.Size(25, 11)
        Me.lblUp4.TabIndex = 76
        Me.lblUp4.Text = "Up"
        '
        'lblDown4
        '
        Me.lblDown4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDown4.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblDown4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDown4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDown4.Location = New System.Drawing.Point(440, 154)
        Me.lblDown4.Name = "lblDown4"
        Me.lblDown4.Size = New System.Drawing.Size(25, 11)
        Me.lblDown4.TabIndex = 75
        Me.lblDown4.Text = "Down"
        '
        'btnDown4
        '
        Me.btnDown4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDown4.Image = My.Resources.Resources.Down
        Me.btnDown4.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDown4.Location = New System.Drawing.Point(440, 130)
        Me.btnDown4.Name = "btnDown4"
        Me.btnDown4.Size = New System.Drawing.Size(25, 23)
        Me.btnDown4.TabIndex = 74
        Me.btnDown4.Text = "OK"
        '
        'btnUp4
        '
        Me.btnUp4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUp4.Image = My.Resources.Resources.Up
        Me.btnUp4.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnUp4.Location = New System.Drawing.Point(440, 82)
        Me.btnUp4.Name = "btnUp4"
        Me.btnUp4.Size = New System.Drawing.Size(25, 23)
        Me.btnUp4.TabIndex = 73
        Me.btnUp4.Text = "OK"
        '
        'tabColumn5
        '
        Me.tabColumn5.Controls.Add(Me.lblDisplayColumns5)
        Me.tabColumn5.Controls.Add(Me.cboDisplayColumns5)
        Me.tabColumn5.Controls.Add(Me.lblPixels5)
        Me.tabColumn5.Controls.Add(Me.lblColumnWidth5)
        Me.tabColumn5.Controls.Add(Me.cboColumnWidth5)
        Me.tabColumn5.Controls.Add(Me.GridControl5)
        Me.tabColumn5.Controls.Add(Me.lblUp5)
        Me.tabColumn5.Controls.Add(Me.lblDown5)
        Me.tabColumn5.Controls.Add(Me.btnDown5)
        Me.tabColumn5.Controls.Add(Me.btnUp5)
        Me.tabColumn5.Name = "tabColumn5"
        Me.tabColumn5.Size = New System.Drawing.Size(474, 335)
        Me.tabColumn5.Text = "Column 5"
        '
        'lblDisplayColumns5
        '
        Me.lblDisplayColumns5.Location = New System.Drawing.Point(25, 26)
        Me.lblDisplayColumns5.Name = "lblDisplayColumns5"
        Me.lblDisplayColumns5.Size = New System.Drawing.Size(77, 13)
        Me.lblDisplayColumns5.TabIndex = 93
        Me.lblDisplayColumns5.Text = "Display Columns"
        '
        'cboDisplayColumns5
        '
        Me.cboDisplayColumns5.EditValue = "2"
        Me.cboDisplayColumns5.Location = New System.Drawing.Point(108, 23)
        Me.cboDisplayColumns5.Name = "cboDisplayColumns5"
        Me.cboDisplayColumns5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDisplayColumns5.Properties.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        Me.cboDisplayColumns5.Size = New System.Drawing.Size(52, 20)
        Me.cboDisplayColumns5.TabIndex = 92
        '
        'lblPixels5
        '
        Me.lblPixels5.Location = New System.Drawing.Point(311, 26)
        Me.lblPixels5.Name = "lblPixels5"
        Me.lblPixels5.Size = New System.Drawing.Size(151, 13)
        Me.lblPixels5.TabIndex = 91
        Me.lblPixels5.Text = "pixels (Approx 100 px = 1 inch)"
        '
        'lblColumnWidth5
        '
        Me.lblColumnWidth5.Location = New System.Drawing.Point(176, 26)
        Me.lblColumnWidth5.Name = "lblColumnWidth5"
        Me.lblColumnWidth5.Size = New System.Drawing.Size(66, 13)
        Me.lblColumnWidth5.TabIndex = 90
        Me.lblColumnWidth5.Text = "Column Width"
        '
        'cboColumnWidth5
        '
        Me.cboColumnWidth5.EditValue = "350"
        Me.cboColumnWidth5.Location = New System.Drawing.Point(248, 23)
        Me.cboColumnWidth5.Name = "cboColumnWidth5"
        Me.cboColumnWidth5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboColumnWidth5.Properties.DropDownRows = 35
        Me.cboColumnWidth5.Properties.Items.AddRange(New Object() {"300", "325", "350", "375", "400", "425", "450", "475", "500", "525", "550", "575", "600"})
        Me.cboColumnWidth5.Size = New System.Drawing.Size(57, 20)
        Me.cboColumnWidth5.TabIndex = 84
        '
        'GridControl5
        '
        Me.GridControl5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl5.Location = New System.Drawing.Point(25, 60)
        Me.GridControl5.MainView = Me.gvwColumn5
        Me.GridControl5.Name = "GridControl5"
        Me.GridControl5.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox5})
        Me.GridControl5.Size = New System.Drawing.Size(409, 265)
        Me.GridControl5.TabIndex = 85
        Me.GridControl5.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvwColumn5})
        '
        'gvwColumn5
        '
        Me.gvwColumn5.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn5})
        Me.gvwColumn5.GridControl = Me.GridControl5
        Me.gvwColumn5.Name = "gvwColumn5"
        Me.gvwColumn5.OptionsView.ShowGroupPanel = False
        Me.gvwColumn5.OptionsView.ShowIndicator = False
        Me.gvwColumn5.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Column 5"
        Me.GridColumn5.ColumnEdit = Me.RepositoryItemComboBox5
        Me.GridColumn5.FieldName = "strPanelName"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowSize = False
        Me.GridColumn5.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn5.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn5.OptionsFilter.AllowFilter = False
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 0
        '
        'RepositoryItemComboBox5
        '
        Me.RepositoryItemComboBox5.AutoHeight = False
        SerializableAppearanceObject6.Options.UseTextOptions = True
        SerializableAppearanceObject6.TextOptions.HotkeyPrefix = DevExpress.Utils.HKeyPrefix.Show
        Me.RepositoryItemComboBox5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Right, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject6, "", Nothing, Nothing, False), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox5.DropDownRows = 35
        Me.RepositoryItemComboBox5.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Standard
        Me.RepositoryItemComboBox5.Name = "RepositoryItemComboBox5"
        '
        'lblUp5
        '
        Me.lblUp5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUp5.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblUp5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblUp5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblUp5.Location = New System.Drawing.Point(440, 106)
        Me.lblUp5.Name = "lblUp5"
        Me.lblUp5.Size = New System.Drawing.Size(25, 11)
        Me.lblUp5.TabIndex = 89
        Me.lblUp5.Text = "Up"
        '
        'lblDown5
        '
        Me.lblDown5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDown5.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblDown5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDown5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDown5.Location = New System.Drawing.Point(440, 154)
        Me.lblDown5.Name = "lblDown5"
        Me.lblDown5.Size = New System.Drawing.Size(25, 11)
        Me.lblDown5.TabIndex = 88
        Me.lblDown5.Text = "Down"
        '
        'btnDown5
        '
        Me.btnDown5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDown5.Image = My.Resources.Resources.Down
        Me.btnDown5.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDown5.Location = New System.Drawing.Point(440, 130)
        Me.btnDown5.Name = "btnDown5"
        Me.btnDown5.Size = New System.Drawing.Size(25, 23)
        Me.btnDown5.TabIndex = 87
        Me.btnDown5.Text = "OK"
        '
        'btnUp5
        '
        Me.btnUp5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUp5.Image = My.Resources.Resources.Up
        Me.btnUp5.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnUp5.Location = New System.Drawing.Point(440, 82)
        Me.btnUp5.Name = "btnUp5"
        Me.btnUp5.Size = New System.Drawing.Size(25, 23)
        Me.btnUp5.TabIndex = 86
        Me.btnUp5.Text = "OK"
        '
        'tabColumn6
        '
        Me.tabColumn6.Controls.Add(Me.lblDisplayColumns6)
        Me.tabColumn6.Controls.Add(Me.cboDisplayColumns6)
        Me.tabColumn6.Controls.Add(Me.lblPixels6)
        Me.tabColumn6.Controls.Add(Me.lblColumnWidth6)
        Me.tabColumn6.Controls.Add(Me.cboColumnWidth6)
        Me.tabColumn6.Controls.Add(Me.GridControl6)
        Me.tabColumn6.Controls.Add(Me.lblUp6)
        Me.tabColumn6.Controls.Add(Me.lblDown6)
        Me.tabColumn6.Controls.Add(Me.btnDown6)
        Me.tabColumn6.Controls.Add(Me.btnUp6)
        Me.tabColumn6.Name = "tabColumn6"
        Me.tabColumn6.Size = New System.Drawing.Size(474, 335)
        Me.tabColumn6.Text = "Column 6"
        '
        'lblDisplayColumns6
        '
        Me.lblDisplayColumns6.Location = New System.Drawing.Point(25, 26)
        Me.lblDisplayColumns6.Name = "lblDisplayColumns6"
        Me.lblDisplayColumns6.Size = New System.Drawing.Size(77, 13)
        Me.lblDisplayColumns6.TabIndex = 93
        Me.lblDisplayColumns6.Text = "Display Columns"
        '
        'cboDisplayColumns6
        '
        Me.cboDisplayColumns6.EditValue = "2"
        Me.cboDisplayColumns6.Location = New System.Drawing.Point(108, 23)
        Me.cboDisplayColumns6.Name = "cboDisplayColumns6"
        Me.cboDisplayColumns6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDisplayColumns6.Properties.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        Me.cboDisplayColumns6.Size = New System.Drawing.Size(52, 20)
        Me.cboDisplayColumns6.TabIndex = 92
        '
        'lblPixels6
        '
        Me.lblPixels6.Location = New System.Drawing.Point(311, 26)
        Me.lblPixels6.Name = "lblPixels6"
        Me.lblPixels6.Size = New System.Drawing.Size(151, 13)
        Me.lblPixels6.TabIndex = 91
        Me.lblPixels6.Text = "pixels (Approx 100 px = 1 inch)"
        '
        'lblColumnWidth6
        '
        Me.lblColumnWidth6.Location = New System.Drawing.Point(176, 26)
        Me.lblColumnWidth6.Name = "lblColumnWidth6"
        Me.lblColumnWidth6.Size = New System.Drawing.Size(66, 13)
        Me.lblColumnWidth6.TabIndex = 90
        Me.lblColumnWidth6.Text = "Column Width"
        '
        'cboColumnWidth6
        '
        Me.cboColumnWidth6.EditValue = "350"
        Me.cboColumnWidth6.Location = New System.Drawing.Point(248, 23)
        Me.cboColumnWidth6.Name = "cboColumnWidth6"
        Me.cboColumnWidth6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboColumnWidth6.Properties.DropDownRows = 35
        Me.cboColumnWidth6.Properties.Items.AddRange(New Object() {"300", "325", "350", "375", "400", "425", "450", "475", "500", "525", "550", "575", "600"})
        Me.cboColumnWidth6.Size = New System.Drawing.Size(57, 20)
        Me.cboColumnWidth6.TabIndex = 84
        '
        'GridControl6
        '
        Me.GridControl6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl6.Location = New System.Drawing.Point(25, 60)
        Me.GridControl6.MainView = Me.gvwColumn6
        Me.GridControl6.Name = "GridControl6"
        Me.GridControl6.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox6})
        Me.GridControl6.Size = New System.Drawing.Size(409, 265)
        Me.GridControl6.TabIndex = 85
        Me.GridControl6.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvwColumn6})
        '
        'gvwColumn6
        '
        Me.gvwColumn6.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn6})
        Me.gvwColumn6.GridControl = Me.GridControl6
        Me.gvwColumn6.Name = "gvwColumn6"
        Me.gvwColumn6.OptionsView.ShowGroupPanel = False
        Me.gvwColumn6.OptionsView.ShowIndicator = False
        Me.gvwColumn6.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Column 6"
        Me.GridColumn6.ColumnEdit = Me.RepositoryItemComboBox6
        Me.GridColumn6.FieldName = "strPanelName"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowSize = False
        Me.GridColumn6.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn6.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn6.OptionsFilter.AllowFilter = False
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 0
        '
        'RepositoryItemComboBox6
        '
        Me.RepositoryItemComboBox6.AutoHeight = False
        SerializableAppearanceObject7.Options.UseTextOptions = True
        SerializableAppearanceObject7.TextOptions.HotkeyPrefix = DevExpress.Utils.HKeyPrefix.Show
        Me.RepositoryItemComboBox6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Right, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject7, "", Nothing, Nothing, False), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox6.DropDownRows = 35
        Me.RepositoryItemComboBox6.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Standard
        Me.RepositoryItemComboBox6.Name = "RepositoryItemComboBox6"
        '
        'lblUp6
        '
        Me.lblUp6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUp6.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblUp6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblUp6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblUp6.Location = New System.Drawing.Point(440, 106)
        Me.lblUp6.Name = "lblUp6"
        Me.lblUp6.Size = New System.Drawing.Size(25, 11)
        Me.lblUp6.TabIndex = 89
        Me.lblUp6.Text = "Up"
        '
        'lblDown6
        '
        Me.lblDown6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDown6.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblDown6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDown6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDown6.Location = New System.Drawing.Point(440, 154)
        Me.lblDown6.Name = "lblDown6"
        Me.lblDown6.Size = New System.Drawing.Size(25, 11)
        Me.lblDown6.TabIndex = 88
        Me.lblDown6.Text = "Down"
        '
        'btnDown6
        '
        Me.btnDown6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDown6.Image = My.Resources.Resources.Down
        Me.btnDown6.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDown6.Location = New System.Drawing.Point(440, 130)
        Me.btnDown6.Name = "btnDown6"
        Me.btnDown6.Size = New System.Drawing.Size(25, 23)
        Me.btnDown6.TabIndex = 87
        Me.btnDown6.Text = "OK"
        '
        'btnUp6
        '
        Me.btnUp6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUp6.Image = My.Resources.Resources.Up
        Me.btnUp6.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnUp6.Location = New System.Drawing.Point(440, 82)
        Me.btnUp6.Name = "btnUp6"
        Me.btnUp6.Size = New System.Drawing.Size(25, 23)
        Me.btnUp6.TabIndex = 86
        Me.btnUp6.Text = "OK"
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
        'PanelLayout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(499, 452)
        Me.Controls.Add(Me.txtFiscalYear)
        Me.Controls.Add(Me.lblFiscalYear)
        Me.Controls.Add(Me.txtTabName)
        Me.Controls.Add(Me.lblTabName)
        Me.Controls.Add(Me.tabColumnSetup)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "braneTra Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MinimumSize = New System.Drawing.Size(515, 490)
        Me.Name = "PanelLayout"
        Me.Text = "Panel Layout"
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabColumnSetup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabColumnSetup.ResumeLayout(False)
        Me.tabColumn1.ResumeLayout(False)
        Me.tabColumn1.PerformLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvwColumn1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboColumnWidth1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDisplayColumns1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabColumn2.ResumeLayout(False)
        Me.tabColumn2.PerformLayout()
        CType(Me.cboColumnWidth2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDisplayColumns2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvwColumn2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabColumn3.ResumeLayout(False)
        Me.tabColumn3.PerformLayout()
        CType(Me.cboColumnWidth3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDisplayColumns3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvwColumn3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabColumn4.ResumeLayout(False)
        Me.tabColumn4.PerformLayout()
        CType(Me.cboColumnWidth4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDisplayColumns4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvwColumn4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabColumn5.ResumeLayout(False)
        Me.tabColumn5.PerformLayout()
        CType(Me.cboDisplayColumns5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboColumnWidth5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvwColumn5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabColumn6.ResumeLayout(False)
        Me.tabColumn6.PerformLayout()
        CType(Me.cboDisplayColumns6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboColumnWidth6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvwColumn6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTabName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFiscalYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
