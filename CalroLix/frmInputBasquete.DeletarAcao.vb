' DeletarAcao removes one recorded action from a basketball game and first undoes that action's
' effect on the stored totals. It reads the action joined with its fundamental. A scoring action
' has its points subtracted from the athlete's lineup row and from the scoreboard. A foul has its
' count decremented on the athlete's or staff member's lineup row, and disqualification is
' recomputed from the remaining fouls, which may also undo a substitution. The method then emits
' an XML deletion record, deletes the action and refreshes the grids. Data objects are reused
' throughout: a record is loaded into the object with GetDetail, its fields are changed and it is
' persisted with Submit.
Imports CalroLix.FuncoesPublicas
Imports CalroLix.MGlobal
Imports GALRANIA


Partial Public Class frmInputBasquete
    Inherits System.Windows.Forms.Form

#Region "Acoes"
    Public Sub DeletarAcao(ByVal iCodAcaoJogo As Integer, ByVal bEditar As Boolean)

        Try

            Dim csProfissional As New Dados.csEscalacaoprofissional
            Dim csEjec As New Dados.csEscalacaojogo
            Dim csTecnica As New Dados.csFundamento
            Dim csAcao As New Dados.csAcaojogo
            Dim CsAtleta As New Dados.csAtleta
            Dim csTime As New Dados.csTime
            Dim CsJogo As New Dados.csJogo
            Dim lCodTime As IEnumerable(Of Integer)
            Dim lEjecA As List(Of Dados.csEscalacaojogoFields)
            Dim lJogoA As List(Of Dados.csJogoFields)
            Dim lJogoB As List(Of Dados.csJogoFields)
            Dim lEjec As Dados.csEscalacaojogo
            Dim cJogo As Dados.csJogo
            Dim dJogo As Dados.csJogo

            ' Loads the current game into CsJogo. cJogo and dJogo later point to this same
            ' instance, which is why the game is loaded again after the scoreboard edits.
            CsJogo.GetDetail(__Parametros.CodJogo)

            ' The query is keyed on the action id, so it yields at most the one action with its
            ' fundamental's flags and point value. If it yields nothing, the method returns
            ' without changing anything.
            Dim lAcao = (From AJ In csAcao.GetDetail(String.Empty) Join FU In csTecnica.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO Where AJ.PKCODACAOJOGO = iCodAcaoJogo Select AJ.CODATLETA, AJ.CODPROFISSIONALFILIADO, FU.SGLFUNDAMENTO, FU.INDPONTO, FU.INDFALTA, AJ.NUMSEQUENCIA, AJ.QTDTEMPOJOGO, AJ.DATTEMPOCORRIDO, AJ.DATCTRINCLUSAO, AJ.CODTIME, AJ.NUMETAPA, FU.QTDPONTO)

            If lAcao.Count > 0 Then

                '============= VERIFICAR PONTUACAO ============================================================================================================
                '============= Pontuação ======================================================================================================================
                If lAcao(0).INDPONTO Then
                    ' Team codes come from the athlete's lineup rows, and only the first one is
                    ' used for the scoreboard lookup.
                    lCodTime = (From EJ In csEjec.GetDetail(String.Empty) Where EJ.CODATLETA = lAcao(0).CODATLETA Select EJ.CODTIME)

                    lEjecA = csEjec.GetDetail("cod_atleta = " & lAcao(0).CODATLETA)

                    If lCodTime.Count > 0 Then

                        If lEjecA.Count > 0 Then
                            ' lEjec is the same object as csEjec, so this loads the athlete's
                            ' first lineup row. For example, QTDPONTUACAO 12 minus a QTDPONTO of 3
                            ' leaves 9.
                            lEjec = csEjec
                            lEjec.GetDetail(lEjecA(0).PKCODESCALACAOJOGO)
                            lEjec.QTDPONTUACAO -= lAcao(0).QTDPONTO
                            lEjec.Submit()
                            lEjec = Nothing
                        End If

                        ' Games are looked up with the team on side A and on side B separately.
                        ' Only the first match of each list is adjusted, on the matching score
                        ' field.
                        lJogoA = CsJogo.GetDetail("cod_equipe_a = " & lCodTime(0))
                        lJogoB = CsJogo.GetDetail("cod_equipe_b = " & lCodTime(0))

                        If lJogoA.Count > 0 Then
                            cJogo = CsJogo
                            cJogo.GetDetail(lJogoA(0).PKCODJOGO)
                            cJogo.QTDPLACAREQUIPEA -= lAcao(0).QTDPONTO
                            cJogo.Submit()
                            cJogo = Nothing
                        End If

                        If lJogoB.Count > 0 Then
                            dJogo = CsJogo
                            dJogo.GetDetail(lJogoB(0).PKCODJOGO)
                            dJogo.QTDPLACAREQUIPEB -= lAcao(0).QTDPONTO
                            dJogo.Submit()
                            dJogo = Nothing
                        End If

                        CsJogo.GetDetail(__Parametros.CodJogo)

                    Else
                        ' Raised when the athlete has no lineup row; the outer handler rewraps it.
                        Throw New Exception("Time não encontrado. Por favor, contate o suporte.")
                    End If

                    '============= VERIFICAR FALTAS ===============================================================================================================
                ElseIf lAcao(0).INDFALTA Then

                    ' A CODATLETA of 0 marks a foul charged to a staff member, which is handled in
                    ' the Else branch.
                    If lAcao(0).CODATLETA <> 0 Then
                        Dim FaltaAtleta As List(Of Dados.csEscalacaojogoFields) = csEjec.GetDetail("cod_atleta = " & lAcao(0).CODATLETA)

                        If FaltaAtleta.Count > 0 Then
                            ' The lineup row is loaded before the checks because the later
                            ' decrement depends on it. With no row, the deletion is refused.
                            Call csEjec.GetDetail(FaltaAtleta(0).PKCODESCALACAOJOGO)
                        Else
                            Throw New Exception("Não foi possível deletar a ação.")
                        End If

                        Dim bDesquaificado As Boolean = False
                        Dim bSubstituido As Boolean = False

                        Dim iFaltaTecnico As Integer = 0
                        Dim iFaltaUniforme As Integer = 0

                        ' Holds the athlete's other fouls, excluding the one being deleted, so
                        ' that disqualification reflects what remains after removal.
                        Dim FundamentosFalta = (From AJ In csAcao.GetDetail(String.Empty) Join F In csTecnica.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals F.PKCODFUNDAMENTO Where AJ.CODATLETA = lAcao(0).CODATLETA And F.INDFALTA = True And AJ.PKCODACAOJOGO <> iCodAcaoJogo Select F.SGLFUNDAMENTO)

                        ' Five or more remaining fouls keep the athlete disqualified without
                        ' inspecting their letters.
                        If FundamentosFalta.Count >= 5 Then
                            bDesquaificado = True
                        Else

                            For Each fund In FundamentosFalta

                                ' A code starting with D or F disqualifies outright. T and U codes
                                ' are counted, and any two of them combined disqualify. For
                                ' example, one T plus one U gives a sum of 2, so the athlete stays
                                ' disqualified.
                                If fund Like "D*" Or fund Like "F*" Then
                                    bDesquaificado = True
                                    Exit For
                                ElseIf fund Like "T*" Then
                                    iFaltaTecnico += 1
                                ElseIf fund Like "U*" Then
                                    iFaltaUniforme += 1
                                End If

                                If iFaltaTecnico >= 2 Or iFaltaUniforme >= 2 Or (iFaltaTecnico + iFaltaUniforme) >= 2 Then
                                    bDesquaificado = True
                                    Exit For
                                End If
                            Next

                        End If

                        ' While the athlete stays eligible, this decides whether the deleted foul
                        ' was itself the one that disqualified them, using the same letter rules
                        ' with this foul added.
                        If bDesquaificado = False Then

                            Dim bFaltaDesq As Boolean = False

                            If lAcao(0).SGLFUNDAMENTO Like "D*" Or lAcao(0).SGLFUNDAMENTO Like "F*" Then
                                bFaltaDesq = True
                            ElseIf lAcao(0).SGLFUNDAMENTO Like "T*" Then
                                If (iFaltaTecnico + 1) >= 2 Then
                                    bFaltaDesq = True
                                ElseIf (iFaltaUniforme + iFaltaTecnico + 1) >= 2 Then
                                    bFaltaDesq = True
                                End If
                            ElseIf lAcao(0).SGLFUNDAMENTO Like "U*" Then
                                If (iFaltaUniforme + 1) >= 2 Then
                                    bFaltaDesq = True
                                ElseIf (iFaltaUniforme + iFaltaTecnico + 1) >= 2 Then
                                    bFaltaDesq = True
                                End If
                            ElseIf FundamentosFalta.Count = 4 Then
                                bFaltaDesq = True
                            End If

                            If bFaltaDesq Then
                                Dim CsSubstituicao As New GALRANIA.Dados.csSubstituicao
                                Dim lcsSubConhec = CsSubstituicao.GetDetail(String.Empty).Where(Function(S) S.CODATLETASAIDA = lAcao(0).CODATLETA).Select(Function(S) S.PKCODSUBSTITUICAO)

                                ' With no recorded substitution for this athlete leaving, the
                                ' team's starters who are not disqualified are counted. Fewer than
                                ' 5 means the athlete should return to the starting group.
                                If lcsSubConhec.Count() = 0 Then
                                    Dim csEsc = New GALRANIA.Dados.csEscalacaojogo
                                    Dim iTitulares = csEsc.GetDetail(String.Empty).Where(Function(EJ) EJ.CODTIME = lAcao(0).CODTIME And EJ.INDTITULAR = True And GALRANIA.Tools.Booleans.IsFalse(EJ.INDDESQUALIFICADO)).Select(Function(EJ) EJ.PKCODESCALACAOJOGO).Count
                                    If iTitulares < 5 Then
                                        bSubstituido = True
                                    End If
                                Else
                                    ' If the substitution cannot be removed, the method stops
                                    ' before any total is changed or the action is deleted.
                                    If Not DeletaSubstituicao(lcsSubConhec(0)) Then
                                        MessageBox.Show("Não é possível deletar esta falta, pois ela gerou uma substituição e houveram lançamentos no jogo relacionado aos atletas da substituição após a falta.", "Não foi possível deletar a falta", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If

                        lEjec = csEjec
                        ' The lineup row is reloaded into csEjec before editing, since lEjec
                        ' aliases it.
                        csEjec.GetDetail(FaltaAtleta(0).PKCODESCALACAOJOGO)

                        lEjec.QTDFALTA -= 1
                        ' The flag is overwritten with the recomputed value, which clears it when
                        ' the remaining fouls no longer disqualify.
                        lEjec.INDDESQUALIFICADO = bDesquaificado
                        ' A current starter keeps INDTITULAR. A non-starter becomes a starter only
                        ' when bSubstituido was set above.
                        If lEjec.INDTITULAR = False Then
                            lEjec.INDTITULAR = bSubstituido
                        End If
                        lEjec.Submit()
                        lEjec = Nothing

                    Else
                        Dim bDesquaificado As Boolean = False
                        Dim iFaltaTecnico As Integer = 0
                        Dim iFaltaUniforme As Integer = 0
                        ' Staff fouls use different codes. A D disqualifies, as do two C codes,
                        ' three B codes, or one C together with two B codes.
                        Dim FundamentosFalta = (From AJ In csAcao.GetDetail(String.Empty) Join F In csTecnica.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals F.PKCODFUNDAMENTO Where AJ.CODPROFISSIONALFILIADO = lAcao(0).CODPROFISSIONALFILIADO And F.INDFALTA = True And AJ.PKCODACAOJOGO <> iCodAcaoJogo Select F.SGLFUNDAMENTO)
                        For Each fund In FundamentosFalta
                            If fund Like "D*" Then
                                bDesquaificado = True
                                Exit For
                            ElseIf fund Like "C*" Then
                                iFaltaTecnico += 1
                            ElseIf fund Like "B*" Then
                                iFaltaUniforme += 1
                            End If
                            If iFaltaTecnico >= 2 Then
                                bDesquaificado = True
                                Exit For
                            ElseIf iFaltaUniforme >= 3 Then
                                bDesquaificado = True
                                Exit For
                            ElseIf iFaltaTecnico >= 1 And iFaltaUniforme >= 2 Then
                                bDesquaificado = True
                                Exit For
                            End If
                        Next

                        ' Unlike the athlete path, a staff member with no lineup row is skipped
                        ' silently instead of raising an error.
                        Dim FaltaTecnico As List(Of Dados.csEscalacaoprofissionalFields) = csProfissional.GetDetail("cod_profissional_filiado = " & lAcao(0).CODPROFISSIONALFILIADO)

                        If FaltaTecnico.Count > 0 Then

                            Call csProfissional.GetDetail(FaltaTecnico(0).PKCODESCALACAOPROFISSIONAL)

                            csProfissional.QTDFALTA -= 1
                            csProfissional.INDDESQUALIFICADO = bDesquaificado
                            csProfissional.Submit()
                            csProfissional = Nothing
                        End If

                    End If
                Else
                    Throw New Exception("Parametro incorreto. Por favor, contate o suporte.")
                End If

                ' When editing, the deleted action's sequence, game time and timestamps are kept
                ' in form fields as text in yyyy-MM-dd HH:mm:ss format. This happens before the
                ' action record is removed below.
                If bEditar Then
                    M_iSequencia = lAcao(0).NUMSEQUENCIA
                    M_iTempo = lAcao(0).QTDTEMPOJOGO
                    M_sData = Format(lAcao(0).DATTEMPOCORRIDO, "yyyy-MM-dd HH:mm:ss")
                    M_sDataInclusao = Format(lAcao(0).DATCTRINCLUSAO, "yyyy-MM-dd HH:mm:ss")

                End If

                ' Failures while writing the XML record are swallowed so that they do not block
                ' the deletion.
                Try
                    Call GerarXML(iCodAcaoJogo, "Deleta")
                Catch ex As Exception
                End Try

                ' The action is loaded, marked for deletion and then persisted by Submit.
                Call csAcao.GetDetail(iCodAcaoJogo)
                csAcao.DeleteRecord()
                csAcao.Submit()

                ' Reloads the action grid for the current stage, keeping the selected row index
                ' when rows exist and falling back to 0 otherwise.
                If dvgAcoes.RowCount > 0 Then
                    Call CarregarAcoes(iNumEtapa, dvgAcoes.SelectedRows(0).Index)
                Else
                    Call CarregarAcoes(iNumEtapa, 0)
                End If

                ' After a scoring action, the point views and score summary are refreshed. After a
                ' foul, the fouls are rechecked for the athlete or staff member, the matching
                ' roster view is reloaded, and both teams' accumulated fouls are recomputed.
                If lAcao(0).INDPONTO Then
                    Call CarregarPontos(iNumEtapa)
                    Call ResumoPontuacao(iNumEtapa)
                Else
                    If lAcao(0).CODATLETA <> 0 Then
                        VerificaFaltas(iCodAcaoJogo, lAcao(0).CODATLETA, True)
                        CarregarTitulares()
                    Else
                        VerificaFaltas(iCodAcaoJogo, lAcao(0).CODPROFISSIONALFILIADO, False)
                        CarregarTecnico()
                    End If

                    Call carregaFaltaAcumulada(iNumEtapa, CodTimeA)
                    Call carregaFaltaAcumulada(iNumEtapa, CodTimeB)
                End If
            End If
        Catch ex As Exception
            ' Any failure is rethrown with the method name and the Erl value appended to the
            ' message. Only the message text is carried into the new exception.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - DeletarAcao - linha: " & Erl.ToString)))
        End Try
    End Sub
#End Region

End Class
