<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelDuplicate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelDuplicate))
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton
        Me.txtOriginalPanelName = New DevExpress.XtraEditors.TextEdit
        Me.lblOriginalPanelName = New DevExpress.XtraEditors.LabelControl
        Me.lblNewPanelName = New DevExpress.XtraEditors.LabelControl
        Me.txtNewPanelName = New DevExpress.XtraEditors.TextEdit
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        CType(Me.txtOriginalPanelName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewPanelName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'txtOriginalPanelName
        '
        Me.txtOriginalPanelName.Location = New System.Drawing.Point(12, 100)
        Me.txtOriginalPanelName.Name = "txtOriginalPanelName"
        Me.txtOriginalPanelName.Properties.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.txtOriginalPanelName.Properties.Appearance.Options.UseForeColor = True
        Me.txtOriginalPanelName.Properties.ReadOnly = True
        Me.txtOriginalPanelName.Size = New System.Drawing.Size(274, 20)
        Me.txtOriginalPanelName.TabIndex = 1
        '
        'lblOriginalPanelName
        '
        Me.lblOriginalPanelName.Location = New System.Drawing.Point(12, 81)
        Me.lblOriginalPanelName.Name = "lblOriginalPanelName"
        Me.lblOriginalPanelName.Size = New System.Drawing.Size(95, 13)
        Me.lblOriginalPanelName.TabIndex = 2
        Me.lblOriginalPanelName.Text = "Original Panel Name"
        '
        'lblNewPanelName
        '
        Me.lblNewPanelName.Location = New System.Drawing.Point(12, 131)
        Me.lblNewPanelName.Name = "lblNewPanelName"
        Me.lblNewPanelName.Size = New System.Drawing.Size(80, 13)
        Me.lblNewPanelName.TabIndex = 4
        Me.lblNewPanelName.Text = "New Panel Name"
        '
        'txtNewPanelName
        '
        Me.txtNewPanelName.Location = New System.Drawing.Point(12, 150)
        Me.txtNewPanelName.Name = "txtNewPanelName"
        Me.txtNewPanelName.Size = New System.Drawing.Size(274, 20)
        Me.txtNewPanelName.TabIndex = 3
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
        Me.LabelControl1.Size = New System.Drawing.Size(224, 39)
        Me.LabelControl1.TabIndex = 7
        Me.LabelControl1.Text = "Enter a New Panel Name based on the original panel name.  Click the OK button to " & _
            "create a new panel based on the original panel name."
        '
        'PanelDuplicate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(302, 229)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.PictureEdit1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblNewPanelName)
        Me.Controls.Add(Me.txtNewPanelName)
        Me.Controls.Add(Me.lblOriginalPanelName)
        Me.Controls.Add(Me.txtOriginalPanelName)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "braneTra Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "PanelSettingDuplicate"
        Me.Text = "Duplicate Panel"
        CType(Me.txtOriginalPanelName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewPanelName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtOriginalPanelName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblOriginalPanelName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNewPanelName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNewPanelName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
End Class
