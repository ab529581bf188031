''' <summary>
''' When loaded, the form asks ucSumula1 to load the "Futebol" report; when closing, it disposes
''' that control.
''' </summary>
Public Class frmRelSumulaFutebol

    Private Sub frmRelSumula_Load(sender As Object, e As EventArgs) Handles Me.Load
        ucSumula1.CarregarRelatorio("Futebol")
    End Sub

    Private Sub frmRelSumula_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' ucSumula1 is disposed while the form is closing, so it must not be used after this
        ' point.
        ucSumula1.Dispose()
    End Sub
End Class
