''' <summary>
''' Holds dashboard panel helpers: showing a panel's load time in the settings form, exporting one
''' panel's rows to a .dbp XML file, rebuilding a panel, and printing a panel with a caption. Each
''' helper builds control names from the panel name with fixed prefixes ("grd", "pnl", "cbo"). It
''' then checks the open forms for one named DashboardDrillDown to choose between searching the main
''' Dashboard tab page and the drill-down form's scrollable container. PrintPanel passes the combo
''' text and control name to panelSpace_CreateDetailArea through two module fields. Errors are
''' logged through UpdateLog and not rethrown.
''' </summary>
Module Functions

#Region "Edit Panel Settings"

    Public Sub EditPanelSettings(ByVal strPanelName As String)
        Try
            Dim strControlNameTag As String = "Dashboard"
            Dim strGridControlName As String = "grd" & strPanelName
            If OpenForm(PanelSetting, True, True) Then
                OpenForm(PanelSetting, True, False)
            End If
            PanelSetting.txtPanelName.Enabled = False
            PanelSetting.Tag = "Dashboard"
            Dim pfrmForm As Form
            ' The loop does not stop at a match, so if several forms share the name, the last one
            ' is kept in _frm.
            For Each pfrmForm In My.Application.OpenForms
                If pfrmForm.Name = "DashboardDrillDown" Then
                    Dim frm As DevExpress.XtraEditors.XtraForm
                    frm = pfrmForm
                    _frm = frm
                    strControlNameTag = "DashboardDrillDown"
                End If
            Next pfrmForm
            Dim grdPanelGrid As Control
            If strControlNameTag = "Dashboard" Then
                ' Walks tabDashboard, then the tab page named by _gstrTabPage, then the container
                ' named by _gstrScrollable, then the grid. A missing name makes Controls(name)
                ' return Nothing, so the next access throws and the error is only logged.
                grdPanelGrid = Dashboard.Controls("tabDashboard").Controls(_gstrTabPage).Controls(_gstrScrollable).Controls(strGridControlName)
            Else
                grdPanelGrid = _frm.Controls("scrDrillDownScrollable").Controls(strGridControlName)
            End If
            Dim LoadTimeSeconds As Double
            ' AccessibleDescription is expected to hold a load time in milliseconds as text; for
            ' example, "2500" becomes 2.5 and the label shows "Load Time: 2.5 Seconds". An empty
            ' or non-numeric value throws before the label is set.
            LoadTimeSeconds = grdPanelGrid.AccessibleDescription / 1000
            PanelSetting.lblLoadTime.Text = "Load Time: " & LoadTimeSeconds & " Seconds"
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

#End Region

#Region "Export"
    ''' <summary>
    ''' Returns the path written, or Nothing if the dialog is cancelled or any step fails.
    ''' </summary>
    Public Function ExportPanel(ByVal strPanelName As String, Optional ByVal ShowDialog As Boolean = True) As String
        Try
            Dim strExportPath As String = "", strFileName As String
            If ShowDialog = True Then
                Dim saveFileDlg As New SaveFileDialog()
                saveFileDlg.Title = "Export Dashboard Panel"
                saveFileDlg.Filter = "iGuide Panel (*.dbp)|*.dbp|All files (*.*)|*.*"
                saveFileDlg.FilterIndex = 1
                saveFileDlg.RestoreDirectory = True
                saveFileDlg.InitialDirectory = My.Application.Info.DirectoryPath
                saveFileDlg.FileName = strPanelName
                If saveFileDlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    strExportPath = saveFileDlg.FileName
                Else
                    Return Nothing
                End If
            Else
                ' Names shorter than three characters make Substring throw, so the function
                ' returns Nothing. Any name ending in "dbp" (any case), even without a dot, is
                ' used unchanged; for example, "Sales" becomes "Sales.dbp".
                If String.Compare(strPanelName.Substring(strPanelName.Length - 3, 3), "dbp", True) = 0 Then
                    strExportPath = My.Application.Info.DirectoryPath & "\" & strPanelName


                Else
                    strExportPath = My.Application.Info.DirectoryPath & "\" & strPanelName & ".dbp"
                End If

            End If

            Dim dataset As New DataSet
            Dim tempDataSet As New DataSet
            Dim tempPanelDataTable As New DataTable
            Dim PanelDataTable As New DataTable
            Dim tempPanelColumnDataTable As New DataTable
            Dim PanelColumnDataTable As New DataTable
            Dim tempPanelFormatDataTable As New DataTable
            Dim PanelFormatDataTable As New DataTable

            ' Loads the whole database twice. The first copy supplies rows, and the second is
            ' emptied so that it keeps every table's schema as the export container.
            dataset = DashboardData.DashboardDatabaseOpen("ALL", "")
            tempDataSet = DashboardData.DashboardDatabaseOpen("ALL", "")

            'emptying dataset
            Dim dt As Object
            ' Clearing every table means the file holds only this panel's rows; all other tables
            ' are written empty.
            For Each dt In tempDataSet.Tables
                dt.Rows.Clear()
            Next dt

            'Panel information
            tempPanelDataTable = dataset.Tables("tblSMDashboardPanel")
            PanelDataTable = tempDataSet.Tables("tblSMDashboardPanel")
            PanelDataTable.Rows.Clear()
            Dim Paneldr As DataRow
            ' Doubling single quotes keeps names such as O'Brien valid inside the Select filter
            ' string. Exit For keeps only the first matching panel row.
            For Each Paneldr In tempPanelDataTable.Select("strPanelName = '" & Replace(strPanelName, "'", "''") & "'")
                PanelDataTable.ImportRow(Paneldr)
                Exit For
            Next

            'Column information
            tempPanelColumnDataTable = dataset.Tables("tblSMDashboardPanelColumn")
            PanelColumnDataTable = tempDataSet.Tables("tblSMDashboardPanelColumn")
            PanelColumnDataTable.Rows.Clear()
            Dim Columndr As DataRow
            ' Column rows, and format rows below, are imported in intSort order, so the file lists
            ' them in that order.
            For Each Columndr In tempPanelColumnDataTable.Select("strPanelName = '" & Replace(strPanelName, "'", "''") & "'", "intSort")
                PanelColumnDataTable.ImportRow(Columndr)
            Next

            'Row format information
            tempPanelFormatDataTable = dataset.Tables("tblSMDashboardPanelFormat")
            PanelFormatDataTable = tempDataSet.Tables("tblSMDashboardPanelFormat")
            PanelFormatDataTable.Rows.Clear()
            Dim Formatdr As DataRow
            For Each Formatdr In tempPanelFormatDataTable.Select("strPanelName = '" & Replace(strPanelName, "'", "''") & "'", "intSort")
                PanelFormatDataTable.ImportRow(Formatdr)
            Next

            ' WriteXml with only a path writes the data without an inline schema and replaces any
            ' existing file at that path.
            tempDataSet.WriteXml(strExportPath)
            strFileName = strPanelName & ".dbp"

            If ShowDialog = True Then
                Beep()
                MsgBox("Export completed successfully.", , "Export Successful")
            End If
            Return strExportPath
        Catch ex As Exception
            UpdateLog(ex.Message, "")
            Return Nothing
        End Try
    End Function
