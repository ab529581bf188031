' Builds empty, typed DataTable schemas for match reports and holds a large set of module-level
' BindingSource instances. Each createTable function returns a new table that has columns and no
' rows, and the caller fills it. The side-specific builders take a sigla: "a" in either case
' selects "Casa" and any other value selects "Visitante", so their table names come in home and
' visiting pairs. The header builder also reads __Parametros.CodModalidade on each call, so that
' value must be set before the call for the schema to match the report.
Partial Public Module MRelatoriosBasquete

    ''' <summary>
    ''' Module-level fields are created when the module is first used and live for the rest of the
    ''' process, so there is one shared instance of each. Any code that rebinds one of them changes
    ''' it for every later user. Assigning a new DataSource to one of these replaces whatever was
    ''' bound before.
    ''' </summary>
    Private JogoCampeonatoBindingSource As New BindingSource
    Private ContagemPontosVisitante2BindingSource As New BindingSource
    Private ContagemPontosCasa3BindingSource As New BindingSource
    Private ContagemPontosVisitante3BindingSource As New BindingSource
    Private ContagemPontosCasa4BindingSource As New BindingSource
    Private ContagemPontosVisitante4BindingSource As New BindingSource
    Private ContagemPontosCasa2BindingSource As New BindingSource
    Private ContagemPontosVisitante1BindingSource As New BindingSource
    Private ContagemPontosCasa1BindingSource As New BindingSource
    Private EquipeCasaBindingSource As New BindingSource
    Private JogadorCasaBindingSource As New BindingSource
    Private EquipeVisitanteBindingSource As New BindingSource
    Private JogadorVisitanteBindingSource As New BindingSource
    Private ResultadoJogoBindingSource As New BindingSource
    Private PontuacaoPeriodobindingSource As New BindingSource
    Private ComponenteBancoCasaBindingSource As New BindingSource
    Private PedidoTempoCasaBindingSource As New BindingSource
    Private PontuacaoPorPeriodoBindingSource As New BindingSource
    Private ComponenteBancoVisitanteBindingSource As New BindingSource
    Private PedidoTempoVisitanteBindingSource As New BindingSource
    Private JogoCampeonatoVisaoBindingSource As New BindingSource
    Private LanceALanceVisaoBindingSource As New BindingSource
    Private BorderoVisaoBindingSource As New BindingSource

