''' <summary>
''' Shows the scoresheet user control loaded with "Voleibol", and disposes that control when the
''' form closes.
''' </summary>
Public Class frmRelSumulaVoleibol

  Private Sub frmRelSumulaVoleibol_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
    ucSumula1.CarregarRelatorio("Voleibol")
  End Sub

  Private Sub frmRelSumulaVoleibol_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ucSumula1.Dispose()
  End Sub

End Class
