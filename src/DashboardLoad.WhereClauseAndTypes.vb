' Keeps dashboard settings and rewrites query text for the dashboard code that shares this module.
' The window's size and position go into the current user's registry. A filter condition is added
' to SQL text, either inside each existing WHERE or as a new WHERE placed before any GROUP BY or
' ORDER BY. Two small holder classes carry a date range and a column name with a broad type
' category. Grid and pivot grid layouts are turned into bytes and written into the panel rows of
' the dashboard dataset, and that table is then saved back.
Imports DevExpress.XtraBars
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraRichEdit
Imports System.ComponentModel.DataAnnotations
Imports DevExpress.XtraRichEdit.API.Word
Imports System
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO
Imports System.Web.Mail.SmtpMail
Imports System.data
Imports iGuide.DashboardData
Imports iGuide.Log
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Module DashboardLoad

#Region "Variables"


#End Region

#Region "Remember Dashboard Size"

    ''' <summary>
    ''' Writes four Integer values, which the registry stores as DWORD values, under a fixed subkey
    ''' of HKEY_CURRENT_USER. Any failure is logged and swallowed, so callers never see an exception
    ''' from here.
    ''' </summary>
    Public Sub DashboardSizeSet(ByVal intWidth As Integer, ByVal intHeight As Integer, ByVal intLeft As Integer, ByVal intTop As Integer)

        Try

            Dim key As Microsoft.Win32.RegistryKey

            key = My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE\VB and VBA Program Settings\SDB Trial",
                                                              True)

            ' OpenSubKey returns Nothing when the subkey does not exist yet, as on a first run.
            If key Is Nothing Then

                My.Computer.Registry.CurrentUser.CreateSubKey("SOFTWARE\VB and VBA Program Settings\SDB Trial")
                ' The key is opened again with writable set to True, because the SetValue calls
                ' below need write access.
                key = My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE\VB and VBA Program Settings\SDB Trial",
                                                                  True)

            End If

            key.SetValue("DashboardWidth", intWidth)
            key.SetValue("DashboardHeight", intHeight)
            key.SetValue("DashboardLeft", intLeft)
            key.SetValue("DashboardTop", intTop)

            key.Close()

        Catch ex As Exception

            UpdateLog(ex.Message, "")

        End Try

    End Sub

#End Region

#Region "Add Where Clause"

    ''' <summary>
    ''' Branches are tested in order and only the first match is used, so a WHERE in any of the
    ''' three spellings takes priority over GROUP BY, which takes priority over ORDER BY. On any
    ''' exception the error is logged and Nothing is returned; for example, a Nothing strDataSource
    ''' fails in Contains and gives Nothing.
    ''' </summary>
    Public Function AddWhereClause(ByVal strDataSource As String, ByVal WhereClause As String) As String

        Try

            Dim strNewDataSource As String = ""
            Dim intPosition As Integer = 0
            Dim intNewPosition As Integer = 0

            If strDataSource.Contains("WHERE ") = True Then

                ' Every occurrence of "WHERE " is rewritten, so a query containing a subquery
                ' gets the condition added in each WHERE, with existing conditions that contain OR
                ' kept in brackets. An existing WHERE is always used before
                ' any GROUP BY or ORDER BY, and only these three spellings, each with a trailing
                ' space, are recognised.
                strNewDataSource = AddToEachWhere(strDataSource, "WHERE ", WhereClause)

            ElseIf strDataSource.Contains("where ") = True Then

                strNewDataSource = AddToEachWhere(strDataSource, "where ", WhereClause)

            ElseIf strDataSource.Contains("Where ") = True Then

                strNewDataSource = AddToEachWhere(strDataSource, "Where ", WhereClause)

            ElseIf strDataSource.Contains("GROUP BY ") = True Then

                ' Only the first GROUP BY is used. For "SELECT a, COUNT(*) FROM t GROUP BY a" with
                ' "b = 1" the result is "SELECT a, COUNT(*) FROM t WHERE b = 1 GROUP BY a",
                ' because the trailing space in the inserted text separates it from the keyword.
                intNewPosition = strDataSource.IndexOf("GROUP BY ")

                strNewDataSource = strDataSource.Insert(intNewPosition, "WHERE " & WhereClause & " ")

            ElseIf strDataSource.Contains("Group By ") = True Then

                intNewPosition = strDataSource.IndexOf("Group By ")

                strNewDataSource = strDataSource.Insert(intNewPosition, "WHERE " & WhereClause & " ")

            ElseIf strDataSource.Contains("group by ") = True Then

                intNewPosition = strDataSource.IndexOf("group by ")

                strNewDataSource = strDataSource.Insert(intNewPosition, "WHERE " & WhereClause & " ")

            ElseIf strDataSource.Contains("ORDER BY ") = True Then

                intNewPosition = strDataSource.IndexOf("ORDER BY ")

                strNewDataSource = strDataSource.Insert(intNewPosition, "WHERE " & WhereClause & " ")

            ElseIf strDataSource.Contains("Order By ") = True Then

                intNewPosition = strDataSource.IndexOf("Order By ")

                strNewDataSource = strDataSource.Insert(intNewPosition, "WHERE " & WhereClause & " ")

            ElseIf strDataSource.Contains("order by ") = True Then

                intNewPosition = strDataSource.IndexOf("order by ")

                strNewDataSource = strDataSource.Insert(intNewPosition, "WHERE " & WhereClause & " ")

            Else

                ' With no recognised clause, the condition is appended at the end: "SELECT a FROM
                ' t" becomes "SELECT a FROM t WHERE b = 1".
                strNewDataSource = strDataSource & " WHERE " & WhereClause

            End If

            ' The full rewritten query is logged on every successful call.
            UpdateLog("AddWhereClause: " + strNewDataSource, "")

            Return strNewDataSource

        Catch ex As Exception

            UpdateLog(ex.Message, "")
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Works through each occurrence of strKeyword, matched with the exact casing passed in. For
    ''' each one it finds where that WHERE's condition ends and puts "WhereClause AND " in front of
    ''' the condition.
    ''' </summary>
    Private Function AddToEachWhere(ByVal strDataSource As String, ByVal strKeyword As String, ByVal WhereClause As String) As String

        Dim strResult As String = strDataSource
        Dim intStart As Integer = strResult.IndexOf(strKeyword)

        While intStart >= 0

            Dim intCond As Integer = intStart + strKeyword.Length
            Dim intEnd As Integer = intCond
            Dim intDepth As Integer = 0
            ' The upper-case copy is rebuilt on each pass because strResult grows with every
            ' insert. Keyword tests made against it then ignore case.
            Dim strUpper As String = strResult.ToUpper()

            ' Brackets are counted so that keywords inside a nested expression do not end the
            ' condition. A ")" reached at depth 0 means this WHERE sits inside a subquery, so its
            ' condition stops at that bracket. Otherwise the condition ends at GROUP BY, ORDER BY,
            ' UNION or LIMIT at depth 0, or at the end of the text.
            While intEnd < strResult.Length
                Dim ch As Char = strResult(intEnd)
                If ch = "("c Then
                    intDepth += 1
                ElseIf ch = ")"c Then
                    If intDepth = 0 Then Exit While
                    intDepth -= 1
                ElseIf intDepth = 0 AndAlso (String.CompareOrdinal(strUpper, intEnd, "GROUP BY ", 0, 9) = 0 OrElse
                                             String.CompareOrdinal(strUpper, intEnd, "ORDER BY ", 0, 9) = 0 OrElse
                                             String.CompareOrdinal(strUpper, intEnd, "UNION ", 0, 6) = 0 OrElse
                                             String.CompareOrdinal(strUpper, intEnd, "LIMIT ", 0, 6) = 0) Then
                    Exit While
                End If
                intEnd += 1
            End While

            ' Only conditions joined by OR need brackets; others are joined as they stand.
            Dim strPrefix As String = WhereClause & " AND "
            ' The \b word boundaries make "ORDER" and names such as "COLOR" fail to match, while a
            ' separate OR does match. For "WHERE x = 1 OR y = 2 ORDER BY z" with "b = 1", the
            ' result is "WHERE b = 1 AND (x = 1 OR y = 2) ORDER BY z".
            If System.Text.RegularExpressions.Regex.IsMatch(strUpper.Substring(intCond, intEnd - intCond), "\bOR\b") Then
                ' Trailing spaces are stepped over so the closing bracket follows the last word of
                ' the condition, not the space before the next clause.
                While intEnd > intCond AndAlso Char.IsWhiteSpace(strResult(intEnd - 1))
                    intEnd -= 1
                End While
                ' The ")" is inserted first because intEnd lies after intCond. Inserting at the
                ' later position leaves intCond pointing at the same place for the prefix insert.
                strResult = strResult.Insert(intEnd, ")")
                strPrefix &= "("
            End If
            strResult = strResult.Insert(intCond, strPrefix)
            ' The search resumes just after the inserted prefix, at the start of the original
            ' condition. A subquery WHERE inside that condition is therefore still found and
            ' filtered in turn.
            intStart = strResult.IndexOf(strKeyword, intCond + strPrefix.Length)

        End While

        Return strResult

    End Function

