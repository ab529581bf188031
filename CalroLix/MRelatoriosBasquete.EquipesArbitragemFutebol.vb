' Fills the report tables of football and football 7 games for the game in __Parametros.CodJogo.
' Referees, the timeline and both teams' staff each go into one wide row whose column names are a
' prefix plus a position, a set number or a side. Substitutions, line-ups and fouls give one row
' per record with an index counted from 1. Sides are resolved through CodTimeDaSigla, with "A" as
' the home side (Mandante) and "B" as the visitor.
Imports GALRANIA.Dados

Partial Public Module MRelatoriosBasquete

#Region "Futebol e futebol 7"

    ''' <summary>The referees of a football game in one row, by priority (as createTableArbitragemFutebol), with signatures.</summary>
    Public Function montaArbitragemFutebol() As DataTable
        Dim dt As DataTable = createTableArbitragemFutebol()
        ' Order matters: priority 1 fills the "Arbitro" columns, priority 8 the "DelegadoEspecial"
        ' ones.
        Dim sColunas As String() = {"Arbitro", "ArbitroAssistente1", "ArbitroAssistente2", "QuartoArbitro", "QuintoArbitro", "ArbitroAssistAdic1", "ArbitroAssistAdic2", "DelegadoEspecial"}
        Dim dr As DataRow = dt.NewRow
        For Each oOficial In OficiaisDoJogo()
            ' Priorities outside 1 to 8 are skipped. When two officials share a priority, the
            ' later one overwrites the earlier.
            If oOficial.Item1 >= 1 AndAlso oOficial.Item1 <= sColunas.Length Then
                dr("nom" & sColunas(oOficial.Item1 - 1)) = oOficial.Item2
                dr("assinatura" & sColunas(oOficial.Item1 - 1)) = ImagemOuNulo(oOficial.Item3, 151, 15)
            End If
        Next
        dt.Rows.Add(dr)
        Return dt
    End Function

    ''' <summary>Times of the two halves (sets 1 and 2): teams' entry, start, end, added time, delays and time-outs per team.</summary>
    Public Function montaCronologia() As DataTable
        Dim dt As DataTable = createTableCronologia()
        Dim oJogo As New csJogo
        oJogo.GetDetail(__Parametros.CodJogo)
        Dim lPedidos As List(Of csPedidotempoFields) = New csPedidotempo().GetDetail(String.Empty)
        Dim dr As DataRow = dt.NewRow
        ' Only sets 1 and 2 are read. Each set fills the columns ending in its number, so set 2
        ' writes "Inicio2", "Termino2" and so on.
        For Each ET In From E In New csEtapa().GetDetail() Where E.CODJOGO = __Parametros.CodJogo And (E.NUMETAPA = 1 Or E.NUMETAPA = 2)
            Dim n As Integer = ET.NUMETAPA
            ' Date.MinValue marks a time that is not set, and its cell is left empty instead of
            ' showing a midnight time.
            If ET.DATENTRADAMANDANTE <> Date.MinValue Then dr("EntradaMandante" & n) = ET.DATENTRADAMANDANTE.ToString("HH:mm")
            If ET.DATENTRADAVISITANTE <> Date.MinValue Then dr("EntradaVisitante" & n) = ET.DATENTRADAVISITANTE.ToString("HH:mm")
            If ET.DATINICIO <> Date.MinValue Then dr("Inicio" & n) = ET.DATINICIO.ToString("HH:mm")
            If ET.DATFIM <> Date.MinValue Then dr("Termino" & n) = ET.DATFIM.ToString("HH:mm")
            dr("Acrescimo" & n) = CStr(ET.QTDACRESCIMO)
            dr("Atraso" & n) = CStr(ET.QTDATRASOINICIO)
            dr("AtrasoMandante" & n) = CStr(ET.QTDATRASOMANDANTE)
            dr("AtrasoVisitante" & n) = CStr(ET.QTDATRASOVISITANTE)
            ' The timeouts of a set are counted per team. Team A of the game counts as home and
            ' team B as visitor.
            dr("QtdTempoMandante" & n) = CStr(lPedidos.Where(Function(p) p.NUMETAPA = n And p.CODTIME = oJogo.CODEQUIPEA).Count())
            dr("QtdTempoVisitante" & n) = CStr(lPedidos.Where(Function(p) p.NUMETAPA = n And p.CODTIME = oJogo.CODEQUIPEB).Count())
        Next
        dt.Rows.Add(dr)
        Return dt
    End Function

    ''' <summary>Both teams' staff in one row, by function name (técnico, assistente técnico, médico...).</summary>
    Public Function montaComissaoFutebol() As DataTable
        Dim dt As DataTable = createTableComissaoFutebol()
        Dim dr As DataRow = dt.NewRow
        ' Each pair is a column prefix and the function name looked up by MembroPorFuncao. For
        ' example, the home coach goes into "tecnicoMandante".
        Dim sFuncoes As String(,) = {{"tecnico", "TECNICO"}, {"auxtecnico", "ASSISTENTE TECNICO"}, {"medico", "MEDICO"},
                                     {"prepfisico", "PREPARADOR FISICO"}, {"massagista", "MASSAGISTA"},
                                     {"prepGoleiro", "PREPARADOR DE GOLEIROS"}, {"fisioterapeuta", "FISIOTERAPEUTA"}}
        For Each sLado As String In {"Mandante", "Visitante"}
            Dim iCodTime As Integer = CodTimeDaSigla(If(sLado = "Mandante", "A", "B"))
            Dim oTime As New csTime
            oTime.GetDetail(iCodTime)
            dr("nomTime" & sLado) = oTime.NOMTIME
            Dim lComissao As List(Of MembroComissao) = ComissaoDoTime(iCodTime)
            For i As Integer = 0 To sFuncoes.GetLength(0) - 1
                Dim oMembro As MembroComissao = MembroPorFuncao(lComissao, sFuncoes(i, 1))
                ' A function with no member leaves its column empty for that side.
                If oMembro IsNot Nothing Then dr(sFuncoes(i, 0) & sLado) = oMembro.Nome
            Next
        Next
        dt.Rows.Add(dr)
        Return dt
    End Function

    ''' <summary>The game's substitutions in period and clock order: who came on and off, for which team.</summary>
    Public Function montaSubsFutebol() As DataTable
        Dim dt As DataTable = CType(createTableSubsFutebol(), DataTable)
        ' Lists the game's line-up once, with texts such as "10 - Name", so that each substitution
        ' is a lookup in memory.
        Dim lJogadores = (From EJ In New csEscalacaojogo().GetDetail(String.Empty)
                          Join ATL In New csAtleta().GetDetail(String.Empty) On EJ.CODATLETA Equals ATL.PKCODATLETA
                          Join TI In New csTime().GetDetail() On EJ.CODTIME Equals TI.PKCODTIME
                          Where EJ.CODJOGO = __Parametros.CodJogo
                          Select EJ.CODATLETA, Texto = EJ.NUMCAMISA & " - " & RetornaStringPrimeiraUpper(ATL.NOMATLETA), TI.NOMTIME).ToList()
        Dim i As Integer = 0
        ' Records with no outgoing athlete are left out. Sorting by the key after period and clock
        ' keeps the order fixed when two changes share a time.
        For Each S In From SU In New csSubstituicao().GetDetail(String.Empty)
                      Where SU.CODJOGO = __Parametros.CodJogo And SU.CODATLETASAIDA <> 0 Order By SU.NUMETAPA, SU.DATTEMPOCORRIDO, SU.PKCODSUBSTITUICAO
            Dim oEntrou = lJogadores.FirstOrDefault(Function(j) j.CODATLETA = S.CODATLETAENTRADA)
            Dim oSaiu = lJogadores.FirstOrDefault(Function(j) j.CODATLETA = S.CODATLETASAIDA)
            i += 1
            Dim dr As DataRow = dt.NewRow
            dr("Index") = i
            dr("Tempo") = Format(S.DATTEMPOCORRIDO, "mm:ss")
            dr("Etapa") = RetornaStringEtapa(S.NUMETAPA)
            ' In a single-line If, both statements after the colon depend on the condition. The
            ' team comes from the incoming player, so an unknown incoming player leaves both
            ' Entrou and Time empty.
            If oEntrou IsNot Nothing Then dr("Entrou") = oEntrou.Texto : dr("Time") = oEntrou.NOMTIME
            If oSaiu IsNot Nothing Then dr("Saiu") = oSaiu.Texto
            dt.Rows.Add(dr)
        Next
        Return dt
    End Function

    ''' <summary>One side's starters (bTitulares) or substitutes, by shirt number.</summary>
    Public Function montaAtletasFutebol(ByVal sSigla As String, ByVal bTitulares As Boolean) As DataTable
        Dim dt As DataTable = createTableAtletasFutebol()
        Dim iCodTime As Integer = CodTimeDaSigla(sSigla)
        Dim oTime As New csTime
        oTime.GetDetail(iCodTime)
        Dim i As Integer = 0
        For Each J In From EJ In New csEscalacaojogo().GetDetail(String.Empty)
                      Join ATL In New csAtleta().GetDetail(String.Empty) On EJ.CODATLETA Equals ATL.PKCODATLETA
                      Where EJ.CODTIME = iCodTime And EJ.CODJOGO = __Parametros.CodJogo And EJ.INDTITULARENTRADA = bTitulares
                      Order By EJ.NUMCAMISA Select EJ, ATL
            i += 1
            ' Values are added by position, so their order must match the columns of
            ' createTableAtletasFutebol. The CBB registration is used when it is not empty;
            ' otherwise the FMB one is used.
            dt.Rows.Add(i, RetornaStringPrimeiraUpper(J.ATL.NOMATLETA), J.ATL.NOMAPELIDOATLETA, CStr(J.EJ.NUMCAMISA),
                        If(String.IsNullOrEmpty(J.ATL.CODREGISTROCBB), CStr(J.ATL.CODREGISTROFMB), J.ATL.CODREGISTROCBB), oTime.NOMTIME)
        Next
        Return dt
    End Function

    ''' <summary>Football 7 fouls of code iCodFundamento (83 individual, 84 collective), of one team or of both (iCodTime 0).</summary>
    Private Function FaltasFut7(ByVal iCodFundamento As Integer, ByVal iCodTime As Integer) As DataTable
        Dim dt As DataTable = createTableCartoes()
        Dim lEscalacao As List(Of csEscalacaojogoFields) = New csEscalacaojogo().GetDetail(String.Empty)
        Dim lAtletas As List(Of csAtletaFields) = New csAtleta().GetDetail(String.Empty)
        Dim lTimes As List(Of csTimeFields) = New csTime().GetDetail()
        ' TimeDaAcao gives the team of an action. Both the filter and the Time column use it, so
        ' they agree.
        Dim fTime As Func(Of csAcaojogoFields, Integer) = TimeDaAcao()
        Dim i As Integer = 0
        ' With iCodTime 0, the filter lets the actions of every team through.
        For Each AJ In From A In New csAcaojogo().GetDetail(String.Empty)
                       Where A.CODJOGO = __Parametros.CodJogo And A.CODFUNDAMENTO = iCodFundamento And (iCodTime = 0 Or fTime(A) = iCodTime)
                       Order By A.NUMETAPA, A.DATTEMPOCORRIDO, A.PKCODACAOJOGO
            Dim iCodAtleta As Integer = AJ.CODATLETA
            ' An athlete missing from the line-up or from the athlete list only leaves Camisa or
            ' Atleta empty. The row is still added.
            Dim oEJ As csEscalacaojogoFields = lEscalacao.FirstOrDefault(Function(e) e.CODATLETA = iCodAtleta And e.CODJOGO = __Parametros.CodJogo)
            Dim oAtleta As csAtletaFields = lAtletas.FirstOrDefault(Function(a) a.PKCODATLETA = iCodAtleta)
            Dim iTime As Integer = fTime(AJ)
            i += 1
            Dim dr As DataRow = dt.NewRow
            dr("IndComissao") = False
            ' Index counts only the rows written, starting at 1, in period and clock order.
            dr("Index") = i
            dr("Tempo") = Format(AJ.DATTEMPOCORRIDO, "mm:ss")
            dr("Etapa") = RetornaStringEtapa(AJ.NUMETAPA)
            If oEJ IsNot Nothing Then dr("Camisa") = CStr(oEJ.NUMCAMISA)
            If oAtleta IsNot Nothing Then dr("Atleta") = RetornaStringPrimeiraUpper(oAtleta.NOMATLETA)
            dr("Time") = lTimes.Where(Function(t) t.PKCODTIME = iTime).Select(Function(t) t.NOMTIME).FirstOrDefault()
            dt.Rows.Add(dr)
        Next
        Return dt
    End Function

    Public Function montaFaltaColetiva(ByVal bMandante As Boolean) As DataTable
        ' Collective fouls use code 84 and cover one side only: team A when bMandante is True,
        ' team B otherwise.
        Return FaltasFut7(84, CodTimeDaSigla(If(bMandante, "A", "B")))
    End Function

    Public Function montaFaltaIndividual() As DataTable
        ' Individual fouls use code 83 and list both teams together, because team 0 turns off the
        ' team filter.
        Return FaltasFut7(83, 0)
    End Function

    ''' <summary>One side's staff (football 7): code, function and name.</summary>
    Public Function montaComissaoFut7(ByVal bMandante As Boolean) As DataTable
        Dim dt As DataTable = createTableComissao()
        For Each m In ComissaoDoTime(CodTimeDaSigla(If(bMandante, "A", "B")))
            ' Values are added by position: code, function, then name, in the column order of
            ' createTableComissao.
            dt.Rows.Add(m.Cod, m.Funcao, m.Nome)
        Next
        Return dt
    End Function

#End Region

End Module
