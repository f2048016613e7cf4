' Toolbar and button handlers of the report settings window validate the entered report, save it,
' and open the DevExpress report designer on either a stored layout or one of three templates.
' Report rows live in tblSMReport and tblSMReportFilter and are matched on report name plus the
' current user name, with single quotes doubled inside the row filter. Rename, duplicate and
' export each save the current settings through btnSave_ItemClick before handing the report name
' to another form or to the exporter. Each path that opens a new designer sets
' DashboardData._gblnNewReport to True while the designer is created and shown, then back to
' False. Most handlers log failures with Log.UpdateLog rather than rethrowing them.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports System.IO.Path
Imports DevExpress.XtraReports.UserDesigner
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraCharts.Wizard

Partial Public Class ReportSetting
    Inherits _base

    ''' <summary>
    ''' Opens the report designer for the saved report, or for a new report
    ''' built from the selected template when no saved layout exists.
    ''' </summary>
    Private Sub btnReportDesigner_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReportDesigner.ItemClick
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim dsReportData As DataSet
            Dim dtReportData As DataTable
            Dim xtraReportTemplate As XtraReport
            Dim bteReportOle As Byte()
            Dim ms As System.IO.MemoryStream
            Dim strConnectionName As String = ""
            Dim strDataSource As String = ""


            bteReportOle = Nothing
            ' bteReportOle starts as Nothing, so when no row matches below, the template path is
            ' taken.
            dsReportData = DashboardData.ReportDatabaseOpen("tblSMReport")
            dtReportData = dsReportData.Tables("tblSMReport")

            Dim strReportName As String = txtReportName.Text
            Dim drCurrent As DataRow
            ' Only the first row matching both name and current user is read; a name such as
            ' O'Neil becomes 'O''Neil' in the filter, so the quote does not end the literal early.
            For Each drCurrent In dsReportData.Tables("tblSMReport").Select("strReportName = '" & Replace(strReportName, "'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'")
                strConnectionName = drCurrent("strConnectionName")
                strDataSource = drCurrent("strDataSource")
                ' TryCast yields Nothing for a DBNull or non-byte value, which the test below
                ' treats as no saved layout.
                bteReportOle = TryCast(drCurrent("oleReport"), Byte())
                Exit For
            Next

            ' Standard is the fallback template: if the combo text matches none of the three names
            ' in the Else branch, this instance is what opens.
            xtraReportTemplate = New XtraReport_Standard

            ' A stored layout longer than one byte takes the saved-report path. No layout (no row
            ' or a null one), an empty array (upper bound -1) or a single byte (upper bound 0)
            ' builds from the template instead.
            If bteReportOle IsNot Nothing AndAlso bteReportOle.GetUpperBound(0) > 0 Then
                'Database version
                ms = New System.IO.MemoryStream(bteReportOle)
                ' The saved bytes are read back as a complete report layout and replace the
                ' default template object.
                xtraReportTemplate = XtraReport.FromStream(ms, True)
                ' The design tool is used here only to reach the report and set grid drawing,
                ' snapping, hints, portrait orientation, VB scripting and the name before the
                ' report opens in the designer.
                Dim dtReportDesigner1 As New ReportDesignTool(xtraReportTemplate)
                dtReportDesigner1.Report.DrawGrid = True
                dtReportDesigner1.Report.SnapToGrid = True
                dtReportDesigner1.Report.DesignerOptions.ShowDesignerHints = True
                dtReportDesigner1.Report.Landscape = False
                dtReportDesigner1.Report.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
                dtReportDesigner1.Report.Name = strReportName

                ' Loading live data is best-effort on this path: a failure is logged and the saved
                ' layout still opens, just without this data source.
                Try
                    Dim dsDashboard As DataSet

                    dsDashboard = New DataSet
                    dsDashboard = DashboardData.DashboardDatabaseOpen("tblSMDashboardConnection", "")
                    ' Fetched with the stored query and connection from the matched row; this path
                    ' passes 1 where both new-report paths pass 10.
                    dtReportData = DashboardData.GetDashboardData(dsDashboard, strDataSource, strConnectionName, 1, "Setting", True)
                    dtReportData.TableName = "Query"
                    xtraReportTemplate.DataSource = dtReportData
                    ' Clearing DataAdapter leaves the fetched table as the report's only data
                    ' source.
                    xtraReportTemplate.DataAdapter = Nothing
                    xtraReportTemplate.DataMember = "Table"

                Catch ex As Exception
                    Log.UpdateLog(ex.Message, "")
                End Try

                Me.Cursor = Cursors.WaitCursor
                Dim dsReportDesigner As New ReportDesigner
                dsReportDesigner.XrDesignMdiController.OpenReport(xtraReportTemplate)
                dsReportDesigner.Show()
                ' The designer gets the report name, query and connection after Show; the settings
                ' window stays open on this path.
                dsReportDesigner._strReportName = strReportName
                dsReportDesigner._strDataSource = strDataSource
                dsReportDesigner._strConnection = strConnectionName
                Me.Cursor = Cursors.Default

            Else
                'New version
                If cboReportTemplate.Text = "Empty Report" Then
                    ' Any other combo text keeps the Standard instance created above.
                    xtraReportTemplate = New XtraReport_Empty
                ElseIf cboReportTemplate.Text = "Standard Report" Then
                    xtraReportTemplate = New XtraReport_Standard
                ElseIf cboReportTemplate.Text = "Table Report" Then
                    xtraReportTemplate = New XtraReport_Table
                End If

                Dim dtReportDesigner1 As New ReportDesignTool(xtraReportTemplate)
                dtReportDesigner1.Report.DrawGrid = True
                dtReportDesigner1.Report.SnapToGrid = True
                dtReportDesigner1.Report.DesignerOptions.ShowDesignerHints = True
                dtReportDesigner1.Report.Landscape = False
                dtReportDesigner1.Report.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
                dtReportDesigner1.Report.Name = txtReportName.Text
                dtReportDesigner1.Report.DisplayName = txtReportName.Text

                Dim dsReport As DataSet

                dsReport = New DataSet
                dsReport = DashboardData.DashboardDatabaseOpen("tblSMDashboardConnection", "")
                ' strDataSource and strConnectionName still hold the matched row's values, or
                ' empty strings when no row matched.
                dtReportData = DashboardData.GetDashboardData(dsReport, strDataSource, strConnectionName, 10, "Setting", True)
                dtReportData.TableName = "Query"
                xtraReportTemplate.DataSource = dtReportData
                xtraReportTemplate.DataAdapter = Nothing
                xtraReportTemplate.DataMember = "Table"
                ' Unlike the saved-layout path, the settings window closes before the designer is
                ' built.
                Me.Close()
                ' The flag is True only while the designer is created and shown, and is reset
                ' right after.
                DashboardData._gblnNewReport = True
                Me.Cursor = Cursors.WaitCursor
                Dim dtReportDesigner As New ReportDesigner
                dtReportDesigner.XrDesignMdiController.OpenReport(xtraReportTemplate)
                ' The Field List dock panel is opened for a new report; the saved-layout path does
                ' not open it.
                dtReportDesigner.XrDesignDockManager(DesignDockPanelType.FieldList).Show()
                dtReportDesigner.Show()
                dtReportDesigner._strReportName = strReportName
                dtReportDesigner._strDataSource = strDataSource
                dtReportDesigner._strConnection = strConnectionName
                Me.Cursor = Cursors.Default
                DashboardData._gblnNewReport = False
                dtReportDesigner.BringToFront()

            End If

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the report and it's settings from the database.  To restore this report
    ''' you will need to create a new report settings of the same name with the proper
    ''' information to connect to the database where the report tables are stored.
    ''' </summary>
    Private Sub btnDelete_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDelete.ItemClick

        Dim strReportName As String = txtReportName.EditValue
        Dim blnComplete As Boolean = False

        ' Button2 (No) is the default, so pressing Enter cancels the delete.
        Beep()
        If MessageBox.Show("Warning! You are about to Permanently Delete the '" & strReportName & "' Report.  " & _
                           "All your settings for this Report will be lost if you delete it." & ControlChars.NewLine & ControlChars.NewLine & _
                           "Are you sure you want to delete this Report?", "Delete Report", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Try
                Dim drCurrent As DataRow
                Dim drFilter As DataRow

                ' dsReport must already hold both tblSMReport and tblSMReportFilter. Matching
                ' escapes quotes the same way as the designer lookup; the first matching report
                ' row and all of its filter rows are marked.
                For Each drCurrent In dsReport.Tables("tblSMReport").Select("strReportName = '" & Replace(txtReportName.Text, "'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'")
                    drCurrent.Delete()
                    Exit For
                Next

                For Each drFilter In dsReport.Tables("tblSMReportFilter").Select("strReportName = '" & Replace(txtReportName.Text, "'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'")
                    drFilter.Delete()
                Next

                ' Delete only marks the rows; ReportDatabaseSave with "ALL" is what writes both
                ' removals.
                DashboardData.ReportDatabaseSave(dsReport, "ALL")

                ' Reached only after a successful save; a failure skips the flag reset and leaves
                ' the window open.
                Dirty.IsDataSaved = False
                Dirty.IsDirty = False
                Me.Close()

            Catch ex As Exception
                Log.UpdateLog(ex.Message, "")
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Revert all unsaved changes to report settings using the database version of the data.
    ''' </summary>
    Private Sub btnUndo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnUndo.ItemClick
        ' Reloads the stored settings into the controls, dropping any edits not yet saved.
        Call GetReportSettingData()
    End Sub

    ''' <summary>
    ''' Closes report settings and returns to the previous screen/form.
    ''' </summary>
    Private Sub btnClose_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClose.ItemClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Renames the report.  It is renamed in the database and in all other screens that
    ''' have data pointing to the report.
    ''' </summary>
    Private Sub btnRename_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRename.ItemClick
        Try
            ' Current edits are written through the Save handler before the rename form is opened.
            Call btnSave_ItemClick(Nothing, Nothing)

            ' The second OpenForm call, with False as its last argument, runs only when the first
            ' returns True.
            If DashboardLoad.OpenForm(ReportRename, True, True) Then
                DashboardLoad.OpenForm(ReportRename, True, False)
            End If

            ReportRename.txtOriginalReportName.Text = txtReportName.Text
            ' The suggested name appends "_NEW", e.g. "Sales" becomes "Sales_NEW", and it is
            ' selected so typing replaces it.
            ReportRename.txtNewReportName.Text = txtReportName.Text & "_NEW"
            ReportRename.txtNewReportName.SelectAll()
            ReportRename.txtNewReportName.Focus()

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Duplicates the report settings and saves a new report with the same name except
    ''' that it is suffixed with "_NEW" the original name is left the same and remains
    ''' unchanged.
    ''' </summary>
    Private Sub btnDuplicate_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDuplicate.ItemClick
        Try
            ' Current edits are saved first, and the duplicate form is then opened the same way as
            ' the rename form.
            Call btnSave_ItemClick(Nothing, Nothing)

            If DashboardLoad.OpenForm(ReportDuplicate, True, True) Then
                DashboardLoad.OpenForm(ReportDuplicate, True, False)
            End If

            ReportDuplicate.txtOriginalReportName.Text = txtReportName.Text
            ' Same "_NEW" suggestion as rename, selected for immediate overtyping.
            ReportDuplicate.txtNewReportName.Text = txtReportName.Text & "_NEW"
            ReportDuplicate.txtNewReportName.SelectAll()
            ReportDuplicate.txtNewReportName.Focus()

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Imports a report saved as a .drp file, specifically this import assumes that it is a
    ''' report settings file.
    ''' </summary>
    Private Sub btnImport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnImport.ItemClick
        Try
            Dim dlgOpen As New OpenFileDialog()
            dlgOpen.Title = "Import Dashboard Report"
            dlgOpen.Filter = "iGuide Report (*.drp)|*.drp|All files (*.*)|*.*"
            dlgOpen.FilterIndex = 1
            dlgOpen.RestoreDirectory = True
            ' The dialog starts in the application folder and restores the working directory when
            ' closed.
            dlgOpen.InitialDirectory = My.Application.Info.DirectoryPath
            If dlgOpen.ShowDialog() = Windows.Forms.DialogResult.OK Then

                ' The import form is opened only after a file is chosen; cancelling the dialog
                ' does nothing.
                If DashboardLoad.OpenForm(ReportImport, True, True) Then
                    DashboardLoad.OpenForm(ReportImport, True, False)
                End If
                ReportImport.strReportFile = dlgOpen.FileName
                ' The last four characters are trimmed as the extension, e.g. "Sales.drp" gives
                ' "Sales"; a file picked through "All files" also loses its last four characters.
                ReportImport.txtReportName.Text = dlgOpen.SafeFileName.Remove(dlgOpen.SafeFileName.Length - 4)

            End If
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
            ' Import errors are both logged and shown to the user, unlike most handlers here.
            MsgBox("There was an error importing the selected report." & ControlChars.NewLine & ControlChars.NewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Exports a report settings file to be shared with users of a different environment.  This
    ''' allows you to build a report in the source environment then export it and import it into a new
    ''' environment.  The report data is not shared this is merely used to easily move a report
    ''' to a different environment.
    ''' </summary>
    Private Sub btnExport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExport.ItemClick
        Try
            ' Unsaved edits are written first; the export is then looked up by the report name
            ' alone.
            Call btnSave_ItemClick(Nothing, Nothing)
            Reports.ExportReport(txtReportName.Text, True)
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Settings are saved and then the report designer is launched automatically.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            Dim blnEditQuery As Boolean = False
            ' Checks run in order name, connection, group, query; the first empty one beeps,
            ' explains and stops without saving.
            If txtReportName.Text.Length = 0 Then
                Beep()
                MsgBox("You must enter a Report Name before you can save the Report.", vbOKOnly, "Report Name Required")
                Exit Sub
            ElseIf cboConnectionName.Text.Length = 0 Then
                Beep()
                MsgBox("You must select a Connection before you can save the Report.", vbOKOnly, "Select Connection")
                Exit Sub
            ElseIf cboGroup.Text.Length = 0 Then
                Beep()
                MsgBox("You must select a Report Group before you can save the Report.", vbOKOnly, "Select Group")
                Exit Sub
            ElseIf cboDataSource.Text.Length = 0 Then
                Beep()
                MsgBox("You must enter a valid Query before you can save the Report.", vbOKOnly, "Enter Query")
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            ' A failed test does not block saving: Yes returns to the form to edit the query,
            ' while No saves anyway but skips the designer.
            If DashboardData.TestConnection(cboConnectionName.Text, cboDataSource.Text, False) = False Then
                Beep()
                Me.Cursor = Cursors.Default
                Select Case MessageBox.Show("Warning! The Query you entered does not appear to be valid against the Connection you selected." & ControlChars.NewLine & ControlChars.NewLine & _
                                            "Do you want to edit the query before saving the report?", "Invalid Query", _
                                            MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Case Windows.Forms.DialogResult.Yes
                        Exit Sub
                    Case Windows.Forms.DialogResult.No
                        blnEditQuery = True
                End Select
            End If
            ' The cursor is reset here as well, since the test may pass without reaching the
            ' dialog.
            Me.Cursor = Cursors.Default

            ' Clearing the saved flag before saving makes the IsDataSaved check below reflect only
            ' this save.
            DashboardData._gblnNewReport = True
            Dirty.SetDataSaved(False)
            Call btnSave_ItemClick(Nothing, Nothing)
            ' A refused save (e.g. a duplicate name) keeps this window open for another name.
            If Not Dirty.IsDataSaved Then Exit Sub

            ' Reached when the user chose to save an untested query: the window closes with no
            ' designer.
            If blnEditQuery = True Then
                Me.Cursor = Cursors.Default
                Me.Close()
                Exit Sub
            End If

            Dim dsReportData As DataSet
            Dim dtReportData As DataTable
            ' No fallback template here: combo text other than the three names leaves this
            ' Nothing.
            Dim xtraReportTemplate As XtraReport = Nothing
            Dim strConnectionName As String = cboConnectionName.Text
            Dim strDataSource As String = cboDataSource.Text

            If cboReportTemplate.Text = "Empty Report" Then
                xtraReportTemplate = New XtraReport_Empty
            ElseIf cboReportTemplate.Text = "Standard Report" Then
                xtraReportTemplate = New XtraReport_Standard
            ElseIf cboReportTemplate.Text = "Table Report" Then
                xtraReportTemplate = New XtraReport_Table
            End If

            Dim dtReportDesigner1 As New ReportDesignTool(xtraReportTemplate)
            dtReportDesigner1.Report.DrawGrid = True
            dtReportDesigner1.Report.SnapToGrid = True
            dtReportDesigner1.Report.DesignerOptions.ShowDesignerHints = True
            dtReportDesigner1.Report.Landscape = False
            dtReportDesigner1.Report.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
            dtReportDesigner1.Report.Name = txtReportName.Text
            dtReportDesigner1.Report.DisplayName = txtReportName.Text

            dsReportData = New DataSet
            dsReportData = DashboardData.DashboardDatabaseOpen("tblSMDashboardConnection", "")
            ' Data is fetched with the values in the combos, not from a stored row, passing 10 as
            ' in the designer button's new path.
            dtReportData = DashboardData.GetDashboardData(dsReportData, strDataSource, strConnectionName, 10, "Setting", True)
            dtReportData.TableName = "Query"
            xtraReportTemplate.DataSource = dtReportData
            xtraReportTemplate.DataAdapter = Nothing
            xtraReportTemplate.DataMember = "Table"
            ' The settings window closes before the designer is built, as in the designer button's
            ' new-report path.
            Me.Close()
            DashboardData._gblnNewReport = True
            Me.Cursor = Cursors.WaitCursor
            Dim dtReportDesigner As New ReportDesigner
            dtReportDesigner.XrDesignMdiController.OpenReport(xtraReportTemplate)
            dtReportDesigner.XrDesignDockManager(DesignDockPanelType.FieldList).Show()
            dtReportDesigner.Show()
            ' The template's Name was set from txtReportName above, so the designer receives that
            ' same name.
            dtReportDesigner._strReportName = xtraReportTemplate.Name
            dtReportDesigner._strDataSource = strDataSource
            dtReportDesigner._strConnection = strConnectionName
            Me.Cursor = Cursors.Default
            DashboardData._gblnNewReport = False
            dtReportDesigner.BringToFront()

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        Try
            Dim strQuery As String = CStr(cboDataSource.EditValue)

            ' The match is case-sensitive and needs a space on each side, so only a lowercase " as
            ' " raises this warning; it is advisory and the test still runs.
            If strQuery.Contains(" as ") = True Then
                Beep()
                MessageBox.Show("Warning! It appears you are using a column Alias for one of more columns in this query." & ControlChars.NewLine & ControlChars.NewLine & _
                                    "Ex: dtmDate AS 'Order Date'" & ControlChars.NewLine & ControlChars.NewLine & _
                                    "Keep in mind that you cannot use an Alias for any filtering in the Filters grid.  If you plan to filter on one " & _
                                    "or more columns that have an Alias please make sure you manually type in the original column name instead or it " & _
                                    "will not work.", "Column Alias Warning", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            End If

            Me.Cursor = Cursors.WaitCursor
            ' Passes True as the last argument where btnOk passes False, and its result is not
            ' used here.
            DashboardData.TestConnection(cboConnectionName.Text, cboDataSource.Text, True)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Toolbar route to the same query test as the form button.
    ''' </summary>
    Private Sub btnTestQuery_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTestQuery.ItemClick
        Call btnTest_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Closes report settings without building/running the report.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Nothing is saved; the window just closes.
        Me.Close()
    End Sub
End Class
