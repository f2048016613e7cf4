''' <summary>
''' Lets the signed-in user view and change their dashboard preferences, which are stored as a row
''' of tblSMDashboardSetting matched on _gstrUserName. On load, the row's values fill the controls
''' and the stored skin selects a theme, after which Dirty starts tracking edits. cboDefaultTab
''' lists tab names only when it is entered. On OK, SaveSettings reopens the data, writes the
''' control values back to the user's rows and saves them, then pushes the new values into the
''' shared globals and the _timeRefresh timer, and finally the chosen skin is applied. Two theme
''' captions differ from their skin names, so the load code and SelectedSkinName translate between
''' them in opposite directions.
''' </summary>
Public Class Setting
    Dim ds As DataSet
    Dim blnCancel As Boolean = False

    Private Sub Setting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Applies the skin already held in the globals; the stored skin read below only
            ' updates _gstrSkin and the theme list, not this form's LookAndFeel.
            LookAndFeel.SkinName = _gstrSkin
            LookAndFeel.UseWindowsXPTheme = _gblnXPTheme

            ds = DashboardData.DashboardDatabaseOpen("ALL", "")

            Dim drw As DataRow
            ' Single quotes in the user name are doubled so the name stays one literal inside the
            ' filter expression, e.g. O'Neil becomes 'O''Neil'. Only the first matching row is
            ' read, because of the Exit For; with no match the controls keep their current values.
            For Each drw In ds.Tables("tblSMDashboardSetting").Select("strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                _gstrSkin = CStr(drw.Item("strSkin"))
                chkAutoRefresh.Checked = CBool(drw.Item("ysnAutoRefresh"))
                cboAutoRefreshMinute.Text = CStr(drw.Item("intAutoRefreshMinute"))
                chkRefreshTab.Checked = CBool(drw.Item("ysnRefreshTab"))
                cboDefaultTab.Text = CStr(drw.Item("strDefaultTabName"))
                chkRememberUserName.Checked = CBool(drw.Item("ysnRememberUserName"))
                chkColumnFiltering.Checked = CBool(drw.Item("ysnColumnFiltering"))
                chkColumnSorting.Checked = CBool(drw.Item("ysnColumnSorting"))
                chkColumnMoving.Checked = CBool(drw.Item("ysnColumnMoving"))
                chkColumnResizing.Checked = CBool(drw.Item("ysnColumnResizing"))
                chkSaveGridLayout.Checked = CBool(drw.Item("ysnSaveGridLayout"))
                Exit For
            Next

            ' CheckedChanged fires only when the value changes, so the handler is called directly
            ' to make the minute box's Enabled state match the loaded checkbox in every case.
            chkAutoRefresh_CheckedChanged(Nothing, Nothing)

            ' Starts from the first entry, then selects the caption for the stored skin; "The
            ' Asphalt World" and "iMaginary" are shown under shorter captions, the reverse of
            ' SelectedSkinName.
            lstTheme.SelectedIndex = 0
            If _gstrSkin = "The Asphalt World" Then
                lstTheme.SelectedItem = "Asphalt World"
            ElseIf _gstrSkin = "iMaginary" Then
                lstTheme.SelectedItem = "Imaginary"
            Else
                lstTheme.SelectedItem = _gstrSkin
            End If

            ' Change tracking is hooked up only after the controls are filled, and the flag is
            ' cleared so the values set while loading do not count as user edits.
            Call Dirty.SetDirtyEvent(Me)
            Dirty.IsDirty = False
        Catch ex As Exception
            Call Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Minutes can be edited only while auto refresh is on, but SaveSettings writes the minute text
    ''' whether or not it is on.
    ''' </summary>
    Private Sub chkAutoRefresh_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoRefresh.CheckedChanged
        Try
            If chkAutoRefresh.Checked Then
                cboAutoRefreshMinute.Enabled = True
            Else
                cboAutoRefreshMinute.Enabled = False
            End If
        Catch ex As Exception
            Call Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' The global changes as soon as the box is toggled, whether or not the form is later saved;
    ''' SaveSettings sets it again from the same box.
    ''' </summary>
    Private Sub chkRefreshTab_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRefreshTab.CheckedChanged
        Try
            If chkRefreshTab.Checked Then
                _gblnRefreshTab = True
            Else
                _gblnRefreshTab = False
            End If
        Catch ex As Exception
            Call Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Like the refresh-tab handler, this sets the global immediately on every toggle.
    ''' </summary>
    Private Sub chkSaveGridLayout_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSaveGridLayout.CheckedChanged
        Try
            If chkSaveGridLayout.Checked Then
                _gblnSaveGridLayout = True
            Else
                _gblnSaveGridLayout = False
            End If
        Catch ex As Exception
            Call Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub cboDefaultTab_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDefaultTab.Enter
        Try
            ' The list is rebuilt each time the combo gets focus, from the dataset read at load
            ' and ordered by intSort; clearing first keeps repeated visits from duplicating tab
            ' names.
            cboDefaultTab.Properties.Items.Clear()
            ds.Tables("tblSMDashboardPanelTab").DefaultView.Sort = "intSort"
            Dim drw As DataRow
            For Each drw In ds.Tables("tblSMDashboardPanelTab").Select("", "intSort")
                cboDefaultTab.Properties.Items.Add(drw.Item("strTabName"))
            Next
        Catch ex As Exception
            Call Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub lstTheme_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTheme.SelectedIndexChanged
        Try
            ' Shows a preview picture for the selected caption; a caption not matched here leaves
            ' the previous picture in place.
            If lstTheme.SelectedItem = "iRely Blue" Then
                picTheme.Image = My.Resources.ThemeDashboardBlue
            ElseIf lstTheme.SelectedItem = "Caramel" Then
                picTheme.Image = My.Resources.ThemeCaramel
            ElseIf lstTheme.SelectedItem = "Money Twins" Then
                picTheme.Image = My.Resources.ThemeMoneyTwins
            ElseIf lstTheme.SelectedItem = "Lilian" Then
                picTheme.Image = My.Resources.ThemeLilian
            ElseIf lstTheme.SelectedItem = "Blend" Then
                picTheme.Image = My.Resources.ThemeBlend
            ElseIf lstTheme.SelectedItem = "Asphalt World" Then
                picTheme.Image = My.Resources.ThemeAsphaltWorld
            ElseIf lstTheme.SelectedItem = "Imaginary" Then
                picTheme.Image = My.Resources.ThemeImaginary
            ElseIf lstTheme.SelectedItem = "Office Silver" Then
                picTheme.Image = My.Resources.ThemeOfficeSilver
            ElseIf lstTheme.SelectedItem = "Office Green" Then
                picTheme.Image = My.Resources.ThemeOfficeGreen
            ElseIf lstTheme.SelectedItem = "Office Pink" Then
                picTheme.Image = My.Resources.ThemeOfficePink
            ElseIf lstTheme.SelectedItem = "Black" Then
                picTheme.Image = My.Resources.ThemeBlack
            ElseIf lstTheme.SelectedItem = "Blue" Then
                picTheme.Image = My.Resources.ThemeBlue
            ElseIf lstTheme.SelectedItem = "Holiday" Then
                picTheme.Image = My.Resources.ThemeHoliday
            End If
        Catch ex As Exception
            Call Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ' Maps the two theme captions that differ from their skin names back to the skin name.
    Private Function SelectedSkinName() As String
        Dim strCaption As String = CStr(lstTheme.SelectedItem)
        If strCaption = "Asphalt World" Then
            Return "The Asphalt World"
        ElseIf strCaption = "Imaginary" Then
            Return "iMaginary"
        End If
        Return strCaption
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without calling SaveSettings.
        blnCancel = True
        Me.Close()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' Settings are saved and the form is closed before the skin is applied, and the skin
            ' step has its own Try, so a failure there is logged without undoing the save.
            Call SaveSettings()
            Dirty.IsDirty = False
            Me.Close()
            Try
                ' _gstrSkin gets the mapped skin name, while Skin.UpdateSkin is passed the caption
                ' from lstTheme.Text.
                _gstrSkin = SelectedSkinName()
                Skin.UpdateSkin(lstTheme.Text, Dashboard)
                LookAndFeel.SkinName = _gstrSkin
            Catch ex As Exception
                Call Log.UpdateLog(ex.Message, "")
            End Try
        Catch ex As Exception
            Call Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    Public Sub SaveSettings()
        Dim pds As New DataSet
        Try
            ' Reads a fresh copy of the data instead of reusing ds, so the rows written here come
            ' from the store at save time.
            pds = DashboardData.DashboardDatabaseOpen("ALL", "")

            Dim drw As DataRow
            ' Every row matching the user name is updated, unlike the load, which reads only the
            ' first; if none match, no row changes, but the save call and the timer and global
            ' updates below still run.
            For Each drw In pds.Tables("tblSMDashboardSetting").Select("strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                drw.Item("strSkin") = SelectedSkinName()
                drw.Item("ysnAutoRefresh") = chkAutoRefresh.Checked
                drw.Item("intAutoRefreshMinute") = cboAutoRefreshMinute.Text
                drw.Item("ysnRefreshTab") = chkRefreshTab.Checked
                drw.Item("strDefaultTabName") = cboDefaultTab.Text
                drw.Item("ysnRememberUserName") = chkRememberUserName.Checked
                drw.Item("ysnColumnFiltering") = chkColumnFiltering.Checked
                drw.Item("ysnColumnSorting") = chkColumnSorting.Checked
                drw.Item("ysnColumnMoving") = chkColumnMoving.Checked
                drw.Item("ysnColumnResizing") = chkColumnResizing.Checked
                drw.Item("ysnSaveGridLayout") = chkSaveGridLayout.Checked
                drw.Item("strUserName") = _gstrUserName

                ' The column globals are read back from the row just written, so they take the
                ' checkbox values; they change only when a matching row exists.
                _gblnColumnFiltering = CBool(drw.Item("ysnColumnFiltering"))
                _gblnColumnSorting = CBool(drw.Item("ysnColumnSorting"))
                _gblnColumnMoving = CBool(drw.Item("ysnColumnMoving"))
                _gblnColumnResizing = CBool(drw.Item("ysnColumnResizing"))

            Next
            DashboardData.DashboardDatabaseSave(pds, "ALL")

            If chkAutoRefresh.Checked = False Then
                _timeRefresh.Stop()
            Else
                ' Converts minutes to milliseconds, e.g. "5" gives 5 * 60000 = 300000 and "0.5"
                ' gives 30000. Text that is not a number throws here, which skips the refresh-tab
                ' and grid-layout updates below and is logged by the Catch.
                _timeRefresh.Interval = CInt(CDbl(cboAutoRefreshMinute.Text) * 60000)
                _timeRefresh.Start()
            End If

            ' Sets the globals again from the values just saved, matching what the checkbox
            ' handlers set on toggle.
            If chkRefreshTab.Checked Then
                _gblnRefreshTab = True
            Else
                _gblnRefreshTab = False
            End If

            If chkSaveGridLayout.Checked Then
                _gblnSaveGridLayout = True
            Else
                _gblnSaveGridLayout = False
            End If

        Catch ex As Exception
            Call Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

End Class
