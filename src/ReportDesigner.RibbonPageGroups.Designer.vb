Partial Class ReportDesigner
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportDesigner))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        '
        'SuperToolTip1
        '
        SuperToolTip1.FixedTooltipWidth = True
        ToolTipTitleItem1.Text = "Export to PDF"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Export the document to PDF and save it to the file on a disk."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.MaxWidth = 210
        Me.PrintPreviewBarItem37.SuperTip = SuperToolTip1
        '
        'PrintPreviewBarItem38
        '
        Me.PrintPreviewBarItem38.Caption = "HTML File"
        Me.PrintPreviewBarItem38.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportHtm
        Me.PrintPreviewBarItem38.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem38.Description = "Web Page"
        Me.PrintPreviewBarItem38.Enabled = False
        Me.PrintPreviewBarItem38.Glyph = Global.PrintRibbonControllerResources.RibbonPrintPreview_ExportHtm
        Me.PrintPreviewBarItem38.Id = 106
        Me.PrintPreviewBarItem38.LargeGlyph = Global.PrintRibbonControllerResources.RibbonPrintPreview_ExportHtmLarge
        Me.PrintPreviewBarItem38.Name = "PrintPreviewBarItem38"
        '
        'SuperToolTip2
        '
        SuperToolTip2.FixedTooltipWidth = True
        ToolTipTitleItem2.Text = "Export to HTML"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Export the document to HTML and save it to the file on a disk."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.MaxWidth = 210
        Me.PrintPreviewBarItem38.SuperTip = SuperToolTip2
        '
        'PrintPreviewBarItem39
        '
        Me.PrintPreviewBarItem39.Caption = "Text File"
        Me.PrintPreviewBarItem39.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportTxt
        Me.PrintPreviewBarItem39.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem39.Description = "Plain Text"
        Me.PrintPreviewBarItem39.Enabled = False
        Me.PrintPreviewBarItem39.Glyph = Global.PrintRibbonControllerResources.RibbonPrintPreview_ExportTxt
        Me.PrintPreviewBarItem39.Id = 107
        Me.PrintPreviewBarItem39.LargeGlyph = Global.PrintRibbonControllerResources.RibbonPrintPreview_ExportTxtLarge
        Me.PrintPreviewBarItem39.Name = "PrintPreviewBarItem39"
        '
        'SuperToolTip3
        '
        SuperToolTip3.FixedTooltipWidth = True
        ToolTipTitleItem3.Text = "Export to Text"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Export the document to Text and save it to the file on a disk."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        SuperToolTip3.MaxWidth = 210
        Me.PrintPreviewBarItem39.SuperTip = SuperToolTip3
        '
        'PrintPreviewBarItem40
        '
        Me.PrintPreviewBarItem40.Caption = "CSV File"
        Me.PrintPreviewBarItem40.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportCsv
        Me.PrintPreviewBarItem40.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem40.Description = "Comma-Separated Values Text"
        Me.PrintPreviewBarItem40.Enabled = False
        Me.PrintPreviewBarItem40.Glyph = Global.PrintRibbonControllerResources.RibbonPrintPreview_ExportCsv
        Me.PrintPreviewBarItem40.Id = 108
        Me.PrintPreviewBarItem40.LargeGlyph = Global.PrintRibbonControllerResources.RibbonPrintPreview_ExportCsvLarge
        Me.PrintPreviewBarItem40.Name = "PrintPreviewBarItem40"
        '
        'SuperToolTip4
        '
        SuperToolTip4.FixedTooltipWidth = True
        ToolTipTitleItem4.Text = "Export to CSV"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Export the document to CSV and save it to the file on a disk."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        SuperToolTip4.MaxWidth = 210
        Me.PrintPreviewBarItem40.SuperTip = SuperToolTip4
        '
        'PrintPreviewBarItem41
        '
        Me.PrintPreviewBarItem41.Caption = "MHT File"
        Me.PrintPreviewBarItem41.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportMht
        Me.PrintPreviewBarItem41.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem41.Description = "Single File Web Page"
        Me.PrintPreviewBarItem41.Enabled = False
        Me.PrintPreviewBarItem41.Glyph = Global.PrintRibbonControllerResources.RibbonPrintPreview_ExportMht
        Me.PrintPreviewBarItem41.Id = 109
        Me.PrintPreviewBarItem41.LargeGlyph = Global.PrintRibbonControllerResources.RibbonPrintPreview_ExportMhtLarge
        Me.PrintPreviewBarItem41.Name = "PrintPreviewBarItem41"
        '
        'SuperToolTip5
        '
        SuperToolTip5.FixedTooltipWidth = True
        ToolTipTitleItem5.Text = "Export to MHT"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Export the document to MHT and save it to the file on a disk."
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        SuperToolTip5.MaxWidth = 210
        Me.PrintPreviewBarItem41.SuperTip = SuperToolTip5
        '
        'PrintPreviewBarItem42
        '
        Me.PrintPreviewBarItem42.Caption = "XLS File"
        Me.PrintPreviewBarItem42.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportXls
        Me.PrintPreviewBarItem42.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem42.Description = "Microsoft Excel 2000-2003 Workbook"
        Me.PrintPreviewBarItem42.Enabled = False
        Me.PrintPreviewBarItem42.Glyph = Global.PrintRibbonControllerResources.RibbonPrintPreview_ExportXls
        Me.PrintPreviewBarItem42.Id = 110
        Me.PrintPreviewBarItem42.LargeGlyph = Global.PrintRibbonControllerResources.RibbonPrintPreview_ExportXlsLarge
        Me.PrintPreviewBarItem42.Name = "PrintPreviewBarItem42"
        '
        'SuperToolTip6
        '
        SuperToolTip6.FixedTooltipWidth = True
        ToolTipTitleItem6.Text = "Export to XLS"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "Export the document to XLS and save it to the file on a disk."
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        SuperToolTip6.MaxWidth = 210
        Me.PrintPreviewBarItem42.SuperTip = SuperToolTip6
        '
        'PrintPreviewBarItem43
        '
        Me.PrintPreviewBarItem43.Caption = "XLSX File"
        Me.PrintPreviewBarItem43.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportXlsx
        Me.PrintPreviewBarItem43.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem43.Description = "Microsoft Excel 2007 Workbook"
        Me.PrintPreviewBarItem43.Enabled = False
        Me.PrintPreviewBarItem43.Glyph = Global.PrintRibbonControllerResources.RibbonPrintPreview_ExportXlsx
        Me.PrintPreviewBarItem43.Id = 111
        Me.PrintPreviewBarItem43.LargeGlyph = Global.PrintRibbonControllerResources.RibbonPrintPreview_ExportXlsxLarge
        Me.PrintPreviewBarItem43.Name = "PrintPreviewBarItem43"
        '
        'SuperToolTip7
        '
        SuperToolTip7.FixedTooltipWidth = True
        ToolTipTitleItem7.Text = "Export to XLSX"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Export the document to XLSX and save it to the file on a disk."
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        SuperToolTip7.MaxWidth = 210
        Me.PrintPreviewBarItem43.SuperTip = SuperToolTip7
        '
        'PrintPreviewBarItem44
        '
        Me.PrintPreviewBarItem44.Caption = "RTF File"
        Me.PrintPreviewBarItem44.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportRtf
        Me.PrintPreviewBarItem44.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem44.Description = "Rich Text Format"
        Me.PrintPreviewBarItem44.Enabled = False
        Me.PrintPreviewBarItem44.Glyph = Global.PrintRibbonControllerResources.RibbonPrintPreview_ExportRtf
        Me.PrintPreviewBarItem44.Id = 112
        Me.PrintPreviewBarItem44.LargeGlyph = Global.PrintRibbonControllerResources.RibbonPrintPreview_ExportRtfLarge
        Me.PrintPreviewBarItem44.Name = "PrintPreviewBarItem44"
        '
        'SuperToolTip8
        '
        SuperToolTip8.FixedTooltipWidth = True
        ToolTipTitleItem8.Text = "Export to RTF"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Export the document to RTF and save it to the file on a disk."
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        SuperToolTip8.MaxWidth = 210
        Me.PrintPreviewBarItem44.SuperTip = SuperToolTip8
        '
        'PrintPreviewBarItem45
        '
        Me.PrintPreviewBarItem45.Caption = "Image File"
        Me.PrintPreviewBarItem45.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportGraphic
        Me.PrintPreviewBarItem45.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem45.Description = "BMP, GIF, JPEG, PNG, TIFF, EMF, WMF"
        Me.PrintPreviewBarItem45.Enabled = False
        Me.PrintPreviewBarItem45.Glyph = Global.PrintRibbonControllerResources.RibbonPrintPreview_ExportGraphic
        Me.PrintPreviewBarItem45.Id = 113
        Me.PrintPreviewBarItem45.LargeGlyph = Global.PrintRibbonControllerResources.RibbonPrintPreview_ExportGraphicLarge
        Me.PrintPreviewBarItem45.Name = "PrintPreviewBarItem45"
        '
        'SuperToolTip9
        '
        SuperToolTip9.FixedTooltipWidth = True
        ToolTipTitleItem9.Text = "Export to Image"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Export the document to Image and save it to the file on a disk."
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        SuperToolTip9.MaxWidth = 210
        Me.PrintPreviewBarItem45.SuperTip = SuperToolTip9
        '
        'PrintPreviewStaticItem1
        '
        Me.PrintPreviewStaticItem1.Caption = "Nothing"
        Me.PrintPreviewStaticItem1.Id = 116
        Me.PrintPreviewStaticItem1.LeftIndent = 1
        Me.PrintPreviewStaticItem1.Name = "PrintPreviewStaticItem1"
        Me.PrintPreviewStaticItem1.RightIndent = 1
        Me.PrintPreviewStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near
        Me.PrintPreviewStaticItem1.Type = "PageOfPages"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Id = 117
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near
        Me.BarStaticItem1.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInRuntime
        '
        'ProgressBarEditItem1
        '
        Me.ProgressBarEditItem1.ContextSpecifier = Me.XrDesignRibbonController
        Me.ProgressBarEditItem1.Edit = Me.RepositoryItemProgressBar1
        Me.ProgressBarEditItem1.EditHeight = 12
        Me.ProgressBarEditItem1.Id = 118
        Me.ProgressBarEditItem1.Name = "ProgressBarEditItem1"
        Me.ProgressBarEditItem1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        Me.ProgressBarEditItem1.Width = 150
        '
        'RepositoryItemProgressBar1
        '
        Me.RepositoryItemProgressBar1.Name = "RepositoryItemProgressBar1"
        '
        'PrintPreviewBarItem48
        '
        Me.PrintPreviewBarItem48.Caption = "Stop"
        Me.PrintPreviewBarItem48.Command = DevExpress.XtraPrinting.PrintingSystemCommand.StopPageBuilding
        Me.PrintPreviewBarItem48.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem48.Enabled = False
        Me.PrintPreviewBarItem48.Hint = "Stop"
        Me.PrintPreviewBarItem48.Id = 119
        Me.PrintPreviewBarItem48.Name = "PrintPreviewBarItem48"
        Me.PrintPreviewBarItem48.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.BarButtonItem1.Enabled = False
        Me.BarButtonItem1.Id = 120
        Me.BarButtonItem1.Name = "BarButtonItem1"
        Me.BarButtonItem1.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInRuntime
        '
        'PrintPreviewStaticItem2
        '
        Me.PrintPreviewStaticItem2.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.PrintPreviewStaticItem2.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.PrintPreviewStaticItem2.Caption = "100%"
        Me.PrintPreviewStaticItem2.Id = 121
        Me.PrintPreviewStaticItem2.Name = "PrintPreviewStaticItem2"
        Me.PrintPreviewStaticItem2.TextAlignment = System.Drawing.StringAlignment.Near
        Me.PrintPreviewStaticItem2.Type = "ZoomFactorText"
        Me.PrintPreviewStaticItem2.Width = 42
        '
        'ZoomTrackBarEditItem1
        '
        Me.ZoomTrackBarEditItem1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.ZoomTrackBarEditItem1.ContextSpecifier = Me.XrDesignRibbonController
        Me.ZoomTrackBarEditItem1.Edit = Me.RepositoryItemZoomTrackBar1
        Me.ZoomTrackBarEditItem1.Enabled = False
        Me.ZoomTrackBarEditItem1.Id = 122
        Me.ZoomTrackBarEditItem1.Name = "ZoomTrackBarEditItem1"
        Me.ZoomTrackBarEditItem1.Range = New Integer() {10, 500}
        Me.ZoomTrackBarEditItem1.Width = 140
        '
        'RepositoryItemZoomTrackBar1
        '
        Me.RepositoryItemZoomTrackBar1.Alignment = DevExpress.Utils.VertAlignment.Center
        Me.RepositoryItemZoomTrackBar1.AllowFocused = False
        Me.RepositoryItemZoomTrackBar1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemZoomTrackBar1.Maximum = 180
        Me.RepositoryItemZoomTrackBar1.Name = "RepositoryItemZoomTrackBar1"
        Me.RepositoryItemZoomTrackBar1.ScrollThumbStyle = DevExpress.XtraEditors.Repository.ScrollThumbStyle.ArrowDownRight
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save  Report "
        Me.btnSave.Id = 123
        Me.btnSave.LargeGlyph = Global.XRDesignRibbonControllerResources.RibbonUserDesigner_SaveFileLarge
        Me.btnSave.Name = "btnSave"
        '
        'btnFieldList
        '
        Me.btnFieldList.Caption = "Field List"
        Me.btnFieldList.Glyph = My.Resources.Resources.DataSource
        Me.btnFieldList.Id = 124
        Me.btnFieldList.LargeGlyph = My.Resources.Resources.DataSource
        Me.btnFieldList.Name = "btnFieldList"
        '
        'btnProperties
        '
        Me.btnProperties.Caption = "Properties"
        Me.btnProperties.Glyph = My.Resources.Resources.Format
        Me.btnProperties.Id = 128
        Me.btnProperties.LargeGlyph = My.Resources.Resources.Format
        Me.btnProperties.Name = "btnProperties"
        '
        'btnToolbox
        '
        Me.btnToolbox.Caption = "Toolbox"
        Me.btnToolbox.Glyph = My.Resources.Resources.Toolbox
        Me.btnToolbox.Id = 129
        Me.btnToolbox.LargeGlyph = My.Resources.Resources.Toolbox
        Me.btnToolbox.Name = "btnToolbox"
        '
        'btnGroupSort
        '
        Me.btnGroupSort.Caption = "Group && Sort"
        Me.btnGroupSort.Glyph = My.Resources.Resources.Group
        Me.btnGroupSort.Id = 130
        Me.btnGroupSort.LargeGlyph = My.Resources.Resources.Group
        Me.btnGroupSort.Name = "btnGroupSort"
        '
        'btnImportReport
        '
        Me.btnImportReport.Caption = "Import Layout"
        Me.btnImportReport.Glyph = Global.XRDesignRibbonControllerResources.Import
        Me.btnImportReport.Id = 131
        Me.btnImportReport.Name = "btnImportReport"
        Me.btnImportReport.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        Me.btnImportReport.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        '
        'btnExportReport
        '
        Me.btnExportReport.Caption = "Export Layout"
        Me.btnExportReport.Glyph = Global.XRDesignRibbonControllerResources.Export
        Me.btnExportReport.Id = 132
        Me.btnExportReport.Name = "btnExportReport"
        Me.btnExportReport.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        Me.btnExportReport.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        '
        'XrDesignRibbonPage1
        '
        Me.XrDesignRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.XrDesignRibbonPageGroup1, Me.XrDesignRibbonPageGroup2, Me.XrDesignRibbonPageGroup3, Me.XrDesignRibbonPageGroup4, Me.XrDesignRibbonPageGroup5, Me.XrDesignRibbonPageGroup6, Me.XrDesignRibbonPageGroup7})
        Me.XrDesignRibbonPage1.Name = "XrDesignRibbonPage1"
        Me.XrDesignRibbonPage1.Text = "Report Designer"
        '
        'XrDesignRibbonPageGroup1
        '
        Me.XrDesignRibbonPageGroup1.Glyph = Global.XRDesignRibbonControllerResources.RibbonUserDesigner_Report
        Me.XrDesignRibbonPageGroup1.ItemLinks.Add(Me.btnSave)
        Me.XrDesignRibbonPageGroup1.ItemLinks.Add(Me.btnFieldList)
        Me.XrDesignRibbonPageGroup1.ItemLinks.Add(Me.btnProperties)
        Me.XrDesignRibbonPageGroup1.ItemLinks.Add(Me.btnToolbox)
        Me.XrDesignRibbonPageGroup1.ItemLinks.Add(Me.btnGroupSort)
        Me.XrDesignRibbonPageGroup1.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.Report
        Me.XrDesignRibbonPageGroup1.Name = "XrDesignRibbonPageGroup1"
        Me.XrDesignRibbonPageGroup1.ShowCaptionButton = False
        Me.XrDesignRibbonPageGroup1.Text = "Report Options"
        '
        'XrDesignRibbonPageGroup2
        '
        Me.XrDesignRibbonPageGroup2.Glyph = Global.XRDesignRibbonControllerResources.RibbonUserDesigner_Edit
        Me.XrDesignRibbonPageGroup2.ItemLinks.Add(Me.CommandBarItem39)
        Me.XrDesignRibbonPageGroup2.ItemLinks.Add(Me.CommandBarItem40)
        Me.XrDesignRibbonPageGroup2.ItemLinks.Add(Me.CommandBarItem41)
        Me.XrDesignRibbonPageGroup2.ItemLinks.Add(Me.CommandBarItem42, True)
        Me.XrDesignRibbonPageGroup2.ItemLinks.Add(Me.CommandBarItem43)
        Me.XrDesignRibbonPageGroup2.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.Edit
        Me.XrDesignRibbonPageGroup2.Name = "XrDesignRibbonPageGroup2"
        Me.XrDesignRibbonPageGroup2.ShowCaptionButton = False
        Me.XrDesignRibbonPageGroup2.Text = "Edit"
        '
        'XrDesignRibbonPageGroup3
        '
        Me.XrDesignRibbonPageGroup3.Glyph = Global.XRDesignRibbonControllerResources.RibbonUserDesigner_Font
        Me.XrDesignRibbonPageGroup3.ItemLinks.Add(Me.BarEditItem1, False, "", "", True)
        Me.XrDesignRibbonPageGroup3.ItemLinks.Add(Me.XrDesignBarButtonGroup1)
        Me.XrDesignRibbonPageGroup3.ItemLinks.Add(Me.BarEditItem2, False, "", "", True)
        Me.XrDesignRibbonPageGroup3.ItemLinks.Add(Me.XrDesignBarButtonGroup2)
        Me.XrDesignRibbonPageGroup3.ItemLinks.Add(Me.XrDesignBarButtonGroup3)
        Me.XrDesignRibbonPageGroup3.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.Font
        Me.XrDesignRibbonPageGroup3.Name = "XrDesignRibbonPageGroup3"
        Me.XrDesignRibbonPageGroup3.ShowCaptionButton = False
        Me.XrDesignRibbonPageGroup3.Text = "Font"
        '
        'XrDesignRibbonPageGroup4
        '
        Me.XrDesignRibbonPageGroup4.Glyph = Global.XRDesignRibbonControllerResources.RibbonUserDesigner_AlignVerticalCenters
        Me.XrDesignRibbonPageGroup4.ItemLinks.Add(Me.XrDesignBarButtonGroup4)
        Me.XrDesignRibbonPageGroup4.ItemLinks.Add(Me.XrDesignBarButtonGroup5)
        Me.XrDesignRibbonPageGroup4.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.Alignment
        Me.XrDesignRibbonPageGroup4.Name = "XrDesignRibbonPageGroup4"
        Me.XrDesignRibbonPageGroup4.ShowCaptionButton = False
        Me.XrDesignRibbonPageGroup4.Text = "Alignment"
        '
        'XrDesignRibbonPageGroup5
        '
        Me.XrDesignRibbonPageGroup5.Glyph = Global.XRDesignRibbonControllerResources.RibbonUserDesigner_SizeToControl
        Me.XrDesignRibbonPageGroup5.ItemLinks.Add(Me.XrDesignBarButtonGroup6)
        Me.XrDesignRibbonPageGroup5.ItemLinks.Add(Me.XrDesignBarButtonGroup7)
        Me.XrDesignRibbonPageGroup5.ItemLinks.Add(Me.XrDesignBarButtonGroup8)
        Me.XrDesignRibbonPageGroup5.ItemLinks.Add(Me.XrDesignBarButtonGroup9)
        Me.XrDesignRibbonPageGroup5.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.Layout
        Me.XrDesignRibbonPageGroup5.Name = "XrDesignRibbonPageGroup5"
        Me.XrDesignRibbonPageGroup5.ShowCaptionButton = False
        Me.XrDesignRibbonPageGroup5.Text = "Layout"
        '
        'XrDesignRibbonPageGroup6
        '
        Me.XrDesignRibbonPageGroup6.Glyph = Global.XRDesignRibbonControllerResources.RibbonUserDesigner_Zoom
        Me.XrDesignRibbonPageGroup6.ItemLinks.Add(Me.CommandBarItem45)
        Me.XrDesignRibbonPageGroup6.ItemLinks.Add(Me.CommandBarItem46)
        Me.XrDesignRibbonPageGroup6.ItemLinks.Add(Me.CommandBarItem44)
        Me.XrDesignRibbonPageGroup6.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.Zoom
        Me.XrDesignRibbonPageGroup6.Name = "XrDesignRibbonPageGroup6"
        Me.XrDesignRibbonPageGroup6.ShowCaptionButton = False
        Me.XrDesignRibbonPageGroup6.Text = "Zoom"
        '
        'XrDesignRibbonPageGroup7
        '
        Me.XrDesignRibbonPageGroup7.Glyph = Global.XRDesignRibbonControllerResources.RibbonUserDesigner_Windows
        Me.XrDesignRibbonPageGroup7.ItemLinks.Add(Me.btnImportReport)
        Me.XrDesignRibbonPageGroup7.ItemLinks.Add(Me.btnExportReport)
        Me.XrDesignRibbonPageGroup7.ItemLinks.Add(Me.ScriptsCommandBarItem1)
        Me.XrDesignRibbonPageGroup7.ItemLinks.Add(Me.BarDockPanelsListItem1)
        Me.XrDesignRibbonPageGroup7.ItemLinks.Add(Me.CommandBarItem53)
        Me.XrDesignRibbonPageGroup7.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.View
        Me.XrDesignRibbonPageGroup7.Name = "XrDesignRibbonPageGroup7"
        Me.XrDesignRibbonPageGroup7.ShowCaptionButton = False
        Me.XrDesignRibbonPageGroup7.Text = "View"
        '
        'PrintPreviewRibbonPage1
        '
        Me.PrintPreviewRibbonPage1.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.PrintPreviewRibbonPageGroup2, Me.PrintPreviewRibbonPageGroup3, Me.PrintPreviewRibbonPageGroup4, Me.PrintPreviewRibbonPageGroup5, Me.PrintPreviewRibbonPageGroup6, Me.PrintPreviewRibbonPageGroup7})
        Me.PrintPreviewRibbonPage1.Name = "PrintPreviewRibbonPage1"
        Me.PrintPreviewRibbonPage1.Text = "Print Preview"
        '
        'PrintPreviewRibbonPageGroup2
        '
        Me.PrintPreviewRibbonPageGroup2.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewRibbonPageGroup2.Glyph = Global.PrintRibbonControllerResources.RibbonPrintPreview_PrintDirect
        Me.PrintPreviewRibbonPageGroup2.ItemLinks.Add(Me.PrintPreviewBarItem5)
        Me.PrintPreviewRibbonPageGroup2.ItemLinks.Add(Me.PrintPreviewBarItem6)
        Me.PrintPreviewRibbonPageGroup2.ItemLinks.Add(Me.PrintPreviewBarItem4)
        Me.PrintPreviewRibbonPageGroup2.ItemLinks.Add(Me.PrintPreviewBarItem2)
        Me.PrintPreviewRibbonPageGroup2.Kind = DevExpress.XtraPrinting.Preview.PrintPreviewRibbonPageGroupKind.Print
        Me.PrintPreviewRibbonPageGroup2.Name = "PrintPreviewRibbonPageGroup2"
        Me.PrintPreviewRibbonPageGroup2.ShowCaptionButton = False
        Me.PrintPreviewRibbonPageGroup2.Text = "Print"
        '
        'PrintPreviewRibbonPageGroup3
        '
        Me.PrintPreviewRibbonPageGroup3.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewRibbonPageGroup3.Glyph = Global.PrintRibbonControllerResources.RibbonPrintPreview_PageMargins
        Me.PrintPreviewRibbonPageGroup3.ItemLinks.Add(Me.PrintPreviewBarItem8)
        Me.PrintPreviewRibbonPageGroup3.ItemLinks.Add(Me.PrintPreviewBarItem9)
        Me.PrintPreviewRibbonPageGroup3.ItemLinks.Add(Me.PrintPreviewBarItem28)
        Me.PrintPreviewRibbonPageGroup3.ItemLinks.Add(Me.PrintPreviewBarItem26)
        Me.PrintPreviewRibbonPageGroup3.ItemLinks.Add(Me.PrintPreviewBarItem27)
        Me.PrintPreviewRibbonPageGroup3.Kind = DevExpress.XtraPrinting.Preview.PrintPreviewRibbonPageGroupKind.PageSetup
        Me.PrintPreviewRibbonPageGroup3.Name = "PrintPreviewRibbonPageGroup3"
        SuperToolTip10.FixedTooltipWidth = True
        ToolTipTitleItem10.Text = "Page Setup"
        ToolTipItem10.Appearance.Image = Global.PrintRibbonControllerResources.RibbonPrintPreview_PageSetupDialog
        ToolTipItem10.Appearance.Options.UseImage = True
        ToolTipItem10.Image = Global.PrintRibbonControllerResources.RibbonPrintPreview_PageSetupDialog
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Show the Page Setup dialog."
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        SuperToolTip10.MaxWidth = 318
        Me.PrintPreviewRibbonPageGroup3.SuperTip = SuperToolTip10
        Me.PrintPreviewRibbonPageGroup3.Text = "Page Setup"
        '
        'PrintPreviewRibbonPageGroup4
        '
        Me.PrintPreviewRibbonPageGroup4.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewRibbonPageGroup4.Glyph = Global.PrintRibbonControllerResources.RibbonPrintPreview_Find
        Me.PrintPreviewRibbonPageGroup4.ItemLinks.Add(Me.PrintPreviewBarItem3)
        Me.PrintPreviewRibbonPageGroup4.ItemLinks.Add(Me.PrintPreviewBarItem1)
        Me.PrintPreviewRibbonPageGroup4.ItemLinks.Add(Me.PrintPreviewBarItem16, True)
        Me.PrintPreviewRibbonPageGroup4.ItemLinks.Add(Me.PrintPreviewBarItem17)
        Me.PrintPreviewRibbonPageGroup4.ItemLinks.Add(Me.PrintPreviewBarItem18)
        Me.PrintPreviewRibbonPageGroup4.ItemLinks.Add(Me.PrintPreviewBarItem19)
        Me.PrintPreviewRibbonPageGroup4.Kind = DevExpress.XtraPrinting.Preview.PrintPreviewRibbonPageGroupKind.Navigation
        Me.PrintPreviewRibbonPageGroup4.Name = "PrintPreviewRibbonPageGroup4"
        Me.PrintPreviewRibbonPageGroup4.ShowCaptionButton = False
        Me.PrintPreviewRibbonPageGroup4.Text = "Navigation"
        '
        'PrintPreviewRibbonPageGroup5
        '
        Me.PrintPreviewRibbonPageGroup5.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewRibbonPageGroup5.Glyph = Global.PrintRibbonControllerResources.RibbonPrintPreview_Zoom
        Me.PrintPreviewRibbonPageGroup5.ItemLinks.Add(Me.PrintPreviewBarItem10)
        Me.PrintPreviewRibbonPageGroup5.ItemLinks.Add(Me.PrintPreviewBarItem11)
        Me.PrintPreviewRibbonPageGroup5.ItemLinks.Add(Me.PrintPreviewBarItem12)
        Me.PrintPreviewRibbonPageGroup5.ItemLinks.Add(Me.PrintPreviewBarItem20)
        Me.PrintPreviewRibbonPageGroup5.ItemLinks.Add(Me.PrintPreviewBarItem13)
        Me.PrintPreviewRibbonPageGroup5.ItemLinks.Add(Me.PrintPreviewBarItem15)
        Me.PrintPreviewRibbonPageGroup5.ItemLinks.Add(Me.PrintPreviewBarItem14)
        Me.PrintPreviewRibbonPageGroup5.Kind = DevExpress.XtraPrinting.Preview.PrintPreviewRibbonPageGroupKind.Zoom
        Me.PrintPreviewRibbonPageGroup5.Name = "PrintPreviewRibbonPageGroup5"
        Me.PrintPreviewRibbonPageGroup5.ShowCaptionButton = False
        Me.PrintPreviewRibbonPageGroup5.Text = "Zoom"
        '
        'PrintPreviewRibbonPageGroup6
        '
        Me.PrintPreviewRibbonPageGroup6.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewRibbonPageGroup6.Glyph = Global.PrintRibbonControllerResources.RibbonPrintPreview_Watermark
        Me.PrintPreviewRibbonPageGroup6.ItemLinks.Add(Me.PrintPreviewBarItem21)
        Me.PrintPreviewRibbonPageGroup6.ItemLinks.Add(Me.PrintPreviewBarItem22)
        Me.PrintPreviewRibbonPageGroup6.Kind = DevExpress.XtraPrinting.Preview.PrintPreviewRibbonPageGroupKind.Background
        Me.PrintPreviewRibbonPageGroup6.Name = "PrintPreviewRibbonPageGroup6"
        Me.PrintPreviewRibbonPageGroup6.ShowCaptionButton = False
        Me.PrintPreviewRibbonPageGroup6.Text = "Page Background"
        '
        'PrintPreviewRibbonPageGroup7
        '
        Me.PrintPreviewRibbonPageGroup7.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewRibbonPageGroup7.Glyph = Global.PrintRibbonControllerResources.RibbonPrintPreview_ExportFile
        Me.PrintPreviewRibbonPageGroup7.ItemLinks.Add(Me.PrintPreviewBarItem23)
        Me.PrintPreviewRibbonPageGroup7.ItemLinks.Add(Me.PrintPreviewBarItem24)
        Me.PrintPreviewRibbonPageGroup7.ItemLinks.Add(Me.PrintPreviewBarItem25, True)
        Me.PrintPreviewRibbonPageGroup7.Kind = DevExpress.XtraPrinting.Preview.PrintPreviewRibbonPageGroupKind.Export
        Me.PrintPreviewRibbonPageGroup7.Name = "PrintPreviewRibbonPageGroup7"
        Me.PrintPreviewRibbonPageGroup7.ShowCaptionButton = False
        Me.PrintPreviewRibbonPageGroup7.Text = "Export"
        '
        'XrHtmlRibbonPage1
        '
        Me.XrHtmlRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.XrDesignRibbonPageGroup9})
        Me.XrHtmlRibbonPage1.Name = "XrHtmlRibbonPage1"
        Me.XrHtmlRibbonPage1.Text = "HTML View"
        Me.XrHtmlRibbonPage1.Visible = False
        '
        'XrDesignRibbonPageGroup9
        '
        Me.XrDesignRibbonPageGroup9.ItemLinks.Add(Me.CommandBarItem47)
        Me.XrDesignRibbonPageGroup9.ItemLinks.Add(Me.CommandBarItem48)
        Me.XrDesignRibbonPageGroup9.ItemLinks.Add(Me.CommandBarItem49, True)
        Me.XrDesignRibbonPageGroup9.ItemLinks.Add(Me.CommandBarItem50)
        Me.XrDesignRibbonPageGroup9.ItemLinks.Add(Me.CommandBarItem51, True)
        Me.XrDesignRibbonPageGroup9.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.HtmlNavigation
        Me.XrDesignRibbonPageGroup9.Name = "XrDesignRibbonPageGroup9"
        Me.XrDesignRibbonPageGroup9.ShowCaptionButton = False
        Me.XrDesignRibbonPageGroup9.Text = "Navigation"
        '
        'RibbonStatusBar
        '
        Me.RibbonStatusBar.ItemLinks.Add(Me.PrintPreviewStaticItem1)
        Me.RibbonStatusBar.ItemLinks.Add(Me.BarStaticItem1, True)
        Me.RibbonStatusBar.ItemLinks.Add(Me.ProgressBarEditItem1)
        Me.RibbonStatusBar.ItemLinks.Add(Me.PrintPreviewBarItem48)
        Me.RibbonStatusBar.ItemLinks.Add(Me.BarButtonItem1)
        Me.RibbonStatusBar.ItemLinks.Add(Me.PrintPreviewStaticItem2)
        Me.RibbonStatusBar.ItemLinks.Add(Me.ZoomTrackBarEditItem1)
        Me.RibbonStatusBar.Location = New System.Drawing.Point(0, 757)
        Me.RibbonStatusBar.Name = "RibbonStatusBar"
        Me.RibbonStatusBar.Ribbon = Me.RibbonControl
        Me.RibbonStatusBar.Size = New System.Drawing.Size(1382, 31)
        '
        'XrDesignDockManager
        '
        Me.XrDesignDockManager.Form = Me
        Me.XrDesignDockManager.HiddenPanels.AddRange(New DevExpress.XtraBars.Docking.DockPanel() {Me.ReportExplorerDockPanel1})
        Me.XrDesignDockManager.ImageStream = CType(resources.GetObject("XrDesignDockManager.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.XrDesignDockManager.RootPanels.AddRange(New DevExpress.XtraBars.Docking.DockPanel() {Me.panelContainer1, Me.ToolBoxDockPanel1, Me.panelContainer3})
        Me.XrDesignDockManager.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.StandaloneBarDockControl", "System.Windows.Forms.StatusBar", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl"})
        '
        'ReportExplorerDockPanel1
        '
        Me.ReportExplorerDockPanel1.Controls.Add(Me.ReportExplorerDockPanel1_Container)
        Me.ReportExplorerDockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.ReportExplorerDockPanel1.ID = New System.Guid("fb3ec6cc-3b9b-4b9c-91cf-cff78c1edbf1")
        Me.ReportExplorerDockPanel1.ImageIndex = 3
        Me.ReportExplorerDockPanel1.Location = New System.Drawing.Point(4, 23)
        Me.ReportExplorerDockPanel1.Name = "ReportExplorerDockPanel1"
        Me.ReportExplorerDockPanel1.OriginalSize = New System.Drawing.Size(200, 200)
        Me.ReportExplorerDockPanel1.SavedDock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.ReportExplorerDockPanel1.SavedIndex = 0
        Me.ReportExplorerDockPanel1.SavedParent = Me.panelContainer1
        Me.ReportExplorerDockPanel1.Size = New System.Drawing.Size(242, 214)
        Me.ReportExplorerDockPanel1.Text = "Report Explorer"
        Me.ReportExplorerDockPanel1.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Hidden
        Me.ReportExplorerDockPanel1.XRDesignPanel = Nothing
        '
        'ReportExplorerDockPanel1_Container
        '
        Me.ReportExplorerDockPanel1_Container.Location = New System.Drawing.Point(0, 0)
        Me.ReportExplorerDockPanel1_Container.Name = "ReportExplorerDockPanel1_Container"
        Me.ReportExplorerDockPanel1_Container.Size = New System.Drawing.Size(242, 214)
        Me.ReportExplorerDockPanel1_Container.TabIndex = 0
        '
        'panelContainer1
        '
        Me.panelContainer1.ActiveChild = Me.FieldListDockPanel1
        Me.panelContainer1.Controls.Add(Me.FieldListDockPanel1)
        Me.panelContainer1.Controls.Add(Me.PropertyGridDockPanel1)
        Me.panelContainer1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Right
        Me.panelContainer1.FloatVertical = True
        Me.panelContainer1.ID = New System.Guid("db662f6b-1410-4f4e-8681-81a50b25d82b")
        Me.panelContainer1.ImageIndex = 0
        Me.panelContainer1.Location = New System.Drawing.Point(1105, 147)
        Me.panelContainer1.Name = "panelContainer1"
        Me.panelContainer1.OriginalSize = New System.Drawing.Size(277, 200)
        Me.panelContainer1.Size = New System.Drawing.Size(277, 610)
        Me.panelContainer1.Tabbed = True
        Me.panelContainer1.Text = "panelContainer1"
        '
        'FieldListDockPanel1
        '
        Me.FieldListDockPanel1.Controls.Add(Me.FieldListDockPanel1_Container)
        Me.FieldListDockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.FieldListDockPanel1.FloatVertical = True
        Me.FieldListDockPanel1.ID = New System.Guid("faf69838-a93f-4114-83e8-d0d09cc5ce95")
        Me.FieldListDockPanel1.ImageIndex = 0
        Me.FieldListDockPanel1.Location = New System.Drawing.Point(4, 23)
        Me.FieldListDockPanel1.Name = "FieldListDockPanel1"
        Me.FieldListDockPanel1.OriginalSize = New System.Drawing.Size(269, 555)
        Me.FieldListDockPanel1.Size = New System.Drawing.Size(269, 555)
        Me.FieldListDockPanel1.Text = "Field List"
        Me.FieldListDockPanel1.XRDesignPanel = Nothing
        '
        'FieldListDockPanel1_Container
        '
        Me.FieldListDockPanel1_Container.Location = New System.Drawing.Point(0, 0)
        Me.FieldListDockPanel1_Container.Name = "FieldListDockPanel1_Container"
        Me.FieldListDockPanel1_Container.Size = New System.Drawing.Size(269, 555)
    End Sub
End Class
