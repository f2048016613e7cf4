' Takes downloaded panel definitions, each carried as XML bytes in a DataTable row, and merges
' them into the local dashboard database. For each row the XML is read into a DataSet, and the
' panel row and its column and format rows are copied into the dataset returned by
' DashboardData.DashboardDatabaseOpen, which is then saved. When the panel names a default tab,
' the tab is created in tblSMDashboardPanelTab if it is missing, and the panel is placed on it in
' tblSMDashboardPanelUser. Those inserts go through one OLE DB connection that stays open for the
' whole run. After the loop the tabs are refreshed and the dashboard is cleared and reloaded.
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid

Imports DevExpress.XtraTab
Imports System.Security.Cryptography
Imports System.Text

Partial Public Class DashboardPanel

    ''' <summary>
    ''' Imports each downloaded panel's XML into the local dashboard dataset, then places it on its
    ''' default tab. Returns True when all are placed, and False when no rows are passed in, when a
    ''' panel's XML yields no tables or no rows, or on an error.
    ''' </summary>
    Public Function ImportDownloadedPanel(ByVal dtPanelsDownloaded As DataTable) As Boolean

        Dim dsDestination As New DataSet
        Dim dsPanels As New DataSet
        Dim dtColumn As New DataTable
        Dim dtDestinationColumn As New DataTable
        Dim dtFormat As New DataTable
        Dim dtDestinationFormat As New DataTable
        Dim drPanel As DataRow = Nothing
        Dim drColumn As DataRow = Nothing
        Dim intColumnCount As Integer
        Dim intColumn As Integer
        Dim intRow As Integer
        Dim intWidth As Integer
        Dim strTab As String
        Dim intTabID As Integer
        Dim intNewCol As Integer
        Dim intNewSort As Integer

        ' intTabID stays at zero until the first placement reads the highest existing intID. From
        ' then on it carries across loop iterations, so each panel placed in this call gets the
        ' next ID.
        intTabID = 0
        intRow = 0

        ' An empty input returns False at once, without opening the database.
        If dtPanelsDownloaded.Rows.Count > 0 Then
            'open tables here
            Dim oleConnDashBoard As OleDbConnection
            Dim oleCmdDashBoard As OleDbCommand

            Try
                ' This connection serves only the INSERT commands below. Lookups go through
                ' AccessData.GetDefaultValue, and panel data goes through DashboardData.
                oleConnDashBoard = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + My.Application.Info.DirectoryPath + "\Dashboard.ddb")

                oleCmdDashBoard = oleConnDashBoard.CreateCommand
                Dim sbSQL As New System.Text.StringBuilder

                'Open Database Connection
                oleConnDashBoard.Open()
                ' The destination dataset is loaded once before the loop and saved after each
                ' imported panel, so every save writes all panels imported so far in this call.
                dsDestination = DashboardData.DashboardDatabaseOpen("ALL", "")

                For Each drPanelsDownloaded As DataRow In dtPanelsDownloaded.Rows

                    Dim xmlPanel As New System.Xml.XmlDocument()

                    ' Rows whose XMLFile is DBNull are skipped silently and do not change the
                    ' return value.
                    If drPanelsDownloaded.Item("XMLFile") IsNot DBNull.Value Then

                        ' XMLFile holds the panel definition as bytes, which are decoded as UTF-8.
                        ' They are read into a fresh DataSet through an XmlNodeReader, so each XML
                        ' table becomes a DataTable.
                        Dim strXmlContents As String = Encoding.UTF8.GetString(drPanelsDownloaded.Item("XMLFile"))
                        xmlPanel.LoadXml(strXmlContents)
                        dsPanels = New DataSet
                        dsPanels.ReadXml(New Xml.XmlNodeReader(xmlPanel))

                        If dsPanels Is Nothing Then Return False
                        ' A panel whose XML holds no tables, or whose first table has no rows,
                        ' ends the whole import with False. Panels saved before it stay saved,
                        ' later rows are not processed, and the tab refresh and reload at the end
                        ' do not run.
                        If dsPanels.Tables.Count <= 0 Then Return False
                        If dsPanels.Tables.Item(0).Rows.Count <= 0 Then Return False

                        ' Only the first row of tblSMDashboardPanel is used as the panel's source.
                        Dim PanelSource As DataRow = dsPanels.Tables("tblSMDashboardPanel").Rows(0)
                        drPanel = dsDestination.Tables("tblSMDashboardPanel").NewRow

                        ' The panel is skipped when the local table already has a panel named
                        ' either by the downloaded row's Panels value or by strPanelName in the
                        ' XML. Single quotes are doubled so that a name like Year's Sales becomes
                        ' Year''s Sales inside the Select filter's quoted literal.
                        If dsDestination.Tables("tblSMDashboardPanel").Select("strPanelName = '" + Replace(drPanelsDownloaded.Item("Panels").ToString, "'", "''") + "'").Length > 0 Or dsDestination.Tables("tblSMDashboardPanel").Select("strPanelName = '" + Replace(Misc.GetColumnValue(PanelSource, "strPanelName", ""), "'", "''") + "'").Length > 0 Then
                            Continue For
                        End If

                        Dim strPanelName As String
                        Dim strDefaultTab As String

                        Try
                            ' Each field is read through Misc.GetColumnValue, with the third
                            ' argument given as that field's default.
                            strPanelName = Misc.GetColumnValue(PanelSource, "strPanelName", "")

                            drPanel.Item("strPanelName") = strPanelName
                            drPanel.Item("strClass") = Misc.GetColumnValue(PanelSource, "strClass", "Master")

                            'General Mundi
                            drPanel.Item("strCaption") = Misc.GetColumnValue(PanelSource, "strCaption", "")
                            drPanel.Item("strDatasource") = Misc.GetColumnValue(PanelSource, "strDatasource", "")
                            drPanel.Item("strDateCondition") = Misc.GetColumnValue(PanelSource, "strDateCondition", "None")
                            drPanel.Item("strDateFieldName") = Misc.GetColumnValue(PanelSource, "strDateFieldName", "")
                            drPanel.Item("strDateFieldName2") = Misc.GetColumnValue(PanelSource, "strDateFieldName2", "")
                            drPanel.Item("strDateVariable") = Misc.GetColumnValue(PanelSource, "strDateVariable", "")
                            drPanel.Item("strDateVariable2") = Misc.GetColumnValue(PanelSource, "strDateVariable2", "")
                            drPanel.Item("strDatasource2") = Misc.GetColumnValue(PanelSource, "strDatasource2", "")
                            drPanel.Item("strDescription") = Misc.GetColumnValue(PanelSource, "strDescription", "")

                            ' Placement fields are written only when the panel names a default
                            ' tab. An empty column or row value becomes 1 and an empty width
                            ' becomes 375. These three values are reused below for the new tab's
                            ' column widths and for the panel's slot.
                            strDefaultTab = Misc.GetColumnValue(PanelSource, "strDefaultTab", "")
                            If strDefaultTab.Length > 0 Then
                                If Misc.GetColumnValue(PanelSource, "intDefaultColumn", "") = "" Then
                                    intNewCol = 1
                                Else
                                    intNewCol = Misc.GetColumnValue(PanelSource, "intDefaultColumn", "")
                                End If
                                If Misc.GetColumnValue(PanelSource, "intDefaultRow", "") = "" Then
                                    intNewSort = 1
                                Else
                                    intNewSort = Misc.GetColumnValue(PanelSource, "intDefaultRow", "")
                                End If
                                If Misc.GetColumnValue(PanelSource, "intDefaultWidth", "") = "" Then
                                    intWidth = 375
                                Else
                                    intWidth = Misc.GetColumnValue(PanelSource, "intDefaultWidth", "")
                                End If
                                drPanel.Item("strDefaultTab") = strDefaultTab
                                drPanel.Item("intDefaultColumn") = intNewCol
                                drPanel.Item("intDefaultRow") = intNewSort
                                drPanel.Item("intDefaultWidth") = intWidth
                            End If

                            Dim strConnectionDefaultDataType As String
                            ' With no strConnectionName in the XML, the connection name falls back
                            ' to what DashboardData.GetConnectionDataType returns for an empty
                            ' argument.
                            strConnectionDefaultDataType = DashboardData.GetConnectionDataType("")
                            drPanel.Item("strConnectionName") = Misc.GetColumnValue(PanelSource, "strConnectionName", strConnectionDefaultDataType)

                            ' Imported panels are always stored with type System, whatever the XML
                            ' holds, and they are owned by the current user set a few lines below.
                            drPanel.Item("strPanelType") = "System"

                            'Display Tab
                            Dim strStyle As String = Misc.GetColumnValue(PanelSource, "strStyle", "Grid")
                            drPanel.Item("strStyle") = strStyle

                            drPanel.Item("intRowsReturned") = Misc.GetColumnValue(PanelSource, "intRowsReturned", "5")
                            drPanel.Item("intRowsVisible") = Misc.GetColumnValue(PanelSource, "intRowsVisible", "5")

                            drPanel.Item("strChart") = Misc.GetColumnValue(PanelSource, "strChart", "")
                            drPanel.Item("strChartPosition") = Misc.GetColumnValue(PanelSource, "strChartPosition", "")
                            drPanel.Item("strChartColor") = Misc.GetColumnValue(PanelSource, "strChartColor", "Chameleon")
                            drPanel.Item("intChartZoom") = Misc.GetColumnValue(PanelSource, "intChartZoom", "100")
                            drPanel.Item("intChartHeight") = Misc.GetColumnValue(PanelSource, "intChartHeight", "250")
                            drPanel.Item("ysnChartLegend") = Misc.GetColumnValue(PanelSource, "ysnChartLegend", False)
                            drPanel.Item("strDrillDownPanel") = Misc.GetColumnValue(PanelSource, "strDrillDownPanel", "None")

                            drPanel.Item("strUserName") = DashboardData._gstrUserName

                            'Columns
                            If dsPanels.Tables.IndexOf("tblSMDashboardPanelColumn") > -1 Then
                                dtColumn = dsPanels.Tables("tblSMDashboardPanelColumn")
                                dtDestinationColumn = dsDestination.Tables("tblSMDashboardPanelColumn")
                                dtDestinationColumn.Rows.Clear()

                                For Each drColumn In dtColumn.Select("strPanelName = '" & Replace(strPanelName, "'", "''") & "'", "intSort")
                                    drColumn.Item("strUserName") = DashboardData._gstrUserName
                                    dtDestinationColumn.ImportRow(drColumn)
                                Next
                            Else
                                ' Without a column table, the panel row itself holds up to four
                                ' column definitions, in fields named strColumn1FieldName through
                                ' strColumn4FieldName and their siblings. Each slot with a
                                ' non-empty field name becomes one column row, and empty slots are
                                ' skipped.
                                dtDestinationColumn = dsDestination.Tables("tblSMDashboardPanelColumn")

                                For intColumnCount = 1 To 4
                                    If PanelSource.Item("strColumn" & intColumnCount & "FieldName").ToString.Length > 0 Then
                                        ' intColumn is a running count across all panels in this
                                        ' call, not reset per panel, and it becomes the new row's
                                        ' intID.
                                        intColumn = intColumn + 1
                                        drColumn = dtDestinationColumn.NewRow
                                        drColumn.Item("strPanelName") = strPanelName
                                        drColumn.Item("strColumn") = PanelSource.Item("strColumn" & intColumnCount & "FieldName").ToString
                                        drColumn.Item("strCaption") = PanelSource.Item("strColumn" & intColumnCount & "Caption").ToString
                                        drColumn.Item("intWidth") = PanelSource.Item("intColumn" & intColumnCount & "Width").ToString

                                        ' Grid and Pivot Grid styles keep the stored alignment.
                                        ' Any other style is treated as a chart, where the slot
                                        ' number picks the series and axis: slots 1 and 3 are the
                                        ' Y axes of series 1 and 2, and slots 2 and 4 are their X
                                        ' axes.
                                        If strStyle = "Grid" Or strStyle = "Pivot Grid" Then
                                            drColumn.Item("strAlignment") = PanelSource.Item("strColumn" & intColumnCount & "Alignment").ToString
                                        Else
                                            If intColumnCount = 1 Then
                                                drColumn.Item("strAlignment") = "Series1AxisY"
                                            ElseIf intColumnCount = 2 Then
                                                drColumn.Item("strAlignment") = "Series1AxisX"
                                            ElseIf intColumnCount = 3 Then
                                                drColumn.Item("strAlignment") = "Series2AxisY"
                                            ElseIf intColumnCount = 4 Then
                                                drColumn.Item("strAlignment") = "Series2AxisX"
                                            End If
                                        End If

                                        drColumn.Item("strFormat") = PanelSource.Item("strColumn" & intColumnCount & "Format").ToString

                                        drColumn.Item("strFormatTrue") = ""
                                        drColumn.Item("strFormatFalse") = ""

                                        ' strTab is reused here to hold the footer text. None
                                        ' becomes an empty footer, and an empty source value
                                        ' leaves strFooter unset on the new row.
                                        strTab = PanelSource.Item("strColumn" & intColumnCount & "Footer").ToString
                                        If strTab.Length > 0 Then
                                            If strTab = "None" Then
                                                drColumn.Item("strFooter") = ""
                                            Else
                                                drColumn.Item("strFooter") = PanelSource.Item("strColumn" & intColumnCount & "Footer").ToString
                                            End If
                                        End If

                                        drColumn.Item("strDrillDownColumn") = PanelSource.Item("strColumn" & intColumnCount & "DrillDownFieldName").ToString
                                        drColumn.Item("ysnVisible") = PanelSource.Item("ysnColumn" & intColumnCount & "Visible").ToString

                                        ' For charts the sort order swaps each pair so the X axis
                                        ' field comes before its Y field: slot 1 gets intSort 2,
                                        ' slot 2 gets 1, slot 3 gets 4 and slot 4 gets 3.
                                        If strStyle = "Grid" Or strStyle = "Pivot Grid" Then
                                            drColumn.Item("intSort") = intColumnCount
                                        Else
                                            'one and two are y axis 1 is prefered
                                            If intColumnCount = 1 Then
                                                drColumn.Item("intSort") = 2
                                            ElseIf intColumnCount = 2 Then
                                                drColumn.Item("intSort") = 1
                                            ElseIf intColumnCount = 3 Then
                                                drColumn.Item("intSort") = 4
                                            ElseIf intColumnCount = 4 Then
                                                drColumn.Item("intSort") = 3
                                            End If
                                        End If

                                        drColumn.Item("intID") = intColumn
                                        drColumn.Item("strUserName") = DashboardData._gstrUserName
                                        dtDestinationColumn.Rows.Add(drColumn)
                                    End If
                                Next
                            End If
                            'Format
                            If dsPanels.Tables.IndexOf("tblSMDashboardPanelFormat") > -1 Then

                                dtFormat = dsPanels.Tables("tblSMDashboardPanelFormat")
                                dtDestinationFormat = dsDestination.Tables("tblSMDashboardPanelFormat")
                                dtDestinationFormat.Rows.Clear()

                                Dim drFormat As DataRow
                                For Each drFormat In dtFormat.Select("strPanelName = '" & Replace(strPanelName, "'", "''") & "'", "intSort")
                                    drFormat.Item("strUserName") = DashboardData._gstrUserName
                                    dtDestinationFormat.ImportRow(drFormat)
                                Next
                            End If

                            ' The panel row is added last, so an error anywhere above keeps it out
                            ' of the dataset.
                            dsDestination.Tables("tblSMDashboardPanel").Rows.Add(drPanel)

                        Catch ex As Exception
                            ' A failure while copying one panel is logged with its name, and the
                            ' loop moves on to the next row, skipping the save and tab placement
                            ' for this one.
                            Log.UpdateLog("Panel Import error on " & PanelSource.Item("strPanelName").ToString & " " & ex.Message, "")
                            Continue For

                        End Try

                        DashboardData.DashboardDatabaseSave(dsDestination, "ALL")
                        Dirty.IsDirty = False
                        Dirty.SetDataSaved(True)

                        Try
                            If strDefaultTab.Length > 0 Then

                                ' Counts the tabs that have the default tab name. Double quotes
                                ' inside the name are doubled because the SQL literal is delimited
                                ' by double quotes.
                                intColumn = AccessData.GetDefaultValue("SELECT Count(strTabName) AS intCount FROM tblSMDashboardPanelTab WHERE strTabName = """ & Replace(strDefaultTab, """", """""") & """")

                                If intColumn = 0 Then
                                    ' The new tab's intID and intSort are both one above the
                                    ' highest existing tab ID, so a highest ID of 7 gives 8 for
                                    ' both. The tab gets six columns, each as wide as the panel's
                                    ' default width.
                                    intRow = AccessData.GetDefaultValue("SELECT Max(intID) AS intMax FROM tblSMDashboardPanelTab")
                                    sbSQL.Length = 0
                                    sbSQL.Append("INSERT INTO tblSMDashboardPanelTab (strTabName, intColumnCount, intColumn1Width, intColumn2Width, intColumn3Width, intColumn4Width, intColumn5Width, intColumn6Width, intSort, intID, strUserName, strRenameTabName) VALUES (")
                                    ' OLE DB binds ? placeholders by position, not by name, so the
                                    ' tab name must be added before the user name to match their
                                    ' order in this statement.
                                    sbSQL.Append("?, ")
                                    sbSQL.Append("'" & "6" & "', ")
                                    sbSQL.Append("'" & intWidth & "', ")
                                    sbSQL.Append("'" & intWidth & "', ")
                                    sbSQL.Append("'" & intWidth & "', ")
                                    sbSQL.Append("'" & intWidth & "', ")
                                    sbSQL.Append("'" & intWidth & "', ")
                                    sbSQL.Append("'" & intWidth & "', ")
                                    intRow = intRow + 1
                                    sbSQL.Append("'" & intRow & "', ")
                                    sbSQL.Append("'" & intRow & "', ")
                                    sbSQL.Append("?, ")
                                    sbSQL.Append("'')")
                                    oleCmdDashBoard.CommandText = sbSQL.ToString
                                    oleCmdDashBoard.Parameters.Clear()
                                    oleCmdDashBoard.Parameters.AddWithValue("@strTabName", strDefaultTab)
                                    oleCmdDashBoard.Parameters.AddWithValue("@strUserName", If(DashboardData._gstrUserName, ""))
                                    oleCmdDashBoard.ExecuteNonQuery()
                                End If

                            End If

                        Catch ex As Exception

                            ' Failures while creating the tab are only written to debug output,
                            ' and the panel is still placed under that tab name below.
                            Debug.WriteLine(ex.Message)

                        End Try

                        If strDefaultTab.Length > 0 Then
                            If intTabID = 0 Then
                                ' With a highest intID of 40, two panels placed in one run get 41
                                ' and 42.
                                intTabID = AccessData.GetDefaultValue("SELECT Max(intID) AS intMax FROM tblSMDashboardPanelUser")
                            End If
                            intTabID = intTabID + 1

                            Dim intCount As Integer
                            Dim intHighest As Integer

                            ' Checks whether the requested column and row on this tab are already
                            ' taken for this user. A non-zero result is the sort value found
                            ' there.
                            intCount = AccessData.GetDefaultValue("SELECT intSort FROM tblSMDashboardPanelUser WHERE strTabName = """ & Replace(strDefaultTab, """", """""") & """ AND intColumn = " & intNewCol & " AND intSort = " & intNewSort & " AND strUserName = """ & Replace(DashboardData._gstrUserName, """", """""") & """")

                            ' intHighest is this user's highest sort on the whole tab, across all
                            ' columns.
                            intHighest = AccessData.GetDefaultValue("SELECT Max(intSort) AS intMax FROM tblSMDashboardPanelUser WHERE strTabName = """ & Replace(strDefaultTab, """", """""") & """ AND strUserName = """ & Replace(DashboardData._gstrUserName, """", """""") & """")

                            ' A free slot receives the panel at its requested column and row.
                            If intCount = 0 Then
                                oleCmdDashBoard.CommandText = "INSERT INTO tblSMDashboardPanelUser (strUserName, strTabName, strPanelName, intColumn, intSort, intID) VALUES (" & "?,  ?,    ?,     '" & intNewCol & "', '" & intNewSort & "',    '" & intTabID & "' )"
                                oleCmdDashBoard.Parameters.Clear()
                                oleCmdDashBoard.Parameters.AddWithValue("@strUserName", If(DashboardData._gstrUserName, ""))
                                oleCmdDashBoard.Parameters.AddWithValue("@strTabName", strDefaultTab)
                                oleCmdDashBoard.Parameters.AddWithValue("@strPanelName", If(strPanelName, ""))
                            Else

                                ' An occupied slot moves the panel to the end of the tab in the
                                ' same column. For example, with row 2 taken and a highest sort of
                                ' 5, the panel goes to sort 6.
                                If intNewSort = intCount Then
                                    intNewSort = intHighest + 1
                                    oleCmdDashBoard.CommandText = "INSERT INTO tblSMDashboardPanelUser (strUserName, strTabName, strPanelName, intColumn, intSort, intID) VALUES (" & "?,  ?,    ?,     '" & intNewCol & "', '" & intNewSort & "',    '" & intTabID & "' )"
                                    oleCmdDashBoard.Parameters.Clear()
                                    oleCmdDashBoard.Parameters.AddWithValue("@strUserName", If(DashboardData._gstrUserName, ""))
                                    oleCmdDashBoard.Parameters.AddWithValue("@strTabName", strDefaultTab)
                                    oleCmdDashBoard.Parameters.AddWithValue("@strPanelName", If(strPanelName, ""))
                                End If
                            End If

                            ' The three ? parameters are bound in the order user, tab, panel,
                            ' matching the INSERT column list.
                            oleCmdDashBoard.ExecuteNonQuery()

                        End If

                    End If
                Next

                ' Once all rows are done, the tab list is rebuilt and the dashboard is cleared and
                ' reloaded so the imported panels appear. This is the only path that returns True.
                oleConnDashBoard.Close()
                PanelTab.UpdateTabs()
                DashboardClear()
                LoadDashboard("Dashboard_Load_All", "")
                Return True
            Catch ex As Exception

                ' Any other error is logged, and the function reaches its end without a Return,
                ' yielding the default False. Finally disposes the connection on every exit from
                ' the Try, including the early returns.
                Log.UpdateLog(ex.Message, "")

            Finally
                If oleConnDashBoard IsNot Nothing Then oleConnDashBoard.Dispose()
            End Try

        Else
            Return False
        End If
    End Function

End Class
