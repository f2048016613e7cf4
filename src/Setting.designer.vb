<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Setting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Setting))
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.btnOk = New DevExpress.XtraEditors.SimpleButton
        Me.chkAutoRefresh = New DevExpress.XtraEditors.CheckEdit
        Me.grpDashboardOptions = New DevExpress.XtraEditors.GroupControl
        Me.chkSaveGridLayout = New DevExpress.XtraEditors.CheckEdit
        Me.lblDefaultTab = New DevExpress.XtraEditors.LabelControl
        Me.cboDefaultTab = New DevExpress.XtraEditors.ComboBoxEdit
        Me.chkRefreshTab = New DevExpress.XtraEditors.CheckEdit
        Me.lblMinutes = New DevExpress.XtraEditors.LabelControl
        Me.cboAutoRefreshMinute = New DevExpress.XtraEditors.ComboBoxEdit
        Me.tabOption = New DevExpress.XtraTab.XtraTabControl
        Me.tabSetup = New DevExpress.XtraTab.XtraTabPage
        Me.grpDefaultGridSetting = New DevExpress.XtraEditors.GroupControl
        Me.chkColumnResizing = New DevExpress.XtraEditors.CheckEdit
        Me.chkColumnMoving = New DevExpress.XtraEditors.CheckEdit
        Me.chkColumnSorting = New DevExpress.XtraEditors.CheckEdit
        Me.chkColumnFiltering = New DevExpress.XtraEditors.CheckEdit
        Me.grpSecurity = New DevExpress.XtraEditors.GroupControl
        Me.chkRememberUserName = New DevExpress.XtraEditors.CheckEdit
        Me.tabTheme = New DevExpress.XtraTab.XtraTabPage
        Me.grpThemePicture = New DevExpress.XtraEditors.GroupControl
        Me.picTheme = New DevExpress.XtraEditors.PictureEdit
        Me.grpTheme = New DevExpress.XtraEditors.GroupControl
        Me.lstTheme = New DevExpress.XtraEditors.ListBoxControl
        CType(Me.chkAutoRefresh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpDashboardOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDashboardOptions.SuspendLayout()
        CType(Me.chkSaveGridLayout.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDefaultTab.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRefreshTab.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAutoRefreshMinute.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabOption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabOption.SuspendLayout()
        Me.tabSetup.SuspendLayout()
        CType(Me.grpDefaultGridSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDefaultGridSetting.SuspendLayout()
        CType(Me.chkColumnResizing.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkColumnMoving.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkColumnSorting.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkColumnFiltering.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSecurity.SuspendLayout()
        CType(Me.chkRememberUserName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTheme.SuspendLayout()
        CType(Me.grpThemePicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpThemePicture.SuspendLayout()
        CType(Me.picTheme.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpTheme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTheme.SuspendLayout()
        CType(Me.lstTheme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(508, 415)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(427, 415)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "OK"
        '
        'chkAutoRefresh
        '
        Me.chkAutoRefresh.Location = New System.Drawing.Point(17, 43)
        Me.chkAutoRefresh.Name = "chkAutoRefresh"
        Me.chkAutoRefresh.Properties.Caption = "Auto Refresh panels every"
        Me.chkAutoRefresh.Size = New System.Drawing.Size(150, 18)
        Me.chkAutoRefresh.TabIndex = 0
        '
        'grpDashboardOptions
        '
        Me.grpDashboardOptions.Controls.Add(Me.chkSaveGridLayout)
        Me.grpDashboardOptions.Controls.Add(Me.lblDefaultTab)
        Me.grpDashboardOptions.Controls.Add(Me.cboDefaultTab)
        Me.grpDashboardOptions.Controls.Add(Me.chkRefreshTab)
        Me.grpDashboardOptions.Controls.Add(Me.lblMinutes)
        Me.grpDashboardOptions.Controls.Add(Me.cboAutoRefreshMinute)
        Me.grpDashboardOptions.Controls.Add(Me.chkAutoRefresh)
        Me.grpDashboardOptions.Location = New System.Drawing.Point(26, 49)
        Me.grpDashboardOptions.Name = "grpDashboardOptions"
        Me.grpDashboardOptions.Size = New System.Drawing.Size(312, 172)
        Me.grpDashboardOptions.TabIndex = 8
        Me.grpDashboardOptions.Text = "Dashboard Settings"
        '
        'chkSaveGridLayout
        '
        Me.chkSaveGridLayout.Location = New System.Drawing.Point(17, 93)
        Me.chkSaveGridLayout.Name = "chkSaveGridLayout"
        Me.chkSaveGridLayout.Properties.Caption = "Automatically save the Grid or Pivot Grid Layouts"
        Me.chkSaveGridLayout.Size = New System.Drawing.Size(275, 18)
        Me.chkSaveGridLayout.TabIndex = 83
        '
        'lblDefaultTab
        '
        Me.lblDefaultTab.Location = New System.Drawing.Point(21, 121)
        Me.lblDefaultTab.Name = "lblDefaultTab"
        Me.lblDefaultTab.Size = New System.Drawing.Size(112, 13)
        Me.lblDefaultTab.TabIndex = 82
        Me.lblDefaultTab.Text = "Startup Dashboard Tab"
        '
        'cboDefaultTab
        '
        Me.cboDefaultTab.EditValue = ""
        Me.cboDefaultTab.Location = New System.Drawing.Point(18, 138)
        Me.cboDefaultTab.Name = "cboDefaultTab"
        Me.cboDefaultTab.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDefaultTab.Properties.DropDownRows = 35
        Me.cboDefaultTab.Size = New System.Drawing.Size(187, 20)
        Me.cboDefaultTab.TabIndex = 81
        '
        'chkRefreshTab
        '
        Me.chkRefreshTab.Location = New System.Drawing.Point(17, 68)
        Me.chkRefreshTab.Name = "chkRefreshTab"
        Me.chkRefreshTab.Properties.Caption = "Refresh panels when switching between tabs"
        Me.chkRefreshTab.Size = New System.Drawing.Size(247, 18)
        Me.chkRefreshTab.TabIndex = 2
        '
        'lblMinutes
        '
        Me.lblMinutes.Location = New System.Drawing.Point(227, 46)
        Me.lblMinutes.Name = "lblMinutes"
        Me.lblMinutes.Size = New System.Drawing.Size(37, 13)
        Me.lblMinutes.TabIndex = 8
        Me.lblMinutes.Text = "Minutes"
        '
        'cboAutoRefreshMinute
        '
        Me.cboAutoRefreshMinute.EditValue = "15"
        Me.cboAutoRefreshMinute.Enabled = False
        Me.cboAutoRefreshMinute.Location = New System.Drawing.Point(171, 43)
        Me.cboAutoRefreshMinute.Name = "cboAutoRefreshMinute"
        Me.cboAutoRefreshMinute.Properties.AutoComplete = False
        Me.cboAutoRefreshMinute.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAutoRefreshMinute.Properties.DropDownRows = 35
        Me.cboAutoRefreshMinute.Properties.Items.AddRange(New Object() {"1", "5", "10", "15", "20", "25", "30", "45", "60", "90", "120", "180", "240", "360", "720", "1440"})
        Me.cboAutoRefreshMinute.Size = New System.Drawing.Size(50, 20)
        Me.cboAutoRefreshMinute.TabIndex = 1
        '
        'tabOption
        '
        Me.tabOption.Location = New System.Drawing.Point(7, 9)
        Me.tabOption.Name = "tabOption"
        Me.tabOption.SelectedTabPage = Me.tabSetup
        Me.tabOption.Size = New System.Drawing.Size(576, 396)
        Me.tabOption.TabIndex = 87
        Me.tabOption.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabSetup, Me.tabTheme})
        '
        'tabSetup
        '
        Me.tabSetup.Controls.Add(Me.grpDefaultGridSetting)
        Me.tabSetup.Controls.Add(Me.grpSecurity)
        Me.tabSetup.Controls.Add(Me.grpDashboardOptions)
        Me.tabSetup.Name = "tabSetup"
        Me.tabSetup.Size = New System.Drawing.Size(573, 370)
        Me.tabSetup.Text = "Setup"
        '
        'grpDefaultGridSetting
        '
        Me.grpDefaultGridSetting.Controls.Add(Me.chkColumnResizing)
        Me.grpDefaultGridSetting.Controls.Add(Me.chkColumnMoving)
        Me.grpDefaultGridSetting.Controls.Add(Me.chkColumnSorting)
        Me.grpDefaultGridSetting.Controls.Add(Me.chkColumnFiltering)
        Me.grpDefaultGridSetting.Location = New System.Drawing.Point(359, 49)
        Me.grpDefaultGridSetting.Name = "grpDefaultGridSetting"
        Me.grpDefaultGridSetting.Size = New System.Drawing.Size(191, 172)
        Me.grpDefaultGridSetting.TabIndex = 10
        Me.grpDefaultGridSetting.Text = "Default Grid Settings"
        '
        'chkColumnResizing
        '
        Me.chkColumnResizing.Location = New System.Drawing.Point(15, 119)
        Me.chkColumnResizing.Name = "chkColumnResizing"
        Me.chkColumnResizing.Properties.Caption = "Enable Column Resizing"
        Me.chkColumnResizing.Size = New System.Drawing.Size(140, 18)
        Me.chkColumnResizing.TabIndex = 5
        '
        'chkColumnMoving
        '
        Me.chkColumnMoving.Location = New System.Drawing.Point(15, 93)
        Me.chkColumnMoving.Name = "chkColumnMoving"
        Me.chkColumnMoving.Properties.Caption = "Enable Column Moving"
        Me.chkColumnMoving.Size = New System.Drawing.Size(140, 18)
        Me.chkColumnMoving.TabIndex = 4
        '
        'chkColumnSorting
        '
        Me.chkColumnSorting.Location = New System.Drawing.Point(15, 67)
        Me.chkColumnSorting.Name = "chkColumnSorting"
        Me.chkColumnSorting.Properties.Caption = "Enable Column Sorting"
        Me.chkColumnSorting.Size = New System.Drawing.Size(140, 18)
        Me.chkColumnSorting.TabIndex = 3
        '
        'chkColumnFiltering
        '
        Me.chkColumnFiltering.Location = New System.Drawing.Point(15, 41)
        Me.chkColumnFiltering.Name = "chkColumnFiltering"
        Me.chkColumnFiltering.Properties.Caption = "Enable Column Filtering"
        Me.chkColumnFiltering.Size = New System.Drawing.Size(140, 18)
        Me.chkColumnFiltering.TabIndex = 2
        '
        'grpSecurity
        '
        Me.grpSecurity.Controls.Add(Me.chkRememberUserName)
        Me.grpSecurity.Location = New System.Drawing.Point(26, 247)
        Me.grpSecurity.Name = "grpSecurity"
        Me.grpSecurity.Size = New System.Drawing.Size(524, 80)
        Me.grpSecurity.TabIndex = 9
        Me.grpSecurity.Text = "Dashboard Security"
        '
        'chkRememberUserName
        '
        Me.chkRememberUserName.Location = New System.Drawing.Point(17, 40)
        Me.chkRememberUserName.Name = "chkRememberUserName"
        Me.chkRememberUserName.Properties.Caption = "Remember User Name when starting iGuide"
        Me.chkRememberUserName.Size = New System.Drawing.Size(231, 18)
        Me.chkRememberUserName.TabIndex = 2
        '
        'tabTheme
        '
        Me.tabTheme.Controls.Add(Me.grpThemePicture)
        Me.tabTheme.Controls.Add(Me.grpTheme)
        Me.tabTheme.Name = "tabTheme"
        Me.tabTheme.Size = New System.Drawing.Size(573, 370)
        Me.tabTheme.Text = "Themes"
        '
        'grpThemePicture
        '
        Me.grpThemePicture.Controls.Add(Me.picTheme)
        Me.grpThemePicture.Location = New System.Drawing.Point(136, 22)
        Me.grpThemePicture.Name = "grpThemePicture"
        Me.grpThemePicture.Size = New System.Drawing.Size(426, 327)
        Me.grpThemePicture.TabIndex = 89
        Me.grpThemePicture.Text = "Preview"
        '
        'picTheme
        '
        Me.picTheme.EditValue = My.Resources.Resources.ThemeDashboardBlue
        Me.picTheme.Location = New System.Drawing.Point(2, 23)
        Me.picTheme.Name = "picTheme"
        Me.picTheme.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.picTheme.Properties.Appearance.Options.UseBackColor = True
        Me.picTheme.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.picTheme.Properties.PictureAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.picTheme.Size = New System.Drawing.Size(422, 302)
        Me.picTheme.TabIndex = 0
        '
        'grpTheme
        '
        Me.grpTheme.Controls.Add(Me.lstTheme)
        Me.grpTheme.Location = New System.Drawing.Point(17, 22)
        Me.grpTheme.Name = "grpTheme"
        Me.grpTheme.Size = New System.Drawing.Size(108, 327)
        Me.grpTheme.TabIndex = 88
        Me.grpTheme.Text = "Themes"
        '
        'lstTheme
        '
        Me.lstTheme.Items.AddRange(New Object() {"iRely Blue", "Caramel", "Money Twins", "Lilian", "Blend", "Asphalt World", "Imaginary", "Office Silver", "Office Green", "Office Pink", "Black", "Blue", "Holiday"})
        Me.lstTheme.Location = New System.Drawing.Point(4, 24)
        Me.lstTheme.Name = "lstTheme"
        Me.lstTheme.Size = New System.Drawing.Size(100, 299)
        Me.lstTheme.TabIndex = 87
        '
        'Setting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(592, 447)
        Me.Controls.Add(Me.tabOption)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "iRely Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(608, 485)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(608, 485)
        Me.Name = "Setting"
        Me.Text = "Options"
        CType(Me.chkAutoRefresh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpDashboardOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDashboardOptions.ResumeLayout(False)
        Me.grpDashboardOptions.PerformLayout()
        CType(Me.chkSaveGridLayout.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDefaultTab.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRefreshTab.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAutoRefreshMinute.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabOption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabOption.ResumeLayout(False)
        Me.tabSetup.ResumeLayout(False)
        CType(Me.grpDefaultGridSetting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDefaultGridSetting.ResumeLayout(False)
        CType(Me.chkColumnResizing.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkColumnMoving.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkColumnSorting.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkColumnFiltering.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSecurity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSecurity.ResumeLayout(False)
        CType(Me.chkRememberUserName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTheme.ResumeLayout(False)
        CType(Me.grpThemePicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpThemePicture.ResumeLayout(False)
        CType(Me.picTheme.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpTheme, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTheme.ResumeLayout(False)
        CType(Me.lstTheme, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkAutoRefresh As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpDashboardOptions As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblMinutes As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboAutoRefreshMinute As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkRefreshTab As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents tabOption As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabSetup As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabTheme As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents grpThemePicture As DevExpress.XtraEditors.GroupControl
    Friend WithEvents picTheme As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents grpTheme As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lstTheme As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents grpSecurity As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkRememberUserName As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblDefaultTab As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboDefaultTab As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents grpDefaultGridSetting As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkColumnFiltering As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkColumnSorting As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkColumnMoving As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkColumnResizing As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSaveGridLayout As DevExpress.XtraEditors.CheckEdit

End Class