#End Region

#Region "Refresh Panel"

    ''' <summary>
    ''' Reads the panel's style and column position for the current user. If no row matches, they
    ''' stay "Grid" and 1.
    ''' </summary>
    Public Sub RefreshPanel(ByVal strPanelName As String)
        Try
            Dim dts As DataSet = DashboardData.DashboardDatabaseOpen("ALL", "")
            Dim pintColumnCount As Integer
            Dim dr As DataRow
            Dim drUser As DataRow
            Dim strPanelStyle As String = "Grid"
            pintColumnCount = 1
            Dim strControlNameTag As String = "Dashboard"
            For Each dr In dts.Tables("tblSMDashboardPanel").Select("strPanelName = '" & Replace(strPanelName, "'", "''") & "' " & "AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'")
                strPanelStyle = dr.Item("strStyle")
                Exit For
            Next

            For Each drUser In dts.Tables("tblSMDashboardPanelUser").Select("strPanelName = '" & Replace(strPanelName, "'", "''") & "' " & "AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'")
                ' A null intColumn makes CInt throw, so the error is logged and the panel is not
                ' rebuilt.
                pintColumnCount = CInt(drUser.Item("intColumn"))
                Exit For
            Next
            Dim pfrmForm As Form
            For Each pfrmForm In My.Application.OpenForms
                If pfrmForm.Name = "DashboardDrillDown" Then
                    Dim frm As DevExpress.XtraEditors.XtraForm
                    frm = pfrmForm
                    _frm = frm
                    strControlNameTag = "DashboardDrillDown"
                End If
            Next pfrmForm
            ' When a DashboardDrillDown form is open, nothing is disposed or reloaded.
            If strControlNameTag = "Dashboard" Then
                ' The existing panel is disposed before LoadDashboard adds it again.
                DisposeDashboardPanel(strPanelName, pintColumnCount, strPanelStyle)

                ' Add New Panel
                LoadDashboard(strPanelName, "")
            End If
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Set by PrintPanel and read later by panelSpace_CreateDetailArea while the preview document
    ''' is built; each print call overwrites them.
    ''' </summary>
    Private pstrComboBoxText As String
    Private pstrControlName As String
    Public Sub PrintPanel(ByVal strPanelName As String, ByVal strControlName As String)

        Try
            ' The composite link prints two parts in order: a caption area from panelSpace, then
            ' the chosen control.
            Dim compositeLink As New DevExpress.XtraPrintingLinks.CompositeLink(New DevExpress.XtraPrinting.PrintingSystem)
            Dim frmFrom As DevExpress.XtraEditors.XtraForm = Nothing
            ' All three controls start as new, unparented instances; only the one matching
            ' strControlName is replaced with the real control.
            Dim panelGrid As New DevExpress.XtraGrid.GridControl
            Dim PanelPivotGrid As New DevExpress.XtraPivotGrid.PivotGridControl
            Dim panelChart As New DevExpress.XtraCharts.ChartControl
            Dim strControlType As String = "Grid"
            Dim strControlNameTag As String = "Dashboard"
            Dim panelSpace As New DevExpress.XtraPrinting.Link
            AddHandler panelSpace.CreateDetailArea, AddressOf panelSpace_CreateDetailArea
            pstrControlName = strControlName
            Dim strPanelControlName As String = "pnl" & strPanelName
            Dim strComboBoxName As String = "cbo" & strPanelName
            Dim pfrmForm As Form
            ' As in the other helpers, the last open form named DashboardDrillDown wins.
            For Each pfrmForm In My.Application.OpenForms
                If pfrmForm.Name = "DashboardDrillDown" Then
                    frmFrom = pfrmForm
                    strControlNameTag = "DashboardDrillDown"
                End If
            Next pfrmForm
            If strControlNameTag = "Dashboard" Then
                Dim cboComboBox As DevExpress.XtraEditors.ComboBoxEdit
                ' The combo text is read before the control search. A missing panel or combo
                ' throws here, so no preview is shown.
                cboComboBox = Dashboard.Controls("tabDashboard").Controls(_gstrTabPage).Controls(_gstrScrollable).Controls(strPanelControlName).Controls(strComboBoxName)
                pstrComboBoxText = cboComboBox.Text
                Dim ctlControl As Control
                For Each ctlControl In Dashboard.Controls("tabDashboard").Controls(_gstrTabPage).Controls(_gstrScrollable).Controls
                    ' Only direct children of the scrollable container are searched, not controls
                    ' nested inside them.
                    If TypeOf (ctlControl) Is DevExpress.XtraGrid.GridControl Or TypeOf (ctlControl) Is DevExpress.XtraPivotGrid.PivotGridControl Or TypeOf (ctlControl) Is DevExpress.XtraCharts.ChartControl Or TypeOf (ctlControl) Is DevExpress.XtraEditors.PanelControl Then
                        If ctlControl.Name = strControlName Then
                            If TypeOf (ctlControl) Is DevExpress.XtraGrid.GridControl Then
                                panelGrid = ctlControl
                                strControlType = "Grid"
                            ElseIf TypeOf (ctlControl) Is DevExpress.XtraPivotGrid.PivotGridControl Then
                                PanelPivotGrid = ctlControl
                                strControlType = "Pivot Grid"
                            ElseIf TypeOf (ctlControl) Is DevExpress.XtraCharts.ChartControl Then
                                panelChart = ctlControl
                                strControlType = "Chart"
                            End If
                            ' If no control matches the name, or the match is a PanelControl,
                            ' strControlType stays "Grid" and the new, empty GridControl is printed.
                            Exit For
                        End If
                    End If
                Next ctlControl
            Else
                Dim cboComboBox As DevExpress.XtraEditors.ComboBoxEdit
                ' Same lookup as above, but inside the drill-down form's scrollable container.
                cboComboBox = frmFrom.Controls("scrDrillDownScrollable").Controls(strPanelControlName).Controls(strComboBoxName)
                pstrComboBoxText = cboComboBox.Text
                Dim ctlControl As Control
                For Each ctlControl In frmFrom.Controls("scrDrillDownScrollable").Controls
                    If TypeOf (ctlControl) Is DevExpress.XtraGrid.GridControl Or TypeOf (ctlControl) Is DevExpress.XtraPivotGrid.PivotGridControl Or TypeOf (ctlControl) Is DevExpress.XtraCharts.ChartControl Or TypeOf (ctlControl) Is DevExpress.XtraEditors.PanelControl Then
                        If ctlControl.Name = strControlName Then
                            If TypeOf (ctlControl) Is DevExpress.XtraGrid.GridControl Then
                                panelGrid = ctlControl
                                strControlType = "Grid"
                            ElseIf TypeOf (ctlControl) Is DevExpress.XtraPivotGrid.PivotGridControl Then
                                PanelPivotGrid = ctlControl
                                strControlType = "Pivot Grid"
                            ElseIf TypeOf (ctlControl) Is DevExpress.XtraCharts.ChartControl Then
                                panelChart = ctlControl
                                strControlType = "Chart"
                            End If
                            Exit For
                        End If
                    End If
                Next ctlControl
            End If
            Dim linkPanel As New DevExpress.XtraPrinting.PrintableComponentLink
            If strControlType = "Grid" Then
                linkPanel.Component = panelGrid
            ElseIf strControlType = "Pivot Grid" Then
                linkPanel.Component = PanelPivotGrid
            Else
                linkPanel.Component = panelChart
            End If
            compositeLink.Links.Add(panelSpace)
            compositeLink.Links.Add(linkPanel)
            Dim strFooterLeft As String = "Pages: [Page # of Pages #]"
            Dim strHeaderCenter As String = "iGuide Panel"
            Dim strFooterRight As String = "Date: [Date Printed]"
            Dim phfHeaderFooter As DevExpress.XtraPrinting.PageHeaderFooter = TryCast(compositeLink.PageHeaderFooter, DevExpress.XtraPrinting.PageHeaderFooter)
            phfHeaderFooter.Header.Content.Clear()
            ' The three strings fill the left, center and right header slots; only the center one
            ' carries text.
            phfHeaderFooter.Header.Content.AddRange(New String() {"", strHeaderCenter, ""})
            phfHeaderFooter.Header.LineAlignment = DevExpress.XtraPrinting.BrickAlignment.Center
            phfHeaderFooter.Header.Font = New Font("Tahoma", 12, FontStyle.Bold)
            phfHeaderFooter.Footer.Content.Clear()
            ' The bracketed fields are placeholders that the printing system fills in with page
            ' numbers and the print date.
            phfHeaderFooter.Footer.Content.AddRange(New String() {strFooterLeft, "", strFooterRight})
            phfHeaderFooter.Footer.LineAlignment = DevExpress.XtraPrinting.BrickAlignment.Center
            ' These margins use hundredths of an inch: 85 is 0.85 inch at the top and bottom, and
            ' 50 is 0.5 inch at the sides.
            compositeLink.Margins.Top = 85
            compositeLink.Margins.Bottom = 85
            compositeLink.Margins.Left = 50
            compositeLink.Margins.Right = 50
            compositeLink.Landscape = False
            ' The preview always uses the main Dashboard's look and feel, even when the control
            ' came from the drill-down form.
            compositeLink.ShowRibbonPreview(Dashboard.LookAndFeel.ActiveLookAndFeel)
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Draws the panel caption as a 375 by 40 text brick at (10, 5), using the control name without
    ''' its first three characters. For example, "grdSales" with combo text "Q1" gives "Sales
    ''' (Q1)", and "None" gives just "Sales".
    ''' </summary>
    Private Sub panelSpace_CreateDetailArea(ByVal sender As Object, ByVal e As DevExpress.XtraPrinting.CreateAreaEventArgs)
        Try
            Dim tbPanelText As New DevExpress.XtraPrinting.TextBrick()
            tbPanelText.Rect = New RectangleF(10, 5, 375, 40)
            tbPanelText.BackColor = Color.White
            tbPanelText.BorderColor = Color.White
            tbPanelText.ForeColor = Color.FromArgb(64, 64, 64)
            tbPanelText.Font = New Font("Tahoma", 8, FontStyle.Bold)
            tbPanelText.HorzAlignment = DevExpress.Utils.HorzAlignment.Near
            tbPanelText.VertAlignment = DevExpress.Utils.VertAlignment.Center
            If pstrComboBoxText = "None" Then
                ' A control name shorter than three characters, or one not set by PrintPanel,
                ' makes this throw; the caption is then left out and the error is logged.
                tbPanelText.Text = pstrControlName.Remove(0, 3)
            Else
                tbPanelText.Text = pstrControlName.Remove(0, 3) & "  (" & pstrComboBoxText & ")"
            End If

            e.Graph.DrawBrick(tbPanelText)
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub
End Module
