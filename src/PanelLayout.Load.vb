' Prepares the panel layout dialog for the dashboard tab that is currently selected. It applies
' the dashboard skin, loads the dashboard tables and shows the fiscal year range. It then restores
' the column count and widths saved for this tab and user, and binds six grids to filtered views
' of the panel-user table. Finally it shows the column tabs for the saved count and clears dirty
' tracking. The tab name kept in strTab drives every filter used later in the method.
Partial Public Class PanelLayout
    Inherits iGuide._base

    Private Sub DashboardSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim ds As DataSet
            Dim dr1 As DataRow
            Dim intMonth As Integer
            Dim intDay As Integer
            Dim intYear As Integer
            Dim datStart As Date
            Dim datEnd As Date
            Dim strDay As String
            Dim strMonth As String

            ds = New DataSet

            LookAndFeel.SkinName = DashboardLoad._gstrSkin
            LookAndFeel.UseWindowsXPTheme = DashboardLoad._gblnXPTheme

            'open database queries
            ds = DashboardData.DashboardDatabaseOpen("ALL", "")

            dtDashboardPanelUser = ds.Tables("tblSMDashboardPanelUser")

            tabCtl = CType(Dashboard.Controls("tabDashboard"), DevExpress.XtraTab.XtraTabControl)
            ' Removes the first three characters of the page name, so a page named "tabSales"
            ' gives "Sales".
            strTab = tabCtl.SelectedTabPage.Name.Remove(0, 3)

            Me.txtTabName.Text = strTab
            Me.Text = "Panel Layout - (" & strTab & " tab)"

            intMonth = Configuration.FiscalYearMonth
            intDay = Configuration.FiscalYearDay
            intYear = Today.Year

            ' A zero fiscal month or day from configuration falls back to January or the 1st.
            If intMonth = 0 Then intMonth = 1
            If intDay = 0 Then intDay = 1
            If intYear = 0 Then intYear = Today.Year

            Try
                ' Month and day are compared. If today is before the start month and day, the
                ' fiscal year began last calendar year.
                If Today.Month < intMonth OrElse (Today.Month = intMonth AndAlso Today.Day < intDay) Then
                    intYear = Today.Year - 1
                End If

                ' An impossible month and day pair, such as month 2 with day 31, throws here and
                ' is caught below, which leaves the fiscal year box unfilled while the rest of the
                ' load continues.
                datStart = New Date(intYear, intMonth, intDay)
                ' The end is one day before the next start. With a July 1 start and today March
                ' 15, the year is last year, so the range runs from July 1 last year to June 30
                ' this year.
                datEnd = (New Date(intYear + 1, intMonth, intDay)).AddDays(-1)

                Me.txtFiscalYear.Text = CStr(datStart) & " to " & CStr(datEnd)

                'make sure date values will sort correctly
                strMonth = CStr(intMonth)
                strDay = CStr(intDay)
                If intMonth < 10 Then strMonth = "0" & CStr(intMonth)
                If intDay < 10 Then strDay = "0" & CStr(intDay)

            Catch ex As Exception
                Log.UpdateLog(ex.Message, "")
            End Try

            ' Single quotes are doubled so that names containing them stay valid in the Select
            ' filter. If no row matches, the combos keep their designer values.
            For Each dr1 In ds.Tables("tblSMDashboardPanelTab").Select("strTabName = '" & strTab.Replace("'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'")
                ' A DBNull value gives an empty string, so missing values are skipped rather than
                ' written into the combos.
                If dr1("intColumnCount").ToString.Length > 0 Then
                    ' The same count is copied to all six combos, so every column tab shows the
                    ' same value.
                    Me.cboDisplayColumns1.Text = dr1("intColumnCount")
                    Me.cboDisplayColumns2.Text = dr1("intColumnCount")
                    Me.cboDisplayColumns3.Text = dr1("intColumnCount")
                    Me.cboDisplayColumns4.Text = dr1("intColumnCount")
                    Me.cboDisplayColumns5.Text = dr1("intColumnCount")
                    Me.cboDisplayColumns6.Text = dr1("intColumnCount")
                End If

                If dr1("intColumn1Width").ToString.Length > 0 Then
                    Me.cboColumnWidth1.Text = dr1("intColumn1Width")
                End If

                If dr1("intColumn2Width").ToString.Length > 0 Then
                    Me.cboColumnWidth2.Text = dr1("intColumn2Width")
                End If

                If dr1("intColumn3Width").ToString.Length > 0 Then
                    Me.cboColumnWidth3.Text = dr1("intColumn3Width")
                End If

                If dr1("intColumn4Width").ToString.Length > 0 Then
                    Me.cboColumnWidth4.Text = dr1("intColumn4Width")
                End If

                If dr1("intColumn5Width").ToString.Length > 0 Then
                    Me.cboColumnWidth5.Text = dr1("intColumn5Width")
                End If

                If dr1("intColumn6Width").ToString.Length > 0 Then
                    Me.cboColumnWidth6.Text = dr1("intColumn6Width")
                End If
            Next

            ' Shows the tabs for one column first; the call after the grids are set up switches to
            ' the saved count.
            ShowTabs(1)

            dtDashboardPanel = ds.Tables("tblSMDashboardPanel")
            ' Each grid gets its own view over the same panel-user table, limited to one column
            ' number, tab and user, and sorted by intSort. Edits in any grid therefore land in
            ' that one table.
            Me.GridControl1.DataSource = New DataView(ds.Tables("tblSMDashboardPanelUser"), "intColumn = 1 AND strTabName = '" & strTab.Replace("'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'", "intSort Asc", DataViewRowState.CurrentRows)

            Me.GridControl2.DataSource = New DataView(ds.Tables("tblSMDashboardPanelUser"), "intColumn = 2 AND strTabName = '" & strTab.Replace("'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'", "intSort Asc", DataViewRowState.CurrentRows)

            Me.GridControl3.DataSource = New DataView(ds.Tables("tblSMDashboardPanelUser"), "intColumn = 3 AND strTabName = '" & strTab.Replace("'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'", "intSort Asc", DataViewRowState.CurrentRows)

            Me.GridControl4.DataSource = New DataView(ds.Tables("tblSMDashboardPanelUser"), "intColumn = 4 AND strTabName = '" & strTab.Replace("'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'", "intSort Asc", DataViewRowState.CurrentRows)

            Me.GridControl5.DataSource = New DataView(ds.Tables("tblSMDashboardPanelUser"), "intColumn = 5 AND strTabName = '" & strTab.Replace("'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'", "intSort Asc", DataViewRowState.CurrentRows)

            Me.GridControl6.DataSource = New DataView(ds.Tables("tblSMDashboardPanelUser"), "intColumn = 6 AND strTabName = '" & strTab.Replace("'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'", "intSort Asc", DataViewRowState.CurrentRows)

            ' Each grid view is set up with its matching combo editor and a caption naming its
            ' column.
            setGridViewOptions(gvwColumn1, repCombo1, "Column 1")
            setGridViewOptions(gvwColumn2, repCombo2, "Column 2")
            setGridViewOptions(gvwColumn3, repCombo3, "Column 3")
            setGridViewOptions(gvwColumn4, repCombo4, "Column 4")
            setGridViewOptions(gvwColumn5, repCombo5, "Column 5")
            setGridViewOptions(gvwColumn6, repCombo6, "Column 6")
            ShowTabs(Me.cboDisplayColumns1.Text)

            ' Dirty events are attached only after every control is filled, so loading itself does
            ' not count as a change.
            Dirty.SetDirtyEvent(Me)
            Dirty.IsDirty = False

        Catch ex As Exception
            ' Any failure is logged, and the form remains open with whatever was filled before the
            ' error.
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub
End Class
