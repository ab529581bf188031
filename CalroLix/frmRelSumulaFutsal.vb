''' <summary>
''' On load, passes "Futsal" to ucSumula1's CarregarRelatorio; while the form is closing, disposes
''' that control.
''' </summary>
Public Class frmRelSumulaFutsal

    Private Sub frmRelSumulaFutsal_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ucSumula1.CarregarRelatorio("Futsal")
    End Sub

    Private Sub frmRelSumulaFutsal_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ucSumula1.Dispose()
    End Sub
End Class
