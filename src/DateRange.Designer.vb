<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DateRange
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DateRange))
        Me.lblStartDate = New DevExpress.XtraEditors.LabelControl
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.btnOk = New DevExpress.XtraEditors.SimpleButton
        Me.lblEndDate = New DevExpress.XtraEditors.LabelControl
        Me.dtmEndDate = New DevExpress.XtraEditors.DateEdit
        Me.dtmStartDate = New DevExpress.XtraEditors.DateEdit
        Me.txtPanelName = New DevExpress.XtraEditors.TextEdit
        Me.txtControlName = New DevExpress.XtraEditors.TextEdit
        Me.txtPanel = New DevExpress.XtraEditors.TextEdit
        Me.txtComboBox = New DevExpress.XtraEditors.TextEdit
        Me.txtOriginalDateCondition = New DevExpress.XtraEditors.TextEdit
        Me.txtPanelType = New DevExpress.XtraEditors.TextEdit
        Me.txtFormName = New DevExpress.XtraEditors.TextEdit
        CType(Me.dtmEndDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtmEndDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtmStartDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtmStartDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPanelName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtControlName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPanel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComboBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOriginalDateCondition.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPanelType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFormName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblStartDate
        '
        Me.lblStartDate.Location = New System.Drawing.Point(24, 24)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(50, 13)
        Me.lblStartDate.TabIndex = 84
        Me.lblStartDate.Text = "Start Date"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(111, 101)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 83
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(30, 101)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 82
        Me.btnOk.Text = "OK"
        '
        'lblEndDate
        '
        Me.lblEndDate.Location = New System.Drawing.Point(24, 60)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(44, 13)
        Me.lblEndDate.TabIndex = 85
        Me.lblEndDate.Text = "End Date"
        '
        'dtmEndDate
        '
        Me.dtmEndDate.EditValue = Nothing
        Me.dtmEndDate.Location = New System.Drawing.Point(84, 57)
        Me.dtmEndDate.Name = "dtmEndDate"
        Me.dtmEndDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtmEndDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtmEndDate.Size = New System.Drawing.Size(102, 20)
        Me.dtmEndDate.TabIndex = 86
        '
        'dtmStartDate
        '
        Me.dtmStartDate.EditValue = Nothing
        Me.dtmStartDate.Location = New System.Drawing.Point(84, 21)
        Me.dtmStartDate.Name = "dtmStartDate"
        Me.dtmStartDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtmStartDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtmStartDate.Size = New System.Drawing.Size(102, 20)
        Me.dtmStartDate.TabIndex = 87
        '
        'txtPanelName
        '
        Me.txtPanelName.Location = New System.Drawing.Point(30, 151)
        Me.txtPanelName.Name = "txtPanelName"
        Me.txtPanelName.Size = New System.Drawing.Size(100, 20)
        Me.txtPanelName.TabIndex = 88
        '
        'txtControlName
        '
        Me.txtControlName.Location = New System.Drawing.Point(30, 177)
        Me.txtControlName.Name = "txtControlName"
        Me.txtControlName.Size = New System.Drawing.Size(100, 20)
        Me.txtControlName.TabIndex = 89
        '
        'txtPanel
        '
        Me.txtPanel.Location = New System.Drawing.Point(30, 203)
        Me.txtPanel.Name = "txtPanel"
        Me.txtPanel.Size = New System.Drawing.Size(100, 20)
        Me.txtPanel.TabIndex = 90
        '
        'txtComboBox
        '
        Me.txtComboBox.Location = New System.Drawing.Point(30, 229)
        Me.txtComboBox.Name = "txtComboBox"
        Me.txtComboBox.Size = New System.Drawing.Size(100, 20)
        Me.txtComboBox.TabIndex = 91
        '
        'txtOriginalDateCondition
        '
        Me.txtOriginalDateCondition.Location = New System.Drawing.Point(30, 255)
        Me.txtOriginalDateCondition.Name = "txtOriginalDateCondition"
        Me.txtOriginalDateCondition.Size = New System.Drawing.Size(100, 20)
        Me.txtOriginalDateCondition.TabIndex = 92
        '
        'txtPanelType
        '
        Me.txtPanelType.Location = New System.Drawing.Point(30, 281)
        Me.txtPanelType.Name = "txtPanelType"
        Me.txtPanelType.Size = New System.Drawing.Size(100, 20)
        Me.txtPanelType.TabIndex = 93
        '
        'txtFormName
        '
        Me.txtFormName.Location = New System.Drawing.Point(30, 307)
        Me.txtFormName.Name = "txtFormName"
        Me.txtFormName.Size = New System.Drawing.Size(100, 20)
        Me.txtFormName.TabIndex = 94
        '
        'DateRange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(204, 138)
        Me.Controls.Add(Me.txtFormName)
        Me.Controls.Add(Me.txtPanelType)
        Me.Controls.Add(Me.txtOriginalDateCondition)
        Me.Controls.Add(Me.txtComboBox)
        Me.Controls.Add(Me.txtPanel)
        Me.Controls.Add(Me.txtControlName)
        Me.Controls.Add(Me.txtPanelName)
        Me.Controls.Add(Me.dtmStartDate)
        Me.Controls.Add(Me.dtmEndDate)
        Me.Controls.Add(Me.lblEndDate)
        Me.Controls.Add(Me.lblStartDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "braneTra Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DateRange"
        Me.Text = "Custom Date Range"
        CType(Me.dtmEndDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtmEndDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtmStartDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtmStartDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPanelName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtControlName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPanel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComboBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOriginalDateCondition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPanelType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFormName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblStartDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblEndDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtmEndDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtmStartDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtPanelName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtControlName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPanel As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtComboBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtOriginalDateCondition As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPanelType As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFormName As DevExpress.XtraEditors.TextEdit
End Class
