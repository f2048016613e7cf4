Imports System.Xml
Imports System.Text
Imports System.Security
Imports System.Security.Cryptography
Imports DevExpress.Utils
Imports System.Drawing

Imports DevExpress.XtraEditors

Imports System.Collections.Generic

''' <summary>
''' Handles the login dialog by checking the entered credentials in one of three ways. A lowercase
''' demo/demo entry uses a trial timeout, a live connection validates against the web service, and
''' offline entries are compared with the stored default user and decrypted password. Each route
''' ends in a day count that decides whether the application quits, warns or proceeds. On success
''' the Configuration globals are filled, SaveConfigurationData writes them to the signed-in user's
''' settings rows, and DashboardLoad._gblnLogin is set to True; Cancel sets it False. After a passed
''' license check the OK handler goes on to compare the running version with the service's versions
''' and may open an upgrade dialog with HTML release notes.
''' </summary>
Public Class Login

    Private _Dashboard As iGuide.WebService.DashBoardWS

    ''' <summary>
    ''' Runs when the form loads and copies saved settings into Configuration, so offline logins in
    ''' btnOk_Click have something to compare against. A failure, such as a missing table, is only
    ''' logged and the form still opens.
    ''' </summary>
    Private Sub Login_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim dtbConfiguration As New DataSet
        Try

            dtbConfiguration = DashboardData.DashboardDatabaseOpen("tblSMDashboardSetting", "")

            Dim dtbSettingsData As DataTable
            dtbSettingsData = dtbConfiguration.Tables("tblSMDashboardSetting")

            ' Only the first settings row is read because the loop exits after one pass. An empty
            ' table leaves Configuration unchanged and the user name box blank.
            For Each row In dtbSettingsData.Rows
                With row
                    If .Item("ysnRememberUserName") = True Then
                        txtUserName.Text = .Item("strDefaultUser").ToString
                    End If
                    Configuration.User = .Item("strDefaultUser").ToString
                    ' The stored password is decrypted with the same numeric key that
                    ' SaveConfigurationData passes to Crypto.Encrypt, so the two calls must stay
                    ' in step.
                    Configuration.Password = Crypto.Decrypt(.Item("strPassword").ToString, 13231)
                    Configuration.LicenseKey = .Item("strLicenseKey").ToString
                End With
                Exit For
            Next

        Catch exp As Exception
            Log.UpdateLog(exp.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Records in DashboardLoad._gblnLogin that no login took place before the form closes.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DashboardLoad._gblnLogin = False
        Close()
    End Sub

    ''' <summary>
    ''' Checks the input, prepares the local database and authenticates by one of three routes. The
    ''' result becomes a day count in intWindowsUserName, which the block further down turns into
    ''' exit, warning or success.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click

        Dim strLicenseKey As String = ""
        Dim strUserName As String = ""
        Dim strPassword As String = ""
        Dim dblLatestVersion As Double = 0
        Dim strReleaseNotes As String = ""

        Dim strMACAddress As String
        Dim intWindowsUserName As Integer
        Dim dblCurrentVersion As Double
        Dim dblAvailableVersion As Double
        Dim dblLatestAvailableVersion As Double
        Dim intPreviousReleaseCount As Integer
        Dim dtbLicenseKey As DataSet
        Dim dtbPanels As DataSet
        Dim xtrFormProgress As WaitDialogForm

        Dim InstanceService As WebService.DashBoardWS
        Dim blnUserValidated As Boolean = False
        Dim DashboardPanels As List(Of String)
        Try
            ' An empty field stops the handler before any state is touched, and focus moves to
            ' that box.
            If txtUserName.Text.Length <= 0 Then
                Beep()
                txtUserName.Focus()
                MessageBox.Show("You must enter a User Name to continue.", "No User Name Entered", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If txtPassword.Text.Length <= 0 Then
                Beep()
                txtPassword.Focus()
                MessageBox.Show("You must enter a Password to continue.", "No Password Entered", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The global user name is set before any validation because the database queries and
            ' SaveConfigurationData below filter on it.
            DashboardData._gstrUserName = txtUserName.Text
            strPassword = txtPassword.Text
            Misc.SaveUserName()

            ' A new database gets its file in the application folder plus its tables. For an
            ' existing one, a user with no settings rows is offered sample panels, and
            ' AddNewUserData is told which choice was made.
            If DashboardData._gblnNewDatabase = True Then
                If AccessData.DashboardDatabaseCreate(My.Application.Info.DirectoryPath & "\Dashboard.ddb") = True Then
                    AccessData.DashboardDatabaseCreateTables()
                End If
            Else
                Dim intNumberOfUsers As Integer = 0
                ' Single quotes are doubled so a name containing an apostrophe stays inside the
                ' SQL string literal.
                intNumberOfUsers = AccessData.GetDefaultValue("SELECT  Count(strUserName) AS intCount FROM tblSMDashboardSetting WHERE strUserName = '" & DashboardData._gstrUserName.Replace("'", "''") & "'")

                If intNumberOfUsers = 0 Then
                    If MessageBox.Show("Would you like to include some sample panels to get started?" & vbCrLf & vbCrLf & "You can easily delete the sample data at any time.", "Add Sample Data", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                        AccessData.AddNewUserData(True)
                    Else
                        AccessData.AddNewUserData(False)
                    End If
                End If
            End If
            ' Both values are lowercased, so "DEMO" or "Demo" also match. This route skips the web
            ' service and the stored password, and strLicenseKey stays empty.
            If DashboardData._gstrUserName.ToLower = "demo" And strPassword.ToLower = "demo" Then
                intWindowsUserName = Demo.TrialTimeOut()
            Else
                ' A provisional count from the key loaded at form start, normally replaced by the
                ' online or offline check that follows.
                intWindowsUserName = Registration.CheckLicenseKeyDays(Configuration.LicenseKey, True)

                xtrFormProgress = Nothing
                InstanceService = Nothing


                If (Misc.IsConnectionAvailable) Then
                    Try

                        strMACAddress = DashboardLoad.GetMacAddress()
                        xtrFormProgress = New DevExpress.Utils.WaitDialogForm("Please wait...", "Validating User", New Size(180, 60))
                        Try
                            ' The service object is built from the user name, password and this
                            ' machine's MAC address, and its DashboardEntities supply the results
                            ' read below. If construction throws, the error is shown and the
                            ' handler ends with the user still on this form.
                            InstanceService = New WebService.DashBoardWS(DashboardData._gstrUserName, strPassword, strMACAddress, True)
                        Catch ex As Exception
                            MsgBox(ex.Message, , "Connection to iGuide failed")
                            Exit Sub
                        Finally
                            ' The wait dialog is closed as soon as the constructor returns or
                            ' fails.
                            xtrFormProgress.Close()
                        End Try

                        ' A service-reported error is shown and the user is not logged in.
                        If InstanceService.DashboardEntities.HasException = True Then
                            If MessageBox.Show(InstanceService.DashboardEntities.GetException, "Login Error", MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.No Then
                                End
                            Else
                                Exit Sub
                            End If
                        End If
                        ' A deactivated account ends the whole application with End, not just this
                        ' form.
                        If InstanceService.DashboardEntities.UserInactive = True Then
                            Windows.Forms.MessageBox.Show("Your user account had been deactivated" & vbCrLf & vbCrLf & "Please contact braneTra at 800.555.0199", "Account Deactivated", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End
                        End If
                        ' From here on the user counts as validated, so later exceptions in this
                        ' block are logged but no longer stop the login.
                        blnUserValidated = True
                        strLicenseKey = InstanceService.DashboardEntities.UserLicense
                        ' Recomputes the day count from the key the service returned, so the
                        ' server's license takes precedence over the locally stored one.
                        intWindowsUserName = Registration.CheckLicenseKeyDays(strLicenseKey, True)

                        dtbPanels = New DataSet

                        Dim dtbPanelInstancesWS As DataTable = New DataTable
                        DashboardPanels = New List(Of String)()
                        Dim dtbLocalPanels As New DataSet

                        dtbPanelInstancesWS = InstanceService.DashboardEntities.Panels

                        ' Builds the list of panel names the server knows. Each row's XMLFile
                        ' bytes are decoded as UTF-8, parsed and read into a DataSet, and the
                        ' first row of the first table supplies strPanelName. Rows with no XML are
                        ' skipped, and a row that fails is logged without stopping the loop.
                        If dtbPanelInstancesWS.Rows.Count > 0 Then
                            For Each rowPanel As DataRow In dtbPanelInstancesWS.Rows

                                Try
                                    Dim PanelDataXml As XmlDocument = New XmlDocument()
                                    Dim XmlData As String

                                    If Not rowPanel("XMLFile") Is DBNull.Value Then
                                        XmlData = Encoding.UTF8.GetString(CType(rowPanel("XMLFile"), Byte()))
                                        PanelDataXml.LoadXml(XmlData)

                                    Else
                                        Continue For
                                    End If

                                    dtbPanels = New DataSet
                                    dtbPanels.ReadXml(New XmlNodeReader(PanelDataXml))

                                    If dtbPanels Is Nothing Then Continue For
                                    If dtbPanels.Tables(0).Rows.Count <= 0 Then Continue For

                                    DashboardPanels.Add(dtbPanels.Tables(0).Rows(0)("strPanelName"))
                                Catch ex As Exception
                                    Log.UpdateLog(ex.Message, "")
                                End Try

                            Next
                        End If

                        ' Fiscal year start and version data come from the service.
                        ' SaveConfigurationData persists the fiscal values, and the version values
                        ' drive the upgrade check at the end of this handler.
                        Configuration.FiscalYearMonth = InstanceService.DashboardEntities.FiscalYearMonth
                        Configuration.FiscalYearDay = InstanceService.DashboardEntities.FiscalYearDay

                        Configuration.LatestAvailableVersion = InstanceService.DashboardEntities.DashboardLatestVersion
                        Configuration.DashboardVersions = InstanceService.DashboardEntities.DashboardVersions

                        '-- Remove older System Panels in iGuide Local Database that are not in the Web Database. --
                        dtbLocalPanels = DashboardData.DashboardDatabaseOpen("tblSMDashboardPanel", "")

                        ' Only this user's System panels are checked, and any whose name is
                        ' missing from the server list is deleted. Example: local System panels A
                        ' and B with server list A deletes B; panels of other types or users are
                        ' left alone.
                        For Each row As DataRow In dtbLocalPanels.Tables("tblSMDashboardPanel").Select("strPanelType = 'System' AND strUserName = '" & DashboardData._gstrUserName.Replace("'", "''") & "'")
                            If Not DashboardPanels.Contains(row.Item("strPanelName")) Then
                                row.Delete()
                            End If
                        Next

                        ' The edited table, with deletions marked, is handed to
                        ' DashboardDatabaseSave.
                        DashboardData.DashboardDatabaseSave(dtbLocalPanels, "tblSMDashboardPanel")


                    Catch ex As Exception
                        Log.UpdateLog(ex.Message, "")
                        ' A failure before blnUserValidated was set ends the handler with no
                        ' login. A failure after it falls through to the license check with the
                        ' values already gathered.
                        If Not blnUserValidated Then
                            Exit Sub
                        End If
                    Finally
                        xtrFormProgress.Close()
                    End Try
                Else
                    ' Offline, the entry must match, case-sensitively, the default user and
                    ' decrypted password loaded in Login_Load. Only the user last saved as default
                    ' can log in without a connection.
                    If strPassword <> Configuration.Password Or _
                        DashboardData._gstrUserName <> Configuration.User Then
                        Beep()
                        MessageBox.Show("Invalid User Name or Password", "Login Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    Else
                        dtbLicenseKey = DashboardData.DashboardDatabaseOpen("ALL", "")

                        ' The license key and fiscal year come from this user's settings rows. If
                        ' several match the last wins, and if none match strLicenseKey stays
                        ' empty.
                        For Each row As DataRow In dtbLicenseKey.Tables("tblSMDashboardSetting").Select("strUserName = '" & DashboardData._gstrUserName.Replace("'", "''") & "'")
                            strLicenseKey = row.Item("strLicenseKey")
                            Configuration.FiscalYearMonth = row.Item("intFiscalYearMonth")
                            Configuration.FiscalYearDay = row.Item("intFiscalYearDay")
                        Next
                        intWindowsUserName = Registration.CheckLicenseKeyDays(strLicenseKey, True)
                    End If
                End If
            End If

            ' Zero or less ends the application after reporting the expiry; for example, -3 gives
            ' "expired 3 day(s) ago". A count of 1 to 4 shows a warning and then logs in as
            ' normal, and 5 or more logs in silently.
            If intWindowsUserName <= 0 Then
                Log.UpdateLog("iGuide License Key Expired " & (-1 * intWindowsUserName) & " day(s) ago.", "")
                Beep()
                MessageBox.Show("Your iGuide License Key has expired " & (-1 * intWindowsUserName) & " day(s) ago." & vbCrLf & vbCrLf & "Please contact braneTra at 800.555.0199 to update your license key.", "License Key Expired", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End
            ElseIf intWindowsUserName <= 4 Then
                Log.UpdateLog("iGuide is about to Expire in " & intWindowsUserName & " day(s).", "")
                Beep()
                MessageBox.Show("Your iGuide License Key will expire in " & intWindowsUserName & " day(s)." & vbCrLf & vbCrLf & "Please contact braneTra at 800.555.0199 to update your license key.", "License Key Notice", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Configuration takes the entered credentials and the key found above before
                ' SaveConfigurationData writes them.
                Configuration.User = DashboardData._gstrUserName
                Configuration.Password = strPassword
                Configuration.LicenseKey = strLicenseKey

                SaveConfigurationData()
                ' Close does not end this handler, so after a successful login execution continues
                ' into the version check below.
                DashboardLoad._gblnLogin = True
                Close()
            Else
                Configuration.User = DashboardData._gstrUserName
                Configuration.Password = strPassword
                Configuration.LicenseKey = strLicenseKey

                SaveConfigurationData()
                DashboardLoad._gblnLogin = True
                Close()
            End If

            dblCurrentVersion = Version.VersionNumber
            dblLatestAvailableVersion = Configuration.LatestAvailableVersion

            intPreviousReleaseCount = 0
            ' Every version row newer than the running build counts toward intPreviousReleaseCount
            ' and appends its notes (column 2) to _gstrReleaseNotes; column 0 holds the version.
            ' Example: running 2.1 with rows 2.0, 2.2 and 2.3 gives a count of 2 and two appended
            ' notes.
            If dblLatestAvailableVersion > dblCurrentVersion Then
                For Each row As DataRow In Configuration.DashboardVersions.Rows

                    dblAvailableVersion = row(0)

                    If dblAvailableVersion > dblCurrentVersion Then

                        strReleaseNotes = row(2)

                        intPreviousReleaseCount += 1
                        DashboardData._gstrReleaseNotes = DashboardData._gstrReleaseNotes & strReleaseNotes & "<br></br>"
                    End If
                Next

                ' Both branches build the same styled HTML block. Only the wording switches
                ' between singular ("1 new release", "this version") and plural.
                If intPreviousReleaseCount = 1 Then
                    DashboardData._gstPreviousRelease = "<style type='text/css'>" & _
                                                            ".version {" & _
                                                            "font-family: Tahoma;" & _
                                                            "color: #3B3B3B;" & _
                                                            "font-size: x-small;" & _
                                                            "}" & _
                                                            ".version-color {" & _
                                                            "color: #15646D;" & _
                                                            "}" & _
                                                            "</style>" & _
                                                            "<span class='version'>There has been <strong>" & intPreviousReleaseCount & " new release</strong> since you last upgraded to <span class='version-color'><strong>Version " & dblCurrentVersion & "</strong></span>.&nbsp; You can see the release notes for this version below.<br></span><br><br></span>"

                Else
                    DashboardData._gstPreviousRelease = "<style type='text/css'>" & _
                                                            ".version {" & _
                                                            "font-family: Tahoma;" & _
                                                            "color: #3B3B3B;" & _
                                                            "font-size: x-small;" & _
                                                            "}" & _
                                                            ".version-color {" & _
                                                            "color: #15646D;" & _
                                                            "}" & _
                                                            "</style>" & _
                                                            "<span class='version'>There has been <strong>" & intPreviousReleaseCount & " new releases</strong> since you last upgraded to <span class='version-color'><strong>Version " & dblCurrentVersion & "</strong></span>.&nbsp; You can see the release notes for each version below.<br></span><br><br></span>"

                End If

                Beep()
                Dim VersionNew As New VersionNew
                VersionNew.lblNewVersion.Text = "Version " & dblLatestAvailableVersion & " is available!  Do you want to download and install it?"
                ' The dialog is modal, so the handler waits here until the user answers the
                ' upgrade offer.
                VersionNew.ShowDialog()
            End If

        Catch exp As Exception
            Log.UpdateLog(exp.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' When a user name is already filled in, for example remembered at load, focus jumps straight
    ''' to the password box.
    ''' </summary>
    Private Sub Login_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If txtUserName.Text.Length > 0 Then
            txtPassword.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Writes a successful login back to every settings row of the signed-in user. The user name
    ''' box becomes strDefaultUser, which Login_Load reads back for offline checks, and the password
    ''' is encrypted with the key Login_Load decrypts with. Fiscal values are copied too; with no
    ''' matching row nothing changes, and errors are only logged.
    ''' </summary>
    Private Sub SaveConfigurationData()

        Dim dtbLicenseKey As New DataSet

        Try

            dtbLicenseKey = DashboardData.DashboardDatabaseOpen("tblSMDashboardSetting", "")

            For Each row As DataRow In dtbLicenseKey.Tables("tblSMDashboardSetting").Select("strUserName = '" & DashboardData._gstrUserName.Replace("'", "''") & "'")
                row("strDefaultUser") = txtUserName.Text
                row("strPassword") = Crypto.Encrypt(txtPassword.Text, 13231)
                ' An empty key, as after a demo login, leaves the stored license key as it was.
                If Configuration.LicenseKey.Length > 0 Then
                    row("strLicenseKey") = Configuration.LicenseKey
                End If

                row("intFiscalYearMonth") = Configuration.FiscalYearMonth
                row("intFiscalYearDay") = Configuration.FiscalYearDay
            Next

            DashboardData.DashboardDatabaseSave(dtbLicenseKey, "tblSMDashboardSetting")

        Catch exp As Exception
            Log.UpdateLog(exp.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Asks the web service to email the password for the typed user name. Only the user name box
    ''' is checked, not the password.
    ''' </summary>
    Private Sub hlkForgotPassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles hlkForgotPassword.Click
        Dim strUserName As String = ""

        Try

            If txtUserName.Text.Length <= 0 Then
                Beep()
                txtUserName.Focus()
                MessageBox.Show("You must enter a User Name to retrieve your password.", "No User Name Entered", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                strUserName = txtUserName.Text
            End If

            ' With no connection the link does nothing and shows no message.
            If (Misc.IsConnectionAvailable()) Then
                Try
                    Dim strReturn As String()
                    strReturn = WebService.DashBoardWS.EmailPassword(strUserName)

                    ' The service's answer is its first array element. Text containing the
                    ' lowercase word "error" is shown as the error message, and anything else
                    ' counts as success.
                    If Not strReturn(0).Contains("error") Then
                        MessageBox.Show("Your password has been emailed to you.", "Password Sent", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show(strReturn(0).ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                Catch exp As Exception
                    Log.UpdateLog(exp.Message, "")
                End Try
            End If
        Catch exp As Exception
            Log.UpdateLog(exp.Message, "")
        End Try
    End Sub

End Class
