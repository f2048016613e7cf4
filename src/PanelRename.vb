' Renames the current user's dashboard panel in the panel, column, format and user tables. It
' first rejects a name that already exists. It then saves the data, reloads the open PanelSetting
' form with the new name and refreshes the dashboard when the current tab shows that panel. The
' rename only runs while a PanelSetting form is open.
Imports System.Data.SqlClient
Public Class PanelRename
    ''' <summary>
    ''' Closes the dialog without touching the dashboard data.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim dsDashboard As New DataSet, dtPanel As New DataTable, dtPanelColumns As New DataTable
        Dim drRows() As DataRow, drRow As DataRow = Nothing
        Dim i As Integer, intRowCount As Integer = 0, intNextPanelID As Integer = 0
        Dim strPanelName As String, strPanelNameNew As String = ""
        Dim blnPanelForThisTabFound As Boolean = False

        Try

            'If a panel setting form is open, update it with the new panel name.
            For Each frm As Form In My.Application.OpenForms

                ' If no PanelSetting form is open, the loop finds nothing and the click does
                ' nothing.
                If frm.Name = "PanelSetting" Then

                    Dim frmPanel As PanelSetting = frm
                    ' This flag stays True through the rename and is reset to False once the save
                    ' has finished.
                    _gblnNewPanel = True
                    strPanelNameNew = txtNewPanelName.Text

                    'Check if this panel name already exists.
                    dsDashboard = DashboardDatabaseOpen("ALL", "")

                    'Check if the Panel Name is not unique and display an error.
                    For Each drRow In dsDashboard.Tables("tblSMDashboardPanel").Rows
                        strPanelName = drRow.Item("strPanelName")
                        ' The check compares lower-cased names across every user's panels, so
                        ' "Sales" is rejected when "sales" exists, whoever owns it.
                        If strPanelName.ToLower = strPanelNameNew.ToLower Then
                            Beep()
                            MsgBox("A panel already exists with this name." & vbCrLf & vbCrLf & _
                                   "Please enter a unique Panel Name and try to save it again.", , _
                                   "Duplicate Panel Name")
                            Exit Sub
                        End If

                    Next

                    'panel
                    drRows = dsDashboard.Tables("tblSMDashboardPanel").Select("strPanelName = '" & Replace(txtOriginalPanelName.Text, "'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                    ' Only the first matching panel row is renamed, because the loop exits after
                    ' one pass.
                    For Each drRow In drRows
                        drRow.Item("strPanelName") = strPanelNameNew
                        Exit For
                    Next

                    'panel column
                    drRows = dsDashboard.Tables("tblSMDashboardPanelColumn").Select("strPanelName = '" & Replace(txtOriginalPanelName.Text, "'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                    ' Every column, format and user row for the old name is renamed, so the child
                    ' tables keep matching the panel row.
                    For Each drRow In drRows
                        drRow.Item("strPanelName") = strPanelNameNew
                    Next

                    'panel format
                    drRows = dsDashboard.Tables("tblSMDashboardPanelFormat").Select("strPanelName = '" & Replace(txtOriginalPanelName.Text, "'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                    For Each drRow In drRows
                        drRow.Item("strPanelName") = strPanelNameNew
                    Next

                    'panel user
                    drRows = dsDashboard.Tables("tblSMDashboardPanelUser").Select("strPanelName = '" & Replace(txtOriginalPanelName.Text, "'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                    For Each drRow In drRows
                        drRow.Item("strPanelName") = strPanelNameNew

                        'Check if there is a panel for this tab created.
                        If _gstrTabPage = "tab" & drRow.Item("strTabName") Then
                            blnPanelForThisTabFound = True
                        End If

                    Next

                    'Save the new panel name.
                    DashboardDatabaseSave(dsDashboard, "ALL")

                    _gblnNewPanel = False
                    _gstrPanel = strPanelNameNew
                    _gblnSystemPanel = True

                    ' The settings form reloads after _gstrPanel is set, so it shows the renamed
                    ' panel.
                    frmPanel.PanelSetting_Load(Nothing, Nothing)

                    Me.Close()

                    Beep()
                    MessageBox.Show("The '" & txtOriginalPanelName.Text & "' panel has been successfully renamed to '" & txtNewPanelName.Text & "'.", "Rename Panel Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)


                    ' The dashboard is rebuilt only when the renamed panel belongs to the tab that
                    ' is currently shown.
                    If blnPanelForThisTabFound = True Then
                        DashboardLoad.DashboardClear()
                        DashboardLoad.LoadDashboard("Dashboard_Load_All", "")
                    End If

                    ' Only the first open PanelSetting form is handled.
                    Exit For

                End If

            Next

        Catch ex As Exception
            'Call the error procedure
            Call UpdateLog(ex.Message, "")

            ' The error is logged first and then shown to the user together with the original
            ' panel name.
            Beep()
            MessageBox.Show("There was an error renaming the panel name '" & txtOriginalPanelName.Text & "'. " & ex.Message & vbCrLf & vbCrLf & _
                            "Please correct this error and try again.", "Rename Panel Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
