<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportDuplicate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportDuplicate))
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton
        Me.txtOriginalReportName = New DevExpress.XtraEditors.TextEdit
        Me.lblOriginalReportName = New DevExpress.XtraEditors.LabelControl
        Me.lblNewReportName = New DevExpress.XtraEditors.LabelControl
        Me.txtNewReportName = New DevExpress.XtraEditors.TextEdit
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        CType(Me.txtOriginalReportName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewReportName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(130, 185)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'txtOriginalReportName
        '
        Me.txtOriginalReportName.Location = New System.Drawing.Point(12, 100)
        Me.txtOriginalReportName.Name = "txtOriginalReportName"
        Me.txtOriginalReportName.Properties.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.txtOriginalReportName.Properties.Appearance.Options.UseForeColor = True
        Me.txtOriginalReportName.Properties.ReadOnly = True
        Me.txtOriginalReportName.Size = New System.Drawing.Size(274, 20)
        Me.txtOriginalReportName.TabIndex = 1
        '
        'lblOriginalReportName
        '
        Me.lblOriginalReportName.Location = New System.Drawing.Point(12, 81)
        Me.lblOriginalReportName.Name = "lblOriginalReportName"
        Me.lblOriginalReportName.Size = New System.Drawing.Size(102, 13)
        Me.lblOriginalReportName.TabIndex = 2
        Me.lblOriginalReportName.Text = "Original Report Name"
        '
        'lblNewReportName
        '
        Me.lblNewReportName.Location = New System.Drawing.Point(12, 131)
        Me.lblNewReportName.Name = "lblNewReportName"
        Me.lblNewReportName.Size = New System.Drawing.Size(87, 13)
        Me.lblNewReportName.TabIndex = 4
        Me.lblNewReportName.Text = "New Report Name"
        '
        'txtNewReportName
        '
        Me.txtNewReportName.Location = New System.Drawing.Point(12, 150)
        Me.txtNewReportName.Name = "txtNewReportName"
        Me.txtNewReportName.Size = New System.Drawing.Size(274, 20)
        Me.txtNewReportName.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(211, 185)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'PictureEdit1
        '
        Me.PictureEdit1.EditValue = My.Resources.Resources.Duplicate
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
        Me.LabelControl1.Text = "Enter a New Report Name based on the original Report name.  Click the OK button t" & _
            "o create a new Report based on the original Report name."
        '
        'ReportDuplicate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(302, 229)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.PictureEdit1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblNewReportName)
        Me.Controls.Add(Me.txtNewReportName)
        Me.Controls.Add(Me.lblOriginalReportName)
        Me.Controls.Add(Me.txtOriginalReportName)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "braneTra Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "ReportDuplicate"
        Me.Text = "Duplicate Report"
        CType(Me.txtOriginalReportName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewReportName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtOriginalReportName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblOriginalReportName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNewReportName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNewReportName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
End Class
