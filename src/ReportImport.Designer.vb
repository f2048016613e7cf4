<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportImport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportImport))
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton
        Me.lblReportName = New DevExpress.XtraEditors.LabelControl
        Me.txtReportName = New DevExpress.XtraEditors.TextEdit
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.lblGroup = New DevExpress.XtraEditors.LabelControl
        Me.cboGroup = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblConnectionName = New DevExpress.XtraEditors.LabelControl
        Me.cboConnectionName = New DevExpress.XtraEditors.ComboBoxEdit
        CType(Me.txtReportName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboConnectionName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(130, 188)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'lblReportName
        '
        Me.lblReportName.Location = New System.Drawing.Point(15, 96)
        Me.lblReportName.Name = "lblReportName"
        Me.lblReportName.Size = New System.Drawing.Size(63, 13)
        Me.lblReportName.TabIndex = 4
        Me.lblReportName.Text = "Report Name"
        '
        'txtReportName
        '
        Me.txtReportName.Location = New System.Drawing.Point(84, 93)
        Me.txtReportName.Name = "txtReportName"
        Me.txtReportName.Size = New System.Drawing.Size(202, 20)
        Me.txtReportName.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(211, 188)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'PictureEdit1
        '
        Me.PictureEdit1.EditValue = My.Resources.Resources.Import
        Me.PictureEdit1.Location = New System.Drawing.Point(12, 12)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit1.Size = New System.Drawing.Size(38, 41)
        Me.PictureEdit1.TabIndex = 6
        '
        'LabelControl1
        '
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(62, 17)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(224, 52)
        Me.LabelControl1.TabIndex = 7
        Me.LabelControl1.Text = "Enter a Report Name, Group and Connection you would like to use for the imported " & _
            "report.  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click th" & _
            "e OK button to import the report."
        '
        'lblGroup
        '
        Me.lblGroup.Location = New System.Drawing.Point(15, 148)
        Me.lblGroup.Name = "lblGroup"
        Me.lblGroup.Size = New System.Drawing.Size(29, 13)
        Me.lblGroup.TabIndex = 209
        Me.lblGroup.Text = "Group"
        '
        'cboGroup
        '
        Me.cboGroup.EditValue = ""
        Me.cboGroup.Location = New System.Drawing.Point(84, 145)
        Me.cboGroup.Name = "cboGroup"
        Me.cboGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboGroup.Properties.DropDownRows = 35
        Me.cboGroup.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboGroup.Size = New System.Drawing.Size(202, 20)
        Me.cboGroup.TabIndex = 2
        '
        'lblConnectionName
        '
        Me.lblConnectionName.Location = New System.Drawing.Point(15, 122)
        Me.lblConnectionName.Name = "lblConnectionName"
        Me.lblConnectionName.Size = New System.Drawing.Size(54, 13)
        Me.lblConnectionName.TabIndex = 208
        Me.lblConnectionName.Text = "Connection"
        '
        'cboConnectionName
        '
        Me.cboConnectionName.EditValue = ""
        Me.cboConnectionName.Location = New System.Drawing.Point(84, 119)
        Me.cboConnectionName.Name = "cboConnectionName"
        Me.cboConnectionName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboConnectionName.Properties.DropDownRows = 35
        Me.cboConnectionName.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboConnectionName.Size = New System.Drawing.Size(202, 20)
        Me.cboConnectionName.TabIndex = 1
        '
        'ReportImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(306, 231)
        Me.Controls.Add(Me.cboConnectionName)
        Me.Controls.Add(Me.lblGroup)
        Me.Controls.Add(Me.cboGroup)
        Me.Controls.Add(Me.lblConnectionName)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.PictureEdit1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblReportName)
        Me.Controls.Add(Me.txtReportName)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "braneTra Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "ReportImport"
        Me.Text = "Import Report"
        CType(Me.txtReportName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboConnectionName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblReportName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtReportName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblGroup As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboGroup As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblConnectionName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboConnectionName As DevExpress.XtraEditors.ComboBoxEdit
End Class
