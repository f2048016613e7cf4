<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportGroup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportGroup))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.RepositoryItemComboBox11 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.lblUp = New DevExpress.XtraEditors.LabelControl()
        Me.lblDown = New DevExpress.XtraEditors.LabelControl()
        Me.btnDown = New DevExpress.XtraEditors.SimpleButton()
        Me.btnUp = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOk = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblDefaultGroup = New DevExpress.XtraEditors.LabelControl()
        Me.grdGroup = New DevExpress.XtraGrid.GridControl()
        Me.gvwGroup = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colGroup = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.repGroupButton = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.colRenameGroup = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSort = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.cboDefaultGroup = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.colUserName = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.RepositoryItemComboBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvwGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repGroupButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDefaultGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RepositoryItemComboBox11
        '
        Me.RepositoryItemComboBox11.AutoHeight = False
        SerializableAppearanceObject1.Options.UseTextOptions = True
        SerializableAppearanceObject1.TextOptions.HotkeyPrefix = DevExpress.Utils.HKeyPrefix.Show
        Me.RepositoryItemComboBox11.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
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
        'lblDefaultGroup
        '
        Me.lblDefaultGroup.Location = New System.Drawing.Point(12, 12)
        Me.lblDefaultGroup.Name = "lblDefaultGroup"
        Me.lblDefaultGroup.Size = New System.Drawing.Size(67, 13)
        Me.lblDefaultGroup.TabIndex = 80
        Me.lblDefaultGroup.Text = "Default Group"
        '
        'grdGroup
        '
        Me.grdGroup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdGroup.Location = New System.Drawing.Point(12, 35)
        Me.grdGroup.MainView = Me.gvwGroup
        Me.grdGroup.Name = "grdGroup"
        Me.grdGroup.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox1, Me.repGroupButton})
        Me.grdGroup.Size = New System.Drawing.Size(342, 299)
        Me.grdGroup.TabIndex = 0
        Me.grdGroup.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvwGroup})
        '
        'gvwGroup
        '
        Me.gvwGroup.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gvwGroup.Appearance.FocusedCell.ForeColor = System.Drawing.Color.White
        Me.gvwGroup.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvwGroup.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvwGroup.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gvwGroup.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gvwGroup.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvwGroup.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvwGroup.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.gvwGroup.Appearance.Row.Options.UseBackColor = True
        Me.gvwGroup.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colGroup, Me.colRenameGroup, Me.colSort, Me.colUserName})
        Me.gvwGroup.GridControl = Me.grdGroup
        Me.gvwGroup.Name = "gvwGroup"
        Me.gvwGroup.OptionsView.ShowGroupPanel = False
        Me.gvwGroup.OptionsView.ShowIndicator = False
        Me.gvwGroup.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'colGroup
        '
        Me.colGroup.Caption = "Group Name"
        Me.colGroup.ColumnEdit = Me.repGroupButton
        Me.colGroup.FieldName = "strGroup"
        Me.colGroup.Name = "colGroup"
        Me.colGroup.OptionsColumn.AllowSize = False
        Me.colGroup.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colGroup.OptionsFilter.AllowAutoFilter = False
        Me.colGroup.OptionsFilter.AllowFilter = False
        Me.colGroup.Visible = True
        Me.colGroup.VisibleIndex = 0
        Me.colGroup.Width = 400
        '
        'repGroupButton
        '
        Me.repGroupButton.AutoHeight = False
        SerializableAppearanceObject2.Options.UseTextOptions = True
        SerializableAppearanceObject2.TextOptions.HotkeyPrefix = DevExpress.Utils.HKeyPrefix.Show
        Me.repGroupButton.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.repGroupButton.Name = "repGroupButton"
        '
        'colRenameGroup
        '
        Me.colRenameGroup.Caption = "Rename Group"
        Me.colRenameGroup.FieldName = "strRenameGroup"
        Me.colRenameGroup.Name = "colRenameGroup"
        '
        'colSort
        '
        Me.colSort.Caption = "Sort"
        Me.colSort.FieldName = "intSort"
        Me.colSort.Name = "colSort"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        SerializableAppearanceObject3.Options.UseTextOptions = True
        SerializableAppearanceObject3.TextOptions.HotkeyPrefix = DevExpress.Utils.HKeyPrefix.Show
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemComboBox1.DropDownRows = 35
        Me.RepositoryItemComboBox1.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Standard
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'cboDefaultGroup
        '
        Me.cboDefaultGroup.EditValue = ""
        Me.cboDefaultGroup.Location = New System.Drawing.Point(85, 9)
        Me.cboDefaultGroup.Name = "cboDefaultGroup"
        Me.cboDefaultGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDefaultGroup.Size = New System.Drawing.Size(164, 20)
        Me.cboDefaultGroup.TabIndex = 1
        '
        'colUserName
        '
        Me.colUserName.Caption = "colUserName"
        Me.colUserName.FieldName = "strUserName"
        Me.colUserName.Name = "colUserName"
        '
        'ReportGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(390, 375)
        Me.Controls.Add(Me.grdGroup)
        Me.Controls.Add(Me.lblDefaultGroup)
        Me.Controls.Add(Me.cboDefaultGroup)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.lblUp)
        Me.Controls.Add(Me.lblDown)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.btnUp)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        LookAndFeel.SkinName = "iRely Blue"
        LookAndFeel.UseDefaultLookAndFeel = False
        Me.MinimumSize = New System.Drawing.Size(375, 300)
        Me.Name = "ReportGroup"
        Me.Text = "Report Groups"
        CType(Me.RepositoryItemComboBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvwGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repGroupButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDefaultGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents lblDefaultGroup As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RepositoryItemComboBox11 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents grdGroup As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvwGroup As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colGroup As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents cboDefaultGroup As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents repGroupButton As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents colRenameGroup As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSort As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUserName As DevExpress.XtraGrid.Columns.GridColumn
End Class
