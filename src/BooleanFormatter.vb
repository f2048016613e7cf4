''' <summary>
''' Shows a Boolean cell as the panel's captions: trueText for True, -1, 1 or "True"; falseText for any
''' other value; an empty cell stays empty.
''' </summary>
Public Class BooleanFormatter
    Implements IFormatProvider, ICustomFormatter

    Private ReadOnly strTrue As String
    Private ReadOnly strFalse As String

    Public Sub New(ByVal trueText As String, ByVal falseText As String)
        strTrue = trueText
        strFalse = falseText
    End Sub

    Public Function GetFormat(ByVal formatType As Type) As Object Implements IFormatProvider.GetFormat
        Return If(formatType Is GetType(ICustomFormatter), Me, Nothing)
    End Function

    Public Function Format(ByVal strFormat As String, ByVal arg As Object, ByVal provider As IFormatProvider) As String Implements ICustomFormatter.Format
        If arg Is Nothing OrElse IsDBNull(arg) Then Return ""
        Select Case arg.ToString.ToLowerInvariant
            Case "true", "-1", "1"
                Return strTrue
        End Select
        Return strFalse
    End Function
End Class
