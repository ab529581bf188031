''' <summary>
''' Asks the embedded ucSumula1 control to load the "Basquete" report when the form loads, and
''' disposes that control when the form starts closing.
''' </summary>
Public Class frmRelSumulaBasquete
    Private Sub frmRelSumula_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ucSumula1.CarregarRelatorio("Basquete")
    End Sub

    Private Sub frmRelSumula_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ucSumula1.Dispose()
    End Sub
End Class
