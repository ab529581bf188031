''' <summary>
''' Shows a hand pointer while the mouse is over this control and restores the default pointer once
''' it leaves.
''' </summary>
Public Class btnPadrao

    Private Sub btnPadrao_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnPadrao_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub
End Class
