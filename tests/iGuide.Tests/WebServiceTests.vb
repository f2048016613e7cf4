Imports iGuideServices
Imports System.Windows.Forms

Public Class WebServiceTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new instance for each test, so each test gets its own upload folder, and the
    ''' constructor and Dispose run around it.
    ''' </summary>
    Private ReadOnly _Folder As String = Path.Combine(Path.GetTempPath(), "iGuideUploads" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The service listens on port 8732, the port in both addresses the constructor sets.
    ''' </summary>
    Private ReadOnly _Service As New SoapService(8732, _Folder)

    Public Sub New()
        ' What a run's iGuide.exe.config does: point both service addresses at the stand-in.
        iGuide.My.MySettings.Default("Dashboard_BCDashboard_ValidateDashboard") = "http://127.0.0.1:8732/Dashboard/validatedashboard.asmx"
        iGuide.My.MySettings.Default("iGuide_BCDashboardPanel_DashboardUploadPanel") = "http://127.0.0.1:8732/Dashboard/DashboardUploadPanel.asmx"
    End Sub

    ''' <summary>
    ''' Stops the service and then deletes the upload folder together with its files.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        _Service.Stop()
        Directory.Delete(_Folder, True)
    End Sub

    <Fact>
    Public Sub LicenceValidation_IsRefusedWithAnExceptionRowAndNoPanels()
        ' The licence check is refused: HasException is set, the message contains "refuses" and no
        ' licence is given.
        Dim ws As New WebService.DashBoardWS("demo", "demo", "001122334455", True)
        Assert.True(ws.DashboardEntities.HasException)
        Assert.Contains("refuses", ws.DashboardEntities.GetException)
        Assert.Equal("", ws.DashboardEntities.UserLicense)
    End Sub

    <Fact>
    Public Sub ForgotPassword_AnswersWithAnErrorString()
        ' Login's link shows the answer as an error only when it contains "error".
        Assert.Contains("error", WebService.DashBoardWS.EmailPassword("demo")(0))
    End Sub

    <Fact>
    Public Sub PanelSettingUpload_TheStandInHoldsThePanelFile()
        ' The upload sends the sample panel, which needs a dashboard with sample panels.
        NewDashboard(True)
        DashboardData._gstrPanel = "SAMPLE Top Customers"
        Dim frm As New PanelSetting
        frm.Show()
        Answering(DialogResult.Yes, Sub() frm.btnUpload.PerformClick())
        frm.Close()
        Dim ds As New DataSet
        ' The service stores the upload under the panel name with no extension. The file is read
        ' as DataSet XML.
        ds.ReadXml(Path.Combine(_Folder, "SAMPLE Top Customers"))
        Assert.Equal("SAMPLE Top Customers", ds.Tables("tblSMDashboardPanel").Rows(0)("strPanelName"))
        ' The bytes of the exported file, no more.
        Assert.Equal(File.ReadAllBytes(Functions.ExportPanel("SAMPLE Top Customers", False)), File.ReadAllBytes(Path.Combine(_Folder, "SAMPLE Top Customers")))
    End Sub

    <Fact>
    Public Sub PanelListDownload_IsRefusedAndAddsNoPanel()
        NewDashboard(True)
        ' The panel count before the download, compared with the count after it.
        Dim intPanels As Integer = CInt(AccessData.GetDefaultValue("SELECT Count(*) FROM tblSMDashboardPanel"))
        Dim frm As New PanelList
        frm.Show()
        Answering(DialogResult.Yes, Sub() frm.btnDownloadPanels.PerformClick())
        frm.Close()
        Assert.Equal(intPanels, CInt(AccessData.GetDefaultValue("SELECT Count(*) FROM tblSMDashboardPanel")))
    End Sub

    <Fact>
    Public Sub UploadPanel_StoresTheFileAndUpdatePanelFindsIt()
        ' Each call returns an array whose first item is the result. UpdatePanel finds only a file
        ' that was uploaded and answers "Error" for any other.
        Dim pnl As New WebService.DashboardPanel
        Assert.Equal("Success", pnl.UploadPanel("My Panel.dbp", {1, 2, 3})(0))
        Assert.Equal(New Byte() {1, 2, 3}, File.ReadAllBytes(Path.Combine(_Folder, "My Panel.dbp")))
        Assert.Equal("Success", pnl.UpdatePanel("My Panel", "My Panel.dbp")(0))
        Assert.Equal("Error", pnl.UpdatePanel("Other", "Other.dbp")(0))
    End Sub
End Class
