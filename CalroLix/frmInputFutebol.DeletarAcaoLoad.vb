' Deletes a recorded match action and undoes its effects, loads the form, and handles buttons that
' start goal and red-card entry. Every method works on the match in __Parametros.CodJogo, and the
' two teams are __Parametros.CodEquipeA and CodEquipeB. DeletarAcao first reads the action to get
' its fundamento code. It then adjusts the lineup, professional and match records and the score
' buttons, deletes the action, and reloads the grids. The goal and red-card buttons read the
' selection fields, ask for confirmation and open frmDefineTempo with fundamento 70 or 66.
' DeletarAcao later uses those same codes to undo the action. An athlete action is recognised by a
' professional code of 0.
Imports GALRANIA.Tools

Partial Public Class frmInputFutebol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reverses one action by its primary key. If the key matches no action, nothing changes. If
    ''' the action's code matches no branch, only the grids are cleared. Errors are rethrown to the
    ''' caller, not shown here.
    ''' </summary>
    Private Sub DeletarAcao(ByVal iCodAcaoJogo As Integer)
        Try
            Dim csProfa As New GALRANIA.Dados.csEscalacaoprofissional
            Dim csEsc As New GALRANIA.Dados.csEscalacaojogo
            Dim csFund As New GALRANIA.Dados.csFundamento
            Dim csAJ As New GALRANIA.Dados.csAcaojogo
            Dim iCodAtleta As Integer
            Dim iCodTime As Integer

            Dim jogo As New GALRANIA.Dados.csJogo
            jogo.GetDetail(__Parametros.CodJogo)

            ' Loads every action and filters in memory, so this only checks that the key exists
            ' and reads its code, professional and athlete fields.
            Dim lstAJ = (From AJ In csAJ.GetDetail("") Where AJ.PKCODACAOJOGO = iCodAcaoJogo Select AJ.PKCODACAOJOGO, AJ.CODFUNDAMENTO, AJ.CODPROFISSIONALFILIADO, AJ.CODATLETA)

            If lstAJ.Count > 0 Then
                ' Makes this action the current record of csAJ. The card branches call
                ' DeleteRecord without reloading it, so they depend on this step.
                csAJ.GetDetail(lstAJ(0).PKCODACAOJOGO)

                If lstAJ(0).CODFUNDAMENTO = 68 Or lstAJ(0).CODFUNDAMENTO = 70 Or lstAJ(0).CODFUNDAMENTO = 71 Then 'Deleção do Gol ou Penalti
                    Dim lstEsc = csEsc.GetDetail("cod_atleta = " & lstAJ(0).CODATLETA)
                    If lstEsc.Count > 0 Then
                        csEsc.GetDetail(lstEsc(0).PKCODESCALACAOJOGO)
                        ' Lowers the scorer's own tally before the match score, so both counts
                        ' drop by one together.
                        csEsc.QTDPONTUACAO = csEsc.QTDPONTUACAO - 1
                        csEsc.Submit()
                        ' A normal goal counts for the scorer's team. For example, a team A goal
                        ' with the score at 2–1 becomes 1–1 after deletion.
                        If lstEsc(0).CODTIME = __Parametros.CodEquipeA Then
                            ' The button text is converted to a number for the subtraction, so it
                            ' must hold a numeric score.
                            btnPontosEquipeA.Text = btnPontosEquipeA.Text - 1
                            jogo.QTDPLACAREQUIPEA = jogo.QTDPLACAREQUIPEA - 1
                            jogo.Submit()
                        Else
                            btnPontosEquipeB.Text = btnPontosEquipeB.Text - 1
                            jogo.QTDPLACAREQUIPEB = jogo.QTDPLACAREQUIPEB - 1
                            jogo.Submit()
                        End If
                        ' Reloads the action before deleting it, because the lineup and match
                        ' updates above used other objects and csAJ must still point at this key.
                        csAJ.GetDetail(iCodAcaoJogo)
                        csAJ.DeleteRecord()
                        csAJ.Submit()
                        carregaPontos(lstEsc(0).CODTIME)
                    End If
                ElseIf lstAJ(0).CODFUNDAMENTO = 67 Then 'Deleção do Gol Contra
                    Dim lstEsc = csEsc.GetDetail("cod_atleta = " & lstAJ(0).CODATLETA)
                    If lstEsc.Count > 0 Then
                        ' An own goal counted for the other side, so the opposite team's score is
                        ' lowered. For example, an own goal by a team A player changes 1–2 to 1–1.
                        If lstEsc(0).CODTIME = __Parametros.CodEquipeA Then
                            btnPontosEquipeB.Text = btnPontosEquipeB.Text - 1
                            jogo.QTDPLACAREQUIPEB = jogo.QTDPLACAREQUIPEB - 1
                            jogo.Submit()
                        Else
                            btnPontosEquipeA.Text = btnPontosEquipeA.Text - 1
                            jogo.QTDPLACAREQUIPEA = jogo.QTDPLACAREQUIPEA - 1
                            jogo.Submit()
                        End If
                        csAJ.GetDetail(iCodAcaoJogo)
                        csAJ.DeleteRecord()
                        csAJ.Submit()
                        carregaPontos(lstEsc(0).CODTIME)
                    End If
                ElseIf lstAJ(0).CODFUNDAMENTO = 65 Or lstAJ(0).CODFUNDAMENTO = 85 Then 'Deleção do Cartão Amarelo
                    ' A professional code of 0 marks an athlete action. Any other value means the
                    ' card went to a team professional.
                    If lstAJ(0).CODPROFISSIONALFILIADO = 0 Then
                        Dim lstEsc = csEsc.GetDetail("cod_atleta = " & lstAJ(0).CODATLETA)
                        If lstEsc.Count > 0 Then
                            csAJ.DeleteRecord()
                            csAJ.Submit()
                            carregaAtleta(lstEsc(0).CODTIME)
                            iCodAtleta = lstAJ(0).CODATLETA
                            iCodTime = lstEsc(0).CODTIME
                        End If
                    Else
                        Dim lstProfa = csProfa.GetDetail("cod_profissional_filiado = " & lstAJ(0).CODPROFISSIONALFILIADO)
                        If lstProfa.Count > 0 Then
                            csAJ.DeleteRecord()
                            csAJ.Submit()
                            With csProfa
                                .GetDetail(lstProfa(0).PKCODESCALACAOPROFISSIONAL)
                                ' Deleting the card clears the professional's disqualified flag.
                                .INDDESQUALIFICADO = False
                                .Submit()
                                carregaProfissional(.CODTIME)
                            End With
                        End If
                    End If
                ElseIf lstAJ(0).CODFUNDAMENTO = 66 Then 'Deleção do Cartão Vermelho
                    ' Same split as the yellow-card branch: athlete when the professional code is
                    ' 0, professional otherwise.
                    If lstAJ(0).CODPROFISSIONALFILIADO = 0 Then
                        Dim lstEsc = csEsc.GetDetail("cod_atleta = " & lstAJ(0).CODATLETA)
                        If lstEsc.Count > 0 Then
                            csAJ.DeleteRecord()
                            csAJ.Submit()
                            ' For federation 10, a red card that came from two yellows is recorded
                            ' by text in another code-65 action. That action stays, and only its
                            ' first-yellow line is stripped.
                            If __Parametros.CodFederacao = 10 Then
                                Dim AJ = From b In csAJ.GetDetail("")
                                Where b.CODFUNDAMENTO = 65 _
                                And b.PKCODACAOJOGO <> iCodAcaoJogo _
                                And b.CODJOGO = __Parametros.CodJogo _
                                And b.CODATLETA = lstAJ(0).CODATLETA _
                                And b.DSCMOTIVO.Contains("2º cartão amarelo")
                                Select b.PKCODACAOJOGO

                                If AJ.Count > 0 Then
                                    csAJ.GetDetail(AJ(0))
                                    csAJ.CODFUNDAMENTO = 65
                                    ' Removes the first-yellow sentence plus its line break,
                                    ' leaving the rest of the reason text as it was.
                                    csAJ.DSCMOTIVO = csAJ.DSCMOTIVO.Replace("1º cartão amarelo." + vbNewLine, "")
                                    csAJ.Submit()

                                End If
                            Else

                                ' For other federations, finds this athlete's other code-65
                                ' actions in this match, highest key first. The inner join keeps
                                ' only actions whose fundamento exists.
                                Dim qry = (From AJ In csAJ.GetDetail("")
                                 Join FU In csFund.GetDetail("")
                                 On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                                 Where AJ.CODFUNDAMENTO = 65 _
                                 And AJ.PKCODACAOJOGO <> iCodAcaoJogo _
                                 And AJ.CODJOGO = __Parametros.CodJogo _
                                 And AJ.CODATLETA = lstAJ(0).CODATLETA).Select(Function(b) b.AJ.PKCODACAOJOGO).OrderByDescending(Function(PKCODACAOJOGO) PKCODACAOJOGO)

                                ' With exactly two yellows, the newer one (higher key) is deleted.
                                ' For example, with keys 135 and 120, key 135 goes and 120 stays.
                                ' Any other count leaves the yellows untouched.
                                If qry.Count = 2 Then
                                    csAJ.GetDetail(qry(0))
                                    csAJ.DeleteRecord()
                                    csAJ.Submit()

                                    csAJ.GetDetail(iCodAcaoJogo)
                                End If

                            End If

                            With csEsc
                                .GetDetail(lstEsc(0).PKCODESCALACAOJOGO)
                                ' Removing the red card makes the athlete eligible again.
                                .INDDESQUALIFICADO = False
                                .Submit()
                                carregaAtleta(.CODTIME)
                                iCodAtleta = lstAJ(0).CODATLETA
                                iCodTime = .CODTIME
                            End With
                        End If
                    Else
                        Dim lstProfa = csProfa.GetDetail("cod_profissional_filiado = " & lstAJ(0).CODPROFISSIONALFILIADO)
                        If lstProfa.Count > 0 Then
                            csAJ.DeleteRecord()
                            csAJ.Submit()
                            With csProfa
                                .GetDetail(lstProfa(0).PKCODESCALACAOPROFISSIONAL)
                                .INDDESQUALIFICADO = False
                                .Submit()
                                carregaProfissional(.CODTIME)
                            End With
                        End If
                    End If
                    ' This refresh and the recolouring below run only in the red-card branch. They
                    ' need both an athlete and a team code, so a professional's card skips the
                    ' recolouring.
                    carregaAcao()
                    If iCodAtleta <> 0 And iCodTime <> 0 Then
                        MudarCorGrid(iCodAtleta, iCodTime, True)
                        carregaAtleta(iCodTime)
                    End If
                End If
                ' Runs for every action that was found, whether or not a branch matched.
                limparGrids()
            End If

        Catch ex As Exception
            ' Wraps the message with the method name and Erl() and rethrows, leaving display to
            ' the caller.
            Throw New Exception(Properties.TrataErro(New Exception(ex.Message & " - DeletarAcao - linha: " & Erl())))
        End Try
    End Sub

    ''' <summary>
    ''' Runs the finish-match button handler directly with no sender or event args, then disposes
    ''' and closes the given form.
    ''' </summary>
    Sub FechaDisputa(ByVal frmDS As frmSeteMetros)
        btnFinalizarJogo_Click(Nothing, Nothing)

        frmDS.Dispose()
        frmDS.Close()
    End Sub

    ''' <summary>
    ''' Disposes the passed form, then rereads the match. Only when CODTIMESAIDA is non-zero does
    ''' the finish button get its final caption and bPrimeiro become False. Otherwise the form stays
    ''' unchanged.
    ''' </summary>
    Sub IniciaJogo(ByVal frm As FrmTimeSaida)
        frm.Dispose()
        frm.Close()

        Dim csJogo As New GALRANIA.Dados.csJogo

        csJogo.GetDetail(__Parametros.CodJogo)

        If csJogo.CODTIMESAIDA <> 0 Then
            Me.btnFinalizarJogo.Text = "Finalizar Jogo"
            Me.bPrimeiro = False
            limparGrids()
        End If

    End Sub


    ''' <summary>
    ''' bMontaTela stays True while the form is built. The reset after End Try also runs when
    ''' loading fails and the error is shown.
    ''' </summary>
    Private Sub frmInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            bMontaTela = True

            carregarJogo()

            limparGrids()

            Dim csJogo As New GALRANIA.Dados.csJogo
            csJogo.GetDetail(__Parametros.CodJogo)
            ' A termination date other than the default means the match is already over, so the
            ' finished state is applied during load.
            If csJogo.DATTERMINO <> Nothing Then
                finalizarJogo()
            End If

            Dim csComp As New GALRANIA.Dados.csCompeticao
            ' Reads the match's competition from the full list. If no competition matches,
            ' lstComp(0) throws and the error box is shown.
            Dim lstComp = (From C In csComp.GetDetail("")
                            Where C.PKCODCOMPETICAO = csJogo.CODCOMPETICAO
                            Select C.QTDPERIODOS, C.QTDPRORROGACAO)
            ' The competition's period count becomes the highest stage the form allows.
            iNumMaxEtapa = lstComp(0).QTDPERIODOS

            limparGrids()

        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - frmInput_Load - linha: " & Erl())), "Load", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
        bMontaTela = False
    End Sub


