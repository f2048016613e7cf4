<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Connection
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Connection))
        Me.tabConnection = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.txtCustom1 = New DevExpress.XtraEditors.TextEdit
        Me.lblTimeout = New DevExpress.XtraEditors.LabelControl
        Me.cboTimeout = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lbl5 = New DevExpress.XtraEditors.LabelControl
        Me.txtDatabase = New DevExpress.XtraEditors.TextEdit
        Me.lblLine = New DevExpress.XtraEditors.LabelControl
        Me.cboAuthentication = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lbl4 = New DevExpress.XtraEditors.LabelControl
        Me.lblConnectionName = New DevExpress.XtraEditors.LabelControl
        Me.txtConnectionName = New DevExpress.XtraEditors.TextEdit
        Me.cboServerType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblServerType = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.lbl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtPassword = New DevExpress.XtraEditors.TextEdit
        Me.lbl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtUserID = New DevExpress.XtraEditors.TextEdit
        Me.lbl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtDSN = New DevExpress.XtraEditors.TextEdit
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar
        Me.btnNew = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnSave = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnUndo = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnDelete = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnTestConnection = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnClose = New DevExpress.XtraBars.BarLargeButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        CType(Me.tabConnection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabConnection.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.txtCustom1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTimeout.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDatabase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAuthentication.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConnectionName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboServerType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDSN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabConnection
        '
        Me.tabConnection.Location = New System.Drawing.Point(10, 68)
        Me.tabConnection.Name = "tabConnection"
        Me.tabConnection.SelectedTabPage = Me.XtraTabPage1
        Me.tabConnection.Size = New System.Drawing.Size(363, 284)
        Me.tabConnection.TabIndex = 5
        Me.tabConnection.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.txtCustom1)
        Me.XtraTabPage1.Controls.Add(Me.lblTimeout)
        Me.XtraTabPage1.Controls.Add(Me.cboTimeout)
        Me.XtraTabPage1.Controls.Add(Me.lbl5)
        Me.XtraTabPage1.Controls.Add(Me.txtDatabase)
        Me.XtraTabPage1.Controls.Add(Me.lblLine)
        Me.XtraTabPage1.Controls.Add(Me.cboAuthentication)
        Me.XtraTabPage1.Controls.Add(Me.lbl4)
        Me.XtraTabPage1.Controls.Add(Me.lblConnectionName)
        Me.XtraTabPage1.Controls.Add(Me.txtConnectionName)
        Me.XtraTabPage1.Controls.Add(Me.cboServerType)
        Me.XtraTabPage1.Controls.Add(Me.lblServerType)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl1)
        Me.XtraTabPage1.Controls.Add(Me.lbl3)
        Me.XtraTabPage1.Controls.Add(Me.txtPassword)
        Me.XtraTabPage1.Controls.Add(Me.lbl2)
        Me.XtraTabPage1.Controls.Add(Me.txtUserID)
        Me.XtraTabPage1.Controls.Add(Me.lbl1)
        Me.XtraTabPage1.Controls.Add(Me.txtDSN)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(357, 258)
        Me.XtraTabPage1.Text = "Connections"
        '
        'txtCustom1
        '
        Me.txtCustom1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCustom1.Location = New System.Drawing.Point(130, 243)
        Me.txtCustom1.Name = "txtCustom1"
        Me.txtCustom1.Size = New System.Drawing.Size(204, 20)
        Me.txtCustom1.TabIndex = 65
        Me.txtCustom1.Visible = False
        '
        'lblTimeout
        '
        Me.lblTimeout.Location = New System.Drawing.Point(253, 78)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.Size = New System.Drawing.Size(38, 13)
        Me.lblTimeout.TabIndex = 64
        Me.lblTimeout.Text = "Timeout"
        '
        'cboTimeout
        '
        Me.cboTimeout.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTimeout.EditValue = "30"
        Me.cboTimeout.Location = New System.Drawing.Point(297, 75)
        Me.cboTimeout.Name = "cboTimeout"
        Me.cboTimeout.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTimeout.Properties.DropDownRows = 25
        Me.cboTimeout.Properties.Items.AddRange(New Object() {"15", "30", "45", "60", "90", "120", "240", "480"})
        Me.cboTimeout.Size = New System.Drawing.Size(37, 20)
        Me.cboTimeout.TabIndex = 2
        '
        'lbl5
        '
        Me.lbl5.Location = New System.Drawing.Point(34, 223)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.Size = New System.Drawing.Size(46, 13)
        Me.lbl5.TabIndex = 62
        Me.lbl5.Text = "Database"
        Me.lbl5.Visible = False
        '
        'txtDatabase
        '
        Me.txtDatabase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDatabase.Location = New System.Drawing.Point(130, 220)
        Me.txtDatabase.Name = "txtDatabase"
        Me.txtDatabase.Size = New System.Drawing.Size(204, 20)
        Me.txtDatabase.TabIndex = 7
        Me.txtDatabase.Visible = False
        '
        'lblLine
        '
        Me.lblLine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLine.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblLine.LineVisible = True
        Me.lblLine.Location = New System.Drawing.Point(31, 100)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(306, 10)
        Me.lblLine.TabIndex = 60
        '
        'cboAuthentication
        '
        Me.cboAuthentication.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAuthentication.EditValue = "Windows Authentication"
        Me.cboAuthentication.Location = New System.Drawing.Point(130, 195)
        Me.cboAuthentication.Name = "cboAuthentication"
        Me.cboAuthentication.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAuthentication.Properties.DropDownRows = 35
        Me.cboAuthentication.Properties.Items.AddRange(New Object() {"Windows Authentication", "SQL Authentication"})
        Me.cboAuthentication.Size = New System.Drawing.Size(204, 20)
        Me.cboAuthentication.TabIndex = 6
        Me.cboAuthentication.Visible = False
        '
        'lbl4
        '
        Me.lbl4.Location = New System.Drawing.Point(34, 199)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Size = New System.Drawing.Size(70, 13)
        Me.lbl4.TabIndex = 58
        Me.lbl4.Text = "Authentication"
        Me.lbl4.Visible = False
        '
        'lblConnectionName
        '
        Me.lblConnectionName.Location = New System.Drawing.Point(34, 51)
        Me.lblConnectionName.Name = "lblConnectionName"
        Me.lblConnectionName.Size = New System.Drawing.Size(84, 13)
        Me.lblConnectionName.TabIndex = 57
        Me.lblConnectionName.Text = "Connection Name"
        '
        'txtConnectionName
        '
        Me.txtConnectionName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtConnectionName.Location = New System.Drawing.Point(130, 49)
        Me.txtConnectionName.Name = "txtConnectionName"
        Me.txtConnectionName.Size = New System.Drawing.Size(204, 20)
        Me.txtConnectionName.TabIndex = 0
        '
        'cboServerType
        '
        Me.cboServerType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboServerType.EditValue = "XDBC"
        Me.cboServerType.Location = New System.Drawing.Point(130, 75)
        Me.cboServerType.Name = "cboServerType"
        Me.cboServerType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboServerType.Properties.DropDownRows = 25
        Me.cboServerType.Properties.Items.AddRange(New Object() {"XDBC", "MySQL", "SQL Server", "SQL Server 6.5", "Acu4GL SQL", "Oracle", "DB2", "MS Access", "Sample"})
        Me.cboServerType.Size = New System.Drawing.Size(115, 20)
        Me.cboServerType.TabIndex = 1
        '
        'lblServerType
        '
        Me.lblServerType.Location = New System.Drawing.Point(34, 78)
        Me.lblServerType.Name = "lblServerType"
        Me.lblServerType.Size = New System.Drawing.Size(50, 13)
        Me.lblServerType.TabIndex = 56
        Me.lblServerType.Text = "Data Type"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(34, 17)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(236, 13)
        Me.LabelControl1.TabIndex = 55
        Me.LabelControl1.Text = "Enter the database connection information below"
        '
        'lbl3
        '
        Me.lbl3.Location = New System.Drawing.Point(34, 173)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(46, 13)
        Me.lbl3.TabIndex = 54
        Me.lbl3.Text = "Password"
        '
        'txtPassword
        '
        Me.txtPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassword.Location = New System.Drawing.Point(130, 170)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(204, 20)
        Me.txtPassword.TabIndex = 5
        '
        'lbl2
        '
        Me.lbl2.Location = New System.Drawing.Point(34, 147)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(36, 13)
        Me.lbl2.TabIndex = 52
        Me.lbl2.Text = "User ID"
        '
        'txtUserID
        '
        Me.txtUserID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserID.Location = New System.Drawing.Point(130, 145)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(204, 20)
        Me.txtUserID.TabIndex = 4
        '
        'lbl1
        '
        Me.lbl1.Location = New System.Drawing.Point(34, 123)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(20, 13)
        Me.lbl1.TabIndex = 49
        Me.lbl1.Text = "DSN"
        '
        'txtDSN
        '
        Me.txtDSN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDSN.Location = New System.Drawing.Point(130, 120)
        Me.txtDSN.Name = "txtDSN"
        Me.txtDSN.Size = New System.Drawing.Size(204, 20)
        Me.txtDSN.TabIndex = 3
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.BindingSource = Me.BindingSource1
        Me.BindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorCountItem, Me.BindingNavigatorPositionItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorSeparator2})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 361)
        Me.BindingNavigator1.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.BindingNavigator1.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.BindingNavigator1.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.BindingNavigator1.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Me.BindingNavigatorPositionItem
        Me.BindingNavigator1.Size = New System.Drawing.Size(385, 25)
        Me.BindingNavigator1.TabIndex = 6
        Me.BindingNavigator1.Text = "BindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 22)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        Me.BindingNavigatorSeparator2.Visible = False
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnSave, Me.btnDelete, Me.btnClose, Me.btnUndo, Me.btnNew, Me.btnTestConnection})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 6
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnNew, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnUndo, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDelete, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnTestConnection, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnClose, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'btnNew
        '
        Me.btnNew.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnNew.Appearance.Options.UseFont = True
        Me.btnNew.Caption = "New"
        Me.btnNew.Id = 4
        Me.btnNew.LargeGlyph = Global.iGuide.My.Resources.Resources.NewPanel
        Me.btnNew.Name = "btnNew"
        '
        'btnSave
        '
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.Caption = "Save"
        Me.btnSave.Id = 0
        Me.btnSave.LargeGlyph = Global.iGuide.My.Resources.Resources.Save
        Me.btnSave.Name = "btnSave"
        '
        'btnUndo
        '
        Me.btnUndo.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnUndo.Appearance.Options.UseFont = True
        Me.btnUndo.Caption = "Undo"
        Me.btnUndo.Id = 3
        Me.btnUndo.LargeGlyph = Global.iGuide.My.Resources.Resources.Undo
        Me.btnUndo.Name = "btnUndo"
        '
        'btnDelete
        '
        Me.btnDelete.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnDelete.Appearance.Options.UseFont = True
        Me.btnDelete.Caption = "Delete"
        Me.btnDelete.Id = 1
        Me.btnDelete.LargeGlyph = Global.iGuide.My.Resources.Resources.Delete2
        Me.btnDelete.Name = "btnDelete"
        '
        'btnTestConnection
        '
        Me.btnTestConnection.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!)
        Me.btnTestConnection.Appearance.Options.UseFont = True
        Me.btnTestConnection.Caption = "Test Connection"
        Me.btnTestConnection.Id = 5
        Me.btnTestConnection.LargeGlyph = Global.iGuide.My.Resources.Resources.Connect
        Me.btnTestConnection.Name = "btnTestConnection"
        '
        'btnClose
        '
        Me.btnClose.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnClose.Appearance.Options.UseFont = True
        Me.btnClose.Caption = "Close"
        Me.btnClose.Id = 2
        Me.btnClose.LargeGlyph = Global.iGuide.My.Resources.Resources.Close
        Me.btnClose.Name = "btnClose"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(385, 56)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 386)
        Me.barDockControlBottom.Size = New System.Drawing.Size(385, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 56)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 330)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(385, 56)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 330)
        '
        'Connection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(385, 386)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.Controls.Add(Me.tabConnection)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "braneTra Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "Connection"
        Me.Text = "Database Connection"
        CType(Me.tabConnection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabConnection.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        CType(Me.txtCustom1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTimeout.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDatabase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAuthentication.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConnectionName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboServerType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tabConnection As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents btnSave As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnDelete As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnClose As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents btnUndo As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnNew As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents lbl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDatabase As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblLine As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboAuthentication As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lbl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblConnectionName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtConnectionName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cboServerType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblServerType As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lbl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtUserID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lbl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDSN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnTestConnection As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents lblTimeout As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboTimeout As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtCustom1 As DevExpress.XtraEditors.TextEdit
End Class
