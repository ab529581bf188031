''' <summary>
''' Edits the observation text and the referee-report flag of the game whose code is in
''' __Parametros.CodJogo. On load it filters the game records by that code and fills the text box
''' and checkbox; on insert it loads the same game into a new csJogo, assigns those two fields and
''' calls Submit. Cancel and Escape both pass through a Yes/No confirmation before closing, and the
''' hover handlers only swap the cursor.
''' </summary>
Public Class frmObservacao
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Only a Yes answer closes the form; No leaves the edit open.
        If MessageBox.Show("Deseja realmente cancelar essa operação?", "Cancelar Operação", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub btnInserir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInserir.Click
        Try
            ' Trim rejects whitespace-only input too, so "   " counts as empty and nothing is
            ' saved.
            If Trim(Me.txtObservacao.Text) = String.Empty Then
                MessageBox.Show("O campo observação não pode ser vazio.", "Inválido", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            With New GALRANIA.Dados.csJogo()
                .LimpaVar()
                ' The game is fetched by its code before the two fields are assigned, so Submit
                ' runs on that game's data.
                .GetDetail(__Parametros.CodJogo)
                ' Single quotes are stripped, so "it's" is saved as "its"; the counter in
                ' lblCaracteres counted them before removal.
                .DSCOBSERVACAO = Me.txtObservacao.Text.Replace("'", "")
                ' A checked box is stored as 1, an unchecked one as 0.
                .INDRELATORIOFISICO = IIf(Me.chkRelArbitro.Checked = True, 1, 0)
                .Submit()
            End With
            If MessageBox.Show("Observação salva com sucesso.", "Sucesso", MessageBoxButtons.OK, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
                Me.Close()
            End If
        Catch ex As Exception
            ' The handler name is appended to the message before TrataErro formats it for display.
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - btnInserir_Click - linha: " & Erl)))
        End Try
    End Sub

    Private Sub txtObservacao_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtObservacao.TextChanged
        Me.lblCaracteres.Text = Me.txtObservacao.Text.Length
    End Sub

    Private Sub frmObservacao_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then Me.btnCancelar.PerformClick()
    End Sub

    Private Sub frmObservacao_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            With New GALRANIA.Dados.csJogo
                Dim retorno = From JOGO In .GetDetail("")
                              Where JOGO.PKCODJOGO = __Parametros.CodJogo
                              Select New With {JOGO.DSCOBSERVACAO, JOGO.INDRELATORIOFISICO}
                ' With no matching game, the controls keep their designer defaults.
                If retorno.Count > 0 Then
                    ' A database null observation is shown as an empty box instead of being
                    ' assigned directly.
                    Me.txtObservacao.Text = IIf(IsDBNull(retorno(0).DSCOBSERVACAO), String.Empty, retorno(0).DSCOBSERVACAO)
                    ' The stored 1 or 0 converts implicitly, so 1 checks the box and 0 clears it.
                    Me.chkRelArbitro.Checked = retorno(0).INDRELATORIOFISICO
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - frmObservacao_Load - linha: " & Erl)))
        End Try
    End Sub

    Private Sub btnCancelar_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseEnter
        ' Each of the three controls switches to the hand cursor on enter and back to default on
        ' leave.
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnCancelar_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnInserir_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInserir.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnInserir_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInserir.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub chkRelArbitro_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRelArbitro.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub chkRelArbitro_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRelArbitro.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub
End Class
