' Builds one grid panel of a dashboard from the settings stored in this class's fields, and keeps
' the values that the grid or pivot later reports through its accessibility properties.
' DisplayGrid creates a GridControl and GridView bound to mDataSource. It adds one column for each
' "Grid" row of PanelColumnTable for mPanelName, sets each column's formatting and footer
' summaries, and restores any saved layout from mLayoutGrid. It then sizes and heads the grid, and
' places it on either the main dashboard tab or a drill-down form. SetLoadTimeGrid and
' SetDrillDownGrid write into whichever grid or pivot was built last, so they must follow its
' construction.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid

Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Partial Public Class DashboardPanel
    ''' <summary>
    ''' Replaced by a new GridControl on every DisplayGrid call, so the setter methods below always
    ''' act on the most recently built grid.
    ''' </summary>
    Private _Grid As GridControl
    ''' <summary>
    ''' Scratch reference reused while DisplayGrid creates columns; after the loop it points at the
    ''' last column built, or keeps its old value when no rows match.
    ''' </summary>
    Private _Column As GridColumn

    ''' <summary>
    ''' Used by SetLoadTimeGrid and SetDrillDownGrid for any type other than "Grid"; if it was never
    ''' assigned, those calls raise an exception that is only logged.
    ''' </summary>
    Private _Pivot As PivotGridControl
    Private _Field As PivotGridField

    Private _Chart As ChartControl

    Private _Panel As PanelControl
    Private _Picture As PictureEdit
    Private _Label As LabelControl

    Private _Combo As ComboBoxEdit
    Private _ComboStyle As ComboBoxEdit

    Private _SuperToolTip As SuperToolTip
    Private _ToolTipTitleItem As ToolTipTitleItem
    Private _ToolTipItem As ToolTipItem

    Private _gridSelected As GridControl
    Private _gridViewMouseMove As GridView
    Private _NewRowHandle As Integer
    ''' <summary>
    ''' Starts at InvalidRowHandle rather than 0, because 0 is the valid handle of the first data
    ''' row.
    ''' </summary>
    Private _gridHoverRowHandle As Integer = DevExpress.XtraGrid.GridControl.InvalidRowHandle

    Private _ToolTip1 As New ToolTipController

    Private _BorderColor As System.Drawing.Color
    Private _CaptionColor As System.Drawing.Color
    ''' <summary>
    ''' DisplayGrid overwrites this with "Dashboard" or "DashboardDrillDown", depending on which
    ''' container received the grid.
    ''' </summary>
    Private _mFormName As String = "Dashboard"

    Private PrintPanelList As New ArrayList
    Private PrintPanelListComboBox As New ArrayList
    Private intPrintCount As Integer = 0
    Private strTrue As String
    Private strFalse As String

    Private _strControlName As String

    ''' <summary>
    ''' Bound directly as the grid's DataSource, so it must be filled before DisplayGrid runs.
    ''' </summary>
    Private mDataSource As DataTable
    Private mDataSource2 As DataTable
    Private mPanelColumnTable As DataTable
    Private mPanelFormatTable As DataTable

    Private mPanelName As String
    Private mTabName As String
    Private mCaption As String

    Private mRowsVisible As Integer = 5
    Private mRowsReturned As Integer = 5

    Private mDateCondition As String = "None"
    Private mDateFieldName As String
    Private mDateFieldName2 As String
    Private mDateVariable As String = "@DATE@"
    Private mDateVariable2 As String = "@DATE@"

    Private mDescription As String

    ''' <summary>
    ''' Set by DisplayGrid to 22 when any column has a footer summary, and to 0 otherwise.
    ''' </summary>
    Private mFooterHeight As Integer

    Private mChart As String

    Private mChartLegend As Boolean
    Private mChartZoom As Integer = 100
    Private mChartPosition As String = "Outside"
    Private mChartHeight As Integer = 250
    Private mChartColor As String = "Chameleon"

    'CHANGE WIDTH SIZES BELOW TO DEFINE INITIAL SIZE OF EACH COLUMN WHEN PANELS FIRST ADDED
    Private mColumnWidth1 As Integer = 400
    Private mColumnWidth2 As Integer = 375
    Private mColumnWidth3 As Integer = 375
    Private mColumnWidth4 As Integer = 375
    Private mColumnWidth5 As Integer = 375
    Private mColumnWidth6 As Integer = 375

    Private mGapLeft As Integer = 15
    Private mGapTop As Integer = 35

    Private mDashboardColumn As Integer = 1

    Private mFieldNameSeries1AxisX As String
    Private mFieldNameSeries1AxisY As String
    Private mFieldNameSeries2AxisX As String
    Private mFieldNameSeries2AxisY As String

    Private mCaptionSeries1AxisX As String
    Private mCaptionSeries1AxisY As String
    Private mCaptionSeries2AxisX As String
    Private mCaptionSeries2AxisY As String

    Private mColumn1Width As Integer = 30
    Private mColumn2Width As Integer = 30
    Private mColumn3Width As Integer = 30
    Private mColumn4Width As Integer = 30

    Private mTitleVisibleSeries1AxisX As Boolean = True
    Private mTitleVisibleSeries1AxisY As Boolean = True
    Private mTitleVisibleSeries2AxisX As Boolean = True
    Private mTitleVisibleSeries2AxisY As Boolean

    Private mFormatSeries1AxisX As String
    Private mFormatSeries1AxisY As String
    Private mFormatSeries2AxisX As String
    Private mFormatSeries2AxisY As String

    Private mColumn1Alignment As String
    Private mColumn2Alignment As String
    Private mColumn3Alignment As String
    Private mColumn4Alignment As String

    Private mColumn1Footer As String = "None"
    Private mColumn2Footer As String = "None"
    Private mColumn3Footer As String = "None"
    Private mColumn4Footer As String = "None"

    Private mPanelWidth As Integer = 375
    Private mPanelHeight As Integer = 250

    Private mPanelColumn As Integer = 1
    Private mPanelRow As Integer = 1

    Private mCol1Left As Integer = 15
    Private mRow1Top As Integer = 35
    Private mCol2Left As Integer = 15
    Private mRow2Top As Integer = 35

    Private mAreaRow As Integer = 0
    Private mAreaColumn As Integer = 0
    Private mAreaFilter As Integer = 0
    Private mAreaData As Integer = 0

    ''' <summary>
    ''' Serialized grid layout that DisplayGrid reads through a MemoryStream after the columns are
    ''' built; if it is Nothing, the restore fails quietly and the built columns stand.
    ''' </summary>
    Private mLayoutGrid() As Byte
    Private mLayoutPivotGrid() As Byte

    Private mStyleList As List(Of String)

    Private mDefaultWidth As Integer = 0

    ''' <summary>
    ''' strFormName "Dashboard" targets the main dashboard; any other value is treated as a
    ''' drill-down and needs frm. DrillDownPanel "None" turns drill-down off. Any error is logged,
    ''' and the grid may then be left unattached.
    ''' </summary>
    Public Sub DisplayGrid(Optional ByVal strFormName As String = "Dashboard", Optional ByVal DrillDownPanel As String = Nothing, Optional ByVal frm As DashboardDrillDown = Nothing)
        _Grid = New GridControl
        Dim gridView As New GridView
        Dim NeedTotalFooter As Boolean = False
        Dim strDisplay As String = ""

        ' Stored in shared state first, and set to Nothing on the main dashboard path, which
        ' passes no form.
        DashboardLoad._frm = frm

        Try
            With _Grid
                .Name = "grd" & mPanelName
                .MainView = gridView
                .TabStop = False

                ' Only the exact text "None" gives the default cursor; the default argument
                ' Nothing compares unequal to "None" in VB, so it gets the hand cursor and the
                ' hover handler.
                If DrillDownPanel = "None" Then
                    .Cursor = Cursors.Default
                Else
                    .Cursor = Cursors.Hand
                End If

                .DataSource = mDataSource
                ' The drill-down target travels with the control in AccessibleName;
                ' SetDrillDownGrid can replace it later.
                .AccessibleName = DrillDownPanel
            End With

            With gridView
                .Name = "gvw" & mPanelName
                .GridControl = _Grid
                .ColumnPanelRowHeight = 10
                .RowHeight = 19

                ' Hover tracking is wired only when a drill-down target exists.
                If DrillDownPanel = "None" Then
                Else
                    AddHandler .MouseMove, AddressOf GridView_MouseMove
                End If

                ' These handlers are attached whether or not drill-down is enabled.
                AddHandler .RowCellStyle, AddressOf GridView_RowCellStyle
                AddHandler .RowCellClick, AddressOf GridView_RowCellClick
                AddHandler .PopupMenuShowing, AddressOf ShowGridViewMenu

                .OptionsView.ShowGroupPanel = False
                .OptionsView.ShowIndicator = False
                .OptionsView.ShowColumnHeaders = True

                .OptionsCustomization.AllowRowSizing = False

                .OptionsMenu.EnableColumnMenu = True
                .OptionsMenu.EnableGroupPanelMenu = True

                .OptionsView.ShowAutoFilterRow = False
                .OptionsFilter.AllowFilterEditor = True

                ' Sorting, moving, resizing and filtering follow the shared DashboardLoad
                ' switches, so every grid built after a switch changes picks up the same setting.
                If DashboardLoad._gblnColumnSorting = True Then
                    .OptionsCustomization.AllowSort = True
                Else
                    .OptionsCustomization.AllowSort = False
                End If
                If DashboardLoad._gblnColumnMoving = True Then
                    .OptionsCustomization.AllowColumnMoving = True
                Else
                    .OptionsCustomization.AllowColumnMoving = False
                End If
                If DashboardLoad._gblnColumnResizing = True Then
                    .OptionsCustomization.AllowColumnResizing = True
                Else
                    .OptionsCustomization.AllowColumnResizing = False
                End If
                If DashboardLoad._gblnColumnFiltering = True Then
                    .OptionsCustomization.AllowFilter = True
                    .OptionsView.HeaderFilterButtonShowMode = DevExpress.XtraEditors.Controls.FilterButtonShowMode.Default
                Else
                    .OptionsCustomization.AllowFilter = False
                    .OptionsView.HeaderFilterButtonShowMode = DevExpress.XtraEditors.Controls.FilterButtonShowMode.Default
                End If

                .Appearance.FocusedRow.Options.UseBackColor = True
                .Appearance.SelectedRow.Options.UseBackColor = True
                .Appearance.HideSelectionRow.Options.UseBackColor = True

                .OptionsView.EnableAppearanceEvenRow = False
                .OptionsView.EnableAppearanceOddRow = False

                .Appearance.EvenRow.BackColor = Color.FromArgb(240, 255, 255)
                .Appearance.OddRow.BackColor = Color.FromArgb(240, 255, 255)

                .Appearance.HorzLine.BackColor = Color.LightGray
                .Appearance.VertLine.BackColor = Color.LightGray

                .HorzScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Auto

                .Appearance.Row.ForeColor = Color.Black

                ' Keeping old columns means columns created below survive a saved layout that
                ' lacks them, and StoreAllOptions makes saved layouts carry the column options
                ' too.
                .OptionsLayout.Columns.RemoveOldColumns = False
                .OptionsLayout.Columns.StoreAllOptions = True

                ' Samples one pixel of the active skin's left frame image as the border colour;
                ' any failure, such as frm being Nothing, is swallowed and _BorderColor keeps its
                ' previous value.
                Try
                    If strFormName = "Dashboard" Then
                        Using bmp As New Bitmap(DevExpress.Skins.FormSkins.GetSkin(Dashboard.LookAndFeel)(DevExpress.Skins.FormSkins.SkinFormFrameLeft).Image.Image)
                            _BorderColor = bmp.GetPixel(2, 2)
                        End Using

                    Else
                        Using bmp As New Bitmap(DevExpress.Skins.FormSkins.GetSkin(frm.LookAndFeel)(DevExpress.Skins.FormSkins.SkinFormFrameLeft).Image.Image)
                            _BorderColor = bmp.GetPixel(2, 2)
                        End Using

                    End If

                Catch ex As Exception

                End Try

                ' Printing keeps on-screen column widths instead of fitting the page, and prints
                ' details expanded.
                .OptionsPrint.AutoWidth = False
                .OptionsPrint.PrintPreview = True
                .OptionsPrint.UsePrintStyles = True
                .OptionsPrint.ExpandAllDetails = True
                .OptionsPrint.SplitCellPreviewAcrossPages = False
                .OptionsPrint.PrintDetails = True

                .AppearancePrint.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(211, 211, 211)
                .AppearancePrint.HeaderPanel.Options.UseBorderColor = True
                .AppearancePrint.HeaderPanel.BackColor = System.Drawing.Color.WhiteSmoke
                .AppearancePrint.HeaderPanel.Options.UseBackColor = True

                .AppearancePrint.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(211, 211, 211)
                .AppearancePrint.FooterPanel.Options.UseBorderColor = True
                .AppearancePrint.FooterPanel.BackColor = System.Drawing.Color.WhiteSmoke
                .AppearancePrint.FooterPanel.Options.UseBackColor = True

                .AppearancePrint.Lines.BackColor = System.Drawing.Color.FromArgb(211, 211, 211)
                .AppearancePrint.Lines.Options.UseBackColor = True

                PanelColumnTable.DefaultView.Sort = "intSort"
                'Load Panel_Column table rows for this panel where type is 'Grid'
                'Create columns in grid using saved schema columns
                Dim Rows() As DataRow = PanelColumnTable.Select("strPanelName = '" & Replace(mPanelName, "'", "''") & "' AND strType = 'Grid'", "intSort")

                ' Each matching row becomes one visible column, and its Tag carries the row's
                ' strDrillDownColumn value.
                For Each row As DataRow In Rows
                    _Column = New GridColumn
                    .Columns.Add(_Column)

                    With _Column
                        .Tag = row("strDrillDownColumn").ToString
                        .Visible = True
                        .Name = row("strColumn").ToString
                        .FieldName = row("strColumn").ToString
                        .Caption = row("strCaption").ToString
                        ' A blank or non-numeric intWidth makes CInt throw, which jumps to the
                        ' outer handler and leaves the grid unplaced.
                        .Width = CInt(row("intWidth").ToString)

                        ' UseTextOptions must be on for the alignment and trimming below to apply;
                        ' "Center" maps to Center, "Right" to Far, and anything else, including
                        ' empty, to Near.
                        .AppearanceCell.Options.UseTextOptions = True
                        .AppearanceHeader.Options.UseTextOptions = True

                        'Set column alignment
                        If row("strAlignment").ToString = "Center" Then
                            .AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                            .AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        ElseIf row("strAlignment").ToString = "Right" Then
                            .AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                            .AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                        Else
                            .AppearanceCell.TextOptions.HAlignment = HorzAlignment.Near
                            .AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Near
                        End If

                        ' No trimming, so cell and header text is not cut to an ellipsis.
                        .AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
                        .AppearanceHeader.TextOptions.Trimming = DevExpress.Utils.Trimming.None

                        If row("strFormat").ToString = "Date" Then
                            ' Dates take the DateTime type with no format string, so the grid's
                            ' default date display is used.
                            .DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime

                        ElseIf row("strFormat").ToString.StartsWith("$") Or row("strFormat").ToString.StartsWith("#") Or row("strFormat").ToString = "#,##0.00" Or row("strFormat").ToString = "#,###.00" Or row("strFormat").ToString = "#,###" Then
                            ' Any format beginning with "$" or "#" is used as a numeric pattern;
                            ' for example, "$#,##0" shows 1234.56 as $1,235.
                            .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                            .DisplayFormat.FormatString = row("strFormat").ToString

                        ElseIf row("strFormat").ToString = "+#,##0.00" Then
                            .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                            ' Three identical sections cover positive, negative and zero values,
                            ' so the minus sign is dropped: -1234.5 shows as 1,234.50.
                            .DisplayFormat.FormatString = "#,##0.00;#,##0.00;#,##0.00"

                        ElseIf row("strFormat").ToString = "Yes/No" Then
                            ' A text editor replaces the check box a boolean column gets by
                            ' default, so the BooleanFormatter captions can be displayed.
                            .ColumnEdit = .View.GridControl.RepositoryItems.Add("TextEdit")
                            .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
                            .DisplayFormat.Format = New BooleanFormatter("Yes", "No")

                        ElseIf row("strFormat").ToString = "True/False" Then
                            .ColumnEdit = .View.GridControl.RepositoryItems.Add("TextEdit")

                            .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
                            .DisplayFormat.Format = New BooleanFormatter("True", "False")

                        ElseIf row("strFormat").ToString = "Boolean" Then
                            ' Both captions must be non-empty; otherwise the column keeps its
                            ' default boolean display.
                            If row("strFormatTrue").ToString.Length > 0 And row("strFormatFalse").ToString.Length > 0 Then
                                .ColumnEdit = .View.GridControl.RepositoryItems.Add("TextEdit")
                                .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
                                .DisplayFormat.Format = New BooleanFormatter(row("strFormatTrue").ToString, row("strFormatFalse").ToString)
                            End If
                        ElseIf row("strFormat").ToString = "Hyperlink" Then
                            ' The hyperlink editor is registered with the grid's repository, and
                            ' SingleClick lets a single click activate the link even though the
                            ' column cannot be focused.
                            Dim edit As New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
                            .View.GridControl.RepositoryItems.Add(edit)
                            edit.SingleClick = True
                            .ColumnEdit = edit
                            .AppearanceCell.ForeColor = System.Drawing.Color.FromArgb(31, 71, 163)
                            .DisplayFormat.FormatType = DevExpress.Utils.FormatType.None
                        Else
                            ' Any other format, including an empty one, is passed through as a
                            ' custom format string.
                            .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
                            .DisplayFormat.FormatString = row("strFormat").ToString
                        End If

                        ' Cells cannot be edited or focused, so the grid is display-only.
                        .OptionsColumn.AllowEdit = False
                        .OptionsColumn.ReadOnly = True
                        .OptionsColumn.AllowFocus = False

                        .OptionsFilter.AllowFilter = True
                        .OptionsFilter.AllowAutoFilter = True

                        ' With no footer, the display format is still stored using the column's
                        ' strFormat.
                        If row("strFooter").ToString.Length = 0 Then
                            .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.None
                            .SummaryItem.DisplayFormat = "{0:" & row("strFormat").ToString & "}"

                        Else

                            ' Any recognised footer type sets NeedTotalFooter, which decides below
                            ' whether the footer row is shown at all.
                            If row("strFooter").ToString = "Sum" Then
                                NeedTotalFooter = True
                                .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                                .SummaryItem.DisplayFormat = "{0:" & row("strFormat").ToString & "}"
                                ' Each footer also adds a matching group summary, shown when rows
                                ' are grouped; caption Sales with format "$#,##0" renders as "
                                ' (Sales: $1,200)".
                                gridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, .FieldName, Nothing, "  (" & .Caption & ": {0:" & row("strFormat").ToString & "})")})

                            ElseIf row("strFooter").ToString = "Count" Then
                                ' Count, Average, Max and Min use "#,###" whatever the column
                                ' format, so an average of 1234.56 shows as 1,235.
                                NeedTotalFooter = True
                                .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
                                .SummaryItem.DisplayFormat = "{0:#,###}"
                                gridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, .FieldName, Nothing, "  (" & .Caption & ": {0:#,###})")})

                            ElseIf row("strFooter").ToString = "Average" Then
                                NeedTotalFooter = True
                                .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Average
                                .SummaryItem.DisplayFormat = "{0:#,###}"
                                gridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Average, .FieldName, Nothing, "  (" & .Caption & ": {0:#,###})")})

                            ElseIf row("strFooter").ToString = "Max" Then
                                NeedTotalFooter = True
                                .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Max
                                .SummaryItem.DisplayFormat = "{0:#,###}"
                                gridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Max, .FieldName, Nothing, "  (" & .Caption & ": {0:#,###})")})

                            ElseIf row("strFooter").ToString = "Min" Then
                                NeedTotalFooter = True
                                .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Min
                                .SummaryItem.DisplayFormat = "{0:#,###}"
                                gridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Min, .FieldName, Nothing, "  (" & .Caption & ": {0:#,###})")})

                            Else
                                ' Footer text that is not recognised still adds a group summary
                                ' item, but one of type None, and does not turn on the footer.
                                .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.None
                                .SummaryItem.DisplayFormat = "{0:" & row("strFormat").ToString & "}"
                                gridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.None, .FieldName, Nothing, "  (" & .Caption & ": {0:" & row("strFormat").ToString & "})")})

                            End If

                        End If

                    End With

                Next

                ' The footer row and mFooterHeight are decided only after every column has been
                ' seen.
                If NeedTotalFooter = False Then
                    gridView.OptionsView.ShowFooter = False
                    mFooterHeight = 0
                Else
                    gridView.OptionsView.ShowFooter = True
                    gridView.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 7.0!)
                    ' The "Blend" skin gets white footer text; every other skin gets dim grey.
                    If DashboardLoad._gstrSkin = "Blend" Then
                        gridView.Appearance.FooterPanel.ForeColor = Color.White
                    Else
                        gridView.Appearance.FooterPanel.ForeColor = Color.DimGray
                    End If

                    mFooterHeight = 22
                End If

                Try
                    ' The layout is restored after the columns exist, so saved widths, order and
                    ' options apply to them; a missing or unreadable layout is ignored.
                    Dim stream As New System.IO.MemoryStream(mLayoutGrid)
                    .RestoreLayoutFromStream(stream)
                Catch ex As Exception

                End Try

            End With

            ' Sizing and the header are applied before the grid or its panel is added to any
            ' container.
            GridSizeLocation(_Grid, strFormName, "Grid")
            AddGridHeader(_Grid, strFormName, "Grid")


            ' The panel and the grid go into the scrollable control on the current tab page of the
            ' main dashboard, or into the drill-down form's scrollable area; any name other than
            ' "Dashboard" with frm as Nothing throws here and is logged.
            If strFormName = "Dashboard" Then
                _mFormName = "Dashboard"
                Dashboard.Controls("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls.Add(_Panel)
                Dashboard.Controls("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls.Add(_Grid)
            Else
                _mFormName = "DashboardDrillDown"
                frm.scrDrillDownScrollable.Controls.Add(_Panel)
                frm.scrDrillDownScrollable.Controls.Add(_Grid)
            End If

            ' Conditional formatting runs last, once the columns and restored layout are in place.
            GridConditionalFormat(gridView)

        Catch err As Exception
            ' Errors are only logged, so controls already added by this point stay on the form.
            Log.UpdateLog(err.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Records the load time as text in AccessibleDescription of the last grid, or of the pivot for
    ''' any other type; for example, 1500 is stored as "1500".
    ''' </summary>
    Public Sub SetLoadTimeGrid(ByVal strType As String, ByVal intTime As Integer)
        Try
            If strType = "Grid" Then
                _Grid.AccessibleDescription = CStr(intTime)
            Else
                _Pivot.AccessibleDescription = CStr(intTime)
            End If
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the drill-down target that DisplayGrid put in AccessibleName; any type other than
    ''' "Grid" writes to the pivot instead.
    ''' </summary>
    Public Sub SetDrillDownGrid(ByVal strType As String, ByVal strField As String)
        Try
            If strType = "Grid" Then
                _Grid.AccessibleName = strField
            Else
                _Pivot.AccessibleName = strField
            End If
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

End Class
