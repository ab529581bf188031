' Handles a penalised volleyball athlete during data entry. PuneAtleta asks the operator whether
' the athlete is replaced. If so, it applies the substitution that frmSubstituicao saved to the
' team's in-memory line-up, court labels and bench grid; otherwise it forfeits the set through
' WoSET. WoSET sets the score buttons to a shutout, writes one closing action record for the
' current set and then resets the scoreboard through btnPeriodoAtual_Click. The methods share the
' current set number iNumEtapa, the line-up lists lAtletasA and lAtletasB, iNumMaxPontos and the
' game values in __Parametros, and each one rethrows failures as a plain Exception.
Partial Public Class frmInputVlb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets INDDESQUALIFICADOSET to False on each line-up record that GetDetail(String.Empty)
    ''' returns with a positive key, and saves each record on its own.
    ''' </summary>
    Private Sub VoltaDesqualificadoSet()
        Try
            Dim scEsc = New GALRANIA.Dados.csEscalacaojogo
            Dim sjgo = New GALRANIA.Dados.csJogo
            sjgo.GetDetail(__Parametros.CodJogo)
            ' The keys are gathered first. Each pass then reloads one record into the same scEsc
            ' object, changes the flag and submits it before moving to the next key.
            For Each iCodEscalacao As Integer In (From EJ As GALRANIA.Dados.csEscalacaojogoFields In scEsc.GetDetail(String.Empty)
                                                  Where EJ.PKCODESCALACAOJOGO > 0
                                                  Select EJ.PKCODESCALACAOJOGO)
                With scEsc
                    .LimpaVar()
                    .GetDetail(iCodEscalacao)
                    .INDDESQUALIFICADOSET = False
                    .Submit()
                End With
            Next

        Catch ex As Exception
            ' Only a message survives: the inner exception's message when there is one, otherwise
            ' the outer message. The original exception type and stack trace are dropped, so
            ' callers can only go by the text.
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try
    End Sub
    ''' <summary>
    ''' Forfeits the current set for clsTime. It puts a shutout on the score buttons, appends one
    ''' action row holding the final scores and then resets the scoreboard.
    ''' </summary>
    Private Sub WoSET(ByVal clsTime As GALRANIA.Dados.csTime)
        Try
            Dim sj As New GALRANIA.Dados.csJogo
            Dim se As New GALRANIA.Dados.csEtapa
            Dim sa As New GALRANIA.Dados.csAcaojogo
            sj.GetDetail(__Parametros.CodJogo)
            ' cod(0) below throws when no set row has iNumEtapa; when several rows match, only the
            ' first is used.
            Dim cod = (From ET As GALRANIA.Dados.csEtapaFields In se.GetDetail(String.Empty)
                       Where ET.NUMETAPA = iNumEtapa
                       Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA)

            ' Example: if clsTime is the set's left-hand team, btnPontosEquipeB shows
            ' iNumMaxPontos and btnPontosEquipeA shows 0. Any other team gets the reverse.
            If clsTime.PKCODTIME = cod(0).CODTIMEESQUERDA Then
                btnPontosEquipeB.Text = iNumMaxPontos
                btnPontosEquipeA.Text = 0
            Else
                btnPontosEquipeB.Text = 0
                btnPontosEquipeA.Text = iNumMaxPontos
            End If

            ' Grouping by the key PKCODACAOJOGO gives one group per action row, so num_sequencia
            ' is each row's own NUMSEQUENCIA, in query order.
            Dim ac = (From AJ As GALRANIA.Dados.csAcaojogoFields In sa.GetDetail(String.Empty)
                      Group By AJ.PKCODACAOJOGO
                              Into num_sequencia = Max(AJ.NUMSEQUENCIA)
                      Select datasequencia = New With {num_sequencia})


            With sa
                .LimpaVar()
                ' When iCodSaque is zero or less, CODATLETASAQUE is not set here.
                If iCodSaque > 0 Then .CODATLETASAQUE = iCodSaque

                .CODJOGO = __Parametros.CodJogo
                .NUMETAPA = iNumEtapa
                .CODFUNDAMENTO = 48
                .NOMCTRACESSO = __Parametros.NomAcesso
                .NOMCTRPROCESSO = "INPUT VOLEIBOL"

                ' Example: if the last grouped row holds 130, the new action gets 140; with no
                ' rows it gets 10. The last row in query order is used, which need not be the
                ' largest value.
                If ac.Count > 0 Then
                    .NUMSEQUENCIA = ac(ac.Count - 1).num_sequencia + 10 'para permitir uma inserção de apoio depois de cada jogada no saque
                Else
                    .NUMSEQUENCIA = 10
                End If

                .DATTEMPOCORRIDO = Date.Now
                .DATCTRINCLUSAO = Date.Now
                ' CODTIME gets the opposing team. A code equal to CodEquipeA gives CodEquipeB, and
                ' any other code, including one that matches neither team, gives CodEquipeA.
                .CODTIME = IIf(clsTime.PKCODTIME = __Parametros.CodEquipeA, _
                                    __Parametros.CodEquipeB, _
                                    __Parametros.CodEquipeA)
                ' The forfeiting team gets 0 and the other gets iNumMaxPontos. A team code matching
                ' neither CODEQUIPEA nor CODEQUIPEB gives both sides iNumMaxPontos.
                .QTDPLACAREQUIPEA = IIf(clsTime.PKCODTIME = sj.CODEQUIPEA, 0, iNumMaxPontos)
                .QTDPLACAREQUIPEB = IIf(clsTime.PKCODTIME = sj.CODEQUIPEB, 0, iNumMaxPontos)
            End With
            ' Every field is set inside the With block before this single write.
            sa.Submit()

            'Volta placar limpo
            btnPeriodoAtual_Click(Nothing, Nothing)


        Catch ex As Exception
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try

    End Sub
    ''' <summary>
    ''' Handles an athlete penalised in the current set. It finds the athlete's team among the set's
    ''' two teams, finds the athlete's court position and offers a substitution. It then applies the
    ''' saved substitution or forfeits the set.
    ''' </summary>
    Private Sub PuneAtleta(ByVal iCodAtleta As Integer, ByVal iCodFundamento As Integer)
        Try
            Dim sSub = New GALRANIA.Dados.csSubstituicao
            Dim sAtl = New GALRANIA.Dados.csAtleta
            Dim sEta = New GALRANIA.Dados.csEtapa
            Dim sTim = New GALRANIA.Dados.csTime
            Dim sJog = New GALRANIA.Dados.csJogo
            Dim iCodSubst As Integer = 0
            sJog.GetDetail(__Parametros.CodJogo)
            sAtl.GetDetail(iCodAtleta)

            Dim cod = (From ET As GALRANIA.Dados.csEtapaFields In sEta.GetDetail(String.Empty)
                       Where ET.NUMETAPA = iNumEtapa
                       Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA)

            ' An iCodFundamento of 49 gives the word "desqualificado"; every other code gives
            ' "excluído".
            Dim strMsg As String = "O Atleta " & _
                sAtl.NOMATLETA & " está " & _
                IIf(iCodFundamento = 49, "desqualificado", "excluído") & _
                " . Deseja substituir ele por outro? " & _
                "Caso não, o time adversário vencerá este set."

            ' The key of the newest substitution in this set where this athlete left is kept in
            ' iCodSubst, or 0 if there is none. After the dialog, this lets a newly saved record
            ' be told apart from an old one.
            Dim sbst = From SB As GALRANIA.Dados.csSubstituicaoFields In sSub.GetDetail(String.Empty)
                       Where SB.CODATLETASAIDA = iCodAtleta _
                       AndAlso SB.NUMETAPA = iNumEtapa

            If sbst.Count > 0 Then iCodSubst = sbst(sbst.Count - 1).PKCODSUBSTITUICAO

            Dim lTimes = (From TI As GALRANIA.Dados.csTimeFields In sTim.GetDetail(String.Empty)
                         Where (TI.PKCODTIME = cod(0).CODTIMEESQUERDA _
                            Or TI.PKCODTIME = cod(0).CODTIMEDIREITA) And TI.CODFILIADO = sAtl.CODFILIADO
                         Select TI.PKCODTIME)

            ' sTim is the athlete's team among the set's two (same affiliate); the line-up list,
            ' court side and forfeiting team are all chosen from it.
            sTim.GetDetail(lTimes(0))
            ' lListaAtleta points to the same list as lAtletasA or lAtletasB, so the bTitular and
            ' numPosicao changes below alter the form's line-up directly.
            Dim lListaAtleta As List(Of clsAtletasVolei)
            Dim iPosicao As Integer

            If sTim.PKCODTIME = sJog.CODEQUIPEA Then
                lListaAtleta = lAtletasA
            Else
                lListaAtleta = lAtletasB
            End If

            ' iPosicao stays 0 when the athlete is not in the list; it is passed on to the
            ' substitution dialog.
            For Each obj As clsAtletasVolei In lListaAtleta
                If obj.codAtleta = iCodAtleta Then
                    iPosicao = obj.numPosicao
                    Exit For
                End If
            Next

            ' Yes opens the substitution dialog. No forfeits the set at once and then reloads the
            ' actions.
            Dim bSubstituiu As Boolean = IIf(MessageBox.Show(strMsg, "Desqualificado", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes, True, False)

            If bSubstituiu Then
                ' The dialog gets the set, both scores as shown on the buttons, the outgoing
                ' athlete and his position. ShowDialog blocks until the dialog closes, so the
                ' query below sees whatever it saved.
                Dim frmSub = New frmSubstituicao(iNumEtapa, btnPontosEquipeA.Text, btnPontosEquipeB.Text, _
                    iCodAtleta, True, iPosicao)
                frmSub.ShowDialog()

                Dim fdtbSub = From SB As GALRANIA.Dados.csSubstituicaoFields In sSub.GetDetail(String.Empty)
                              Where SB.CODATLETASAIDA = iCodAtleta _
                              AndAlso SB.NUMETAPA = iNumEtapa

                ' If there is no substitution for this athlete in this set, or the newest key is
                ' still the one captured before the dialog, no substitution was recorded, so the
                ' set is forfeited. Return skips the action-log reload at the end.
                If fdtbSub.Count = 0 OrElse iCodSubst = fdtbSub(fdtbSub.Count - 1).PKCODSUBSTITUICAO Then
                    WoSET(sTim)
                    Return
                Else
                    ' The outgoing athlete stops being a starter. The incoming athlete in the same
                    ' list, taken from CODATLETAENTRADA of the newest substitution, becomes a
                    ' starter and takes the position. The outgoing position is set to zero only
                    ' after the inner loop, because the incoming athlete copies it first. Example:
                    ' outgoing at position 4 on the left side gives incoming 4, LblC4 shows his
                    ' numAtleta and outgoing becomes 0.
                    For Each clsAtleta As clsAtletasVolei In lListaAtleta
                        If clsAtleta.codAtleta = iCodAtleta Then
                            clsAtleta.bTitular = False
                            For Each clsAtleta2 As clsAtletasVolei In lListaAtleta
                                If clsAtleta2.codAtleta = fdtbSub(fdtbSub.Count - 1).CODATLETAENTRADA Then
                                    clsAtleta2.bTitular = True
                                    clsAtleta2.numPosicao = clsAtleta.numPosicao
                                    If sTim.PKCODTIME = cod(0).CODTIMEESQUERDA Then
                                        ' The left-hand team uses the C labels and the right-hand
                                        ' team the V labels. A position outside 1 to 6 updates no
                                        ' label.
                                        Select Case clsAtleta2.numPosicao
                                            Case 1 : Me.LblC1.Text = clsAtleta2.numAtleta
                                            Case 2 : Me.LblC2.Text = clsAtleta2.numAtleta
                                            Case 3 : Me.LblC3.Text = clsAtleta2.numAtleta
                                            Case 4 : Me.LblC4.Text = clsAtleta2.numAtleta
                                            Case 5 : Me.LblC5.Text = clsAtleta2.numAtleta
                                            Case 6 : Me.LblC6.Text = clsAtleta2.numAtleta
                                        End Select
                                    Else
                                        Select Case clsAtleta2.numPosicao
                                            Case 1 : Me.LblV1.Text = clsAtleta2.numAtleta
                                            Case 2 : Me.LblV2.Text = clsAtleta2.numAtleta
                                            Case 3 : Me.LblV3.Text = clsAtleta2.numAtleta
                                            Case 4 : Me.LblV4.Text = clsAtleta2.numAtleta
                                            Case 5 : Me.LblV5.Text = clsAtleta2.numAtleta
                                            Case 6 : Me.LblV6.Text = clsAtleta2.numAtleta
                                        End Select
                                    End If
                                    Exit For
                                End If
                            Next
                            clsAtleta.numPosicao = 0
                            Exit For
                        End If
                    Next
                End If

                ' Puts the list back into the field it was taken from.
                If sTim.PKCODTIME = sJog.CODEQUIPEA Then
                    lAtletasA = lListaAtleta
                Else
                    lAtletasB = lListaAtleta
                End If

                ' bMontaTela stays True while the court boxes and bench grid are rebuilt, and is
                ' set back to False before carregaAcao.
                bMontaTela = True
                If sTim.PKCODTIME = cod(0).CODTIMEESQUERDA Then

                    ' Each picture box is passed to DefineBordaLibero with the team and the
                    ' athlete number now on its label, and the box it returns replaces the field.
                    Me.pb1C = DefineBordaLibero(Me.pb1C, cod(0).CODTIMEESQUERDA, Me.LblC1.Text)
                    Me.pb2C = DefineBordaLibero(Me.pb2C, cod(0).CODTIMEESQUERDA, Me.LblC2.Text)
                    Me.pb3C = DefineBordaLibero(Me.pb3C, cod(0).CODTIMEESQUERDA, Me.LblC3.Text)
                    Me.pb4C = DefineBordaLibero(Me.pb4C, cod(0).CODTIMEESQUERDA, Me.LblC4.Text)
                    Me.pb5C = DefineBordaLibero(Me.pb5C, cod(0).CODTIMEESQUERDA, Me.LblC5.Text)
                    Me.pb6C = DefineBordaLibero(Me.pb6C, cod(0).CODTIMEESQUERDA, Me.LblC6.Text)

                    ' The bench grid lists the team's non-starters ordered by numAtleta, now
                    ' including the replaced athlete. The list comes from lAtletasA when the
                    ' left-hand team is CODEQUIPEA, otherwise from lAtletasB.
                    Me.dgvTitularCasa.DataSource = IIf(cod(0).CODTIMEESQUERDA = sJog.CODEQUIPEA, _
                                                                lAtletasA.FindAll(Function(x) Not x.bTitular).ToList.OrderBy(Function(x) x.numAtleta).ToList, _
                                                                    lAtletasB.FindAll(Function(x) Not x.bTitular).ToList.OrderBy(Function(x) x.numAtleta).ToList)

                Else
                    ' Only the penalised team's side is redrawn; the right-hand side uses the V
                    ' boxes and the visitor grid.
                    Me.pb1V = DefineBordaLibero(Me.pb1V, cod(0).CODTIMEDIREITA, Me.LblV1.Text)
                    Me.pb2V = DefineBordaLibero(Me.pb2V, cod(0).CODTIMEDIREITA, Me.LblV2.Text)
                    Me.pb3V = DefineBordaLibero(Me.pb3V, cod(0).CODTIMEDIREITA, Me.LblV3.Text)
                    Me.pb4V = DefineBordaLibero(Me.pb4V, cod(0).CODTIMEDIREITA, Me.LblV4.Text)
                    Me.pb5V = DefineBordaLibero(Me.pb5V, cod(0).CODTIMEDIREITA, Me.LblV5.Text)
                    Me.pb6V = DefineBordaLibero(Me.pb6V, cod(0).CODTIMEDIREITA, Me.LblV6.Text)

                    Me.dgvTitularVisitante.DataSource = IIf(cod(0).CODTIMEDIREITA = sJog.CODEQUIPEA, _
                                                                lAtletasA.FindAll(Function(x) Not x.bTitular).ToList.OrderBy(Function(x) x.numAtleta).ToList, _
                                                                    lAtletasB.FindAll(Function(x) Not x.bTitular).ToList.OrderBy(Function(x) x.numAtleta).ToList)
                End If
            Else
                ' Declining the substitution forfeits straight away. Unlike a forfeit after a
                ' dialog that saved nothing, this path still reaches carregaAcao.
                WoSET(sTim)
            End If

            bMontaTela = False
            ' Reloads the action list after a substitution that was applied or one that was
            ' declined.
            Call carregaAcao()

        Catch ex As Exception
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try
    End Sub
End Class
