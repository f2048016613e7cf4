' Builds the fixed, ordered list of condition labels offered for date fields.
Imports System
Imports System.Data.SqlClient

Partial Module DashboardLoad

#Region "Condition List for Date Fields"
    ''' <summary>
    ''' Each call creates a new list, so a caller can change the returned entries without affecting
    ''' later calls.
    ''' </summary>
    Function DateConditionList() As List(Of String)
        Dim conds As New List(Of String)
        ' AddRange keeps the array order: "All Dates" comes first and "Custom" second, followed by
        ' the named ranges, 26 labels in all.
        conds.AddRange(New String() {"All Dates", "Custom", "Today", "This Week", _
                                        "This Week to Date", "This Month", "This Month to Date", _
                                        "This Quarter", "This Quarter to Date", "This Year", _
                                        "This Year to Date", "Yesterday", "2 Days Ago", _
                                        "Last Week", "Last Week Sat to Fri", "Last 7 Days", _
                                        "Last 7 to Next 7 Days", "Last Week to Date", "Last Month", "Last 30 Days", _
                                        "Last 30 to Next 30 Days", "Last Month to Date", "Last Quarter", _
                                        "Last Quarter to Date", "Last Year", "Last Year to Date"})
        Return conds
    End Function

#End Region

End Module
