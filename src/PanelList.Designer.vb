<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelList))
        Me.grdPanelList = New DevExpress.XtraGrid.GridControl
        Me.gvwPanelList = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox11 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.btnOk = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddNewPanel = New DevExpress.XtraEditors.SimpleButton
        Me.btnDownloadPanels = New DevExpress.XtraEditors.SimpleButton
        CType(Me.grdPanelList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvwPanelList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdPanelList
        '
        Me.grdPanelList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPanelList.Location = New System.Drawing.Point(12, 12)
        Me.grdPanelList.MainView = Me.gvwPanelList
        Me.grdPanelList.Name = "grdPanelList"
        Me.grdPanelList.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox11})
        Me.grdPanelList.Size = New System.Drawing.Size(760, 509)
        Me.grdPanelList.TabIndex = 6
        Me.grdPanelList.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvwPanelList})
        '
        'gvwPanelList
        '
        Me.gvwPanelList.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gvwPanelList.Appearance.FocusedCell.ForeColor = System.Drawing.Color.White
        Me.gvwPanelList.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvwPanelList.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvwPanelList.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gvwPanelList.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gvwPanelList.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvwPanelList.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvwPanelList.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.gvwPanelList.Appearance.Row.Options.UseBackColor = True
        Me.gvwPanelList.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1})
        Me.gvwPanelList.GridControl = Me.grdPanelList
        Me.gvwPanelList.Name = "gvwPanelList"
        Me.gvwPanelList.OptionsView.ShowGroupPanel = False
        Me.gvwPanelList.OptionsView.ShowIndicator = False
        Me.gvwPanelList.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Panel Name"
        Me.GridColumn1.ColumnEdit = Me.RepositoryItemComboBox11
        Me.GridColumn1.FieldName = "strPanelName"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowSize = False
        Me.GridColumn1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.GridColumn1.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn1.OptionsFilter.AllowFilter = False
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 400
        '
        'RepositoryItemComboBox11
        '
        Me.RepositoryItemComboBox11.AutoHeight = False
        SerializableAppearanceObject1.Options.UseTextOptions = True
        SerializableAppearanceObject1.TextOptions.HotkeyPrefix = DevExpress.Utils.HKeyPrefix.Show
        Me.RepositoryItemComboBox11.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton})
        Me.RepositoryItemComboBox11.DropDownRows = 35
        Me.RepositoryItemComboBox11.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Standard
        Me.RepositoryItemComboBox11.Name = "RepositoryItemComboBox11"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(697, 527)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(616, 527)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 9
        Me.btnOk.Text = "OK"
        '
        'btnAddNewPanel
        '
        Me.btnAddNewPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAddNewPanel.Location = New System.Drawing.Point(12, 527)
        Me.btnAddNewPanel.Name = "btnAddNewPanel"
        Me.btnAddNewPanel.Size = New System.Drawing.Size(93, 23)
        Me.btnAddNewPanel.TabIndex = 11
        Me.btnAddNewPanel.Text = "Add New Panel"
        '
        'btnDownloadPanels
        '
        Me.btnDownloadPanels.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDownloadPanels.Location = New System.Drawing.Point(111, 527)
        Me.btnDownloadPanels.Name = "btnDownloadPanels"
        Me.btnDownloadPanels.Size = New System.Drawing.Size(93, 23)
        Me.btnDownloadPanels.TabIndex = 12
        Me.btnDownloadPanels.Text = "Download Panels"
        '
        'PanelList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.btnDownloadPanels)
        Me.Controls.Add(Me.btnAddNewPanel)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.grdPanelList)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "braneTra Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MinimumSize = New System.Drawing.Size(750, 500)
        Me.Name = "PanelList"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Panel List"
        CType(Me.grdPanelList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvwPanelList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdPanelList As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvwPanelList As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemComboBox11 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddNewPanel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDownloadPanels As DevExpress.XtraEditors.SimpleButton
End Class
