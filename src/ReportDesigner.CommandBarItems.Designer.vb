Partial Class ReportDesigner

    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim superToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem41 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem81 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem42 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem82 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportDesigner))
        Dim superToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem43 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem83 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem44 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem84 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem45 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem85 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip18 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem46 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem86 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip19 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem47 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem87 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip20 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem48 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem88 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip21 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem49 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem89 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip22 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem50 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem90 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip23 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem51 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem91 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip24 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem52 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem92 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip25 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem53 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem93 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip26 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem54 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem94 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip27 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem55 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem95 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip28 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem56 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem96 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip29 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem57 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem97 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip30 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem58 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem98 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip31 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem59 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem99 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip32 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem60 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem100 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip33 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem61 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem101 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip34 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem62 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem102 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip35 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem63 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem103 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip36 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem64 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem104 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip37 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem65 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem105 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip38 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem66 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem106 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip39 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem67 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem107 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip40 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem68 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem108 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip41 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem69 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem109 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()

        '
        'CommandBarItem25
        '
        Me.CommandBarItem25.Enabled = False
        Me.CommandBarItem25.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_FontItalic
        Me.CommandBarItem25.Id = 25
        Me.CommandBarItem25.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys))
        Me.CommandBarItem25.Name = "CommandBarItem25"
        superToolTip13.FixedTooltipWidth = True
        toolTipTitleItem41.Text = "Italic (Ctrl+I)"
        toolTipItem81.LeftIndent = 6
        toolTipItem81.Text = "Italicize the text."
        superToolTip13.Items.Add(toolTipTitleItem41)
        superToolTip13.Items.Add(toolTipItem81)
        superToolTip13.MaxWidth = 210
        Me.CommandBarItem25.SuperTip = superToolTip13
        '
        'CommandBarItem26
        '
        Me.CommandBarItem26.Caption = "Underline"
        Me.CommandBarItem26.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.FontUnderline
        Me.CommandBarItem26.Enabled = False
        Me.CommandBarItem26.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_FontUnderline
        Me.CommandBarItem26.Id = 26
        Me.CommandBarItem26.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys))
        Me.CommandBarItem26.Name = "CommandBarItem26"
        superToolTip14.FixedTooltipWidth = True
        toolTipTitleItem42.Text = "Underline (Ctrl+U)"
        toolTipItem82.LeftIndent = 6
        toolTipItem82.Text = "Underline the selected text."
        superToolTip14.Items.Add(toolTipTitleItem42)
        superToolTip14.Items.Add(toolTipItem82)
        superToolTip14.MaxWidth = 210
        Me.CommandBarItem26.SuperTip = superToolTip14
        '
        'CommandColorBarItem1
        '
        Me.CommandColorBarItem1.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.CommandColorBarItem1.Caption = "Foreground Color"
        Me.CommandColorBarItem1.CloseSubMenuOnClick = False
        Me.CommandColorBarItem1.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ForeColor
        Me.CommandColorBarItem1.Enabled = False
        Me.CommandColorBarItem1.Glyph = CType(resources.GetObject("CommandColorBarItem1.Glyph"), System.Drawing.Image)
        Me.CommandColorBarItem1.Id = 27
        Me.CommandColorBarItem1.Name = "CommandColorBarItem1"
        superToolTip15.FixedTooltipWidth = True
        toolTipTitleItem43.Text = "Foreground Color"
        toolTipItem83.LeftIndent = 6
        toolTipItem83.Text = "Change the text foreground color."
        superToolTip15.Items.Add(toolTipTitleItem43)
        superToolTip15.Items.Add(toolTipItem83)
        superToolTip15.MaxWidth = 210
        Me.CommandColorBarItem1.SuperTip = superToolTip15
        '
        'CommandColorBarItem2
        '
        Me.CommandColorBarItem2.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.CommandColorBarItem2.Caption = "Background Color"
        Me.CommandColorBarItem2.CloseSubMenuOnClick = False
        Me.CommandColorBarItem2.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.BackColor
        Me.CommandColorBarItem2.Enabled = False
        Me.CommandColorBarItem2.Glyph = CType(resources.GetObject("CommandColorBarItem2.Glyph"), System.Drawing.Image)
        Me.CommandColorBarItem2.Id = 28
        Me.CommandColorBarItem2.Name = "CommandColorBarItem2"
        superToolTip16.FixedTooltipWidth = True
        toolTipTitleItem44.Text = "Background Color"
        toolTipItem84.LeftIndent = 6
        toolTipItem84.Text = "Change the text background color."
        superToolTip16.Items.Add(toolTipTitleItem44)
        superToolTip16.Items.Add(toolTipItem84)
        superToolTip16.MaxWidth = 210
        Me.CommandColorBarItem2.SuperTip = superToolTip16
        '
        'CommandBarItem27
        '
        Me.CommandBarItem27.Caption = "Align Text Left"
        Me.CommandBarItem27.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.JustifyLeft
        Me.CommandBarItem27.Enabled = False
        Me.CommandBarItem27.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_JustifyLeft
        Me.CommandBarItem27.Id = 29
        Me.CommandBarItem27.Name = "CommandBarItem27"
        superToolTip17.FixedTooltipWidth = True
        toolTipTitleItem45.Text = "Align Text Left"
        toolTipItem85.LeftIndent = 6
        toolTipItem85.Text = "Align text to the left."
        superToolTip17.Items.Add(toolTipTitleItem45)
        superToolTip17.Items.Add(toolTipItem85)
        superToolTip17.MaxWidth = 210
        Me.CommandBarItem27.SuperTip = superToolTip17
        '
        'CommandBarItem28
        '
        Me.CommandBarItem28.Caption = "Center Text"
        Me.CommandBarItem28.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.JustifyCenter
        Me.CommandBarItem28.Enabled = False
        Me.CommandBarItem28.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_JustifyCenter
        Me.CommandBarItem28.Id = 30
        Me.CommandBarItem28.Name = "CommandBarItem28"
        superToolTip18.FixedTooltipWidth = True
        toolTipTitleItem46.Text = "Center Text"
        toolTipItem86.LeftIndent = 6
        toolTipItem86.Text = "Center text."
        superToolTip18.Items.Add(toolTipTitleItem46)
        superToolTip18.Items.Add(toolTipItem86)
        superToolTip18.MaxWidth = 210
        Me.CommandBarItem28.SuperTip = superToolTip18
        '
        'CommandBarItem29
        '
        Me.CommandBarItem29.Caption = "Align Text Right"
        Me.CommandBarItem29.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.JustifyRight
        Me.CommandBarItem29.Enabled = False
        Me.CommandBarItem29.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_JustifyRight
        Me.CommandBarItem29.Id = 31
        Me.CommandBarItem29.Name = "CommandBarItem29"
        superToolTip19.FixedTooltipWidth = True
        toolTipTitleItem47.Text = "Align Text Right"
        toolTipItem87.LeftIndent = 6
        toolTipItem87.Text = "Align text to the right."
        superToolTip19.Items.Add(toolTipTitleItem47)
        superToolTip19.Items.Add(toolTipItem87)
        superToolTip19.MaxWidth = 210
        Me.CommandBarItem29.SuperTip = superToolTip19
        '
        'CommandBarItem30
        '
        Me.CommandBarItem30.Caption = "Justify"
        Me.CommandBarItem30.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.JustifyJustify
        Me.CommandBarItem30.Enabled = False
        Me.CommandBarItem30.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_JustifyJustify
        Me.CommandBarItem30.Id = 32
        Me.CommandBarItem30.Name = "CommandBarItem30"
        superToolTip20.FixedTooltipWidth = True
        toolTipTitleItem48.Text = "Justify"
        toolTipItem88.LeftIndent = 6
        toolTipItem88.Text = "Align text to both the left and right sides, adding extra space between words as " & _
            "necessary."
        superToolTip20.Items.Add(toolTipTitleItem48)
        superToolTip20.Items.Add(toolTipItem88)
        superToolTip20.MaxWidth = 210
        Me.CommandBarItem30.SuperTip = superToolTip20
        '
        'CommandBarItem35
        '
        Me.CommandBarItem35.Caption = "New Report"
        Me.CommandBarItem35.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.NewReport
        Me.CommandBarItem35.Description = "Create a new blank report."
        Me.CommandBarItem35.Enabled = False
        Me.CommandBarItem35.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_NewReport
        Me.CommandBarItem35.Id = 37
        Me.CommandBarItem35.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys))
        Me.CommandBarItem35.LargeGlyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_NewReportLarge
        Me.CommandBarItem35.Name = "CommandBarItem35"
        superToolTip21.FixedTooltipWidth = True
        toolTipTitleItem49.Text = "New Blank Report (Ctrl+N)"
        toolTipItem89.LeftIndent = 6
        toolTipItem89.Text = "Create a new blank report."
        superToolTip21.Items.Add(toolTipTitleItem49)
        superToolTip21.Items.Add(toolTipItem89)
        superToolTip21.MaxWidth = 210
        Me.CommandBarItem35.SuperTip = superToolTip21
        '
        'CommandBarItem36
        '
        Me.CommandBarItem36.Caption = "New Report via Wizard..."
        Me.CommandBarItem36.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.NewReportWizard
        Me.CommandBarItem36.Description = "Launch the report wizard to create a new report."
        Me.CommandBarItem36.Enabled = False
        Me.CommandBarItem36.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_NewReportWizard
        Me.CommandBarItem36.Id = 38
        Me.CommandBarItem36.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys))
        Me.CommandBarItem36.LargeGlyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_NewReportWizardLarge
        Me.CommandBarItem36.Name = "CommandBarItem36"
        superToolTip22.FixedTooltipWidth = True
        toolTipTitleItem50.Text = "New Report via Wizard (Ctrl+W)"
        toolTipItem90.LeftIndent = 6
        toolTipItem90.Text = "Launch the report wizard to create a new report."
        superToolTip22.Items.Add(toolTipTitleItem50)
        superToolTip22.Items.Add(toolTipItem90)
        superToolTip22.MaxWidth = 210
        Me.CommandBarItem36.SuperTip = superToolTip22
        '
        'CommandBarItem37
        '
        Me.CommandBarItem37.Caption = "Save"
        Me.CommandBarItem37.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.SaveFile
        Me.CommandBarItem37.Description = "Save the current report."
        Me.CommandBarItem37.Enabled = False
        Me.CommandBarItem37.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_SaveFile
        Me.CommandBarItem37.Id = 39
        Me.CommandBarItem37.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys))
        Me.CommandBarItem37.LargeGlyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_SaveFileLarge
        Me.CommandBarItem37.Name = "CommandBarItem37"
        superToolTip23.FixedTooltipWidth = True
        toolTipTitleItem51.Text = "Save Report (Ctrl+S)"
        toolTipItem91.LeftIndent = 6
        toolTipItem91.Text = "Save the current report."
        superToolTip23.Items.Add(toolTipTitleItem51)
        superToolTip23.Items.Add(toolTipItem91)
        superToolTip23.MaxWidth = 210
        Me.CommandBarItem37.SuperTip = superToolTip23
        '
        'CommandBarItem38
        '
        Me.CommandBarItem38.Caption = "Save As..."
        Me.CommandBarItem38.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.SaveFileAs
        Me.CommandBarItem38.Description = "Save the current report with a new name."
        Me.CommandBarItem38.Enabled = False
        Me.CommandBarItem38.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_SaveFileAs
        Me.CommandBarItem38.Id = 40
        Me.CommandBarItem38.LargeGlyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_SaveFileAsLarge
        Me.CommandBarItem38.Name = "CommandBarItem38"
        superToolTip24.FixedTooltipWidth = True
        toolTipTitleItem52.Text = "Save Report As"
        toolTipItem92.LeftIndent = 6
        toolTipItem92.Text = "Save the current report with a new name."
        superToolTip24.Items.Add(toolTipTitleItem52)
        superToolTip24.Items.Add(toolTipItem92)
        superToolTip24.MaxWidth = 210
        Me.CommandBarItem38.SuperTip = superToolTip24
        '
        'CommandBarItem39
        '
        Me.CommandBarItem39.AllowAllUp = True
        Me.CommandBarItem39.Caption = "Cut"
        Me.CommandBarItem39.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.Cut
        Me.CommandBarItem39.Enabled = False
        Me.CommandBarItem39.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_Cut
        Me.CommandBarItem39.Id = 41
        Me.CommandBarItem39.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys))
        Me.CommandBarItem39.LargeGlyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_CutLarge
        Me.CommandBarItem39.Name = "CommandBarItem39"
        Me.CommandBarItem39.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        superToolTip25.FixedTooltipWidth = True
        toolTipTitleItem53.Text = "Cut (Ctrl+X)"
        toolTipItem93.LeftIndent = 6
        toolTipItem93.Text = "Cut the selected controls from the report and put them on the Clipboard."
        superToolTip25.Items.Add(toolTipTitleItem53)
        superToolTip25.Items.Add(toolTipItem93)
        superToolTip25.MaxWidth = 210
        Me.CommandBarItem39.SuperTip = superToolTip25
        '
        'CommandBarItem40
        '
        Me.CommandBarItem40.Caption = "Copy"
        Me.CommandBarItem40.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.Copy
        Me.CommandBarItem40.Enabled = False
        Me.CommandBarItem40.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_Copy
        Me.CommandBarItem40.Id = 42
        Me.CommandBarItem40.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys))
        Me.CommandBarItem40.LargeGlyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_CopyLarge
        Me.CommandBarItem40.Name = "CommandBarItem40"
        Me.CommandBarItem40.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        superToolTip26.FixedTooltipWidth = True
        toolTipTitleItem54.Text = "Copy (Ctrl+C)"
        toolTipItem94.LeftIndent = 6
        toolTipItem94.Text = "Copy the selected controls and put them on the Clipboard."
        superToolTip26.Items.Add(toolTipTitleItem54)
        superToolTip26.Items.Add(toolTipItem94)
        superToolTip26.MaxWidth = 210
        Me.CommandBarItem40.SuperTip = superToolTip26
        '
        'CommandBarItem41
        '
        Me.CommandBarItem41.Caption = "Paste"
        Me.CommandBarItem41.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.Paste
        Me.CommandBarItem41.Enabled = False
        Me.CommandBarItem41.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_Paste
        Me.CommandBarItem41.Id = 43
        Me.CommandBarItem41.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys))
        Me.CommandBarItem41.LargeGlyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_PasteLarge
        Me.CommandBarItem41.Name = "CommandBarItem41"
        Me.CommandBarItem41.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        superToolTip27.FixedTooltipWidth = True
        toolTipTitleItem55.Text = "Paste (Ctrl+V)"
        toolTipItem95.LeftIndent = 6
        toolTipItem95.Text = "Paste the contents of the Clipboard."
        superToolTip27.Items.Add(toolTipTitleItem55)
        superToolTip27.Items.Add(toolTipItem95)
        superToolTip27.MaxWidth = 210
        Me.CommandBarItem41.SuperTip = superToolTip27
        '
        'CommandBarItem42
        '
        Me.CommandBarItem42.Caption = "Undo"
        Me.CommandBarItem42.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.Undo
        Me.CommandBarItem42.Enabled = False
        Me.CommandBarItem42.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_Undo
        Me.CommandBarItem42.Id = 44
        Me.CommandBarItem42.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys))
        Me.CommandBarItem42.LargeGlyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_UndoLarge
        Me.CommandBarItem42.Name = "CommandBarItem42"
        superToolTip28.FixedTooltipWidth = True
        toolTipTitleItem56.Text = "Undo (Ctrl+Z)"
        toolTipItem96.LeftIndent = 6
        toolTipItem96.Text = "Undo the last operation."
        superToolTip28.Items.Add(toolTipTitleItem56)
        superToolTip28.Items.Add(toolTipItem96)
        superToolTip28.MaxWidth = 210
        Me.CommandBarItem42.SuperTip = superToolTip28
        '
        'CommandBarItem43
        '
        Me.CommandBarItem43.Caption = "Redo"
        Me.CommandBarItem43.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.Redo
        Me.CommandBarItem43.Enabled = False
        Me.CommandBarItem43.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_Redo
        Me.CommandBarItem43.Id = 45
        Me.CommandBarItem43.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys))
        Me.CommandBarItem43.LargeGlyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_RedoLarge
        Me.CommandBarItem43.Name = "CommandBarItem43"
        superToolTip29.FixedTooltipWidth = True
        toolTipTitleItem57.Text = "Redo (Ctrl+Y)"
        toolTipItem97.LeftIndent = 6
        toolTipItem97.Text = "Redo the last operation."
        superToolTip29.Items.Add(toolTipTitleItem57)
        superToolTip29.Items.Add(toolTipItem97)
        superToolTip29.MaxWidth = 210
        Me.CommandBarItem43.SuperTip = superToolTip29
        '
        'CommandBarItem44
        '
        Me.CommandBarItem44.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.CommandBarItem44.Caption = "Zoom"
        Me.CommandBarItem44.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.Zoom
        Me.CommandBarItem44.Enabled = False
        Me.CommandBarItem44.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_Zoom
        Me.CommandBarItem44.Id = 46
        Me.CommandBarItem44.LargeGlyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_ZoomLarge
        Me.CommandBarItem44.Name = "CommandBarItem44"
        Me.CommandBarItem44.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        superToolTip30.FixedTooltipWidth = True
        toolTipTitleItem58.Text = "Zoom"
        toolTipItem98.LeftIndent = 6
        toolTipItem98.Text = "Change the zoom level of the document designer."
        superToolTip30.Items.Add(toolTipTitleItem58)
        superToolTip30.Items.Add(toolTipItem98)
        superToolTip30.MaxWidth = 210
        Me.CommandBarItem44.SuperTip = superToolTip30
        '
        'CommandBarItem45
        '
        Me.CommandBarItem45.Caption = "Zoom In"
        Me.CommandBarItem45.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ZoomIn
        Me.CommandBarItem45.Enabled = False
        Me.CommandBarItem45.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_ZoomIn
        Me.CommandBarItem45.Id = 47
        Me.CommandBarItem45.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Add), System.Windows.Forms.Keys))
        Me.CommandBarItem45.LargeGlyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_ZoomInLarge
        Me.CommandBarItem45.Name = "CommandBarItem45"
        Me.CommandBarItem45.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        superToolTip31.FixedTooltipWidth = True
        toolTipTitleItem59.Text = "Zoom In (Ctrl+Add)"
        toolTipItem99.LeftIndent = 6
        toolTipItem99.Text = "Zoom in to get a close-up view of the report."
        superToolTip31.Items.Add(toolTipTitleItem59)
        superToolTip31.Items.Add(toolTipItem99)
        superToolTip31.MaxWidth = 210
        Me.CommandBarItem45.SuperTip = superToolTip31
        '
        'CommandBarItem46
        '
        Me.CommandBarItem46.Caption = "Zoom Out"
        Me.CommandBarItem46.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ZoomOut
        Me.CommandBarItem46.Enabled = False
        Me.CommandBarItem46.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_ZoomOut
        Me.CommandBarItem46.Id = 48
        Me.CommandBarItem46.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Subtract), System.Windows.Forms.Keys))
        Me.CommandBarItem46.LargeGlyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_ZoomOutLarge
        Me.CommandBarItem46.Name = "CommandBarItem46"
        Me.CommandBarItem46.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        superToolTip32.FixedTooltipWidth = True
        toolTipTitleItem60.Text = "Zoom Out (Ctrl+Subtract)"
        toolTipItem100.LeftIndent = 6
        toolTipItem100.Text = "Zoom out to see more of the report at a reduced size."
        superToolTip32.Items.Add(toolTipTitleItem60)
        superToolTip32.Items.Add(toolTipItem100)
        superToolTip32.MaxWidth = 210
        Me.CommandBarItem46.SuperTip = superToolTip32
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Edit = Me.RecentlyUsedItemsComboBox1
        Me.BarEditItem1.Id = 49
        Me.BarEditItem1.Name = "BarEditItem1"
        superToolTip33.FixedTooltipWidth = True
        toolTipTitleItem61.Text = "Font"
        toolTipItem101.LeftIndent = 6
        toolTipItem101.Text = "Change the font face."
        superToolTip33.Items.Add(toolTipTitleItem61)
        superToolTip33.Items.Add(toolTipItem101)
        superToolTip33.MaxWidth = 210
        Me.BarEditItem1.SuperTip = superToolTip33
        Me.BarEditItem1.Width = 140
        '
        'RecentlyUsedItemsComboBox1
        '
        Me.RecentlyUsedItemsComboBox1.AutoHeight = False
        Me.RecentlyUsedItemsComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RecentlyUsedItemsComboBox1.Name = "RecentlyUsedItemsComboBox1"
        Me.RecentlyUsedItemsComboBox1.UseParentBackground = True
        '
        'BarEditItem2
        '
        Me.BarEditItem2.Edit = Me.DesignRepositoryItemComboBox1
        Me.BarEditItem2.Id = 50
        Me.BarEditItem2.Name = "BarEditItem2"
        superToolTip34.FixedTooltipWidth = True
        toolTipTitleItem62.Text = "Font Size"
        toolTipItem102.LeftIndent = 6
        toolTipItem102.Text = "Change the font size."
        superToolTip34.Items.Add(toolTipTitleItem62)
        superToolTip34.Items.Add(toolTipItem102)
        superToolTip34.MaxWidth = 210
        Me.BarEditItem2.SuperTip = superToolTip34
        '
        'DesignRepositoryItemComboBox1
        '
        Me.DesignRepositoryItemComboBox1.AutoHeight = False
        Me.DesignRepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DesignRepositoryItemComboBox1.Name = "DesignRepositoryItemComboBox1"
        '
        'BarDockPanelsListItem1
        '
        Me.BarDockPanelsListItem1.Caption = "Dock Panels"
        Me.BarDockPanelsListItem1.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_Windows
        Me.BarDockPanelsListItem1.Id = 51
        Me.BarDockPanelsListItem1.LargeGlyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_WindowsLarge
        Me.BarDockPanelsListItem1.Name = "BarDockPanelsListItem1"
        Me.BarDockPanelsListItem1.ShowCustomizationItem = False
        Me.BarDockPanelsListItem1.ShowDockPanels = True
        Me.BarDockPanelsListItem1.ShowToolbars = False
        superToolTip35.FixedTooltipWidth = True
        toolTipTitleItem63.Text = "Show/Hide Windows"
        toolTipItem103.LeftIndent = 6
        toolTipItem103.Text = "Show or hide the Tool Box, Report Explorer, Field List and Property Grid windows." & _
            ""
        superToolTip35.Items.Add(toolTipTitleItem63)
        superToolTip35.Items.Add(toolTipItem103)
        superToolTip35.MaxWidth = 210
        Me.BarDockPanelsListItem1.SuperTip = superToolTip35
        '
        'ScriptsCommandBarItem1
        '
        Me.ScriptsCommandBarItem1.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.ScriptsCommandBarItem1.Caption = "Scripts"
        Me.ScriptsCommandBarItem1.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ShowScriptsTab
        Me.ScriptsCommandBarItem1.Enabled = False
        Me.ScriptsCommandBarItem1.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_Scripts
        Me.ScriptsCommandBarItem1.Id = 52
        Me.ScriptsCommandBarItem1.LargeGlyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_ScriptsLarge
        Me.ScriptsCommandBarItem1.Name = "ScriptsCommandBarItem1"
        Me.ScriptsCommandBarItem1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        superToolTip36.FixedTooltipWidth = True
        toolTipTitleItem64.Text = "Show/Hide Scripts"
        toolTipItem104.LeftIndent = 6
        toolTipItem104.Text = "Show or hide the Scripts Editor."
        superToolTip36.Items.Add(toolTipTitleItem64)
        superToolTip36.Items.Add(toolTipItem104)
        superToolTip36.MaxWidth = 210
        Me.ScriptsCommandBarItem1.SuperTip = superToolTip36
        Me.ScriptsCommandBarItem1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'CommandBarItem47
        '
        Me.CommandBarItem47.Caption = "Back"
        Me.CommandBarItem47.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.HtmlBackward
        Me.CommandBarItem47.Enabled = False
        Me.CommandBarItem47.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_HtmlBackward
        Me.CommandBarItem47.Id = 53
        Me.CommandBarItem47.LargeGlyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_HtmlBackwardLarge
        Me.CommandBarItem47.Name = "CommandBarItem47"
        superToolTip37.FixedTooltipWidth = True
        toolTipTitleItem65.Text = "Back"
        toolTipItem105.LeftIndent = 6
        toolTipItem105.Text = "Move back to the previous page."
        superToolTip37.Items.Add(toolTipTitleItem65)
        superToolTip37.Items.Add(toolTipItem105)
        superToolTip37.MaxWidth = 210
        Me.CommandBarItem47.SuperTip = superToolTip37
        '
        'CommandBarItem48
        '
        Me.CommandBarItem48.Caption = "Forward"
        Me.CommandBarItem48.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.HtmlForward
        Me.CommandBarItem48.Enabled = False
        Me.CommandBarItem48.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_HtmlForward
        Me.CommandBarItem48.Id = 54
        Me.CommandBarItem48.LargeGlyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_HtmlForwardLarge
        Me.CommandBarItem48.Name = "CommandBarItem48"
        superToolTip38.FixedTooltipWidth = True
        toolTipTitleItem66.Text = "Forward"
        toolTipItem106.LeftIndent = 6
        toolTipItem106.Text = "Move forward to the next page."
        superToolTip38.Items.Add(toolTipTitleItem66)
        superToolTip38.Items.Add(toolTipItem106)
        superToolTip38.MaxWidth = 210
        Me.CommandBarItem48.SuperTip = superToolTip38
        '
        'CommandBarItem49
        '
        Me.CommandBarItem49.Caption = "Home"
        Me.CommandBarItem49.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.HtmlHome
        Me.CommandBarItem49.Enabled = False
        Me.CommandBarItem49.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_HtmlHome
        Me.CommandBarItem49.Id = 55
        Me.CommandBarItem49.LargeGlyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_HtmlHomeLarge
        Me.CommandBarItem49.Name = "CommandBarItem49"
        superToolTip39.FixedTooltipWidth = True
        toolTipTitleItem67.Text = "Home"
        toolTipItem107.LeftIndent = 6
        toolTipItem107.Text = "Display the home page."
        superToolTip39.Items.Add(toolTipTitleItem67)
        superToolTip39.Items.Add(toolTipItem107)
        superToolTip39.MaxWidth = 210
        Me.CommandBarItem49.SuperTip = superToolTip39
        '
        'CommandBarItem50
        '
        Me.CommandBarItem50.Caption = "Refresh"
        Me.CommandBarItem50.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.HtmlRefresh
        Me.CommandBarItem50.Enabled = False
        Me.CommandBarItem50.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_HtmlRefresh
        Me.CommandBarItem50.Id = 56
        Me.CommandBarItem50.LargeGlyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_HtmlRefreshLarge
        Me.CommandBarItem50.Name = "CommandBarItem50"
        superToolTip40.FixedTooltipWidth = True
        toolTipTitleItem68.Text = "Refresh"
        toolTipItem108.LeftIndent = 6
        toolTipItem108.Text = "Refresh this page."
        superToolTip40.Items.Add(toolTipTitleItem68)
        superToolTip40.Items.Add(toolTipItem108)
        superToolTip40.MaxWidth = 210
        Me.CommandBarItem50.SuperTip = superToolTip40
        '
        'CommandBarItem51
        '
        Me.CommandBarItem51.Caption = "Find"
        Me.CommandBarItem51.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.HtmlFind
        Me.CommandBarItem51.Enabled = False
        Me.CommandBarItem51.Glyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_HtmlFind
        Me.CommandBarItem51.Id = 57
        Me.CommandBarItem51.LargeGlyph = Global.DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources.RibbonUserDesigner_HtmlFindLarge
        Me.CommandBarItem51.Name = "CommandBarItem51"
        superToolTip41.FixedTooltipWidth = True
        toolTipTitleItem69.Text = "Find"
        toolTipItem109.LeftIndent = 6
        toolTipItem109.Text = "Find the text on this page."
        superToolTip41.Items.Add(toolTipTitleItem69)
        superToolTip41.Items.Add(toolTipItem109)
        superToolTip41.MaxWidth = 210
        Me.CommandBarItem51.SuperTip = superToolTip41
        '
        'CommandBarItem53
        '
        Me.CommandBarItem53.Caption = "Close"
        Me.CommandBarItem53.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.Exit
        Me.CommandBarItem53.Enabled = False
        Me.CommandBarItem53.Glyph = Global.iGuide.My.Resources.Resources.Close
        Me.CommandBarItem53.Id = 59
        Me.CommandBarItem53.LargeGlyph = Global.iGuide.My.Resources.Resources.Close
        Me.CommandBarItem53.Name = "CommandBarItem53"
        Me.CommandBarItem53.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        superToolTip1.FixedTooltipWidth = True
        toolTipTitleItem1.Text = "Exit"
        toolTipItem1.LeftIndent = 6
        toolTipItem1.Text = "Close the report designer."
        superToolTip1.Items.Add(toolTipTitleItem1)
        superToolTip1.Items.Add(toolTipItem1)
        superToolTip1.MaxWidth = 210
        Me.CommandBarItem53.SuperTip = superToolTip1
        '
        'XrDesignBarButtonGroup1
        '
        Me.XrDesignBarButtonGroup1.Id = 60
        Me.XrDesignBarButtonGroup1.ItemLinks.Add(Me.CommandColorBarItem2)
        Me.XrDesignBarButtonGroup1.ItemLinks.Add(Me.CommandColorBarItem1)
        Me.XrDesignBarButtonGroup1.Name = "XrDesignBarButtonGroup1"
        '
        'XrDesignBarButtonGroup2
        '
        Me.XrDesignBarButtonGroup2.Id = 61
        Me.XrDesignBarButtonGroup2.ItemLinks.Add(Me.CommandBarItem24)
        Me.XrDesignBarButtonGroup2.ItemLinks.Add(Me.CommandBarItem25)
        Me.XrDesignBarButtonGroup2.ItemLinks.Add(Me.CommandBarItem26)
        Me.XrDesignBarButtonGroup2.Name = "XrDesignBarButtonGroup2"
        '
        'XrDesignBarButtonGroup3
        '
        Me.XrDesignBarButtonGroup3.Id = 62
        Me.XrDesignBarButtonGroup3.ItemLinks.Add(Me.CommandBarItem27)
        Me.XrDesignBarButtonGroup3.ItemLinks.Add(Me.CommandBarItem28)
        Me.XrDesignBarButtonGroup3.ItemLinks.Add(Me.CommandBarItem29)
        Me.XrDesignBarButtonGroup3.ItemLinks.Add(Me.CommandBarItem30)
        Me.XrDesignBarButtonGroup3.Name = "XrDesignBarButtonGroup3"
        '
        'XrDesignBarButtonGroup4
        '
        Me.XrDesignBarButtonGroup4.Id = 63
        Me.XrDesignBarButtonGroup4.ItemLinks.Add(Me.CommandBarItem1)
        Me.XrDesignBarButtonGroup4.ItemLinks.Add(Me.CommandBarItem2)
        Me.XrDesignBarButtonGroup4.ItemLinks.Add(Me.CommandBarItem3)
        Me.XrDesignBarButtonGroup4.ItemLinks.Add(Me.CommandBarItem4)
        Me.XrDesignBarButtonGroup4.Name = "XrDesignBarButtonGroup4"
        '
        'XrDesignBarButtonGroup5
        '
        Me.XrDesignBarButtonGroup5.Id = 64
        Me.XrDesignBarButtonGroup5.ItemLinks.Add(Me.CommandBarItem5)
        Me.XrDesignBarButtonGroup5.ItemLinks.Add(Me.CommandBarItem6)
        Me.XrDesignBarButtonGroup5.ItemLinks.Add(Me.CommandBarItem7)
        Me.XrDesignBarButtonGroup5.Name = "XrDesignBarButtonGroup5"
        '
        'XrDesignBarButtonGroup6
        '
        Me.XrDesignBarButtonGroup6.Id = 65
        Me.XrDesignBarButtonGroup6.ItemLinks.Add(Me.CommandBarItem9)
        Me.XrDesignBarButtonGroup6.ItemLinks.Add(Me.CommandBarItem8)
        Me.XrDesignBarButtonGroup6.ItemLinks.Add(Me.CommandBarItem10)
        Me.XrDesignBarButtonGroup6.ItemLinks.Add(Me.CommandBarItem11)
        Me.XrDesignBarButtonGroup6.Name = "XrDesignBarButtonGroup6"
        '
        'XrDesignBarButtonGroup7
        '
        Me.XrDesignBarButtonGroup7.Id = 66
        Me.XrDesignBarButtonGroup7.ItemLinks.Add(Me.CommandBarItem12)
        Me.XrDesignBarButtonGroup7.ItemLinks.Add(Me.CommandBarItem13)
        Me.XrDesignBarButtonGroup7.ItemLinks.Add(Me.CommandBarItem14)
        Me.XrDesignBarButtonGroup7.ItemLinks.Add(Me.CommandBarItem15)
        Me.XrDesignBarButtonGroup7.Name = "XrDesignBarButtonGroup7"
        '
        'XrDesignBarButtonGroup8
        '
        Me.XrDesignBarButtonGroup8.Id = 67
        Me.XrDesignBarButtonGroup8.ItemLinks.Add(Me.CommandBarItem16)
        Me.XrDesignBarButtonGroup8.ItemLinks.Add(Me.CommandBarItem17)
        Me.XrDesignBarButtonGroup8.ItemLinks.Add(Me.CommandBarItem18)
        Me.XrDesignBarButtonGroup8.ItemLinks.Add(Me.CommandBarItem19)
        Me.XrDesignBarButtonGroup8.Name = "XrDesignBarButtonGroup8"
        '
        'XrDesignBarButtonGroup9
        '
        Me.XrDesignBarButtonGroup9.Id = 68
        Me.XrDesignBarButtonGroup9.ItemLinks.Add(Me.CommandBarItem20)
        Me.XrDesignBarButtonGroup9.ItemLinks.Add(Me.CommandBarItem21)
        Me.XrDesignBarButtonGroup9.ItemLinks.Add(Me.CommandBarItem22)
        Me.XrDesignBarButtonGroup9.ItemLinks.Add(Me.CommandBarItem23)
        Me.XrDesignBarButtonGroup9.Name = "XrDesignBarButtonGroup9"
        '
        'PrintPreviewBarItem1
        '
        Me.PrintPreviewBarItem1.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.PrintPreviewBarItem1.Caption = "Bookmarks"
        Me.PrintPreviewBarItem1.Command = DevExpress.XtraPrinting.PrintingSystemCommand.DocumentMap
        Me.PrintPreviewBarItem1.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem1.Enabled = False
        Me.PrintPreviewBarItem1.Glyph = Global.DevExpress.XtraPrinting.Preview.PrintRibbonControllerResources.RibbonPrintPreview_DocumentMap
        Me.PrintPreviewBarItem1.Id = 69
        Me.PrintPreviewBarItem1.LargeGlyph = Global.DevExpress.XtraPrinting.Preview.PrintRibbonControllerResources.RibbonPrintPreview_DocumentMapLarge
        Me.PrintPreviewBarItem1.Name = "PrintPreviewBarItem1"
        superToolTip2.FixedTooltipWidth = True
        toolTipTitleItem2.Text = "Document Map"
        toolTipItem2.LeftIndent = 6
        toolTipItem2.Text = "Open the Document Map, which allows you to navigate through a structural view of" & _
            " the document."
        superToolTip2.Items.Add(toolTipTitleItem2)
        superToolTip2.Items.Add(toolTipItem2)
        superToolTip2.MaxWidth = 210
        Me.PrintPreviewBarItem1.SuperTip = superToolTip2
        '
        'PrintPreviewBarItem2
        '
        Me.PrintPreviewBarItem2.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.PrintPreviewBarItem2.Caption = "Parameters"
        Me.PrintPreviewBarItem2.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Parameters
        Me.PrintPreviewBarItem2.ContextSpecifier = Me.XrDesignRibbonController
        Me.PrintPreviewBarItem2.Enabled = False
        Me.PrintPreviewBarItem2.Glyph = Global.DevExpress.XtraPrinting.Preview.PrintRibbonControllerResources.RibbonPrintPreview_Parameters
        Me.PrintPreviewBarItem2.Id = 70
        Me.PrintPreviewBarItem2.LargeGlyph = Global.DevExpress.XtraPrinting.Preview.PrintRibbonControllerResources.RibbonPrintPreview_ParametersLarge
        Me.PrintPreviewBarItem2.Name = "PrintPreviewBarItem2"
        superToolTip3.FixedTooltipWidth = True
        toolTipTitleItem3.Text = "Parameters"
        toolTipItem3.LeftIndent = 6
        toolTipItem3.Text = "Open the Parameters pane, which allows you to enter values for report parameters." & _
            ""
        superToolTip3.Items.Add(toolTipTitleItem3)
        superToolTip3.Items.Add(toolTipItem3)
        superToolTip3.MaxWidth = 210
        Me.PrintPreviewBarItem2.SuperTip = superToolTip3
        Me.PrintPreviewBarItem2.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'PrintPreviewBarItem3
        '
        Me.PrintPreviewBarItem3.Caption = "Find"
        Me.PrintPreviewBarItem3.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Find
    End Sub

End Class
