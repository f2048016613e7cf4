Imports DevExpress.XtraReports.UserDesigner
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Imports DevExpress.XtraBars


Partial Public Class ReportDesigner
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim blnPreviewWarning As Boolean = False
    Public _strReportName As String = ""
    Public _strDataSource As String = ""
    Public _strConnection As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Skip on finalizer calls, where managed objects may already be collected; components
        ' stays Nothing if the designer created none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always runs so the base form releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
