' Sets up the PanelSetting control, a subclass of _base, by running InitializeComponent when it is
' constructed. On disposal it releases the components container before base disposal. It also
' holds form-level DevExpress repository editors, a DataSet and the panel, style, print and state
' fields.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraGrid.Views.Layout
Imports DevExpress.XtraGrid.Views.Grid


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PanelSetting
    Inherits _base

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the components container
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region

    Dim ds As New DataSet
    Dim dtDelete As DataTable
    Dim drDelete As DataRow
    ''' <summary>
    ''' Both repButton1 and repCombo1 are RepositoryItemComboBox instances.
    ''' </summary>
    Dim repButton1 As New RepositoryItemComboBox
    Dim repCombo1 As New RepositoryItemComboBox
    Dim repColor1 As New RepositoryItemColorEdit
    Dim PrintPanelList As New ArrayList
    Dim PrintPanelListComboBox As New ArrayList
    Private _pstrExportFilename As String


    Private _pstrPanel As String
    Private _pstrStyle As String = ""
    ''' <summary>
    ''' The print count and ID start at zero and the flags start at False; _pblnDirty is also False
    ''' by default.
    ''' </summary>
    Private _pintPrintCount As Integer = 0
    Private _pblnDirty As Boolean
    Private _pblnCancel As Boolean = False
    Private _pintID As Integer = 0
    Private _pblnClearLayout As Boolean = False

End Class