#Region "Botões"

    Private Sub btnLimparGrids_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimparGrids.Click
        Try
            limparGrids()
            txtClick.Focus()
        Catch ex As Exception
            ' The error text names Button1_Click, so errors from this handler are reported under
            ' that name.
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - Button1_Click - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnEquipeCasa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEquipeCasa.Click
        ' Only stores the chosen team code. These two buttons just switch iCodTimeSelecionado
        ' between team A and team B.
        iCodTimeSelecionado = __Parametros.CodEquipeA
    End Sub

    Private Sub btnEquipeVisitante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEquipeVisitante.Click
        iCodTimeSelecionado = __Parametros.CodEquipeB
    End Sub

    Private Sub btnSumula_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSumula.Click
        Try
            Dim frmSum As New frmRelSumulaFutebol
            ' Opens the report modally. Focus then goes back to txtClick, as it does after load
            ' and grid clearing.
            frmSum.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - btnVisualizarSumula_Click - linha: " & Erl())), "Sumula", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    Private Sub btnGol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGol.Click
        Try
            ' An Integer compared with Nothing is compared with 0, so a zero code means no athlete
            ' is selected.
            If iCodAtletaSelecionado = Nothing Then Exit Sub

            Dim csEsc As New GALRANIA.Dados.csEscalacaojogo
            Dim csAtleta As New GALRANIA.Dados.csAtleta

            Dim jogo As New GALRANIA.Dados.csJogo
            jogo.GetDetail(__Parametros.CodJogo)

            ' Looks up the athlete's lineup row for this match, which gives the team to credit the
            ' goal to.
            Dim lstEsc = csEsc.GetDetail("cod_atleta = " & iCodAtletaSelecionado & " and cod_jogo = " & jogo.PKCODJOGO)

            If lstEsc.Count > 0 Then
                csAtleta.GetDetail(lstEsc(0).CODATLETA)
                If MessageBox.Show("Deseja marcar um gol com o atleta: " & csAtleta.NOMATLETA & " ?", "Gol", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    ' Passes the team, fundamento 70 (the code the goal branch of DeletarAcao
                    ' reverses), the athlete and a professional code of 0, which marks the action
                    ' as an athlete's.
                    Dim frmDT As New frmDefineTempo(Me, Nothing, lstEsc(0).CODTIME, 70, csAtleta.PKCODATLETA, 0)
                    frmDT.ShowDialog()
                Else
                    limparGrids()
                End If
            Else
                limparGrids()
            End If
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - btnGol_Click - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub btnCartaoVermelho_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCartaoVermelho.Click
        Try
            ' The handler exits only when all three selections are zero. And evaluates every test
            ' here.
            If iCodAtletaSelecionado = Nothing And iCodTecnicoSelecionado = Nothing And iCodReservaSelecionado = Nothing Then Exit Sub

            Dim csProfa As New GALRANIA.Dados.csEscalacaoprofissional
            Dim csProfsion As New GALRANIA.Dados.csProfissionalfiliado
            Dim csEsc As New GALRANIA.Dados.csEscalacaojogo
            Dim csAtleta As New GALRANIA.Dados.csAtleta
            Dim jogo As New GALRANIA.Dados.csJogo
            jogo.GetDetail(__Parametros.CodJogo)

            ' When several are set, the athlete selection wins, then the technician, then the
            ' reserve.
            If iCodAtletaSelecionado <> Nothing Then
                Dim lstesc As List(Of GALRANIA.Dados.csEscalacaojogoFields) = csEsc.GetDetail("cod_atleta = " & iCodAtletaSelecionado & " and cod_jogo = " & jogo.PKCODJOGO)
                If lstesc.Count > 0 Then
                    csAtleta.GetDetail(lstesc(0).CODATLETA)
                    If MessageBox.Show("Deseja aplicar um cartão vermelho para o atleta: " & csAtleta.NOMATLETA & " ?", "Cartão Vermelho", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                        Dim frmDT As New frmDefineTempo(Me, Nothing, lstesc(0).CODTIME, 66, csAtleta.PKCODATLETA, 0)
                        frmDT.ShowDialog()
                        frmDT.Dispose()
                    Else
                        limparGrids()
                    End If
                Else
                    limparGrids()
                End If
            ElseIf iCodTecnicoSelecionado <> Nothing Then
                ' A technician is looked up in the professional lineup for this match, not the
                ' athlete lineup.
                Dim lstProfa As List(Of GALRANIA.Dados.csEscalacaoprofissionalFields) = _
                                            csProfa.GetDetail("cod_profissional_filiado = " & iCodTecnicoSelecionado & " and cod_jogo = " & jogo.PKCODJOGO)
                If lstProfa.Count > 0 Then
                    csProfsion.GetDetail(lstProfa(0).CODPROFISSIONALFILIADO)
                    If MessageBox.Show("Deseja aplicar um cartão vermelho para: " & csProfsion.NOMPROFISSIONALFILIADO & " ?", "Cartão Vermelho", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                        ' Sends athlete 0 and the professional code, the pairing DeletarAcao later
                        ' reads as a professional card.
                        Dim frmDT As New frmDefineTempo(Me, Nothing, lstProfa(0).CODTIME, 66, 0, csProfsion.PKCODPROFISSIONALFILIADO)
                        frmDT.ShowDialog()
                        frmDT.Dispose()
                    Else
                        limparGrids()
                    End If
                End If
            ElseIf iCodReservaSelecionado <> Nothing Then
                ' A reserve is handled like an athlete: same lineup query, and its athlete code is
                ' sent to frmDefineTempo.
                Dim lstesc As List(Of GALRANIA.Dados.csEscalacaojogoFields) = csEsc.GetDetail("cod_atleta = " & iCodReservaSelecionado & " and cod_jogo = " & jogo.PKCODJOGO)
                If lstesc.Count > 0 Then
                    csAtleta.GetDetail(lstesc(0).CODATLETA)
                    If MessageBox.Show("Deseja aplicar um cartão vermelho para o atleta: " & csAtleta.NOMATLETA & " ?", "Cartão Vermelho", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                        Dim frmDT As New frmDefineTempo(Me, Nothing, lstesc(0).CODTIME, 66, csAtleta.PKCODATLETA, 0)
                        frmDT.ShowDialog()
                        frmDT.Dispose()
                    Else
                        limparGrids()
                    End If
                Else
                    limparGrids()
                End If
            Else
                limparGrids()
            End If
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - btnCartaoVermelho_Click - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
