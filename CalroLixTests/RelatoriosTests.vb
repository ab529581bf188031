' Tests that the report builders and PDF exports in MRelatoriosBasquete return the expected rows
' for small games built in a fresh database. CriaJogo inserts one finished game (competition, two
' teams, four athletes, referee, coaches) and then runs any extra SQL the test passes. Acao builds
' one ACAO_JOGO insert whose clock and inclusion timestamps are derived from the period and
' second, and FundBasquete adds the basketball scoring and foul types. Each test first calls
' CriaJogo for a sport code, then checks named columns of the tables the report methods return.
' TextoPdf reads back each exported file, then deletes it.
Imports System.IO
Imports CalroLix
Imports GALRANIA.Tools
Imports Xunit

''' <summary>Reports and PDF exports (MRelatoriosBasquete) on a game database with known actions.</summary>
Public Class RelatoriosTests

    ''' <summary>
    ''' Game 1 of sport iModalidade: Alfa (10: #4 Ana starter captain, #5 Bia) x Beta (20: #7 Caio
    ''' starter, #8 Davi), referee Rui (priority 1), coaches Tito (Alfa) and Lia (Beta), finished.
    ''' </summary>
    Private Sub CriaJogo(ByVal iModalidade As Integer, ByVal ParamArray sComandos() As String)
        GameDb.Criar()
        ' The report calls below take no game or team arguments, so these fields must point at
        ' game 1 and teams 10 and 20, the keys the inserted rows use.
        __Parametros.CodJogo = 1 : __Parametros.CodModalidade = iModalidade
        __Parametros.CodEquipeA = 10 : __Parametros.CodEquipeB = 20 : __Parametros.CodFederacao = 1
        ' The finished game has a stored score of 5 x 3 and COD_TIME_SAIDA 20. The football and
        ' futsal tests expect other scores, so those scores must come from the actions and not
        ' from these columns.
        Dim sBase As String() = {
            "INSERT INTO COMPETICAO (COD_COMPETICAO, NOM_COMPETICAO, QTD_PERIODOS, QTD_TEMPO_PERIODO, QTD_TEMPO_PRORROGACAO) VALUES (1, 'Copa Teste', 4, 600, 300)",
            "INSERT INTO JOGO (COD_JOGO, COD_COMPETICAO, NUM_JOGO, COD_EQUIPE_A, COD_EQUIPE_B, COD_FEDERACAO, DAT_JOGO, DAT_TERMINO, QTD_PLACAR_EQUIPE_A, QTD_PLACAR_EQUIPE_B, COD_TIME_SAIDA) VALUES (1, 1, '7', 10, 20, 1, '2026-12-14 19:00:00', '2026-12-14 21:00:00', 5, 3, 20)",
            "INSERT INTO TIME (COD_TIME, NOM_TIME, COD_FILIADO) VALUES (10, 'Alfa', 1), (20, 'Beta', 2)",
            "INSERT INTO ATLETA (COD_ATLETA, NOM_ATLETA, COD_FILIADO, COD_REGISTRO_CBB) VALUES (1, 'Ana', 1, 'R1'), (2, 'Bia', 1, 'R2'), (3, 'Caio', 2, 'R3'), (4, 'Davi', 2, 'R4')",
            "INSERT INTO ESCALACAO_JOGO (COD_JOGO, COD_ATLETA, NUM_CAMISA, COD_TIME, IND_TITULAR_ENTRADA, IND_CAPITAO) VALUES (1, 1, 4, 10, 1, 1), (1, 2, 5, 10, 0, 0), (1, 3, 7, 20, 1, 0), (1, 4, 8, 20, 0, 0)",
            "INSERT OR IGNORE INTO FUNCAO_OFICIAL (COD_FUNCAO_OFICIAL, NOM_FUNCAO_OFICIAL, NUM_PRIORIDADE_OFICIAL) VALUES (1, 'ÁRBITRO PRINCIPAL', 1)",
            "INSERT INTO OFICIAL (COD_OFICIAL, NOM_OFICIAL) VALUES (1, 'Rui')",
            "INSERT INTO ESCALA_ARBITRAGEM (COD_ESCALA_ARBITRAGEM, COD_JOGO) VALUES (1, 1)",
            "INSERT INTO ESCALA_OFICIAL (COD_OFICIAL, COD_ESCALA_ARBITRAGEM, COD_FUNCAO_OFICIAL) VALUES (1, 1, 1)",
            "INSERT OR IGNORE INTO FUNCAO_TECNICA (COD_FUNCAO_TECNICA, NOM_FUNCAO_TECNICA, IND_TECNICO) VALUES (1, 'TÉCNICO', 1)",
            "INSERT INTO PROFISSIONAL_FILIADO (COD_PROFISSIONAL_FILIADO, NOM_PROFISSIONAL_FILIADO) VALUES (1, 'Tito'), (2, 'Lia')",
            "INSERT INTO ESCALACAO_PROFISSIONAL (COD_JOGO, COD_PROFISSIONAL_FILIADO, COD_FUNCAO_TECNICA, COD_TIME) VALUES (1, 1, 1, 10), (1, 2, 1, 20)"}
        ' The base rows go in first, so caller commands can UPDATE them, as the tests do for
        ' DAT_TERMINO, IND_LIBERO, QTD_PERIODOS and NUM_ETAPA.
        For Each sSql As String In sBase.Concat(sComandos)
            Executar(sSql)
        Next
    End Sub

    ''' <summary>An action: fundamento, period, athlete (0 = none), team, clock second, order.</summary>
    Private Function Acao(ByVal iFund As Integer, ByVal iEtapa As Integer, ByVal iAtleta As Integer, ByVal iTime As Integer, ByVal iSeg As Integer, Optional ByVal sProcesso As String = "") As String
        ' Both QTD_TEMPO_JOGO and NUM_SEQUENCIA get iSeg. The clock time is minutes = (iSeg \ 60)
        ' Mod 60 and seconds = iSeg Mod 60. The inclusion minute is 10 + period × 10 + (iSeg \ 60)
        ' Mod 10, so later periods are inserted later. Example: period 2 at 70 s gives a clock of
        ' 00:01:10 and an inclusion time of 19:31:10.
        Return String.Format("INSERT INTO ACAO_JOGO (COD_FUNDAMENTO, COD_JOGO, NUM_ETAPA, COD_ATLETA, COD_TIME, QTD_TEMPO_JOGO, NUM_SEQUENCIA, DAT_TEMPO_CORRIDO, DAT_CTR_INCLUSAO, NOM_CTR_PROCESSO, COD_PROFISSIONAL_FILIADO) VALUES ({0}, 1, {1}, {2}, {3}, {4}, {4}, '2026-12-14 00:{5:00}:{6:00}', '2026-12-14 19:{7:00}:{6:00}', '{8}', 0)",
                             iFund, iEtapa, iAtleta, iTime, iSeg, iSeg \ 60 Mod 60, iSeg Mod 60, 10 + iEtapa * 10 + iSeg \ 60 Mod 10, sProcesso)
    End Function

    ''' <summary>
    ''' INSERT OR IGNORE leaves any existing fundamento rows as they are. QTD_PONTO gives 2 and 3
    ''' points for the shots, and IND_FALTA marks type 4 as a foul.
    ''' </summary>
    Private Const FundBasquete As String = "INSERT OR IGNORE INTO FUNDAMENTO (COD_FUNDAMENTO, NOM_FUNDAMENTO, SGL_FUNDAMENTO, IND_FALTA, IND_PONTO, QTD_PONTO) VALUES (2, 'ARREMESSO 2 PONTOS', 'A2', 0, 1, 2), (3, 'ARREMESSO 3 PONTOS', 'A3', 0, 1, 3), (4, 'FALTA PESSOAL', 'P', 1, 0, 0)"

    ''' <summary>
    ''' Alfa scores 2 in period 1 and 3 in period 2, Beta 3 in period 2; Ana fouls in period 1; Beta
    ''' calls a time-out. Baskets and fouls carry no team, as the basketball screen saves them.
    ''' </summary>
    Private Sub CriaJogoBasquete()
        ' The actions have COD_TIME 0, so each team's totals must come from the athlete's lineup.
        ' Alfa gets 2 (period 1) + 3 (period 2) = 5 and Beta gets 3. The time-out is Beta's, in
        ' period 3 at 04:10.
        CriaJogo(1, FundBasquete, Acao(2, 1, 1, 0, 30), Acao(4, 1, 1, 0, 40), Acao(3, 2, 2, 0, 50), Acao(3, 2, 3, 0, 70),
                 "INSERT INTO PEDIDO_TEMPO (COD_JOGO, COD_TIME, NUM_ETAPA, DAT_TEMPO_JOGO, QTD_PLACAR_EQUIPE_A, QTD_PLACAR_EQUIPE_B) VALUES (1, 20, 3, '2026-12-14 00:04:10', 5, 3)")
    End Sub

    <Fact>
    Public Sub SumulaDoBasqueteMarcaOProtestoDaEquipe()
        CriaJogoBasquete()
        ' Only team 20 protests, so side B is True and side A is False.
        Executar("INSERT INTO PROTESTO_JOGO (COD_JOGO, COD_TIME, DSC_PROTESTO) VALUES (1, 20, 'protesto')")
        Assert.Equal(False, MRelatoriosBasquete.montarEquipeBasquete("A").Rows(0)("PossuiProtesto"))
        Assert.Equal(True, MRelatoriosBasquete.montarEquipeBasquete("B").Rows(0)("PossuiProtesto"))
    End Sub

    <Fact>
    Public Sub LanceALanceTrazOPlacarAposCadaLance()
        ' The entries are sorted as strings, so the assertions do not depend on the order of the
        ' report's rows.
        Dim Placares = Function() MRelatoriosBasquete.montarLanceALance().Rows.Cast(Of DataRow)().Select(Function(r) r("Tempo") & " " & r("Placar")).OrderBy(Function(x) x)
        ' Basketball: the clock counts down (seconds left); Caio's basket in period 2 comes after Ana's in period 1.
        CriaJogo(1, FundBasquete, Acao(2, 1, 1, 0, 598), Acao(3, 2, 3, 0, 590))
        ' Seconds are shown as given: 598 → 09:58 and 590 → 09:50. The running score moves from 2
        ' x 0 to 2 x 3 once period 2 follows period 1.
        Assert.Equal({"P1 - 09:58 2 x 0", "P2 - 09:50 2 x 3"}, Placares())
        ' Futsal: the clock counts up; an own goal (53) scores for the other team.
        CriaJogo(3, Acao(46, 1, 1, 10, 100), Acao(53, 1, 3, 20, 200), Acao(46, 2, 3, 20, 50))
        ' The own goal by team 20 at 200 s raises Alfa to 2, shown as 03:20. Beta's later goal at
        ' 50 s in period 2 gives 2 x 1.
        Assert.Equal({"P1 - 01:40 1 x 0", "P1 - 03:20 2 x 0", "P2 - 00:50 2 x 1"}, Placares())
    End Sub

    <Fact>
    Public Sub SumulaEResumoDoBasqueteTrazemOsPontosPorPeriodoJogadoresFaltasETempos()
        CriaJogoBasquete()

        Dim pp As DataRow = MRelatoriosBasquete.montarPontuacaoPeriodo().Rows(0)
        ' Home is side A (Alfa): 2, 3 and a total of 5. Visitor is Beta: 0, 3 and 3.
        Assert.Equal({2, 3, 5, 0, 3, 3}, {pp("EquipeCasaP1"), pp("EquipeCasaP2"), pp("EquipeCasaT"), pp("EquipeVisitanteP1"), pp("EquipeVisitanteP2"), pp("EquipeVisitanteT")}.Select(Function(v) CInt(v)))

        Dim jog As DataTable = MRelatoriosBasquete.montarAtletasEquipeBasquete("A")
        Assert.Equal({"Ana", "Bia"}, jog.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("NmJogador"))))
        ' For shirt 4: 2 points in period 1, none in period 2, one foul, whose letter is the
        ' fundamento's SGL "P", in period 1, and starter flag set.
        Assert.Equal({2, 0, 2, 1, "P", 1, True}, {jog.Rows(0)("NrPontosP1"), jog.Rows(0)("NrPontosP2"), jog.Rows(0)("NrPontosTotal"), jog.Rows(0)("NrFaltas"), jog.Rows(0)("Falta1"), jog.Rows(0)("PeriodoFalta1"), jog.Rows(0)("EhTitular")})

        Dim eqA As DataRow = MRelatoriosBasquete.montarEquipeBasquete("A").Rows(0)
        Dim eqB As DataRow = MRelatoriosBasquete.montarEquipeBasquete("B").Rows(0)
        ' "X" in FltP11 marks Alfa's team foul in period 1, together with the team name and the
        ' coach from ESCALACAO_PROFISSIONAL.
        Assert.Equal({"Alfa", "Tito", "X"}, {eqA("NmEquipe"), eqA("Tecnico"), eqA("FltP11")})
        ' The time-out at 00:04:10 in period 3 shows as minute "04" and period "3" in Beta's first
        ' time-out slot.
        Assert.Equal({"04", "3"}, {CStr(eqB("Tmp21")), CStr(eqB("PerTmp21"))})

        Dim pontos As DataSet = MRelatoriosBasquete.montarContagemPontosBasquete("A")
        ' One row per point up to Alfa's 5. The shirt number appears on the row a basket reaches
        ' (2 for #4, 5 for #5), and every other row shows "-".
        Assert.Equal({"-", "4", "-", "-", "5"}, pontos.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("NrCamisa"))))

        Dim cab As DataRow = MRelatoriosBasquete.montarCabecalhoJogo(80, 80).Rows(0)
        Assert.Equal({"Alfa", "Beta", "Copa Teste", "Rui", "14/12/2026"}, {cab("NmEquipeCasa"), cab("NmEquipeVisitante"), cab("NmCampeonato"), cab("ArbitroPrincipal"), cab("DtJogo")})

        ' The bench row holds the role name and then the person's name.
        Assert.Equal("TÉCNICO|Lia", String.Join("|", MRelatoriosBasquete.montarComponenteBancoBasquete("B").Rows(0).ItemArray))
        ' There are five rows, one more than this game's four ACAO_JOGO rows.
        Assert.Equal(5, MRelatoriosBasquete.montarLanceALance().Rows.Count)
    End Sub

    <Fact>
    Public Sub PontosDeDuasProrrogacoesSomamNaColunaExtra()
        ' The UPDATE shifts the actions into periods 5 and 6, past the competition's four periods.
        ' Both overtimes then add into the PE column: Alfa 2 + 3 = 5, Beta 2.
        CriaJogo(1, FundBasquete, Acao(2, 1, 1, 0, 30), Acao(3, 2, 1, 0, 40), Acao(2, 2, 3, 0, 50), "UPDATE ACAO_JOGO SET NUM_ETAPA = NUM_ETAPA + 4")
        Dim pp As DataRow = MRelatoriosBasquete.montarPontuacaoPeriodo().Rows(0)
        Assert.Equal({5, 2}, {CInt(pp("EquipeCasaPE")), CInt(pp("EquipeVisitantePE"))})
    End Sub

    <Fact>
    Public Sub ControleDoLiberoTrazOsNumerosDosLiberos()
        ' Athletes 2 and 4 are the liberos, so the expected numbers are their shirts, 5 (A) and 8
        ' (B).
        CriaJogo(4, "UPDATE ESCALACAO_JOGO SET IND_LIBERO = 1 WHERE COD_ATLETA IN (2, 4)")
        Dim r As DataRow = MRelatoriosBasquete.montaSiglasSetsLibero().Rows(0)
        Assert.Equal({"5", "8"}, {CStr(r("NrA")), CStr(r("NrB"))})
    End Sub

    <Fact>
    Public Sub SumulaDeFutebolEFutebol7TrazemEscalacaoSubstituicoesArbitrosEFaltas()
        ' One goal by team 20 in period 1, one individual foul by athlete 1 in period 2, and one
        ' collective foul with no athlete (0) for team 10, plus one substitution in period 2.
        CriaJogo(7, "INSERT OR IGNORE INTO FUNDAMENTO (COD_FUNDAMENTO, NOM_FUNDAMENTO, SGL_FUNDAMENTO, IND_FALTA, IND_PONTO, QTD_PONTO) VALUES (82, 'GOL', 'G', 0, 1, 1), (83, 'FALTA INDIVIDUAL', 'FI', 1, 0, 0), (84, 'FALTA COLETIVA', 'FC', 1, 0, 0)",
                 Acao(82, 1, 3, 20, 125), Acao(83, 2, 1, 10, 200), Acao(84, 2, 0, 10, 210),
                 "INSERT INTO SUBSTITUICAO (COD_JOGO, COD_ATLETA_ENTRADA, COD_ATLETA_SAIDA, NUM_ETAPA, DAT_TEMPO_CORRIDO) VALUES (1, 2, 1, 2, '2026-12-14 00:12:00')")

        ' True returns only the starter (shirt 4) of side A, and False only the reserve of side B.
        Assert.Equal("Ana", MRelatoriosBasquete.montaAtletasFutebol("A", True).Rows.Cast(Of DataRow).Single()("NmJogador"))
        Assert.Equal("Davi", MRelatoriosBasquete.montaAtletasFutebol("B", False).Rows.Cast(Of DataRow).Single()("NmJogador"))
        Dim subs As DataRow = MRelatoriosBasquete.montaSubsFutebol().Rows.Cast(Of DataRow).Single()
        ' The substitution shows as "shirt - name" for both players, the team found from the
        ' athletes, "2T" for period 2, and the time part of DAT_TEMPO_CORRIDO.
        Assert.Equal({"5 - Bia", "4 - Ana", "Alfa", "2T", "12:00"}, {subs("Entrou"), subs("Saiu"), subs("Time"), subs("Etapa"), subs("Tempo")})
        Assert.Equal("Rui", MRelatoriosBasquete.montaArbitragemFutebol().Rows(0)("nomArbitro"))
        Assert.Equal({"Tito", "Lia"}, {MRelatoriosBasquete.montaComissaoFutebol().Rows(0)("tecnicoMandante"), MRelatoriosBasquete.montaComissaoFutebol().Rows(0)("tecnicoVisitante")})
        Assert.Equal("Ana", MRelatoriosBasquete.montaFaltaIndividual().Rows.Cast(Of DataRow).Single()("Atleta"))
        ' The one collective foul is team 10's, so True (home) has one row and False (visitor) has
        ' none.
        Assert.Single(MRelatoriosBasquete.montaFaltaColetiva(True).Rows.Cast(Of DataRow))
        Assert.Empty(MRelatoriosBasquete.montaFaltaColetiva(False).Rows.Cast(Of DataRow))
        Assert.Equal("Lia", MRelatoriosBasquete.montaComissaoFut7(False).Rows(0)("NOM_COMISSAO"))
        ' The stored JOGO score of 5 x 3 is not used: the only goal action is Beta's, so the
        ' result reads 0 x 1.
        Assert.Equal("Alfa 0 x 1 Beta", MRelatoriosBasquete.montaPontuacaoFutebol().Rows(0)("dscResultadoFinal"))
    End Sub

    <Fact>
    Public Sub SancoesDoVoleiInfoDoFutsalDisputaFinalEBorderoTrazemOsDadosDoJogo()
        ' One sanction row for team 20 in set 2 with a score of 10:12, and three frmSeteMetros
        ' actions: athletes 1 and 2 for Alfa with fundamento 46, and athlete 3 for Beta with 47.
        CriaJogo(4, "INSERT OR IGNORE INTO FUNDAMENTO (COD_FUNDAMENTO, NOM_FUNDAMENTO, SGL_FUNDAMENTO, IND_FALTA, IND_PONTO, QTD_PONTO) VALUES (52, 'ADVERTÊNCIA', 'A', 1, 0, 0), (46, 'GOL', 'G', 0, 1, 1), (47, 'PÊNALTI PERDIDO', 'PP', 0, 0, 0)",
                 "INSERT INTO ACAO_JOGO (COD_FUNDAMENTO, COD_JOGO, NUM_ETAPA, COD_ATLETA, COD_TIME, QTD_PLACAR_EQUIPE_A, QTD_PLACAR_EQUIPE_B) VALUES (52, 1, 2, 3, 20, 10, 12)",
                 Acao(46, 2, 1, 10, 1, "frmSeteMetros"), Acao(47, 2, 3, 20, 2, "frmSeteMetros"), Acao(46, 2, 2, 10, 3, "frmSeteMetros"),
                 "INSERT INTO BORDERO (COD_JOGO, QTD_CADEIRA, VLR_CADEIRA, VLR_TOTAL_BRUTO, COD_OFICIAL) VALUES (1, 10, 20.00, 200.00, 1)")

        Dim s As DataRow = MRelatoriosBasquete.montarSancoes().Rows.Cast(Of DataRow).Single()
        ' The sanction maps to side "B", set "2", the score "A:B", and the athlete's shirt (7)
        ' under IndA.
        Assert.Equal({"B", "2", "10:12", "7"}, {CStr(s("SglTime")), CStr(s("NumSet")), CStr(s("DscPlacar")), CStr(s("IndA"))})

        Dim infoB As DataRow = MRelatoriosBasquete.InfoFutsal("B").Rows(0)
        ' IndSaida is True for side B because JOGO.COD_TIME_SAIDA is 20.
        Assert.Equal({True, "Lia"}, {infoB("IndSaida"), infoB("NmTecnico")})
        ' The captain comes from IND_CAPITAO in the lineup.
        Assert.Equal("Ana", MRelatoriosBasquete.InfoFutsal("A").Rows(0)("NmCapitao"))

        Dim ds As DataSet = MRelatoriosBasquete.montarSeteMetros()
        Assert.Equal({"4", "5"}, ds.Tables("TIMEA").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Num"))))
        ' Only Alfa's two type-46 throws count, so the shoot-out stands 2 x 0 and Beta's type-47
        ' action adds nothing.
        Assert.Equal({"2", "0", "Alfa"}, {ds.Tables("DADOS").Rows(0)("PlacarA"), ds.Tables("DADOS").Rows(0)("PlacarB"), ds.Tables("DADOS").Rows(0)("TimeA")})

        Dim b As DataRow = MRelatoriosBasquete.montarBordero().Rows.Cast(Of DataRow).Single()
        ' The invariant culture keeps "200.00" independent of the machine's decimal separator. The
        ' representative is the official linked by BORDERO.COD_OFICIAL.
        Assert.Equal({"10", "200.00", "Rui"}, {CStr(b("QuantidadeCadeira")), CDec(b("ValorTotalBruto")).ToString("0.00", Globalization.CultureInfo.InvariantCulture), CStr(b("RepresentanteFederacao"))})
    End Sub

    ''' <summary>The PDF's text (the stand-in writes it uncompressed).</summary>
    Private Function TextoPdf(ByVal sArquivo As String) As String
        ' The file name is passed as the failure message, so a missing export names the path it
        ' expected.
        Assert.True(File.Exists(sArquivo), sArquivo)
        ' Code page 28591 (ISO-8859-1) maps every byte to one character, so binary PDF content
        ' decodes without errors.
        Dim sTexto As String = Text.Encoding.GetEncoding(28591).GetString(File.ReadAllBytes(sArquivo))
        ' The file is deleted before the header check, so a failed check still leaves no file
        ' behind.
        File.Delete(sArquivo)
        Assert.StartsWith("%PDF", sTexto)
        Return sTexto
    End Function

    <Fact>
    Public Sub ExportacoesGravamPdfsComOsDadosDoJogo()
        CriaJogoBasquete()
        Assert.Contains("NmEquipeCasa: Alfa", TextoPdf(MRelatoriosBasquete.ExportarSumula()))
        Assert.Contains("NmJogador: Ana", TextoPdf(MRelatoriosBasquete.ExportarResumo(80, 80)))
        Assert.Contains("AcaoEquipeCasa: ARREMESSO 2 PONTOS", TextoPdf(MRelatoriosBasquete.ExportarLance(80, 80)))
        Assert.Contains("NmCampeonato: Copa Teste", TextoPdf(MRelatoriosBasquete.ExportarBordero(80, 80)))
        Assert.Contains("TimeA: Alfa", TextoPdf(MRelatoriosBasquete.ExportarDisputaFinal(80, 80)))
        Assert.Contains("NmEquipeCasa: Alfa", TextoPdf(MRelatoriosBasquete.ExportaControleLibero(80, 80)))

        ' Football 7 exports its own súmula (collective fouls, staff lists).
        CriaJogo(7, "INSERT OR IGNORE INTO FUNDAMENTO (COD_FUNDAMENTO, NOM_FUNDAMENTO, SGL_FUNDAMENTO, IND_FALTA) VALUES (84, 'FALTA COLETIVA', 'FC', 1)", Acao(84, 1, 1, 10, 60))
        Dim sSumula As String = TextoPdf(MRelatoriosBasquete.ExportarSumula())
        ' PDF literal strings escape parentheses with a backslash, so the search text includes the
        ' backslashes as they appear in the file.
        Assert.Contains("DsColetivaMandante \(1 linha\)", sSumula)
        Assert.Contains("NOM_COMISSAO: Tito", sSumula)
    End Sub

    <Fact>
    Public Sub SubstituicoesDoFutebolSemAsLinhasDosTitulares()
        ' Rows whose leaving athlete is 0 mark starters entering at kick-off, so only the period-2
        ' swap is expected.
        CriaJogo(5, "INSERT INTO SUBSTITUICAO (COD_JOGO, COD_ATLETA_ENTRADA, COD_ATLETA_SAIDA, NUM_ETAPA, DAT_TEMPO_CORRIDO) VALUES (1, 1, 0, 1, '2026-12-14 00:00:00'), (1, 3, 0, 1, '2026-12-14 00:00:00'), (1, 2, 1, 2, '2026-12-14 00:12:00')")
        Assert.Equal("5 - Bia", MRelatoriosBasquete.montaSubsFutebol().Rows.Cast(Of DataRow).Single()("Entrou"))
    End Sub

    <Fact>
    Public Sub JogadoresDoHandebolEDoFutsalComSuasContagens()
        ' The builder's result is cast to DataTable. Each of the first two rows is joined as
        ' name|shirt|goals|warnings|two-minute suspensions.
        Dim fLinhas = Function(sEquipe As String) CType(MRelatoriosBasquete.montarAtletasEquipe(sEquipe), DataTable).Rows.Cast(Of DataRow).Take(2).Select(Function(r) String.Join("|", r("NmJogador"), r("NrCamisa"), r("NrGols"), r("NrAdvertencia"), r("Nr2Minutos")))
        ' The shoot-out's throws (frmSeteMetros) are not the match's goals.
        CriaJogo(2, Acao(34, 1, 1, 10, 30), Acao(35, 1, 1, 10, 40), Acao(37, 1, 2, 10, 50), Acao(38, 2, 2, 10, 60), Acao(35, 4, 1, 10, 1, "frmSeteMetros"))
        ' Shirt 4's two in-match actions give 2 goals, while its period-4 frmSeteMetros action is
        ' not counted. Shirt 5 has one warning and one suspension.
        Assert.Equal({"Ana|4|2|0|0", "Bia|5|0|1|1"}, fLinhas("A"))
        ' Futsal: goal (46) and yellow card (41).
        CriaJogo(3, Acao(46, 1, 3, 20, 30), Acao(41, 1, 4, 20, 40), Acao(46, 2, 3, 20, 1, "frmSeteMetros"))
        Assert.Equal({"Caio|7|1|0|0", "Davi|8|0|1|0"}, fLinhas("B"))
    End Sub

    <Fact>
    Public Sub GolsDoFutsalPorEquipeComOGolContraParaAOutra()
        ' The shoot-out's kicks (frmSeteMetros) are not the match's goals.
        CriaJogo(3, Acao(46, 1, 1, 10, 30), Acao(53, 1, 3, 20, 90), Acao(46, 2, 4, 20, 60), Acao(46, 2, 2, 10, 1, "frmSeteMetros"))
        ' Each slot reads "mm:ss-shirt". The own goal by shirt 7 at 90 s is Alfa's second goal,
        ' and the unused third slot shows "-". The shoot-out goal is not listed.
        Assert.Equal({"00:30-4", "01:30-7", "-"}, {"HrGol1", "HrGol2", "HrGol3"}.Select(Function(c) CStr(MRelatoriosBasquete.GolsFutsal("A").Rows(0)(c))))
        ' Beta's period-2 goal at 60 s is placed after the 600 s first period: 600 + 60 = 660 →
        ' 11:00.
        Assert.Equal({"11:00-8", "-"}, {"HrGol1", "HrGol2"}.Select(Function(c) CStr(MRelatoriosBasquete.GolsFutsal("B").Rows(0)(c))))
        ' A goal 30 s into the first extra period comes after the two 600 s periods only.
        CriaJogo(3, "UPDATE COMPETICAO SET QTD_PERIODOS = 2", Acao(46, 3, 1, 10, 30))
        ' With two regulation periods, a goal 30 s into period 3 is 2 × 600 + 30 = 1230 → 20:30.
        ' No extra-period length is added before it.
        Assert.Equal("20:30-4", MRelatoriosBasquete.GolsFutsal("A").Rows(0)("HrGol1"))
    End Sub

    <Fact>
    Public Sub ResultadoDoFutsalEmAndamentoDaOGolContraAOutraEquipe()
        ' Unfinished: the score comes from the actions, and Caio's own goal (53) is Alfa's.
        CriaJogo(3, "UPDATE JOGO SET DAT_TERMINO = NULL", Acao(46, 1, 1, 10, 30), Acao(53, 1, 3, 20, 90))
        ' With DAT_TERMINO null, the expected 2 x 0 counts the goal and the own goal instead of
        ' the stored 5 x 3.
        Dim r As DataRow = MRelatoriosBasquete.montarResultadoJogo().Rows(0)
        Assert.Equal({2, 0}, {CInt(r("NrPlacarEquipeCasa")), CInt(r("NrPlacarEquipeVisitante"))})
    End Sub

    <Fact>
    Public Sub SeteMetrosDoHandebolSemOsDaDisputa()
        CriaJogo(2, Acao(36, 1, 1, 10, 30), Acao(35, 2, 3, 20, 40), Acao(35, 2, 1, 10, 1, "frmSeteMetros"), Acao(36, 2, 2, 10, 2, "frmSeteMetros"), Acao(35, 2, 3, 20, 3, "frmSeteMetros"))
        Dim a As DataRow = MRelatoriosBasquete.montarEquipe("A").Rows(0), b As DataRow = MRelatoriosBasquete.montarEquipe("B").Rows(0)
        ' Only the two in-match actions count, one for each team. The three frmSeteMetros rows
        ' change nothing, leaving 1 attempt and 0 successes for A and 1 and 1 for B.
        Assert.Equal({1, 0, 1, 1}, {a("Nr7Metros"), a("Nr7Certo"), b("Nr7Metros"), b("Nr7Certo")}.Select(Function(v) CInt(v)))
    End Sub

    <Fact>
    Public Sub TemposDoHandebolComDoisNoPrimeiroEUmNosUltimosCincoMinutos()
        ' Periods of 600 s: the second-period time-out at 06:00 falls in the last five minutes.
        Dim fPedido = Function(iEtapa As Integer, sHora As String) String.Format("INSERT INTO PEDIDO_TEMPO (COD_JOGO, COD_TIME, NUM_ETAPA, DAT_TEMPO_JOGO) VALUES (1, 10, {0}, date('now', 'localtime') || ' 00:{1}')", iEtapa, sHora)
        ' SQLite's date('now', 'localtime') supplies today's date, so only the time part of
        ' DAT_TEMPO_JOGO matters to the report.
        CriaJogo(2, fPedido(1, "02:00"), fPedido(1, "04:00"), fPedido(2, "06:00"))
        Dim a As DataRow = MRelatoriosBasquete.montarEquipe("A").Rows(0)
        ' The three time-outs land in Tempo1 to Tempo3 in order, keeping the time text as stored.
        Assert.Equal({"02:00", "04:00", "06:00"}, {a("Tempo1"), a("Tempo2"), a("Tempo3")})
    End Sub

    <Fact>
    Public Sub SumulaDoVoleiMarcaSetsNaoJogadosEPreencheSaquesEComissao()
        ' Only set 1 has an ETAPA row. The serve action names athlete 1 through COD_ATLETA_SAQUE,
        ' and roles 2 to 4 are staffed for team 10.
        CriaJogo(4, "INSERT INTO ETAPA (COD_JOGO, NUM_ETAPA, COD_TIME_ESQUERDA, COD_TIME_DIREITA, COD_TIME_SAQUE, COD_TIME_A, COD_TIME_B, DAT_INICIO, DAT_FIM) VALUES (1, 1, 10, 20, 10, 10, 20, '2026-12-14 19:05:00', '2026-12-14 19:30:00')",
                 "INSERT INTO ACAO_JOGO (COD_FUNDAMENTO, COD_JOGO, NUM_ETAPA, COD_TIME, COD_ATLETA_SAQUE, QTD_PLACAR_EQUIPE_A, QTD_PLACAR_EQUIPE_B, DAT_CTR_INCLUSAO) VALUES (48, 1, 1, 10, 1, 1, 0, '2026-12-14 19:06:00')",
                 "INSERT INTO ESCALACAO_PROFISSIONAL (COD_JOGO, COD_PROFISSIONAL_FILIADO, COD_FUNCAO_TECNICA, COD_TIME) VALUES (1, 1, 2, 10), (1, 1, 3, 10), (1, 1, 4, 10)")
        Dim cab As DataRow = MRelatoriosBasquete.CabecalhoSetsVolei().Rows(0)
        ' Set 1's start shows as hours:minutes, and sets with no ETAPA row show "N/D" for both
        ' start and end.
        Assert.Equal({"19:05", "N/D", "N/D"}, {cab("HrInicio1"), cab("HrInicio2"), cab("HrFim4")})
        ' Set 1 of four rows: the serve row and rows 2 to 4.
        Assert.Equal({1, 2, 3, 4}, CType(MRelatoriosBasquete.montaPontosSaque("A", 1), DataTable).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("NrIndex"))))
        ' Four roles staffed: the staff list still has its five rows.
        Assert.Equal({1, 2, 3, 4, 5}, CType(MRelatoriosBasquete.montaComissaoTecnicaVolei(), DataTable).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("NrIndex"))))
    End Sub

    <Fact>
    Public Sub SumulaDoVoleiNaoDaOSetEmpatadoANenhumaEquipe()
        ' Viewed during set 3, level at 1-1, after Alfa won set 1 and Beta set 2.
        Dim fEtapa = Function(i As Integer) String.Format("INSERT INTO ETAPA (COD_JOGO, NUM_ETAPA, COD_TIME_ESQUERDA, COD_TIME_DIREITA, COD_TIME_A, COD_TIME_B, DAT_INICIO) VALUES (1, {0}, 10, 20, 10, 20, '2026-12-14 19:{0}0:00')", i)
        ' The game is unfinished. Set 1 has one point for Alfa, set 2 one for Beta, and set 3 one
        ' point each, all with no athlete.
        CriaJogo(4, "UPDATE JOGO SET DAT_TERMINO = NULL", fEtapa(1), fEtapa(2), fEtapa(3),
                 Acao(48, 1, 0, 10, 10), Acao(48, 2, 0, 20, 10), Acao(48, 3, 0, 10, 10), Acao(48, 3, 0, 20, 20))
        Dim oSet As DataRow = MRelatoriosBasquete.montaResultadosSets().Rows(2)
        ' The level third set (Rows(2)) credits a win to neither side.
        Assert.Equal({"0", "0"}, {CStr(oSet("VitoriaA")), CStr(oSet("VitoriaB"))})
        Dim oHorario As DataRow = MRelatoriosBasquete.montaHorariosVolei().Rows(0)
        ' dscPlacar counts sets won (1:1), and no winner is named while the game is level.
        Assert.Equal({"1:1", ""}, {CStr(oHorario("dscPlacar")), oHorario("NmVencedor").ToString()})
    End Sub

End Class
