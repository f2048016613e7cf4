''' <summary>
''' Base form of the program's editing windows: the unsaved-edit flags of class Dirty, unqualified.
''' </summary>
Public Class _base
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Each member forwards to the same-named member of Dirty. These members are Shared and reach
    ''' Dirty through its type name, so every form that derives from _base reads and writes the same
    ''' Dirty state, not a flag of its own.
    ''' </summary>
    Public Shared Sub SetDirtyEvent(ByVal ctrl As Control)
        Dirty.SetDirtyEvent(ctrl)
    End Sub

    Public Shared Sub SetDataSaved(ByVal blnDataSaved As Boolean)
        Dirty.SetDataSaved(blnDataSaved)
    End Sub

    Public Shared Property IsDirty As Boolean
        Get
            Return Dirty.IsDirty
        End Get
        Set(ByVal value As Boolean)
            Dirty.IsDirty = value
        End Set
    End Property

    Public Shared ReadOnly Property IsDataSaved As Boolean
        Get
            Return Dirty.IsDataSaved
        End Get
    End Property

    Public Shared Property blnCheckClearLayout As Boolean
        Get
            Return Dirty.blnCheckClearLayout
        End Get
        Set(ByVal value As Boolean)
            Dirty.blnCheckClearLayout = value
        End Set
    End Property
End Class
