<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportList))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.grdReportList = New DevExpress.XtraGrid.GridControl
        Me.gvwReportList = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox11 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.btnOk = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddNewReport = New DevExpress.XtraEditors.SimpleButton
        CType(Me.grdReportList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvwReportList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdReportList
        '
        Me.grdReportList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdReportList.Location = New System.Drawing.Point(12, 12)
        Me.grdReportList.MainView = Me.gvwReportList
        Me.grdReportList.Name = "grdReportList"
        Me.grdReportList.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox11})
        Me.grdReportList.Size = New System.Drawing.Size(676, 509)
        Me.grdReportList.TabIndex = 6
        Me.grdReportList.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvwReportList})
        '
        'gvwReportList
        '
        Me.gvwReportList.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gvwReportList.Appearance.FocusedCell.ForeColor = System.Drawing.Color.White
        Me.gvwReportList.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvwReportList.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvwReportList.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gvwReportList.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gvwReportList.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvwReportList.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvwReportList.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.gvwReportList.Appearance.Row.Options.UseBackColor = True
        Me.gvwReportList.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1})
        Me.gvwReportList.GridControl = Me.grdReportList
        Me.gvwReportList.Name = "gvwReportList"
        Me.gvwReportList.OptionsView.ShowGroupPanel = False
        Me.gvwReportList.OptionsView.ShowIndicator = False
        Me.gvwReportList.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Reports"
        Me.GridColumn1.ColumnEdit = Me.RepositoryItemComboBox11
        Me.GridColumn1.FieldName = "strReportName"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowSize = False
        Me.GridColumn1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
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
        Me.RepositoryItemComboBox11.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemComboBox11.DropDownRows = 35
        Me.RepositoryItemComboBox11.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Standard
        Me.RepositoryItemComboBox11.Name = "RepositoryItemComboBox11"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(613, 527)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(532, 527)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 9
        Me.btnOk.Text = "OK"
        '
        'btnAddNewReport
        '
        Me.btnAddNewReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAddNewReport.Location = New System.Drawing.Point(12, 527)
        Me.btnAddNewReport.Name = "btnAddNewReport"
        Me.btnAddNewReport.Size = New System.Drawing.Size(93, 23)
        Me.btnAddNewReport.TabIndex = 11
        Me.btnAddNewReport.Text = "Add New Report"
        '
        'ReportList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 562)
        Me.Controls.Add(Me.btnAddNewReport)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.grdReportList)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "braneTra Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "ReportList"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Report List"
        CType(Me.grdReportList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvwReportList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdReportList As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvwReportList As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemComboBox11 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddNewReport As DevExpress.XtraEditors.SimpleButton
End Class
