<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelTab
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
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelTab))
        Me.RepositoryItemComboBox11 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.lblUp = New DevExpress.XtraEditors.LabelControl
        Me.lblDown = New DevExpress.XtraEditors.LabelControl
        Me.btnDown = New DevExpress.XtraEditors.SimpleButton
        Me.btnUp = New DevExpress.XtraEditors.SimpleButton
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.btnOk = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.lblDefaultTab = New DevExpress.XtraEditors.LabelControl
        Me.cboDefaultTab = New DevExpress.XtraEditors.ComboBoxEdit
        Me.grdPanelTab = New DevExpress.XtraGrid.GridControl
        Me.gvwColumn1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        CType(Me.RepositoryItemComboBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDefaultTab.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPanelTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvwColumn1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RepositoryItemComboBox11
        '
        Me.RepositoryItemComboBox11.AutoHeight = False
        SerializableAppearanceObject1.Options.UseTextOptions = True
        SerializableAppearanceObject1.TextOptions.HotkeyPrefix = DevExpress.Utils.HKeyPrefix.Show
        Me.RepositoryItemComboBox11.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Right, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.RepositoryItemComboBox11.DropDownRows = 35
        Me.RepositoryItemComboBox11.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Standard
        Me.RepositoryItemComboBox11.Name = "RepositoryItemComboBox11"
        '
        'lblUp
        '
        Me.lblUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUp.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblUp.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblUp.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblUp.Location = New System.Drawing.Point(360, 80)
        Me.lblUp.Name = "lblUp"
        Me.lblUp.Size = New System.Drawing.Size(25, 11)
        Me.lblUp.TabIndex = 74
        Me.lblUp.Text = "Up"
        '
        'lblDown
        '
        Me.lblDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDown.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblDown.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDown.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDown.Location = New System.Drawing.Point(360, 128)
        Me.lblDown.Name = "lblDown"
        Me.lblDown.Size = New System.Drawing.Size(25, 11)
        Me.lblDown.TabIndex = 73
        Me.lblDown.Text = "Down"
        '
        'btnDown
        '
        Me.btnDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDown.Image = My.Resources.Resources.Down
        Me.btnDown.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDown.Location = New System.Drawing.Point(360, 104)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(25, 23)
        Me.btnDown.TabIndex = 5
        Me.btnDown.TabStop = False
        Me.btnDown.Text = "OK"
        '
        'btnUp
        '
        Me.btnUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUp.Image = My.Resources.Resources.Up
        Me.btnUp.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnUp.Location = New System.Drawing.Point(360, 56)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(25, 23)
        Me.btnUp.TabIndex = 4
        Me.btnUp.TabStop = False
        Me.btnUp.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(279, 340)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(198, 340)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "OK"
        '
        'LabelControl1
        '
        Me.LabelControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(360, 40)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(25, 11)
        Me.LabelControl1.TabIndex = 78
        Me.LabelControl1.Text = "Move"
        '
        'lblDefaultTab
        '
        Me.lblDefaultTab.Location = New System.Drawing.Point(12, 12)
        Me.lblDefaultTab.Name = "lblDefaultTab"
        Me.lblDefaultTab.Size = New System.Drawing.Size(56, 13)
        Me.lblDefaultTab.TabIndex = 80
        Me.lblDefaultTab.Text = "Default Tab"
        '
        'cboDefaultTab
        '
        Me.cboDefaultTab.EditValue = ""
        Me.cboDefaultTab.Location = New System.Drawing.Point(74, 9)
        Me.cboDefaultTab.Name = "cboDefaultTab"
        Me.cboDefaultTab.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDefaultTab.Size = New System.Drawing.Size(164, 20)
        Me.cboDefaultTab.TabIndex = 1
        '
        'grdPanelTab
        '
        Me.grdPanelTab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPanelTab.Location = New System.Drawing.Point(12, 35)
        Me.grdPanelTab.MainView = Me.gvwColumn1
        Me.grdPanelTab.Name = "grdPanelTab"
        Me.grdPanelTab.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox1})
        Me.grdPanelTab.Size = New System.Drawing.Size(342, 299)
        Me.grdPanelTab.TabIndex = 0
        Me.grdPanelTab.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvwColumn1})
        '
        'gvwColumn1
        '
        Me.gvwColumn1.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gvwColumn1.Appearance.FocusedCell.ForeColor = System.Drawing.Color.White
        Me.gvwColumn1.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvwColumn1.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvwColumn1.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gvwColumn1.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gvwColumn1.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvwColumn1.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvwColumn1.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.gvwColumn1.Appearance.Row.Options.UseBackColor = True
        Me.gvwColumn1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1})
        Me.gvwColumn1.GridControl = Me.grdPanelTab
        Me.gvwColumn1.Name = "gvwColumn1"
        Me.gvwColumn1.OptionsView.ShowGroupPanel = False
        Me.gvwColumn1.OptionsView.ShowIndicator = False
        Me.gvwColumn1.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Tab Name"
        Me.GridColumn1.ColumnEdit = Me.RepositoryItemComboBox1
        Me.GridColumn1.FieldName = "strTabName"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowSize = False
        Me.GridColumn1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.GridColumn1.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn1.OptionsFilter.AllowFilter = False
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 400
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        SerializableAppearanceObject2.Options.UseTextOptions = True
        SerializableAppearanceObject2.TextOptions.HotkeyPrefix = DevExpress.Utils.HKeyPrefix.Show
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Right, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemComboBox1.DropDownRows = 35
        Me.RepositoryItemComboBox1.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Standard
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'PanelTab
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(390, 375)
        Me.Controls.Add(Me.grdPanelTab)
        Me.Controls.Add(Me.lblDefaultTab)
        Me.Controls.Add(Me.cboDefaultTab)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.lblUp)
        Me.Controls.Add(Me.lblDown)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.btnUp)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "braneTra Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MinimumSize = New System.Drawing.Size(375, 300)
        Me.Name = "PanelTab"
        Me.Text = "Dashboard Tabs"
        CType(Me.RepositoryItemComboBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDefaultTab.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdPanelTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvwColumn1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblUp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDown As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnDown As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDefaultTab As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboDefaultTab As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents RepositoryItemComboBox11 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents grdPanelTab As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvwColumn1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
End Class
