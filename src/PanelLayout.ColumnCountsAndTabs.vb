' Keeps every column-count combo box showing the same number, shows that many column tabs, and
' offers to save unsaved changes when the form closes. A change in combo 5 or 6 copies its text
' into the other five combos and then passes it, as an integer, to ShowTabs, which makes tabs 1
' through that count visible. Exceptions in these steps are written to the log rather than raised.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraTab

Partial Public Class PanelLayout
    Inherits _base

    Private Sub cboDisplayColumns5_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboDisplayColumns5.SelectedIndexChanged
        Try
            ' The copies run before the integer conversion, so text that is not a whole number
            ' still reaches every combo; the cast then throws, the error is logged and the tabs
            ' stay as they were.
            cboDisplayColumns1.Text = cboDisplayColumns5.Text
            cboDisplayColumns2.Text = cboDisplayColumns5.Text
            cboDisplayColumns3.Text = cboDisplayColumns5.Text
            cboDisplayColumns4.Text = cboDisplayColumns5.Text
            cboDisplayColumns6.Text = cboDisplayColumns5.Text


            ' For example, text "3" shows tabs 1 to 3 and hides tabs 4 to 6.
            ShowTabs(CType(cboDisplayColumns5.Text, Integer))
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub


    ''' <summary>
    ''' Works like the combo 5 handler, with combo 6 as the source and combo 5 among the targets.
    ''' </summary>
    Private Sub cboDisplayColumns6_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboDisplayColumns6.SelectedIndexChanged
        Try
            cboDisplayColumns1.Text = cboDisplayColumns6.Text
            cboDisplayColumns2.Text = cboDisplayColumns6.Text
            cboDisplayColumns3.Text = cboDisplayColumns6.Text
            cboDisplayColumns4.Text = cboDisplayColumns6.Text
            cboDisplayColumns5.Text = cboDisplayColumns6.Text

            ShowTabs(CType(cboDisplayColumns6.Text, Integer))
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Every tab is made visible first, so tab 1 is never hidden and any count outside 1 to 6, such
    ''' as 0 or 7, leaves all six tabs showing. Each branch then hides only the tabs numbered above
    ''' the count.
    ''' </summary>
    Public Sub ShowTabs(ByVal intTab As Integer)
        Try
            tabColumn1.PageVisible = True
            tabColumn2.PageVisible = True
            tabColumn3.PageVisible = True
            tabColumn4.PageVisible = True
            tabColumn5.PageVisible = True
            tabColumn6.PageVisible = True
            If intTab = 1 Then
                tabColumn2.PageVisible = False
                tabColumn3.PageVisible = False
                tabColumn4.PageVisible = False
                tabColumn5.PageVisible = False
                tabColumn6.PageVisible = False
            ElseIf intTab = 2 Then
                tabColumn2.PageVisible = True
                tabColumn3.PageVisible = False
                tabColumn4.PageVisible = False
                tabColumn5.PageVisible = False
                tabColumn6.PageVisible = False
            ElseIf intTab = 3 Then
                tabColumn2.PageVisible = True
                tabColumn3.PageVisible = True
                tabColumn4.PageVisible = False
                tabColumn5.PageVisible = False
                tabColumn6.PageVisible = False
            ElseIf intTab = 4 Then
                tabColumn2.PageVisible = True
                tabColumn3.PageVisible = True
                tabColumn4.PageVisible = True
                tabColumn5.PageVisible = False
                tabColumn6.PageVisible = False
            ElseIf intTab = 5 Then
                tabColumn2.PageVisible = True
                tabColumn3.PageVisible = True
                tabColumn4.PageVisible = True
                tabColumn5.PageVisible = True
                tabColumn6.PageVisible = False
            ElseIf intTab = 6 Then
                tabColumn2.PageVisible = True
                tabColumn3.PageVisible = True
                tabColumn4.PageVisible = True
                tabColumn5.PageVisible = True
                tabColumn6.PageVisible = True
            End If
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub


    Private Sub DashboardSetup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only when blnCancel is False and Dirty reports unsaved changes.
        ' Answering Yes runs the OK button handler with Nothing for both sender and arguments. The
        ' close is never cancelled here, so answering No closes the form without saving.
        If blnCancel = False Then
            If Dirty.IsDirty = True Then
                If MessageBox.Show("Do you want to save your changes to the Panel Setup.", "Save Panel Setup", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                    btnOk_Click(Nothing, Nothing)
                End If
            End If
        End If
    End Sub

End Class
