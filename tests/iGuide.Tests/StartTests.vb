Imports System.Windows.Forms

' The start (Dashboard_Load, Login) and the main window's About and Close.
Public Class StartTests
    ''' <summary>
    ''' The program writes iGuide.log in the test output folder, and the whole file is read back
    ''' each time.
    ''' </summary>
    Private Shared Function LogText() As String
        Return File.ReadAllText(strDir & "/iGuide.log")
    End Function

    ''' <summary>
    ''' The login is shown before its fields are filled, and left open for the caller to press OK.
    ''' </summary>
    Private Shared Function NewLogin(strUser As String, strPassword As String) As Login
        Dim fLogin As New Login
        fLogin.Show()
        fLogin.txtUserName.Text = strUser
        fLogin.txtPassword.Text = strPassword
        Return fLogin
    End Function

    ''' <summary>
    ''' With the login shown and no one logged in, Show runs the start. It backs up Dashboard.ddb
    ''' under Backup and the version number, writes the log header and shows the login. Cancel ends
    ''' the start and disposes the window.
    ''' </summary>
    <Fact>
    Public Sub Start_BacksUpWritesTheLogHeaderAndEndsWhenLoginIsCancelled()
        NewDashboard(False)
        ' The Backup folder is removed so that the File.Exists check proves this start made it.
        If Directory.Exists(strDir & "/Backup") Then Directory.Delete(strDir & "/Backup", True)
        DashboardLoad._gblnShowLogin = True
        DashboardLoad._gblnLogin = False
        Dim frm = MainWindow()
        Dim captions = Answering(DialogResult.Cancel, AddressOf frm.Show)
        Assert.Contains("iGuide by braneTra™", captions)
        Assert.True(File.Exists(strDir & "/Backup/" & Version.VersionNumber() & "/Dashboard.ddb"))
        Assert.Contains("########## iGuide Started", LogText())
        Assert.True(frm.IsDisposed)
    End Sub

    ''' <summary>
    ''' With no Dashboard.ddb and _gblnNewDatabase set, logging in as demo creates the database and
    ''' asks about sample data. Yes gives demo sample panels and makes demo the default user.
    ''' </summary>
    <Fact>
    Public Sub Login_DemoOnAFreshMachineCreatesTheDatabaseWithSamplePanels()
        File.Delete(strDashboard)
        DashboardData._gblnNewDatabase = True
        DashboardLoad._gblnLogin = False
        Dim fLogin = NewLogin("demo", "demo")
        Dim captions = Answering(DialogResult.Yes, AddressOf fLogin.btnOk.PerformClick)
        Assert.Contains("Add Sample Data", captions)
        Assert.True(DashboardLoad._gblnLogin)
        Dim ds = DashboardData.DashboardDatabaseOpen("ALL")
        Assert.NotEmpty(ds.Tables("tblSMDashboardPanelUser").Select("strUserName = 'demo'"))
        Assert.Equal("demo", ds.Tables("tblSMDashboardSetting").Rows(0)("strDefaultUser"))
        ' A further new user who takes the sample data gets its settings, its panels and one MySQL connection.
        DashboardData._gstrUserName = "bob"
        AccessData.AddNewUserData(True)
        DashboardData._gstrUserName = "demo"
        Assert.Equal(1, AccessData.GetDefaultValue("SELECT Count(*) AS n FROM tblSMDashboardConnection WHERE strUserName = 'bob' AND strConnectionName = 'MySQL'"))
        Assert.Equal(1, AccessData.GetDefaultValue("SELECT Count(*) AS n FROM tblSMDashboardSetting WHERE strUserName = 'bob'"))
        Assert.True(AccessData.GetDefaultValue("SELECT Count(*) AS n FROM tblSMDashboardPanelUser WHERE strUserName = 'bob'") > 0)
        ' The flag is shared state, so it is put back to False for the tests that follow.
        DashboardData._gblnNewDatabase = False
    End Sub

    <Fact>
    Public Sub Login_RefusesAnEmptyUserAnEmptyPasswordAndAnotherUsersWrongPasswordOffline()
        NewDashboard(False)
        ' Each case gives the user name, the password and the caption expected. The database is
        ' new, with no sample panels, and bob is not its user.
        For Each test In {({"", "x", "No User Name Entered"}), ({"demo", "", "No Password Entered"}), ({"bob", "wrong", "Login Error"})}
            DashboardLoad._gblnLogin = False
            Dim fLogin = NewLogin(test(0), test(1))
            Dim captions = Answering(DialogResult.No, AddressOf fLogin.btnOk.PerformClick)
            Assert.Contains(test(2), captions)
            ' A refusal leaves _gblnLogin False and the login still on screen.
            Assert.False(DashboardLoad._gblnLogin)
            Assert.True(fLogin.Visible)
            fLogin.Close()
        Next
    End Sub

    ''' <summary>
    ''' With no login, the title is the program name followed by Version.VersionNumber. Close saves,
    ''' disposes the window and ends the log with "iGuide Closed".
    ''' </summary>
    <Fact>
    Public Sub MainWindow_ShowsTheVersionOpensAboutAndCloseSavesAndEnds()
        NewDashboard(True)
        DashboardLoad._gblnShowLogin = False
        Dim frm = MainWindow()
        frm.Show()
        Assert.Equal("iGuide by braneTra™ - " & Version.VersionNumber(), frm.Text)
        Assert.Contains("About iGuide", Answering(DialogResult.OK, Sub() frm.btnAbout.PerformClick()))
        frm.btnClose.PerformClick()
        Assert.True(frm.IsDisposed)
        Assert.EndsWith("iGuide Closed", LogText().TrimEnd())
    End Sub
End Class
