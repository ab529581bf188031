' Records a foul for the basketball game that the form is scoring. The foul is saved as a game
' action, the matching foul counter is incremented, and an XML "Lance" is produced. The form's
' totals and action buttons are then refreshed. There are three paths. The bench path ties the
' foul to the coach of the selected athlete's team and checks whether that coach must be excluded.
' The normal path charges the foul to the selected athlete or to the selected team's coach. A
' third path runs when bCoachEx is still set from an earlier bench call; it charges the team's
' coach, marks that coach disqualified and clears the flag. Form fields carry state between calls:
' the selected athlete and team, iNumEtapa, the clock values, sTempoFaltas and bCoachEx.
Imports ESUMULAWEB.CBMODEL
Imports ESUMULAWEB.TIPOS
Imports System.Collections.Generic
Imports System.Linq
Imports System.Data.Linq.SqlClient
Imports GALRANIA.Dados

Partial Public Class frmInputBasquete
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' tipo is matched against fundamento siglas, and indBanco selects the bench path. The other
    ''' optional parameters let a caller supply the sequence, game time, elapsed-time text,
    ''' inclusion date or person code instead of the form's current values. A value of 0 or "" means
    ''' not supplied.
    ''' </summary>
    Sub salvaFaltaTecnico(ByVal tipo As String, Optional ByVal indBanco As Boolean = False, Optional ByVal iSequencia As Integer = 0, Optional ByVal iTempo As Integer = 0, Optional ByVal sData As String = "", Optional ByVal sDataInclusao As String = "", Optional ByVal iCodProfissional As Integer = 0)
        Try
            If iCodProfissional <> 0 Then
                ' Overwrites the form field, so the rest of this call and any later call see this
                ' code as the selected athlete.
                CodAtletaSelecionado = iCodProfissional
            End If
            Dim csListaEscalacaoTec As New csEscalacaoprofissional
            Dim csListaEscalacaoJogo As New csEscalacaojogo
            Dim csListaFundamento As New csFundamento
            Dim csListaAcao As New csAcaojogo
            Dim csListaAtleta As New csAtleta
            Dim csListaTime As New csTime
            Dim csJogo As New csJogo
            ' Loads the current game so that PKCODJOGO can be used in the filters and in every
            ' record saved below.
            csJogo.GetDetail(__Parametros.CodJogo)

            ' Finds the selected athlete's lineup row in this game. If no athlete is selected, or
            ' the code is not in this game's lineup, the list is empty and the athlete counter
            ' update below is skipped.
            Dim cfiltro As String = "cod_jogo = " & csJogo.PKCODJOGO & " and cod_atleta = " & CodAtletaSelecionado
            Dim csListaEscalacaoBanco As List(Of csEscalacaojogoFields) = csListaEscalacaoJogo.GetDetail(cfiltro)

            ' Fetches the lineup rows of the team A and team B coaches. Only the first row of each
            ' is used for the foul counter, and an empty list means no counter is updated.
            Dim csListaEscalacaoTecnico As List(Of csEscalacaoprofissionalFields) = csListaEscalacaoTec.GetDetail("cod_jogo = " & csJogo.PKCODJOGO & " and cod_profissional_filiado = " & CodTecnicoA)
            Dim csListaEscalacaoTecnicoB As List(Of csEscalacaoprofissionalFields) = csListaEscalacaoTec.GetDetail("cod_jogo = " & csJogo.PKCODJOGO & " and cod_profissional_filiado = " & CodTecnicoB)

            Dim iCodFundamento As Integer
            ' The fundamento is matched by a case-insensitive substring of tipo in its
            ' sigla, and the first match wins. If nothing matches, iCodFundamento stays 0
            ' and the action is saved with 0.
            Dim cLista = (From FU In csListaFundamento.GetDetail(String.Empty) Where FU.SGLFUNDAMENTO.ToUpper.Contains(tipo.ToUpper) Select FU.PKCODFUNDAMENTO)
            If cLista.Count > 0 Then
                iCodFundamento = cLista(0)
            End If

            Dim iSeq As Integer

            ' With no supplied sequence, the new action goes 10 after the highest NUMSEQUENCIA in
            ' the current etapa. For example, a highest value of 40 gives 50. If the etapa has no
            ' actions yet, iSeq stays 0.
            If iSequencia = 0 Then
                Dim uid As Integer
                If (From AJ In csListaAcao.GetDetail(String.Empty) Where AJ.NUMETAPA = iNumEtapa Select AJ.NUMSEQUENCIA).Count > 0 Then
                    uid = (From AJ In csListaAcao.GetDetail(String.Empty) Where AJ.NUMETAPA = iNumEtapa Select AJ.NUMSEQUENCIA).Max
                    iSeq = IIf(IsDBNull(uid), 0, uid) + 10
                End If
            Else
                ' sTipoFalta is set only when a sequence is supplied. It takes the first letter of
                ' tipo in upper case, so "c2" gives "C". An empty tipo would throw here.
                sTipoFalta = tipo.Substring(0, 1).ToUpper
                iSeq = iSequencia
            End If
            iSequencia = 0

            Dim iTempoAcao As Integer
            ' A supplied game time wins. Otherwise the form's timeLeft is used, so a supplied 0
            ' also falls back to timeLeft.
            If iTempo <> 0 Then
                iTempoAcao = iTempo
            Else
                iTempoAcao = timeLeft
            End If
            iTempo = 0

            Dim sTempoAcao As String
            ' The elapsed-time text follows the same rule, with tempoFaltas as the fallback. If
            ' both are empty, DATTEMPOCORRIDO is not assigned on the record.
            If sData <> String.Empty Then
                sTempoAcao = sData
            Else
                sTempoAcao = tempoFaltas
            End If
            sData = String.Empty


            ' Bench path. The coach is chosen from the team on the athlete's first lineup row:
            ' CodEquipeA gives coach A, and any other team gives coach B. With no lineup row,
            ' iCodTecnico stays 0.
            If indBanco Then
                Dim aRetTime = (From EJ In csListaEscalacaoBanco Select EJ.CODTIME)
                Dim iCodTecnico As Integer = 0

                If aRetTime.Count > 0 Then
                    If aRetTime(0) = __Parametros.CodEquipeA Then
                        iCodTecnico = CodTecnicoA
                    Else
                        iCodTecnico = CodTecnicoB
                    End If
                End If
                With csListaAcao
                    .LimpaVar()
                    .CODJOGO = csJogo.PKCODJOGO
                    .CODATLETA = CodAtletaSelecionado
                    .CODPROFISSIONALFILIADO = iCodTecnico
                    .CODFUNDAMENTO = iCodFundamento
                    .NUMETAPA = iNumEtapa
                    ' iSeq is 0 here when no sequence was supplied and the etapa had no earlier
                    ' actions.
                    .NUMSEQUENCIA = iSeq
                    .NOMCTRACESSO = __Parametros.NomAcesso
                    .NOMCTRPROCESSO = "Input"
                    .QTDTEMPOJOGO = iTempoAcao
                    If sTempoAcao <> String.Empty Then
                        .DATTEMPOCORRIDO = sTempoAcao
                    End If
                    ' The inclusion date is taken from sDataInclusao first, then from the form
                    ' field sTempoFaltas, and last from Date.Now. Clearing sTempoFaltas afterwards
                    ' makes the next call fall back to Date.Now unless the field is set again.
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
                    sTempoFaltas = String.Empty
                    .Submit()
                End With

                ' Reloads the athlete's lineup row by its key before adding 1, so the increment
                ' applies to the stored QTDFALTA and not to a stale copy.
                If csListaEscalacaoBanco.Count > 0 Then
                    With csListaEscalacaoJogo
                        .GetDetail(csListaEscalacaoBanco(0).PKCODESCALACAOJOGO)
                        .QTDFALTA += 1
                        .Submit()
                        .LimpaVar()
                    End With
                End If

                ' Looks up the action matching iAcaoCancel and emits its XML as a "Lance". Max on
                ' an empty result throws, and that exception, like any from GerarXML, is
                ' swallowed. The foul and the counter already saved stay in place.
                Try
                    Dim lUltimo = (From AJ In csListaAcao.GetDetail(String.Empty) Where AJ.PKCODACAOJOGO = iAcaoCancel Select AJ.PKCODACAOJOGO).Max
                    GerarXML(lUltimo, "Lance")
                Catch ex As Exception
                End Try

                ' The exclusion check runs only when bCapitaoTecnicoA is False. Both counts run
                ' after Submit, so they include the foul just recorded.
                If iCodTecnico = CodTecnicoA Then
                    If bCapitaoTecnicoA = False Then
                        Dim cListaResult As Integer = (From AJ In csListaAcao.GetDetail(String.Empty) Join FU In csListaFundamento.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
                                                           Join EP In csListaEscalacaoTec.GetDetail(String.Empty) On AJ.CODPROFISSIONALFILIADO Equals EP.CODPROFISSIONALFILIADO Where FU.SGLFUNDAMENTO Like "C*" And AJ.CODPROFISSIONALFILIADO = iCodTecnico Select AJ.PKCODACAOJOGO).Count
                        Dim cListaResultB As Integer = (From AJ In csListaAcao.GetDetail(String.Empty) Join FU In csListaFundamento.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
                                                             Join EP In csListaEscalacaoTec.GetDetail(String.Empty) On AJ.CODPROFISSIONALFILIADO Equals EP.CODPROFISSIONALFILIADO Where FU.SGLFUNDAMENTO Like "B*" And AJ.CODPROFISSIONALFILIADO = iCodTecnico Select AJ.PKCODACAOJOGO).Count

                        ' The order of checks matters: three bench fouls first, then two coach
                        ' fouls, then one coach plus two bench. Coach and bench fouls are told
                        ' apart by the sigla (C* coach, B* bench) and counted for this coach only. For example, coach 1 and
                        ' bench 2 reaches only the third message. Counts are compared with =, so
                        ' each message appears only at that exact total.
                        If cListaResultB = 3 Then
                            MsgBox("O Banco cometeu 3 faltas, é preciso excluir o tecnico do jogo!")
                            ' Setting bCoachEx sends the next call to the disqualification path.
                            ' Exit Sub skips the action reload, the foul totals and the button
                            ' resets at the end of the method.
                            bCoachEx = True
                            txtClick.Focus()
                            Exit Sub
                        ElseIf cListaResult = 2 Then
                            MsgBox("O Técnico cometeu 2 faltas, é preciso excluir o tecnico do jogo!")
                            bCoachEx = True
                            txtClick.Focus()
                            Exit Sub
                        ElseIf cListaResult = 1 And cListaResultB = 2 Then
                            MsgBox("O Técnico cometeu 1 falta e o banco 2 faltas, é preciso excluir o tecnico do jogo!")
                            bCoachEx = True
                            txtClick.Focus()
                            Exit Sub
                        End If
                    End If
                Else
                    ' Any coach code other than CodTecnicoA lands here, including 0 when the
                    ' athlete had no lineup row. The checks mirror coach A's, guarded by
                    ' bCapitaoTecnicoB.
                    If bCapitaoTecnicoB = False Then
                        Dim cListaResult As Integer = (From AJ In csListaAcao.GetDetail(String.Empty) Join FU In csListaFundamento.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
                                                           Join EP In csListaEscalacaoTec.GetDetail(String.Empty) On AJ.CODPROFISSIONALFILIADO Equals EP.CODPROFISSIONALFILIADO Where FU.SGLFUNDAMENTO Like "C*" And AJ.CODPROFISSIONALFILIADO = iCodTecnico Select AJ.PKCODACAOJOGO).Count
                        Dim cListaResultB As Integer = (From AJ In csListaAcao.GetDetail(String.Empty) Join FU In csListaFundamento.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
                                                             Join EP In csListaEscalacaoTec.GetDetail(String.Empty) On AJ.CODPROFISSIONALFILIADO Equals EP.CODPROFISSIONALFILIADO Where FU.SGLFUNDAMENTO Like "B*" And AJ.CODPROFISSIONALFILIADO = iCodTecnico Select AJ.PKCODACAOJOGO).Count

                        If cListaResultB = 3 Then
                            MsgBox("O Banco cometeu 3 faltas, é preciso excluir o tecnico do jogo!")
                            bCoachEx = True
                            txtClick.Focus()
                            Exit Sub
                        ElseIf cListaResult = 2 Then
                            MsgBox("O Técnico cometeu 2 faltas, é preciso excluir o tecnico do jogo!")
                            bCoachEx = True
                            txtClick.Focus()
                            Exit Sub
                        ElseIf cListaResult = 1 And cListaResultB = 2 Then
                            MsgBox("O Tecnico cometeu 1 falta e o banco 2 faltas, é preciso excluir o tecnico do jogo!")
                            bCoachEx = True
                            txtClick.Focus()
                            Exit Sub
                        End If
                    End If

                End If
                ' When no threshold is hit, the bench path still ends here. The refresh at the end
                ' of the method does not run for it, so only the focus is restored.
                txtClick.Focus()
                Exit Sub
            End If

            ' bCoachEx False is the normal path. A selected athlete takes the foul; with no
            ' athlete selected (code 0), the foul is charged to the selected team's coach.
            If bCoachEx = False Then
                ' The athlete record leaves CODPROFISSIONALFILIADO unassigned. The athlete's
                ' lineup counter is incremented the same way as on the bench path.
                If CodAtletaSelecionado <> 0 Then
                    With csListaAcao
                        .LimpaVar()
                        .CODJOGO = csJogo.PKCODJOGO
                        .CODATLETA = CodAtletaSelecionado
                        .CODFUNDAMENTO = iCodFundamento
                        .NUMETAPA = iNumEtapa
                        .NUMSEQUENCIA = iSeq
                        .NOMCTRACESSO = __Parametros.NomAcesso
                        .NOMCTRPROCESSO = "Input"
                        .QTDTEMPOJOGO = iTempoAcao
                        If sTempoAcao <> String.Empty Then
                            .DATTEMPOCORRIDO = sTempoAcao
                        End If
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
                        sTempoFaltas = String.Empty
                        .Submit()
                    End With

                    If csListaEscalacaoBanco.Count > 0 Then
                        With csListaEscalacaoJogo
                            .GetDetail(csListaEscalacaoBanco(0).PKCODESCALACAOJOGO)
                            .QTDFALTA += 1
                            .Submit()
                            .LimpaVar()

                        End With
                    End If

                    Try
                        Dim lUltimo = (From AJ In csListaAcao.GetDetail(String.Empty) Where AJ.PKCODACAOJOGO = iAcaoCancel Select AJ.PKCODACAOJOGO).Max
                        GerarXML(lUltimo, "Lance")
                    Catch ex As Exception
                    End Try

                Else
                    'para time
                    'Gravação de faltas normais para o time Técnico e Banco
                    If CodTimeSelecionado = CodTimeA Then
                        ' Team A foul: the action carries coach A's code and no athlete. If
                        ' CodTimeSelecionado matches neither team, nothing is saved here, but the
                        ' refresh at the end still runs.
                        With csListaAcao
                            .LimpaVar()
                            .CODJOGO = csJogo.PKCODJOGO
                            .CODPROFISSIONALFILIADO = CodTecnicoA
                            .CODFUNDAMENTO = iCodFundamento
                            .NUMETAPA = iNumEtapa
                            .NUMSEQUENCIA = iSeq
                            .NOMCTRACESSO = __Parametros.NomAcesso
                            .NOMCTRPROCESSO = "Input"
                            .QTDTEMPOJOGO = iTempoAcao
                            If sTempoAcao <> String.Empty Then
                                .DATTEMPOCORRIDO = sTempoAcao
                            End If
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
                            sTempoFaltas = String.Empty
                            .Submit()
                        End With

                        ' Increments coach A's lineup counter after reloading the row by key, so
                        ' the count builds on the stored value.
                        If csListaEscalacaoTecnico.Count > 0 Then
                            With csListaEscalacaoTec
                                .GetDetail(csListaEscalacaoTecnico(0).PKCODESCALACAOPROFISSIONAL)
                                .QTDFALTA += 1
                                .Submit()
                                .LimpaVar()

                            End With
                        End If

                        Try
                            Dim lUltimo = (From AJ In csListaAcao.GetDetail(String.Empty) Where AJ.PKCODACAOJOGO = iAcaoCancel Select AJ.PKCODACAOJOGO).Max
                            GerarXML(lUltimo, "Lance")
                        Catch ex As Exception
                        End Try
                    ElseIf CodTimeSelecionado = CodTimeB Then
                        ' Team B counterpart: the action is saved for coach B, and coach B's
                        ' lineup counter is incremented from csListaEscalacaoTecnicoB.
                        With csListaAcao
                            .LimpaVar()
                            .CODJOGO = csJogo.PKCODJOGO
                            .CODPROFISSIONALFILIADO = CodTecnicoB
                            .CODFUNDAMENTO = iCodFundamento
                            .NUMETAPA = iNumEtapa
                            .NUMSEQUENCIA = iSeq
                            .NOMCTRACESSO = __Parametros.NomAcesso
                            .NOMCTRPROCESSO = "Input"
                            .QTDTEMPOJOGO = iTempoAcao
                            If sTempoAcao <> String.Empty Then
                                .DATTEMPOCORRIDO = sTempoAcao
                            End If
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
                            sTempoFaltas = String.Empty
                            .Submit()
                        End With
                        If csListaEscalacaoTecnicoB.Count > 0 Then
                            With csListaEscalacaoTec
                                .GetDetail(csListaEscalacaoTecnicoB(0).PKCODESCALACAOPROFISSIONAL)
                                .QTDFALTA += 1
                                .Submit()
                                .LimpaVar()

                            End With
                        End If

                        Try
                            Dim lUltimo = (From AJ In csListaAcao.GetDetail(String.Empty) Where AJ.PKCODACAOJOGO = iAcaoCancel Select AJ.PKCODACAOJOGO).Max
                            GerarXML(lUltimo, "Lance")
                        Catch ex As Exception
                        End Try
                    End If
                End If
            Else
                ' Disqualification path, reached when an earlier bench call set bCoachEx. The foul
                ' is saved for the selected team's coach exactly as on the normal team path, and
                ' the lineup row is also flagged.
                If CodTimeSelecionado = CodTimeA Then
                    With csListaAcao
                        .LimpaVar()
                        .CODJOGO = csJogo.PKCODJOGO
                        .CODPROFISSIONALFILIADO = CodTecnicoA
                        .CODFUNDAMENTO = iCodFundamento
                        .NUMETAPA = iNumEtapa
                        .NUMSEQUENCIA = iSeq
                        .NOMCTRACESSO = __Parametros.NomAcesso
                        .NOMCTRPROCESSO = "Input"
                        .QTDTEMPOJOGO = iTempoAcao
                        If sTempoAcao <> String.Empty Then
                            .DATTEMPOCORRIDO = sTempoAcao
                        End If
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
                        sTempoFaltas = String.Empty
                        .Submit()
                    End With
                    If csListaEscalacaoTecnico.Count > 0 Then
                        With csListaEscalacaoTec
                            .GetDetail(csListaEscalacaoTecnico(0).PKCODESCALACAOPROFISSIONAL)
                            .QTDFALTA += 1
                            ' INDDESQUALIFICADO is set in the same Submit as the increment, so the
                            ' stored count and the disqualified flag change together.
                            .INDDESQUALIFICADO = True
                            .Submit()
                            .LimpaVar()
                        End With
                    End If

                    Try
                        Dim lUltimo = (From AJ In csListaAcao.GetDetail(String.Empty) Where AJ.PKCODACAOJOGO = iAcaoCancel Select AJ.PKCODACAOJOGO).Max
                        GerarXML(lUltimo, "Lance")
                    Catch ex As Exception
                    End Try
                ElseIf CodTimeSelecionado = CodTimeB Then
                    With csListaAcao
                        .LimpaVar()
                        .CODJOGO = csJogo.PKCODJOGO
                        .CODPROFISSIONALFILIADO = CodTecnicoB
                        .CODFUNDAMENTO = iCodFundamento
                        .NUMETAPA = iNumEtapa
                        .NUMSEQUENCIA = iSeq
                        .NOMCTRACESSO = __Parametros.NomAcesso
                        .NOMCTRPROCESSO = "Input"
                        .QTDTEMPOJOGO = iTempoAcao
                        If sTempoAcao <> String.Empty Then
                            .DATTEMPOCORRIDO = sTempoAcao
                        End If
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
                        sTempoFaltas = String.Empty
                        .Submit()
                    End With

                    If csListaEscalacaoTecnicoB.Count > 0 Then
                        With csListaEscalacaoTec
                            .GetDetail(csListaEscalacaoTecnicoB(0).PKCODESCALACAOPROFISSIONAL)
                            .QTDFALTA += 1
                            ' Coach B is flagged the same way, through its first lineup row only.
                            ' With no lineup row, the action is still saved but nothing is
                            ' flagged.
                            .INDDESQUALIFICADO = True
                            .Submit()
                            .LimpaVar()
                        End With
                    End If

                    Try
                        Dim lUltimo = (From AJ In csListaAcao.GetDetail(String.Empty) Where AJ.PKCODACAOJOGO = iAcaoCancel Select AJ.PKCODACAOJOGO).Max
                        GerarXML(lUltimo, "Lance")
                    Catch ex As Exception
                    End Try
                End If
                ' Reloads the coaches so the disqualification shows on the form. Clearing bCoachEx
                ' sends the next foul back to the normal path, even when CodTimeSelecionado
                ' matched neither team and nothing was saved.
                CarregarTecnico()
                bCoachEx = False
            End If

            ' Refreshes the current etapa's action list and both teams' foul totals, then clears
            ' the player selection. The second-level technical, bench and disqualifying buttons
            ' are hidden again, and the main value buttons are shown.
            CarregarAcoes(iNumEtapa, 0)
            carregaFaltaEquipe(__Parametros.CodEquipeA)
            carregaFaltaEquipe(__Parametros.CodEquipeB)
            Me.limpaJogadores(Nothing)

            painelAcao.Visible = True
            pnlAcaoValor.Visible = False
            btnAcaoValor.Visible = True
            btnAcaoValor1.Visible = True
            btnAcaoValor2.Visible = True
            btnAcaoValor3.Visible = True
            btnAcaoValorC.Visible = True
            btnFaltaTecnicaC2.Visible = False
            btnFaltaTecnicaCC.Visible = False
            btnFaltaBancoB2.Visible = False
            btnFaltaBancoBC.Visible = False
            btnFaltaDesqualificanteD2.Visible = False
            btnFaltaDesqualificanteDC.Visible = False
            txtClick.Focus()
        Catch ex As Exception
            ' Keeps only the message text, adds the method name and Erl(), and passes the result
            ' through TrataErro. The original exception object and its stack trace are not kept.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - salvaFaltaTecnico - linha: " & Erl())))
        End Try
    End Sub
End Class
