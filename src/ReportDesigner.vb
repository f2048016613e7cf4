Imports DevExpress.XtraReports.UserDesigner
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Imports DevExpress.XtraBars


Partial Public Class ReportDesigner
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim blnPreviewWarning As Boolean = False
    Public _strReportName As String = ""
    Public _strDataSource As String = ""
    Public _strConnection As String = ""
    ''' <summary>The layout the report had stored when this designer opened (DBNull for none).</summary>
    Dim _objStoredLayout As Object = DBNull.Value
    ''' <summary>The template a new report's designer opened with (_gblnNewReport is raised while it is
    ''' shown, and no layout is stored yet).</summary>
    Dim _bytTemplate() As Byte

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Skip on finalizer calls, where managed objects may already be collected; components
        ' stays Nothing if the designer created none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always runs so the base form releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Takes the design panel that XrDesignMdiController opened for the report, registers the
    ''' file's SaveCommandHandler on it and keeps the layout stored for the report (every caller
    ''' names the report after it).
    ''' </summary>
    Private Sub ReportDesigner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _DesignPanel = XrDesignMdiController.ActiveDesignPanel
        If _DesignPanel IsNot Nothing Then _DesignPanel.AddCommandHandler(New SaveCommandHandler(_DesignPanel))
        If _DesignPanel Is Nothing OrElse _DesignPanel.Report Is Nothing Then Exit Sub
        For Each row As DataRow In DashboardData.ReportDatabaseOpen("tblSMReport").Tables("tblSMReport").Select("strReportName = '" & Replace(_DesignPanel.Report.Name, "'", "''") & "'")
            _objStoredLayout = row("oleReport")
            Exit For
        Next
        If DashboardData._gblnNewReport AndAlso If(TryCast(_objStoredLayout, Byte()), New Byte() {}).Length <= 1 Then
            Dim ms As New System.IO.MemoryStream
            _DesignPanel.Report.SaveLayout(ms)
            _bytTemplate = ms.ToArray
        End If
    End Sub

    ''' <summary>
    ''' Stores the designed layout in tblSMReport.oleReport (with dtmDateModified and strSize) of the
    ''' user's report being edited; the report's own Name when no caller set _strReportName. A layout
    ''' equal to the one stored when this designer opened is not stored again, nor a new report's
    ''' unchanged template over a layout stored meanwhile, so closing an unchanged designer keeps
    ''' what another designer (an import) stored.
    ''' </summary>
    Private Sub ReportDesigner_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If _DesignPanel Is Nothing OrElse _DesignPanel.Report Is Nothing Then Exit Sub
            Dim strReport As String = If(_strReportName <> "", _strReportName, _DesignPanel.Report.Name)
            Dim ds As DataSet = DashboardData.ReportDatabaseOpen("tblSMReport")
            Dim rows() As DataRow = ds.Tables("tblSMReport").Select("strReportName = '" & Replace(strReport, "'", "''") & "'")
            If rows.Length = 0 Then Exit Sub
            Dim ms As New System.IO.MemoryStream
            _DesignPanel.Report.SaveLayout(ms)
            Dim bytLayout() As Byte = ms.ToArray
            If TypeOf _objStoredLayout Is Byte() AndAlso bytLayout.SequenceEqual(CType(_objStoredLayout, Byte())) Then Exit Sub
            If _bytTemplate IsNot Nothing AndAlso bytLayout.SequenceEqual(_bytTemplate) AndAlso TryCast(rows(0)("oleReport"), Byte())?.Length > 1 Then Exit Sub
            rows(0)("oleReport") = bytLayout
            rows(0)("dtmDateModified") = Now
            rows(0)("strSize") = CStr(Math.Ceiling(ms.Length / 1024)) & " KB"
            DashboardData.ReportDatabaseSave(ds, "tblSMReport")
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

End Class
