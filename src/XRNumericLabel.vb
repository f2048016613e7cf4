' A report label exposes an integer Number property as its default bindable value and derives its
' displayed text from it. Text is hidden from binding and browsing; its getter formats the number
' and its setter parses back into the same field.
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports System.ComponentModel
Imports DevExpress.XtraReports.Localization
Imports System.Drawing
Imports System.Drawing.Design

<ToolboxBitmap(GetType(XRNumericLabel))> _
<DefaultBindablePropertyAttribute("Number")> _
Public Class XRNumericLabel : Inherits XRLabel

    Private myNumber As Integer

    <Bindable(True), _
     SRCategoryAttribute(ReportStringId.CatData), _
    DefaultValue(0)> _
    Public Overridable Property Number() As Integer
        Get
            Return myNumber
        End Get
        Set(ByVal Value As Integer)
            myNumber = Value
        End Set
    End Property

    <Bindable(False), _
    Browsable(False), EditorBrowsable(EditorBrowsableState.Never)> _
    Public Overrides Property Text() As String
        Get
            Return myNumber.ToString()
        End Get
        Set(ByVal value As String)
            Dim result As Integer
            ' TryParse accepts "42" or " 7 " with surrounding spaces but rejects "4.5" or "abc",
            ' which throw instead.
            If Integer.TryParse(value, result) Then
                myNumber = result
            Else
                Throw New ArgumentException("This text can't be converted to a number!")
            End If
        End Set
    End Property
End Class
