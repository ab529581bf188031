' Recomputes whether an athlete or a team official is disqualified from the current basketball
' game, and locks the input screen once the game ends. VerificaFaltas counts the person's game
' actions by joining them to their fundamentals and grouping them by the first letter of the
' fundamental abbreviation. It then writes the disqualified flag onto the person's lineup record,
' setting it to True or back to False on every run. FinalizarJogo only changes control state: it
' disables the action, timeout and substitution buttons and leaves protest and observation
' enabled.
Imports Tools.Objetos

Partial Public Class frmInputBasquete
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents, so Handles clauses in this class can bind to it; FinalizarJogo disables
    ''' it along with the other action buttons.
    ''' </summary>
    Private WithEvents BtnAcao8 As CalroLix.btnAcao

    ''' <summary>
    ''' bAtleta says what iCod identifies: True matches it against CODATLETA and the athlete lineup,
    ''' False against CODPROFISSIONALFILIADO and the professional lineup. The flag is rewritten from
    ''' the counts rather than toggled, so running this again after a foul is removed can clear a
    ''' disqualification.
    ''' </summary>
    Private Sub VerificaFaltas(ByVal iCodAcaoJogo As Integer, ByVal iCod As Integer, ByVal bAtleta As Boolean)

        Dim LocalCodAtleta As Integer = iCod

        Try
            Dim csFundamento = New GALRANIA.Dados.csFundamento
            Dim csAcaoJogo = New GALRANIA.Dados.csAcaojogo
            Dim csJogo = New GALRANIA.Dados.csJogo
            csJogo.GetDetail(MGlobal.__Parametros.CodJogo)

            If bAtleta Then
                Dim csEscalacao = New GALRANIA.Dados.csEscalacaojogo

                ' Each count joins every action row returned by the parameterless GetDetail to its
                ' fundamental. It keeps the rows whose abbreviation matches the VB Like pattern,
                ' that is, starts with the given letter.
                Dim QtdFaltaPessoal = ((From AJ In csAcaoJogo.GetDetail() _
                                      Join FU In csFundamento.GetDetail() On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
                                      Where FU.SGLFUNDAMENTO Like "P*" _
                                      And AJ.CODATLETA = LocalCodAtleta _
                                      Select AJ.PKCODACAOJOGO).Count)

                Dim QtdFaltaDecisoria = ((From AJ In csAcaoJogo.GetDetail() _
                                      Join FU In csFundamento.GetDetail() On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
                                      Where FU.SGLFUNDAMENTO Like "D*" _
                                      And AJ.CODATLETA = LocalCodAtleta _
                                      Select AJ.PKCODACAOJOGO).Count)

                ' T* counts technical fouls and U* unsportsmanlike fouls; the existing rule adds
                ' these two together.
                Dim QtdFaltaTecnica = ((From AJ In csAcaoJogo.GetDetail() _
                                      Join FU In csFundamento.GetDetail() On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
                                      Where FU.SGLFUNDAMENTO Like "T*" _
                                      And AJ.CODATLETA = LocalCodAtleta _
                                      Select AJ.PKCODACAOJOGO).Count)

                Dim QtdFaltaDesportiva = ((From AJ In csAcaoJogo.GetDetail() _
                                      Join FU In csFundamento.GetDetail() On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
                                      Where FU.SGLFUNDAMENTO Like "U*" _
                                      And AJ.CODATLETA = LocalCodAtleta _
                                      Select AJ.PKCODACAOJOGO).Count)

                ' Lineup rows are found through a filter string built by concatenating the integer
                ' code, and only the first row returned is ever updated.
                Dim result = csEscalacao.GetDetail("cod_atleta = " & LocalCodAtleta)

                ' A player is disqualified by one disqualifying foul, two technical or unsportsmanlike
                ' fouls together, or five fouls of these kinds (as DeletarAcao counts them).
                If QtdFaltaTecnica + QtdFaltaDesportiva >= 2 Or QtdFaltaDecisoria >= 1 Or QtdFaltaPessoal + QtdFaltaTecnica + QtdFaltaDesportiva > 4 Then
                    ' Example: 3 personal, 1 technical and 1 unsportsmanlike reach 1 + 1 = 2, so
                    ' the player is disqualified. By contrast, 4 personal alone total 4, which is
                    ' not above 4, so the flag is cleared.
                    If result.Count > 0 Then
                        With csEscalacao
                            ' GetDetail with the key loads that row into the csEscalacao instance,
                            ' so the property change and Submit apply to it. If there is no lineup
                            ' row, nothing is written.
                            .GetDetail(result.Item(0).PKCODESCALACAOJOGO)
                            .INDDESQUALIFICADO = True
                            .Submit()
                        End With
                    End If
                Else
                    ' False is written explicitly, so a player whose counts fall below every limit
                    ' is reinstated.
                    If result.Count > 0 Then
                        With csEscalacao
                            .GetDetail(result.Item(0).PKCODESCALACAOJOGO)
                            .INDDESQUALIFICADO = False
                            .Submit()
                        End With
                    End If
                End If

            Else
                Dim csEscalacaoprofissional = New GALRANIA.Dados.csEscalacaoprofissional()

                ' Officials use the same queries keyed on CODPROFISSIONALFILIADO. The personal and
                ' disqualifying letters match the athlete branch, while the other two counts use B
                ' and C.
                Dim QtdFaltaPessoal = ((From AJ In csAcaoJogo.GetDetail() _
                                      Join FU In csFundamento.GetDetail() On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
                                       Where FU.SGLFUNDAMENTO Like "P*" _
                                      And AJ.CODPROFISSIONALFILIADO = LocalCodAtleta _
                                      Select AJ.PKCODACAOJOGO).Count)

                Dim QtdFaltaDecisoria = ((From AJ In csAcaoJogo.GetDetail() _
                                      Join FU In csFundamento.GetDetail() On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
                                      Where FU.SGLFUNDAMENTO Like "D*" _
                                      And AJ.CODPROFISSIONALFILIADO = LocalCodAtleta _
                                      Select AJ.PKCODACAOJOGO).Count)

                Dim QtdFaltaTecnica = ((From AJ In csAcaoJogo.GetDetail() _
                                      Join FU In csFundamento.GetDetail() On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
                                      Where FU.SGLFUNDAMENTO Like "B*" _
                                      And AJ.CODPROFISSIONALFILIADO = LocalCodAtleta _
                                      Select AJ.PKCODACAOJOGO).Count)

                Dim QtdFaltaDesportiva = ((From AJ In csAcaoJogo.GetDetail() _
                                      Join FU In csFundamento.GetDetail() On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
                                      Where FU.SGLFUNDAMENTO Like "C*" _
                                      And AJ.CODPROFISSIONALFILIADO = LocalCodAtleta _
                                      Select AJ.PKCODACAOJOGO).Count)

                Dim result = csEscalacaoprofissional.GetDetail("cod_profissional_filiado = " & LocalCodAtleta)

                ' An official is disqualified by one disqualifying foul, one personal foul, three
                ' bench fouls (B*, counted as technicals), two coach fouls (C*, counted as
                ' unsportsmanlike), or bench and coach fouls adding up to three (for example 2 + 1).
                If QtdFaltaDecisoria >= 1 Or QtdFaltaPessoal >= 1 Or QtdFaltaTecnica >= 3 Or QtdFaltaDesportiva >= 2 Or _
                    QtdFaltaTecnica + QtdFaltaDesportiva >= 3 Then
                    ' Example: 1 bench and 1 coach foul total 2, and neither reaches its own
                    ' limit, so the official stays eligible. A third foul of either kind
                    ' disqualifies.
                    If result.Count > 0 Then
                        With csEscalacaoprofissional
                            .GetDetail(result.Item(0).PKCODESCALACAOPROFISSIONAL)
                            .INDDESQUALIFICADO = True
                            .Submit()
                        End With
                    End If

                Else
                    If result.Count > 0 Then
                        With csEscalacaoprofissional
                            .GetDetail(result.Item(0).PKCODESCALACAOPROFISSIONAL)
                            .INDDESQUALIFICADO = False
                            .Submit()
                        End With
                    End If
                End If

            End If

        Catch ex As Exception
            ' Any failure in the lookups or submits surfaces as a new Exception whose message is
            ' the fixed text followed directly by the original message.
            Throw New Exception("Erro ao validar as faltas." & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the form into its finished-game state: no more actions, timeouts or substitutions can
    ''' be entered, but a protest or observation can still be recorded.
    ''' </summary>
    Private Sub FinalizarJogo()
        Try
            btnFinalizarJogo.Enabled = False
            btnAcao1.Enabled = False
            btnAcao2.Enabled = False
            btnAcao3.Enabled = False
            btnAcao4.Enabled = False
            btnAcao5.Enabled = False
            btnAcao6.Enabled = False
            btnAcao7.Enabled = False
            BtnAcao8.Enabled = False
            btnAcao10.Enabled = False
            btnTotalPedidoTempoEquipeA.Enabled = False
            btnTotalPedidoTempoEquipeB.Enabled = False
            btnSubstituicao.Enabled = False
            btnProtesto.Enabled = True
            btnObservacao.Enabled = True
            ' Focus moves to txtClick, away from the buttons just disabled.
            txtClick.Focus()
        Catch ex As Exception
            ' The error text goes through TrataErro, and its result, converted to String, becomes
            ' the message of the rethrown exception.
            Throw New Exception(CStr(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " FinalizarJogo - linha: " & Erl()))))
        End Try
    End Sub

End Class
