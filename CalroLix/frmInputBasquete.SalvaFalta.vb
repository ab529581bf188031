' Records a basketball foul for the selected athlete as a game action, then applies the
' disqualification rules and refreshes the input form. salvaFalta finds the fundamento from the
' foul code's first letter and works out the sequence number, game clock and timestamps, taking
' caller-supplied values when given. It saves the action through csAcaojogo and raises the
' athlete's foul tally on the csEscalacaojogo lineup row. It exports the newest action with
' GerarXML, then, unless the player is already disqualified, counts fouls by fundamento acronym to
' decide whether to flag the lineup row and call the substitution handler. It reads and writes
' form state shared with other members, such as CodAtletaSelecionado, sTipoFalta, sTempoFaltas and
' sCodAtletaExcluido, and ends by reloading players, foul totals and actions.
Imports System.Xml.Serialization
Imports CalroLix.FuncoesPublicas
Imports CalroLix.Imaging
Imports CalroLix.wsPontuacao
Imports CalroLix.clsFichaBasquete
Imports CalroLix.clsFichaFutebol7
Imports CB.Relatorios
Imports CalroLix.FuncoesPublicas.FichaBasquete
Imports GALRANIA.Dados

Partial Public Class frmInputBasquete
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Optional arguments let a caller supply the sequence, game clock, elapsed time, inclusion
    ''' date and athlete instead of taking them from the form's current state; zero or empty means
    ''' the form's value is used. sFalta must hold at least one character, otherwise Substring
    ''' throws and the outer Catch only shows the message.
    ''' </summary>
    Public Sub salvaFalta(ByVal sFalta As String, Optional iSequencia As Integer = 0, Optional iTempo As Integer = 0, Optional sData As String = "", Optional sDataInclusao As String = "", Optional iCodAtleta As Integer = 0)
        Try
            ' A non-zero athlete code replaces the form's selection, so everything after,
            ' including the substitution prompts, acts on that athlete.
            If iCodAtleta <> 0 Then
                CodAtletaSelecionado = iCodAtleta
            End If
            Dim cls As New csEscalacaojogo
            Dim clsf As New csFundamento
            Dim cla As New csAcaojogo
            Dim cat As New csAtleta
            Dim clt As New csTime
            Dim dia As New csJogo
            ' dia supplies the PKCODJOGO stored on the new action and used to pick the newest
            ' action for export.
            dia.GetDetail(__Parametros.CodJogo)
            ' Lineup rows of this athlete in the current game; the first one, when present, is the
            ' row whose foul count and disqualification flag are changed below.
            Dim listEJ = cls.GetDetail("cod_jogo = " & __Parametros.CodJogo & " and cod_atleta = " & CodAtletaSelecionado)
            Dim iCodFundamento As Integer

            ' StartsWith compares with the foul code's original case, unlike sTipoFalta, which is
            ' upper-cased. When nothing matches, iCodFundamento keeps 0 and the action is saved
            ' with that code.
            Dim listFU = From FU In clsf.GetDetail() Where FU.SGLFUNDAMENTO.StartsWith(sFalta.Substring(0, 1)) Select FU.PKCODFUNDAMENTO
            If listFU.Count > 0 Then
                iCodFundamento = listFU(0)
            End If

            Dim iSeq As Integer
            Dim iTempoJogo As Integer
            Dim sTempoJogo As String
            ' sTipoFalta drives all the checks below.
            sTipoFalta = sFalta.Substring(0, 1).ToUpper()
            ' Sequence 0 means none was supplied: the next number is the highest non-zero
            ' NUMSEQUENCIA over every action row GetDetail returns, plus 10, so a highest of 130
            ' gives 140. With no numbered rows iSeq stays 0.
            If iSequencia = 0 Then

                Dim listEtapas As List(Of csAcaojogoFields) = cla.GetDetail()
                Dim iPrimeiraSeq = From AJ In listEtapas Where AJ.NUMSEQUENCIA <> 0 Select AJ.NUMSEQUENCIA

                If iPrimeiraSeq.Count > 0 Then
                    Dim iSeqValor = (From AJ In cla.GetDetail() Where AJ.NUMSEQUENCIA <> 0 Select AJ.NUMSEQUENCIA).Max
                    iSeq = IIf(IsDBNull(iSeqValor), 0, iSeqValor) + 10
                End If
            Else
                iSeq = iSequencia
            End If
            iSequencia = False

            If iTempo <> 0 Then
                iTempoJogo = iTempo
            Else
                ' timeLeft is the form's clock value at the moment the foul is entered.
                iTempoJogo = timeLeft
            End If

            iTempo = False
            If sData <> String.Empty Then
                sTempoJogo = sData
            Else
                ' Falls back to the form's tempoFaltas when the caller gives no elapsed time; an
                ' empty result leaves DATTEMPOCORRIDO unset below.
                sTempoJogo = tempoFaltas
            End If
            sData = String.Empty


            With cla
                .LimpaVar()
                .CODJOGO = dia.PKCODJOGO
                .CODATLETA = CodAtletaSelecionado
                .CODFUNDAMENTO = iCodFundamento

                ' The action is tied to the period currently held by the form in iNumEtapa.
                .NUMETAPA = iNumEtapa

                .NUMSEQUENCIA = iSeq
                .NOMCTRACESSO = __Parametros.NomAcesso
                .NOMCTRPROCESSO = "Input"
                .QTDTEMPOJOGO = iTempoJogo
                If sTempoJogo <> String.Empty Then
                    .DATTEMPOCORRIDO = sTempoJogo
                End If
                ' Inclusion date priority: the caller's sDataInclusao, then the form-level
                ' sTempoFaltas, then the current time.
                If sDataInclusao <> String.Empty Then
                    .DATCTRINCLUSAO = sDataInclusao
                Else
                    If sTempoFaltas <> String.Empty Then
                        .DATCTRINCLUSAO = sTempoFaltas
                    Else
                        .DATCTRINCLUSAO = Date.Now
                    End If
                End If
                sDataInclusao = String.Empty
                ' sTempoFaltas is cleared after use so the next foul does not inherit this
                ' timestamp.
                sTempoFaltas = String.Empty
                .Submit()

            End With

            'Update QTDFALTA
            If listEJ.Count > 0 Then
                ' GetDetail with the lineup key loads that row into cls before the increment, so
                ' QTDFALTA rises by one from the stored value.
                With cls
                    .GetDetail(listEJ(0).PKCODESCALACAOJOGO)
                    .QTDFALTA += 1
                    .Submit()
                    .LimpaVar()
                End With
            End If
            Try

                ' The highest action key in this game is taken as the row just submitted and
                ' exported as a "Lance". Any failure here, such as Max on an empty result, is
                ' swallowed so the foul still counts and the checks continue.
                Dim iCod = (From AJ In cla.GetDetail() Where AJ.CODJOGO = dia.PKCODJOGO Select AJ.PKCODACAOJOGO).Max
                GerarXML(iCod, "Lance")
            Catch ex As Exception

            End Try


            ' Read after the foul is saved but before any flag below is set, so a player
            ' disqualified earlier skips all the rules, while one disqualified by this foul is
            ' still evaluated.
            Dim listIndDesqualificado = From EJ In cls.GetDetail() Where EJ.CODJOGO = __Parametros.CodJogo And EJ.CODATLETA = CodAtletaSelecionado Select EJ.INDDESQUALIFICADO
            If Not (listIndDesqualificado.Count > 0 AndAlso listIndDesqualificado(0)) Then

                If sTipoFalta = "U" Or sTipoFalta = "T" Then
                    ' Counts come from all action rows GetDetail returns, joined to fundamentos
                    ' and filtered only by athlete and acronym, with no game filter; they already
                    ' include the foul just saved.
                    Dim listAntiDesp = From AJ In cla.GetDetail() Join FU In clsf.GetDetail() On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO Where (FU.SGLFUNDAMENTO.ToUpper Like "U*" And AJ.CODATLETA = CodAtletaSelecionado) Select AJ.PKCODACAOJOGO

                    Dim iCount As Integer = listAntiDesp.Count
                    Dim listTecnica = From AJ In cla.GetDetail() Join FU In clsf.GetDetail() On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO Where (FU.SGLFUNDAMENTO.ToUpper Like "T*" And AJ.CODATLETA = CodAtletaSelecionado) Select AJ.PKCODACAOJOGO

                    Dim iCount2 As Integer = listTecnica.Count

                    ' Branches are tested in order with exact equality: two U fouls, else two T
                    ' fouls, else one of each. An earlier U plus a T now gives iCount 1 and
                    ' iCount2 1, which reaches the third branch.
                    If iCount = 2 Then 'Duas faltas anti-desportivas
                        'desqualifica
                        If listEJ.Count > 0 Then
                            With cls
                                .GetDetail(listEJ(0).PKCODESCALACAOJOGO)
                                .INDDESQUALIFICADO = True
                                .Submit()
                                .LimpaVar()
                            End With
                        End If

                        ' With indFaltaBanco set, the row is still flagged but no message or
                        ' substitution follows. sCodAtletaExcluido holds the athlete only while
                        ' the substitution handler runs and is reset to 0 afterwards.
                        If Not indFaltaBanco Then
                            MsgBox("Este Jogador executou duas faltas anti-desportivas, é preciso substitui-lo!")
                            sCodAtletaExcluido = CodAtletaSelecionado
                            btnSubstituicao_Click(Nothing, Nothing)
                            sCodAtletaExcluido = 0
                        End If
                    ElseIf iCount2 = 2 Then
                        If listEJ.Count > 0 Then
                            With cls
                                .GetDetail(listEJ(0).PKCODESCALACAOJOGO)
                                .INDDESQUALIFICADO = True
                                .Submit()
                                .LimpaVar()
                            End With
                        End If

                        If Not indFaltaBanco Then
                            MsgBox("Este Jogador executou duas faltas técnicas, é preciso substitui-lo!")
                            sCodAtletaExcluido = CodAtletaSelecionado
                            btnSubstituicao_Click(Nothing, Nothing)
                            sCodAtletaExcluido = 0
                        End If
                    ElseIf iCount + iCount2 = 2 Then
                        If listEJ.Count > 0 Then
                            With cls
                                .GetDetail(listEJ(0).PKCODESCALACAOJOGO)
                                .INDDESQUALIFICADO = True
                                .Submit()
                                .LimpaVar()
                            End With
                        End If

                        If Not indFaltaBanco Then
                            MsgBox("Este Jogador uma falta anti-desportiva e uma falta técnica, é preciso substitui-lo!")
                            sCodAtletaExcluido = CodAtletaSelecionado
                            btnSubstituicao_Click(Nothing, Nothing)
                            sCodAtletaExcluido = 0
                        End If

                    End If

                End If


                ' F always flags the row; the substitution prompt depends on the player being a
                ' starter (INDTITULAR), not on indFaltaBanco.
                If sTipoFalta = "F" Then
                    If listEJ.Count > 0 Then
                        With cls
                            .GetDetail(listEJ(0).PKCODESCALACAOJOGO)
                            .INDDESQUALIFICADO = True
                            .Submit()
                            .LimpaVar()
                        End With
                    End If


                    Dim listIndTitular = From EJ In cls.GetDetail() Where EJ.CODJOGO = __Parametros.CodJogo And EJ.CODATLETA = CodAtletaSelecionado Select EJ.INDTITULAR

                    'Agora verifica se o Jogador é Titular ou Reserva
                    If listIndTitular.Count > 0 Then
                        If listIndTitular(0) = True Then
                            'Como é titular deve substitui-lo:
                            MsgBox("Este Jogador executou foi eliminado(Falta F), é preciso substitui-lo!")
                            sCodAtletaExcluido = CodAtletaSelecionado
                            btnSubstituicao_Click(Nothing, Nothing)
                            sCodAtletaExcluido = 0
                        End If
                    End If

                End If


                ' A D foul disqualifies on its first occurrence, with the same bench handling as
                ' the U and T cases.
                If sTipoFalta = "D" Then
                    If listEJ.Count > 0 Then
                        With cls
                            .GetDetail(listEJ(0).PKCODESCALACAOJOGO)
                            .INDDESQUALIFICADO = True
                            .Submit()
                            .LimpaVar()
                        End With
                    End If
                    If Not indFaltaBanco Then
                        MsgBox("Este Jogador executou uma falta desqualificante, é preciso substitui-lo!")
                        sCodAtletaExcluido = CodAtletaSelecionado
                        btnSubstituicao_Click(Nothing, Nothing)
                        sCodAtletaExcluido = 0
                    End If
                End If

                ' This check runs for every foul kind whenever the team's captain/coach flag is
                ' set. listEJ(0) needs a lineup row. Without one the check is skipped.
                If ((bCapitaoTecnicoB And CodTimeSelecionado = CodTimeB) Or (bCapitaoTecnicoA And CodTimeSelecionado = CodTimeA)) AndAlso listEJ.Count > 0 Then
                    'é capitão?
                    cls.GetDetail(listEJ(0).PKCODESCALACAOJOGO)
                    ' cls was loaded with the athlete's lineup row by the previous line, so
                    ' INDCAPITAO reflects that row.
                    If cls.INDCAPITAO = True Then
                        'Faltas do Capitão
                        Dim listAntiDespCap = From AJ In cla.GetDetail() Join FU In clsf.GetDetail() On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO Join EJ In cls.GetDetail() On AJ.CODATLETA Equals EJ.CODATLETA Where (FU.SGLFUNDAMENTO.ToUpper Like "D*" And AJ.CODATLETA = CodAtletaSelecionado And Not indFaltaBanco) Select AJ.PKCODACAOJOGO

                        'Faltas do Banco
                        Dim listAntiDespBanco = From AJ In cla.GetDetail() Join FU In clsf.GetDetail() On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO Join EJ In cls.GetDetail() On AJ.CODATLETA Equals EJ.CODATLETA Where (FU.SGLFUNDAMENTO.ToUpper Like "D*" And AJ.CODATLETA = CodAtletaSelecionado) Select AJ.PKCODACAOJOGO

                        ' Both queries count the athlete's D actions, each matched once per lineup
                        ' row of that athlete through the join on CODATLETA. The captain list adds
                        ' Not indFaltaBanco, so it is empty for a bench foul and equals the bench
                        ' list otherwise. Three D actions flag the row and force the substitution
                        ' whatever indFaltaBanco holds.
                        If listAntiDespBanco.Count = 3 Then '3 faltas do banco
                            If listEJ.Count > 0 Then
                                With cls
                                    .GetDetail(listEJ(0).PKCODESCALACAOJOGO)
                                    .INDDESQUALIFICADO = True
                                    .Submit()
                                    .LimpaVar()
                                End With
                            End If

                            MsgBox("O Banco cometeu 3 faltas, é preciso excluir o capitão do jogo!")
                            sCodAtletaExcluido = CodAtletaSelecionado
                            btnSubstituicao_Click(Nothing, Nothing)
                            sCodAtletaExcluido = 0

                        End If

                        ' Exactly two D actions, counted only when this is not a bench foul,
                        ' exclude the captain.
                        If listAntiDespCap.Count = 2 Then
                            'Capitão com duas faltas deve ser excluído
                            If listEJ.Count > 0 Then
                                With cls
                                    .GetDetail(listEJ(0).PKCODESCALACAOJOGO)
                                    .INDDESQUALIFICADO = True
                                    .Submit()
                                    .LimpaVar()
                                End With
                            End If

                            MsgBox("O capitão cometeu 2 faltas técnicas, é preciso exclui-lo do jogo!")
                            sCodAtletaExcluido = CodAtletaSelecionado

                            btnSubstituicao_Click(Nothing, Nothing)
                            sCodAtletaExcluido = 0

                        End If

                        If listAntiDespCap.Count = 1 And listAntiDespBanco.Count = 2 Then

                            If listEJ.Count > 0 Then
                                With cls
                                    .GetDetail(listEJ(0).PKCODESCALACAOJOGO)
                                    .INDDESQUALIFICADO = True
                                    .Submit()
                                    .LimpaVar()
                                End With
                            End If

                            MsgBox("O capitão cometeu 1 falta técnica e o banco 2 faltas, é preciso excluir o capitão do jogo!")
                            sCodAtletaExcluido = CodAtletaSelecionado
                            btnSubstituicao_Click(Nothing, Nothing)
                            sCodAtletaExcluido = 0
                        End If

                    End If

                End If

            End If

            ' The reload runs after all writes and any substitution, so the lineup, per-team foul
            ' totals, per-period accumulated fouls for both teams and the action list all show the
            ' new foul.
            limpaJogadores(Nothing)
            CarregarTitulares()
            Me.carregaFaltaEquipe(__Parametros.CodEquipeA)
            Me.carregaFaltaEquipe(__Parametros.CodEquipeB)
            Me.carregaFaltaAcumulada(Me.iNumEtapa, Me.CodTimeA)
            Me.carregaFaltaAcumulada(Me.iNumEtapa, Me.CodTimeB)

            CarregarAcoes(iNumEtapa, 0)


            ' Returns the panels to the action-selection state.
            painelAcao.Visible = True
            pnlAcaoValor.Visible = False
            btnAcaoValor.Visible = True

        Catch ex As Exception
            ' Any exception inside the block is only reported by message box; writes submitted
            ' before it are not undone here.
            MsgBox(ex.Message)
        End Try

        ' Outside the Try, so focus returns to txtClick even after an error.
        txtClick.Focus()

    End Sub


End Class
