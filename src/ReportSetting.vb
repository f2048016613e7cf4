' Holds the controls and working state of the report settings form and cleans them up on disposal.
' Dispose releases the designer's component container and then the base form's resources; the
' constructor builds the controls through InitializeComponent.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPivotGrid
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ReportSetting
    Inherits _base

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base cleanup run even when releasing the components throws.
        Try
            ' Components are released only on an explicit Dispose, not during finalization, and
            ' only when the container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs on every path, so the base class always gets to release its own resources.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Despite its prefix, this is declared as a MemoExEdit, a drop-down memo editor, not a combo
    ''' box.
    ''' </summary>
    Friend WithEvents cboDataSource As DevExpress.XtraEditors.MemoExEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblUp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDown As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMoveDownColumn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnMoveUpColumn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents repDateEdit As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents repSearchLookUpEdit As DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
    Friend WithEvents RepositoryItemSearchLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents repColumnComboBox As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents lblReportTemplate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboReportTemplate As DevExpress.XtraEditors.ComboBoxEdit

#Region "Variables"
    ''' <summary>
    ''' Created once per form instance, so it starts empty rather than Nothing.
    ''' </summary>
    Dim dsReport As New DataSet
    Private dtDelete As DataTable
    Private _View As ColumnView
    Private drDelete As DataRow
    ''' <summary>
    ''' Stays Nothing until bytes are assigned.
    ''' </summary>
    Dim rptImport As Byte() = Nothing
    Private _pstrReport As String
    Private pstrConnection As String = Nothing
    Private pstrDataSource As String = Nothing
    Private blnDirty As Boolean
    ''' <summary>
    ''' These flags start False.
    ''' </summary>
    Private blnCancel As Boolean = False
    Private blnQueryUpdate As Boolean = False
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