#Region "Volei"

    ''' <summary>
    ''' These sources are declared inside the Volei region and use their own naming (Ds, Subs,
    ''' PontosSaque, and so on). Each one is still a single shared instance, like the fields above.
    ''' </summary>
    Private DsObservacao As New BindingSource
    Private DsComissao As New BindingSource
    Private DsLiberoCasa As New BindingSource
    Private DsLiberoVisitante As New BindingSource
    Private DsResultadoSet As New BindingSource
    Private Cabecalho As New BindingSource
    Private PontosSaqueA1 As New BindingSource
    Private PontosSaqueA2 As New BindingSource
    Private PontosSaqueA3 As New BindingSource
    Private PontosSaqueA4 As New BindingSource
    Private PontosSaqueB1 As New BindingSource
    Private PontosSaqueB2 As New BindingSource
    Private PontosSaqueB3 As New BindingSource
    Private PontosSaqueB4 As New BindingSource
    Private SubsSets1A As New BindingSource
    Private SubsSets1B As New BindingSource
    Private SubsSets2A As New BindingSource
    Private SubsSets2B As New BindingSource
    Private SubsSets3A As New BindingSource
    Private SubsSets3B As New BindingSource
    Private SubsSets4A As New BindingSource
    Private SubsSets4B As New BindingSource
    Private ComissaoCasa As New BindingSource
    Private ComissaoVisitante As New BindingSource
    Private PedidoTempobindingSource As New BindingSource
    Private GolsCasa As New BindingSource
    Private GolsVisitante As New BindingSource
    Private IniciantesCasa As New BindingSource
    Private IniciantesVisitante As New BindingSource
    Private InfoCasa As New BindingSource
    Private InfoVisitante As New BindingSource
    Private SubsSets5X As New BindingSource
    Private SubsSets5XX As New BindingSource
    Private SubsSets5XXX As New BindingSource
    Private PontosSaqueX5 As New BindingSource
    Private PontosSaqueXX5 As New BindingSource
    Private PontosSaqueXXX5 As New BindingSource
    Private DsSancoes As New BindingSource

    'sets de contagem de pontos
    Private ContagemPontosA1 As New BindingSource
    ''' <summary>
    ''' ContagemPontosA1 through B4 split by letter and digit, and X, XX and XxX are three further
    ''' sources. Near-identical spellings such as XX and XxX name different objects, so check the
    ''' exact name before rebinding one.
    ''' </summary>
    Private ContagemPontosA2 As New BindingSource
    Private ContagemPontosA3 As New BindingSource
    Private ContagemPontosA4 As New BindingSource
    Private ContagemPontosB1 As New BindingSource
    Private ContagemPontosB2 As New BindingSource
    Private ContagemPontosB3 As New BindingSource
    Private ContagemPontosB4 As New BindingSource
    Private ContagemPontosX As New BindingSource
    Private ContagemPontosXX As New BindingSource
    Private ContagemPontosXxX As New BindingSource
    Private DsPedidoTempoVolei As New BindingSource

    'FALTAS
    Private TimeA As New BindingSource
    ''' <summary>
    ''' TimeA, TimeB and Dados sit under the FALTAS heading. They are separate from the Equipe
    ''' tables that createTableEquipesBasquete builds.
    ''' </summary>
    Private TimeB As New BindingSource
    Private Dados As New BindingSource

    ''' <summary>
    ''' dsCabecalho is a different field from Cabecalho declared earlier. VB resolves identifiers
    ''' without regard to case, so these two are set apart only by the Ds prefix.
    ''' </summary>
    Private dsCabecalho As New BindingSource

    Private dsSiglasSet As New BindingSource

    ''' <summary>
    ''' Sets 1 to 4 each get two column sources and set 5 gets three. Code that walks the sets has
    ''' to handle the extra dsSet5Coluna3.
    ''' </summary>
    Private dsSet1Coluna1 As New BindingSource
    Private dsSet1Coluna2 As New BindingSource

    Private dsSet2Coluna1 As New BindingSource
    Private dsSet2Coluna2 As New BindingSource

    Private dsSet3Coluna1 As New BindingSource
    Private dsSet3Coluna2 As New BindingSource

    Private dsSet4Coluna1 As New BindingSource
    Private dsSet4Coluna2 As New BindingSource

    Private dsSet5Coluna1 As New BindingSource
    Private dsSet5Coluna2 As New BindingSource
    Private dsSet5Coluna3 As New BindingSource

    Private dsObsControleLibero As New BindingSource

    ''' <summary>
    ''' These fields share their base names with the ContagemPontos...BindingSource fields at the
    ''' top and with the table names that createTableContagemPontosBasquete produces, for example
    ''' ContagemPontosCasa1. They are still separate objects, so changing one does not affect the
    ''' others.
    ''' </summary>
    Private ContagemPontosCasa1 As New BindingSource
    Private ContagemPontosVisitante1 As New BindingSource

    Private ContagemPontosCasa2 As New BindingSource
    Private ContagemPontosVisitante2 As New BindingSource

    Private ContagemPontosCasa3 As New BindingSource
    Private ContagemPontosVisitante3 As New BindingSource

    Private ContagemPontosCasa4 As New BindingSource
    Private ContagemPontosVisitante4 As New BindingSource

#End Region

    ''' <summary>
    ''' This last group also holds shared, module-lifetime BindingSource instances. Nothing in this
    ''' module binds them.
    ''' </summary>
    Private ArbitragemBindingSource As New BindingSource
    Private CronologiaBindingSource As New BindingSource
    Private SubstitutosMandanteBindingSource As New BindingSource
    Private SubstitutosVisitanteBindingSource As New BindingSource
    Private ComissaoTecnicaFutebolBindingSource As New BindingSource
    Private CartoesAmarelosFutebolBindingSource As New BindingSource
    Private CartoesVermelhosFutebolBindingSource As New BindingSource
    Private GolsFutebolBindingSource As New BindingSource
    Private ObservacoesFutebolBindingSource As New BindingSource
    Private SubstituicoesFutebolBindingSource As New BindingSource
    Private ColetivaMandanteBindingSource As New BindingSource
    Private ColetivaVisitanteBindingSource As New BindingSource
    Private FaltasIndividuaisBindingSource As New BindingSource
    Private ComissaoTecnicaMandanteBindingSource As New BindingSource
    Private ComissaoTecnicaVisitanteBindingSource As New BindingSource


    ''' <summary>
    ''' Builds the per-side, per-period point-tally schema, one row per scored point. The table name
    ''' comes from the sigla and the period number. For example, ("A", 3) gives
    ''' "ContagemPontosCasa3" and ("b", 1) gives "ContagemPontosVisitante1".
    ''' </summary>
    Private Function createTableContagemPontosBasquete(ByVal sSigla As String, ByVal iEtapa As Int16) As DataTable
        ' LCase makes the match ignore case, so "a" and "A" both give Casa. IIf evaluates both
        ' branches and returns Object, and & converts that result to text. A Nothing sigla
        ' compares as unequal to "a" and falls through to Visitante. The Int16 is appended as
        ' plain decimal digits.
        Dim table As New DataTable("ContagemPontos" & IIf(LCase(sSigla) = "a", "Casa", "Visitante") & iEtapa)
        With table
            ' Type.GetType with "System.Byte[]" resolves to a byte array column, so images are
            ' stored as raw bytes rather than as Image objects.
            .Columns.Add("ImgFundoCamisa", Type.GetType("System.Byte[]"))
            .Columns.Add("ImgFundoPonto", Type.GetType("System.Byte[]"))
            .Columns.Add("NrCamisa", Type.GetType("System.String"))
            .Columns.Add("NrPeriodo", Type.GetType("System.Int32"))
            .Columns.Add("NrPonto", Type.GetType("System.Int32"))

            ' Rows created with NewRow start with "-" in NrCamisa instead of DBNull, so an
            ' unfilled jersey still prints a dash. This only works because NrCamisa is a String
            ' column here, unlike the Int32 NrCamisa in the player tables.
            .Columns("NrCamisa").DefaultValue = "-"
        End With

        Return table
    End Function

    ''' <summary>
    ''' Builds the single-table header schema named "JogoCampeonato", which holds officials, date
    ''' and times, competition names, logos and signatures. The table name is the same whatever
    ''' modality is active.
    ''' </summary>
    Private Function createTableCabecalhoJogo() As DataTable
        Dim table As New DataTable("JogoCampeonato")
        With table
            .Columns.Add("ArbitroPrincipal", Type.GetType("System.String"))
            .Columns.Add("Representante", Type.GetType("System.String"))
            .Columns.Add("Arbitro1", Type.GetType("System.String"))
            .Columns.Add("Arbitro2", Type.GetType("System.String"))
            .Columns.Add("Apontador", Type.GetType("System.String"))
            .Columns.Add("Cronometrista", Type.GetType("System.String"))
            .Columns.Add("Operador24", Type.GetType("System.String"))
            .Columns.Add("DtJogo", Type.GetType("System.String"))
            ' HrInicio and HrTermino take TimeSpan values, while DtJogo is text. Assigned values
            ' must be convertible to those types.
            .Columns.Add("HrInicio", Type.GetType("System.TimeSpan"))
            .Columns.Add("HrTermino", Type.GetType("System.TimeSpan"))
            .Columns.Add("NmCidade", Type.GetType("System.String"))


            ' The column set depends on CodModalidade as it stands at this moment. With 4 the
            ' table gains three columns (dscFederacao, SglUF, IndMasculino), with 5 it gains two
            ' shield images, and with any other value it gains none. Tables built under different
            ' settings therefore have different schemas.
            If __Parametros.CodModalidade = 4 Then
                .Columns.Add("dscFederacao", Type.GetType("System.String"))
                .Columns.Add("SglUF", Type.GetType("System.String"))
                .Columns.Add("IndMasculino", Type.GetType("System.Boolean"))
            ElseIf __Parametros.CodModalidade = 5 Then
                .Columns.Add("imgEscudoA", Type.GetType("System.Byte[]"))
                .Columns.Add("imgEscudoB", Type.GetType("System.Byte[]"))
            End If

            ' The optional columns are inserted before this point, so every later column's ordinal
            ' shifts. NmCidade is ordinal 10. NmCampeonato is then 11 normally, 14 when
            ' CodModalidade is 4, and 13 when it is 5. Access these columns by name, not by index.
            .Columns.Add("NmCampeonato", Type.GetType("System.String"))
            .Columns.Add("NmFase", Type.GetType("System.String"))
            .Columns.Add("NmCategoria", Type.GetType("System.String"))
            .Columns.Add("NmEquipeCasa", Type.GetType("System.String"))
            .Columns.Add("NmEquipeVisitante", Type.GetType("System.String"))
            .Columns.Add("NmFederacao", Type.GetType("System.String"))
            .Columns.Add("NmLocalJogo", Type.GetType("System.String"))
            .Columns.Add("QtDuracao", Type.GetType("System.String"))
            .Columns.Add("NrJogo", Type.GetType("System.Int32"))
            .Columns.Add("TxInicioTerminoJogo", Type.GetType("System.String"))
            ' PossuiRelatorio and SumulaRetificada are Boolean flags. The rest of this group is
            ' text, images held as bytes and the Int32 NrJogo and numRodada.
            .Columns.Add("PossuiRelatorio", Type.GetType("System.Boolean"))
            .Columns.Add("TxObservacao", Type.GetType("System.String"))
            .Columns.Add("LogoPatrocinador1", Type.GetType("System.Byte[]"))
            .Columns.Add("LogoPatrocinador2", Type.GetType("System.Byte[]"))
            .Columns.Add("LogoPatrocinador3", Type.GetType("System.Byte[]"))
            .Columns.Add("LogoPatrocinador4", Type.GetType("System.Byte[]"))
            .Columns.Add("LogoPatrocinador5", Type.GetType("System.Byte[]"))
            .Columns.Add("LogoPatrocinador6", Type.GetType("System.Byte[]"))
            .Columns.Add("LogoPatrocinador7", Type.GetType("System.Byte[]"))
            .Columns.Add("LogoPatrocinador8", Type.GetType("System.Byte[]"))
            .Columns.Add("LogoFederacao", Type.GetType("System.Byte[]"))
            .Columns.Add("AssinaturaRepresentante", Type.GetType("System.Byte[]"))
            .Columns.Add("AssinaturaApontador", Type.GetType("System.Byte[]"))
            .Columns.Add("AssinaturaArbitro1", Type.GetType("System.Byte[]"))
            .Columns.Add("AssinaturaArbitro2", Type.GetType("System.Byte[]"))
            .Columns.Add("AssinaturaArbitroPrincipal", Type.GetType("System.Byte[]"))
            .Columns.Add("AssinaturaCronometrista", Type.GetType("System.Byte[]"))
            .Columns.Add("AssinaturaOperador24", Type.GetType("System.Byte[]"))
            .Columns.Add("AssinaturaProtestoCasa", Type.GetType("System.Byte[]"))
            .Columns.Add("AssinaturaProtestoVisitante", Type.GetType("System.Byte[]"))
            .Columns.Add("AssinaturaCasaA", Type.GetType("System.Byte[]"))
            .Columns.Add("AssinaturaVisitanteA", Type.GetType("System.Byte[]"))
            .Columns.Add("numRodada", Type.GetType("System.Int32"))
            .Columns.Add("SumulaRetificada", Type.GetType("System.Boolean"))
        End With

        Return table
    End Function

    ''' <summary>
    ''' Builds the team-level schema ("EquipeCasa"/"EquipeVisitante") with staff names, the coach
    ''' signature and the per-period fouls and time-out grids. It uses the same table names as
    ''' createTableEquipes, so both schemas cannot be added to one DataSet for the same side,
    ''' because DataSet table names must be unique.
    ''' </summary>
    Private Function createTableEquipesBasquete(ByVal sSigla As String) As DataTable
        Dim table As New DataTable("Equipe" & IIf(LCase(sSigla) = "a", "Casa", "Visitante"))
        With table
            .Columns.Add("NmEquipe", Type.GetType("System.String"))
            .Columns.Add("AssistenteTecnico", Type.GetType("System.String"))
            .Columns.Add("AssistenteTecnico2", Type.GetType("System.String"))
            .Columns.Add("Tecnico", Type.GetType("System.String"))
            .Columns.Add("PossuiProtesto", Type.GetType("System.Boolean"))
            .Columns.Add("AssinaturaTecnico", Type.GetType("System.Byte[]"))

            'Faltas por equipe
            .Columns.Add("FltP11", Type.GetType("System.String"))
            ' With FltP11, the FltP columns form a 4 by 4 text grid, FltP{period}{slot}, covering
            ' periods 1 to 4 with four slots each. FltTec1 to FltTec12 follow as a flat list of
            ' twelve text cells.
            .Columns.Add("FltP12", Type.GetType("System.String"))
            .Columns.Add("FltP13", Type.GetType("System.String"))
            .Columns.Add("FltP14", Type.GetType("System.String"))
            .Columns.Add("FltP21", Type.GetType("System.String"))
            .Columns.Add("FltP22", Type.GetType("System.String"))
            .Columns.Add("FltP23", Type.GetType("System.String"))
            .Columns.Add("FltP24", Type.GetType("System.String"))
            .Columns.Add("FltP31", Type.GetType("System.String"))
            .Columns.Add("FltP32", Type.GetType("System.String"))
            .Columns.Add("FltP33", Type.GetType("System.String"))
            .Columns.Add("FltP34", Type.GetType("System.String"))
            .Columns.Add("FltP41", Type.GetType("System.String"))
            .Columns.Add("FltP42", Type.GetType("System.String"))
            .Columns.Add("FltP43", Type.GetType("System.String"))
            .Columns.Add("FltP44", Type.GetType("System.String"))
            .Columns.Add("FltTec1", Type.GetType("System.String"))
            .Columns.Add("FltTec2", Type.GetType("System.String"))
            .Columns.Add("FltTec3", Type.GetType("System.String"))
            .Columns.Add("FltTec4", Type.GetType("System.String"))
            .Columns.Add("FltTec5", Type.GetType("System.String"))
            .Columns.Add("FltTec6", Type.GetType("System.String"))
            .Columns.Add("FltTec7", Type.GetType("System.String"))
            .Columns.Add("FltTec8", Type.GetType("System.String"))
            .Columns.Add("FltTec9", Type.GetType("System.String"))
            .Columns.Add("FltTec10", Type.GetType("System.String"))
            .Columns.Add("FltTec11", Type.GetType("System.String"))
            .Columns.Add("FltTec12", Type.GetType("System.String"))


            ' These four byte-array columns hold marker images. One copy per team row lets report
            ' cells pick them from the same row.
            .Columns.Add("IgualAzul", Type.GetType("System.Byte[]"))
            .Columns.Add("IgualVermelho", Type.GetType("System.Byte[]"))
            .Columns.Add("XAzul", Type.GetType("System.Byte[]"))
            .Columns.Add("XVermelho", Type.GetType("System.Byte[]"))

            ' The PerFltTec types are not uniform. Columns 1, 2 and 4 are Int32 and the other nine
            ' are String. A value written to an Int32 one must be convertible to an integer or be
            ' DBNull, while the String ones accept any text.
            .Columns.Add("PerFltTec1", Type.GetType("System.Int32"))
            .Columns.Add("PerFltTec2", Type.GetType("System.Int32"))
            .Columns.Add("PerFltTec3", Type.GetType("System.String"))
            .Columns.Add("PerFltTec4", Type.GetType("System.Int32"))
            .Columns.Add("PerFltTec5", Type.GetType("System.String"))
            .Columns.Add("PerFltTec6", Type.GetType("System.String"))
            .Columns.Add("PerFltTec7", Type.GetType("System.String"))
            .Columns.Add("PerFltTec8", Type.GetType("System.String"))
            .Columns.Add("PerFltTec9", Type.GetType("System.String"))
            .Columns.Add("PerFltTec10", Type.GetType("System.String"))
            .Columns.Add("PerFltTec11", Type.GetType("System.String"))
            .Columns.Add("PerFltTec12", Type.GetType("System.String"))

            ' The time-out groups have different sizes: two slots (11, 12), three slots (21 to 23)
            ' and four extra slots (E1 to E4). Each slot has an Int32 PerTmp period column here
            ' and a matching String Tmp column below.
            .Columns.Add("PerTmp11", Type.GetType("System.Int32"))
            .Columns.Add("PerTmp12", Type.GetType("System.Int32"))

            .Columns.Add("PerTmp21", Type.GetType("System.Int32"))
            .Columns.Add("PerTmp22", Type.GetType("System.Int32"))
            .Columns.Add("PerTmp23", Type.GetType("System.Int32"))

            .Columns.Add("PerTmpE1", Type.GetType("System.Int32"))
            .Columns.Add("PerTmpE2", Type.GetType("System.Int32"))
            .Columns.Add("PerTmpE3", Type.GetType("System.Int32"))
            .Columns.Add("PerTmpE4", Type.GetType("System.Int32"))
            .Columns.Add("Tmp11", Type.GetType("System.String"))
            .Columns.Add("Tmp12", Type.GetType("System.String"))

            .Columns.Add("Tmp21", Type.GetType("System.String"))
            .Columns.Add("Tmp22", Type.GetType("System.String"))
            .Columns.Add("Tmp23", Type.GetType("System.String"))

            .Columns.Add("TmpE1", Type.GetType("System.String"))
            .Columns.Add("TmpE2", Type.GetType("System.String"))
            .Columns.Add("TmpE3", Type.GetType("System.String"))
            .Columns.Add("TmpE4", Type.GetType("System.String"))

            ' Only the three-slot group (21 to 23) gets a seconds column. The two-slot and extra
            ' groups have no matching SegundosTmp field.
            .Columns.Add("SegundosTmp21", Type.GetType("System.Int32"))
            .Columns.Add("SegundosTmp22", Type.GetType("System.Int32"))
            .Columns.Add("SegundosTmp23", Type.GetType("System.Int32"))


        End With

        Return table
    End Function


    ''' <summary>
    ''' Builds a short alternative team schema with Int32 counters and three text Tempo columns. Its
    ''' name comes from the same "a"/other rule and collides with the createTableEquipesBasquete
    ''' name for that side.
    ''' </summary>
    Private Function createTableEquipes(ByVal sSigla As String) As DataTable
        Dim table As New DataTable("Equipe" & IIf(LCase(sSigla) = "a", "Casa", "Visitante"))
        With table
            .Columns.Add("Nr7Metros", Type.GetType("System.Int32"))
            .Columns.Add("Nr7Certo", Type.GetType("System.Int32"))

            .Columns.Add("Tempo1", Type.GetType("System.String"))
            .Columns.Add("Tempo2", Type.GetType("System.String"))
            .Columns.Add("Tempo3", Type.GetType("System.String"))
        End With

        Return table
    End Function

    ''' <summary>
    ''' Builds the roster schema named "JogadorCasa" or "JogadorVisitante" with starter and played
    ''' flags, per-period points, fouls and playing time. Points are split into four periods plus
    ''' PE, with a separate NrPontosTotal column. Nothing here derives the total from the parts, so
    ''' whoever fills the row must keep them consistent.
    ''' </summary>
    Private Function createTableAtletasEquipeBasquete(ByVal sSigla As String) As DataTable
        Dim table As New DataTable("Jogador" & IIf(LCase(sSigla) = "a", "Casa", "Visitante"))
        With table

            .Columns.Add("EhTitular", Type.GetType("System.Boolean"))
            .Columns.Add("Jogou", Type.GetType("System.Boolean"))
            .Columns.Add("NmJogador", Type.GetType("System.String"))
            ' NrCamisa is Int32 here, so a "-" placeholder like the one in the point-tally table
            ' cannot be stored. A missing number has to stay DBNull.
            .Columns.Add("NrCamisa", Type.GetType("System.Int32"))
            .Columns.Add("NrE", Type.GetType("System.Int32"))
            .Columns.Add("NrFaltas", Type.GetType("System.Int32"))
            .Columns.Add("NrPeriodoEntrada", Type.GetType("System.Int32"))
            .Columns.Add("NrRegistro", Type.GetType("System.String"))
            .Columns.Add("StCapitao", Type.GetType("System.String"))
            ' Only four fundoFalta image columns exist, against six Falta text slots below. Code
            ' filling them per foul index has to stop at 4 for the images.
            .Columns.Add("fundoFalta1", Type.GetType("System.Byte[]"))
            .Columns.Add("fundoFalta2", Type.GetType("System.Byte[]"))
            .Columns.Add("fundoFalta3", Type.GetType("System.Byte[]"))
            .Columns.Add("fundoFalta4", Type.GetType("System.Byte[]"))
            .Columns.Add("fundoTItular", Type.GetType("System.Byte[]"))

            .Columns.Add("NrPontosP1", Type.GetType("System.Int32"))
            .Columns.Add("NrPontosP2", Type.GetType("System.Int32"))
            .Columns.Add("NrPontosP3", Type.GetType("System.Int32"))
            .Columns.Add("NrPontosP4", Type.GetType("System.Int32"))
            .Columns.Add("NrPontosPE", Type.GetType("System.Int32"))
            .Columns.Add("NrPontosTotal", Type.GetType("System.Int32"))
            ' Falta1 to Falta6 pair by index with PeriodoFalta1 to PeriodoFalta6. For example, a
            ' third foul goes in Falta3 and its period in PeriodoFalta3.
            .Columns.Add("Falta1", Type.GetType("System.String"))
            .Columns.Add("Falta2", Type.GetType("System.String"))
            .Columns.Add("Falta3", Type.GetType("System.String"))
            .Columns.Add("Falta4", Type.GetType("System.String"))
            .Columns.Add("Falta5", Type.GetType("System.String"))
            .Columns.Add("Falta6", Type.GetType("System.String"))
            .Columns.Add("PeriodoFalta1", Type.GetType("System.Int32"))
            .Columns.Add("PeriodoFalta2", Type.GetType("System.Int32"))
            .Columns.Add("PeriodoFalta3", Type.GetType("System.Int32"))
            .Columns.Add("PeriodoFalta4", Type.GetType("System.Int32"))
            .Columns.Add("PeriodoFalta5", Type.GetType("System.Int32"))
            .Columns.Add("PeriodoFalta6", Type.GetType("System.Int32"))
            ' TempoJogado takes a TimeSpan, so durations must be assigned as TimeSpan values or as
            ' something convertible to one.
            .Columns.Add("TempoJogado", Type.GetType("System.TimeSpan"))

        End With

        Return table
    End Function

    ''' <summary>
    ''' Builds an alternative roster schema with the same "Jogador" names as
    ''' createTableAtletasEquipeBasquete but only identity and Int32 count columns. Like the team
    ''' builders, the two versions cannot share a DataSet for the same side.
    ''' </summary>
    Private Function createTableAtletasEquipe(ByVal sSigla As String) As DataTable
        Dim table As New DataTable("Jogador" & IIf(LCase(sSigla) = "a", "Casa", "Visitante"))
        With table

            .Columns.Add("NmJogador", Type.GetType("System.String"))
            .Columns.Add("NrCamisa", Type.GetType("System.Int32"))
            .Columns.Add("NrRegistro", Type.GetType("System.String"))
            .Columns.Add("NrGols", Type.GetType("System.Int32"))
            .Columns.Add("NrAdvertencia", Type.GetType("System.Int32"))
            .Columns.Add("Nr2Minutos", Type.GetType("System.Int32"))
            .Columns.Add("NrDesqualificacao", Type.GetType("System.Int32"))
            .Columns.Add("NrRelatorio", Type.GetType("System.Int32"))


        End With

        Return table
    End Function

    ''' <summary>
    ''' Builds a small list schema for liberos. Unlike the other builders, it takes no side argument
    ''' and gives no table name, so one shape serves both teams. NrCamisa is text here, and
    ''' imgCapitao holds a captain marker as bytes. NrIndex is an Int32 that the caller supplies,
    ''' and nothing here generates it automatically.
    ''' </summary>
    Private Function createTableLiberos() As DataTable
        Dim table As New DataTable
        With table.Columns
            .Add("NrIndex", Type.GetType("System.Int32"))
            .Add("NmJogador", Type.GetType("System.String"))
            .Add("NrCamisa", Type.GetType("System.String"))
            .Add("imgCapitao", Type.GetType("System.Byte[]"))
        End With

        Return table
    End Function

End Module
