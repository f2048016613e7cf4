' Builds the right-click menu for a dashboard grid view and sends its clicks to panel actions. The
' constructor climbs the grid control's parent chain to find the hosting form, which is reused to
' reapply the skin after refreshes. CreateItems adds four fixed actions, then one item for each
' saved grid format row of this panel and user. The caption of each format item is the filter text
' itself. Each action gets the panel name by dropping the first three characters of the view name,
' so views must carry a three-character prefix.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.Utils.Menu
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports System.Data.OleDb
Imports DevExpress.XtraCharts.Native
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Imports DevExpress.XtraReports.UI

Imports DevExpress.XtraPrinting.Native
Imports DevExpress.XtraPrinting.Drawing
Public Class GridRowContextMenu
    Inherits GridViewMenu

    Dim ds As New DataSet
    ''' <summary>
    ''' Hosting form found by the constructor. It stays Nothing if neither parent depth casts to an
    ''' XtraForm, and it is passed to the skin update after refreshes.
    ''' </summary>
    Dim frm As XtraForm = Nothing
    Dim PrintPanelList As ArrayList = New ArrayList()
    Dim PrintPanelListComboBox As ArrayList = New ArrayList()

    Dim intPrintCount As Integer = 0
    Private _strControlName As String
    Public Sub New(ByVal View As GridView)

        MyBase.New(View)

        Try
            ' The form four parents up is tried first. A failed cast or a missing parent falls
            ' back to two parents up, and a second failure is swallowed, leaving frm as Nothing.
            frm = CType(View.GridControl.Parent.Parent.Parent.Parent, XtraForm)
        Catch ex As Exception
            Try
                frm = CType(View.GridControl.Parent.Parent, XtraForm)
            Catch exf As Exception

            End Try
        End Try

    End Sub

    Protected Overrides Sub CreateItems()
        ' Clearing first keeps repeated builds from duplicating the fixed and format items.
        Items.Clear()
        Items.Add(CreateMenuItem("Edit Panel Settings", My.Resources.MenuPanelSetting, "EditPanel", True))
        Items.Add(CreateMenuItem("Refresh Panel", My.Resources.MenuRefresh, "RefreshPanel", True))
        Items.Add(CreateMenuItem("Export Panel", My.Resources.MenuExport, "ExportPanel", True))
        Items.Add(CreateMenuItem("Print Panel", My.Resources.PrintMenu, "PrintPanel", True, True))

        ' This runs outside any Try, so a view name shorter than three characters makes Remove
        ' throw from CreateItems.
        _gstrPanel = View.Name.Remove(0, 3)

        Dim blnHasFormats As Boolean
        Dim dsFormat As DataSet
        Dim dtmValue As DateTime
        Dim strColumn As String = ""
        Dim strCondition As String = ""
        Dim strConnectionName, strConnectionType, strFormat, strDateDelimiter As String
        Dim strValue1 As String = ""
        Dim strValue2 As String = ""
        strFormat = ""
        blnHasFormats = False
        strDateDelimiter = "'"
        strConnectionType = ""
        strConnectionName = ""
        Dim strTable As String = "Command"
        Dim row As Object

        ' Apostrophes in the panel and user names are doubled so the values stay inside the quoted
        ' SQL literals. The rows come back in intSort order, which sets the order of the menu
        ' items.
        dsFormat = DashboardDatabaseOpen(strTable, "SELECT strColumn, strCondition, strValue1, strValue2, intSort, strType FROM tblSMDashboardPanelFormat WHERE strType='Grid' AND strPanelName = '" & Replace(_gstrPanel, "'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "' ORDER BY intSort")
        ' The header item is added disabled, and only when at least one format row exists. The
        ' flag later adds the Show All entry.
        If dsFormat.Tables("Command").Rows.Count > 0 Then
            Items.Add(CreateMenuItem("Conditional Formats", Nothing, "FormatHeader", False, True))
            blnHasFormats = True
        End If

        ' Here the panel name is wrapped in double quotes, so embedded double quotes are doubled
        ' instead. The connection name found here picks the date delimiter below.
        strConnectionName = AccessData.GetDefaultValue("SELECT strConnectionName FROM tblSMDashboardPanel WHERE strPanelName = """ & Replace(_gstrPanel, """", """""") & """ AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
        strConnectionType = GetConnectionDataType(strConnectionName)
        ' Access and Sample connections write date literals as #value#, and every other type
        ' writes them as 'value'.
        If strConnectionType = "MS Access" Or strConnectionType = "Sample" Then
            strDateDelimiter = "#"
        Else
            strDateDelimiter = "'"
        End If

        For Each row In dsFormat.Tables("Command").Rows
            strColumn = row("strColumn").ToString
            strCondition = row("strCondition").ToString
            strValue1 = row("strValue1").ToString
            strValue2 = row("strValue2").ToString

            ' Only a value that is not a number and parses as a date gets the delimiter. Any
            ' other value is added bare.
            Try
                ' A non-date makes DateTime.Parse throw, which jumps to the empty Catch before the
                ' delimiter is added. An empty value, as strValue2 usually is outside Between,
                ' also throws and stays empty.
                If Not IsNumeric(strValue1) Then
                    dtmValue = DateTime.Parse(strValue1)
                    strValue1 = strDateDelimiter & strValue1 & strDateDelimiter
                End If
            Catch ex As Exception

            End Try
            Try
                If Not IsNumeric(strValue2) Then
                    dtmValue = DateTime.Parse(strValue2)
                    strValue2 = strDateDelimiter & strValue2 & strDateDelimiter
                End If
            Catch ex As Exception

            End Try

            ' Between is the only condition that uses the second value. For example, Amount,
            ' Between, 10 and 20 give "Amount Between 10 and 20"; the other conditions give
            ' "Amount > 10".
            If strCondition = "Between" Then
                strFormat = strColumn & " " & strCondition & " " & strValue1 & " and " & strValue2
            Else
                strFormat = strColumn & " " & strCondition & " " & strValue1
            End If
            ' The click handler copies item.Caption into the shared condition filter, so any
            ' change to this caption format changes the filter that is applied.
            Items.Add(CreateMenuItem(strFormat, My.Resources.Filter, "ConditionalFormat", True, False))
        Next

        If blnHasFormats Then
            Items.Add(CreateMenuItem("Show All", Nothing, "ShowAll", True, False))
        End If
    End Sub

    Protected Overrides Sub OnMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A True result from RaiseClickEvent stops the handler before the Tag dispatch.
        If RaiseClickEvent(sender, Nothing) Then Return
        Dim item As DXMenuItem = CType(sender, DXMenuItem)
        If item.Tag Is Nothing Then Return
        If TypeOf item.Tag Is GridColumn Then
            Dim col As GridColumn = CType(item.Tag, GridColumn)
            ' A column item toggles visibility. A visible column gets index -1, which hides it,
            ' and a hidden one goes to the end by taking the visible-column count as its index.
            col.VisibleIndex = IIf(col.VisibleIndex >= 0, -1, View.VisibleColumns.Count)
        Else
            If item.Tag.ToString = "EditPanel" Then
                PanelEdit()
            ElseIf item.Tag.ToString = "RefreshPanel" Then
                PanelRefresh()
            ElseIf item.Tag.ToString = "ExportPanel" Then
                PanelExport()
            ElseIf item.Tag.ToString = "PrintPanel" Then
                PanelPrint()
            ElseIf item.Tag.ToString = "Customization" Then
                View.ShowCustomization()
            ElseIf item.Tag.ToString = "ShowAll" Then
                PanelRefresh()
            ElseIf item.Tag.ToString.StartsWith("ConditionalFormat") Then

                ' The caption is stored in the shared filter variable before RefreshPanel is
                ' called, and the skin is reapplied to the hosting form afterwards. Unlike the
                ' other actions, this branch has no Try, so errors reach the caller.
                _gstrPanel = View.Name.Remove(0, 3)
                _gstrConditionFilter = item.Caption

                RefreshPanel(_gstrPanel)

                Skin.UpdateSkin(DashboardLoad._gstrSkin, frm)

            End If
        End If
    End Sub

    ''' <summary>
    ''' _gstrPanel is a shared variable, so each action sets it again from this view before use.
    ''' Failures are written to the log instead of being raised.
    ''' </summary>
    Public Sub PanelEdit()
        Try
            _gstrPanel = View.Name.Remove(0, 3)
            EditPanelSettings(_gstrPanel)
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub
    Public Sub PanelRefresh()
        Try
            _gstrPanel = View.Name.Remove(0, 3)
            RefreshPanel(_gstrPanel)

            ' frm may be Nothing here if the constructor found no form.
            Skin.UpdateSkin(DashboardLoad._gstrSkin, frm)
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub
    Public Sub PanelExport()
        Try
            _gstrPanel = View.Name.Remove(0, 3)
            ExportPanel(_gstrPanel, True)
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub
    Private Sub PanelPrint()
        Try
            _gstrPanel = View.Name.Remove(0, 3)
            ' Printing also needs the grid control's name alongside the panel name.
            Dim strControl As String = View.GridControl.Name
            PrintPanel(_gstrPanel, strControl)
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

End Class
