<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BooleanFormat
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BooleanFormat))
        Me.txtRowHandle = New DevExpress.XtraEditors.TextEdit
        Me.txtFalse = New DevExpress.XtraEditors.TextEdit
        Me.txtTrue = New DevExpress.XtraEditors.TextEdit
        Me.lblFalse = New DevExpress.XtraEditors.LabelControl
        Me.lblTrue = New DevExpress.XtraEditors.LabelControl
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.btnOk = New DevExpress.XtraEditors.SimpleButton
        CType(Me.txtRowHandle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFalse.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTrue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtRowHandle
        '
        Me.txtRowHandle.Location = New System.Drawing.Point(94, 153)
        Me.txtRowHandle.Name = "txtRowHandle"
        Me.txtRowHandle.Size = New System.Drawing.Size(117, 20)
        Me.txtRowHandle.TabIndex = 95
        '
        'txtFalse
        '
        Me.txtFalse.Location = New System.Drawing.Point(94, 57)
        Me.txtFalse.Name = "txtFalse"
        Me.txtFalse.Size = New System.Drawing.Size(117, 20)
        Me.txtFalse.TabIndex = 94
        '
        'txtTrue
        '
        Me.txtTrue.Location = New System.Drawing.Point(94, 21)
        Me.txtTrue.Name = "txtTrue"
        Me.txtTrue.Size = New System.Drawing.Size(117, 20)
        Me.txtTrue.TabIndex = 93
        '
        'lblFalse
        '
        Me.lblFalse.Location = New System.Drawing.Point(24, 60)
        Me.lblFalse.Name = "lblFalse"
        Me.lblFalse.Size = New System.Drawing.Size(58, 13)
        Me.lblFalse.TabIndex = 85
        Me.lblFalse.Text = "False (Text)"
        '
        'lblTrue
        '
        Me.lblTrue.Location = New System.Drawing.Point(24, 24)
        Me.lblTrue.Name = "lblTrue"
        Me.lblTrue.Size = New System.Drawing.Size(55, 13)
        Me.lblTrue.TabIndex = 84
        Me.lblTrue.Text = "True (Text)"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(136, 102)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 83
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(55, 102)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 82
        Me.btnOk.Text = "OK"
        '
        'BooleanFormat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(231, 138)
        Me.Controls.Add(Me.txtRowHandle)
        Me.Controls.Add(Me.txtFalse)
        Me.Controls.Add(Me.txtTrue)
        Me.Controls.Add(Me.lblFalse)
        Me.Controls.Add(Me.lblTrue)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        LookAndFeel.SkinName = "braneTra Blue"
        LookAndFeel.UseDefaultLookAndFeel = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BooleanFormat"
        Me.Text = "Boolean Format"
        CType(Me.txtRowHandle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFalse.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTrue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTrue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblFalse As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTrue As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFalse As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRowHandle As DevExpress.XtraEditors.TextEdit
End Class
