' Builds the data tables and data sets behind the game reports: a common header and ticket-revenue
' row, basketball rosters, bench, team box and running score, volleyball sanctions, the futsal
' team box and the shoot-out. Each builder reads the current game from __Parametros.CodJogo and
' loads whole entity lists through GetDetail. It then filters, joins and orders them in memory
' with LINQ and copies the values into rows of tables made by the createTable functions. The
' private helpers under "Dados comuns" are shared by the builders: CodTimeDaSigla maps the side
' letter to a team code, ComissaoDoTime and OficiaisDoJogo gather people with their signatures,
' ImagemOuNulo resizes images or yields DBNull, and PreencheLogosPatrocinio fills the sponsor
' slots. No module state is kept between calls, so the builders can be called in any order.
Imports GALRANIA.Dados

Partial Public Module MRelatoriosBasquete

#Region "Dados comuns"

    ''' <summary>Team A's code for "A" (any case), team B's for anything else, from the current game.</summary>
    Private Function CodTimeDaSigla(ByVal sSigla As String) As Integer
        Dim oJogo As New csJogo
        oJogo.GetDetail(__Parametros.CodJogo)
        ' Trimming and upper-casing lets " a " count as side A; the game is reloaded on every
        ' call.
        Return If(UCase(Trim(sSigla)) = "A", oJogo.CODEQUIPEA, oJogo.CODEQUIPEB)
    End Function

    ''' <summary>
    ''' The team of an action: its CODTIME, else the team of its athlete (line-up) or of its staff
    ''' member in the current game (baskets and fouls are saved without CODTIME).
    ''' </summary>
    Private Function TimeDaAcao() As Func(Of csAcaojogoFields, Integer)
        ' Grouping by athlete before ToDictionary keeps a duplicated line-up entry from throwing a
        ' duplicate-key error; the first entry's team is used.
        Dim dAtletas As Dictionary(Of Integer, Integer) = New csEscalacaojogo().GetDetail(String.Empty).Where(Function(e) e.CODJOGO = __Parametros.CodJogo).
            GroupBy(Function(e) e.CODATLETA).ToDictionary(Function(g) g.Key, Function(g) g.First().CODTIME)
        Dim dComissao As Dictionary(Of Integer, Integer) = New csEscalacaoprofissional().GetDetail(String.Empty).Where(Function(e) e.CODJOGO = __Parametros.CodJogo).
            GroupBy(Function(e) e.CODPROFISSIONALFILIADO).ToDictionary(Function(g) g.Key, Function(g) g.First().CODTIME)
        ' Both lookups are built once and captured by the returned lambda, so callers can evaluate
        ' it per action without querying again; an action matching none of the three sources
        ' yields 0.
        Return Function(a) If(a.CODTIME <> 0, a.CODTIME, If(dAtletas.ContainsKey(a.CODATLETA), dAtletas(a.CODATLETA),
                                                           If(dComissao.ContainsKey(a.CODPROFISSIONALFILIADO), dComissao(a.CODPROFISSIONALFILIADO), 0)))
    End Function

    ''' <summary>One member of a team's staff in the current game.</summary>
    Private Class MembroComissao
        Public Cod As Integer
        Public Funcao As String
        Public Nome As String
        ''' <summary>
        ''' Taken from the function table; InfoFutsal uses it to find the coach.
        ''' </summary>
        Public IndTecnico As Boolean
        ''' <summary>
        ''' Kept as Object so ImagemOuNulo can test whether it holds a byte array.
        ''' </summary>
        Public Rubrica As Object
    End Class

    ''' <summary>
    ''' Staff of one team in the current game, from three lists: professionals in the line-up, their
    ''' registry and their technical function. A member missing from either joined list is dropped
    ''' by the inner joins. The result is ordered by function code, so every report lists the same
    ''' functions in the same order; a team without staff gives an empty list.
    ''' </summary>
    Private Function ComissaoDoTime(ByVal iCodTime As Integer) As List(Of MembroComissao)
        Return (From EP In New csEscalacaoprofissional().GetDetail(String.Empty)
                Join PF In New csProfissionalfiliado().GetDetail(String.Empty) On EP.CODPROFISSIONALFILIADO Equals PF.PKCODPROFISSIONALFILIADO
                Join FT In New csFuncaotecnica().GetDetail(String.Empty) On EP.CODFUNCAOTECNICA Equals FT.PKCODFUNCAOTECNICA
                Where EP.CODTIME = iCodTime And EP.CODJOGO = __Parametros.CodJogo
                Order By FT.PKCODFUNCAOTECNICA
                Select New MembroComissao With {.Cod = PF.PKCODPROFISSIONALFILIADO, .Funcao = FT.NOMFUNCAOTECNICA, .Nome = PF.NOMPROFISSIONALFILIADO,
                                                .IndTecnico = FT.INDTECNICO, .Rubrica = PF.IMGRUBRICA}).ToList()
    End Function

    ''' <summary>The staff member whose function is sFuncao (accents and case ignored), or Nothing.</summary>
    Private Function MembroPorFuncao(ByVal lComissao As List(Of MembroComissao), ByVal sFuncao As String) As MembroComissao
        ' sFuncao must already be upper-case and unaccented, because only the stored function is
        ' normalised: "TECNICO" matches a stored "Técnico". When several members share a function,
        ' the first in function-code order wins.
        Return lComissao.FirstOrDefault(Function(m) RetiraAcentuacao(m.Funcao).ToUpper() = sFuncao)
    End Function

    ''' <summary>Officials of the current game by NUMPRIORIDADEOFICIAL: (priority, name, signature).</summary>
    Private Function OficiaisDoJogo() As List(Of Tuple(Of Integer, String, Object))
        ' Inner joins link the schedule, its official assignments, the official and the function,
        ' so an assignment whose official or function is missing is left out. CObj types the
        ' signature as Object to match the tuple in the return type. Duplicate priorities are
        ' kept.
        Return (From EA In New csEscalaArbitragem().GetDetail()
                Join EO In New csEscalaoficial().GetDetail() On EA.PKCODESCALAARBITRAGEM Equals EO.CODESCALAARBITRAGEM
                Join OFI In New csOficial().GetDetail() On EO.CODOFICIAL Equals OFI.PKCODOFICIAL
                Join FO In New csFuncaooficial().GetDetail(String.Empty) On EO.CODFUNCAOOFICIAL Equals FO.PKCODFUNCAOOFICIAL
                Where EA.CODJOGO = __Parametros.CodJogo
                Order By FO.NUMPRIORIDADEOFICIAL
                Select Tuple.Create(FO.NUMPRIORIDADEOFICIAL, OFI.NOMOFICIAL, CObj(OFI.IMGRUBRICA))).ToList()
    End Function

    ''' <summary>A signature or logo resized for the report, or DBNull when there is none.</summary>
    Private Function ImagemOuNulo(ByVal oImagem As Object, ByVal dLargura As Double, ByVal dAltura As Double) As Object
        ' Only a non-empty byte array is resized; Nothing, DBNull, an empty array or any other
        ' type gives DBNull.Value, which a DataRow column stores as empty.
        If TypeOf oImagem Is Byte() AndAlso DirectCast(oImagem, Byte()).Length > 0 Then Return redimensionarImagem(DirectCast(oImagem, Byte()), dLargura, dAltura, False)
        Return DBNull.Value
    End Function

    ''' <summary>
    ''' Sponsor logos into LogoPatrocinador1..8 of the row, as montarLanceALance: the competition's
    ''' sponsors shown on the súmula, else the federation's, in NUMORDEM order.
    ''' </summary>
    Private Sub PreencheLogosPatrocinio(ByVal oLinha As DataRow, ByVal iCodCompeticao As Integer)
        Dim lPatrocinio As List(Of csPatrocinioFields) = New csPatrocinio().GetDetail(String.Empty)
        Dim lCompeticao = From PC In New csPatrociniocompeticao().GetDetail(String.Empty) Where PC.CODCOMPETICAO = iCodCompeticao Select PC.CODPATROCINIO
        ' Competition sponsors are tried first; the federation's list below is used only when no
        ' active súmula sponsor is linked to the competition.
        Dim lLogos = (From PA In lPatrocinio Where PA.INDSUMULA And PA.INDATIVO And lCompeticao.Contains(PA.PKCODPATROCINIO) Order By PA.NUMORDEM Select PA.IMGPATROCINADOR).ToList()
        If lLogos.Count = 0 Then
            lLogos = (From PA In lPatrocinio Where PA.INDSUMULA And PA.INDATIVO And PA.CODFEDERACAO = __Parametros.CodFederacao Order By PA.NUMORDEM Select PA.IMGPATROCINADOR).ToList()
        End If
        ' At most eight logos are written, each resized to width 79 and height 72; with three
        ' logos, LogoPatrocinador1 to 3 are set and 4 to 8 are left untouched.
        For i As Integer = 0 To Math.Min(lLogos.Count, 8) - 1
            oLinha("LogoPatrocinador" & (i + 1)) = ImagemOuNulo(lLogos(i), 79, 72)
        Next
    End Sub

#End Region

#Region "Cabeçalho e borderô"

    ''' <summary>
    ''' The one-row header of every report: game, competition, teams, venue, officials by priority
    ''' (1 ArbitroPrincipal, 2 Arbitro1, 3 Arbitro2, 4 Apontador, 5 Cronometrista, 6 Operador24,
    ''' 7 Representante) with their signatures, and sponsor logos; dLogoAltura x dLogoLargura is the
    ''' size of the crests (football).
    ''' </summary>
    Public Function montarCabecalhoJogo(ByVal dLogoAltura As Double, ByVal dLogoLargura As Double) As DataTable
        Dim dt As DataTable = createTableCabecalhoJogo()
        Dim oJogo As New csJogo, oCompeticao As New csCompeticao, oTimeA As New csTime, oTimeB As New csTime
        Dim oLocal As New csLocalcompeticao, oFederacao As New csFederacao
        ' The game must be read first, because every other record below is loaded by a code stored
        ' on it.
        oJogo.GetDetail(__Parametros.CodJogo)
        oCompeticao.GetDetail(oJogo.CODCOMPETICAO)
        oTimeA.GetDetail(oJogo.CODEQUIPEA)
        oTimeB.GetDetail(oJogo.CODEQUIPEB)
        oLocal.GetDetail(oJogo.CODLOCALCOMPETICAO)
        oFederacao.GetDetail(oJogo.CODFEDERACAO)

        Dim dr As DataRow = dt.NewRow
        dr("NmCampeonato") = oCompeticao.NOMCOMPETICAO
        dr("NmFase") = (From F In New csFasecompeticao().GetDetail(String.Empty) Where F.PKCODFASECOMPETICAO = oJogo.CODFASECOMPETICAO Select F.NOMFASECOMPETICAO).FirstOrDefault()
        dr("NmCategoria") = (From C In New csCategoriacompeticao().GetDetail(String.Empty) Where C.PKCODCATEGORIACOMPETICAO = oCompeticao.CODCATEGORIACOMPETICAO Select C.DSCCATEGORIACOMPETICAO).FirstOrDefault()
        ' A team without a registered name falls back to the name typed on the game itself.
        dr("NmEquipeCasa") = If(String.IsNullOrEmpty(oTimeA.NOMTIME), oJogo.NOMEQUIPEA, oTimeA.NOMTIME)
        dr("NmEquipeVisitante") = If(String.IsNullOrEmpty(oTimeB.NOMTIME), oJogo.NOMEQUIPEB, oTimeB.NOMTIME)
        dr("NmFederacao") = If(String.IsNullOrEmpty(oFederacao.NOMFANTASIA), __Parametros.NomFederacao, oFederacao.NOMFANTASIA)
        dr("NmLocalJogo") = oLocal.NOMLOCALCOMPETICAO
        dr("NmCidade") = oLocal.NOMCIDADE
        dr("DtJogo") = oJogo.DATJOGO.ToString("dd/MM/yyyy")
        Dim iNumJogo As Integer
        ' NUMJOGO is text: "12" gives NrJogo 12, while "12A" leaves the column empty.
        If Integer.TryParse(oJogo.NUMJOGO, iNumJogo) Then dr("NrJogo") = iNumJogo
        ' A round of 0 leaves numRodada empty.
        If oJogo.NUMRODADA <> 0 Then dr("numRodada") = oJogo.NUMRODADA
        dr("PossuiRelatorio") = oJogo.INDRELATORIOFISICO
        dr("TxObservacao") = oJogo.DSCOBSERVACAO
        dr("SumulaRetificada") = False

        ' Start: the first recorded action (or set); end: the game's end.
        Dim lInicio = (From AJ In New csAcaojogo().GetDetail(String.Empty) Where AJ.DATCTRINCLUSAO <> Date.MinValue Select AJ.DATCTRINCLUSAO).
                      Concat(From ET In New csEtapa().GetDetail() Where ET.DATINICIO <> Date.MinValue Select ET.DATINICIO).ToList()
        ' The earliest timestamp is cut to hour and minute: 19:42:37 becomes 19:42. With no
        ' timestamps, HrInicio stays DBNull.
        If lInicio.Count > 0 Then dr("HrInicio") = New TimeSpan(lInicio.Min().Hour, lInicio.Min().Minute, 0)
        If oJogo.DATTERMINO <> Date.MinValue Then dr("HrTermino") = New TimeSpan(oJogo.DATTERMINO.Hour, oJogo.DATTERMINO.Minute, 0)
        ' The text and the duration are written only when both times were set above.
        If Not IsDBNull(dr("HrInicio")) AndAlso Not IsDBNull(dr("HrTermino")) Then
            dr("TxInicioTerminoJogo") = CType(dr("HrInicio"), TimeSpan).ToString("hh\:mm") & " - " & CType(dr("HrTermino"), TimeSpan).ToString("hh\:mm")
            ' Duration() keeps the difference positive: start 19:42 and end 21:10 give "01:28".
            dr("QtDuracao") = (CType(dr("HrTermino"), TimeSpan) - CType(dr("HrInicio"), TimeSpan)).Duration().ToString("hh\:mm")
        End If

        ' Only modality code 4 copies federation, state and gender, and only code 5 adds the
        ' crests, sized by the caller's width and height; any other code fills neither group.
        If __Parametros.CodModalidade = 4 Then
            dr("dscFederacao") = dr("NmFederacao")
            dr("SglUF") = oLocal.SGLUF
            dr("IndMasculino") = oCompeticao.INDMASCULINO
        ElseIf __Parametros.CodModalidade = 5 Then
            dr("imgEscudoA") = ImagemOuNulo(oTimeA.IMGESCUDO, dLogoLargura, dLogoAltura)
            dr("imgEscudoB") = ImagemOuNulo(oTimeB.IMGESCUDO, dLogoLargura, dLogoAltura)
        End If

        ' Priority p fills sColunas(p - 1) and the matching Assinatura column. A priority outside
        ' 1 to 7 is skipped, and since officials come in priority order, a later official with the
        ' same priority overwrites an earlier one.
        Dim sColunas As String() = {"ArbitroPrincipal", "Arbitro1", "Arbitro2", "Apontador", "Cronometrista", "Operador24", "Representante"}
        For Each oOficial In OficiaisDoJogo()
            If oOficial.Item1 >= 1 AndAlso oOficial.Item1 <= sColunas.Length Then
                dr(sColunas(oOficial.Item1 - 1)) = oOficial.Item2
                dr("Assinatura" & sColunas(oOficial.Item1 - 1)) = ImagemOuNulo(oOficial.Item3, 151, 15)
            End If
        Next

        PreencheLogosPatrocinio(dr, oJogo.CODCOMPETICAO)
        ' The single row is added only after every column is filled.
        dt.Rows.Add(dr)
        Return dt
    End Function

    ''' <summary>The game's ticket revenue (BORDERO): one row, with the two signers.</summary>
    Public Function montarBordero() As DataTable
        Dim dt As DataTable = CType(createTableBordero(), DataTable)
        Dim oJogo As New csJogo
        ' The game is read only to get its competition for the sponsor logos.
        oJogo.GetDetail(__Parametros.CodJogo)
        ' One row per BORDERO record of the game: none gives an empty table, and several give
        ' several rows, each with its own logos.
        For Each B In From BO In New csBordero().GetDetail(String.Empty) Where BO.CODJOGO = __Parametros.CodJogo
            Dim dr As DataRow = dt.NewRow
            dr("QuantidadeCadeira") = B.QTDCADEIRA : dr("ValorCadeira") = B.VLRCADEIRA
            dr("QuantidadeCadeiraMeia") = B.QTDCADEIRAMEIA : dr("ValorCadeiraMeia") = B.VLRCADEIRAMEIA
            dr("QuantidadeArquibancada") = B.QTDARQUIBANCADA : dr("ValorArquibancada") = B.VLRARQUIBANCADA
            dr("QuantidadeArquibancadaMeia") = B.QTDARQUIBANCADAMEIA : dr("ValorArquibancadaMeia") = B.VLRARQUIBANCADAMEIA
            dr("QuantidadeVendaAntecipada") = B.QTDVENDAANTECIPADA : dr("ValorVendaAntecipada") = B.VLRVENDAANTECIPADA
            dr("QuantidadeSocios") = B.QTDSOCIOS : dr("ValorSocios") = B.VLRSOCIOS
            dr("QuantidadeOutros") = B.QTDOUTROS : dr("ValorOutros") = B.VLROUTROS
            dr("ValorTotalBruto") = B.VLRTOTALBRUTO
            dr("QuantidadeConvidados") = B.QTDCONVIDADOS
            dr("QuantidadeCredenciados") = B.QTDCREDENCIADOS
            dr("QuantidadeImprensa") = B.QTDIMPRENSA
            ' A code of 0 means no signer, and the name and signature columns stay empty.
            If B.CODOFICIAL <> 0 Then
                Dim oOficial As New csOficial
                oOficial.GetDetail(B.CODOFICIAL)
                dr("RepresentanteFederacao") = oOficial.NOMOFICIAL
                dr("AssinaturaRepresentanteFederacao") = ImagemOuNulo(oOficial.IMGRUBRICA, 151, 15)
            End If
            If B.CODPROFISSIONALFILIADO <> 0 Then
                Dim oProfissional As New csProfissionalfiliado
                oProfissional.GetDetail(B.CODPROFISSIONALFILIADO)
                dr("RepresentanteFiliado") = oProfissional.NOMPROFISSIONALFILIADO
                dr("AssinaturaRepresentanteFiliado") = ImagemOuNulo(oProfissional.IMGRUBRICA, 151, 15)
            End If
            PreencheLogosPatrocinio(dr, oJogo.CODCOMPETICAO)
            dt.Rows.Add(dr)
        Next
        Return dt
    End Function

#End Region

#Region "Basquete"

    ''' <summary>
    ''' The roster of one side, by shirt number: starter, points per period (P1-P4, PE for extra
    ''' periods) and total, up to six fouls with their sigla and period, time played.
    ''' </summary>
    Public Function montarAtletasEquipeBasquete(ByVal sSigla As String) As DataTable
        Dim dt As DataTable = createTableAtletasEquipeBasquete(sSigla)
        Dim iCodTime As Integer = CodTimeDaSigla(sSigla)
        ' All actions of the game are joined to their fundamento and loaded once. They are ordered
        ' by inclusion time and then by key, so the fouls below come out in recorded order.
        Dim lAcoes = (From AJ In New csAcaojogo().GetDetail(String.Empty)
                      Join FU In New csFundamento().GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                      Where AJ.CODJOGO = __Parametros.CodJogo Order By AJ.DATCTRINCLUSAO, AJ.PKCODACAOJOGO
                      Select AJ, FU).ToList()
        Dim lSubstituicoes As List(Of csSubstituicaoFields) = New csSubstituicao().GetDetail(String.Empty)

        ' Only athletes of this side in this game, by shirt number; a line-up entry with no
        ' matching athlete is dropped by the join.
        For Each J In From EJ In New csEscalacaojogo().GetDetail(String.Empty)
                      Join ATL In New csAtleta().GetDetail(String.Empty) On EJ.CODATLETA Equals ATL.PKCODATLETA
                      Where EJ.CODTIME = iCodTime And EJ.CODJOGO = __Parametros.CodJogo
                      Order By EJ.NUMCAMISA Select EJ, ATL
            Dim dr As DataRow = dt.NewRow
            Dim iCodAtleta As Integer = J.ATL.PKCODATLETA
            dr("EhTitular") = J.EJ.INDTITULARENTRADA
            dr("NmJogador") = J.ATL.NOMATLETA
            dr("NrCamisa") = J.EJ.NUMCAMISA
            ' The CBB registration is preferred; when it is empty, CODREGISTROFMB is used,
            ' converted to text.
            dr("NrRegistro") = If(String.IsNullOrEmpty(J.ATL.CODREGISTROCBB), CStr(J.ATL.CODREGISTROFMB), J.ATL.CODREGISTROCBB)
            dr("StCapitao") = If(J.EJ.INDCAPITAO, "CAP", "")

            ' A deferred query over the in-memory list; each Sum below enumerates it again.
            Dim lPontos = From A In lAcoes Where A.AJ.CODATLETA = iCodAtleta And A.FU.INDPONTO Select A.AJ.NUMETAPA, A.FU.QTDPONTO
            For p As Integer = 1 To 4
                ' A local copy keeps the lambda from capturing the loop variable.
                Dim iPeriodo As Integer = p
                dr("NrPontosP" & p) = lPontos.Where(Function(x) x.NUMETAPA = iPeriodo).Sum(Function(x) x.QTDPONTO)
            Next
            ' Every period above 4 is summed into PE: 3 points in period 5 and 2 in period 6 give
            ' 5.
            dr("NrPontosPE") = lPontos.Where(Function(x) x.NUMETAPA > 4).Sum(Function(x) x.QTDPONTO)
            dr("NrPontosTotal") = lPontos.Sum(Function(x) x.QTDPONTO)

            Dim lFaltas = (From A In lAcoes Where A.AJ.CODATLETA = iCodAtleta And A.FU.INDFALTA Select A.FU.SGLFUNDAMENTO, A.AJ.NUMETAPA).ToList()
            ' NrFaltas counts every foul, but only the first six in recorded order get a sigla and
            ' a period: with seven fouls, NrFaltas is 7 and the seventh is not shown.
            dr("NrFaltas") = lFaltas.Count
            For f As Integer = 1 To Math.Min(lFaltas.Count, 6)
                dr("Falta" & f) = lFaltas(f - 1).SGLFUNDAMENTO
                dr("PeriodoFalta" & f) = lFaltas(f - 1).NUMETAPA
            Next

            ' Entry period: 1 for a starter, else the period of the first substitution that brought him in.
            Dim lEntradas = From S In lSubstituicoes Where S.CODATLETAENTRADA = iCodAtleta Order By S.NUMETAPA Select S.NUMETAPA
            ' A starter gets period 1 even if a substitution also brought him in later.
            If J.EJ.INDTITULARENTRADA Then
                dr("NrPeriodoEntrada") = 1
            ElseIf lEntradas.Any() Then
                dr("NrPeriodoEntrada") = lEntradas.First()
            End If
            ' An athlete counts as having played if he started, came in by substitution, or has
            ' any action in this game.
            dr("Jogou") = J.EJ.INDTITULARENTRADA OrElse lEntradas.Any() OrElse lAcoes.Any(Function(a) a.AJ.CODATLETA = iCodAtleta)
            ' QTDTEMPOJOGADO is read as seconds: 1500 becomes 00:25:00.
            dr("TempoJogado") = TimeSpan.FromSeconds(J.EJ.QTDTEMPOJOGADO)
            dt.Rows.Add(dr)
        Next
        Return dt
    End Function

    ''' <summary>The bench of one side: one row per staff member with function and name.</summary>
    Public Function montarComponenteBancoBasquete(ByVal sSigla As String) As DataTable
        Dim dt As DataTable = createTableComponenteBancoBasquete(sSigla)
        For Each m In ComissaoDoTime(CodTimeDaSigla(sSigla))
            ' Values go in by position, function first and then name, in function-code order.
            dt.Rows.Add(m.Funcao, m.Nome)
        Next
        Return dt
    End Function

    ''' <summary>
    ''' One row for one side: team and staff names, coach signature, team fouls marked "X" per period
    ''' (FltP{period}{1..4}), coach/bench technical fouls with their period, time-outs by half
    ''' (first half 2 slots, second half 3, extra periods 4) with their game minute.
    ''' </summary>
    Public Function montarEquipeBasquete(ByVal sSigla As String) As DataTable
        Dim dt As DataTable = createTableEquipesBasquete(sSigla)
        Dim iCodTime As Integer = CodTimeDaSigla(sSigla)
        Dim oTime As New csTime
        oTime.GetDetail(iCodTime)
        Dim dr As DataRow = dt.NewRow
        dr("NmEquipe") = oTime.NOMTIME

        Dim lComissao As List(Of MembroComissao) = ComissaoDoTime(iCodTime)
        ' Function names are passed upper-case and unaccented, as MembroPorFuncao requires.
        Dim oTecnico As MembroComissao = MembroPorFuncao(lComissao, "TECNICO")
        If oTecnico IsNot Nothing Then
            dr("Tecnico") = oTecnico.Nome
            dr("AssinaturaTecnico") = ImagemOuNulo(oTecnico.Rubrica, 151, 15)
        End If
        ' The match is exact, so "ASSISTENTE TECNICO" does not pick up "ASSISTENTE TECNICO 2".
        ' Each lookup runs twice, once to test and once to read.
        If MembroPorFuncao(lComissao, "ASSISTENTE TECNICO") IsNot Nothing Then dr("AssistenteTecnico") = MembroPorFuncao(lComissao, "ASSISTENTE TECNICO").Nome
        If MembroPorFuncao(lComissao, "ASSISTENTE TECNICO 2") IsNot Nothing Then dr("AssistenteTecnico2") = MembroPorFuncao(lComissao, "ASSISTENTE TECNICO 2").Nome
        ' True when any protest of this game names this team.
        dr("PossuiProtesto") = New csProtestojogo().GetDetail(String.Empty).Any(Function(P) P.CODJOGO = __Parametros.CodJogo And P.CODTIME = iCodTime)

        ' The team lookup is built once; the lambda then runs per action inside the Where.
        Dim fTime As Func(Of csAcaojogoFields, Integer) = TimeDaAcao()
        Dim lAcoes = (From AJ In New csAcaojogo().GetDetail(String.Empty)
                      Join FU In New csFundamento().GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                      Where AJ.CODJOGO = __Parametros.CodJogo And fTime(AJ) = iCodTime And FU.INDFALTA
                      Order By AJ.DATCTRINCLUSAO, AJ.PKCODACAOJOGO Select AJ, FU).ToList()
        ' Team fouls: the players' fouls (not the fight foul F), four boxes per period.
        For p As Integer = 1 To 4
            Dim iPeriodo As Integer = p
            ' CODATLETA <> 0 leaves out staff fouls. Five fouls in period 2 mark FltP21 to FltP24,
            ' and the fifth has no box. Extra periods get no boxes here.
            Dim iFaltas As Integer = lAcoes.Where(Function(a) a.AJ.NUMETAPA = iPeriodo And a.AJ.CODATLETA <> 0 And a.FU.SGLFUNDAMENTO <> "F").Count()
            For n As Integer = 1 To Math.Min(iFaltas, 4)
                dr("FltP" & p & n) = "X"
            Next
        Next
        ' Fouls charged to a staff member are listed as technical fouls, up to 12, in recorded
        ' order with sigla and period.
        Dim lTecnicas = lAcoes.Where(Function(a) a.AJ.CODPROFISSIONALFILIADO <> 0).ToList()
        For n As Integer = 1 To Math.Min(lTecnicas.Count, 12)
            dr("FltTec" & n) = lTecnicas(n - 1).FU.SGLFUNDAMENTO
            dr("PerFltTec" & n) = lTecnicas(n - 1).AJ.NUMETAPA
        Next

        ' The counters keep rising past each half's slot limit, so extra time-outs are skipped
        ' rather than overwriting earlier slots.
        Dim iPrimeiro As Integer = 0, iSegundo As Integer = 0, iExtra As Integer = 0
        For Each PT In From P In New csPedidotempo().GetDetail(String.Empty)
                       Where P.CODJOGO = __Parametros.CodJogo And P.CODTIME = iCodTime Order By P.NUMETAPA, P.PKCODPEDIDOTEMPO
            Dim sSufixo As String
            ' Periods 1-2 form the first half, 3-4 the second, and 5 or more the extra periods.
            ' Time-outs in periods 1, 2 and 2 get suffixes 11, 12 and 13, and the third is
            ' skipped.
            If PT.NUMETAPA <= 2 Then
                iPrimeiro += 1 : sSufixo = "1" & iPrimeiro
                If iPrimeiro > 2 Then Continue For
            ElseIf PT.NUMETAPA <= 4 Then
                iSegundo += 1 : sSufixo = "2" & iSegundo
                If iSegundo > 3 Then Continue For
                ' Only second-half time-outs also record the seconds of the game clock.
                dr("SegundosTmp" & sSufixo) = PT.DATTEMPOJOGO.Second
            Else
                iExtra += 1 : sSufixo = "E" & iExtra
                If iExtra > 4 Then Continue For
            End If
            dr("PerTmp" & sSufixo) = PT.NUMETAPA
            ' The two-digit minute of DATTEMPOJOGO, for example "08" for 08:35.
            dr("Tmp" & sSufixo) = PT.DATTEMPOJOGO.ToString("mm")
        Next
        dt.Rows.Add(dr)
        Return dt
    End Function

    ''' <summary>
    ''' The running score of one side: a row per point scored (NrPonto 1, 2, 3...), the shirt of the
    ''' scorer on the last point of each basket, and the period; points 1-40, 41-80, 81-120 and
    ''' 121-160 go to tables 1 to 4 (the four columns of the súmula).
    ''' </summary>
    Public Function montarContagemPontosBasquete(ByVal sSigla As String) As DataSet
        Dim ds As New DataSet
        ' Table i holds points 40*(i-1)+1 to 40*i.
        For i As Int16 = 1 To 4
            ds.Tables.Add(createTableContagemPontosBasquete(sSigla, i))
        Next
        Dim iCodTime As Integer = CodTimeDaSigla(sSigla)
        Dim iPonto As Integer = 0
        ' The scorer's team comes from the line-up joined on the athlete and restricted to this
        ' game, so actions without an athlete are not counted; only point fundamentos worth more
        ' than 0 are read.
        For Each C In From AJ In New csAcaojogo().GetDetail(String.Empty)
                      Join FU In New csFundamento().GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                      Join EJ In New csEscalacaojogo().GetDetail(String.Empty) On AJ.CODATLETA Equals EJ.CODATLETA
                      Where AJ.CODJOGO = __Parametros.CodJogo And EJ.CODTIME = iCodTime And FU.INDPONTO And FU.QTDPONTO > 0 And EJ.CODJOGO = __Parametros.CodJogo
                      Order By AJ.DATCTRINCLUSAO, AJ.PKCODACAOJOGO
                      Select AJ.NUMETAPA, FU.QTDPONTO, EJ.NUMCAMISA
            ' A basket worth QTDPONTO becomes that many consecutive point rows: a three-pointer
            ' scored at 10 points gives rows 11, 12 and 13, and only row 13 carries the shirt.
            For n As Integer = 1 To C.QTDPONTO
                iPonto += 1
                ' The form has no box beyond point 160, so the tables filled so far are returned.
                If iPonto > 160 Then Return ds
                ' The integer division picks the table: point 40 goes to table 0, and point 41 to
                ' table 1.
                Dim dr As DataRow = ds.Tables((iPonto - 1) \ 40).NewRow
                dr("NrPonto") = iPonto
                dr("NrPeriodo") = C.NUMETAPA
                If n = C.QTDPONTO Then dr("NrCamisa") = CStr(C.NUMCAMISA)
                ds.Tables((iPonto - 1) \ 40).Rows.Add(dr)
            Next
        Next
        Return ds
    End Function

#End Region

#Region "Voleibol e futsal"

    ''' <summary>Volleyball sanctions: a row per warning (A), penalty (P), expulsion (E) or disqualification (D), with shirt (or "T" for staff), team letter, set and score.</summary>
    Public Function montarSancoes() As DataTable
        Dim dt As DataTable = CType(createTableSancoes(), DataTable)
        Dim oJogo As New csJogo
        oJogo.GetDetail(__Parametros.CodJogo)
        ' The whole line-up list is loaded once and searched for each sanction.
        Dim lEscalacao As List(Of csEscalacaojogoFields) = New csEscalacaojogo().GetDetail(String.Empty)
        Dim i As Integer = 0
        ' Only foul fundamentos with sigla A, P, E or D; the sigla also selects the IndA, IndP,
        ' IndE or IndD column below.
        For Each S In From AJ In New csAcaojogo().GetDetail(String.Empty)
                      Join FU In New csFundamento().GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                      Where AJ.CODJOGO = __Parametros.CodJogo And FU.INDFALTA And {"A", "P", "E", "D"}.Contains(FU.SGLFUNDAMENTO)
                      Order By AJ.DATCTRINCLUSAO, AJ.PKCODACAOJOGO Select AJ, FU
            Dim iCodAtleta As Integer = S.AJ.CODATLETA
            Dim oEJ As csEscalacaojogoFields = lEscalacao.FirstOrDefault(Function(e) e.CODATLETA = iCodAtleta And iCodAtleta <> 0)
            ' A sanction with no athlete finds no line-up entry and takes the action's CODTIME.
            Dim iCodTime As Integer = If(oEJ IsNot Nothing, oEJ.CODTIME, S.AJ.CODTIME)
            ' A penalty with no athlete (a delay's or a staff member's) is saved with the team that received its point.
            If oEJ Is Nothing And S.FU.SGLFUNDAMENTO = "P" Then iCodTime = If(iCodTime = oJogo.CODEQUIPEA, oJogo.CODEQUIPEB, oJogo.CODEQUIPEA)
            i += 1
            Dim dr As DataRow = dt.NewRow
            dr("NrIndex") = i
            ' Any code other than team A's, 0 included, is shown as B.
            dr("SglTime") = If(iCodTime = oJogo.CODEQUIPEA, "A", "B")
            dr("NumSet") = S.AJ.NUMETAPA
            ' The score when the sanction was given, as A:B, for example "14:12".
            dr("DscPlacar") = S.AJ.QTDPLACAREQUIPEA & ":" & S.AJ.QTDPLACAREQUIPEB
            ' Only the column of this sanction's sigla is set; a sanction with no athlete shows
            ' "T".
            dr("Ind" & S.FU.SGLFUNDAMENTO) = If(oEJ IsNot Nothing, CStr(oEJ.NUMCAMISA), "T")
            dt.Rows.Add(dr)
        Next
        Return dt
    End Function

    ''' <summary>Futsal team box: whether it kicked off (CODTIMESAIDA), its coach and its captain.</summary>
    Public Function InfoFutsal(ByVal sSigla As String) As DataTable
        Dim dt As DataTable = createTableInfoFutsal()
        Dim iCodTime As Integer = CodTimeDaSigla(sSigla)
        Dim oJogo As New csJogo
        oJogo.GetDetail(__Parametros.CodJogo)
        Dim dr As DataRow = dt.NewRow
        dr("IndSaida") = (oJogo.CODTIMESAIDA = iCodTime)
        ' The first staff member flagged as a coach, in function-code order.
        Dim oTecnico As MembroComissao = ComissaoDoTime(iCodTime).FirstOrDefault(Function(m) m.IndTecnico)
        If oTecnico IsNot Nothing Then dr("NmTecnico") = oTecnico.Nome
        dr("NmCapitao") = (From EJ In New csEscalacaojogo().GetDetail(String.Empty)
                           Join ATL In New csAtleta().GetDetail(String.Empty) On EJ.CODATLETA Equals ATL.PKCODATLETA
                           Where EJ.CODTIME = iCodTime And EJ.CODJOGO = __Parametros.CodJogo And EJ.INDCAPITAO Select ATL.NOMATLETA).FirstOrDefault()
        dt.Rows.Add(dr)
        Return dt
    End Function

    ''' <summary>
    ''' The shoot-out (actions recorded by frmSeteMetros, in NUMSEQUENCIA order): "TIMEA" and "TIMEB"
    ''' with shirt, athlete and the points of each shot (1 scored, 0 missed), "DADOS" with the totals.
    ''' </summary>
    Public Function montarSeteMetros() As DataSet
        Dim ds As New DataSet
        Dim oJogo As New csJogo
        oJogo.GetDetail(__Parametros.CodJogo)
        ' Shoot-out actions are picked by NOMCTRPROCESSO, and the game is checked through the
        ' line-up join, which also gives the team and the shirt.
        Dim lChutes = (From AJ In New csAcaojogo().GetDetail(String.Empty)
                       Join FU In New csFundamento().GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                       Join EJ In New csEscalacaojogo().GetDetail(String.Empty) On AJ.CODATLETA Equals EJ.CODATLETA
                       Join ATL In New csAtleta().GetDetail(String.Empty) On AJ.CODATLETA Equals ATL.PKCODATLETA
                       Where AJ.NOMCTRPROCESSO = "frmSeteMetros" And EJ.CODJOGO = __Parametros.CodJogo
                       Order By AJ.NUMSEQUENCIA, AJ.PKCODACAOJOGO
                       Select EJ.CODTIME, EJ.NUMCAMISA, ATL.NOMATLETA, FU.QTDPONTO).ToList()
        Dim dtDados As DataTable = CType(createTableDadosJogo(), DataTable)
        dtDados.TableName = "DADOS"
        ' A single DADOS row collects both teams' names and scores and is added after the loop.
        Dim drDados As DataRow = dtDados.NewRow
        For Each sSigla As String In {"A", "B"}
            Dim iCodTime As Integer = If(sSigla = "A", oJogo.CODEQUIPEA, oJogo.CODEQUIPEB)
            Dim dt As DataTable = CType(createTableSeteMetros(), DataTable)
            dt.TableName = "TIME" & sSigla
            ' Rows keep the NUMSEQUENCIA order of the shots.
            For Each C In lChutes.Where(Function(x) x.CODTIME = iCodTime)
                dt.Rows.Add(CStr(C.NUMCAMISA), C.NOMATLETA, CStr(C.QTDPONTO))
            Next
            ds.Tables.Add(dt)
            Dim oTime As New csTime
            oTime.GetDetail(iCodTime)
            drDados("Time" & sSigla) = oTime.NOMTIME
            ' The score is the sum of QTDPONTO: shots of 1, 0 and 1 give "2".
            drDados("Placar" & sSigla) = CStr(lChutes.Where(Function(x) x.CODTIME = iCodTime).Sum(Function(x) x.QTDPONTO))
        Next
        dtDados.Rows.Add(drDados)
        ds.Tables.Add(dtDados)
        Return ds
    End Function

#End Region

End Module
