' Builds a one-row DataTable for a futsal report that lists up to 27 goal times, each with a shirt
' number, for one team in the current game. GolsFutsal picks team A or B from __Parametros and
' collects qualifying action codes from two queries into one comma-separated list. It then reloads
' those actions in insertion order. Each goal's elapsed match time is rebuilt from its period
' number and the competition's period lengths. Every column still null or empty is set to "-",
' which also covers the case with no goals.
Imports Microsoft.Reporting.WinForms

Partial Public Module MRelatoriosBasquete


    'Monta o Relatorio de Gols do Futsal
    Public Function GolsFutsal(ByVal sTime As String) As DataTable

        Dim csC As New GALRANIA.Dados.csCompeticao
        Dim csF As New GALRANIA.Dados.csFundamento
        Dim csAJ As New GALRANIA.Dados.csAcaojogo
        Dim csFILI As New GALRANIA.Dados.csFiliado
        Dim csATL As New GALRANIA.Dados.csAtleta
        Dim csJ As New GALRANIA.Dados.csJogo
        Dim csT As New GALRANIA.Dados.csTime
        Dim dt As DataTable

        dt = createTableGolsFutsal()

        csJ.GetDetail(__Parametros.CodJogo)

        ' The comparison ignores case, so "a" and "b" also select a team.
        If sTime.ToUpper = "A" Then
            csT.GetDetail(__Parametros.CodEquipeA)
        ElseIf sTime.ToUpper = "B" Then
            csT.GetDetail(__Parametros.CodEquipeB)
        End If

        csFILI.GetDetail(csT.CODFILIADO)

        ' Keeps this team's one-point scoring, non-foul actions, except fundamento 53 and actions
        ' for which EhDisputa is true, and takes the earliest 27 by insertion time.
        Dim _listGolAEquipeA = (From AJ In csAJ.GetDetail(String.Empty)
                                Join FU In csF.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                                Join ATL In csATL.GetDetail(String.Empty) On AJ.CODATLETA Equals ATL.PKCODATLETA
                                Where AJ.CODJOGO = __Parametros.CodJogo And AJ.CODTIME = csT.PKCODTIME And AJ.CODFUNDAMENTO <> 53 And Not EhDisputa(AJ) And
                                      FU.INDPONTO = True And
                                      FU.QTDPONTO = 1 And
                                      FU.INDFALTA = False
                            Order By AJ.DATCTRINCLUSAO
                            Take 27 Select AJ.PKCODACAOJOGO)

        ' Adds fundamento 53 actions recorded by the opposing team in the same game, also capped
        ' at 27 and ordered by insertion time.
        Dim _listGol = (From AJ In csAJ.GetDetail(String.Empty)
                        Join FU In csF.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                        Join ATL In csATL.GetDetail(String.Empty) On AJ.CODATLETA Equals ATL.PKCODATLETA
                        Where AJ.CODJOGO = __Parametros.CodJogo And AJ.CODTIME <> csT.PKCODTIME And AJ.CODFUNDAMENTO = 53 And
                              FU.INDPONTO = True And
                              FU.QTDPONTO = 1 And
                              FU.INDFALTA = False
                        Order By AJ.DATCTRINCLUSAO
                        Take 27 Select AJ.PKCODACAOJOGO)


        ' The two loops append codes to one list and add a comma only after the first entry, so
        ' codes 5 and 9 followed by 12 become "5,9,12".
        Dim sListaCodGolEquipeA As String = String.Empty

        For Each cod As Integer In _listGolAEquipeA
            sListaCodGolEquipeA &= IIf(sListaCodGolEquipeA = String.Empty, String.Empty, ",") & cod
        Next

        For Each cod As Integer In _listGol
            sListaCodGolEquipeA &= IIf(sListaCodGolEquipeA = String.Empty, String.Empty, ",") & cod
        Next

        ' With no codes there is nothing to reload, so a single blank row is added and then filled
        ' entirely with "-".
        If sListaCodGolEquipeA = String.Empty Then

            Dim dr As DataRow

            dr = dt.NewRow
            dt.Rows.Add(dr)

            Dim nCont As Integer = 0
            For Each col In dt.Columns

                If IsDBNull(dt(0)(nCont)) Then
                    dt(0)(nCont) = "-"
                ElseIf dt(0)(nCont) = String.Empty Then
                    dt(0)(nCont) = "-"
                End If

                nCont += 1

            Next

        Else

            Dim oConfig = (From CO In csC.GetDetail(String.Empty)
                           Where CO.PKCODCOMPETICAO = csJ.CODCOMPETICAO
                           Select CO.QTDTEMPOPERIODO,
                                  CO.QTDTEMPOPRORROGACAO,
                                  CO.QTDPERIODOS)

            ' The combined list can hold up to 54 codes. Reloading them by code and ordering by
            ' insertion time merges both sources in time order, and Take 27 keeps the earliest.
            Dim _listGolEquipeA = (From AJ In csAJ.GetDetail("cod_acao_jogo in (" & sListaCodGolEquipeA & ")")
                        Join FU In csF.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                        Where AJ.CODJOGO = __Parametros.CodJogo And
                          FU.INDPONTO = True And
                          FU.QTDPONTO = 1 And
                          FU.INDFALTA = False
                        Order By AJ.DATCTRINCLUSAO
                        Take 27
                        Select AJ.PKCODACAOJOGO,
                               AJ.QTDTEMPOJOGO,
                               AJ.NUMETAPA,
                               AJ.CODATLETA)

            Dim ctd_gol As Integer = 0
            Dim nTempoJogoAnterior As Integer = 0

            Dim dr As DataRow

            dr = dt.NewRow

            For Each gol In _listGolEquipeA

                If ctd_gol = 27 Then
                    Exit For
                End If

                nTempoJogoAnterior = 0

                Dim tempoJogo As New System.DateTime

                ' Converts the period number into the seconds played before that period. With 2
                ' periods of 1200 and an overtime of 300, period 2 gives 1200 and period 3 gives
                ' (3-2-1)*300 + 2*1200 = 2400.
                If gol.NUMETAPA <= oConfig(0).QTDPERIODOS Then
                    nTempoJogoAnterior = (gol.NUMETAPA - 1) * oConfig(0).QTDTEMPOPERIODO
                Else
                    nTempoJogoAnterior = ((gol.NUMETAPA - oConfig(0).QTDPERIODOS - 1) * oConfig(0).QTDTEMPOPRORROGACAO) + (oConfig(0).QTDPERIODOS * oConfig(0).QTDTEMPOPERIODO)
                End If

                Dim cscartao As New GALRANIA.Dados.csEscalacaojogo
                ' Looks up the athlete's lineup entries and loads the first one to get the shirt
                ' number.
                Dim lscartao = cscartao.GetDetail("cod_atleta = " & gol.CODATLETA)

                cscartao.GetDetail(lscartao(0).PKCODESCALACAOJOGO)

                ' The offset is added to the action's own time in seconds and formatted as minutes
                ' and seconds. For example, 2400 + 75 seconds with shirt 10 gives "40:75"-style
                ' arithmetic resolved to "41:15-10", written to column HrGol1 for the first goal.
                dr("HrGol" & ctd_gol + 1) = Format(tempoJogo.AddSeconds(gol.QTDTEMPOJOGO + nTempoJogoAnterior), "mm:ss") & "-" & cscartao.NUMCAMISA

                ctd_gol += 1

            Next

            dt.Rows.Add(dr)

            ' Columns left unset, because fewer goals than columns were found, show "-" instead of
            ' blank.
            Dim cont As Integer = 0
            For Each col In dt.Columns

                If IsDBNull(dt(0)(cont)) Then
                    dt(0)(cont) = "-"
                ElseIf dt(0)(cont) = String.Empty Then
                    dt(0)(cont) = "-"
                End If

                cont += 1

            Next
        End If

        Return dt

    End Function

End Module
