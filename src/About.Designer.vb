<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
    Inherits DevExpress.XtraEditors.XtraForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(About))
        Dim lblEmail As System.Windows.Forms.Label
        Dim lblCustomerSupport As System.Windows.Forms.Label
        Me.lblDate = New DevExpress.XtraEditors.LabelControl
        Me.lblVersion = New DevExpress.XtraEditors.LabelControl
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton
        Me.lblGridInstallDate = New System.Windows.Forms.Label
        Me.lblGridInstallVersion = New System.Windows.Forms.Label
        Me.lblGridRegisteredTo = New System.Windows.Forms.Label
        Me.lblGridRegisteredCompany = New System.Windows.Forms.Label
        Me.lblGridCustomerSupport = New System.Windows.Forms.LinkLabel
        Me.lblGridEmail = New System.Windows.Forms.LinkLabel
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        lblEmail = New System.Windows.Forms.Label
        lblCustomerSupport = New System.Windows.Forms.Label
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVersion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblEmail
        '
        lblEmail.AutoSize = True
        lblEmail.Location = New System.Drawing.Point(137, 152)
        lblEmail.Name = "lblEmail"
        lblEmail.Size = New System.Drawing.Size(41, 13)
        lblEmail.TabIndex = 15
        lblEmail.Text = "E-mail:"
        '
        'lblCustomerSupport
        '
        lblCustomerSupport.AutoSize = True
        lblCustomerSupport.Location = New System.Drawing.Point(91, 131)
        lblCustomerSupport.Name = "lblCustomerSupport"
        lblCustomerSupport.Size = New System.Drawing.Size(87, 13)
        lblCustomerSupport.TabIndex = 13
        lblCustomerSupport.Text = "Customer Support:"
        '
        'lblDate
        '
        Me.lblDate.Appearance.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.lblDate.Appearance.Options.UseFont = True
        Me.lblDate.Location = New System.Drawing.Point(234, 74)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(55, 13)
        Me.lblDate.TabIndex = 6
        Me.lblDate.Text = "9/25/2004"
        '
        'lblVersion
        '
        Me.lblVersion.Appearance.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.lblVersion.Appearance.Options.UseFont = True
        Me.lblVersion.Location = New System.Drawing.Point(234, 95)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(52, 13)
        Me.lblVersion.TabIndex = 8
        Me.lblVersion.Text = "10.2.1000"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(157, 220)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(76, 23)
        Me.btnOK.TabIndex = 16
        Me.btnOK.Text = "OK"
        '
        'lblGridInstallDate
        '
        Me.lblGridInstallDate.AutoSize = True
        Me.lblGridInstallDate.Location = New System.Drawing.Point(186, 74)
        Me.lblGridInstallDate.Name = "lblGridInstallDate"
        Me.lblGridInstallDate.Size = New System.Drawing.Size(42, 13)
        Me.lblGridInstallDate.TabIndex = 5
        Me.lblGridInstallDate.Text = "Date:"
        '
        'lblGridInstallVersion
        '
        Me.lblGridInstallVersion.AutoSize = True
        Me.lblGridInstallVersion.Location = New System.Drawing.Point(186, 95)
        Me.lblGridInstallVersion.Name = "lblGridInstallVersion"
        Me.lblGridInstallVersion.Size = New System.Drawing.Size(42, 13)
        Me.lblGridInstallVersion.TabIndex = 7
        Me.lblGridInstallVersion.Text = "Version:"
        '
        'lblGridRegisteredTo
        '
        Me.lblGridRegisteredTo.AutoSize = True
        Me.lblGridRegisteredTo.Location = New System.Drawing.Point(138, 110)
        Me.lblGridRegisteredTo.Name = "lblGridRegisteredTo"
        Me.lblGridRegisteredTo.Size = New System.Drawing.Size(90, 13)
        Me.lblGridRegisteredTo.TabIndex = 9
        Me.lblGridRegisteredTo.Text = "Registered To:"
        '
        'lblGridRegisteredCompany
        '
        Me.lblGridRegisteredCompany.AutoSize = True
        Me.lblGridRegisteredCompany.Location = New System.Drawing.Point(112, 129)
        Me.lblGridRegisteredCompany.Name = "lblGridRegisteredCompany"
        Me.lblGridRegisteredCompany.Size = New System.Drawing.Size(66, 13)
        Me.lblGridRegisteredCompany.TabIndex = 11
        Me.lblGridRegisteredCompany.Text = "To Company:"
        '
        'lblGridCustomerSupport
        '
        Me.lblGridCustomerSupport.AutoSize = True
        Me.lblGridCustomerSupport.Location = New System.Drawing.Point(184, 131)
        Me.lblGridCustomerSupport.Name = "lblGridCustomerSupport"
        Me.lblGridCustomerSupport.Size = New System.Drawing.Size(115, 13)
        Me.lblGridCustomerSupport.TabIndex = 14
        Me.lblGridCustomerSupport.TabStop = True
        Me.lblGridCustomerSupport.Text = "www.dashboardhelp.example/dc"
        '
        'lblGridEmail
        '
        Me.lblGridEmail.AutoSize = True
        Me.lblGridEmail.Location = New System.Drawing.Point(184, 152)
        Me.lblGridEmail.Name = "lblGridEmail"
        Me.lblGridEmail.Size = New System.Drawing.Size(128, 13)
        Me.lblGridEmail.TabIndex = 16
        Me.lblGridEmail.TabStop = True
        Me.lblGridEmail.Text = "support@dashboardhelp.example"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(234, 110)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(98, 13)
        Me.LabelControl1.TabIndex = 10
        Me.LabelControl1.Text = "DEVELOPERCLASS"
        '
        'About
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(387, 260)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.lblGridEmail)
        Me.Controls.Add(Me.lblGridCustomerSupport)
        Me.Controls.Add(lblEmail)
        Me.Controls.Add(lblCustomerSupport)
        Me.Controls.Add(Me.lblGridRegisteredCompany)
        Me.Controls.Add(Me.lblGridRegisteredTo)
        Me.Controls.Add(Me.lblGridInstallVersion)
        Me.Controls.Add(Me.lblGridInstallDate)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblDate)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "About"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About iGuide"
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVersion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected WithEvents lblDate As DevExpress.XtraEditors.LabelControl
    Protected WithEvents lblVersion As DevExpress.XtraEditors.LabelControl
    Private WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Private WithEvents lblGridInstallDate As System.Windows.Forms.Label
    Private WithEvents lblGridInstallVersion As System.Windows.Forms.Label
    Private WithEvents lblGridRegisteredTo As System.Windows.Forms.Label
    Private WithEvents lblGridRegisteredCompany As System.Windows.Forms.Label
    Private WithEvents lblGridCustomerSupport As System.Windows.Forms.LinkLabel
    Private WithEvents lblGridEmail As System.Windows.Forms.LinkLabel
    Private WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
End Class