#End Region

#Region "Custom Date Range"

    ''' <summary>
    ''' Holds a from and to date as plain strings, with no parsing or check that the range is valid.
    ''' </summary>
    Public Class CustomDateRange

        Private _strDateFrom As String
        Private _strDateTo As String

        Public Sub New(ByVal strDateFrom As String,
                       ByVal strDateTo As String)

            _strDateFrom = strDateFrom
            _strDateTo = strDateTo

        End Sub

        Property DateFrom As String
            Get
                Return _strDateFrom
            End Get
            Set(ByVal value As String)
                _strDateFrom = value
            End Set
        End Property

        Property DateTo As String
            Get
                Return _strDateTo
            End Get
            Set(ByVal value As String)
                _strDateTo = value
            End Set
        End Property

    End Class

#End Region

#Region "Column List"

    ''' <summary>
    ''' Sorts a type name into Boolean, Text, Number or Date by substring tests, so "System.Int32"
    ''' becomes "Number" and "System.String" becomes "Text". Names that match no test, such as
    ''' "System.Guid", are kept unchanged.
    ''' </summary>
    Public Class ColumnList

        Private _ColumnName As String
        Private _ColumnType As String

        Public Sub New(ByVal ColumnName As String,
                       ByVal ColumnType As String)

            _ColumnName = ColumnName

            If ColumnType.Contains("Boolean") Then
                _ColumnType = "Boolean"
            ElseIf ColumnType.Contains("String") Then
                _ColumnType = "Text"
            ElseIf ColumnType.Contains("Byte") Then
                _ColumnType = "Number"
            ElseIf ColumnType.Contains("Char") Then
                _ColumnType = "Text"
            ElseIf ColumnType.Contains("DateTime") Then
                _ColumnType = "Date"
            ElseIf ColumnType.Contains("Decimal") Then
                _ColumnType = "Number"
            ElseIf ColumnType.Contains("Double") Then
                _ColumnType = "Number"
            ElseIf ColumnType.Contains("Int16") Then
                _ColumnType = "Number"
            ElseIf ColumnType.Contains("Int32") Then
                _ColumnType = "Number"
            ElseIf ColumnType.Contains("Int64") Then
                _ColumnType = "Number"
            ElseIf ColumnType.Contains("Single") Then
                _ColumnType = "Number"
            Else
                _ColumnType = ColumnType
            End If

        End Sub

        Property ColumnName As String
            Get
                Return _ColumnName
            End Get
            Set(ByVal value As String)
                _ColumnName = value
            End Set
        End Property

        Property ColumnType As String
            Get
                Return _ColumnType
            End Get
            Set(ByVal value As String)
                ' The setter stores the value exactly as given and does not apply the mapping done
                ' in the constructor.
                _ColumnType = value
            End Set
        End Property

    End Class

