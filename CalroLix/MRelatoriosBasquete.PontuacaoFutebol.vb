' Builds a one-row DataTable that summarises a football match's score by period for the game
' chosen by __Parametros.CodJogo. The function loads the game, then runs the same join-and-count
' pass over its actions for etapas 1 to 4 and writes an "A x B" string for each period. Periods 1
' to 3 also feed running totals, and those totals produce the final result line; penalties are
' reported on their own. Both team names come through one shared team object, so each name must be
' read right after its own GetDetail call.
Imports System.Data.SqlClient

Partial Public Module MRelatoriosBasquete

#Region "Pontuação futebol"
    ''' <summary>
    ''' Returns the table from createTablePontuacaoFutebol holding one row. The row is added only
    ''' after every column is filled, so an exception partway through leaves no partial row in the
    ''' table.
    ''' </summary>
    Public Function montaPontuacaoFutebol() As DataTable

        Dim dt As DataTable = createTablePontuacaoFutebol()

        Dim DadosEscalacao As New GALRANIA.Dados.csEscalacaojogo
        Dim DadosFundamento As New GALRANIA.Dados.csFundamento
        Dim DadosAcaoJogo As New GALRANIA.Dados.csAcaojogo
        Dim DadosTime As New GALRANIA.Dados.csTime
        Dim Jogo As New GALRANIA.Dados.csJogo

        ' GetDetail fills this instance in place. CODEQUIPEA, CODEQUIPEB, INDWO and the stored
        ' scores used below all come from it.
        Jogo.GetDetail(__Parametros.CodJogo)

        If IsNothing(Jogo) Then
            Throw New Exception("Não foi possível localizar o jogo.")
        End If

        Dim dr As DataRow = dt.NewRow
        ' These totals cover periods 1 to 3 only. They drive dscResultadoFinal when the game is
        ' not a walkover.
        Dim GolsEquipeA As Integer = 0
        Dim GolsEquipeB As Integer = 0

        ' Each period filters by NUMETAPA (1 to 4). The join with the fundamentos drops any action
        ' whose CODFUNDAMENTO has no matching PKCODFUNDAMENTO.
        Dim AcoesTempoNormal = From AJ In DadosAcaoJogo.GetDetail(String.Empty)
                               Join FU In DadosFundamento.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                               Where
                                   AJ.NUMETAPA = 1 And
                                   AJ.CODJOGO = __Parametros.CodJogo
                               Select AJ.CODFUNDAMENTO, AJ.CODTIME


        ' These are per-period counters. They are reset to zero after each period is written, so
        ' one period's count never carries into the next.
        Dim contEquipeA = 0
        Dim contEquipeB = 0

        For Each Fundamento In AcoesTempoNormal
            ' These codes credit the acting team. Any CODTIME other than CODEQUIPEA counts for
            ' side B.
            If Fundamento.CODFUNDAMENTO = 68 Or Fundamento.CODFUNDAMENTO = 70 Or Fundamento.CODFUNDAMENTO = 71 _
                                           Or Fundamento.CODFUNDAMENTO = 80 Or Fundamento.CODFUNDAMENTO = 82 Then

                If Fundamento.CODTIME = Jogo.CODEQUIPEA Then
                    contEquipeA += 1
                Else
                    contEquipeB += 1
                End If

            ElseIf Fundamento.CODFUNDAMENTO = 67 Or Fundamento.CODFUNDAMENTO = 79 Then
                ' These codes credit the opposing side, so an action by CODEQUIPEB adds to A and
                ' any other team adds to B. For example, a period with one code 70 by A and one
                ' code 67 by B gives "2 x 0".
                If Fundamento.CODTIME = Jogo.CODEQUIPEB Then
                    contEquipeA += 1
                Else
                    contEquipeB += 1
                End If
            End If
        Next

        GolsEquipeA += contEquipeA
        GolsEquipeB += contEquipeB
        ' When INDWO is set, the text is "W.O." whatever the counts are, but the counts have
        ' already been added to the totals.
        dr.Item("dscPlacar1") = IIf(Jogo.INDWO, "W.O.", contEquipeA & " x " & contEquipeB)

        contEquipeA = 0
        contEquipeB = 0

        ''ACOES 1o TEMPO
        Dim AcoesPrimeiroTempo = From AJ In DadosAcaoJogo.GetDetail(String.Empty)
                                 Join FU In DadosFundamento.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                                 Where
                                     AJ.NUMETAPA = 2 And
                                     AJ.CODJOGO = __Parametros.CodJogo
                                 Select AJ.CODFUNDAMENTO, AJ.CODTIME


        ' Etapa 2 uses the same two code groups and crediting rules as etapa 1, and its result
        ' goes into dscPlacar2.
        For Each Fundamento In AcoesPrimeiroTempo
            If Fundamento.CODFUNDAMENTO = 68 Or Fundamento.CODFUNDAMENTO = 70 Or Fundamento.CODFUNDAMENTO = 71 _
                                           Or Fundamento.CODFUNDAMENTO = 80 Or Fundamento.CODFUNDAMENTO = 82 Then

                If Fundamento.CODTIME = Jogo.CODEQUIPEA Then
                    contEquipeA += 1
                Else
                    contEquipeB += 1
                End If

            ElseIf Fundamento.CODFUNDAMENTO = 67 Or Fundamento.CODFUNDAMENTO = 79 Then
                If Fundamento.CODTIME = Jogo.CODEQUIPEB Then
                    contEquipeA += 1
                Else
                    contEquipeB += 1
                End If
            End If
        Next
        GolsEquipeA += contEquipeA
        GolsEquipeB += contEquipeB
        dr.Item("dscPlacar2") = IIf(Jogo.INDWO, "W.O.", contEquipeA & " x " & contEquipeB)


        contEquipeA = 0
        contEquipeB = 0


        ''ACOES PRORRAGAÇÃO
        Dim AcoesProrrogacao = From AJ In DadosAcaoJogo.GetDetail(String.Empty)
                                 Join FU In DadosFundamento.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                                 Where
                                     AJ.NUMETAPA = 3 And
                                     AJ.CODJOGO = __Parametros.CodJogo
                                 Select AJ.CODFUNDAMENTO, AJ.CODTIME


        ' Etapa 3 follows the same rules, and its goals are also added into the final totals.
        For Each Fundamento In AcoesProrrogacao
            If Fundamento.CODFUNDAMENTO = 68 Or Fundamento.CODFUNDAMENTO = 70 Or Fundamento.CODFUNDAMENTO = 71 _
                                           Or Fundamento.CODFUNDAMENTO = 80 Or Fundamento.CODFUNDAMENTO = 82 Then

                If Fundamento.CODTIME = Jogo.CODEQUIPEA Then
                    contEquipeA += 1
                Else
                    contEquipeB += 1
                End If

            ElseIf Fundamento.CODFUNDAMENTO = 67 Or Fundamento.CODFUNDAMENTO = 79 Then
                If Fundamento.CODTIME = Jogo.CODEQUIPEB Then
                    contEquipeA += 1
                Else
                    contEquipeB += 1
                End If
            End If
        Next
        GolsEquipeA += contEquipeA
        GolsEquipeB += contEquipeB
        dr.Item("dscPlacarProrrogacao") = IIf(Jogo.INDWO, "W.O.", contEquipeA & " x " & contEquipeB)


        contEquipeA = 0
        contEquipeB = 0

        ''ACOES PENALTIS

        Dim AcoesPenalti = From AJ In DadosAcaoJogo.GetDetail(String.Empty)
                                 Join FU In DadosFundamento.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                                 Where
                                     AJ.NUMETAPA = 4 And
                                     AJ.CODJOGO = __Parametros.CodJogo
                                 Select AJ.CODFUNDAMENTO, AJ.CODTIME


        For Each Fundamento In AcoesPenalti
            ' Penalties count only codes 68 and 80, for the acting team, with no opposing-side
            ' codes. They are never added to GolsEquipeA or GolsEquipeB, so a shootout does not
            ' change dscResultadoFinal.
            If Fundamento.CODFUNDAMENTO = 68 Or Fundamento.CODFUNDAMENTO = 80 Then
                If Fundamento.CODTIME = Jogo.CODEQUIPEA Then
                    contEquipeA += 1
                Else
                    contEquipeB += 1
                End If
            End If
        Next

        dr.Item("dscPlacarPenaltis") = IIf(Jogo.INDWO, "W.O.", contEquipeA & " x " & contEquipeB)


        'Placar final
        If Jogo.INDWO Then
            ' For a walkover, the stored QTDPLACAREQUIPEA and QTDPLACAREQUIPEB are shown instead
            ' of counted goals. NOMTIME must be read here, before the next GetDetail overwrites it
            ' with team B's name.
            DadosTime.GetDetail(Jogo.CODEQUIPEA)
            dr.Item("dscResultadoFinal") = DadosTime.NOMTIME & " " & Jogo.QTDPLACAREQUIPEA & " x "
            DadosTime.GetDetail(Jogo.CODEQUIPEB)
            dr.Item("dscResultadoFinal") &= Jogo.QTDPLACAREQUIPEB & " " & DadosTime.NOMTIME
        Else
            ' Example: totals of 2 and 1 produce team A's name, then "2 x 1", then team B's name.
            DadosTime.GetDetail(Jogo.CODEQUIPEA)
            dr.Item("dscResultadoFinal") = DadosTime.NOMTIME & " " & GolsEquipeA & " x "
            DadosTime.GetDetail(Jogo.CODEQUIPEB)
            dr.Item("dscResultadoFinal") &= GolsEquipeB & " " & DadosTime.NOMTIME
        End If

        ' The row is attached only once every score column and the final result have been set.
        dt.Rows.Add(dr)
        Return dt

    End Function
#End Region

End Module
