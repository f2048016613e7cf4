' Dialog that writes the entered true and false texts into the strFormatTrue and strFormatFalse
' cells of one row of the grid view held in _GridColumnView.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Public Class BooleanFormat
    Public _GridColumnView As GridView

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' Non-numeric row handle text throws here, is logged, and leaves the dialog open.
            Dim intIndex As Integer = CType(txtRowHandle.Text, Integer)

            _GridColumnView.SetRowCellValue(intIndex, "strFormatTrue", txtTrue.Text)
            _GridColumnView.SetRowCellValue(intIndex, "strFormatFalse", txtFalse.Text)
            Me.Close()

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub


End Class
