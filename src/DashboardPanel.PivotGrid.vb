' Builds a DevExpress pivot grid for one dashboard panel and wires up its right-click menu.
' DisplayPivotGrid reads the panel's rows from PanelColumnTable and creates one field for each
' 'Pivot Grid' row. It then lets a saved layout override that setup, sizes the grid, and adds it
' to either the main dashboard or a drill-down form before applying conditional formatting. The
' grid is named "grd" plus the panel name, and the header menu stores the grid in each item's Tag.
' The edit, refresh and export handlers strip those three characters off again to get the panel
' name, store it in _gstrPanel and pass it on. Errors are logged through UpdateLog rather than
' raised.
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils.Menu
Imports System.IO
Imports DevExpress.XtraEditors

Partial Public Class DashboardPanel

    ''' <summary>
    ''' strFormName chooses the host: "Dashboard" adds the grid to the main form's scrollable tab
    ''' area, and any other value adds it to frm, so frm must be supplied in that case. A
    ''' DrillDownPanel of "None" turns off the drill-down cursor and MouseMove handler. Nothing
    ''' compares equal to "" in VB string comparison, so an omitted DrillDownPanel still gets the
    ''' hand cursor and the handler.
    ''' </summary>
    Public Sub DisplayPivotGrid(Optional ByVal strFormName As String = "Dashboard", Optional ByVal DrillDownPanel As String = Nothing, Optional ByVal frm As DashboardDrillDown = Nothing)
        ' A fresh control replaces whatever _Pivot referred to, so each call builds a new grid
        ' rather than reconfiguring the previous one.
        _Pivot = New PivotGridControl
        Dim blnTrue As Boolean = False
        Dim strType As String = ""
        Dim strArea As String = ""
        ' Publishes the drill-down form in shared state before any other step, so it is set even
        ' if building the grid fails later. With the default arguments this is Nothing.
        DashboardLoad._frm = frm

        Try
            With _Pivot
                ' The three-character "grd" prefix matters: the menu handlers below recover the
                ' panel name with Remove(0, 3), so panel Sales becomes grdSales and then Sales
                ' again.
                .Name = "grd" & mPanelName
                .TabStop = False
                If DrillDownPanel = "None" Then
                    .Cursor = Cursors.Default
                Else
                    .Cursor = Cursors.Hand                    'set pointer to a hand when hovered, indicates changing of state on click
                End If
                .DataSource = mDataSource
                .AccessibleName = DrillDownPanel                               'set this accessible name to the actual panel type name
                If Not DrillDownPanel = "None" Then
                    AddHandler .MouseMove, AddressOf GridView_MouseMove        'set the actions for events that occur with the pivot grid control
                End If
                ' Attached for every panel, whether or not it drills down; ShowPivotGridMenu
                ' decides which menu type gets items.
                AddHandler .PopupMenuShowing, AddressOf ShowPivotGridMenu      'set the actions for events that occur with the pivot grid control

                'setup filter and sorting
                If DashboardLoad._gblnColumnSorting Then                                                'check if sorting is allowed
                    .OptionsCustomization.AllowSort = True
                Else
                    .OptionsCustomization.AllowSort = False
                End If
                If DashboardLoad._gblnColumnFiltering Then                                              'check if filtering is allowed
                    .OptionsCustomization.AllowFilter = True
                    .OptionsView.HeaderFilterButtonShowMode = DevExpress.XtraEditors.Controls.FilterButtonShowMode.Default
                Else
                    .OptionsCustomization.AllowFilter = False
                    .OptionsView.HeaderFilterButtonShowMode = DevExpress.XtraEditors.Controls.FilterButtonShowMode.Default
                End If

                ' These two settings matter for the layout restore near the end. Fields created
                ' from the column table are kept even when the saved layout does not mention them,
                ' and saved layouts carry the full field options.
                .OptionsLayout.Columns.RemoveOldColumns = False
                .OptionsLayout.Columns.StoreAllOptions = True

                Try
                    If strFormName = "Dashboard" Then 'when a panel is edited, the grid border is set to the color from the skin, need to get the right form bordercolor for the background area next to the grid
                        ' Samples pixel (2, 2) of the skin's left form-frame image to get the
                        ' frame colour, and the Using block disposes the copied bitmap. Any
                        ' failure here, such as frm being Nothing in the drill-down branch, is
                        ' swallowed and leaves _BorderColor unchanged.
                        Using bmpFrame As New System.Drawing.Bitmap(DevExpress.Skins.FormSkins.GetSkin(Dashboard.LookAndFeel)(DevExpress.Skins.FormSkins.SkinFormFrameLeft).Image.Image)
                            _BorderColor = bmpFrame.GetPixel(2, 2)
                        End Using
                    Else
                        Using bmpFrame As New System.Drawing.Bitmap(DevExpress.Skins.FormSkins.GetSkin(frm.LookAndFeel)(DevExpress.Skins.FormSkins.SkinFormFrameLeft).Image.Image)
                            _BorderColor = bmpFrame.GetPixel(2, 2)
                        End Using
                    End If
                Catch ex As Exception
                End Try

                ' This light grey is replaced by the later WhiteSmoke assignment to the same
                ' property further down, so the later value is the one used in print.
                .AppearancePrint.Lines.BackColor = Color.FromArgb(211, 211, 211)
                .AppearancePrint.Lines.Options.UseBackColor = True

                .OptionsPrint.ColumnFieldValueSeparator = -1
                .OptionsPrint.PrintDataHeaders = DevExpress.Utils.DefaultBoolean.True
                .OptionsPrint.PrintColumnHeaders = DevExpress.Utils.DefaultBoolean.True
                .OptionsPrint.PrintFilterHeaders = DevExpress.Utils.DefaultBoolean.True
                .OptionsPrint.PrintHeadersOnEveryPage = True
                .OptionsPrint.PrintHorzLines = DevExpress.Utils.DefaultBoolean.True
                .OptionsPrint.PrintVertLines = DevExpress.Utils.DefaultBoolean.True
                .OptionsPrint.PrintRowHeaders = DevExpress.Utils.DefaultBoolean.True
                ' Required for the AppearancePrint settings below to be used when printing. Each
                ' cell and header kind gets the same grey border and WhiteSmoke background, so
                ' printed totals and headers match ordinary cells.
                .OptionsPrint.UsePrintAppearance = True
                .AppearancePrint.Cell.BorderColor = Color.FromArgb(211, 211, 211)
                .AppearancePrint.Cell.Options.UseBorderColor = True
                .AppearancePrint.Cell.BackColor = Color.WhiteSmoke
                .AppearancePrint.Cell.Options.UseBackColor = True
                .AppearancePrint.CustomTotalCell.BorderColor = Color.FromArgb(211, 211, 211)
                .AppearancePrint.CustomTotalCell.Options.UseBorderColor = True
                .AppearancePrint.CustomTotalCell.BackColor = Color.WhiteSmoke
                .AppearancePrint.CustomTotalCell.Options.UseBackColor = True
                .AppearancePrint.FieldHeader.BorderColor = Color.FromArgb(211, 211, 211)
                .AppearancePrint.FieldHeader.Options.UseBorderColor = True
                .AppearancePrint.FieldHeader.BackColor = Color.WhiteSmoke
                .AppearancePrint.FieldHeader.Options.UseBackColor = True
                .AppearancePrint.FieldValue.BorderColor = Color.FromArgb(211, 211, 211)
                .AppearancePrint.FieldValue.Options.UseBorderColor = True
                .AppearancePrint.FieldValue.BackColor = Color.WhiteSmoke
                .AppearancePrint.FieldValue.Options.UseBackColor = True
                .AppearancePrint.FieldValueGrandTotal.BorderColor = Color.FromArgb(211, 211, 211)
                .AppearancePrint.FieldValueGrandTotal.Options.UseBorderColor = True
                .AppearancePrint.FieldValueGrandTotal.BackColor = Color.WhiteSmoke
                .AppearancePrint.FieldValueGrandTotal.Options.UseBackColor = True
                .AppearancePrint.FieldValueTotal.BorderColor = Color.FromArgb(211, 211, 211)
                .AppearancePrint.FieldValueTotal.Options.UseBorderColor = True
                .AppearancePrint.FieldValueTotal.BackColor = Color.WhiteSmoke
                .AppearancePrint.FieldValueTotal.Options.UseBackColor = True
                .AppearancePrint.GrandTotalCell.BorderColor = Color.FromArgb(211, 211, 211)
                .AppearancePrint.GrandTotalCell.Options.UseBorderColor = True
                .AppearancePrint.GrandTotalCell.BackColor = Color.WhiteSmoke
                .AppearancePrint.GrandTotalCell.Options.UseBackColor = True
                .AppearancePrint.TotalCell.BorderColor = Color.FromArgb(211, 211, 211)
                .AppearancePrint.TotalCell.Options.UseBorderColor = True
                .AppearancePrint.TotalCell.BackColor = Color.WhiteSmoke
                .AppearancePrint.TotalCell.Options.UseBackColor = True
                .AppearancePrint.Lines.BorderColor = Color.FromArgb(211, 211, 211)
                .AppearancePrint.Lines.Options.UseBorderColor = True
                .AppearancePrint.Lines.BackColor = Color.WhiteSmoke
                .AppearancePrint.Lines.Options.UseBackColor = True

                ' The Select calls below pass their own "intSort" order, so field order comes from
                ' those arguments rather than from this DefaultView setting.
                PanelColumnTable.DefaultView.Sort = "intSort"

                For Each drType As DataRow In PanelColumnTable.Select("strPanelName = '" & Replace(mPanelName, "'", "''") & "'", "intSort")
                    strType = drType("strType").ToString()
                Next

                ' Apostrophes in the panel name are doubled so that a name containing one does not
                ' break the DataTable filter expression. Only rows of type 'Pivot Grid' become
                ' fields, and they are taken in intSort order, which also decides the order in
                ' which fields reach the area counters below.
                For Each dr As DataRow In PanelColumnTable.Select("strPanelName = '" & Replace(mPanelName, "'", "''") & "' AND strType = 'Pivot Grid'", "intSort")          'Create a column based on the Panel Columns Table database. 
                    'Create a column based on the Panel Columns Table database. 
                    _Field = New PivotGridField 'create the new pivot grid field

                    .Fields.Add(_Field)

                    With _Field
                        'set all the properties for the field
                        .Visible = True
                        ' FieldName comes from strColumn and must match a column of mDataSource
                        ' for the field to show data.
                        .Name = "Field" & dr("strColumn").ToString()
                        .FieldName = dr("strColumn").ToString()
                        .Caption = dr("strCaption").ToString()
                        ' intWidth is converted implicitly from its string form. An empty or
                        ' non-numeric value throws, and the outer handler then abandons the rest
                        ' of the build, so the grid is never added to a form.
                        .Width = dr("intWidth").ToString()

                        ' These flags make the alignment and trimming assignments below take
                        ' effect for each appearance instead of the control defaults.
                        .Appearance.Header.Options.UseTextOptions = True
                        .Appearance.Cell.Options.UseTextOptions = True
                        .Appearance.Value.Options.UseTextOptions = True
                        .Appearance.CellTotal.Options.UseTextOptions = True
                        .Appearance.CellGrandTotal.Options.UseTextOptions = True
                        .Appearance.ValueTotal.Options.UseTextOptions = True
                        .Appearance.ValueGrandTotal.Options.UseTextOptions = True

                        ' Maps strAlignment as follows: "Center" to Center, "Right" to Far, and
                        ' anything else, including an empty or unknown value, to Near.
                        If dr("strAlignment").ToString() = "Center" Then
                            .Appearance.Header.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                            .Appearance.Cell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                            .Appearance.Value.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                            .Appearance.CellTotal.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                            .Appearance.CellGrandTotal.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                            .Appearance.ValueTotal.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                            .Appearance.ValueGrandTotal.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        ElseIf dr("strAlignment").ToString() = "Right" Then
                            .Appearance.Header.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                            .Appearance.Cell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                            .Appearance.Value.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                            .Appearance.CellTotal.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                            .Appearance.CellGrandTotal.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                            .Appearance.ValueTotal.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                            .Appearance.ValueGrandTotal.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                        Else
                            .Appearance.Header.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                            .Appearance.Cell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                            .Appearance.Value.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                            .Appearance.CellTotal.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                            .Appearance.CellGrandTotal.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                            .Appearance.ValueTotal.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                            .Appearance.ValueGrandTotal.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                        End If

                        ' Trimming.None means no text trimming is applied to headers, cells,
                        ' values or totals.
                        .Appearance.Header.TextOptions.Trimming = DevExpress.Utils.Trimming.None
                        .Appearance.Cell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
                        .Appearance.Value.TextOptions.Trimming = DevExpress.Utils.Trimming.None

                        .Appearance.CellTotal.TextOptions.Trimming = DevExpress.Utils.Trimming.None
                        .Appearance.CellGrandTotal.TextOptions.Trimming = DevExpress.Utils.Trimming.None
                        .Appearance.ValueTotal.TextOptions.Trimming = DevExpress.Utils.Trimming.None
                        .Appearance.ValueGrandTotal.TextOptions.Trimming = DevExpress.Utils.Trimming.None

                        ' Only exact strFormat strings are recognised, and any other value leaves
                        ' the field's default formatting. "Date" applies the short date pattern
                        ' "d" to values, cells and both total formats. The three numeric patterns
                        ' are applied only to cells, so row and column values keep their
                        ' unformatted form.
                        If dr("strFormat").ToString() = "Date" Then
                            .ValueFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                            .ValueFormat.FormatString = "d"
                            .CellFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                            .CellFormat.FormatString = "d"
                            .TotalValueFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                            .TotalValueFormat.FormatString = "d"
                            .TotalCellFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                            .TotalCellFormat.FormatString = "d"
                        ElseIf dr("strFormat").ToString() = "#,##0.00" Or dr("strFormat").ToString() = "#,###.00" Or dr("strFormat").ToString() = "#,###" Then
                            .CellFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                            .CellFormat.FormatString = dr("strFormat").ToString()
                        ElseIf dr("strFormat").ToString() = "Yes/No" Then
                            ' Each boolean variant adds a plain TextEdit to the grid's repository
                            ' and formats cells through BooleanFormatter with the given display
                            ' texts.
                            .FieldEdit = _Pivot.RepositoryItems.Add("TextEdit")
                            .CellFormat.FormatType = DevExpress.Utils.FormatType.Custom
                            .CellFormat.Format = New BooleanFormatter("Yes", "No")
                        ElseIf dr("strFormat").ToString() = "True/False" Then
                            .FieldEdit = _Pivot.RepositoryItems.Add("TextEdit")
                            .CellFormat.FormatType = DevExpress.Utils.FormatType.Custom
                            .CellFormat.Format = New BooleanFormatter("True", "False")
                        ElseIf dr("strFormat").ToString() = "Boolean" Then
                            ' Both texts must be non-empty; if either is blank, the field keeps
                            ' its default formatting and no editor is added.
                            If dr("strFormatTrue").ToString().Length > 0 And dr("strFormatFalse").ToString().Length > 0 Then
                                .FieldEdit = _Pivot.RepositoryItems.Add("TextEdit")
                                .CellFormat.FormatType = DevExpress.Utils.FormatType.Custom
                                .CellFormat.Format = New BooleanFormatter(dr("strFormatTrue").ToString, dr("strFormatFalse").ToString)

                            End If
                        ElseIf dr("strFormat").ToString() = "Hyperlink" Then
                            Dim rlink As New RepositoryItemHyperLinkEdit
                            _Pivot.RepositoryItems.Add(rlink)
                            ' SingleClick lets one click open the link instead of first needing to
                            ' activate the cell.
                            rlink.SingleClick = True
                            .FieldEdit = rlink  'required in order to make item clickable
                            .Appearance.Cell.ForeColor = Color.FromArgb(31, 71, 163) 'set color of hyperlink area
                            .CellFormat.FormatType = DevExpress.Utils.FormatType.None 'ensure formatting of text is removed in order to show hyperlink font
                        End If

                        ' strArea picks the pivot area, and each area keeps its own counter so
                        ' fields land in table order. For example, if the counters start at 0, two
                        ' Row fields and one Data field get Row indexes 0 and 1 and Data index 0.
                        ' This method only increments the counters, so their starting values come
                        ' from elsewhere. Any other area value hides the field.
                        strArea = dr("strArea").ToString()

                        'Assign the column to the proper area.
                        If strArea = "Row" Then
                            .Area = PivotArea.RowArea
                            .AreaIndex = mAreaRow
                            mAreaRow += 1
                        ElseIf strArea = "Column" Then
                            .Area = PivotArea.ColumnArea
                            .AreaIndex = mAreaColumn

                            mAreaColumn += 1
                        ElseIf strArea = "Filter" Then
                            .Area = PivotArea.FilterArea
                            .AreaIndex = mAreaFilter
                            mAreaFilter += 1
                        ElseIf strArea = "Data" Then
                            .Area = PivotArea.DataArea
                            .AreaIndex = mAreaData
                            mAreaData += 1
                        Else
                            .Visible = False
                        End If

                        ' Cells are read-only, even where a hyperlink or text editor was attached
                        ' above.
                        .Options.AllowEdit = False
                    End With
                Next

                ' Runs after the fields exist, so a saved layout can move, resize or hide them. If
                ' mLayoutPivotGrid is Nothing or restoring fails, the exception is swallowed and
                ' the grid stays as built from the column table.
                Try
                    Dim aStream As New MemoryStream(mLayoutPivotGrid)
                    .RestoreLayoutFromStream(aStream)
                Catch ex As Exception
                End Try
            End With

            ' Sizing and the header are done after the layout restore and before the grid joins a
            ' form; both calls receive the same form name and the "Pivot Grid" type.
            Call GridSizeLocation(_Pivot, strFormName, "Pivot Grid")
            Call AddGridHeader(_Pivot, strFormName, "Pivot Grid")

            ' _mFormName records which host received the grid. The Dashboard path finds its
            ' containers by the names held in DashboardLoad._gstrTabPage and _gstrScrollable,
            ' while the drill-down path uses frm, which must not be Nothing here.
            If strFormName = "Dashboard" Then
                _mFormName = "Dashboard"
                Dashboard.Controls("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls.Add(_Panel)
                Dashboard.Controls("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls.Add(_Pivot)
            Else
                _mFormName = "DashboardDrillDown"

                frm.scrDrillDownScrollable.Controls.Add(_Panel)
                frm.scrDrillDownScrollable.Controls.Add(_Pivot)
            End If

            ' Conditional formatting is applied last, once the fields and layout are final.
            PivotGridConditionalFormat(_Pivot)

        Catch ex As Exception
            ' Any failure above is only logged, so a grid that fails part way through may never be
            ' attached to a form.
            Call UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Adds panel commands only when the grid's menu opens over the header area; other menu types
    ''' are left as the grid builds them. sender is the pivot grid, and it is stored in every item's
    ''' Tag so the click handlers, whose sender is the menu item, can reach it.
    ''' </summary>
    Private Sub ShowPivotGridMenu(ByVal sender As Object, ByVal e As PopupMenuShowingEventArgs)
        Try
            'The popup menu will only show when you right click on  panel header, and not inside Pivot grid field items 
            If e.MenuType = PivotGridMenuType.HeaderArea Then

                Dim mnuEditPanelSetting As New DXMenuItem("Edit Panel Settings", AddressOf PivotMenu_EditPanel)
                mnuEditPanelSetting.Tag = sender
                mnuEditPanelSetting.Image = My.Resources.MenuPanelSetting
                ' BeginGroup draws a separator before this item and again before Print, which sets
                ' print apart from edit, refresh and export.
                mnuEditPanelSetting.BeginGroup = True
                e.Menu.Items.Add(mnuEditPanelSetting)

                Dim mnuRefreshPanel As New DXMenuItem("Refresh Panel", AddressOf PivotMenu_RefreshPanel)
                mnuRefreshPanel.Tag = sender
                mnuRefreshPanel.Image = My.Resources.MenuRefresh
                e.Menu.Items.Add(mnuRefreshPanel)

                Dim mnuExportPanel As New DXMenuItem("Export Panel", AddressOf PivotMenu_ExportPanel)
                mnuExportPanel.Tag = sender
                mnuExportPanel.Image = My.Resources.MenuExport
                e.Menu.Items.Add(mnuExportPanel)

                Dim mnuPrintPanel As New DXMenuItem("Print Panel", AddressOf PivotMenu_PrintPanel)
                mnuPrintPanel.Tag = sender
                mnuPrintPanel.Image = My.Resources.PrintMenu
                mnuPrintPanel.BeginGroup = True
                e.Menu.Items.Add(mnuPrintPanel)

            End If

        Catch ex As Exception
            Call UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub PivotMenu_EditPanel(ByVal sender As Object, ByVal e As EventArgs)

        Try
            ' Tag holds the pivot grid, and removing the first three characters strips the "grd"
            ' prefix set in DisplayPivotGrid. The result is stored in the shared _gstrPanel before
            ' EditPanelSettings runs. The member access is late-bound, so a Tag without a Name
            ' fails at run time and is only logged.
            _gstrPanel = sender.Tag.Name.Remove(0, 3)
            EditPanelSettings(_gstrPanel)
        Catch ex As Exception
            Call UpdateLog(ex.Message, "")
        End Try

    End Sub

    Private Sub PivotMenu_RefreshPanel(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' Recovers the panel name the same way as the edit handler, setting _gstrPanel before
            ' the refresh runs.
            _gstrPanel = sender.Tag.Name.Remove(0, 3)
            RefreshPanel(_gstrPanel)
            ' RefreshPanel rebuilds only on the main dashboard, so that is the form to skin.
            UpdateSkin(_gstrSkin, Dashboard)
        Catch ex As Exception
            Call UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub PivotMenu_ExportPanel(ByVal sender As Object, ByVal e As EventArgs)

        Try
            ' Recovers the panel name the same way and passes it to ExportPanel with True as the
            ' second argument.
            _gstrPanel = sender.Tag.Name.Remove(0, 3)
            ExportPanel(_gstrPanel, True)
        Catch ex As Exception
            Call UpdateLog(ex.Message, "")
        End Try

    End Sub

End Class
