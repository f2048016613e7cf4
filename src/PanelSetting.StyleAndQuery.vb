' Switches a panel-settings form between grid-style and chart-style layouts, and enables the
' second chart series inputs only when a second data source is chosen. It also keeps the two
' date-condition selectors in step, opens the data-source popups on click, focus or button press,
' and rebinds the column and format grids when the panel name changes. The rebinding reads rows
' from the shared ds tables, filtered by panel name and by the style currently shown in cboStyle.
' Most handlers catch any exception and pass only its message to Log.UpdateLog, so a failure
' leaves the form partly updated rather than stopping it.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports System.Drawing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports System.Windows.Forms

Partial Public Class PanelSetting
    Inherits _base

#Region "Configure Style "
    ''' <summary>
    ''' "Grid" and "Pivot Grid" get the tabular layout: rows-visible selector plus tab pages 0 and
    ''' 1. Every other string, including an empty one, gets the chart layout: chart selector plus
    ''' tab pages 2 and 3. Either way exactly two of the four pages end up visible.
    ''' </summary>
    Public Sub ConfigureStyle(ByVal strStyle As String)
        Try
            If strStyle = "Grid" Or strStyle = "Pivot Grid" Then
                lblChart.Visible = False
                cboChart.Visible = False
                lblRowsVisible.Visible = True
                cboRowsVisible.Visible = True

                ' Tab pages are addressed by position, so reordering the pages in the designer
                ' changes which option sets each style shows.
                tabPanelOptions.TabPages(0).PageVisible = True
                tabPanelOptions.TabPages(1).PageVisible = True
                tabPanelOptions.TabPages(2).PageVisible = False
                tabPanelOptions.TabPages(3).PageVisible = False

                ' Grid and Pivot Grid swap the footer and area columns into the same visible index
                ' 4, so the fifth grid column changes meaning with the style.
                If strStyle = "Grid" Then
                    colArea.Visible = False
                    colFooter.Visible = True
                    colFooter.VisibleIndex = 4

                    ' Clearing first keeps repeated calls from stacking duplicate entries. Both
                    ' grid styles load the same 25 choices, starting with an empty entry.
                    repFormatComboBox.Items.Clear()
                    repFormatComboBox.Items.AddRange(New Object() {"", _
                                                                   "#,##0.00", _
                                                                   "#,###.00", _
                                                                   "$#,##0.00", _
                                                                   "$#,###.00", _
                                                                   "$#,###", _
                                                                   "#,###", _
                                                                   "Date", _
                                                                   "Yes/No", _
                                                                   "True/False", _
                                                                   "Boolean", _
                                                                   "Hyperlink", _
                                                                   "#,##0.000", _
                                                                   "#,###.000", _
                                                                   "$#,##0.000", _
                                                                   "$#,###.000", _
                                                                   "#,##0.0000", _
                                                                   "#,###.0000", _
                                                                   "$#,##0.0000", _
                                                                   "$#,###.0000", _
                                                                   "+#,##0.00", _
                                                                   "##%", _
                                                                   "##.#%", _
                                                                   "##.##%", _
                                                                   "##.###%"})
                End If

                If strStyle = "Pivot Grid" Then
                    colFooter.Visible = False
                    colArea.Visible = True
                    colArea.VisibleIndex = 4

                    repFormatComboBox.Items.Clear()
                    repFormatComboBox.Items.AddRange(New Object() {"", _
                                                                   "#,##0.00", _
                                                                   "#,###.00", _
                                                                   "$#,##0.00", _
                                                                   "$#,###.00", _
                                                                   "$#,###", _
                                                                   "#,###", _
                                                                   "Date", _
                                                                   "Yes/No", _
                                                                   "True/False", _
                                                                   "Boolean", _
                                                                   "Hyperlink", _
                                                                   "#,##0.000", _
                                                                   "#,###.000", _
                                                                   "$#,##0.000", _
                                                                   "$#,###.000", _
                                                                   "#,##0.0000", _
                                                                   "#,###.0000", _
                                                                   "$#,##0.0000", _
                                                                   "$#,###.0000", _
                                                                   "+#,##0.00", _
                                                                   "##%", _
                                                                   "##.#%", _
                                                                   "##.##%", _
                                                                   "##.###%"})
                End If
            Else

                ' The chart branch leaves repFormatComboBox, colFooter and colArea untouched, so
                ' they keep whatever the last grid-style call set.
                lblChart.Visible = True
                cboChart.Visible = True
                lblRowsVisible.Visible = False
                cboRowsVisible.Visible = False

                tabPanelOptions.TabPages(0).PageVisible = False
                tabPanelOptions.TabPages(1).PageVisible = False
                tabPanelOptions.TabPages(2).PageVisible = True
                tabPanelOptions.TabPages(3).PageVisible = True

            End If

        Catch ex As Exception
            ' The exception is swallowed after logging, so controls changed before the failure
            ' stay changed.
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' An empty second data source disables all eight series-2 axis controls together; any text
    ''' enables them.
    ''' </summary>
    Private Sub cboDataSource2_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDataSource2.EditValueChanged
        Try
            If cboDataSource2.Text.Length > 0 Then
                cboFieldNameSeries2AxisY.Enabled = True
                txtCaptionSeries2AxisY.Enabled = True
                chkDisplayTitleSeries2AxisY.Enabled = True
                cboFormatSeries2AxisY.Enabled = True
                cboFieldNameSeries2AxisX.Enabled = True
                txtCaptionSeries2AxisX.Enabled = True
                chkDisplayTitleSeries2AxisX.Enabled = True
                cboFormatSeries2AxisX.Enabled = True

                ' The X-axis label of series 2 becomes "Weight" only for Bubble charts. Neither
                ' branch here restores it, so it keeps "Weight" after the chart type or source
                ' changes.
                If cboChart.EditValue = "Bubble" Then
                    lblAxisX2.Text = "Weight"

                End If
            Else
                cboFieldNameSeries2AxisY.Enabled = False
                txtCaptionSeries2AxisY.Enabled = False
                chkDisplayTitleSeries2AxisY.Enabled = False
                cboFormatSeries2AxisY.Enabled = False
                cboFieldNameSeries2AxisX.Enabled = False
                txtCaptionSeries2AxisX.Enabled = False
                chkDisplayTitleSeries2AxisX.Enabled = False
                cboFormatSeries2AxisX.Enabled = False
            End If
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    Public Sub cboDateCondition_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDateCondition.SelectedIndexChanged
        Try
            If cboDateCondition.Text = "None" Then
                cboDateFieldName.Enabled = False
                cboDateVariable.Enabled = False
            Else
                cboDateFieldName.Enabled = True
                cboDateVariable.Enabled = True
                cboDateVariable.Text = "@DATE@"
            End If

            cboDateCondition2.Text = cboDateCondition.Text

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Wired to EditValueChanged despite its name; it mirrors the handler above in the opposite
    ''' direction.
    ''' </summary>
    Private Sub cboDateCondition2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDateCondition2.EditValueChanged
        Try
            If cboDateCondition2.Text = "None" Then
                cboDateFieldName2.Enabled = False
                cboDateVariable2.Enabled = False
            Else
                cboDateFieldName2.Enabled = True
                cboDateVariable2.Enabled = True
                cboDateVariable2.Text = "@DATE@"
            End If

            cboDateCondition.Text = cboDateCondition2.Text

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' This handler and the Enter and MouseDown handlers below all drop the list. Whether the user
    ''' presses the button, tabs in or clicks, the list opens, and the IsPopupOpen check avoids
    ''' reopening an open popup.
    ''' </summary>
    Private Sub cboDataSource_ButtonPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboDataSource.ButtonPressed
        If Not cboDataSource.IsPopupOpen Then
            cboDataSource.ShowPopup()
        End If
    End Sub

    Private Sub cboDataSource_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDataSource.Enter
        If Not cboDataSource.IsPopupOpen Then
            cboDataSource.ShowPopup()
        End If
    End Sub


    Private Sub cboDataSource_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboDataSource.MouseDown
        If Not cboDataSource.IsPopupOpen Then
            cboDataSource.ShowPopup()
        End If
    End Sub

    Private Sub cboDataSource_QueryPopUp(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboDataSource.QueryPopUp
        ' Width is 4 pixels less than the editor, and height follows the form: for example, a
        ' 900-pixel-tall form gives a 600-pixel popup.
        cboDataSource.Properties.PopupFormSize = New Size(cboDataSource.Width - 4, Me.Height - 300)
    End Sub

    Private Sub cboDataSource_QueryCloseUp(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboDataSource.QueryCloseUp
        ' The close is never cancelled here; focus just moves on to the date condition, the next
        ' input after choosing a source.
        cboDateCondition.Focus()
    End Sub


    ''' <summary>
    ''' After the second source is picked, focus jumps to the series-2 Y field, which the
    ''' EditValueChanged handler has just enabled when text was chosen.
    ''' </summary>
    Private Sub cboDataSource2CloseUp(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.CloseUpEventArgs) Handles cboDataSource2.CloseUp
        cboFieldNameSeries2AxisY.Focus()
    End Sub


    Private Sub cboDataSource2_QueryPopUp(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboDataSource2.QueryPopUp
        ' Unlike the first source, this popup has a fixed height of 225 pixels regardless of form
        ' size.
        cboDataSource2.Properties.PopupFormSize = New Size(cboDataSource2.Width - 4, 225)
    End Sub

    ''' <summary>
    ''' Rebinding happens only when the name differs from its value before editing and is non-empty.
    ''' Caption and description defaulting below runs on every leave, even when the name is
    ''' unchanged or blank.
    ''' </summary>
    Private Sub txtPanelName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPanelName.Leave
        Try
            If txtPanelName.OldEditValue <> txtPanelName.Text Then
                If txtPanelName.Text.Length > 0 Then
                    Dim iHasRecord As String

                    ' The rows of the panel's current style (strType holds the style's name).
                    iHasRecord = cboStyle.Text
                    ' Single quotes in the name are doubled so the row filter stays a valid string
                    ' literal; for example, Q1's becomes 'Q1''s'. Rows are ordered by intSort
                    ' ascending, and only current (not deleted) rows are shown.
                    Me.grdColumn.DataSource = New DataView(ds.Tables("tblSMDashboardPanelColumn"), "strPanelName = '" & Replace(txtPanelName.Text, "'", "''") & "' AND strType = '" & iHasRecord & "'", "intSort Asc", DataViewRowState.CurrentRows)
                    ' Called right after binding so whatever it configures applies to the new view
                    ' rather than the old one.
                    setColumnGridOptions()

                    ' Uses the same name and style filter as the column grid, so both grids always
                    ' show the same panel and style.
                    Me.grdFormatCondition.DataSource = New DataView(ds.Tables("tblSMDashboardPanelFormat"), "strPanelName = '" & Replace(txtPanelName.Text, "'", "''") & "' AND strType = '" & iHasRecord & "'", "intSort Asc", DataViewRowState.CurrentRows)
                    setGridFormatOptions()
                End If
            End If

            ' Caption and description are filled from the panel name only when empty, so text the
            ' user typed is never replaced.
            If txtCaption.Text = "" Then
                txtCaption.Text = txtPanelName.Text
            End If

            If txtDescription.Text = "" Then
                txtDescription.Text = txtPanelName.Text
            End If

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' When the caption is entered while empty, it is prefilled with the chosen field name. The
    ''' next three handlers repeat this for the other series and axis pairs; the handler names do
    ''' not match the controls they serve.
    ''' </summary>
    Private Sub txtCaption1Chart_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCaptionSeries1AxisY.Enter
        Try
            If txtCaptionSeries1AxisY.Text = "" Then
                txtCaptionSeries1AxisY.Text = cboFieldNameSeries1AxisY.Text
            End If
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Series 1 X-axis: an empty caption is prefilled from its field name on entry.
    ''' </summary>
    Private Sub txtCaption2Chart_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCaptionSeries1AxisX.Enter
        Try
            If txtCaptionSeries1AxisX.Text = "" Then
                txtCaptionSeries1AxisX.Text = cboFieldNameSeries1AxisX.Text
            End If
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Series 2 Y-axis: only reachable once a second data source has enabled these controls.
    ''' </summary>
    Private Sub txtCaption3Chart_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCaptionSeries2AxisY.Enter
        Try
            If txtCaptionSeries2AxisY.Text = "" Then
                txtCaptionSeries2AxisY.Text = cboFieldNameSeries2AxisY.Text
            End If
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Series 2 X-axis: same rule; an existing caption is kept.
    ''' </summary>
    Private Sub txtCaption4Chart_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCaptionSeries2AxisX.Enter
        Try
            If txtCaptionSeries2AxisX.Text = "" Then
                txtCaptionSeries2AxisX.Text = cboFieldNameSeries2AxisX.Text
            End If
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub
End Class
