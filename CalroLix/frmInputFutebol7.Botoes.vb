' Button and grid event handlers for the seven-a-side match entry form: they record cards, own
' goals, individual and collective fouls and time-outs, and open the observation, fouls,
' end-of-game and shoot-out dialogs. Most record handlers follow the same path: check the current
' selection (iCodAtletaSelecionado, iCodTecnicoSelecionado, iCodReservaSelecionado) or the team
' codes in __Parametros, load the game with csJogo.GetDetail, find the lineup row for that game,
' ask for confirmation, then open frmDefineTempo with the team, a fixed numeric code and the
' person's code. Declining, or finding no lineup row, calls limparGrids. Errors are caught per
' handler and shown through TrataErro, tagged with the handler name.
Imports GALRANIA.Tools.Properties

Partial Public Class frmInputFutebol7
    Inherits System.Windows.Forms.Form

#Region "Eventos"

#Region "Botões"

    ''' <summary>
    ''' Only one person is acted on per click, chosen in a fixed order: starting athlete first, then
    ''' technician, then reserve. For example, with iCodAtletaSelecionado = 12 and
    ''' iCodReservaSelecionado = 30 both set, only athlete 12 is considered and the reserve branch
    ''' never runs.
    ''' </summary>
    Private Sub btnCartaoVermelho_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCartaoVermelho.Click

        Try

            'caso não tenha selecionado nenhum item sai
            If iCodAtletaSelecionado = 0 And iCodTecnicoSelecionado = 0 And iCodReservaSelecionado = 0 Then
                ' All three selection fields must be zero to leave. With no selection, nothing is
                ' cleared and no dialog opens.
                Exit Sub
            End If

            Dim _CsHistTecnico As New GALRANIA.Dados.csEscalacaoprofissional
            Dim _CsProfFiliado As New GALRANIA.Dados.csProfissionalfiliado
            Dim _CsEscalacaoAtletaJogo As New GALRANIA.Dados.csEscalacaojogo
            Dim cAtleta As New GALRANIA.Dados.csAtleta
            Dim _CsJogo As New GALRANIA.Dados.csJogo

            ' The game is loaded first so that the filters below use PKCODJOGO from the loaded
            ' record rather than the raw parameter.
            _CsJogo.GetDetail(__Parametros.CodJogo)

            'definição de qual tipo de ficha falta deve ser aplicada

            If iCodAtletaSelecionado <> 0 Then  'atleta

                ' The filter is built by string concatenation of integer codes. For example,
                ' athlete 12 in game 40 gives "cod_atleta = 12 and cod_jogo = 40". Only the first
                ' returned row is used afterwards.
                Dim EscaladoAtleta = _CsEscalacaoAtletaJogo.GetDetail("cod_atleta = " & iCodAtletaSelecionado & " and cod_jogo = " & _CsJogo.PKCODJOGO)
                If EscaladoAtleta.Count > 0 Then
                    ' The athlete is reloaded from the lineup row's CODATLETA so the confirmation
                    ' can show the name and the form receives PKCODATLETA.
                    cAtleta.GetDetail(EscaladoAtleta(0).CODATLETA)
                    If MessageBox.Show("Deseja aplicar um cartão vermelho para o atleta: " & cAtleta.NOMATLETA & " ?", "Cartão Vermelho", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                        ' In this constructor the athlete code goes in the fifth argument and the
                        ' professional code in the sixth. For an athlete the sixth is 0. The fixed
                        ' value 78 is what tells this call apart from the other handlers' calls to
                        ' frmDefineTempo.
                        Dim frm As New frmDefineTempo(Nothing, Me, EscaladoAtleta(0).CODTIME, 78, cAtleta.PKCODATLETA, 0)
                        frm.ShowDialog()
                        ' A form shown with ShowDialog is not disposed when it closes, so it is
                        ' disposed here once the modal dialog returns.
                        frm.Dispose()
                    Else
                        'limpa a escalação
                        limparGrids()
                    End If
                Else
                    'limpa a escalação
                    limparGrids()
                End If

            ElseIf iCodTecnicoSelecionado <> 0 Then 'tecnico

                ' Technicians are looked up in the professional lineup table by
                ' cod_profissional_filiado for the same game. Only the first match is used.
                Dim Tecnico = _CsHistTecnico.GetDetail("cod_profissional_filiado = " & iCodTecnicoSelecionado & " and cod_jogo = " & _CsJogo.PKCODJOGO)
                If Tecnico.Count > 0 Then
                    _CsProfFiliado.GetDetail(Tecnico(0).CODPROFISSIONALFILIADO)
                    If MessageBox.Show("Deseja aplicar um cartão vermelho para: " & _CsProfFiliado.NOMPROFISSIONALFILIADO & " ?", "Cartão Vermelho", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                        ' This call mirrors the athlete case with the slots swapped: athlete code
                        ' 0 and the professional's PKCODPROFISSIONALFILIADO last. It uses the same
                        ' code 78.
                        Dim frm As New frmDefineTempo(Nothing, Me, Tecnico(0).CODTIME, 78, 0, _CsProfFiliado.PKCODPROFISSIONALFILIADO)
                        frm.ShowDialog()
                        frm.Dispose()
                    Else
                        'limpa a escalação
                        limparGrids()
                    End If
                End If

            ElseIf iCodReservaSelecionado <> 0 Then 'reserva

                ' Reserves are looked up in the same athlete lineup table as starters. They get
                ' the same confirmation and the same code 78, so the only difference from the
                ' first branch is which selection field feeds the filter.
                Dim EscaladoAtleta = _CsEscalacaoAtletaJogo.GetDetail("cod_atleta = " & iCodReservaSelecionado & " and cod_jogo = " & _CsJogo.PKCODJOGO)
                If EscaladoAtleta.Count > 0 Then
                    cAtleta.GetDetail(EscaladoAtleta(0).CODATLETA)
                    If MessageBox.Show("Deseja aplicar um cartão vermelho para o atleta: " & cAtleta.NOMATLETA & " ?", "Cartão Vermelho", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                        Dim frm As New frmDefineTempo(Nothing, Me, EscaladoAtleta(0).CODTIME, 78, cAtleta.PKCODATLETA, 0)
                        frm.ShowDialog()
                        frm.Dispose()
                    Else
                        'limpa a escalação
                        limparGrids()
                    End If
                Else
                    'limpa a escalação
                    limparGrids()
                End If

            Else
                'limpa a escalação
                limparGrids()
            End If

        Catch Fex As Exception
            ' The message passed to TrataErro is the original message plus the handler name and
            ' Erl(), so the dialog shows where the failure came from.
            MessageBox.Show(TrataErro(New Exception(Fex.Message & " - btnCartaoVermelho_Click - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Yellow cards apply only to athletes, either starting or reserve. A technician selection
    ''' alone exits immediately.
    ''' </summary>
    Private Sub btnCartaoAmarelo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCartaoAmarelo.Click

        Try

            'caso não tenha selecionado nenhum item sai
            If iCodAtletaSelecionado = 0 And iCodReservaSelecionado = 0 Then
                Exit Sub
            End If

            Dim _CsEscalacaoAtletaJogo As New GALRANIA.Dados.csEscalacaojogo
            Dim cAtleta As New GALRANIA.Dados.csAtleta
            Dim _CsJogo As New GALRANIA.Dados.csJogo

            _CsJogo.GetDetail(__Parametros.CodJogo)

            ' IIf prefers the starting athlete when both fields are set. For example, athlete 0
            ' and reserve 9 gives "cod_atleta = 9 and cod_jogo = …", while athlete 5 and reserve 9
            ' uses 5.
            Dim EscaladoAtleta = _CsEscalacaoAtletaJogo.GetDetail("cod_atleta = " & IIf(iCodAtletaSelecionado <> 0, iCodAtletaSelecionado, iCodReservaSelecionado) & " and cod_jogo = " & _CsJogo.PKCODJOGO)

            If EscaladoAtleta.Count > 0 Then

                cAtleta.GetDetail(EscaladoAtleta(0).CODATLETA)

                If MessageBox.Show("Deseja aplicar um cartão amarelo para o atleta: " & cAtleta.NOMATLETA & " ?", "Cartão Amarelo", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    ' Same argument layout as the red card call, but with the fixed code 77
                    ' instead of 78.
                    Dim frm As New frmDefineTempo(Nothing, Me, EscaladoAtleta(0).CODTIME, 77, cAtleta.PKCODATLETA, 0)
                    frm.ShowDialog()
                    frm.Dispose()
                Else
                    'limpa a escalação
                    limparGrids()
                End If
            Else
                'limpa a escalação
                limparGrids()
            End If

        Catch Fex As Exception
            MessageBox.Show(TrataErro(New Exception(Fex.Message & " - btnCartaoAmarelo_Click - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Own goals consider only the starting-athlete selection. A selected reserve or technician is
    ''' ignored and the handler exits.
    ''' </summary>
    Private Sub btnGolContra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGolContra.Click

        Try

            'caso não tenha selecionado nenhum item sai
            If iCodAtletaSelecionado = 0 Then
                Exit Sub
            End If

            Dim _CsEscalacaoAtletaJogo As New GALRANIA.Dados.csEscalacaojogo
            Dim cAtleta As New GALRANIA.Dados.csAtleta
            Dim _CsJogo As New GALRANIA.Dados.csJogo

            _CsJogo.GetDetail(__Parametros.CodJogo)

            Dim EscaladoAtleta = _CsEscalacaoAtletaJogo.GetDetail("cod_atleta = " & iCodAtletaSelecionado & " and cod_jogo = " & _CsJogo.PKCODJOGO)

            If EscaladoAtleta.Count > 0 Then

                cAtleta.GetDetail(EscaladoAtleta(0).CODATLETA)

                If MessageBox.Show("Deseja marcar um gol contra com o atleta: " & cAtleta.NOMATLETA & " ?", "Gol Contra", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    ' Same layout as the card calls, but with the fixed code 79.
                    Dim frm As New frmDefineTempo(Nothing, Me, EscaladoAtleta(0).CODTIME, 79, cAtleta.PKCODATLETA, 0)
                    frm.ShowDialog()
                    frm.Dispose()
                Else
                    'limpa a escalação
                    limparGrids()
                End If
            Else
                'limpa a escalação
                limparGrids()
            End If

        Catch Fex As Exception
            MessageBox.Show(TrataErro(New Exception(Fex.Message & " - btnGolContra_Click - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Focus is returned to txtClick after the try block, so it happens whether or not the
    ''' observation dialog raised an error.
    ''' </summary>
    Private Sub btnObservacao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnObservacao.Click

        Try

            Dim frmObs As New frmObservacao
            frmObs.ShowDialog()

        Catch Fex As Exception
            MessageBox.Show(TrataErro(New Exception(Fex.Message & " - btnObservacao_Click - linha: " & Erl())), "Observação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        txtClick.Focus()

    End Sub

    ''' <summary>
    ''' Opens the fouls list modally and then hands focus back to txtClick, like the other auxiliary
    ''' buttons.
    ''' </summary>
    Private Sub btnViualizarFaltas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViualizarFaltas.Click
        Dim frmFaltas As New frmFaltasFut7
        frmFaltas.ShowDialog()
        txtClick.Focus()
    End Sub

    Private Sub btnFinalizarJogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalizarJogo.Click

        Try

            ' Passes this form as the second constructor argument so the end-of-game dialog can
            ' reach it.
            Dim _frmFimJogo As New frmFimJogo(Nothing, Me)
            _frmFimJogo.ShowDialog()

        Catch Fex As Exception
            MessageBox.Show(TrataErro(New Exception(Fex.Message & " - btnFinalizarJogo_Click - linha: " & Erl())), "Finalizar Jogo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        txtClick.Focus()

    End Sub

    ''' <summary>
    ''' The action depends on the button's current caption, which must match one of the two strings
    ''' exactly. Any other caption makes the click do nothing.
    ''' </summary>
    Private Sub btnDisputaPenalti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisputaPenalti.Click

        Try

            If btnDisputaPenalti.Text = "Disputa de Shoot Out" Then

                Dim _CsCompeticao As New GALRANIA.Dados.csCompeticao
                Dim _CsJogo As New GALRANIA.Dados.csJogo

                _CsJogo.GetDetail(__Parametros.CodJogo)
                _CsCompeticao.GetDetail(_CsJogo.CODCOMPETICAO)

                ' The shoot-out entry dialog receives this form and is shown modally.
                Dim frmPenalti As New frmSeteMetros(Me)
                frmPenalti.ShowDialog()

            ElseIf btnDisputaPenalti.Text = "Relatório da Disputa de Shoot Out" Then

                Dim frmRel As New frmRelSeteMetros
                ' The report is opened with Show, not ShowDialog, so it is modeless and the user
                ' can go on working in this form while it is open.
                frmRel.Show()

            End If

        Catch Fex As Exception
            MessageBox.Show(TrataErro(New Exception(Fex.Message & " - btnDisputaPenalti_Click - linha: " & Erl())), "Protesto", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Individual fouls, like own goals, consider only the starting-athlete selection.
    ''' </summary>
    Private Sub btnFaltaIndividual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaltaIndividual.Click

        Try

            'caso não tenha selecionado nenhum item sai
            If iCodAtletaSelecionado = 0 Then
                Exit Sub
            End If

            Dim _CsEscalacaoAtletaJogo As New GALRANIA.Dados.csEscalacaojogo
            Dim cAtleta As New GALRANIA.Dados.csAtleta
            Dim _CsJogo As New GALRANIA.Dados.csJogo

            _CsJogo.GetDetail(__Parametros.CodJogo)

            Dim EscaladoAtleta = _CsEscalacaoAtletaJogo.GetDetail("cod_atleta = " & iCodAtletaSelecionado & " and cod_jogo = " & _CsJogo.PKCODJOGO)

            If EscaladoAtleta.Count > 0 Then

                cAtleta.GetDetail(EscaladoAtleta(0).CODATLETA)

                If MessageBox.Show("Deseja marcar uma falta individual para o atleta: " & cAtleta.NOMATLETA & " ?", "Falta Individual", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    ' Same layout as the other athlete calls, with the fixed code 83.
                    Dim frm As New frmDefineTempo(Nothing, Me, EscaladoAtleta(0).CODTIME, 83, cAtleta.PKCODATLETA, 0)
                    frm.ShowDialog()
                Else
                    'limpa a escalação
                    limparGrids()
                End If
            Else
                'limpa a escalação
                limparGrids()
            End If

        Catch Fex As Exception
            MessageBox.Show(TrataErro(New Exception(Fex.Message & " - btnFaltaIndividual_Click - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Collective fouls belong to a team, not a person, so this handler ignores the grid selection
    ''' and uses home team CodEquipeA directly.
    ''' </summary>
    Private Sub btnFaltaColetivaA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaltaColetivaA.Click

        Try

            ' Not x <> 0 is simply x = 0: the handler leaves when no home team code is set.
            If Not __Parametros.CodEquipeA <> 0 Then
                Exit Sub
            End If

            Dim cTime As New GALRANIA.Dados.csTime

            cTime.GetDetail(__Parametros.CodEquipeA)

            ' A PKCODTIME of zero after GetDetail is treated as no team loaded, and the grids are
            ' cleared instead.
            If cTime.PKCODTIME <> 0 Then
                If MessageBox.Show("Deseja marcar uma falta coletiva para a equipe: " & cTime.NOMTIME & " ?", "Falta Coletiva", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    ' Both person slots are 0 because the event belongs to the team. The fixed
                    ' code 84 is shared with the visitor button.
                    Dim frm As New frmDefineTempo(Nothing, Me, cTime.PKCODTIME, 84, 0, 0)
                    frm.ShowDialog()

                    ' Refreshes the collective foul display after the dialog closes. True marks
                    ' the home side; the visitor handler passes False.
                    carregaFaltaColetiva(cTime.PKCODTIME, True)

                Else
                    'limpa a escalação
                    limparGrids()
                End If
            Else
                'limpa a escalação
                limparGrids()
            End If

        Catch Fex As Exception
            MessageBox.Show(TrataErro(New Exception(Fex.Message & " - btnFaltaColetivaA_Click - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Mirror of the home collective foul handler, using CodEquipeB and passing False when
    ''' refreshing.
    ''' </summary>
    Private Sub btnFaltaColetivaB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaltaColetivaB.Click

        Try

            If Not __Parametros.CodEquipeB <> 0 Then
                Exit Sub
            End If

            Dim cTime As New GALRANIA.Dados.csTime

            cTime.GetDetail(__Parametros.CodEquipeB)

            If cTime.PKCODTIME <> 0 Then
                If MessageBox.Show("Deseja marcar uma falta coletiva para a equipe: " & cTime.NOMTIME & " ?", "Falta Coletiva", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    Dim frm As New frmDefineTempo(Nothing, Me, cTime.PKCODTIME, 84, 0, 0)
                    frm.ShowDialog()

                    carregaFaltaColetiva(cTime.PKCODTIME, False)

                Else
                    'limpa a escalação
                    limparGrids()
                End If
            Else
                'limpa a escalação
                limparGrids()
            End If

        Catch Fex As Exception
            MessageBox.Show(TrataErro(New Exception(Fex.Message & " - btnFaltaColetivaB_Click - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Time-out requests use the two-argument frmDefineTempo constructor (form, team) instead of
    ''' the coded event form.
    ''' </summary>
    Private Sub btnTempoA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTempoA.Click

        Try

            If Not __Parametros.CodEquipeA <> 0 Then
                Exit Sub
            End If

            Dim cTime As New GALRANIA.Dados.csTime

            cTime.GetDetail(__Parametros.CodEquipeA)

            If cTime.PKCODTIME <> 0 Then
                If MessageBox.Show("Deseja pedir tempo para a equipe: " & cTime.NOMTIME & " ?", "Pedir Tempo", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    Dim frm As New frmDefineTempo(Me, cTime.PKCODTIME)
                    frm.ShowDialog()

                    ' Reloads the time-out display for the home team (True) once the dialog has
                    ' closed.
                    carregaPedidoTempo(cTime.PKCODTIME, True)

                Else
                    'limpa a escalação
                    limparGrids()
                End If
            Else
                'limpa a escalação
                limparGrids()
            End If

        Catch Fex As Exception
            MessageBox.Show(TrataErro(New Exception(Fex.Message & " - btnTempoA_Click - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Mirror of the home time-out handler, using CodEquipeB and refreshing with False.
    ''' </summary>
    Private Sub btnTempoB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTempoB.Click

        Try

            If Not __Parametros.CodEquipeB <> 0 Then
                Exit Sub
            End If

            Dim cTime As New GALRANIA.Dados.csTime

            cTime.GetDetail(__Parametros.CodEquipeB)

            If cTime.PKCODTIME <> 0 Then
                If MessageBox.Show("Deseja pedir tempo para a equipe: " & cTime.NOMTIME & " ?", "Pedir Tempo", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    Dim frm As New frmDefineTempo(Me, cTime.PKCODTIME)
                    frm.ShowDialog()

                    carregaPedidoTempo(cTime.PKCODTIME, False)

                Else
                    'limpa a escalação
                    limparGrids()
                End If
            Else
                'limpa a escalação
                limparGrids()
            End If

        Catch Fex As Exception
            MessageBox.Show(TrataErro(New Exception(Fex.Message & " - btnTempoB_Click - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' The four time-out buttons map onto DeletaTempo(team, slot, home flag). Home buttons pass
    ''' CodEquipeA and True; visitor buttons pass CodEquipeB and False; the slot is 1 or 2. For
    ''' example, btnTempoVisitante2 calls DeletaTempo(CodEquipeB, 2, False).
    ''' </summary>
    Private Sub btnTempoCasa1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTempoCasa1.Click

        Try
            DeletaTempo(__Parametros.CodEquipeA, 1, True)

        Catch Fex As Exception
            MessageBox.Show(TrataErro(New Exception(Fex.Message & " - btnTempoCasa1_Click - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnTempoCasa2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTempoCasa2.Click

        Try

            'Deleta tempo pedido
            DeletaTempo(__Parametros.CodEquipeA, 2, True)

        Catch Fex As Exception
            MessageBox.Show(TrataErro(New Exception(Fex.Message & " - btnTempoCasa2 - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnTempoVisitante1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTempoVisitante1.Click

        Try

            'Deleta tempo pedido
            DeletaTempo(__Parametros.CodEquipeB, 1, False)

        Catch Fex As Exception
            MessageBox.Show(TrataErro(New Exception(Fex.Message & " - btnTempoVisitante1_Click - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnTempoVisitante2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTempoVisitante2.Click

        Try

            'Deleta tempo pedido
            DeletaTempo(__Parametros.CodEquipeB, 2, False)

        Catch Fex As Exception
            MessageBox.Show(TrataErro(New Exception(Fex.Message & " - btnTempoVisitante2_Click - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

#Region "Grid"

    ''' <summary>
    ''' CellFormatting fires for each cell, but the test reads column 3 of the row, so every cell in
    ''' a row gets the same colour. While bMontaTela is set the grid is being built and no colouring
    ''' is applied.
    ''' </summary>
    Private Sub dgvTitularCasa_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvTitularCasa.CellFormatting
        Try

            If bMontaTela Then
                Exit Sub
            End If

            'cartão vermelho
            If dgvTitularCasa.Rows(e.RowIndex).Cells(3).Value > 1 Then
                e.CellStyle.BackColor = Color.DarkRed
                e.CellStyle.ForeColor = Color.White
            ElseIf dgvTitularCasa.Rows(e.RowIndex).Cells(3).Value = 1 Then
                e.CellStyle.BackColor = Color.Yellow
            End If

        Catch Fex As Exception
            MessageBox.Show(TrataErro(New Exception(Fex.Message & " - dgvTitularCasa_CellFormatting - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same colouring rule as the home starters grid, applied to the visitor starters grid using
    ''' its own column 3.
    ''' </summary>
    Private Sub dgvTitularVisitante_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvTitularVisitante.CellFormatting
        Try

            If bMontaTela Then
                Exit Sub
            End If

            'cartão vermelho
            If dgvTitularVisitante.Rows(e.RowIndex).Cells(3).Value > 1 Then
                e.CellStyle.BackColor = Color.DarkRed
                e.CellStyle.ForeColor = Color.White
            ElseIf dgvTitularVisitante.Rows(e.RowIndex).Cells(3).Value = 1 Then
                e.CellStyle.BackColor = Color.Yellow
            End If

        Catch Fex As Exception
            MessageBox.Show(TrataErro(New Exception(Fex.Message & " - dgvTitularCasa_CellFormatting - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#End Region

End Class