#End Region

#Region "Grid Layout"

    ''' <summary>
    ''' Does nothing unless the _gblnSaveGridLayout flag is set. With the default "All", every tab
    ''' row of the current user is processed. Any other value is taken as a control name with a
    ''' three-character prefix, so "tabSales" saves only the tab "Sales".
    ''' </summary>
    Public Sub SaveGridLayout(Optional ByVal strTab As String = "All")

        If _gblnSaveGridLayout = True Then

            Dim dsDashboard As New DataSet
            Dim grid As GridControl
            Dim view As GridView
            Dim bytLayout As Byte()
            Dim pivotgrid As PivotGridControl
            Dim stream As System.IO.MemoryStream
            Dim strPanel As String = ""
            Dim strTabName As String = ""
            Dim ColumnList As New List(Of String)

            Try

                dsDashboard = DashboardDatabaseOpen("ALL", "")

                With dsDashboard

                    If strTab = "All" Then

#Region "All Tabs"

#Region "Loop Through Tabs"
                        'loop through controls and save grid layouts all tabs
                        Dim PanelTable As DataTable = .Tables("tblSMDashboardPanelTab")
                        Dim oDRDashboards As DataRow()
                        Dim oDRDashboard As DataRow

                        PanelTable.DefaultView.Sort = "intSort"
                        ' Single quotes in the user name are doubled so the DataTable.Select
                        ' filter stays valid. The second argument returns the rows ordered by
                        ' intSort.
                        oDRDashboards = PanelTable.Select("strUserName = '" & _gstrUserName.Replace("'", "''") & "'", "intSort")

                        If oDRDashboards.Length > 0 Then

                            For Each oDRDashboard In oDRDashboards

                                strTabName = oDRDashboard("strTabName").ToString
                                ColumnList.Add(strTabName)

                            Next

                        End If

#End Region

#End Region

                    Else

#Region "One Tab"

                        'loop through controls and save grid layouts
                        strTab = strTab.Remove(0, 3)
                        ColumnList.Add(strTab)

#End Region

                    End If

                    For Each strTabName In ColumnList

                        ' Controls are reached through the path tabDashboard, then "tab" plus the
                        ' name, then "scr" plus the name. If one of these is missing the outer
                        ' Catch logs the error, and the save below is skipped for every tab.
                        For Each C As Control In My.Forms.Dashboard.Controls("tabDashboard").Controls("tab" & strTabName).Controls("scr" & strTabName).Controls

                            If TypeOf C Is GridControl Or TypeOf C Is PivotGridControl Then

                                Try

                                    stream = New System.IO.MemoryStream

                                    If TypeOf C Is GridControl Then

                                        grid = C
                                        ' Only the grid's first view has its layout saved.
                                        view = grid.Views(0)
                                        view.SaveLayoutToStream(stream)

                                    Else

                                        pivotgrid = C
                                        pivotgrid.SaveLayoutToStream(stream)

                                    End If

                                    bytLayout = stream.ToArray
                                    stream.Dispose()

                                    ' The panel key is the control name minus its first three
                                    ' characters, so "grdSales" looks up panel "Sales".
                                    strPanel = C.Name.Remove(0, 3)

                                    Dim PanelTable As DataTable = .Tables("tblSMDashboardPanel")
                                    Dim oDRPanels As DataRow()
                                    Dim oDRPanel As DataRow

                                    oDRPanels = PanelTable.Select("strPanelName = '" & strPanel.Replace("'", "''") & "' AND strUserName = '" & _gstrUserName.Replace("'", "''") & "'")

                                    If oDRPanels.Length > 0 Then

                                        ' Every matching row for this panel and user gets the same
                                        ' layout bytes. A grid fills imgLayoutGrid and a pivot
                                        ' grid fills imgLayoutPivotGrid.
                                        For Each oDRPanel In oDRPanels

                                            If TypeOf C Is GridControl Then
                                                oDRPanel("imgLayoutGrid") = bytLayout
                                            Else
                                                oDRPanel("imgLayoutPivotGrid") = bytLayout
                                            End If

                                        Next

                                    End If

                                Catch ex As Exception

                                    ' A failure on one control is only written to the console, and
                                    ' the loop goes on to the remaining controls.
                                    Console.Write(ex.Message)

                                End Try

                            End If

                        Next

                    Next

                    ' Only tblSMDashboardPanel is written back. The tab table was only read here.
                    DashboardDatabaseSave(dsDashboard, "tblSMDashboardPanel")

                    UpdateLog("iGuide Closed", "")

                End With

            Catch ex As Exception

                UpdateLog(ex.Message, "")

            End Try

        End If

    End Sub

#End Region

End Module
