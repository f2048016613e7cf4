' Runs the main dashboard window, which hosts a tab control of panels and a toolbar that opens
' other forms through DashboardLoad.OpenForm. Loading applies skin settings, backs up data,
' updates the database and may show a login dialog. It then reads the current user's settings and
' tab rows, builds the tab pages and hands panel loading to DashboardLoad. Tab switches, the
' refresh button and an optional timer all clear and reload panels through DashboardLoad. Printing
' collects the visible grid, pivot and chart controls of the current tab into a composite print
' preview, with a caption before each control. Closing saves grid layouts.
Imports System.Data
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Toolbar
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.XtraPrinting.HtmlExport
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraPivotGrid
Imports DevExpress.Data
Imports System.Data.SqlClient

Public Class Dashboard
    ''' <summary>
    ''' Panel names of the controls being printed, in print order, taken from each control name
    ''' without its three-character prefix; PrintPanelListComboBox holds the matching combo box text
    ''' at the same index, and intPrintCount is the index of the next caption to draw.
    ''' </summary>
    Dim PrintPanelList As New ArrayList
    Dim PrintPanelListComboBox As New ArrayList
    Dim intPrintCount As Integer = 0
    ''' <summary>
    ''' Built in Dashboard_Load and named "tabDashboard"; btnPrint_ItemClick finds it again by that
    ''' name through Me.Controls.
    ''' </summary>
    Dim tab As DevExpress.XtraTab.XtraTabControl

    Private Sub Dashboard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Saves the layouts of all grids, passing "All", before the form goes away.
        DashboardLoad.SaveGridLayout("All")
    End Sub

    Private Sub Dashboard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim panelTab As New DashboardTab()
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim blnAutoRefresh As Boolean = False
        ' Defaults that hold when the settings table has no row for the current user: no
        ' auto-refresh and a 15-minute interval.
        Dim intRefreshMinutes As Integer = 15

        Try
            ' The size is captured before the skin and visual-style calls and reapplied after
            ' them, so the form keeps the size it had before those calls.
            Dim intWidth As Integer = Me.Size.Width
            Dim intHeight As Integer = Me.Size.Height

            Misc.BackupData()
            ' A one-pixel-high line as wide as the form, anchored left and right so it stretches
            ' when the form is resized.
            lblLine.Size = New System.Drawing.Size(Me.Size.Width, 1)
            lblLine.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
            LookAndFeel.SkinName = DashboardLoad._gstrSkin
            LookAndFeel.UseWindowsXPTheme = DashboardLoad._gblnXPTheme
            DevExpress.LookAndFeel.UserLookAndFeel.Default.UseWindowsXPTheme = DashboardLoad._gblnXPTheme
            DevExpress.Skins.SkinManager.EnableFormSkins()
            DevExpress.Skins.SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.braneTraSkins).Assembly)
            DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = DashboardLoad._gstrSkin
            DevExpress.LookAndFeel.UserLookAndFeel.Default.UseDefaultLookAndFeel = False
            DevExpress.LookAndFeel.UserLookAndFeel.Default.SetSkinStyle(DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName)
            DevExpress.LookAndFeel.LookAndFeelHelper.ForceDefaultLookAndFeelChanged()
            Application.EnableVisualStyles()
            Me.Size = New System.Drawing.Size(intWidth, intHeight)

            Log.UpdateLog("", "New")

            ' A False result from the database update marks the database as new for the rest of
            ' the program.
            If iGuide.Update.UpdateDashboardDatabase() = False Then
                DashboardData._gblnNewDatabase = True
            End If

            DashboardData._gstrUserName = Misc.GetUserName()

            ' The login dialog is modal, so DashboardLoad._gblnLogin is read only after it closes;
            ' on a refusal the form closes and exits before any tab is built.
            If DashboardLoad._gblnShowLogin = True Then
                Dim fLogin As New Login
                fLogin.ShowDialog()

                'If Login denied
                If DashboardLoad._gblnLogin = False Then
                    ' Nothing is passed for both arguments because the close handler uses neither.
                    btnClose_ItemClick(Nothing, Nothing)
                    Exit Sub
                Else
                    ' Login Successful - set global variable to false
                    DashboardLoad._gblnShowLogin = False
                End If
            End If

            Me.Text = "iGuide by braneTra™ - " & Version.VersionNumber()

            tab = New DevExpress.XtraTab.XtraTabControl()
            tab.ShowTabHeader = DevExpress.Utils.DefaultBoolean.True
            tab.Top = 62
            tab.Left = 3
            tab.Name = "tabDashboard"
            ' The returned DataSet supplies both tblSMDashboardSetting and tblSMDashboardPanelTab,
            ' which the two loops below read.
            ds = DashboardData.DashboardDatabaseOpen("ALL", "")

            Dim dr As DataRow
            ' Single quotes in the user name are doubled so the Select filter stays a valid string
            ' literal, e.g. O'Neil becomes 'O''Neil'. Only the first matching row is read; with no
            ' match, the defaults above are kept.
            For Each dr In ds.Tables("tblSMDashboardSetting").Select("strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'")
                ' Tab pages and their scrollable containers are named "tab" and "scr" plus the tab
                ' name; tab_SelectedPageChanged and btnPrint_ItemClick rebuild these names by the
                ' same rule.
                DashboardLoad._gstrTabPage = "tab" & dr("strDefaultTabName")
                DashboardLoad._gstrScrollable = "scr" & dr("strDefaultTabName")
                DashboardLoad._gblnRefreshTab = CBool(dr("ysnRefreshTab"))

                blnAutoRefresh = CBool(dr("ysnAutoRefresh"))
                intRefreshMinutes = CInt(dr("intAutoRefreshMinute"))

                DashboardLoad._gblnSaveGridLayout = CBool(dr("ysnSaveGridLayout"))
                'load only the first/default user - required to load the default tab and refresh time
                Exit For
            Next

            dt = ds.Tables("tblSMDashboardPanelTab")
            dt.DefaultView.Sort = "intSort"

            ' Rows are filtered to the user and ordered by intSort. The single DashboardTab
            ' instance is reused, and each row's values are set before DisplayTab adds its page. A
            ' row that fails is logged, and the other rows still load.
            For Each dr In dt.Select("strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'", "intSort")
                Try
                    With panelTab
                        .TabName = dr("strTabName").ToString
                        .Sort = CInt(dr("intSort").ToString)
                        .DisplayTab(tab)
                    End With
                Catch ex As Exception
                    Log.UpdateLog(ex.Message, "")
                End Try
            Next
            ds = Nothing
            ' Loads the panels of the default tab page chosen from the settings row.
            DashboardLoad.LoadDashboard("Dashboard_Load_All", DashboardLoad._gstrTabPage)

            ' The handler is attached only after the pages are built and loaded, so page-change
            ' events raised while building do not trigger reloads.
            AddHandler tab.SelectedPageChanged, AddressOf tab_SelectedPageChanged

            If blnAutoRefresh = True Then
                ' Minutes become milliseconds, e.g. 15 × 60000 = 900000. The Tick handler is
                ' attached in both branches, but the timer is started only when auto-refresh is
                ' on.
                DashboardLoad._timeRefresh.Interval = intRefreshMinutes * 60000
                AddHandler DashboardLoad._timeRefresh.Tick, AddressOf AutoRefresh
                DashboardLoad._timeRefresh.Start()
            Else
                AddHandler DashboardLoad._timeRefresh.Tick, AddressOf AutoRefresh
            End If
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Takes no parameters; relaxed delegate conversion lets it serve as the timer's Tick handler.
    ''' It is also called by the refresh button. It clears every panel before reloading with no tab
    ''' name.
    ''' </summary>
    Public Sub AutoRefresh()
        DashboardLoad.DashboardClear()
        DashboardLoad.LoadDashboard("Dashboard_Load_All", "")
    End Sub

    ''' <summary>
    ''' sender is used late-bound to read SelectedTabPage. Any exception, including a page name
    ''' shorter than three characters, is logged rather than raised.
    ''' </summary>
    Private Sub tab_SelectedPageChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            'SELECTED TAB PAGE CHANGED
            DashboardLoad._tabPageName = sender.SelectedTabPage
            ' Strips the three-character prefix and reapplies it, e.g. page "tabSales" gives
            ' "Sales", then "tabSales" and "scrSales".
            DashboardLoad._gstrTabPage = "tab" & DashboardLoad._tabPageName.Name.Remove(0, 3)
            DashboardLoad._gstrScrollable = "scr" & DashboardLoad._tabPageName.Name.Remove(0, 3)

            ' A Tag of "Updated" marks a page already loaded once. A first visit always loads, and
            ' later visits reload only when the refresh-tab setting is on. In both cases the
            ' reload happens only if the tab has at least one panel row.
            If DashboardLoad._tabPageName.Tag = "Updated" Then
                'TAB HAS BEEN UPDATED - CHECK TO SEE IF REFRESH REQUIRED
                If DashboardLoad._gblnRefreshTab = True Then
                    Dim intValue As Integer
                    ' Double quotes in the tab name are doubled for the SQL string literal, e.g.
                    ' My"Tab becomes "My""Tab".
                    intValue = AccessData.GetDefaultValue("SELECT Count(strPanelName) AS intCount FROM tblSMDashboardPanelUser WHERE strTabName = """ & Replace(DashboardLoad._tabPageName.Name.Remove(0, 3), """", """""") & """")
                    If intValue >= 1 Then
                        DashboardLoad.DashboardClear()
                        DashboardLoad.LoadDashboard("Dashboard_Load_All", "")
                    End If
                End If
            Else
                'TAB HAS NOT BEEN UPDATED - UPDATE REGARDLESS OF REFRESH SETTING
                DashboardLoad._tabPageName.Tag = "Updated"
                Dim intValue As Integer
                intValue = AccessData.GetDefaultValue("SELECT Count(strPanelName) AS intCount FROM tblSMDashboardPanelUser WHERE strTabName = """ & Replace(DashboardLoad._tabPageName.Name.Remove(0, 3), """", """""") & """")
                If intValue >= 1 Then
                    DashboardLoad.DashboardClear()
                    DashboardLoad.LoadDashboard("Dashboard_Load_All", "")
                End If
            End If
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub


    Public Sub btnClose_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClose.ItemClick
        Me.Close()
    End Sub

    Private Sub btnTabSetup_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabSetup.ItemClick
        ' Each toolbar handler opens its form through DashboardLoad.OpenForm, with a pair of
        ' Boolean flags that differs from button to button.
        DashboardLoad.OpenForm(My.Forms.PanelTab, False, True)
    End Sub

    Private Sub btnPanelLayout_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPanelLayout.ItemClick
        DashboardLoad.OpenForm(My.Forms.PanelLayout, False, True)
    End Sub

    Private Sub btnConnection_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnConnection.ItemClick
        DashboardLoad.OpenForm(My.Forms.Connection, False, False)
    End Sub

    Private Sub btnRefresh_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRefresh.ItemClick
        AutoRefresh()
    End Sub

    Private Sub btnPrint_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick
        Try
            ' Clearing the lists and resetting the counter makes captions start again at the first
            ' panel for each print.
            PrintPanelList.Clear()
            PrintPanelListComboBox.Clear()
            intPrintCount = 0
            Dim compositeLink As New CompositeLink(New PrintingSystem())
            Dim myLink As New Link()

            AddHandler myLink.CreateDetailArea, AddressOf panelSpace_CreateDetailArea

            Dim oControl As Windows.Forms.Control
            Dim cboControl As DevExpress.XtraEditors.ComboBoxEdit
            Dim strName As String
            Dim strComboName As String
            Dim strPanel As String
            ' Walks the controls of the current tab's scrollable container, found by the names
            ' kept in _gstrTabPage and _gstrScrollable.
            For Each oControl In Me.Controls.Item("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls
                If TypeOf oControl Is GridControl Or TypeOf oControl Is PivotGridControl Or TypeOf oControl Is DevExpress.XtraCharts.ChartControl Then
                    If oControl.Visible = True Then
                        'CHECK TO SEE IF GRID, PIVOT OR CHART CONTROL
                        PrintPanelList.Add(oControl.Name.Remove(0, 3))
                        strPanel = "pnl" & oControl.Name.Remove(0, 3)
                        strComboName = "cbo" & oControl.Name.Remove(0, 3)
                        ' The caption qualifier comes from combo box "cbo" plus the suffix, inside
                        ' sibling panel "pnl" plus the suffix. If either is absent, reading Text
                        ' throws, the outer handler logs it, and no preview opens.
                        cboControl = Me.Controls.Item("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls.Item(strPanel).Controls.Item(strComboName)
                        PrintPanelListComboBox.Add(cboControl.Text)

                        Dim printableComponentLink1 As PrintableComponentLink = New PrintableComponentLink()
                        printableComponentLink1.Component = CType(oControl, DevExpress.XtraPrinting.IPrintable)
                        ' Links are added in pairs, the shared caption link and then the control,
                        ' so each control is preceded by its caption. Each occurrence of myLink
                        ' raises CreateDetailArea, which draws the next caption in list order.
                        compositeLink.Links.Add(myLink)
                        compositeLink.Links.Add(printableComponentLink1)
                    End If
                End If
            Next
            Dim myPageNumberFormat As String
            myPageNumberFormat = "Pages: [Page # of Pages #]"

            Dim myReportTitle As String
            myReportTitle = "iGuide Panels"

            Dim myReportDateFormat As String
            myReportDateFormat = ("Date: [Date Printed]")

            ' Header and footer content take three slots: left, center and right. The title sits
            ' in the center, the page numbers at the left of the footer and the print date at the
            ' right. The bracketed tokens are filled in by the printing system.
            Dim hf As PageHeaderFooter = TryCast(compositeLink.PageHeaderFooter, PageHeaderFooter)
            hf.Header.Content.Clear()
            hf.Header.Content.AddRange(New String() {"", myReportTitle, ""})
            hf.Header.LineAlignment = DevExpress.XtraPrinting.BrickAlignment.Center
            hf.Header.Font = New Font("Tahoma", 12, FontStyle.Bold)

            hf.Footer.Content.Clear()
            hf.Footer.Content.AddRange(New String() {myPageNumberFormat, "", myReportDateFormat})
            hf.Footer.LineAlignment = DevExpress.XtraPrinting.BrickAlignment.Center

            compositeLink.Margins.Top = 85
            compositeLink.Margins.Bottom = 85
            compositeLink.Margins.Left = 100
            compositeLink.Margins.Right = 100

            ' Pages print in portrait orientation.
            compositeLink.Landscape = False


            ' Invokes the Print Preview window.
            compositeLink.ShowRibbonPreview(LookAndFeel.ActiveLookAndFeel)
        Catch ex As System.Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Draws one caption brick per occurrence of the shared caption link. It reads both lists at
    ''' the current counter, so their order must match the order of the links.
    ''' </summary>
    Private Sub panelSpace_CreateDetailArea(ByVal sender As Object, ByVal e As CreateAreaEventArgs)
        Try
            Dim tb As New TextBrick()
            tb.Rect = New RectangleF(10, 5, 375, 40)
            tb.BackColor = Color.White
            tb.BorderColor = Color.White
            tb.ForeColor = Color.FromArgb(64, 64, 64)
            tb.Font = New Font("Tahoma", 8, FontStyle.Bold)
            tb.HorzAlignment = HorzAlignment.Near
            tb.VertAlignment = VertAlignment.Center
            ' A combo value of "None" leaves the panel name alone; otherwise it is appended in
            ' parentheses, e.g. "Sales" and "Region" give "Sales  (Region)".
            If PrintPanelListComboBox(intPrintCount) = "None" Then
                tb.Text = PrintPanelList(intPrintCount)
            Else
                tb.Text = PrintPanelList(intPrintCount) & "  (" & PrintPanelListComboBox(intPrintCount) & ")"
            End If
            e.Graph.DrawBrick(tb)

            ' Wraps with Mod so that a later rebuild of the same document starts again at the
            ' first caption. For example, with 3 panels the counter goes 0, 1, 2, 0. The count
            ' cannot be zero here, because the handler runs only when at least one link pair was
            ' added.
            intPrintCount = (intPrintCount + 1) Mod PrintPanelList.Count
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    Public Sub btnNew_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNew.ItemClick
        Try
            ' Sets the add-new flag before the settings form opens. If the first OpenForm call
            ' returns True, the same call is made a second time.
            DashboardData._gblnAddNewPanel = True

            If DashboardLoad.OpenForm(My.Forms.PanelSetting, True, False) = True Then
                DashboardLoad.OpenForm(My.Forms.PanelSetting, True, False)
            End If

            ' Clears the dirty flag after the form opens and puts the cursor in the panel name
            ' box.
            Dirty.IsDirty = False
            My.Forms.PanelSetting.txtPanelName.Focus()
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub btnHelp_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHelp.ItemClick
        Try
            Dim strHelpURL As String
            strHelpURL = "http://www.branetra.example/iguidedashboard/help/"
            ' Opens the help address with the system's default handler; any failure is logged
            ' instead of raised.
            System.Diagnostics.Process.Start(strHelpURL)
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub btnReport_ItemClick_1(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReport.ItemClick
        DashboardLoad.OpenForm(My.Forms.ReportManager, False, True)
    End Sub

    Private Sub btnManage_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnManage.ItemClick
        DashboardLoad.OpenForm(My.Forms.PanelList, False, False)
    End Sub


    Private Sub btnOption_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOption.ItemClick

        DashboardLoad.OpenForm(My.Forms.Setting, False, True)
    End Sub

    Private Sub btnAbout_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAbout.ItemClick
        ' Shows the About box modally, so the dashboard waits until it is closed.
        Dim frmAbout As New About()
        frmAbout.ShowDialog()
    End Sub
End Class
