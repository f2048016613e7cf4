' Declares part of a designer-generated form, derived from iGuide._base, for per-tab column
' settings. It declares the controls for tab pages 5 and 6, each with display-column and
' column-width combos, a single-column grid, and up/down buttons. It also holds form-level state:
' two DataTables, six standalone grid combo editors, a cancel flag, a tab control reference and a
' tab string. The constructor builds the designer controls before any of them can be used.
Imports DevExpress.XtraGrid.Views.Grid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PanelLayout
    Inherits iGuide._base

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base class still releases its own resources even if disposing
        ' the container throws.
        Try
            ' Managed components are released only on an explicit Dispose; when disposing is False
            ' the container is left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses once the
    ''' controls are assigned.
    ''' </summary>
    Friend WithEvents btnUp4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblTabName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTabName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFiscalYear As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblFiscalYear As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' Tab page 5's controls repeat the same pattern as tab 6, with the digit in each name picking
    ''' the tab.
    ''' </summary>
    Friend WithEvents tabColumn5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lblDisplayColumns5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboDisplayColumns5 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblPixels5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblColumnWidth5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboColumnWidth5 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GridControl5 As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvwColumn5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemComboBox5 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents lblUp5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDown5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnDown5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUp5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tabColumn6 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lblDisplayColumns6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboDisplayColumns6 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblPixels6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblColumnWidth6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboColumnWidth6 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GridControl6 As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvwColumn6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemComboBox6 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents lblUp6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDown6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnDown6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUp6 As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Both tables start as Nothing, so code that reads them must run after something assigns them.
    ''' </summary>
    Dim dtDashboardPanel As DataTable
    Dim dtDashboardPanelUser As DataTable
    ''' <summary>
    ''' These six editors are created with the form instance itself, apart from the designer-built
    ''' RepositoryItemComboBox5 and 6.
    ''' </summary>
    Dim repCombo1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Dim repCombo2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Dim repCombo3 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Dim repCombo4 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Dim repCombo5 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Dim repCombo6 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    ''' <summary>
    ''' Starts False on every new form instance.
    ''' </summary>
    Dim blnCancel As Boolean = False
    ''' <summary>
    ''' Nothing until assigned, like strTab below.
    ''' </summary>
    Dim tabCtl As DevExpress.XtraTab.XtraTabControl
    Dim strTab As String

    ''' <summary>
    ''' InitializeComponent must run first, because the WithEvents control fields stay Nothing until
    ''' it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
