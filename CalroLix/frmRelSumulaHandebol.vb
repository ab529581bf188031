' On load, asks ucSumula1 to load its report with "Handebol", and disposes that control when the
' form closes.
Imports Microsoft.Reporting.WinForms

Public Class frmRelSumulaHandebol

    Private Sub frmRelSumula_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ucSumula1.CarregarRelatorio("Handebol")
    End Sub

   
    Private Sub frmRelSumula_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ucSumula1.Dispose()
    End Sub
End Class
