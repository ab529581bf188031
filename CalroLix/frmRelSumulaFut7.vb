' Shows the Fut7 report through ucSumula1 when the form loads, and disposes that control as the
' form closes.
Partial Public Class frmRelSumulaFut7

    Private Sub frmRelSumulaFutsal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ucSumula1.CarregarRelatorio("Fut7")
    End Sub

    Private Sub frmRelSumulaFutsal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.ucSumula1.Dispose()
    End Sub
End Class
