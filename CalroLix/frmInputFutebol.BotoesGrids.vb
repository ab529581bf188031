' Handles the match-entry form's buttons and its starter, bench and staff grids. Grid clicks store
' the chosen codes in the shared fields iCodAtletaSelecionado, iCodReservaSelecionado and
' iCodTecnicoSelecionado. The yellow-card and own-goal buttons then read those fields, and a
' starter paired with a reserve triggers Substituicao. Event buttons find the person's lineup row
' for the current game, ask for confirmation, and pass the team, event type and person to
' frmDefineTempo, which records the minute. While bMontaTela is set, grid formatting and clicks
' are ignored, so building the screen fires no actions. The actions grid deletes a logged action
' or undoes a substitution, then reloads the list.
Imports GALRANIA.Tools.Properties
Imports CapaTipos
Imports GALRANIA.Dados

Partial Public Class frmInputFutebol
    Inherits System.Windows.Forms.Form

#Region "Botões"


    ''' <summary>
    ''' Books a yellow card for whoever is selected. A starter or reserve is looked up in the game's
    ''' lineup (csEscalacaojogo), and a staff member in the professional lineup
    ''' (csEscalacaoprofissional). The team code from that lineup row goes to frmDefineTempo, which
    ''' collects the time of the event.
    ''' </summary>
    Private Sub btnCartaoAmarelo_Click(sender As System.Object, e As System.EventArgs) Handles btnCartaoAmarelo.Click
        Try
            ' At least one of the three selection fields must be set, otherwise there is nobody to
            ' card.
            If iCodTecnicoSelecionado = 0 And iCodAtletaSelecionado = 0 And iCodReservaSelecionado = 0 Then Exit Sub


            Dim objEscalacaoTec As New csEscalacaoprofissional
            Dim objTecDet As New csProfissionalfiliado
            Dim objEscalacao As New csEscalacaojogo
            Dim objAtleta As New csAtleta
            Dim objJogoAtual As New csJogo
            ' The game comes from __Parametros.CodJogo, and its PKCODJOGO limits both lineup
            ' queries to this match.
            objJogoAtual.GetDetail(__Parametros.CodJogo)

            ' A player selection wins over a staff selection. A staff member is only carded when
            ' no starter or reserve is currently selected.
            If iCodAtletaSelecionado <> 0 Or iCodReservaSelecionado <> 0 Then
                ' The starter code takes priority over the reserve code. For example, starter 15
                ' and reserve 0 build the filter "cod_atleta = 15 and cod_jogo = <game>". The
                ' codes are joined straight into the filter text.
                Dim oEss As List(Of csEscalacaojogoFields) = objEscalacao.GetDetail("cod_atleta = " & IIf(iCodAtletaSelecionado <> 0, iCodAtletaSelecionado, iCodReservaSelecionado) & " and cod_jogo = " & objJogoAtual.PKCODJOGO)
                ' No lineup row means the player is not in this game's lineup, so the selections
                ' are cleared instead.
                If oEss.Count > 0 Then
                    objAtleta.GetDetail(oEss.Item(0).CODATLETA)

                    Dim x1 As New DialogResult
                    x1 = MessageBox.Show("Deseja aplicar um cartão amarelo para o atleta: " & objAtleta.NOMATLETA & " ?", "Cartão Amarelo", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                    If x1 = Windows.Forms.DialogResult.Yes Then
                        ' For a player, the athlete id is filled and the professional id is 0. The
                        ' staff branch below passes them the other way round.
                        Using pfd As New frmDefineTempo(Me, Nothing, oEss.Item(0).CODTIME, enumTipoEvento.CARTAO_AMARELO, objAtleta.PKCODATLETA, 0)
                            pfd.ShowDialog()
                        End Using
                    Else
                        ' Declining the confirmation clears the grid selections, so the next click
                        ' starts fresh.
                        limparGrids()
                    End If
                Else
                    limparGrids()
                End If


            ElseIf iCodTecnicoSelecionado <> 0 Then

                ' Staff are matched on cod_profissional_filiado for the same game.
                Dim oEsT = objEscalacaoTec.GetDetail("cod_profissional_filiado = " & iCodTecnicoSelecionado & " and cod_jogo = " & objJogoAtual.PKCODJOGO)

                ' Unlike the player branch, a staff member not found in the lineup leaves the
                ' selections as they are.
                If oEsT.Count > 0 Then
                    objTecDet.GetDetail(oEsT.Item(0).CODPROFISSIONALFILIADO)
                    Dim x1 As New DialogResult
                    x1 = MessageBox.Show("Deseja aplicar um cartão amarelo para: " & objTecDet.NOMPROFISSIONALFILIADO & " ?", "Cartão Amarelo", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                    If x1 = Windows.Forms.DialogResult.Yes Then
                        Using pfd As New frmDefineTempo(Me, Nothing, oEsT.Item(0).CODTIME, enumTipoEvento.CARTAO_AMARELO, 0, objTecDet.PKCODPROFISSIONALFILIADO)
                            pfd.ShowDialog()
                        End Using
                    Else
                        limparGrids()
                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - " & "btnCartaoAmarelo_Click" & " - linha: " & Erl)), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Records an own goal. It only looks at iCodAtletaSelecionado, so a selected reserve alone
    ''' does nothing.
    ''' </summary>
    Private Sub btnGolContra_Click(sender As System.Object, e As System.EventArgs) Handles btnGolContra.Click
        Try

            If iCodAtletaSelecionado = 0 Then Exit Sub
            Dim objEscalacao As New csEscalacaojogo
            Dim objAtleta As New csAtleta
            Dim objJogoAtual As New csJogo
            objJogoAtual.GetDetail(__Parametros.CodJogo)


            ' The lineup row supplies the team code that frmDefineTempo receives with the
            ' GOLCONTRA event.
            Dim oEss = objEscalacao.GetDetail("cod_atleta = " & iCodAtletaSelecionado & " and cod_jogo = " & objJogoAtual.PKCODJOGO)
            If oEss.Count > 0 Then

                objAtleta.GetDetail(oEss.Item(0).CODATLETA)

                Dim x1 As New DialogResult
                x1 = MessageBox.Show("Deseja marcar um gol contra com o atleta: " & objAtleta.NOMATLETA & " ?", "Gol Contra", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                If x1 = Windows.Forms.DialogResult.Yes Then
                    Using pfd As New frmDefineTempo(Me, Nothing, oEss.Item(0).CODTIME, enumTipoEvento.GOLCONTRA, objAtleta.PKCODATLETA, 0)
                        pfd.ShowDialog()
                    End Using
                Else
                    limparGrids()

                End If
            Else
                ' The starter is not in this game's lineup, so the selection is reset.
                limparGrids()
            End If

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - " & "btnGolContra_Click" & " - linha: " & Erl)), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the observation dialog modally.
    ''' </summary>
    Private Sub btnObservacao_Click(sender As System.Object, e As System.EventArgs) Handles btnObservacao.Click
        Try
            Dim f As New frmObservacao
            f.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - " & "btnObservacao_Click" & " - linha: " & Erl)), "Observação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Runs after the Try block, so focus returns to txtClick whether the dialog opened or
        ' failed.
        txtClick.Focus()

    End Sub

    ''' <summary>
    ''' Opens the assistant report dialog modally, then hands focus back to txtClick the same way.
    ''' </summary>
    Private Sub btnRelatorioAssistente_Click(sender As System.Object, e As System.EventArgs) Handles btnRelatorioAssistente.Click
        Try

            Dim f As New frmRelatorioAssistente
            f.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - " & "btnRelatorioAssistente_Click" & " - linha: " & Erl)), "Relatório do Assistente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()

    End Sub

    ''' <summary>
    ''' frmFimJogo receives this form as its first argument and runs modally; focus returns to
    ''' txtClick afterwards, even after an error.
    ''' </summary>
    Private Sub btnFinalizarJogo_Click(sender As System.Object, e As System.EventArgs) Handles btnFinalizarJogo.Click
        Try
            Dim f As New frmFimJogo(Me, Nothing)
            f.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - " & "btnFinalizarJogo_Click" & " - linha: " & Erl)), "Finalizar Jogo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()

    End Sub
    ''' <summary>
    ''' One button serves two purposes, chosen by its caption text.
    ''' </summary>
    Private Sub btnDisputaPenalti_Click(sender As Object, e As System.EventArgs) Handles btnDisputaPenalti.Click
        Try
            ' The caption must match one of the two strings exactly. Any other text makes the
            ' click do nothing.
            If btnDisputaPenalti.Text = "Disputa de Pênaltis" Then
                Dim x As Object = Me
                ' The shootout form receives this form typed as Object.
                Dim fm As New frmSeteMetros(x)
                fm.ShowDialog()

            ElseIf btnDisputaPenalti.Text = "Relatório da Disputa de Penaltis" Then
                Dim frm As New frmRelSeteMetros()
                ' The shootout report opens with Show, so it stays modeless and does not block
                ' this form.
                frm.Show()
            End If

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - " & "btnDisputaPenalti_Click" & " - linha: " & Erl)), "Protesto", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub


#End Region

#Region "Grids"

    ''' <summary>
    ''' Colours a home starter row by the count in column 3. A count of 2 or more gives a dark red
    ''' background with white text, exactly 1 gives yellow, and 0 keeps the default style. The test
    ''' runs for every cell formatted, so the whole row takes the colour.
    ''' </summary>
    Private Sub dgvTitularCasa_CellFormatting(sender As System.Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvTitularCasa.CellFormatting
        Try
            ' Formatting is skipped while the screen is being built.
            If bMontaTela Then
                Exit Sub
            End If

            ' For example, a value of 2 in column 3 passes the first test and turns the row dark
            ' red. A value of 1 fails it and falls through to yellow.
            If dgvTitularCasa.Rows(e.RowIndex).Cells(3).Value > 1 Then
                e.CellStyle.BackColor = Color.DarkRed
                e.CellStyle.ForeColor = Color.White
            ElseIf dgvTitularCasa.Rows(e.RowIndex).Cells(3).Value = 1 Then
                e.CellStyle.BackColor = Color.Yellow
            End If

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - " & "dgvTitularCasa_CellFormatting" & " - linha: " & Erl)), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same colouring rule on column 3, for the away starters.
    ''' </summary>
    Private Sub dgvTitularVisitante_CellFormatting(sender As System.Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvTitularVisitante.CellFormatting
        Try
            If bMontaTela Then
                Exit Sub
            End If

            If dgvTitularVisitante.Rows(e.RowIndex).Cells(3).Value > 1 Then
                e.CellStyle.BackColor = Color.DarkRed
                e.CellStyle.ForeColor = Color.White
            ElseIf dgvTitularVisitante.Rows(e.RowIndex).Cells(3).Value = 1 Then
                e.CellStyle.BackColor = Color.Yellow
            End If

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - " & "dgvTitularCasa_CellFormatting" & " - linha: " & Erl)), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same colouring rule on column 3, for the home reserves.
    ''' </summary>
    Private Sub dgvReservaCasa_CellFormatting(sender As System.Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvReservaCasa.CellFormatting
        Try
            If bMontaTela Then
                Exit Sub
            End If

            If dgvReservaCasa.Rows(e.RowIndex).Cells(3).Value > 1 Then
                e.CellStyle.BackColor = Color.DarkRed
                e.CellStyle.ForeColor = Color.White

            ElseIf dgvReservaCasa.Rows(e.RowIndex).Cells(3).Value = 1 Then
                e.CellStyle.BackColor = Color.Yellow
            End If

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - " & "dgvTitularCasa_CellFormatting" & " - linha: " & Erl)), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same colouring rule on column 3, for the away reserves.
    ''' </summary>
    Private Sub dgvReservaVisitante_CellFormatting(sender As System.Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvReservaVisitante.CellFormatting
        Try
            If bMontaTela Then
                Exit Sub
            End If

            If dgvReservaVisitante.Rows(e.RowIndex).Cells(3).Value > 1 Then
                e.CellStyle.BackColor = Color.DarkRed
                e.CellStyle.ForeColor = Color.White
            ElseIf dgvReservaVisitante.Rows(e.RowIndex).Cells(3).Value = 1 Then
                e.CellStyle.BackColor = Color.Yellow
            End If

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - " & "dgvTitularCasa_CellFormatting" & " - linha: " & Erl)), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same colouring rule on column 3, for the home staff grid.
    ''' </summary>
    Private Sub dgvComissaoCasa_CellFormatting(sender As System.Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvComissaoCasa.CellFormatting
        Try
            If bMontaTela Then
                Exit Sub
            End If

            If dgvComissaoCasa.Rows(e.RowIndex).Cells(3).Value > 1 Then
                e.CellStyle.BackColor = Color.DarkRed
                e.CellStyle.ForeColor = Color.White
            ElseIf dgvComissaoCasa.Rows(e.RowIndex).Cells(3).Value = 1 Then
                e.CellStyle.BackColor = Color.Yellow
            End If

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - " & "dgvTitularCasa_CellFormatting" & " - linha: " & Erl)), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same colouring rule on column 3, for the away staff grid.
    ''' </summary>
    Private Sub dgvComissaoVisitante_CellFormatting(sender As System.Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvComissaoVisitante.CellFormatting
        Try
            If bMontaTela Then
                Exit Sub
            End If

            If dgvComissaoVisitante.Rows(e.RowIndex).Cells(3).Value > 1 Then
                e.CellStyle.BackColor = Color.DarkRed
                e.CellStyle.ForeColor = Color.White
            ElseIf dgvComissaoVisitante.Rows(e.RowIndex).Cells(3).Value = 1 Then
                e.CellStyle.BackColor = Color.Yellow
            End If

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - " & "dgvTitularCasa_CellFormatting" & " - linha: " & Erl)), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Substituição"

    ''' <summary>
    ''' Records an away starter as the player leaving the field. Column 0 holds the athlete code.
    ''' </summary>
    Private Sub dgvTitularVisitante_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTitularVisitante.CellClick
        Try
            If bMontaTela Then
                Exit Sub
            End If

            ' Row index -1 is the header row, which carries no athlete.
            If e.RowIndex < 0 Then
                Exit Sub
            End If

            iCodAtletaSelecionado = dgvTitularVisitante.Rows(e.RowIndex).Cells(0).Value

            ' Either order of clicks works. Whichever of the starter or reserve is picked second
            ' completes the pair and calls Substituicao. The fields are not reset in this handler.
            If iCodAtletaSelecionado <> 0 And iCodReservaSelecionado <> 0 Then
                Substituicao()
            End If

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - " & "dgvTitularVisitante_CellClick" & " - linha: " & Erl)), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Records an away reserve as the player coming on. It writes the same field as the home
    ''' reserve grid.
    ''' </summary>
    Private Sub dgvReservaVisitante_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvReservaVisitante.CellClick
        Try
            If bMontaTela Then
                Exit Sub
            End If

            If e.RowIndex < 0 Then
                Exit Sub
            End If

            iCodReservaSelecionado = dgvReservaVisitante.Rows(e.RowIndex).Cells(0).Value

            If iCodAtletaSelecionado <> 0 And iCodReservaSelecionado <> 0 Then
                Substituicao()
            End If

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - " & "dgvReservaVisitante_CellClick" & " - linha: " & Erl)), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Records a home reserve in iCodReservaSelecionado, then tries the substitution.
    ''' </summary>
    Private Sub dgvReservaCasa_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvReservaCasa.CellClick
        Try
            If bMontaTela Then
                Exit Sub
            End If

            If e.RowIndex < 0 Then
                Exit Sub
            End If

            iCodReservaSelecionado = dgvReservaCasa.Rows(e.RowIndex).Cells(0).Value


            If iCodAtletaSelecionado <> 0 And iCodReservaSelecionado <> 0 Then
                Substituicao()
            End If

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - " & "dgvReservaCasa_SelectionChanged" & " - linha: " & Erl)), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Records a home starter in iCodAtletaSelecionado, the same field the away starter grid and
    ''' the card buttons read.
    ''' </summary>
    Private Sub dgvTitularCasa_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTitularCasa.CellClick
        Try
            If bMontaTela Then
                Exit Sub
            End If

            If e.RowIndex < 0 Then
                Exit Sub
            End If

            iCodAtletaSelecionado = dgvTitularCasa.Rows(e.RowIndex).Cells(0).Value

            If iCodAtletaSelecionado <> 0 And iCodReservaSelecionado <> 0 Then
                Substituicao()
            End If


        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - " & "dgvTitularCasa_CellClick" & " - linha: " & Erl)), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Cartões Fora de Jogo"

    ''' <summary>
    ''' Only stores the away staff member's code for the yellow-card button. No action runs here.
    ''' </summary>
    Private Sub dgvComissaoVisitante_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvComissaoVisitante.CellClick
        Try
            If bMontaTela Then
                Exit Sub
            End If

            If e.RowIndex < 0 Then
                Exit Sub
            End If

            iCodTecnicoSelecionado = dgvComissaoVisitante.Rows(e.RowIndex).Cells(0).Value

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - " & "dgvComissaoVisitante_CellClick" & " - linha: " & Erl)), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Only stores the home staff member's code, which btnCartaoAmarelo uses when no player is
    ''' selected.
    ''' </summary>
    Private Sub dgvComissaoCasa_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvComissaoCasa.CellClick
        Try
            If bMontaTela Then
                Exit Sub
            End If

            If e.RowIndex < 0 Then
                Exit Sub
            End If

            iCodTecnicoSelecionado = dgvComissaoCasa.Rows(e.RowIndex).Cells(0).Value

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - " & "dgvComissaoCasa_CellClick" & " - linha: " & Erl)), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Grids de Amostragens"


    ''' <summary>
    ''' Handles button clicks in the logged-actions grid. The row's values are read from
    ''' dgvAcoes.CurrentRow rather than from e.RowIndex.
    ''' </summary>
    Private Sub dgvAcoes_CellContentClick_1(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAcoes.CellContentClick
        Try
            ' Clicks on the header row are ignored.
            If e.RowIndex = -1 Then
                Exit Sub
            End If

            ' Column 2 is the delete button, so clicks on other columns are ignored.
            If e.ColumnIndex = 2 Then
                Dim r1 As New DialogResult
                r1 = MessageBox.Show("Deseja deletar esta ação?", "Deletando Ação", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                ' On No, focus goes back to txtClick and the method leaves before reloading the
                ' list.
                If r1 = Windows.Forms.DialogResult.No Then
                    txtClick.Focus()
                    Exit Sub
                End If

                ' Column 1 tells the kind of logged action: 0 is deleted outright and 1 is undone
                ' as a substitution, both keyed by the id in column 0. Any other value deletes
                ' nothing, and the list is simply reloaded.
                If dgvAcoes.CurrentRow.Cells(1).Value = 0 Then
                    DeletarAcao(dgvAcoes.CurrentRow.Cells(0).Value)
                ElseIf dgvAcoes.CurrentRow.Cells(1).Value = 1 Then

                    DesfazSubstituicao(dgvAcoes.CurrentRow.Cells(0).Value)

                End If
                ' The actions list is reloaded after a delete, an undo, or an unrecognised type,
                ' so the grid reflects the stored actions.
                carregaAcao()
            End If
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - " & "dgvAcoes_CellContentClick" & " - linha: " & Erl)), "Invalid Grid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Focus returns to txtClick on every path that reaches here, including after an error.
        txtClick.Focus()

    End Sub

#End Region


End Class
