' Builds report data for volleyball games: a one-row summary of start, end, duration, winner and
' set score, a numbered point grid, and per-team point counts. montaHorariosVolei reads the game
' chosen in MGlobal.__Parametros and takes its stages from csEtapa. It calls CalculaPontosVolei
' once per team for each stage to decide who won each set. CalculaPontosVolei and PtTroca read the
' game's actions from csAcaojogo joined to csFundamento, so an action whose fundamental is not
' found is dropped.
Imports GALRANIA.Dados
Imports CB.Reports
Imports DSSumula
Imports GALRANIA.Tools
Imports System.IO.Path
Imports System.Reflection


Partial Public Module MRelatoriosBasquete

    ''' <summary>
    ''' Returns a table with a single row. The start is the DATINICIO of the first stage row found
    ''' for the game.
    ''' </summary>
    Public Function montaHorariosVolei() As DataTable

        Dim dtReportCampos As DataTable = createTableHorariosVolei()

        Dim Competicao As New csCompeticao
        Dim Fundamento As New csFundamento
        Dim Acaojogo As New csAcaojogo
        Dim Etapas As New csEtapa
        Dim time As New csTime
        Dim Jogo As New csJogo
        Dim rNewReg As DataRow = dtReportCampos.NewRow()

        Jogo.GetDetail(MGlobal.__Parametros.CodJogo)
        Competicao.GetDetail(Jogo.CODCOMPETICAO)

        Dim DataInicio = (From ET In Etapas.GetDetail("")
            Where ET.CODJOGO = Jogo.PKCODJOGO
                          Select ET.DATINICIO)

        Dim dthrInicio As DateTime
        Dim dthrFim As DateTime

        ' The end is the game's DATTERMINO when it is set; otherwise it is the DATFIM of the
        ' highest-numbered stage. As with the start, only the time of day is kept and placed on
        ' today's date.
        If Jogo.DATTERMINO <> Nothing Then
            dthrFim = DateTime.Today.AddHours(Convert.ToDateTime(Jogo.DATTERMINO).Hour).AddMinutes(Convert.ToDateTime(Jogo.DATTERMINO).Minute).AddSeconds(Convert.ToDateTime(Jogo.DATTERMINO).Second)
        Else
            ' Max() throws when the game has no stage rows, so this branch expects at least one
            ' stage.
            Dim Numetapa As Integer = (From ET In Etapas.GetDetail("")
                      Where ET.CODJOGO = Jogo.PKCODJOGO
                      Select NumEtapaMax = ET.NUMETAPA).Max()
            Dim DataFim = (From ET In Etapas.GetDetail("")
                Where ET.CODJOGO = Jogo.PKCODJOGO AndAlso ET.NUMETAPA = Numetapa
                                       Select ET.DATFIM)
            dthrFim = DateTime.Today.AddHours(Convert.ToDateTime(DataFim(0)).Hour).AddMinutes(Convert.ToDateTime(DataFim(0)).Minute).AddSeconds(Convert.ToDateTime(DataFim(0)).Second)
        End If

        dthrInicio = DateTime.Today.AddHours(Convert.ToDateTime(CDate(DataInicio(0).ToString)).Hour).AddMinutes(Convert.ToDateTime(DataInicio(0)).Minute).AddSeconds(Convert.ToDateTime(DataInicio(0)).Second)

        Dim def As TimeSpan = dthrFim - dthrInicio

        ' Each part is zero-padded to two digits. A start of 19:05:30 and an end of 20:47:10 give
        ' 1:41:40, written "01:41:40". Only Hours is read, so whole days are not shown.
        Dim dscDuracao As String = IIf(def.Hours.ToString.Length < 2, "0" & def.Hours, def.Hours) & ":" & IIf(def.Minutes.ToString.Length < 2, "0" & def.Minutes, def.Minutes) & ":" & IIf(def.Seconds.ToString.Length < 2, "0" & def.Seconds, def.Seconds)
        Dim PontosEquipeA As Integer = 0
        Dim PontosEquipeB As Integer = 0

        Dim quantidadeSetsA As Integer = 0
        Dim quantidadeSetsB As Integer = 0


        ' Each distinct stage number of the game counts as one set, taken in ascending
        ' order.
        Dim Numsetas = (From ET In Etapas.GetDetail("")
                        Where ET.CODJOGO = Jogo.PKCODJOGO
                        Select ET.NUMETAPA).OrderBy(Function(NUMETAPA) NUMETAPA).Distinct()

        ' A set in which both teams have the same points is counted for neither team.
        For Each NumSet As Integer In Numsetas
            PontosEquipeA = CalculaPontosVolei(MGlobal.__Parametros.CodEquipeA, NumSet)
            PontosEquipeB = CalculaPontosVolei(MGlobal.__Parametros.CodEquipeB, NumSet)
            If PontosEquipeA > PontosEquipeB Then
                quantidadeSetsA += 1
            ElseIf PontosEquipeB > PontosEquipeA Then
                quantidadeSetsB += 1
            End If
        Next

        ' If both teams have won the same number of sets, no winner is named.
        If quantidadeSetsA > quantidadeSetsB Then
            time.GetDetail(MGlobal.__Parametros.CodEquipeA)
        ElseIf quantidadeSetsB > quantidadeSetsA Then
            time.GetDetail(MGlobal.__Parametros.CodEquipeB)
        End If

        rNewReg.Item("HrInicio") = dthrInicio.ToString("HH:mm")
        rNewReg.Item("HrTermino") = dthrFim.ToString("HH:mm")
        rNewReg.Item("HrDuracao") = dscDuracao
        rNewReg.Item("NmVencedor") = time.NOMTIME
        ' The larger set count is written first: 1 set for A and 3 for B gives "3:1". A tie such
        ' as 2:2 takes the second branch, so B's count comes first.
        rNewReg.Item("dscPlacar") = IIf(quantidadeSetsA > quantidadeSetsB, quantidadeSetsA & ":" & quantidadeSetsB, quantidadeSetsB & ":" & quantidadeSetsA)

        dtReportCampos.Rows.Add(rNewReg)

        Return dtReportCampos
    End Function

    ''' <summary>
    ''' Picks team A or B from the game's first stage row: "A" selects CODTIMEA, and any other value
    ''' selects CODTIMEB. It then reads the scoreboard from the first action of the game that has
    ''' CODATLETA 0 and lies in stage QTDPERIODOS of the competition.
    ''' </summary>
    Private Function PtTroca(ByVal sCodTime As String) As String

        Dim Pontos As Integer = 0
        Dim codTime As Integer = 0
        Dim Placar As New csEscalacaojogo
        Dim Etapas As New csCompeticao
        Dim Fundamento As New csFundamento
        Dim Acaojogo As New csAcaojogo
        Dim Atleta As New csAtleta
        Dim EtapasJogo As New csEtapa
        Dim time As New csTime
        Dim Jogo As New csJogo
        Jogo.GetDetail(MGlobal.__Parametros.CodJogo)
        Etapas.GetDetail(Jogo.CODCOMPETICAO)

        Dim CodTimes = (From ET In EtapasJogo.GetDetail("")
                Where ET.CODJOGO = Jogo.PKCODJOGO
                    Select ET.CODTIMEA, ET.CODTIMEB)

        If sCodTime = "A" Then
            time.GetDetail(CodTimes(0).CODTIMEA)
        Else
            time.GetDetail(CodTimes(0).CODTIMEB)
        End If


        Dim LstAcaosjogo As List(Of csAcaojogoFields) = Acaojogo.GetDetail("")
        Dim Fundamento_ As List(Of csFundamentoFields) = Fundamento.GetDetail("")

        Dim Acao = (From AJ As csAcaojogoFields In LstAcaosjogo
                    Join FU As csFundamentoFields In Fundamento_ On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                Where AJ.CODJOGO = __Parametros.CodJogo AndAlso
                      AJ.NUMETAPA = Etapas.QTDPERIODOS AndAlso
                      AJ.CODATLETA = 0
            Select New With {
                             .PKCODACAOJOGO = AJ.PKCODACAOJOGO,
                             .QTDPLACAREQUIPEA = AJ.QTDPLACAREQUIPEA,
                             .QTDPLACAREQUIPEB = AJ.QTDPLACAREQUIPEB
                             })

        ' When there is no such action, the result is 0, returned as the String "0".
        If Acao.Count = 0 Then Return 0

        ' The score column is chosen by comparing the loaded team with the game's CODEQUIPEA, not
        ' by sCodTime directly.
        Return IIf(time.PKCODTIME = Jogo.CODEQUIPEA, Acao(0).QTDPLACAREQUIPEA, Acao(0).QTDPLACAREQUIPEB)

    End Function

    ''' <summary>
    ''' Builds a grid of point numbers, one number per cell, counting down each column before moving
    ''' to the next.
    ''' </summary>
    Private Function criarEstruturaPontosVolei(ByVal sSigla As String, ByVal iEtapa As Integer, Optional iXnum As Integer = 0) As DataTable

        Dim dtContagemPontoVolei As DataTable = createTableContagemPontosVolei(sSigla, iEtapa, iXnum)

        Dim iCont, iXnumPontos As Integer
        Dim rNewReg As DataRow

        ' iXnum 0 gives 12 rows, 1 gives 8, and any other value gives 10.
        iXnumPontos = IIf(iXnum = 0, 12, IIf(iXnum = 1, 8, 10))

        For iCont = 1 To iXnumPontos

            rNewReg = dtContagemPontoVolei.NewRow()

            rNewReg.Item("NrPontoCol1") = iCont

            ' With iXnum 0, four columns cover 1 to 48; row 5 holds 5, 17, 29 and 41. With iXnum
            ' above 1, three columns cover 1 to 30. With 1 or a negative value, only NrPontoCol1
            ' is filled.
            If iXnum = 0 Then
                rNewReg.Item("NrPontoCol2") = iCont + (1 * IIf(iXnum = 0, 12, IIf(iXnum = 1, 8, 10)))
                rNewReg.Item("NrPontoCol3") = iCont + (2 * IIf(iXnum = 0, 12, IIf(iXnum = 1, 8, 10)))
                rNewReg.Item("NrPontoCol4") = iCont + (3 * IIf(iXnum = 0, 12, IIf(iXnum = 1, 8, 10)))

            ElseIf iXnum > 1 Then


                rNewReg.Item("NrPontoCol2") = iCont + (1 * IIf(iXnum = 0, 12, IIf(iXnum = 1, 8, 10)))
                rNewReg.Item("NrPontoCol3") = iCont + (2 * IIf(iXnum = 0, 12, IIf(iXnum = 1, 8, 10)))

            End If
            dtContagemPontoVolei.Rows.Add(rNewReg)

        Next

        Return dtContagemPontoVolei


    End Function

    ''' <summary>
    ''' Points are credited to every team that shares the given team's CODFILIADO. The affiliate is
    ''' therefore read first, and LimpaVar clears the loaded team before the same object lists all
    ''' teams for the join.
    ''' </summary>
    Private Function CalculaPontosVolei(ByVal iCodTIme As Integer, ByVal iNumEtapa As Integer) As Integer

        Dim CodFilidado As Integer


        Dim AcaoJogo As New csAcaojogo
        Dim Fundamento As New csFundamento
        Dim Atleta As New csAtleta
        Dim time As New csTime
        time.GetDetail(iCodTIme)
        CodFilidado = time.CODFILIADO
        time.LimpaVar()


        Dim sets As List(Of csAcaojogoFields) = AcaoJogo.GetDetail("")
        Dim Fundamento_ As List(Of csFundamentoFields) = Fundamento.GetDetail("")

        ' Sums QTDPONTO of the matching fundamentals for this game and stage, leaving out
        ' fundamental 75. An empty match sums to 0.
        Dim Acao = (From AJ As csAcaojogoFields In sets
                    Join FU As csFundamentoFields In Fundamento_ On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                    Join TI As csTimeFields In time.GetDetail("") On AJ.CODTIME Equals TI.PKCODTIME
                    Where AJ.CODJOGO = __Parametros.CodJogo AndAlso
                          AJ.NUMETAPA = iNumEtapa AndAlso
                          TI.CODFILIADO = CodFilidado AndAlso
                          AJ.CODFUNDAMENTO <> 75
                    Select FU.QTDPONTO)
        ' The opponent's improper requests (75, saved with the requesting team) add one point each beyond the first, as RetornaPontosEtapa.
        Dim Solicitacoes = sets.Where(Function(AJ) AJ.CODFUNDAMENTO = 75 AndAlso AJ.NUMETAPA = iNumEtapa AndAlso AJ.CODTIME <> iCodTIme).Count()

        ' Zero or one request adds nothing, and three requests add 2.
        Return Acao.Sum() + Math.Max(Solicitacoes - 1, 0)

    End Function


End Module
