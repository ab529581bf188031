' Records match events from the buttons and grids of the futsal screen: goals, own goals, cards,
' fouls and timeouts, plus deleting them again. The grid SelectionChanged handlers write the
' shared fields iCodAtletaSelecionado, iCodTecnicoSelecionado and iCodTimeSelecionado through
' SelecionaGrid. The action buttons read those fields, check them with AtletaApto, and some also
' require a stopped clock through CronometroParado. Each action then calls InserirAcao with a
' FUNDAMENTO code, refreshes the score, lineup, grids or foul buttons, and finally calls
' LimparSelecao. DeletarAcao reverses the side effects of each code, and carregaAtleta rebuilds
' the player grids with one csFaltaTimer per player.
Imports GALRANIA.Dados
Imports GALRANIA.Tools

''' <summary>
''' Futsal: the buttons and grids of the match screen.
''' </summary>
Partial Public Class frmInputFutsal
    Inherits System.Windows.Forms.Form

#Region "Ações"

    ''' <summary>
    ''' Clears the selection of every player and staff grid (so the same row can be chosen again) and
    ''' the selected codes.
    ''' </summary>
    Private Sub LimparSelecao()
        ' ClearSelection raises SelectionChanged on each grid. SelecionaGrid then sees zero
        ' selected rows and returns, so the selected codes stay as they are until limparGrids
        ' runs.
        For Each g As DataGridView In {dgvTitularCasa, dgvTitularVisitante, dgvReservaCasa, dgvReservaVisitante, dgvComissaoCasa, dgvComissaoVisitante}
            g.ClearSelection()
        Next
        limparGrids()
    End Sub

    ''' <summary>
    ''' An athlete must be selected and not sent off.
    ''' </summary>
    Private Function AtletaApto() As Boolean
        ' Zero also results when a staff row is selected, because SelecionaGrid then sets the
        ' athlete code to 0, so a staff selection fails here too.
        If iCodAtletaSelecionado = 0 Then
            MessageBox.Show("Você deve selecionar um atleta primeiro.", "Selecione o atleta!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Dim csEJ As New csEscalacaojogo
        ' The filter uses the current game and this athlete. A single lineup row with
        ' INDDESQUALIFICADO set is enough to refuse, and an athlete with no lineup row passes.
        If csEJ.GetDetail(String.Empty).Where(Function(a) a.CODATLETA = iCodAtletaSelecionado And a.CODJOGO = __Parametros.CodJogo).Any(Function(x) x.INDDESQUALIFICADO) Then
            MessageBox.Show("Este atleta foi expulso.", "Atleta expulso", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The sent-off athlete is cleared so they do not stay selected for the next button.
            LimparSelecao()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Cards and deletions reload the players' grids, so they wait for the clock to be stopped.
    ''' </summary>
    Private Function CronometroParado() As Boolean
        ' Timer1.Enabled is treated as the match clock running.
        If Timer1.Enabled Then
            MessageBox.Show("O cronometro está rodando. Por favor, pare-o e execute a ação novamente", "Tempo rodando", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        Return True
    End Function

    Private Sub AtualizaEscalacao(ByVal iCodAtleta As Integer, ByVal iGols As Integer, ByVal bExpulso As Boolean?)
        Dim csEJ As New csEscalacaojogo
        ' Only lst(0) is used. When the athlete has no lineup row in this game, nothing is changed
        ' and no message is shown.
        Dim lst = csEJ.GetDetail(String.Empty).Where(Function(a) a.CODATLETA = iCodAtleta And a.CODJOGO = __Parametros.CodJogo).ToList()
        If lst.Count = 0 Then Exit Sub
        ' Loading by PKCODESCALACAOJOGO puts that one row into csEJ, so the edits below and Submit
        ' apply to it.
        csEJ.GetDetail(lst(0).PKCODESCALACAOJOGO)
        ' iGols is a change, not a total: +1 for a goal, -1 when a goal is deleted, 0 for cards.
        ' For example, a tally of 2 followed by one deleted goal gives 1.
        csEJ.QTDPONTUACAO += iGols
        ' Nothing leaves the stored send-off flag as it is. Goals pass Nothing, a red passes True,
        ' and undoing a red passes False.
        If bExpulso.HasValue Then csEJ.INDDESQUALIFICADO = bExpulso.Value
        csEJ.Submit()
    End Sub

    Private Sub ExpulsaoProfissional(ByVal iCodProfissional As Integer, ByVal bExpulso As Boolean)
        Dim csEP As New csEscalacaoprofissional
        ' This uses the same lookup as AtualizaEscalacao, but on the staff lineup of this game. If
        ' no row is found, nothing changes.
        Dim lst = csEP.GetDetail(String.Empty).Where(Function(a) a.CODPROFISSIONALFILIADO = iCodProfissional And a.CODJOGO = __Parametros.CodJogo).ToList()
        If lst.Count = 0 Then Exit Sub
        csEP.GetDetail(lst(0).PKCODESCALACAOPROFISSIONAL)
        csEP.INDDESQUALIFICADO = bExpulso
        csEP.Submit()
    End Sub

    ''' <summary>
    ''' Red card (42): the athlete is sent off and the team plays two minutes short-handed, shown as
    ''' the player's countdown, which runs with the clock.
    ''' </summary>
    Private Sub RegistraVermelho(ByVal iCodAtleta As Integer, ByVal iCodTime As Integer)
        ' The order matters. The action and the lineup flag come first, then carregaAtleta
        ' rebuilds the team's grid and its timer list, and only then is TimerAtleta called for the
        ' athlete.
        InserirAcao(42, iCodAtleta, 0, iCodTime)
        AtualizaEscalacao(iCodAtleta, 0, True)
        carregaAtleta(iCodTime)
        TimerAtleta(iCodAtleta, False, iCodTime)
        ' The argument is the negation of Timer1.Enabled, read after the reload and the timer call
        ' above.
        mudancaCronometro(Not Timer1.Enabled)
    End Sub

    Private Sub btnGol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGol.Click
        Try
            If AtletaApto() Then
                ' Goals are not checked with CronometroParado, so they can be entered while the
                ' clock runs, unlike cards and deletions.
                InserirAcao(46, iCodAtletaSelecionado, 0, iCodTimeSelecionado)
                ' The scorer's QTDPONTUACAO goes up by one.
                AtualizaEscalacao(iCodAtletaSelecionado, 1, Nothing)
                AtualizaPlacar()
                carregaAcao(0)
                LimparSelecao()
            End If
        Catch ex As Exception
            ' Errors are shown rather than rethrown, and focus returns to txtClick in both
            ' outcomes.
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - btnGol_Click - linha: " & Erl())), "Gol", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Own goal (53): stored with the player's team, it counts for the other team.
    ''' </summary>
    Private Sub btnGolContra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGolContra.Click
        Try
            If AtletaApto() Then
                ' There is no AtualizaEscalacao call, so the player's QTDPONTUACAO is unchanged.
                ' DeletarAcao likewise only recomputes the score for code 53.
                InserirAcao(53, iCodAtletaSelecionado, 0, iCodTimeSelecionado)
                AtualizaPlacar()
                carregaAcao(0)
                LimparSelecao()
            End If
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - btnGolContra_Click - linha: " & Erl())), "Gol Contra", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Yellow card (41) for an athlete or a staff member; an athlete's second yellow also gives the red.
    ''' </summary>
    Private Sub btnCartaoAmarelo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCartaoAmarelo.Click
        Try
            If Not CronometroParado() Then Exit Sub
            ' The staff code is checked first. SelecionaGrid keeps at most one of the two codes
            ' nonzero, so only one branch applies. A staff yellow skips AtletaApto, so there is no
            ' send-off check for staff.
            If iCodTecnicoSelecionado <> 0 Then
                InserirAcao(41, 0, iCodTecnicoSelecionado, iCodTimeSelecionado)
                carregaProfissional(iCodTimeSelecionado)
            ElseIf AtletaApto() Then
                InserirAcao(41, iCodAtletaSelecionado, 0, iCodTimeSelecionado)
                Dim csAJ As New csAcaojogo
                ' The count is read after InserirAcao and filtered by game, athlete and code 41. A
                ' result of 2 or more gives the red. Once that red has set the disqualification,
                ' AtletaApto refuses any further yellow for this athlete.
                If csAJ.GetDetail(String.Empty).Where(Function(a) a.CODJOGO = __Parametros.CodJogo).Where(Function(x) x.CODATLETA = iCodAtletaSelecionado And x.CODFUNDAMENTO = 41).Count >= 2 Then
                    MessageBox.Show("Segundo cartão amarelo: o atleta recebe o cartão vermelho.", "Cartão Vermelho", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    RegistraVermelho(iCodAtletaSelecionado, iCodTimeSelecionado)
                Else
                    carregaAtleta(iCodTimeSelecionado)
                End If
            End If
            ' This runs even when AtletaApto refused, so the action list is reloaded and the
            ' selection cleared in every case.
            carregaAcao(0)
            LimparSelecao()
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - btnCartaoAmarelo_Click - linha: " & Erl())), "Cartão Amarelo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    Private Sub btnCartaoVermelho_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCartaoVermelho.Click
        Try
            If Not CronometroParado() Then Exit Sub
            If iCodTecnicoSelecionado <> 0 Then
                ' The staff red passes athlete 0 and the staff code, then sets the staff lineup
                ' flag. No countdown is started for staff.
                InserirAcao(42, 0, iCodTecnicoSelecionado, iCodTimeSelecionado)
                ExpulsaoProfissional(iCodTecnicoSelecionado, True)
                carregaProfissional(iCodTimeSelecionado)
            ElseIf AtletaApto() Then
                ' An athlete's direct red takes the same path as a second yellow.
                RegistraVermelho(iCodAtletaSelecionado, iCodTimeSelecionado)
            End If
            carregaAcao(0)
            LimparSelecao()
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - btnCartaoVermelho_Click - linha: " & Erl())), "Cartão Vermelho", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Fouls: direct (45), indirect (43) and advantage (44); the team's accumulated fouls are shown
    ''' again after each.
    ''' </summary>
    Private Sub RegistraFalta(ByVal iCodFundamento As Integer)
        Try
            If AtletaApto() Then
                ' The team code is copied before LimparSelecao, which clears the selected codes,
                ' because FaltasAcumulada still needs it afterwards.
                Dim iCodTime As Integer = iCodTimeSelecionado
                InserirAcao(iCodFundamento, iCodAtletaSelecionado, 0, iCodTime)
                carregaAcao(0)
                LimparSelecao()
                ' Any team code other than CodEquipeA is treated as the visitor. FaltasAcumulada
                ' counts only codes 45 and 44, so an indirect foul (43) redraws the buttons
                ' without raising the count.
                FaltasAcumulada(iCodTime, iCodTime = __Parametros.CodEquipeA)
            End If
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - RegistraFalta - linha: " & Erl())), "Falta", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    Private Sub btnFaltaDireta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaltaDireta.Click
        RegistraFalta(45)
    End Sub

    Private Sub btnFaltaIndireta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaltaIndireta.Click
        RegistraFalta(43)
    End Sub

    Private Sub btnFaltaVantagem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaltaVantagem.Click
        RegistraFalta(44)
    End Sub

    ''' <summary>
    ''' Undoes one action and what it changed: score, scorer's goals, a send-off and its countdown,
    ''' the accumulated fouls.
    ''' </summary>
    Private Sub DeletarAcao(ByVal iCodAcaoJogo As Integer)
        Dim csAJ As New csAcaojogo
        csAJ.GetDetail(iCodAcaoJogo)
        ' A zero key after loading means no action with that key exists, so nothing is deleted.
        If csAJ.PKCODACAOJOGO = 0 Then Exit Sub
        ' The fields are copied before DeleteRecord and Submit, so the reversal below uses the
        ' values of the action that was removed.
        Dim iCod As Integer = csAJ.CODFUNDAMENTO
        Dim iCodAtleta As Integer = csAJ.CODATLETA
        Dim iCodProfissional As Integer = csAJ.CODPROFISSIONALFILIADO
        Dim iCodTime As Integer = csAJ.CODTIME
        csAJ.DeleteRecord()
        csAJ.Submit()
        Select Case iCod
            Case 46, 53
                ' Only a goal (46) takes one off the scorer's tally. Both goal codes recompute the
                ' score.
                If iCod = 46 Then AtualizaEscalacao(iCodAtleta, -1, Nothing)
                AtualizaPlacar()
            Case 41, 42
                ' Athlete 0 marks a staff card, matching the InserirAcao calls that pass 0 for the
                ' athlete.
                If iCodAtleta <> 0 Then
                    If iCod = 42 Then
                        ' Undoing a red clears the disqualification and calls TimerAtleta with
                        ' True. A yellow deletion only reloads the grid, so column 3 is rebuilt
                        ' from the cards that remain.
                        AtualizaEscalacao(iCodAtleta, 0, False)
                        TimerAtleta(iCodAtleta, True, iCodTime)
                    End If
                    carregaAtleta(iCodTime)
                Else
                    If iCod = 42 Then ExpulsaoProfissional(iCodProfissional, False)
                    carregaProfissional(iCodTime)
                End If
            Case 43, 44, 45
                ' This uses the same accumulated-foul refresh as RegistraFalta for all three foul
                ' codes.
                FaltasAcumulada(iCodTime, iCodTime = __Parametros.CodEquipeA)
        End Select
    End Sub

#End Region

#Region "Pedidos de tempo"

    ''' <summary>
    ''' One timeout per team in each period, none in extra time; the clock stops for it.
    ''' </summary>
    Private Sub PedidoTempo(ByVal iCodTime As Integer, ByVal bEquipeCasa As Boolean)
        Try
            ' Any period number above iNumMaxEtapa counts as extra time.
            If iNumEtapa > iNumMaxEtapa Then
                MessageBox.Show("Não é permitido pedir tempo na prorrogação.", "Não permitido", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim csPT As New csPedidotempo
            ' The check covers game, team and period, so a second request from the same team in
            ' the same period is refused.
            If csPT.GetDetail(String.Empty).Any(Function(x) x.CODJOGO = __Parametros.CodJogo And x.CODTIME = iCodTime And x.NUMETAPA = iNumEtapa) Then
                MessageBox.Show("Só é permitido um pedido de tempo por período.", "Pedidos Esgotados", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' btnStart_Click is called with Nothing for both sender and arguments, so that handler
            ' must not rely on either.
            If Timer1.Enabled Then btnStart_Click(Nothing, Nothing)
            Dim csJg As New csJogo
            csJg.GetDetail(__Parametros.CodJogo)
            With csPT
                .LimpaVar()
                .CODJOGO = __Parametros.CodJogo
                .CODTIME = iCodTime
                .NUMETAPA = iNumEtapa
                ' The score at the moment of the request is stored with the timeout.
                .QTDPLACAREQUIPEA = csJg.QTDPLACAREQUIPEA
                .QTDPLACAREQUIPEB = csJg.QTDPLACAREQUIPEB
                ' Elapsed seconds are added to the game date's midnight, with negative values
                ' clamped to zero. For example, an iTempo of 754 stores 00:12:34 on the game date,
                ' and -5 stores 00:00:00.
                .DATTEMPOJOGO = csJg.DATJOGO.Date.AddSeconds(Math.Max(iTempo, 0))
                .DATTEMPOCORRIDO = .DATTEMPOJOGO
                .DATCTRINCLUSAO = Date.Now
                .NOMCTRACESSO = __Parametros.NomAcesso
                .NOMCTRPROCESSO = "PedidoTempo"
                .Submit()
            End With
            carregaPedidoTempo(iCodTime, bEquipeCasa)
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - PedidoTempo - linha: " & Erl())), "Pedido de Tempo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Deletes the team's timeout of the given period while the game is not finished.
    ''' </summary>
    Private Sub DeletaTempo(ByVal iCodTime As Integer, ByVal iEtapa As Integer, ByVal bEquipeCasa As Boolean)
        Try
            Dim csPT As New csPedidotempo
            ' Only the first match is deleted. With no match, there is no prompt and nothing
            ' changes.
            Dim lst = csPT.GetDetail(String.Empty).Where(Function(x) x.CODJOGO = __Parametros.CodJogo And x.CODTIME = iCodTime And x.NUMETAPA = iEtapa).ToList
            If lst.Count > 0 Then
                If MessageBox.Show("Deseja excluir o pedido de tempo do " & iEtapa & "º período?", "Pedido de Tempo", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    csPT.GetDetail(lst(0).PKCODPEDIDOTEMPO)
                    csPT.DeleteRecord()
                    csPT.Submit()
                    carregaPedidoTempo(iCodTime, bEquipeCasa)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - DeletaTempo - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    Private Sub lblTempoCasa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTempoCasa.Click
        PedidoTempo(__Parametros.CodEquipeA, True)
    End Sub

    Private Sub lblTempoVisitante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTempoVisitante.Click
        PedidoTempo(__Parametros.CodEquipeB, False)
    End Sub

    ''' <summary>
    ''' The four delete buttons cover periods 1 and 2 only.
    ''' </summary>
    Private Sub btnTempoCasa1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTempoCasa1.Click
        DeletaTempo(__Parametros.CodEquipeA, 1, True)
    End Sub

    Private Sub btnTempoCasa2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTempoCasa2.Click
        DeletaTempo(__Parametros.CodEquipeA, 2, True)
    End Sub

    Private Sub btnTempoVisitante1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTempoVisitante1.Click
        DeletaTempo(__Parametros.CodEquipeB, 1, False)
    End Sub

    Private Sub btnTempoVisitante2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTempoVisitante2.Click
        DeletaTempo(__Parametros.CodEquipeB, 2, False)
    End Sub

#End Region

#Region "Botões"

    Private Sub btnIniciarJogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIniciarJogo.Click
        Try
            ' The first click asks for the kick-off team (FrmTimeSaida); afterwards it finishes the game.
            If bPrimeiro Then
                Dim frm As New FrmTimeSaida(Me)
                frm.ShowDialog()
            Else
                ' Once the kick-off has been chosen, the same button calls FinalizarPartida(True).
                FinalizarPartida(True)
            End If
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - btnIniciarJogo_Click - linha: " & Erl())), "Jogo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    Private Sub btnEquipeCasa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEquipeCasa.Click
        ' Clearing comes before setting the team, because LimparSelecao resets the selected codes
        ' and would otherwise wipe the team just chosen.
        LimparSelecao()
        iCodTimeSelecionado = __Parametros.CodEquipeA
        txtClick.Focus()
    End Sub

    Private Sub btnEquipeVisitante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEquipeVisitante.Click
        LimparSelecao()
        iCodTimeSelecionado = __Parametros.CodEquipeB
        txtClick.Focus()
    End Sub

    Private Sub btnLimparGrids_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimparGrids.Click
        LimparSelecao()
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Opens one of the screen's dialogs; reports wait for the clock to be stopped.
    ''' </summary>
    Private Sub AbreDialogo(ByVal frm As Form, ByVal bRelatorio As Boolean)
        Try
            ' With AndAlso, dialogs that are not reports skip the clock check and open at any
            ' time.
            If bRelatorio AndAlso Not CronometroParado() Then Exit Sub
            frm.ShowDialog()
        Catch ex As Exception
            ' frm.Name takes the place of a method name in the error text, so the message shows
            ' which dialog failed.
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - " & frm.Name & " - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    Private Sub btnSumula_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSumula.Click
        AbreDialogo(New frmRelSumulaFutsal, True)
    End Sub

    Private Sub btnLance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLance.Click
        AbreDialogo(New frmRelLanceALance, True)
    End Sub

    Private Sub btnObservacao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnObservacao.Click
        AbreDialogo(New frmObservacao, False)
    End Sub

    Private Sub btnProtesto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProtesto.Click
        AbreDialogo(New frmProtestos, False)
    End Sub

    Private Sub btnViualizarFaltas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViualizarFaltas.Click
        AbreDialogo(New frmFaltasFutsal, False)
    End Sub

#End Region

#Region "Grids"

    Private Sub dgvAcoes_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAcoes.CellContentClick
        Try
            ' Column 2 is the delete image; column 0 holds the action key.
            If e.RowIndex = -1 Or e.ColumnIndex <> 2 Then Exit Sub
            ' The guards run in order: a real row, the delete column, a stopped clock, then the
            ' user's confirmation.
            If Not CronometroParado() Then Exit Sub
            If MessageBox.Show("Deseja deletar esta ação?", "Deletando Ação", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
            ' The cell's Object value is converted to Integer implicitly on the call.
            DeletarAcao(dgvAcoes.Rows(e.RowIndex).Cells(0).Value)
            ' DeletarAcao has already refreshed the score, lineup or fouls, so only the action
            ' list and selection remain.
            carregaAcao(0)
            LimparSelecao()
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - dgvAcoes_CellContentClick - linha: " & Erl())), "Invalid Grid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' A double click marks the selected rows in red, or back in black.
    ''' </summary>
    Private Sub dgvAcoes_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAcoes.CellDoubleClick
        For Each row As DataGridViewRow In dgvAcoes.SelectedRows
            For Each c As DataGridViewCell In row.Cells
                ' Each cell toggles on its own. A cell with the default color is not Red, so it
                ' turns red on the first double click and black on the second.
                c.Style.ForeColor = IIf(c.Style.ForeColor = Color.Red, Color.Black, Color.Red)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Selecting a player (or a staff member) also selects the team.
    ''' </summary>
    Private Sub SelecionaGrid(ByVal dgv As DataGridView, ByVal iCodTime As Integer, ByVal bProfissional As Boolean)
        ' bMontaTela skips selection events raised while the screen is being built. Zero selected
        ' rows (after ClearSelection) and multiple selected rows are both ignored.
        If bMontaTela OrElse dgv.SelectedRows.Count <> 1 Then Exit Sub
        If bProfissional Then
            iCodTecnicoSelecionado = dgv.SelectedRows(0).Cells(0).Value
            iCodAtletaSelecionado = 0
        Else
            iCodAtletaSelecionado = dgv.SelectedRows(0).Cells(0).Value
            iCodTecnicoSelecionado = 0
        End If
        ' The team comes from the handler that called in, not from the row.
        iCodTimeSelecionado = iCodTime
    End Sub

    Private Sub dgvTitularCasa_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTitularCasa.SelectionChanged
        SelecionaGrid(dgvTitularCasa, __Parametros.CodEquipeA, False)
    End Sub

    Private Sub dgvTitularVisitante_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTitularVisitante.SelectionChanged
        SelecionaGrid(dgvTitularVisitante, __Parametros.CodEquipeB, False)
    End Sub

    Private Sub dgvReservaCasa_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvReservaCasa.SelectionChanged
        SelecionaGrid(dgvReservaCasa, __Parametros.CodEquipeA, False)
    End Sub

    Private Sub dgvReservaVisitante_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvReservaVisitante.SelectionChanged
        SelecionaGrid(dgvReservaVisitante, __Parametros.CodEquipeB, False)
    End Sub

    Private Sub dgvComissaoCasa_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvComissaoCasa.SelectionChanged
        SelecionaGrid(dgvComissaoCasa, __Parametros.CodEquipeA, True)
    End Sub

    Private Sub dgvComissaoVisitante_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvComissaoVisitante.SelectionChanged
        SelecionaGrid(dgvComissaoVisitante, __Parametros.CodEquipeB, True)
    End Sub

    ''' <summary>
    ''' Column 3 holds the cards: 1 paints the row yellow, 2 (sent off) dark red.
    ''' </summary>
    Private Sub PintaCartao(ByVal dgv As DataGridView, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs)
        ' Header rows (negative index) and rows where column 3 is DBNull keep their default style.
        If e.RowIndex < 0 OrElse IsDBNull(dgv.Rows(e.RowIndex).Cells(3).Value) Then Exit Sub
        ' carregaAtleta fills column 3 with 0, 1 or 2. A 2 gives dark red with white text, a 1
        ' gives yellow, and a 0 leaves the row as it is.
        If dgv.Rows(e.RowIndex).Cells(3).Value > 1 Then
            e.CellStyle.BackColor = Color.DarkRed
            e.CellStyle.ForeColor = Color.White
        ElseIf dgv.Rows(e.RowIndex).Cells(3).Value = 1 Then
            e.CellStyle.BackColor = Color.Yellow
        End If
    End Sub

    Private Sub dgvTitularCasa_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvTitularCasa.CellFormatting
        PintaCartao(dgvTitularCasa, e)
    End Sub

    Private Sub dgvTitularVisitante_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvTitularVisitante.CellFormatting
        PintaCartao(dgvTitularVisitante, e)
    End Sub

    Private Sub dgvReservaCasa_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvReservaCasa.CellFormatting
        PintaCartao(dgvReservaCasa, e)
    End Sub

#End Region

#Region "Mouse"

    Private Sub Label_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPeriodoPosterior.MouseEnter, lblTempoCasa.MouseEnter, lblTempoVisitante.MouseEnter
        ' The hand cursor is shown over labels that react to clicks, such as the timeout labels.
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub Label_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPeriodoPosterior.MouseLeave, lblTempoCasa.MouseLeave, lblTempoVisitante.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

#End Region

End Class

Namespace Global.GALRANIA.Dados

    ''' <summary>
    ''' Futsal actions by FUNDAMENTO code: cards 41 (yellow) and 42 (red); the direct free kick foul
    ''' (45) and the advantage foul (44) count in the team's accumulated fouls.
    ''' </summary>
    Public Enum eAcaoJogo
        ''' <summary>
        ''' Two names share each of the values 41 and 42, so the carregaAtleta filter that lists all
        ''' four names matches only codes 41 and 42.
        ''' </summary>
        FALTA_AMARELO_COM_DIREITO = 41
        OITAVA_FALTA_YELLOW = 41
        EXPULSAO = 42
        SUSPENSAO_TEMPORARIA = 42
        FALTA_VANTAGEM = 44
        FALTA = 45
    End Enum

End Namespace
