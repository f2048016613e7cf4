' Calls the dashboard license web service and exposes its result as tables. The DashBoardWS
' constructor sends the user's credentials, MAC address, a new-panels flag and the application
' version. It then hands the returned DataSet to DashboardEntity, which copies the Exceptions,
' Panels, Permissions and Versions tables into its own DataTables by name. Callers read those
' tables, the license and fiscal-year values from the first Permissions row, and any error message
' from the first Exceptions row.
Option Explicit On

Namespace WebService
''' <summary>
''' Each member's name is the table name looked up in the service result, because PopulateTable
''' converts the enum value to text.
''' </summary>
Friend Class DashBoardEntityNames
    Friend Enum EntityNames
        Exceptions
        Permissions
        Panels
        Versions
    End Enum
End Class
Friend Class DashBoardWS
    Private _WS As BCDashboard.ValidateDashboard
    Private _DashboardWSEntity As DashboardEntity
    Sub New(ByVal UserName As String, ByVal Password As String, ByVal MacAddress As String, Optional ByVal GetNewPanels As Boolean = False)
        _WS = New BCDashboard.ValidateDashboard
        ' The endpoint comes from application settings rather than from the address built into the
        ' proxy.
        _WS.Url = My.MySettings.Default.Dashboard_BCDashboard_ValidateDashboard
        Dim Ds As New DataSet("ServiceCallResult")
        ' The proxy is dropped right after this call, and only the wrapped result is kept.
        Ds = _WS.validateDashboardLicense(UserName, Password, MacAddress, GetNewPanels, Version.VersionNumber)
        _WS = Nothing
        _DashboardWSEntity = New DashboardEntity(Ds)
        Ds = Nothing
    End Sub
    ''' <summary>
    ''' Passes the user name to the service's ForgotPassword call and returns its string array as
    ''' is. Unlike the constructor, it does not set Url.
    ''' </summary>
    Public Shared Function EmailPassword(ByVal UserName As String) As String()
        Dim _WS As New BCDashboard.ValidateDashboard
        Return _WS.ForgotPassword(UserName)
    End Function

    Public ReadOnly Property DashboardEntities() As DashboardEntity
        Get
            Return _DashboardWSEntity
        End Get
    End Property
    Protected Friend NotInheritable Class DashboardEntity
        ''' <summary>
        ''' Inside DashboardEntity the nested Exception class hides System.Exception, so Exception
        ''' here names this DataTable type.
        ''' </summary>
        Private Class DashboardPanel
            Inherits DataTable
            Public Sub New()
                Me.TableName = "Panels"
            End Sub
        End Class
        Private Class Permission
            Inherits DataTable
            Public Sub New()
                Me.TableName = "Permissions"
            End Sub
        End Class
        Private Class Exception
            Inherits DataTable
            Public Sub New()
                Me.TableName = "Exceptions"
            End Sub
        End Class
        Private Class DashboardVersion
            Inherits DataTable
            Public Sub New()
                Me.TableName = "DashboardVersions"
            End Sub
        End Class

        ''' <summary>
        ''' Each table starts empty, so a table missing from the service result reads as zero rows.
        ''' </summary>
        Private _Panels As New DashboardPanel
        Private _Permissions As New Permission
        Private _Exceptions As New Exception
        Private _DashboardVersions As New DashboardVersion
        Sub New(ByVal Data As DataSet)
            PopulateTables(Data)
        End Sub
        ''' <summary>
        ''' With no service result, the Panels, Permissions and Exceptions fields become Nothing,
        ''' while DashboardVersions keeps its empty table.
        ''' </summary>
        Private Sub PopulateTables(ByVal Data As DataSet)
            If Data Is Nothing Then
                _Panels = Nothing
                _Permissions = Nothing
                _Exceptions = Nothing
                Exit Sub
            End If
            PopulateTable(DashBoardEntityNames.EntityNames.Exceptions, Data)
            PopulateTable(DashBoardEntityNames.EntityNames.Panels, Data)
            PopulateTable(DashBoardEntityNames.EntityNames.Permissions, Data)
            PopulateTable(DashBoardEntityNames.EntityNames.Versions, Data)
        End Sub
        Private Sub PopulateTable(ByVal EntityName As DashBoardEntityNames.EntityNames, ByVal Data As DataSet)
            Dim TableName As String
            TableName = EntityName.ToString

            ' A table absent from the result leaves the matching local table unchanged.
            If Not Data.Tables.Contains(TableName) Then Exit Sub
            Select Case EntityName
                Case DashBoardEntityNames.EntityNames.Exceptions
                    ' Old rows are cleared before merging, so the local table holds only the
                    ' latest service rows.
                    _Exceptions.Rows.Clear()
                    _Exceptions.Merge(Data.Tables(TableName))
                Case DashBoardEntityNames.EntityNames.Panels
                    _Panels.Clear()
                    _Panels.Merge(Data.Tables(TableName))
                Case DashBoardEntityNames.EntityNames.Permissions
                    _Permissions.Clear()
                    _Permissions.Merge(Data.Tables(TableName))
                Case DashBoardEntityNames.EntityNames.Versions
                    _DashboardVersions.Clear()
                    _DashboardVersions.Merge(Data.Tables(TableName))
            End Select

        End Sub

        ''' <summary>
        ''' Declared without a type, so it returns Object and callers must cast it to DataTable.
        ''' </summary>
        Public ReadOnly Property Panels()
            Get
                Return _Panels
            End Get
        End Property

        Public ReadOnly Property Permissions()
            Get
                Return _Permissions
            End Get
        End Property
        ''' <summary>
        ''' The permission-based properties read only the first Permissions row. With no rows,
        ''' UserInactive gives False and the license and version properties give an empty string.
        ''' </summary>
        Public ReadOnly Property UserInactive() As Boolean
            Get
                If _Permissions.Rows.Count <= 0 Then Return False
                Return CBool(_Permissions.Rows(0).Item("inactive"))
            End Get
        End Property
        Public ReadOnly Property UserLicense() As String
            Get
                If _Permissions.Rows.Count <= 0 Then Return ""
                Return _Permissions.Rows(0).Item("DashboardLicense").ToString
            End Get
        End Property
        Public ReadOnly Property DashboardLatestVersion() As String
            Get
                If _Permissions.Rows.Count <= 0 Then Return ""
                Return _Permissions.Rows(0).Item("DashboardLatestVersion").ToString
            End Get
        End Property
        Public ReadOnly Property FiscalYearFrom() As Date
            Get
                If _Permissions.Rows.Count <= 0 Then Return ""
                Return _Permissions.Rows(0).Item("FiscalYearFrom")
            End Get
        End Property

        ''' <summary>
        ''' Declared as String, so the date here and the integers in the next two properties are
        ''' converted back to text on return.
        ''' </summary>
        Public ReadOnly Property FiscalYearTo() As String
            Get
                If _Permissions.Rows.Count <= 0 Then Return ""
                Return CDate(_Permissions.Rows(0).Item("FiscalYearTo"))
            End Get
        End Property
        Public ReadOnly Property FiscalYearMonth() As String
            Get
                If _Permissions.Rows.Count <= 0 Then Return ""
                Return CInt(_Permissions.Rows(0).Item("FiscalYearMonth"))
            End Get
        End Property
        Public ReadOnly Property FiscalYearDay() As String
            Get
                If _Permissions.Rows.Count <= 0 Then Return ""
                Return CInt(_Permissions.Rows(0).Item("FiscalYearDay"))
            End Get
        End Property

        Public ReadOnly Property Exceptions()
            Get
                Return _Exceptions
            End Get
        End Property
        Public ReadOnly Property DashboardVersions()
            Get
                Return _DashboardVersions
            End Get
        End Property
        Public ReadOnly Property HasException() As Boolean
            Get
                If _Exceptions.Rows.Count > 0 Then Return True
                Return False
            End Get
        End Property
        ''' <summary>
        ''' Returns the first field of the first exception row, or Nothing when there are no
        ''' exception rows.
        ''' </summary>
        Public ReadOnly Property GetException() As String
            Get
                Dim Msg As String
                If Not HasException Then Return Nothing
                Msg = _Exceptions.Rows(0).Item(0)
                Return Msg
            End Get

        End Property
    End Class

End Class
End Namespace
