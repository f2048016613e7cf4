' Tracks unsaved edits through shared flags. SetDirtyEvent walks a control tree recursively and
' attaches SetDirty to editor value changes and to the row-count and cell-value changes of grid
' views. SetDirty sets IsDirty. When blnCheckClearLayout is on, it also raises
' DashboardData._gblnClearLayoutEdit if the focused grid column is one of the listed layout
' columns. No code here clears IsDirty, and IsDataSaved changes only through SetDataSaved.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid

Public Class Dirty
    ''' <summary>
    ''' Set to True by any hooked change; nothing in this class resets it.
    ''' </summary>
    Public Shared IsDirty As Boolean = False
    Public Shared IsDataSaved As Boolean = False
    Public Shared blnCheckClearLayout As Boolean = False

    ''' <summary>
    ''' Handlers are added on every call and are never removed, so hooking the same container twice
    ''' makes SetDirty run twice per change. The single Try around the loop means one exception
    ''' stops hooking all remaining controls.
    ''' </summary>
    Public Shared Sub SetDirtyEvent(ByVal ctrl As System.Windows.Forms.Control)
        Try
            Dim control As System.Windows.Forms.Control
            For Each control In ctrl.Controls
                ' These are separate If tests, not ElseIf. An editor whose type derives from
                ' TextEdit also matches the first test and gets SetDirty attached once per
                ' matching test.
                If TypeOf (control) Is DevExpress.XtraEditors.TextEdit Then
                    Dim edit As DevExpress.XtraEditors.TextEdit
                    edit = control
                    AddHandler edit.EditValueChanged, AddressOf SetDirty

                End If

                If TypeOf (control) Is DevExpress.XtraEditors.ComboBoxEdit Then
                    Dim comboBoxEditor As DevExpress.XtraEditors.ComboBoxEdit
                    comboBoxEditor = control
                    AddHandler comboBoxEditor.EditValueChanged, AddressOf SetDirty
                End If

                If TypeOf (control) Is DevExpress.XtraEditors.MemoEdit Then
                    Dim memoEditor As DevExpress.XtraEditors.MemoEdit
                    memoEditor = control
                    AddHandler memoEditor.EditValueChanged, AddressOf SetDirty
                End If

                If TypeOf (control) Is DevExpress.XtraEditors.MemoExEdit Then
                    Dim memoExEditor As DevExpress.XtraEditors.MemoExEdit
                    memoExEditor = control
                    AddHandler memoExEditor.EditValueChanged, AddressOf SetDirty
                End If

                If TypeOf (control) Is DevExpress.XtraEditors.CheckEdit Then
                    Dim checkEditor As DevExpress.XtraEditors.CheckEdit
                    checkEditor = control
                    AddHandler checkEditor.EditValueChanged, AddressOf SetDirty
                End If

                If TypeOf (control) Is DevExpress.XtraGrid.GridControl Then
                    Dim datagrid As DevExpress.XtraGrid.GridControl
                    datagrid = control

                    Dim view As DevExpress.XtraGrid.Views.Grid.GridView
                    ' The loop variable is typed GridView, so a view of another kind in
                    ' ViewCollection fails the cast. That jumps to the outer Catch and ends the
                    ' walk.
                    For Each view In datagrid.ViewCollection
                        AddHandler view.RowCountChanged, AddressOf SetDirty
                    Next view
                End If

                ' Repeats the grid test only to attach CellValueChanged, so each grid view ends up
                ' with two SetDirty handlers.
                If TypeOf (control) Is DevExpress.XtraGrid.GridControl Then
                    Dim datagrid As DevExpress.XtraGrid.GridControl
                    datagrid = control

                    Dim view As DevExpress.XtraGrid.Views.Grid.GridView
                    For Each view In datagrid.ViewCollection
                        AddHandler view.CellValueChanged, AddressOf SetDirty
                    Next view
                End If
                ' Recursing into any control with children reaches editors nested in panels, tab
                ' pages and group boxes.
                If control.Controls.Count > 0 Then
                    SetDirtyEvent(control)
                End If
            Next control
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Shared Sub SetDirty(ByVal sender As Object, ByVal e As EventArgs)
        Try
            IsDirty = True
            ' The layout check treats sender as a GridView. For an editor sender, gvw stays
            ' Nothing, and the FocusedColumn access throws into the outer Catch.
            If blnCheckClearLayout Then
                Dim gvw As DevExpress.XtraGrid.Views.Grid.GridView = Nothing
                Try
                    gvw = sender
                Catch ex As Exception
                    System.Console.Write(ex.Message)
                End Try
                Dim strName As String = gvw.FocusedColumn.Name

                ' Only edits made while one of these layout columns is focused flag a layout
                ' change. For example, editing a cell under colWidth sets the flag; editing under
                ' any other column leaves it unchanged.
                If strName = "colCaption" Or strName = "colWidth" Or strName = "colAlignment" Or strName = "colFormat" Or strName = "colFooter" Or strName = "colDrillDownColumn" Or strName = "colSort" Then
                    DashboardData._gblnClearLayoutEdit = True
                End If
            End If
        Catch ex As Exception
            System.Console.Write(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Only stores the value; it does not touch IsDirty.
    ''' </summary>
    Public Shared Sub SetDataSaved(ByVal blnDataSaved As Boolean)
        IsDataSaved = blnDataSaved
    End Sub

End Class
