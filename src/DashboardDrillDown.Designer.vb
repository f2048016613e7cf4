<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DashboardDrillDown
    Inherits iGuide._base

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DashboardDrillDown))
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.lblBottomGap = New DevExpress.XtraEditors.LabelControl
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar
        Me.btnRefresh = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnPrint = New DevExpress.XtraBars.BarLargeButtonItem
        Me.btnClose = New DevExpress.XtraBars.BarLargeButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.scrDrillDownScrollable = New DevExpress.XtraEditors.XtraScrollableControl
        Me.txtDateFieldName = New DevExpress.XtraEditors.TextEdit
        Me.txtConnectionType = New DevExpress.XtraEditors.TextEdit
        Me.txtDateVariable = New DevExpress.XtraEditors.TextEdit
        Me.txtPanelName = New DevExpress.XtraEditors.TextEdit
        Me.txtRowsReturned = New DevExpress.XtraEditors.TextEdit
        Me.txtConnectionName = New DevExpress.XtraEditors.TextEdit
        Me.txtWhereClause = New DevExpress.XtraEditors.TextEdit
        Me.txtDataSource = New DevExpress.XtraEditors.TextEdit
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scrDrillDownScrollable.SuspendLayout()
        CType(Me.txtDateFieldName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConnectionType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateVariable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPanelName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRowsReturned.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConnectionName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWhereClause.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataSource.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureEdit1
        '
        Me.PictureEdit1.EditValue = My.Resources.Resources.MagnifyingGlass
        Me.PictureEdit1.Location = New System.Drawing.Point(27, 2)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit1.Properties.InitialImage = My.Resources.Resources.MagnifyingGlass
        Me.PictureEdit1.Size = New System.Drawing.Size(18, 18)
        Me.PictureEdit1.TabIndex = 26
        Me.PictureEdit1.Visible = False
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.EditValue = "Last Quarter to Date"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(253, 2)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBoxEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.ComboBoxEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"All Dates", "Custom", "Today", "Yesterday", "2 Days Ago", "This Week", "This Month", "This Quarter", "This Year", "Last Week", "Last Week Sat to Fri", "Last 7 Days", "Last 7 to Next 7 Days", "Last Week to Date", "Last Month", "Last 30 Days", "Last 30 to Next 30 Days", "Last Month to Date", "Last Quarter", "Last Quarter to Date", "Last Year", "Last Year to Date", "Year To Date"})
        Me.ComboBoxEdit1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(120, 18)
        Me.ComboBoxEdit1.TabIndex = 20
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelControl1.Location = New System.Drawing.Point(49, 3)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(144, 13)
        ToolTipTitleItem1.Text = "Title"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Description"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.LabelControl1.SuperTip = SuperToolTip1
        Me.LabelControl1.TabIndex = 19
        '
        'lblBottomGap
        '
        Me.lblBottomGap.Location = New System.Drawing.Point(22, 322)
        Me.lblBottomGap.Name = "lblBottomGap"
        Me.lblBottomGap.Size = New System.Drawing.Size(0, 13)
        Me.lblBottomGap.TabIndex = 19
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnRefresh, Me.btnClose, Me.btnPrint})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 3
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnRefresh, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnPrint, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnClose, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'btnRefresh
        '
        Me.btnRefresh.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!)
        Me.btnRefresh.Appearance.Options.UseFont = True
        Me.btnRefresh.Caption = "Refresh"
        Me.btnRefresh.Id = 0
        Me.btnRefresh.LargeGlyph = My.Resources.Resources.Refresh
        Me.btnRefresh.Name = "btnRefresh"
        '
        'btnPrint
        '
        Me.btnPrint.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!)
        Me.btnPrint.Appearance.Options.UseFont = True
        Me.btnPrint.Caption = "Print"
        Me.btnPrint.Id = 2
        Me.btnPrint.LargeGlyph = My.Resources.Resources.Print
        Me.btnPrint.Name = "btnPrint"
        '
        'btnClose
        '
        Me.btnClose.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!)
        Me.btnClose.Appearance.Options.UseFont = True
        Me.btnClose.Caption = "Close"
        Me.btnClose.Id = 1
        Me.btnClose.LargeGlyph = My.Resources.Resources.Close
        Me.btnClose.Name = "btnClose"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(401, 56)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 443)
        Me.barDockControlBottom.Size = New System.Drawing.Size(401, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 56)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 387)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(401, 56)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 387)
        '
        'scrDrillDownScrollable
        '
        Me.scrDrillDownScrollable.Controls.Add(Me.txtDateFieldName)
        Me.scrDrillDownScrollable.Controls.Add(Me.txtConnectionType)
        Me.scrDrillDownScrollable.Controls.Add(Me.txtDateVariable)
        Me.scrDrillDownScrollable.Controls.Add(Me.txtPanelName)
        Me.scrDrillDownScrollable.Controls.Add(Me.txtRowsReturned)
        Me.scrDrillDownScrollable.Controls.Add(Me.txtConnectionName)
        Me.scrDrillDownScrollable.Controls.Add(Me.txtWhereClause)
        Me.scrDrillDownScrollable.Controls.Add(Me.txtDataSource)
        Me.scrDrillDownScrollable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scrDrillDownScrollable.Location = New System.Drawing.Point(0, 56)
        Me.scrDrillDownScrollable.Name = "scrDrillDownScrollable"
        Me.scrDrillDownScrollable.Size = New System.Drawing.Size(401, 387)
        Me.scrDrillDownScrollable.TabIndex = 25
        '
        'txtDateFieldName
        '
        Me.txtDateFieldName.Location = New System.Drawing.Point(302, 326)
        Me.txtDateFieldName.MenuManager = Me.BarManager1
        Me.txtDateFieldName.Name = "txtDateFieldName"
        Me.txtDateFieldName.Size = New System.Drawing.Size(87, 20)
        Me.txtDateFieldName.TabIndex = 7
        Me.txtDateFieldName.Visible = False
        '
        'txtConnectionType
        '
        Me.txtConnectionType.Location = New System.Drawing.Point(168, 352)
        Me.txtConnectionType.MenuManager = Me.BarManager1
        Me.txtConnectionType.Name = "txtConnectionType"
        Me.txtConnectionType.Size = New System.Drawing.Size(128, 20)
        Me.txtConnectionType.TabIndex = 6
        Me.txtConnectionType.Visible = False
        '
        'txtDateVariable
        '
        Me.txtDateVariable.Location = New System.Drawing.Point(12, 352)
        Me.txtDateVariable.MenuManager = Me.BarManager1
        Me.txtDateVariable.Name = "txtDateVariable"
        Me.txtDateVariable.Size = New System.Drawing.Size(150, 20)
        Me.txtDateVariable.TabIndex = 5
        Me.txtDateVariable.Visible = False
        '
        'txtPanelName
        '
        Me.txtPanelName.Location = New System.Drawing.Point(168, 326)
        Me.txtPanelName.MenuManager = Me.BarManager1
        Me.txtPanelName.Name = "txtPanelName"
        Me.txtPanelName.Size = New System.Drawing.Size(128, 20)
        Me.txtPanelName.TabIndex = 4
        Me.txtPanelName.Visible = False
        '
        'txtRowsReturned
        '
        Me.txtRowsReturned.Location = New System.Drawing.Point(302, 300)
        Me.txtRowsReturned.MenuManager = Me.BarManager1
        Me.txtRowsReturned.Name = "txtRowsReturned"
        Me.txtRowsReturned.Size = New System.Drawing.Size(87, 20)
        Me.txtRowsReturned.TabIndex = 3
        Me.txtRowsReturned.Visible = False
        '
        'txtConnectionName
        '
        Me.txtConnectionName.Location = New System.Drawing.Point(168, 300)
        Me.txtConnectionName.MenuManager = Me.BarManager1
        Me.txtConnectionName.Name = "txtConnectionName"
        Me.txtConnectionName.Size = New System.Drawing.Size(128, 20)
        Me.txtConnectionName.TabIndex = 2
        Me.txtConnectionName.Visible = False
        '
        'txtWhereClause
        '
        Me.txtWhereClause.Location = New System.Drawing.Point(12, 326)
        Me.txtWhereClause.MenuManager = Me.BarManager1
        Me.txtWhereClause.Name = "txtWhereClause"
        Me.txtWhereClause.Size = New System.Drawing.Size(150, 20)
        Me.txtWhereClause.TabIndex = 1
        Me.txtWhereClause.Visible = False
        '
        'txtDataSource
        '
        Me.txtDataSource.Location = New System.Drawing.Point(12, 300)
        Me.txtDataSource.MenuManager = Me.BarManager1
        Me.txtDataSource.Name = "txtDataSource"
        Me.txtDataSource.Size = New System.Drawing.Size(150, 20)
        Me.txtDataSource.TabIndex = 0
        Me.txtDataSource.Visible = False
        '
        'DashboardDrillDown
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(401, 443)
        Me.Controls.Add(Me.scrDrillDownScrollable)
        Me.Controls.Add(Me.lblBottomGap)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "iRely Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "DashboardDrillDown"
        Me.Text = "Drill Down"
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scrDrillDownScrollable.ResumeLayout(False)
        CType(Me.txtDateFieldName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConnectionType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateVariable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPanelName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRowsReturned.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConnectionName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWhereClause.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataSource.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureEdit2 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBottomGap As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents btnRefresh As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnClose As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarLargeButtonItem

    Friend WithEvents scrDrillDownScrollable As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents txtDataSource As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtWhereClause As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPanelName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRowsReturned As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtConnectionName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtConnectionType As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDateVariable As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDateFieldName As DevExpress.XtraEditors.TextEdit
End Class
