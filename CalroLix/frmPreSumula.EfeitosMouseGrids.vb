' Handles the pre-match form's add-athlete button, the hover feedback on its buttons, and the
' behaviour of its player grids. Each hover handler changes the cursor and usually swaps a button
' image. For the section buttons, the highlighted image stays while that section's panel is
' visible, so it also marks the open section. The starter grid recounts ticked starters on every
' pending edit and compares the count with the sport's maximum. After each data binding, the grid
' paints red every row whose athlete has an open punishment. Double-clicks and the Enter key reuse
' the class's click handlers and CarregarJogo.
Imports GALRANIA.Dados
Imports System.Data.SqlClient
Imports DPUruNet

Partial Public Class frmPreSumula
    Inherits System.Windows.Forms.Form

    'Adiciona um jogador e permite cadastrá-lo já como da equipe
    Private Sub btnAdicionarAtleta_Click(sender As System.Object, e As System.EventArgs) Handles btnAdicionarAtleta.Click
        Try

            ' Passes the codigo field and this form to the dialog; ShowDialog blocks until it
            ' closes, so whatever the dialog does to this form is finished before this handler
            ' returns.
            Dim Adicionar = New frmAdicionaAtleta(codigo, Me)
            Adicionar.ShowDialog()

        Catch ex As Exception
            ' Only the original message text goes into the new exception, so the stack trace and
            ' any inner exception are not carried along; the user sees the string TrataErro
            ' returns.
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - btnAdicionarAtleta_Click - linha: " & Erl())))
        End Try
    End Sub

