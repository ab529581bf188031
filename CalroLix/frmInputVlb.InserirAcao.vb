' Records and corrects the actions of a volleyball match on this input form: each new action is
' saved with a sequence number and a snapshot of the score, and the last action can be undone.
' Timeouts are added or deleted, with a limit of two per team per set. Fault counts,
' disqualification flags, rotations and improper requests are also kept here. The methods share
' the form's current set number, its selected athlete, reserve, coach and team fields, and its two
' score buttons. After each change the action list and grids are reloaded.
Imports GALRANIA.Dados
Imports GALRANIA.Tools

Partial Public Class frmInputVlb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Undoes the most recent real action shown in dgvAcoes, skipping set start and set end marker
    ''' rows at the top of the grid.
    ''' </summary>
    Private Sub MontaDesfazerAcao()
        Try
            Dim iCodAcao As Integer = 0
            Dim sNomfundamento As String = String.Empty
            Dim i As Integer = 0

            iCodAcao = dgvAcoes.Rows(i).Cells(0).Value
            ' Cell 5 holds the action name, which is stripped of accents, trimmed and lowercased
            ' so it can be compared with the plain marker names below.
            sNomfundamento = Trim(RetiraAcentuacao(dgvAcoes.Rows(i).Cells(5).Value.ToString())).ToLower

            ' An Integer compared with Nothing is compared with 0, so an empty code or an empty
            ' name leaves the grid untouched.
            If iCodAcao = Nothing Or sNomfundamento = String.Empty Then

            Else
                ' Walks down from row 0 while the row is a marker; for example, rows "Início
                ' Etapa", "Ataque" stop at row 1 with "ataque".
                Do Until sNomfundamento <> "inicio etapa" And sNomfundamento <> "fim etapa"

                    i = i + 1
                    ' Reaching the end means every row was a marker, so there is nothing to undo.
                    If i = dgvAcoes.Rows.Count Then Exit Sub

                    iCodAcao = dgvAcoes.Rows(i).Cells(0).Value
                    sNomfundamento = Trim(RetiraAcentuacao(dgvAcoes.Rows(i).Cells(5).Value.ToString())).ToLower

                Loop

                If iCodAcao = Nothing Or sNomfundamento = String.Empty Then
                Else

                    ' bMontaTela stays True during the undo and the reload, and is reset only
                    ' after limparGrids.
                    Me.bMontaTela = True
                    DesfazerAcao(sNomfundamento, iCodAcao, i)
                    carregaAcao()

                    limparGrids()
                    Me.bMontaTela = False

                End If
            End If

        Catch ex As System.Exception
            ' Rethrows only the inner message when there is one, dropping the outer wrapper.
            Throw New System.Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try

    End Sub

    ''' <summary>
    ''' Saves one action of fundamento iCodFundamento for the current game and set, then applies
    ''' disqualification flags for codes 49 and 50 and refreshes the screen. iCodTime is the team a
    ''' point action is saved under.
    ''' </summary>
    Private Sub InserirAcao(ByVal iCodFundamento As Integer, Optional ByVal iCodTime As Integer = 0)

        Try

            Dim dPontosTimeA, dPontosTimeB As Integer
            dPontosTimeA = 0
            dPontosTimeB = 0

            Dim csJogo As New csJogo
            Dim csTime As New csTime
            Dim csEtapa As New csEtapa
            Dim csAtleta As New csAtleta
            Dim csAcaojogo As New csAcaojogo
            Dim csFundamento As New csFundamento
            Dim csEscalacao As New csEscalacaojogo
            Dim csEscalacaoProfissional As New csEscalacaoprofissional

            csFundamento.GetDetail(iCodFundamento)

            csJogo.GetDetail(__Parametros.CodJogo)

            ' Called with an empty filter, so the sequence is computed over every action record
            ' returned.
            Dim listaAcaojogo = csAcaojogo.GetDetail(String.Empty)

            ' Groups by primary key and keeps each group's highest sequence; the new action then
            ' takes the last group's value plus 10.
            Dim sequenciaMax = listaAcaojogo.
                GroupBy(Function(AJ) AJ.PKCODACAOJOGO, Function(PKCODACAOJOGO, b) New With {PKCODACAOJOGO, .num_sequencia = b.Max(Function(AJ) AJ.NUMSEQUENCIA)}).
                Select(Function(b) New With {b.num_sequencia})

            With csAcaojogo

                .LimpaVar()

                ' The server is stored only when one is set (iCodSaque above 0).
                If iCodSaque > 0 Then .CODATLETASAQUE = iCodSaque

                .CODJOGO = __Parametros.CodJogo
                .NUMETAPA = iNumEtapa
                .CODFUNDAMENTO = iCodFundamento
                .NOMCTRACESSO = __Parametros.NomAcesso
                .NOMCTRPROCESSO = "INPUT VOLEIBOL"

                If sequenciaMax.Count > 0 Then

                    ' For example, if the last group's sequence is 40, the new action gets 50;
                    ' with no actions it starts at 10.
                    .NUMSEQUENCIA = sequenciaMax(sequenciaMax.Count - 1).num_sequencia + 10

                Else

                    .NUMSEQUENCIA = 10

                End If

                .DATTEMPOCORRIDO = Date.Now

                .DATCTRINCLUSAO = Date.Now

                If csFundamento.INDFALTA = True Then

                    ' For a fault, the athlete on court wins over the reserve, and either one wins
                    ' over the coach; at most one of the athlete and coach fields is filled.
                    If Me.iCodAtletaSelecionado <> Nothing Or Me.iCodReservaSelecionado <> Nothing Then
                        .CODATLETA = IIf(Me.iCodAtletaSelecionado = Nothing, Me.iCodReservaSelecionado, iCodAtletaSelecionado)

                    ElseIf Not Me.iCodTecnicoSelecionado = Nothing Then
                        .CODPROFISSIONALFILIADO = Me.iCodTecnicoSelecionado

                    End If

                    ' Fundamento 54 is always charged to the selected team. Fundamentos 51 and 52
                    ' are charged to it only when no athlete or coach was selected.
                    If iCodFundamento = 54 Then

                        .CODTIME = iCodTimeSelecionado

                    End If

                    If .CODATLETA = Nothing And .CODPROFISSIONALFILIADO = Nothing And (iCodFundamento = 51 Or iCodFundamento = 52) Then
                        .CODTIME = iCodTimeSelecionado
                    End If

                End If

                ' This runs after the fault branch, so for a fundamento that is both a fault and a
                ' point, the team set above is replaced by iCodTime.
                If csFundamento.INDPONTO = True Then
                    .CODTIME = iCodTime 'QUANDO E PONTO DE TIME, GRAVA QUAL A EQUIPE O PONTO PERTENCE.
                End If

                ' Only the first set row is used; with no matching row, etapa(0) throws and the
                ' error is rewrapped below.
                Dim etapa = csEtapa.GetDetail(String.Empty).Where(Function(ET) ET.CODJOGO = __Parametros.CodJogo And ET.NUMETAPA = iNumEtapa).Select(Function(ET) New With {ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA})

                ' The score buttons follow the court sides. If team A is on the right, team A's
                ' score is read from btnPontosEquipeB, and the stored score stays home/away based.
                dPontosTimeA = IIf(etapa(0).CODTIMEESQUERDA = csJogo.CODEQUIPEA, CInt(btnPontosEquipeA.Text), CInt(btnPontosEquipeB.Text))

                dPontosTimeB = IIf(etapa(0).CODTIMEDIREITA = csJogo.CODEQUIPEB, CInt(btnPontosEquipeB.Text), CInt(btnPontosEquipeA.Text)) 'SE A PARTIDA FOR VOLTAR COM PLACAR DA EQUIPE A NO ESTADO B
                ' PERDE A REFERENCIA DO PLACAR DA EQUIPE CASA E VISITANTE!

                If iCodTime <> Nothing And csFundamento.INDPONTO = True Then ' CASO O PLACAR NAO SEJA SOMADO NA HORA, ROTINA SALVA AQUI
                    'bloco inserido para remarcar placar caso ação "fora" ou "mq" não possua Inicio de Etapa

                    Dim iQtdInicioEtapa = csAcaojogo.GetDetail(String.Empty).Where(Function(AJ) AJ.CODFUNDAMENTO = 75 And AJ.NUMETAPA = iNumEtapa And AJ.CODJOGO = __Parametros.CodJogo And AJ.CODTIME = iCodTime).Count

                    ' For code 75 the points go to the team other than iCodTime. They are added
                    ' only when this set already holds a code 75 action of iCodTime, counted before this one
                    ' is submitted, so the first one adds nothing.
                    If iCodTime = csJogo.CODEQUIPEA Then

                        If csFundamento.PKCODFUNDAMENTO = 75 Then

                            If iQtdInicioEtapa > 0 Then
                                dPontosTimeB += csFundamento.QTDPONTO
                            End If

                        Else

                            ' For example, with team A at 12 and QTDPONTO 1, the action is saved
                            ' with team A at 13.
                            dPontosTimeA += csFundamento.QTDPONTO

                        End If

                    Else

                        If csFundamento.PKCODFUNDAMENTO = 75 Then
                            If iQtdInicioEtapa > 0 Then
                                dPontosTimeA += csFundamento.QTDPONTO
                            End If
                        Else
                            dPontosTimeB += csFundamento.QTDPONTO
                        End If

                    End If

                End If

                ' The score stored with the action is the score after this action.
                .QTDPLACAREQUIPEA = dPontosTimeA
                .QTDPLACAREQUIPEB = dPontosTimeB

            End With

            ' The action is saved before the disqualification flags, so the flags below are
            ' written even for an action already persisted.
            csAcaojogo.Submit()

            ' For fundamento 49, the lineup row of the athlete, or else the coach, for this game
            ' is found by filter, reloaded by its key and flagged as disqualified; a missing row
            ' makes index 0 throw.
            If iCodFundamento = 49 Then

                If iCodAtletaSelecionado <> Nothing Then

                    Dim iCodEscalacao As List(Of csEscalacaojogoFields) = csEscalacao.GetDetail("cod_atleta = " & IIf(Me.iCodAtletaSelecionado = Nothing, Me.iCodReservaSelecionado, iCodAtletaSelecionado) & " and cod_jogo = " & __Parametros.CodJogo)

                    csEscalacao.GetDetail(iCodEscalacao(0).PKCODESCALACAOJOGO)

                    With csEscalacao

                        .INDDESQUALIFICADO = True

                    End With

                    csEscalacao.Submit()

                ElseIf Not Me.iCodTecnicoSelecionado = Nothing Then

                    Dim iCodEscalacao = csEscalacaoProfissional.GetDetail("cod_profissional_filiado = " & Me.iCodTecnicoSelecionado & " and cod_jogo = " & __Parametros.CodJogo)

                    csEscalacaoProfissional.GetDetail(iCodEscalacao(0).PKCODESCALACAOPROFISSIONAL)

                    With csEscalacaoProfissional

                        .INDDESQUALIFICADO = True

                    End With

                    csEscalacaoProfissional.Submit()

                End If

            ElseIf iCodFundamento = 50 Then

                ' For fundamento 50, only an athlete's lineup row is updated, using the set-level
                ' disqualification flag.
                If iCodAtletaSelecionado <> Nothing Then

                    Dim iCodEscalacao As List(Of csEscalacaojogoFields) = csEscalacao.GetDetail("cod_atleta = " & IIf(Me.iCodAtletaSelecionado = Nothing, Me.iCodReservaSelecionado, iCodAtletaSelecionado) & " and cod_jogo = " & __Parametros.CodJogo)

                    csEscalacao.GetDetail(iCodEscalacao(0).PKCODESCALACAOJOGO)

                    With csEscalacao

                        .INDDESQUALIFICADOSET = True

                    End With

                    csEscalacao.Submit()

                End If

            End If

            ' Both teams' points are reloaded so the score buttons reflect the saved action.
            carregaAcao()
            carregaPontos(__Parametros.CodEquipeA)
            carregaPontos(__Parametros.CodEquipeB)
            limparGrids()

        Catch ex As System.Exception
            ' The error message gets the method name appended and passes through TrataErro before
            ' being rethrown.
            Throw New System.Exception(GALRANIA.Tools.Properties.TrataErro(New System.Exception(ex.Message & " - InserirAcao - linha: " & Erl)))
        End Try

    End Sub


    ''' <summary>
    ''' Adds or deletes a timeout for iCodTime in the current set. Deletion removes the most recent
    ''' one, and adding is refused once the team has two.
    ''' </summary>
    Private Sub PedidoTempo(ByVal iCodTime As Integer, ByVal bDelete As Boolean)
        Try

            Dim csPedidoTempo As New GALRANIA.Dados.csPedidotempo
            Dim iQtd As Integer = 0

            ' Sorted newest first, so index 0 is the latest timeout of that team in this set.
            Dim pedidosTempo = csPedidoTempo.GetDetail(String.Empty).
                Where(Function(PT) PT.CODJOGO = __Parametros.CodJogo And PT.NUMETAPA = iNumEtapa And PT.CODTIME = iCodTime).OrderByDescending(Function(PT) PT.DATCTRINCLUSAO)

            iQtd = pedidosTempo.Count

            If bDelete = True Then

                If iQtd > 0 Then

                    ' The record is loaded by key before DeleteRecord, and the deletion is written
                    ' by Submit.
                    csPedidoTempo.GetDetail(pedidosTempo(0).PKCODPEDIDOTEMPO)
                    csPedidoTempo.DeleteRecord()
                    csPedidoTempo.Submit()

                    iQtd = iQtd - 1

                End If

            Else

                ' With 0 or 1 timeouts a new one is saved; for example, a third request in the
                ' same set only shows the limit message.
                If iQtd >= 2 Then

                    MessageBox.Show("Limite de Pedidos de Tempo já foi atingido.", "Limite")

                    Exit Sub

                Else

                    With csPedidoTempo

                        .LimpaVar()

                        .CODTIME = iCodTime
                        .CODJOGO = __Parametros.CodJogo
                        .DATCTRINCLUSAO = Date.Now
                        .DATTEMPOCORRIDO = Date.Now
                        .NOMCTRACESSO = __Parametros.NomUsuario
                        .NOMCTRPROCESSO = "Input Volei"
                        .NUMETAPA = Me.iNumEtapa
                        Dim csJogo As New csJogo
                        Dim csEtapa As New csEtapa
                        csJogo.GetDetail(__Parametros.CodJogo)
                        Dim etapa = csEtapa.GetDetail(String.Empty).Where(Function(ET) ET.CODJOGO = __Parametros.CodJogo And ET.NUMETAPA = Me.iNumEtapa).Select(Function(ET) New With {ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA})
                        ' The score snapshot uses the same side-to-team mapping as InserirAcao,
                        ' stored from the button text.
                        .QTDPLACAREQUIPEA = IIf(etapa(0).CODTIMEESQUERDA = csJogo.CODEQUIPEA, Me.btnPontosEquipeA.Text, Me.btnPontosEquipeB.Text)
                        .QTDPLACAREQUIPEB = IIf(etapa(0).CODTIMEDIREITA = csJogo.CODEQUIPEB, Me.btnPontosEquipeB.Text, Me.btnPontosEquipeA.Text)

                    End With

                    csPedidoTempo.Submit()

                    'ALTERADO PARA 30 SEGUNDOS 11/06/13
                    MessageBox.Show("Pedido de Tempo cadastro com sucesso. 30 segundos.", "Pedido de Tempo")
                    ' The 30-second countdown starts only after the record is saved and the
                    ' message is closed.
                    IniciaCronometro(30, False)

                End If

            End If

        Catch ex As System.Exception
            Throw New System.Exception(GALRANIA.Tools.Properties.TrataErro(New System.Exception(ex.Message & " - PedidoTempo - linha: " & Erl)))
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the first timeout found for the team on the chosen side (bEsquerdo: left) of the current set, taken in query order.
    ''' </summary>
    Private Sub DeletePedidoTempo(ByVal bEsquerdo As Boolean)
        Try

            Dim iQtd As Integer = 0

            Dim csJogo As New csJogo
            Dim csEtapa As New csEtapa
            Dim csPedidoTempo As New GALRANIA.Dados.csPedidotempo

            csJogo.GetDetail(__Parametros.CodJogo)

            Dim listaEtapas = csEtapa.GetDetail(String.Empty).
                Where(Function(ET) ET.CODJOGO = __Parametros.CodJogo And ET.NUMETAPA = Me.iNumEtapa).
                Select(Function(ET) New With {.CODTIMEESQUERDA = ET.CODTIMEESQUERDA, .CODTIMEDIREITA = ET.CODTIMEDIREITA})

            ' A timeout matches when its team is on the requested side in the current set's row
            ' and it belongs to this game and set.
            Dim listaPedidosTempo = csPedidoTempo.GetDetail(String.Empty).
                Where(Function(PT) listaEtapas.Any(Function([lET]) PT.CODTIME = If(bEsquerdo, [lET].CODTIMEESQUERDA, [lET].CODTIMEDIREITA) _
                And PT.CODJOGO = __Parametros.CodJogo And PT.NUMETAPA = Me.iNumEtapa)).
                Select(Function(PT) PT.PKCODPEDIDOTEMPO)

            If listaPedidosTempo.Count > 0 Then

                With csPedidoTempo

                    .GetDetail(listaPedidosTempo(0))

                    .DeleteRecord()

                    .Submit()

                    MessageBox.Show("Pedido de Tempo excluido!", "Pedido de Tempo", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    ' Both timeout counters are reset to 0, whichever side was deleted.
                    btnQtdPedidoTempoCasa.Text = 0
                    btnQtdPedidoTempoVisitante.Text = 0

                    carregaAcao()
                    limparGrids()
                    ' The countdown of the deleted timeout stops and play resumes.
                    If pnlCronometro.Visible Then TimerJogo.Enabled = False : btnFinalizarJogo_Click(Nothing, Nothing)

                End With

            Else

                MessageBox.Show("Este time não fez Pedido de Tempo nesta Etapa!", "Sem Pedido de Tempo", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Adds iValor to the fault count of a lineup row for this game. When bAtleta is True, iCod is
    ''' an athlete's code; otherwise it is a coach's code. A negative iValor lowers the count.
    ''' </summary>
    Private Sub addFalta(ByVal iCod As Integer, ByVal bAtleta As Boolean, Optional iValor As Integer = 1)
        Try
            If bAtleta = True Then
                Dim csEscalacaojogo As New GALRANIA.Dados.csEscalacaojogo

                ' Only the first row matching the filter is updated; with no row, index 0 throws
                ' and the error is rewrapped.
                Dim iCodEscalacao = csEscalacaojogo.GetDetail("cod_atleta = " & iCod & " and cod_jogo = " & __Parametros.CodJogo)

                csEscalacaojogo.GetDetail(iCodEscalacao(0).PKCODESCALACAOJOGO)

                With csEscalacaojogo

                    .QTDFALTA = .QTDFALTA + iValor

                End With

                csEscalacaojogo.Submit()

            Else

                Dim csEscalacaoProfissional As New GALRANIA.Dados.csEscalacaoprofissional

                Dim iCodEscalacao = csEscalacaoProfissional.GetDetail("cod_profissional_filiado = " & iCod & " and cod_jogo = " & __Parametros.CodJogo)

                csEscalacaoProfissional.GetDetail(iCodEscalacao(0).PKCODESCALACAOPROFISSIONAL)

                With csEscalacaoProfissional

                    .QTDFALTA = .QTDFALTA + iValor

                End With

                csEscalacaoProfissional.Submit()

            End If
        Catch ex As Exception
            Throw New System.Exception(GALRANIA.Tools.Properties.TrataErro(New System.Exception(ex.Message & " - addFalta - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the stored rotation of one team and redraws its positions.
    ''' </summary>
    Public Sub AtualizaRodizio(ByVal iCodTime As Integer, ByVal lAtletas As List(Of clsAtletasVolei))
        Try
            Dim cs_jogo = New GALRANIA.Dados.csJogo
            cs_jogo.GetDetail(__Parametros.CodJogo)

            ' Any team code other than team A's is stored as team B's list.
            If iCodTime = cs_jogo.CODEQUIPEA Then
                Me.lAtletasA = lAtletas
            Else
                Me.lAtletasB = lAtletas
            End If

            AtualizaPosicao(iCodTime)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Records an improper request as fundamento 75, warning on the first one in the set and
    ''' showing a point message afterwards.
    ''' </summary>
    Private Sub SolicitacaoIndevida(ByVal iCodTime As Integer)

        Try

            Dim csAcaojogo As New csAcaojogo
            Dim csEtapa As New csEtapa
            Dim times = New GALRANIA.Dados.csJogo
            Dim iCodFundamento = 75
            times.GetDetail(__Parametros.CodJogo)

            Dim etapa = csEtapa.GetDetail(String.Empty).
                Where(Function(ET) ET.CODJOGO = __Parametros.CodJogo And ET.NUMETAPA = iNumEtapa).
                Select(Function(ET) New With {.CODTIMEDIREITA = ET.CODTIMEDIREITA, .CODTIMEESQUERDA = ET.CODTIMEESQUERDA})

            ' Counts the requesting team's improper requests already saved in this set (saved with
            ' that team, the one other than iCodTime); 0 equals Nothing, which gives
            ' the warning branch.
            Dim acoes = csAcaojogo.GetDetail(String.Empty).Where(Function(A) A.CODFUNDAMENTO = iCodFundamento And A.CODJOGO = __Parametros.CodJogo And A.NUMETAPA = iNumEtapa And A.CODTIME <> iCodTime).Count

            ' The opponent is the team on the other side of the current set; any code not on the
            ' left is treated as the right-side team.
            iCodTimeSelecionado = IIf(iCodTime = CInt(etapa(0).CODTIMEESQUERDA), CInt(etapa(0).CODTIMEDIREITA), CInt(etapa(0).CODTIMEESQUERDA))

            If acoes = Nothing Then

                MessageBox.Show("Esta é a 1º Solicitação Indevida, portanto será gerada uma advertência. A partir da próxima, será computado ponto para o adversário.", "Solicitação Indevida", MessageBoxButtons.OK)

            Else

                MessageBox.Show("Solicitação Indevida. Ponto para o adversário.", "Solicitação Indevida", MessageBoxButtons.OK)

            End If


            ' The action is saved under the opponent. InserirAcao then gives QTDPONTO to the team
            ' other than that one, and only when an earlier code 75 action of the opponent exists
            ' in this set. So the first call adds no points, matching the warning above.
            InserirAcao(iCodFundamento, IIf(iCodTime = CInt(etapa(0).CODTIMEESQUERDA), CInt(etapa(0).CODTIMEDIREITA), CInt(etapa(0).CODTIMEESQUERDA)))

        Catch ex As System.Exception
            Throw New System.Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try

    End Sub

End Class
