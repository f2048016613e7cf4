Partial Class ReportDesigner
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportDesigner))
        Dim XrDesignPanelListener1 As DevExpress.XtraReports.UserDesigner.XRDesignPanelListener = New DevExpress.XtraReports.UserDesigner.XRDesignPanelListener()
        Dim XrDesignPanelListener2 As DevExpress.XtraReports.UserDesigner.XRDesignPanelListener = New DevExpress.XtraReports.UserDesigner.XRDesignPanelListener()
        Dim XrDesignPanelListener3 As DevExpress.XtraReports.UserDesigner.XRDesignPanelListener = New DevExpress.XtraReports.UserDesigner.XRDesignPanelListener()
        Dim XrDesignPanelListener4 As DevExpress.XtraReports.UserDesigner.XRDesignPanelListener = New DevExpress.XtraReports.UserDesigner.XRDesignPanelListener()
        Dim XrDesignPanelListener5 As DevExpress.XtraReports.UserDesigner.XRDesignPanelListener = New DevExpress.XtraReports.UserDesigner.XRDesignPanelListener()
        Dim XrDesignPanelListener6 As DevExpress.XtraReports.UserDesigner.XRDesignPanelListener = New DevExpress.XtraReports.UserDesigner.XRDesignPanelListener()
        Dim XrDesignPanelListener7 As DevExpress.XtraReports.UserDesigner.XRDesignPanelListener = New DevExpress.XtraReports.UserDesigner.XRDesignPanelListener()
        Dim XrDesignPanelListener8 As DevExpress.XtraReports.UserDesigner.XRDesignPanelListener = New DevExpress.XtraReports.UserDesigner.XRDesignPanelListener()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem52 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem52 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem53 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem53 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        '
        'FieldListDockPanel1_Container
        '
        Me.FieldListDockPanel1_Container.TabIndex = 0
        '
        'PropertyGridDockPanel1
        '
        Me.PropertyGridDockPanel1.Controls.Add(Me.PropertyGridDockPanel1_Container)
        Me.PropertyGridDockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.PropertyGridDockPanel1.FloatVertical = True
        Me.PropertyGridDockPanel1.ID = New System.Guid("b38d12c3-cd06-4dec-b93d-63a0088e495a")
        Me.PropertyGridDockPanel1.ImageIndex = 2
        Me.PropertyGridDockPanel1.Location = New System.Drawing.Point(4, 23)
        Me.PropertyGridDockPanel1.Name = "PropertyGridDockPanel1"
        Me.PropertyGridDockPanel1.OriginalSize = New System.Drawing.Size(269, 555)
        Me.PropertyGridDockPanel1.Size = New System.Drawing.Size(269, 555)
        Me.PropertyGridDockPanel1.Text = "Property Grid"
        Me.PropertyGridDockPanel1.XRDesignPanel = Nothing
        '
        'PropertyGridDockPanel1_Container
        '
        Me.PropertyGridDockPanel1_Container.Location = New System.Drawing.Point(0, 0)
        Me.PropertyGridDockPanel1_Container.Name = "PropertyGridDockPanel1_Container"
        Me.PropertyGridDockPanel1_Container.Size = New System.Drawing.Size(269, 555)
        Me.PropertyGridDockPanel1_Container.TabIndex = 0
        '
        'ToolBoxDockPanel1
        '
        Me.ToolBoxDockPanel1.Controls.Add(Me.ToolBoxDockPanel1_Container)
        Me.ToolBoxDockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Left
        Me.ToolBoxDockPanel1.ID = New System.Guid("161a5a1a-d9b9-4f06-9ac4-d0c3e507c54f")
        Me.ToolBoxDockPanel1.ImageIndex = 4
        Me.ToolBoxDockPanel1.Location = New System.Drawing.Point(0, 147)
        Me.ToolBoxDockPanel1.Name = "ToolBoxDockPanel1"
        Me.ToolBoxDockPanel1.OriginalSize = New System.Drawing.Size(165, 200)
        Me.ToolBoxDockPanel1.Size = New System.Drawing.Size(165, 610)
        Me.ToolBoxDockPanel1.Text = "Tool Box"
        Me.ToolBoxDockPanel1.XRDesignPanel = Nothing
        '
        'ToolBoxDockPanel1_Container
        '
        Me.ToolBoxDockPanel1_Container.Location = New System.Drawing.Point(4, 23)
        Me.ToolBoxDockPanel1_Container.Name = "ToolBoxDockPanel1_Container"
        Me.ToolBoxDockPanel1_Container.Size = New System.Drawing.Size(157, 583)
        Me.ToolBoxDockPanel1_Container.TabIndex = 0
        '
        'panelContainer3
        '
        Me.panelContainer3.ActiveChild = Me.GroupAndSortDockPanel1
        Me.panelContainer3.Controls.Add(Me.GroupAndSortDockPanel1)
        Me.panelContainer3.Controls.Add(Me.ErrorListDockPanel1)
        Me.panelContainer3.Dock = DevExpress.XtraBars.Docking.DockingStyle.Bottom
        Me.panelContainer3.ID = New System.Guid("618c4539-66df-4410-aa5c-1f6cde89e4af")
        Me.panelContainer3.ImageIndex = 1
        Me.panelContainer3.Location = New System.Drawing.Point(165, 632)
        Me.panelContainer3.Name = "panelContainer3"
        Me.panelContainer3.OriginalSize = New System.Drawing.Size(200, 125)
        Me.panelContainer3.Size = New System.Drawing.Size(940, 125)
        Me.panelContainer3.Tabbed = True
        Me.panelContainer3.Text = "panelContainer3"
        '
        'GroupAndSortDockPanel1
        '
        Me.GroupAndSortDockPanel1.Controls.Add(Me.GroupAndSortDockPanel1_Container)
        Me.GroupAndSortDockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.GroupAndSortDockPanel1.ID = New System.Guid("4bab159e-c495-4d67-87dc-f4e895da443e")
        Me.GroupAndSortDockPanel1.ImageIndex = 1
        Me.GroupAndSortDockPanel1.Location = New System.Drawing.Point(4, 23)
        Me.GroupAndSortDockPanel1.Name = "GroupAndSortDockPanel1"
        Me.GroupAndSortDockPanel1.OriginalSize = New System.Drawing.Size(870, 70)
        Me.GroupAndSortDockPanel1.Size = New System.Drawing.Size(932, 70)
        Me.GroupAndSortDockPanel1.Text = "Group and Sort"
        Me.GroupAndSortDockPanel1.XRDesignPanel = Nothing
        '
        'GroupAndSortDockPanel1_Container
        '
        Me.GroupAndSortDockPanel1_Container.Location = New System.Drawing.Point(0, 0)
        Me.GroupAndSortDockPanel1_Container.Name = "GroupAndSortDockPanel1_Container"
        Me.GroupAndSortDockPanel1_Container.Size = New System.Drawing.Size(932, 70)
        Me.GroupAndSortDockPanel1_Container.TabIndex = 0
        '
        'ErrorListDockPanel1
        '
        Me.ErrorListDockPanel1.Controls.Add(Me.ErrorListDockPanel1_Container)
        Me.ErrorListDockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.ErrorListDockPanel1.ID = New System.Guid("5a9a01fd-6e95-4e81-a8c4-ac63153d7488")
        Me.ErrorListDockPanel1.ImageIndex = 5
        Me.ErrorListDockPanel1.Location = New System.Drawing.Point(4, 23)
        Me.ErrorListDockPanel1.Name = "ErrorListDockPanel1"
        Me.ErrorListDockPanel1.OriginalSize = New System.Drawing.Size(870, 70)
        Me.ErrorListDockPanel1.Size = New System.Drawing.Size(932, 70)
        Me.ErrorListDockPanel1.Text = "Scripts Errors"
        Me.ErrorListDockPanel1.XRDesignPanel = Nothing
        '
        'ErrorListDockPanel1_Container
        '
        Me.ErrorListDockPanel1_Container.Location = New System.Drawing.Point(0, 0)
        Me.ErrorListDockPanel1_Container.Name = "ErrorListDockPanel1_Container"
        Me.ErrorListDockPanel1_Container.Size = New System.Drawing.Size(932, 70)
        Me.ErrorListDockPanel1_Container.TabIndex = 0
        '
        'XrDesignPanelListener1
        '
        XrDesignPanelListener1.DesignControl = Me.XrDesignRibbonController
        '
        'XrDesignPanelListener2
        '
        XrDesignPanelListener2.DesignControl = Me.XrDesignDockManager
        '
        'XrDesignPanelListener3
        '
        XrDesignPanelListener3.DesignControl = Me.FieldListDockPanel1
        '
        'XrDesignPanelListener4
        '
        XrDesignPanelListener4.DesignControl = Me.PropertyGridDockPanel1
        '
        'XrDesignPanelListener5
        '
        XrDesignPanelListener5.DesignControl = Me.ReportExplorerDockPanel1
        '
        'XrDesignPanelListener6
        '
        XrDesignPanelListener6.DesignControl = Me.ToolBoxDockPanel1
        '
        'XrDesignPanelListener7
        '
        XrDesignPanelListener7.DesignControl = Me.GroupAndSortDockPanel1
        '
        'XrDesignPanelListener8
        '
        XrDesignPanelListener8.DesignControl = Me.ErrorListDockPanel1
        '
        'XrDesignMdiController
        '
        Me.XrDesignMdiController.DesignPanelListeners.AddRange(New DevExpress.XtraReports.UserDesigner.XRDesignPanelListener() {XrDesignPanelListener1, XrDesignPanelListener2, XrDesignPanelListener3, XrDesignPanelListener4, XrDesignPanelListener5, XrDesignPanelListener6, XrDesignPanelListener7, XrDesignPanelListener8})
        Me.XrDesignMdiController.Form = Me
        Me.XrDesignMdiController.XtraTabbedMdiManager = Me.XrTabbedMdiManager
        '
        'XrTabbedMdiManager
        '
        Me.XrTabbedMdiManager.MdiParent = Me
        '
        'PrintPreviewBarItem46
        '
        Me.PrintPreviewBarItem46.Caption = "Close Print Preview"
        Me.PrintPreviewBarItem46.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ClosePreview
        Me.PrintPreviewBarItem46.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem46.Enabled = False
        Me.PrintPreviewBarItem46.Glyph = Global.DevExpress.XtraPrinting.Preview.PrintRibbonControllerResources.RibbonPrintPreview_ClosePreview
        Me.PrintPreviewBarItem46.Id = 93
        Me.PrintPreviewBarItem46.LargeGlyph = Global.DevExpress.XtraPrinting.Preview.PrintRibbonControllerResources.RibbonPrintPreview_ClosePreviewLarge
        Me.PrintPreviewBarItem46.Name = "PrintPreviewBarItem46"
        '
        'SuperToolTip1
        '
        SuperToolTip1.FixedTooltipWidth = True
        ToolTipTitleItem52.Text = "Close Print Preview"
        ToolTipItem52.LeftIndent = 6
        ToolTipItem52.Text = "Close Print Preview of the document."
        SuperToolTip1.Items.Add(ToolTipTitleItem52)
        SuperToolTip1.Items.Add(ToolTipItem52)
        SuperToolTip1.MaxWidth = 210
        Me.PrintPreviewBarItem46.SuperTip = SuperToolTip1
        '
        'PrintPreviewBarItem47
        '
        Me.PrintPreviewBarItem47.Caption = "Close Print Preview"
        Me.PrintPreviewBarItem47.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ClosePreview
        Me.PrintPreviewBarItem47.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem47.Enabled = False
        Me.PrintPreviewBarItem47.Glyph = Global.DevExpress.XtraPrinting.Preview.PrintRibbonControllerResources.RibbonPrintPreview_ClosePreview
        Me.PrintPreviewBarItem47.Id = 93
        Me.PrintPreviewBarItem47.LargeGlyph = Global.DevExpress.XtraPrinting.Preview.PrintRibbonControllerResources.RibbonPrintPreview_ClosePreviewLarge
        Me.PrintPreviewBarItem47.Name = "PrintPreviewBarItem47"
        '
        'SuperToolTip2
        '
        SuperToolTip2.FixedTooltipWidth = True
        ToolTipTitleItem53.Text = "Close Print Preview"
        ToolTipItem53.LeftIndent = 6
        ToolTipItem53.Text = "Close Print Preview of the document."
        SuperToolTip2.Items.Add(ToolTipTitleItem53)
        SuperToolTip2.Items.Add(ToolTipItem53)
        SuperToolTip2.MaxWidth = 210
        Me.PrintPreviewBarItem47.SuperTip = SuperToolTip2
        '
        'ReportDesigner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1382, 788)
        Me.Controls.Add(Me.panelContainer3)
        Me.Controls.Add(Me.ToolBoxDockPanel1)
        Me.Controls.Add(Me.panelContainer1)
        Me.Controls.Add(Me.RibbonStatusBar)
        Me.Controls.Add(Me.RibbonControl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "ReportDesigner"
        Me.Ribbon = Me.RibbonControl
        Me.StatusBar = Me.RibbonStatusBar
        Me.Text = "Report Designer"
        CType(Me.XrDesignRibbonController, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ApplicationMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RecentlyUsedItemsComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DesignRepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemZoomTrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrDesignDockManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ReportExplorerDockPanel1.ResumeLayout(False)
        Me.panelContainer1.ResumeLayout(False)
        Me.FieldListDockPanel1.ResumeLayout(False)
        Me.PropertyGridDockPanel1.ResumeLayout(False)
        Me.ToolBoxDockPanel1.ResumeLayout(False)
        Me.panelContainer3.ResumeLayout(False)
        Me.GroupAndSortDockPanel1.ResumeLayout(False)
        Me.ErrorListDockPanel1.ResumeLayout(False)
        CType(Me.XrTabbedMdiManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
