Imports System
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraBars
Imports System.IO
Imports DevExpress.XtraReports.UserDesigner
Imports DevExpress.XtraReports.Design
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Data
Imports DevExpress.XtraReports.UI.PivotGrid
Imports DevExpress.XtraPivotGrid
Imports System.Security.Permissions
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class ReportDesigner
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Import opens a loaded report through this controller on a newly created ReportDesigner, not
    ''' on the current window.
    ''' </summary>
    Friend WithEvents XrDesignMdiController As DevExpress.XtraReports.UserDesigner.XRDesignMdiController
    ''' <summary>
    ''' Export takes the report to save from this panel.
    ''' </summary>
    Private _DesignPanel As DevExpress.XtraReports.UserDesigner.XRDesignPanel


#Region "Designer Import/Export Rel 13"

    Private Sub btnImportReport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnImportReport.ItemClick
        ' The report starts empty and only receives a layout once the dialog returns OK;
        ' cancelling simply discards it.
        Dim xrReport As New XtraReport()
        'Call the OpenFileDialog.
        Dim FILE_NAME As String = ""
        Dim dlgOpenFile As New System.Windows.Forms.OpenFileDialog()
        'Windows open file dialog
        dlgOpenFile.Title = "Import Report Template"
        dlgOpenFile.Filter = "Report Template (*.repx)|*.repx|All files (*.*)|*.*"
        dlgOpenFile.FilterIndex = 1
        dlgOpenFile.RestoreDirectory = True
        ' Import starts browsing in the application folder, while export starts in the process's
        ' current directory.
        dlgOpenFile.InitialDirectory = My.Application.Info.DirectoryPath
        dlgOpenFile.FileName = "Report.repx"
        If dlgOpenFile.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            FILE_NAME = dlgOpenFile.FileName
            xrReport.LoadLayout(FILE_NAME)
            ' The design tool wraps xrReport itself, so the grid, hint, orientation, script
            ' language and name settings below change the same report that is opened later.
            Dim _DesignTool As DevExpress.XtraReports.UI.ReportDesignTool = _
                 New DevExpress.XtraReports.UI.ReportDesignTool(xrReport)
            _DesignTool.Report.DrawGrid = True
            _DesignTool.Report.SnapToGrid = True
            _DesignTool.Report.DesignerOptions.ShowDesignerHints = True
            ' Forcing portrait here overrides whatever orientation the template file carried.
            _DesignTool.Report.Landscape = False
            _DesignTool.Report.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
            _DesignTool.Report.Name = _strReportName
            ' Binding to dashboard data is best effort: any failure is logged and the report still
            ' opens, just without this data source.
            Try
                Dim dsDashboard As New DataSet
                Dim dtCategory As DataTable
                dsDashboard = DashboardData.DashboardDatabaseOpen("tblSMDashboardConnection", "")
                dtCategory = DashboardData.GetDashboardData(dsDashboard, _strDataSource, _strConnection, 1, "Setting", True)
                dtCategory.TableName = "Query"

                xrReport.DataSource = dtCategory
                xrReport.DataAdapter = Nothing
                xrReport.DataMember = "Table"

            Catch ex As Exception

                Log.UpdateLog(ex.Message, "")
            Finally

            End Try


            ' The wait cursor covers only creating the second designer and opening the report in
            ' it.
            Me.Cursor = Cursors.WaitCursor

            Dim designer As ReportDesigner = New ReportDesigner
            designer.XrDesignMdiController.OpenReport(xrReport)
            designer.Show()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub btnExportReport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExportReport.ItemClick
        Dim FILE_NAME As String = ""
        Dim dlgSaveFile As New System.Windows.Forms.SaveFileDialog()
        'Windows save file dialog
        dlgSaveFile.Title = "Export Report Template"
        dlgSaveFile.Filter = "Report Template (*.repx)|*.repx|All files (*.*)|*.*"
        dlgSaveFile.FilterIndex = 1
        dlgSaveFile.RestoreDirectory = True
        dlgSaveFile.InitialDirectory = System.Environment.CurrentDirectory
        dlgSaveFile.FileName = "Report.repx"

        'Show the save Report Template file dialog
        If dlgSaveFile.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            FILE_NAME = dlgSaveFile.FileName

            Dim exRpt As DevExpress.XtraReports.UI.XtraReport
            exRpt = _DesignPanel.Report
            exRpt.SaveLayout(FILE_NAME)
        End If
    End Sub
#End Region

#Region "Save Command Handler"
    Public Class SaveCommandHandler
        Implements ICommandHandler
        Private panel As XRDesignPanel

        Public Sub New(ByVal panel As XRDesignPanel)
            Me.panel = panel
        End Sub
        Public Overridable Sub HandleCommand(ByVal command As ReportCommand, ByVal args() As Object, ByRef handled As Boolean) Implements ICommandHandler.HandleCommand
            If Not CanHandleCommand(command) Then
                Return
            End If
            ' Setting handled to True with no further work makes these commands end here, so the
            ' designer's built-in save and closing handling is skipped.
            handled = True
        End Sub

        Public Overridable Function CanHandleCommand(ByVal command As ReportCommand) As Boolean Implements ICommandHandler.CanHandleCommand
            If ReportCommand.SaveFile = command OrElse ReportCommand.SaveFileAs = command OrElse ReportCommand.Closing = command Then
                Return True
            End If
            Return False
        End Function
    End Class
#End Region

End Class
