Imports DevExpress.XtraPrinting.Preview

Partial Public Class ReportDesigner
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportDesigner))
        Dim SuperToolTip50 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem50 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem100 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip51 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem51 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem101 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip52 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem52 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem102 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip53 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem53 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem103 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip54 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem54 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem104 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip55 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem55 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem105 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip56 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem56 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem106 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip57 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem57 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem107 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip58 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem58 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem108 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip59 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem59 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem109 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip60 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem60 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem110 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip61 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem61 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem111 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip62 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem62 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem112 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip63 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem63 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem113 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip64 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem64 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem114 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip65 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem65 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem115 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip66 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem66 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem116 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip67 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem67 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem117 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip68 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem68 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem118 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip69 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem69 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem119 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip70 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem70 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem120 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip71 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem71 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem121 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip72 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem72 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem122 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip73 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem73 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem123 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip74 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem74 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem124 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip75 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem75 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem125 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip76 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem76 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem126 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip77 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem77 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem127 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip78 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem78 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem128 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip79 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem79 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem129 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip80 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem80 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem130 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip81 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem81 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem131 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip82 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem82 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem132 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip83 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem83 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem133 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()

        Me.PrintPreviewBarItem3.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem3.Enabled = False
        Me.PrintPreviewBarItem3.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_Find
        Me.PrintPreviewBarItem3.Id = 71
        Me.PrintPreviewBarItem3.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_FindLarge
        Me.PrintPreviewBarItem3.Name = "PrintPreviewBarItem3"
        SuperToolTip50.FixedTooltipWidth = True
        ToolTipTitleItem50.Text = "Find"
        ToolTipItem100.LeftIndent = 6
        ToolTipItem100.Text = "Show the Find dialog to find text in the document."
        SuperToolTip50.Items.Add(ToolTipTitleItem50)
        SuperToolTip50.Items.Add(ToolTipItem100)
        SuperToolTip50.MaxWidth = 210
        Me.PrintPreviewBarItem3.SuperTip = SuperToolTip50
        Me.PrintPreviewBarItem4.Caption = "Options"
        Me.PrintPreviewBarItem4.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Customize
        Me.PrintPreviewBarItem4.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem4.Enabled = False
        Me.PrintPreviewBarItem4.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_Customize
        Me.PrintPreviewBarItem4.Id = 72
        Me.PrintPreviewBarItem4.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_CustomizeLarge
        Me.PrintPreviewBarItem4.Name = "PrintPreviewBarItem4"
        SuperToolTip51.FixedTooltipWidth = True
        ToolTipTitleItem51.Text = "Options"
        ToolTipItem101.LeftIndent = 6
        ToolTipItem101.Text = "Open the Print Options dialog, in which you can change printing options."
        SuperToolTip51.Items.Add(ToolTipTitleItem51)
        SuperToolTip51.Items.Add(ToolTipItem101)
        SuperToolTip51.MaxWidth = 210
        Me.PrintPreviewBarItem4.SuperTip = SuperToolTip51
        Me.PrintPreviewBarItem5.Caption = "Print"
        Me.PrintPreviewBarItem5.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Print
        Me.PrintPreviewBarItem5.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem5.Enabled = False
        Me.PrintPreviewBarItem5.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_Print
        Me.PrintPreviewBarItem5.Id = 73
        Me.PrintPreviewBarItem5.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_PrintLarge
        Me.PrintPreviewBarItem5.Name = "PrintPreviewBarItem5"
        SuperToolTip52.FixedTooltipWidth = True
        ToolTipTitleItem52.Text = "Print (Ctrl+P)"
        ToolTipItem102.LeftIndent = 6
        ToolTipItem102.Text = "Select a printer, number of copies and other printing options before printing."
        SuperToolTip52.Items.Add(ToolTipTitleItem52)
        SuperToolTip52.Items.Add(ToolTipItem102)
        SuperToolTip52.MaxWidth = 210
        Me.PrintPreviewBarItem5.SuperTip = SuperToolTip52
        Me.PrintPreviewBarItem6.Caption = "Quick Print"
        Me.PrintPreviewBarItem6.Command = DevExpress.XtraPrinting.PrintingSystemCommand.PrintDirect
        Me.PrintPreviewBarItem6.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem6.Enabled = False
        Me.PrintPreviewBarItem6.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_PrintDirect
        Me.PrintPreviewBarItem6.Id = 74
        Me.PrintPreviewBarItem6.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_PrintDirectLarge
        Me.PrintPreviewBarItem6.Name = "PrintPreviewBarItem6"
        SuperToolTip53.FixedTooltipWidth = True
        ToolTipTitleItem53.Text = "Quick Print"
        ToolTipItem103.LeftIndent = 6
        ToolTipItem103.Text = "Send the document directly to the default printer without making changes."
        SuperToolTip53.Items.Add(ToolTipTitleItem53)
        SuperToolTip53.Items.Add(ToolTipItem103)
        SuperToolTip53.MaxWidth = 210
        Me.PrintPreviewBarItem6.SuperTip = SuperToolTip53
        Me.PrintPreviewBarItem6.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        Me.PrintPreviewBarItem7.Caption = "Custom Margins..."
        Me.PrintPreviewBarItem7.Command = DevExpress.XtraPrinting.PrintingSystemCommand.PageSetup
        Me.PrintPreviewBarItem7.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem7.Enabled = False
        Me.PrintPreviewBarItem7.Id = 75
        Me.PrintPreviewBarItem7.Name = "PrintPreviewBarItem7"
        SuperToolTip54.FixedTooltipWidth = True
        ToolTipTitleItem54.Text = "Page Setup"
        ToolTipItem104.LeftIndent = 6
        ToolTipItem104.Text = "Show the Page Setup dialog."
        SuperToolTip54.Items.Add(ToolTipTitleItem54)
        SuperToolTip54.Items.Add(ToolTipItem104)
        SuperToolTip54.MaxWidth = 210
        Me.PrintPreviewBarItem7.SuperTip = SuperToolTip54
        Me.PrintPreviewBarItem8.Caption = "Header/Footer"
        Me.PrintPreviewBarItem8.Command = DevExpress.XtraPrinting.PrintingSystemCommand.EditPageHF
        Me.PrintPreviewBarItem8.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem8.Enabled = False
        Me.PrintPreviewBarItem8.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_EditPageHF
        Me.PrintPreviewBarItem8.Id = 76
        Me.PrintPreviewBarItem8.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_EditPageHFLarge
        Me.PrintPreviewBarItem8.Name = "PrintPreviewBarItem8"
        SuperToolTip55.FixedTooltipWidth = True
        ToolTipTitleItem55.Text = "Header and Footer"
        ToolTipItem105.LeftIndent = 6
        ToolTipItem105.Text = "Edit the header and footer of the document."
        SuperToolTip55.Items.Add(ToolTipTitleItem55)
        SuperToolTip55.Items.Add(ToolTipItem105)
        SuperToolTip55.MaxWidth = 210
        Me.PrintPreviewBarItem8.SuperTip = SuperToolTip55
        Me.PrintPreviewBarItem9.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.PrintPreviewBarItem9.Caption = "Scale"
        Me.PrintPreviewBarItem9.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Scale
        Me.PrintPreviewBarItem9.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem9.Enabled = False
        Me.PrintPreviewBarItem9.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_Scale
        Me.PrintPreviewBarItem9.Id = 77
        Me.PrintPreviewBarItem9.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_ScaleLarge
        Me.PrintPreviewBarItem9.Name = "PrintPreviewBarItem9"
        SuperToolTip56.FixedTooltipWidth = True
        ToolTipTitleItem56.Text = "Scale"
        ToolTipItem106.LeftIndent = 6
        ToolTipItem106.Text = "Stretch or shrink the printed output to a percentage of its actual size."
        SuperToolTip56.Items.Add(ToolTipTitleItem56)
        SuperToolTip56.Items.Add(ToolTipItem106)
        SuperToolTip56.MaxWidth = 210
        Me.PrintPreviewBarItem9.SuperTip = SuperToolTip56
        Me.PrintPreviewBarItem10.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.PrintPreviewBarItem10.Caption = "Pointer"
        Me.PrintPreviewBarItem10.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Pointer
        Me.PrintPreviewBarItem10.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem10.Enabled = False
        Me.PrintPreviewBarItem10.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_Pointer
        Me.PrintPreviewBarItem10.GroupIndex = 1
        Me.PrintPreviewBarItem10.Id = 78
        Me.PrintPreviewBarItem10.Name = "PrintPreviewBarItem10"
        Me.PrintPreviewBarItem10.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        SuperToolTip57.FixedTooltipWidth = True
        ToolTipTitleItem57.Text = "Mouse Pointer"
        ToolTipItem107.LeftIndent = 6
        ToolTipItem107.Text = "Show the mouse pointer."
        SuperToolTip57.Items.Add(ToolTipTitleItem57)
        SuperToolTip57.Items.Add(ToolTipItem107)
        SuperToolTip57.MaxWidth = 210
        Me.PrintPreviewBarItem10.SuperTip = SuperToolTip57
        Me.PrintPreviewBarItem11.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.PrintPreviewBarItem11.Caption = "Hand Tool"
        Me.PrintPreviewBarItem11.Command = DevExpress.XtraPrinting.PrintingSystemCommand.HandTool
        Me.PrintPreviewBarItem11.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem11.Enabled = False
        Me.PrintPreviewBarItem11.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_HandTool
        Me.PrintPreviewBarItem11.GroupIndex = 1
        Me.PrintPreviewBarItem11.Id = 79
        Me.PrintPreviewBarItem11.Name = "PrintPreviewBarItem11"
        Me.PrintPreviewBarItem11.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        SuperToolTip58.FixedTooltipWidth = True
        ToolTipTitleItem58.Text = "Hand Tool"
        ToolTipItem108.LeftIndent = 6
        ToolTipItem108.Text = "Invoke the Hand tool to manually scroll through pages."
        SuperToolTip58.Items.Add(ToolTipTitleItem58)
        SuperToolTip58.Items.Add(ToolTipItem108)
        SuperToolTip58.MaxWidth = 210
        Me.PrintPreviewBarItem11.SuperTip = SuperToolTip58
        Me.PrintPreviewBarItem12.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.PrintPreviewBarItem12.Caption = "Magnifier"
        Me.PrintPreviewBarItem12.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Magnifier
        Me.PrintPreviewBarItem12.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem12.Enabled = False
        Me.PrintPreviewBarItem12.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_Magnifier
        Me.PrintPreviewBarItem12.GroupIndex = 1
        Me.PrintPreviewBarItem12.Id = 80
        Me.PrintPreviewBarItem12.Name = "PrintPreviewBarItem12"
        Me.PrintPreviewBarItem12.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        SuperToolTip59.FixedTooltipWidth = True
        ToolTipTitleItem59.Text = "Magnifier"
        ToolTipItem109.LeftIndent = 6
        ToolTipItem109.Text = "Invoke the Magnifier tool." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Clicking once on a" & _
            " document zooms it so that a single page becomes entirely visible, while clickin" & _
            "g another time zooms it to 100% of the normal size."
        SuperToolTip59.Items.Add(ToolTipTitleItem59)
        SuperToolTip59.Items.Add(ToolTipItem109)
        SuperToolTip59.MaxWidth = 210
        Me.PrintPreviewBarItem12.SuperTip = SuperToolTip59
        Me.PrintPreviewBarItem13.Caption = "Zoom Out"
        Me.PrintPreviewBarItem13.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ZoomOut
        Me.PrintPreviewBarItem13.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem13.Enabled = False
        Me.PrintPreviewBarItem13.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_ZoomOut
        Me.PrintPreviewBarItem13.Id = 81
        Me.PrintPreviewBarItem13.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_ZoomOutLarge
        Me.PrintPreviewBarItem13.Name = "PrintPreviewBarItem13"
        SuperToolTip60.FixedTooltipWidth = True
        ToolTipTitleItem60.Text = "Zoom Out"
        ToolTipItem110.LeftIndent = 6
        ToolTipItem110.Text = "Zoom out to see more of the page at a reduced size."
        SuperToolTip60.Items.Add(ToolTipTitleItem60)
        SuperToolTip60.Items.Add(ToolTipItem110)
        SuperToolTip60.MaxWidth = 210
        Me.PrintPreviewBarItem13.SuperTip = SuperToolTip60
        Me.PrintPreviewBarItem14.Caption = "Zoom In"
        Me.PrintPreviewBarItem14.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ZoomIn
        Me.PrintPreviewBarItem14.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem14.Enabled = False
        Me.PrintPreviewBarItem14.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_ZoomIn
        Me.PrintPreviewBarItem14.Id = 82
        Me.PrintPreviewBarItem14.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_ZoomInLarge
        Me.PrintPreviewBarItem14.Name = "PrintPreviewBarItem14"
        SuperToolTip61.FixedTooltipWidth = True
        ToolTipTitleItem61.Text = "Zoom In"
        ToolTipItem111.LeftIndent = 6
        ToolTipItem111.Text = "Zoom in to get a close-up view of the document."
        SuperToolTip61.Items.Add(ToolTipTitleItem61)
        SuperToolTip61.Items.Add(ToolTipItem111)
        SuperToolTip61.MaxWidth = 210
        Me.PrintPreviewBarItem14.SuperTip = SuperToolTip61
        Me.PrintPreviewBarItem15.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.PrintPreviewBarItem15.Caption = "Zoom"
        Me.PrintPreviewBarItem15.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Zoom
        Me.PrintPreviewBarItem15.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem15.Enabled = False
        Me.PrintPreviewBarItem15.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_Zoom
        Me.PrintPreviewBarItem15.Id = 83
        Me.PrintPreviewBarItem15.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_ZoomLarge
        Me.PrintPreviewBarItem15.Name = "PrintPreviewBarItem15"
        SuperToolTip62.FixedTooltipWidth = True
        ToolTipTitleItem62.Text = "Zoom"
        ToolTipItem112.LeftIndent = 6
        ToolTipItem112.Text = "Change the zoom level of the document preview."
        SuperToolTip62.Items.Add(ToolTipTitleItem62)
        SuperToolTip62.Items.Add(ToolTipItem112)
        SuperToolTip62.MaxWidth = 210
        Me.PrintPreviewBarItem15.SuperTip = SuperToolTip62
        Me.PrintPreviewBarItem16.Caption = "First Page"
        Me.PrintPreviewBarItem16.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ShowFirstPage
        Me.PrintPreviewBarItem16.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem16.Enabled = False
        Me.PrintPreviewBarItem16.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_ShowFirstPage
        Me.PrintPreviewBarItem16.Id = 84
        Me.PrintPreviewBarItem16.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_ShowFirstPageLarge
        Me.PrintPreviewBarItem16.Name = "PrintPreviewBarItem16"
        SuperToolTip63.FixedTooltipWidth = True
        ToolTipTitleItem63.Text = "First Page (Ctrl+Home)"
        ToolTipItem113.LeftIndent = 6
        ToolTipItem113.Text = "Navigate to the first page of the document."
        SuperToolTip63.Items.Add(ToolTipTitleItem63)
        SuperToolTip63.Items.Add(ToolTipItem113)
        SuperToolTip63.MaxWidth = 210
        Me.PrintPreviewBarItem16.SuperTip = SuperToolTip63
        Me.PrintPreviewBarItem17.Caption = "Previous Page"
        Me.PrintPreviewBarItem17.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ShowPrevPage
        Me.PrintPreviewBarItem17.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem17.Enabled = False
        Me.PrintPreviewBarItem17.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_ShowPrevPage
        Me.PrintPreviewBarItem17.Id = 85
        Me.PrintPreviewBarItem17.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_ShowPrevPageLarge
        Me.PrintPreviewBarItem17.Name = "PrintPreviewBarItem17"
        SuperToolTip64.FixedTooltipWidth = True
        ToolTipTitleItem64.Text = "Previous Page (PageUp)"
        ToolTipItem114.LeftIndent = 6
        ToolTipItem114.Text = "Navigate to the previous page of the document."
        SuperToolTip64.Items.Add(ToolTipTitleItem64)
        SuperToolTip64.Items.Add(ToolTipItem114)
        SuperToolTip64.MaxWidth = 210
        Me.PrintPreviewBarItem17.SuperTip = SuperToolTip64
        Me.PrintPreviewBarItem18.Caption = "Next  Page "
        Me.PrintPreviewBarItem18.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ShowNextPage
        Me.PrintPreviewBarItem18.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem18.Enabled = False
        Me.PrintPreviewBarItem18.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_ShowNextPage
        Me.PrintPreviewBarItem18.Id = 86
        Me.PrintPreviewBarItem18.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_ShowNextPageLarge
        Me.PrintPreviewBarItem18.Name = "PrintPreviewBarItem18"
        SuperToolTip65.FixedTooltipWidth = True
        ToolTipTitleItem65.Text = "Next Page (PageDown)"
        ToolTipItem115.LeftIndent = 6
        ToolTipItem115.Text = "Navigate to the next page of the document."
        SuperToolTip65.Items.Add(ToolTipTitleItem65)
        SuperToolTip65.Items.Add(ToolTipItem115)
        SuperToolTip65.MaxWidth = 210
        Me.PrintPreviewBarItem18.SuperTip = SuperToolTip65
        Me.PrintPreviewBarItem19.Caption = "Last  Page "
        Me.PrintPreviewBarItem19.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ShowLastPage
        Me.PrintPreviewBarItem19.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem19.Enabled = False
        Me.PrintPreviewBarItem19.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_ShowLastPage
        Me.PrintPreviewBarItem19.Id = 87
        Me.PrintPreviewBarItem19.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_ShowLastPageLarge
        Me.PrintPreviewBarItem19.Name = "PrintPreviewBarItem19"
        SuperToolTip66.FixedTooltipWidth = True
        ToolTipTitleItem66.Text = "Last Page (Ctrl+End)"
        ToolTipItem116.LeftIndent = 6
        ToolTipItem116.Text = "Navigate to the last page of the document."
        SuperToolTip66.Items.Add(ToolTipTitleItem66)
        SuperToolTip66.Items.Add(ToolTipItem116)
        SuperToolTip66.MaxWidth = 210
        Me.PrintPreviewBarItem19.SuperTip = SuperToolTip66
        Me.PrintPreviewBarItem20.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.PrintPreviewBarItem20.Caption = "Many Pages"
        Me.PrintPreviewBarItem20.Command = DevExpress.XtraPrinting.PrintingSystemCommand.MultiplePages
        Me.PrintPreviewBarItem20.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem20.Enabled = False
        Me.PrintPreviewBarItem20.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_MultiplePages
        Me.PrintPreviewBarItem20.Id = 88
        Me.PrintPreviewBarItem20.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_MultiplePagesLarge
        Me.PrintPreviewBarItem20.Name = "PrintPreviewBarItem20"
        SuperToolTip67.FixedTooltipWidth = True
        ToolTipTitleItem67.Text = "View Many Pages"
        ToolTipItem117.LeftIndent = 6
        ToolTipItem117.Text = "Choose the page layout to arrange the document pages in preview."
        SuperToolTip67.Items.Add(ToolTipTitleItem67)
        SuperToolTip67.Items.Add(ToolTipItem117)
        SuperToolTip67.MaxWidth = 210
        Me.PrintPreviewBarItem20.SuperTip = SuperToolTip67
        Me.PrintPreviewBarItem21.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.PrintPreviewBarItem21.Caption = "Page Color"
        Me.PrintPreviewBarItem21.Command = DevExpress.XtraPrinting.PrintingSystemCommand.FillBackground
        Me.PrintPreviewBarItem21.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem21.Enabled = False
        Me.PrintPreviewBarItem21.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_FillBackground
        Me.PrintPreviewBarItem21.Id = 89
        Me.PrintPreviewBarItem21.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_FillBackgroundLarge
        Me.PrintPreviewBarItem21.Name = "PrintPreviewBarItem21"
        SuperToolTip68.FixedTooltipWidth = True
        ToolTipTitleItem68.Text = "Background Color"
        ToolTipItem118.LeftIndent = 6
        ToolTipItem118.Text = "Choose a color for the background of the document pages."
        SuperToolTip68.Items.Add(ToolTipTitleItem68)
        SuperToolTip68.Items.Add(ToolTipItem118)
        SuperToolTip68.MaxWidth = 210
        Me.PrintPreviewBarItem21.SuperTip = SuperToolTip68
        Me.PrintPreviewBarItem22.Caption = "Watermark"
        Me.PrintPreviewBarItem22.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Watermark
        Me.PrintPreviewBarItem22.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem22.Enabled = False
        Me.PrintPreviewBarItem22.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_Watermark
        Me.PrintPreviewBarItem22.Id = 90
        Me.PrintPreviewBarItem22.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_WatermarkLarge
        Me.PrintPreviewBarItem22.Name = "PrintPreviewBarItem22"
        SuperToolTip69.FixedTooltipWidth = True
        ToolTipTitleItem69.Text = "Watermark"
        ToolTipItem119.LeftIndent = 6
        ToolTipItem119.Text = "Insert ghosted text or image behind the content of a page." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This is often u" & _
            "sed to indicate that a document is to be treated specially."
        SuperToolTip69.Items.Add(ToolTipTitleItem69)
        SuperToolTip69.Items.Add(ToolTipItem119)
        SuperToolTip69.MaxWidth = 210
        Me.PrintPreviewBarItem22.SuperTip = SuperToolTip69
        Me.PrintPreviewBarItem23.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.PrintPreviewBarItem23.Caption = "Export To"
        Me.PrintPreviewBarItem23.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportFile
        Me.PrintPreviewBarItem23.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem23.Enabled = False
        Me.PrintPreviewBarItem23.Glyph = CType(resources.GetObject("PrintPreviewBarItem23.Glyph"), System.Drawing.Image)
        Me.PrintPreviewBarItem23.Id = 91
        Me.PrintPreviewBarItem23.LargeGlyph = CType(resources.GetObject("PrintPreviewBarItem23.LargeGlyph"), System.Drawing.Image)
        Me.PrintPreviewBarItem23.Name = "PrintPreviewBarItem23"
        SuperToolTip70.FixedTooltipWidth = True
        ToolTipTitleItem70.Text = "Export To..."
        ToolTipItem120.LeftIndent = 6
        ToolTipItem120.Text = "Export the current document in one of the available formats, and save it to the f" & _
            "ile on a disk."
        SuperToolTip70.Items.Add(ToolTipTitleItem70)
        SuperToolTip70.Items.Add(ToolTipItem120)
        SuperToolTip70.MaxWidth = 210
        Me.PrintPreviewBarItem23.SuperTip = SuperToolTip70
        Me.PrintPreviewBarItem24.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.PrintPreviewBarItem24.Caption = "E-Mail As"
        Me.PrintPreviewBarItem24.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendFile
        Me.PrintPreviewBarItem24.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem24.Enabled = False
        Me.PrintPreviewBarItem24.Glyph = CType(resources.GetObject("PrintPreviewBarItem24.Glyph"), System.Drawing.Image)
        Me.PrintPreviewBarItem24.Id = 92
        Me.PrintPreviewBarItem24.LargeGlyph = CType(resources.GetObject("PrintPreviewBarItem24.LargeGlyph"), System.Drawing.Image)
        Me.PrintPreviewBarItem24.Name = "PrintPreviewBarItem24"
        SuperToolTip71.FixedTooltipWidth = True
        ToolTipTitleItem71.Text = "E-Mail As..."
        ToolTipItem121.LeftIndent = 6
        ToolTipItem121.Text = "Export the current document in one of the available formats, and attach it to the" & _
            " e-mail."
        SuperToolTip71.Items.Add(ToolTipTitleItem71)
        SuperToolTip71.Items.Add(ToolTipItem121)
        SuperToolTip71.MaxWidth = 210
        Me.PrintPreviewBarItem24.SuperTip = SuperToolTip71
        Me.PrintPreviewBarItem25.Caption = "Close Print Preview"
        Me.PrintPreviewBarItem25.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ClosePreview
        Me.PrintPreviewBarItem25.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem25.Enabled = False
        Me.PrintPreviewBarItem25.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_ClosePreview
        Me.PrintPreviewBarItem25.Id = 93
        Me.PrintPreviewBarItem25.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_ClosePreviewLarge
        Me.PrintPreviewBarItem25.Name = "PrintPreviewBarItem25"
        SuperToolTip72.FixedTooltipWidth = True
        ToolTipTitleItem72.Text = "Close Print Preview"
        ToolTipItem122.LeftIndent = 6
        ToolTipItem122.Text = "Close Print Preview of the document."
        SuperToolTip72.Items.Add(ToolTipTitleItem72)
        SuperToolTip72.Items.Add(ToolTipItem122)
        SuperToolTip72.MaxWidth = 210
        Me.PrintPreviewBarItem25.SuperTip = SuperToolTip72
        Me.PrintPreviewBarItem26.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.PrintPreviewBarItem26.Caption = "Orientation"
        Me.PrintPreviewBarItem26.Command = DevExpress.XtraPrinting.PrintingSystemCommand.PageOrientation
        Me.PrintPreviewBarItem26.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem26.Enabled = False
        Me.PrintPreviewBarItem26.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_PageOrientation
        Me.PrintPreviewBarItem26.Id = 94
        Me.PrintPreviewBarItem26.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_PageOrientationLarge
        Me.PrintPreviewBarItem26.Name = "PrintPreviewBarItem26"
        SuperToolTip73.FixedTooltipWidth = True
        ToolTipTitleItem73.Text = "Page Orientation"
        ToolTipItem123.LeftIndent = 6
        ToolTipItem123.Text = "Switch the pages between portrait and landscape layouts."
        SuperToolTip73.Items.Add(ToolTipTitleItem73)
        SuperToolTip73.Items.Add(ToolTipItem123)
        SuperToolTip73.MaxWidth = 210
        Me.PrintPreviewBarItem26.SuperTip = SuperToolTip73
        Me.PrintPreviewBarItem27.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.PrintPreviewBarItem27.Caption = "Size"
        Me.PrintPreviewBarItem27.Command = DevExpress.XtraPrinting.PrintingSystemCommand.PaperSize
        Me.PrintPreviewBarItem27.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem27.Enabled = False
        Me.PrintPreviewBarItem27.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_PaperSize
        Me.PrintPreviewBarItem27.Id = 95
        Me.PrintPreviewBarItem27.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_PaperSizeLarge
        Me.PrintPreviewBarItem27.Name = "PrintPreviewBarItem27"
        SuperToolTip74.FixedTooltipWidth = True
        ToolTipTitleItem74.Text = "Page Size"
        ToolTipItem124.LeftIndent = 6
        ToolTipItem124.Text = "Choose the paper size of the document."
        SuperToolTip74.Items.Add(ToolTipTitleItem74)
        SuperToolTip74.Items.Add(ToolTipItem124)
        SuperToolTip74.MaxWidth = 210
        Me.PrintPreviewBarItem27.SuperTip = SuperToolTip74
        Me.PrintPreviewBarItem28.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.PrintPreviewBarItem28.Caption = "Margins"
        Me.PrintPreviewBarItem28.Command = DevExpress.XtraPrinting.PrintingSystemCommand.PageMargins
        Me.PrintPreviewBarItem28.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem28.Enabled = False
        Me.PrintPreviewBarItem28.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_PageMargins
        Me.PrintPreviewBarItem28.Id = 96
        Me.PrintPreviewBarItem28.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_PageMarginsLarge
        Me.PrintPreviewBarItem28.Name = "PrintPreviewBarItem28"
        SuperToolTip75.FixedTooltipWidth = True
        ToolTipTitleItem75.Text = "Page Margins"
        ToolTipItem125.LeftIndent = 6
        ToolTipItem125.Text = "Select the margin sizes for the entire document." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To apply specific mar" & _
            "gin sizes to the document, click Custom Margins."
        SuperToolTip75.Items.Add(ToolTipTitleItem75)
        SuperToolTip75.Items.Add(ToolTipItem125)
        SuperToolTip75.MaxWidth = 210
        Me.PrintPreviewBarItem28.SuperTip = SuperToolTip75
        Me.PrintPreviewBarItem29.Caption = "PDF File"
        Me.PrintPreviewBarItem29.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendPdf
        Me.PrintPreviewBarItem29.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem29.Description = "Adobe Portable Document Format"
        Me.PrintPreviewBarItem29.Enabled = False
        Me.PrintPreviewBarItem29.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_SendPdf
        Me.PrintPreviewBarItem29.Id = 97
        Me.PrintPreviewBarItem29.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_SendPdfLarge
        Me.PrintPreviewBarItem29.Name = "PrintPreviewBarItem29"
        SuperToolTip76.FixedTooltipWidth = True
        ToolTipTitleItem76.Text = "E-Mail As PDF"
        ToolTipItem126.LeftIndent = 6
        ToolTipItem126.Text = "Export the document to PDF and attach it to the e-mail."
        SuperToolTip76.Items.Add(ToolTipTitleItem76)
        SuperToolTip76.Items.Add(ToolTipItem126)
        SuperToolTip76.MaxWidth = 210
        Me.PrintPreviewBarItem29.SuperTip = SuperToolTip76
        Me.PrintPreviewBarItem30.Caption = "Text File"
        Me.PrintPreviewBarItem30.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendTxt
        Me.PrintPreviewBarItem30.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem30.Description = "Plain Text"
        Me.PrintPreviewBarItem30.Enabled = False
        Me.PrintPreviewBarItem30.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_SendTxt
        Me.PrintPreviewBarItem30.Id = 98
        Me.PrintPreviewBarItem30.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_SendTxtLarge
        Me.PrintPreviewBarItem30.Name = "PrintPreviewBarItem30"
        SuperToolTip77.FixedTooltipWidth = True
        ToolTipTitleItem77.Text = "E-Mail As Text"
        ToolTipItem127.LeftIndent = 6
        ToolTipItem127.Text = "Export the document to Text and attach it to the e-mail."
        SuperToolTip77.Items.Add(ToolTipTitleItem77)
        SuperToolTip77.Items.Add(ToolTipItem127)
        SuperToolTip77.MaxWidth = 210
        Me.PrintPreviewBarItem30.SuperTip = SuperToolTip77
        Me.PrintPreviewBarItem31.Caption = "CSV File"
        Me.PrintPreviewBarItem31.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendCsv
        Me.PrintPreviewBarItem31.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem31.Description = "Comma-Separated Values Text"
        Me.PrintPreviewBarItem31.Enabled = False
        Me.PrintPreviewBarItem31.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_SendCsv
        Me.PrintPreviewBarItem31.Id = 99
        Me.PrintPreviewBarItem31.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_SendCsvLarge
        Me.PrintPreviewBarItem31.Name = "PrintPreviewBarItem31"
        SuperToolTip78.FixedTooltipWidth = True
        ToolTipTitleItem78.Text = "E-Mail As CSV"
        ToolTipItem128.LeftIndent = 6
        ToolTipItem128.Text = "Export the document to CSV and attach it to the e-mail."
        SuperToolTip78.Items.Add(ToolTipTitleItem78)
        SuperToolTip78.Items.Add(ToolTipItem128)
        SuperToolTip78.MaxWidth = 210
        Me.PrintPreviewBarItem31.SuperTip = SuperToolTip78
        Me.PrintPreviewBarItem32.Caption = "MHT File"
        Me.PrintPreviewBarItem32.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendMht
        Me.PrintPreviewBarItem32.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem32.Description = "Single File Web Page"
        Me.PrintPreviewBarItem32.Enabled = False
        Me.PrintPreviewBarItem32.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_SendMht
        Me.PrintPreviewBarItem32.Id = 100
        Me.PrintPreviewBarItem32.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_SendMhtLarge
        Me.PrintPreviewBarItem32.Name = "PrintPreviewBarItem32"
        SuperToolTip79.FixedTooltipWidth = True
        ToolTipTitleItem79.Text = "E-Mail As MHT"
        ToolTipItem129.LeftIndent = 6
        ToolTipItem129.Text = "Export the document to MHT and attach it to the e-mail."
        SuperToolTip79.Items.Add(ToolTipTitleItem79)
        SuperToolTip79.Items.Add(ToolTipItem129)
        SuperToolTip79.MaxWidth = 210
        Me.PrintPreviewBarItem32.SuperTip = SuperToolTip79
        Me.PrintPreviewBarItem33.Caption = "XLS File"
        Me.PrintPreviewBarItem33.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendXls
        Me.PrintPreviewBarItem33.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem33.Description = "Microsoft Excel 2000-2003 Workbook"
        Me.PrintPreviewBarItem33.Enabled = False
        Me.PrintPreviewBarItem33.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_SendXls
        Me.PrintPreviewBarItem33.Id = 101
        Me.PrintPreviewBarItem33.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_SendXlsLarge
        Me.PrintPreviewBarItem33.Name = "PrintPreviewBarItem33"
        SuperToolTip80.FixedTooltipWidth = True
        ToolTipTitleItem80.Text = "E-Mail As XLS"
        ToolTipItem130.LeftIndent = 6
        ToolTipItem130.Text = "Export the document to XLS and attach it to the e-mail."
        SuperToolTip80.Items.Add(ToolTipTitleItem80)
        SuperToolTip80.Items.Add(ToolTipItem130)
        SuperToolTip80.MaxWidth = 210
        Me.PrintPreviewBarItem33.SuperTip = SuperToolTip80
        Me.PrintPreviewBarItem34.Caption = "XLSX File"
        Me.PrintPreviewBarItem34.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendXlsx
        Me.PrintPreviewBarItem34.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem34.Description = "Microsoft Excel 2007 Workbook"
        Me.PrintPreviewBarItem34.Enabled = False
        Me.PrintPreviewBarItem34.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_SendXlsx
        Me.PrintPreviewBarItem34.Id = 102
        Me.PrintPreviewBarItem34.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_SendXlsxLarge
        Me.PrintPreviewBarItem34.Name = "PrintPreviewBarItem34"
        SuperToolTip81.FixedTooltipWidth = True
        ToolTipTitleItem81.Text = "E-Mail As XLSX"
        ToolTipItem131.LeftIndent = 6
        ToolTipItem131.Text = "Export the document to XLSX and attach it to the e-mail."
        SuperToolTip81.Items.Add(ToolTipTitleItem81)
        SuperToolTip81.Items.Add(ToolTipItem131)
        SuperToolTip81.MaxWidth = 210
        Me.PrintPreviewBarItem34.SuperTip = SuperToolTip81
        Me.PrintPreviewBarItem35.Caption = "RTF File"
        Me.PrintPreviewBarItem35.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendRtf
        Me.PrintPreviewBarItem35.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem35.Description = "Rich Text Format"
        Me.PrintPreviewBarItem35.Enabled = False
        Me.PrintPreviewBarItem35.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_SendRtf
        Me.PrintPreviewBarItem35.Id = 103
        Me.PrintPreviewBarItem35.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_SendRtfLarge
        Me.PrintPreviewBarItem35.Name = "PrintPreviewBarItem35"
        SuperToolTip82.FixedTooltipWidth = True
        ToolTipTitleItem82.Text = "E-Mail As RTF"
        ToolTipItem132.LeftIndent = 6
        ToolTipItem132.Text = "Export the document to RTF and attach it to the e-mail."
        SuperToolTip82.Items.Add(ToolTipTitleItem82)
        SuperToolTip82.Items.Add(ToolTipItem132)
        SuperToolTip82.MaxWidth = 210
        Me.PrintPreviewBarItem35.SuperTip = SuperToolTip82
        Me.PrintPreviewBarItem36.Caption = "Image File"
        Me.PrintPreviewBarItem36.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendGraphic
        Me.PrintPreviewBarItem36.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem36.Description = "BMP, GIF, JPEG, PNG, TIFF, EMF, WMF"
        Me.PrintPreviewBarItem36.Enabled = False
        Me.PrintPreviewBarItem36.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_SendGraphic
        Me.PrintPreviewBarItem36.Id = 104
        Me.PrintPreviewBarItem36.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_SendGraphicLarge
        Me.PrintPreviewBarItem36.Name = "PrintPreviewBarItem36"
        SuperToolTip83.FixedTooltipWidth = True
        ToolTipTitleItem83.Text = "E-Mail As Image"
        ToolTipItem133.LeftIndent = 6
        ToolTipItem133.Text = "Export the document to Image and attach it to the e-mail."
        SuperToolTip83.Items.Add(ToolTipTitleItem83)
        SuperToolTip83.Items.Add(ToolTipItem133)
        SuperToolTip83.MaxWidth = 210
        Me.PrintPreviewBarItem36.SuperTip = SuperToolTip83
        Me.PrintPreviewBarItem37.Caption = "PDF File"
        Me.PrintPreviewBarItem37.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportPdf
        Me.PrintPreviewBarItem37.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem37.Description = "Adobe Portable Document Format"
        Me.PrintPreviewBarItem37.Enabled = False
        Me.PrintPreviewBarItem37.Glyph = PrintRibbonControllerResources.RibbonPrintPreview_ExportPdf
        Me.PrintPreviewBarItem37.Id = 105
        Me.PrintPreviewBarItem37.LargeGlyph = PrintRibbonControllerResources.RibbonPrintPreview_ExportPdfLarge
        Me.PrintPreviewBarItem37.Name = "PrintPreviewBarItem37"

    End Sub
End Class