#Region "Efeitos do mouse"

    ''' <summary>
    ''' This button has no hover image, so only the cursor changes.
    ''' </summary>
    Private Sub btnSairPreSumula_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSairPreSumula.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub btnSairPreSumula_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSairPreSumula.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

#Region "Panel Jogador"
    Private Sub btnJogador_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnJogador.MouseEnter
        Me.Cursor = Cursors.Hand
        btnJogador.BackgroundImage = My.Resources.btn_jogador_mouseover

    End Sub
    Private Sub btnJogador_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnJogador.MouseLeave
        Me.Cursor = Cursors.Default
        ' The hover image stays while pnlJogadores is open, so the button keeps looking selected;
        ' it reverts to the plain image only when the panel is hidden.
        If Not pnlJogadores.Visible Then
            btnJogador.BackgroundImage = My.Resources.btn_jogador
        End If
    End Sub

    Private Sub btnNumeroCamisa_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNumeroCamisa.MouseEnter
        Me.Cursor = Cursors.Hand
        btnNumeroCamisa.BackgroundImage = My.Resources.btn_num_camisa_mouseover
    End Sub

    Private Sub btnNumeroCamisa_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNumeroCamisa.MouseLeave
        Me.Cursor = Cursors.Default
        ' Same rule as the player button, tied to pnlCamisaTitular instead.
        If Not pnlCamisaTitular.Visible Then
            btnNumeroCamisa.BackgroundImage = My.Resources.btn_num_camisa
        End If
    End Sub
#End Region

#Region "Panel Membro"
    Private Sub btnMembro_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMembro.MouseEnter
        Me.Cursor = Cursors.Hand
        btnMembro.BackgroundImage = My.Resources.btn_membros_moseover
    End Sub
    Private Sub btnMembro_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMembro.MouseLeave
        Me.Cursor = Cursors.Default
        ' The highlight persists while pnlMembro is shown.
        If Not pnlMembro.Visible Then
            btnMembro.BackgroundImage = My.Resources.btn_membros
        End If
    End Sub
#End Region

#Region "Panel Oficial"
    Private Sub btnOficial_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOficial.MouseEnter
        Me.Cursor = Cursors.Hand
        btnOficial.BackgroundImage = My.Resources.btn_oficiais_mouseover
    End Sub
    Private Sub btnOficial_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOficial.MouseLeave
        Me.Cursor = Cursors.Default
        ' The highlight persists while pnlOficial is shown.
        If Not pnlOficial.Visible Then
            btnOficial.BackgroundImage = My.Resources.btn_oficiais
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The Handles clause, not the method name, picks the control: this pair drives
    ''' btnRelacionarOficials with the right-arrow images, and the next pair drives
    ''' btnDesrelacionarOficial with the left-arrow images; the member pairs below are crossed the
    ''' same way.
    ''' </summary>
    Private Sub btnDesrelacionarOficial_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRelacionarOficials.MouseEnter
        Me.Cursor = Cursors.Hand
        btnRelacionarOficials.BackgroundImage = My.Resources.btn_seta_d_mouseover
    End Sub
    Private Sub btnDesrelacionarOficial_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRelacionarOficials.MouseLeave
        Me.Cursor = Cursors.Default
        ' Arrow buttons always return to the plain image on leave, because no panel marks them as
        ' selected.
        btnRelacionarOficials.BackgroundImage = My.Resources.btn_seta_d
    End Sub

    Private Sub btnRelacionarOficials_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDesrelacionarOficial.MouseEnter
        Me.Cursor = Cursors.Hand
        btnDesrelacionarOficial.BackgroundImage = My.Resources.btn_seta_e_mouseover
    End Sub
    Private Sub btnRelacionarOficials_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDesrelacionarOficial.MouseLeave
        Me.Cursor = Cursors.Default
        btnDesrelacionarOficial.BackgroundImage = My.Resources.btn_seta_e
    End Sub

    Private Sub btnDesrelacionarMembro_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRelacionarMembro.MouseEnter
        Me.Cursor = Cursors.Hand
        btnRelacionarMembro.BackgroundImage = My.Resources.btn_seta_d_mouseover
    End Sub
    Private Sub btnDesrelacionarMembro_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRelacionarMembro.MouseLeave
        Me.Cursor = Cursors.Default
        btnRelacionarMembro.BackgroundImage = My.Resources.btn_seta_d
    End Sub

    Private Sub btnRelacionarMembro_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDesrelacionarMembro.MouseEnter
        Me.Cursor = Cursors.Hand
        btnDesrelacionarMembro.BackgroundImage = My.Resources.btn_seta_e_mouseover
    End Sub
    Private Sub btnRelacionarMembro_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDesrelacionarMembro.MouseLeave
        Me.Cursor = Cursors.Default
        btnDesrelacionarMembro.BackgroundImage = My.Resources.btn_seta_e
    End Sub

    Private Sub btnDesconvocar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDesconvocar.MouseEnter
        Me.Cursor = Cursors.Hand
        ' Desconvocar uses the left arrow and Convocar uses the right arrow, matching the
        ' direction of the move between grids.
        btnDesconvocar.BackgroundImage = My.Resources.btn_seta_e_mouseover
    End Sub

    Private Sub btnDesconvocar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDesconvocar.MouseLeave
        Me.Cursor = Cursors.Default
        btnDesconvocar.BackgroundImage = My.Resources.btn_seta_e
    End Sub
    Private Sub btnConvocar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConvocar.MouseEnter
        Me.Cursor = Cursors.Hand
        btnConvocar.BackgroundImage = My.Resources.btn_seta_d_mouseover
    End Sub
    Private Sub btnConvocar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConvocar.MouseLeave
        Me.Cursor = Cursors.Default
        btnConvocar.BackgroundImage = My.Resources.btn_seta_d
    End Sub

    Private Sub btnSalvar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalvar.MouseEnter
        Me.Cursor = Cursors.Hand
        btnSalvar.BackgroundImage = My.Resources.btn_padrao_mouseover
    End Sub
    Private Sub btnSalvar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalvar.MouseLeave
        Me.Cursor = Cursors.Default
        btnSalvar.BackgroundImage = My.Resources.btn_padrao
    End Sub

    Private Sub btnPesquisar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPesquisar.MouseEnter
        Me.Cursor = Cursors.Hand
        ' btnPesquisar reuses the player button's images.
        btnPesquisar.BackgroundImage = My.Resources.btn_jogador_mouseover
    End Sub
    Private Sub btnPesquisar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPesquisar.MouseLeave
        Me.Cursor = Cursors.Default
        btnPesquisar.BackgroundImage = My.Resources.btn_jogador
    End Sub

    ''' <summary>
    ''' Cursor only; this button's image is never swapped.
    ''' </summary>
    Private Sub btnAdicionaProfissional_MouseEnter(sender As Object, e As EventArgs) Handles btnAdicionaProfissional.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnAdicionaProfissional_MouseLeave(sender As Object, e As EventArgs) Handles btnAdicionaProfissional.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub
#End Region

    Private Sub dgvJogadoresCamisaTitular_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgvJogadoresCamisaTitular.CurrentCellDirtyStateChanged
        Try

            ' While the starter label is hidden, counting is skipped, which also avoids the
            ' modality lookup on every edit.
            If Not lblTitulares.Visible Then
                Exit Sub
            End If

            Dim Modalidade As New GALRANIA.Dados.csModalidadeesportiva
            ' Re-read on each edit, so the maximum always follows the modality currently held in
            ' __Parametros.
            Modalidade.GetDetail(__Parametros.CodModalidade)

            Dim Titulares As Integer = 0
            Dim i As Integer = 0
            For Each Linha As DataGridViewRow In dgvJogadoresCamisaTitular.Rows
                ' EditedFormattedValue already includes the check the user has just made but not
                ' yet committed, so the count is current while the cell is still dirty; a DBNull
                ' cell counts as not a starter.
                If Not IsDBNull(dgvJogadoresCamisaTitular.Rows(i).Cells("STTitular2").EditedFormattedValue) Then
                    Titulares += IIf(dgvJogadoresCamisaTitular.Rows(i).Cells("STTitular2").EditedFormattedValue = True, 1, 0)
                End If
                ' i advances with the loop, so Rows(i) is always the same row as Linha.
                i = i + 1
            Next

            lblTitulares.Text = "Titulares: " & Titulares
            ' Example: with a maximum of 5, ticking a fifth box shows "Titulares: 5" in green,
            ' while 4 or 6 shows red, so both too few and too many are flagged.
            If Titulares = Modalidade.QTDMAXTITULARES Then
                lblTitulares.ForeColor = Color.LightGreen
            Else
                lblTitulares.ForeColor = Color.Red
            End If

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - dgvJogadoresCamisaTitular_CellValueChanged - linha: " & Erl())))
        End Try
    End Sub

    Private Sub dgvJogadoresCamisaTitular_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles dgvJogadoresCamisaTitular.DataBindingComplete
        Try
            Dim cont As Integer = 0
            For Each Linha As DataGridViewRow In dgvJogadoresCamisaTitular.Rows

                'Descobre se a pessoa está suspensa
                Dim EJ As New GALRANIA.Dados.csEscalacaojogo
                ' Column 0 of the bound DataRowView holds the athlete code; only the first lineup
                ' record returned is used, and an athlete with none is left uncoloured.
                Dim ListEJ As List(Of GALRANIA.Dados.csEscalacaojogoFields) = EJ.GetDetail(" cod_atleta = " & CInt(CType(dgvJogadoresCamisaTitular.Rows(cont).DataBoundItem, System.Data.DataRowView)(0)).ToString)
                If ListEJ.Count > 0 Then
                    'Se a Escalação foi recuperada com o sucesso verificaremos se está suspenso 
                    Dim P As New GALRANIA.Dados.csPunicao
                    ' Loads that record into EJ, so that EJ.CODATLETA is filled for the punishment
                    ' filter.
                    EJ.GetDetail(ListEJ(0).PKCODESCALACAOJOGO)
                    ' A punishment counts only if it belongs to this athlete, still has games or
                    ' days to serve, and is neither absolved nor marked as served.
                    Dim Punicao = From PA In P.GetDetail(String.Empty)
                                Where PA.CODATLETA = EJ.CODATLETA And _
                                      (PA.QTDDIA > 0 Or PA.QTDJOGO > 0) And _
                                      Not PA.INDABSOLVIDO And Not PA.INDCUMPRIDA
                                Select PA.QTDJOGO, PA.QTDDIA, PA.DATCTRINCLUSAO

                    'Se for retornado algum dado quer dizer que o atleta está suspenso
                    For Each Atleta In Punicao
                        ' A games-based punishment marks the row immediately, with no date check.
                        If Atleta.QTDJOGO > 0 Then
                            For Each Cell In dgvJogadoresCamisaTitular.Rows(cont).Cells
                                Cell.Style.ForeColor = Color.Red
                            Next
                            ' Leaves the punishment loop, because one active punishment is enough
                            ' to paint the row.
                            Exit For
                        ElseIf Atleta.QTDDIA > 0 Then
                            ' A day-based punishment is active until QTDDIA days after inclusion;
                            ' for example, one included on day D at 14:00 with QTDDIA 3 stays red
                            ' until day D+3 at 14:00.
                            If DateTime.Now <= DateAdd(DateInterval.Day, Atleta.QTDDIA, Atleta.DATCTRINCLUSAO) Then
                                For Each Cell In dgvJogadoresCamisaTitular.Rows(cont).Cells
                                    Cell.Style.ForeColor = Color.Red
                                Next
                                Exit For
                            End If
                        End If
                    Next
                End If
                cont = cont + 1
            Next

        Catch ex As Exception
            ' Shows the inner exception's message when one is present, otherwise the outer
            ' message.
            If ex.InnerException IsNot Nothing Then
                MessageBox.Show("Erro! - " & ex.InnerException.Message.ToString)
            Else
                MessageBox.Show("Erro! - " & ex.Message)
            End If

        End Try
    End Sub

    Private Sub dgvJogadoresJogam_DoubleClick(sender As System.Object, e As System.EventArgs) Handles dgvJogadoresJogam.DoubleClick
        ' Passes Nothing for sender and e, so btnDesconvocar_Click must not rely on either
        ' argument.
        btnDesconvocar_Click(Nothing, Nothing)
    End Sub

    Private Sub dgvMembrosNaoRelacionados_DoubleClick(sender As System.Object, e As System.EventArgs) Handles dgvMembrosNaoRelacionados.DoubleClick
        ' Same reuse: a double-click acts as the relate-member button and passes no sender.
        btnRelacionarMembro_Click(Nothing, Nothing)
    End Sub

    Private Sub txtNomAtleta_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNomAtleta.KeyPress
        ' Enter in the athlete name box runs CarregarJogo, acting as the search key; other keys
        ' are ignored here.
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            CarregarJogo()
        End If
    End Sub

End Class
