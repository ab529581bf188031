' Builds the empty DataTable schemas that the sports reports fill: game result, per-period
' scoring, bench staff, timeouts, play-by-play, box office, futsal sheets and volleyball
' scoresheet parts. Each function makes a new table with columns only and no rows, and the caller
' adds rows and writes values by these exact column names, so renaming a column breaks any caller
' that sets it by name. Only createTablePontuacaoPeriodo reads shared state: the module-level
' __Parametros.CodModalidade must be set before it is called. Several functions declare no return
' type and so return Object, which callers must cast or use late-bound.
Imports CalroLix.DSRelatoriosBasquete

Partial Public Module MRelatoriosBasquete

#Region "Create Table's"
    ''' <summary>
    ''' Result schema: the three team names are plain strings and the two scores are Int32, so the
    ''' winner's name is stored, not worked out from the scores. The bWO flag sits beside the
    ''' scores, and nothing here links the two.
    ''' </summary>
    Private Function createTableResultadoJogo() As DataTable

        Dim __Table As New DataTable("ResultadoJogo")

        With __Table
            .Columns.Add("NmEquipeCasa", Type.GetType("System.String"))
            .Columns.Add("NmEquipeVencedora", Type.GetType("System.String"))
            .Columns.Add("NmEquipeVisitante", Type.GetType("System.String"))
            .Columns.Add("NrPlacarEquipeCasa", Type.GetType("System.Int32"))
            .Columns.Add("NrPlacarEquipeVisitante", Type.GetType("System.Int32"))
            .Columns.Add("bWO", Type.GetType("System.Boolean"))
        End With

        Return __Table
    End Function

    ''' <summary>
    ''' The column count depends on __Parametros.CodModalidade at call time, so two calls made under
    ''' different settings give tables with different shapes.
    ''' </summary>
    Private Function createTablePontuacaoPeriodo() As DataTable

        Dim __Table As New DataTable("PontuacaoPeriodo")

        With __Table
            ' Home columns hold four periods, an extra period (PE) and a total (T). T has no
            ' Expression, so the caller must store the sum. For example, periods 10, 12, 8, 15 and
            ' extra 0 need 45 written into EquipeCasaT by hand.
            .Columns.Add("EquipeCasaP1", Type.GetType("System.Int32"))
            .Columns.Add("EquipeCasaP2", Type.GetType("System.Int32"))
            .Columns.Add("EquipeCasaP3", Type.GetType("System.Int32"))
            .Columns.Add("EquipeCasaP4", Type.GetType("System.Int32"))
            .Columns.Add("EquipeCasaPE", Type.GetType("System.Int32"))
            .Columns.Add("EquipeCasaT", Type.GetType("System.Int32"))
            ' The visitor block repeats the home block's six columns in the same order, so the two
            ' sides line up column for column.
            .Columns.Add("EquipeVisitanteP1", Type.GetType("System.Int32"))
            .Columns.Add("EquipeVisitanteP2", Type.GetType("System.Int32"))
            .Columns.Add("EquipeVisitanteP3", Type.GetType("System.Int32"))
            .Columns.Add("EquipeVisitanteP4", Type.GetType("System.Int32"))
            .Columns.Add("EquipeVisitantePE", Type.GetType("System.Int32"))
            .Columns.Add("EquipeVisitanteT", Type.GetType("System.Int32"))

            ' Only when CodModalidade equals 3 are ten time-of-day columns added, bringing the
            ' table from 12 to 22 columns. Any other value leaves just the twelve Int32 score
            ' columns. The times are strings, so no format is enforced.
            If __Parametros.CodModalidade = 3 Then
                .Columns.Add("HorarioInicioPrimeiroTempo", Type.GetType("System.String"))
                .Columns.Add("HorarioFimPrimeiroTempo", Type.GetType("System.String"))
                .Columns.Add("HorarioInicioSegundoTempo", Type.GetType("System.String"))
                .Columns.Add("HorarioFimSegundoTempo", Type.GetType("System.String"))
                .Columns.Add("HorarioInicioTempoExtra", Type.GetType("System.String"))
                .Columns.Add("HorarioFimTempoExtra", Type.GetType("System.String"))
                .Columns.Add("HorarioInicioJogo", Type.GetType("System.String"))
                .Columns.Add("HorarioFimJogo", Type.GetType("System.String"))
                .Columns.Add("HorarioInicioPenaltys", Type.GetType("System.String"))
                .Columns.Add("HorarioFimPenaltys", Type.GetType("System.String"))
            End If
        End With

        Return __Table
    End Function

    ''' <summary>
    ''' The bench table has two free-text columns, function and professional. Its name carries a
    ''' Casa or Visitante suffix so that home and visitor tables can sit side by side.
    ''' </summary>
    Private Function createTableComponenteBancoBasquete(ByVal sSigla As String) As DataTable

        ' The match ignores case. "A" or "a" gives "ComponenteBancoCasa", and any other value,
        ' including "b", gives "ComponenteBancoVisitante". IIf returns Object, and the & joins it
        ' as text.
        Dim __Table As New DataTable("ComponenteBanco" & IIf(LCase(sSigla) = "a", "Casa", "Visitante"))

        With __Table
            .Columns.Add("Funcao", Type.GetType("System.String"))
            .Columns.Add("Profissional", Type.GetType("System.String"))
        End With

        Return __Table
    End Function

    ''' <summary>
    ''' This uses the same naming rule as createTableComponenteBancoBasquete, so for the same sSigla
    ''' both produce the same TableName but with different columns. Keep the two apart when they go
    ''' into one DataSet, because table names there must be unique.
    ''' </summary>
    Private Function createTableComponenteBanco(ByVal sSigla As String) As DataTable

        Dim __Table As New DataTable("ComponenteBanco" & IIf(LCase(sSigla) = "a", "Casa", "Visitante"))

        With __Table
            .Columns.Add("RegProfissional", Type.GetType("System.String"))
            .Columns.Add("NmProfissional", Type.GetType("System.String"))
            ' Each sanction kind is an Int32 count per professional, while the ejection time is
            ' kept as a string.
            .Columns.Add("FltProAdvertencia", Type.GetType("System.Int32"))
            .Columns.Add("FltPro2Minutos", Type.GetType("System.Int32"))
            .Columns.Add("FltProDesqualificante", Type.GetType("System.Int32"))
            .Columns.Add("HrExpulsao", Type.GetType("System.String"))
        End With

        Return __Table
    End Function

    ''' <summary>
    ''' A timeout row records the five players on court as Int32 numbers, the period, the score as
    ''' text and the clock. The name gets the same Casa/Visitante suffix rule as the bench tables.
    ''' </summary>
    Private Function createTablePedidoTempo(ByVal sSigla As String) As DataTable

        Dim __Table As New DataTable("PedidoTempo" & IIf(LCase(sSigla) = "a", "Casa", "Visitante"))

        With __Table
            .Columns.Add("Jogador1", Type.GetType("System.Int32"))
            .Columns.Add("Jogador2", Type.GetType("System.Int32"))
            .Columns.Add("Jogador3", Type.GetType("System.Int32"))
            .Columns.Add("Jogador4", Type.GetType("System.Int32"))
            .Columns.Add("Jogador5", Type.GetType("System.Int32"))
            .Columns.Add("Periodo", Type.GetType("System.Int32"))
            .Columns.Add("Placar", Type.GetType("System.String"))
            ' Tempo is the only TimeSpan column in the module, so values put here must be
            ' TimeSpan. A formatted string like the ones the other tables use would not fit this
            ' column.
            .Columns.Add("Tempo", Type.GetType("System.TimeSpan"))
        End With

        Return __Table
    End Function

    ''' <summary>
    ''' No return type is declared, so the table comes back as Object. Each row carries the play
    ''' text for both sides, the score, the people involved and the clock text.
    ''' </summary>
    Private Function createTableLanceALance()
        Dim __Table As New DataTable("LanceALance")

        With __Table
            ' The eight sponsor logos are byte-array columns in the same table as the play data,
            ' so the logo bytes are repeated on every row the caller fills.
            .Columns.Add("LogoPatrocinador1", Type.GetType("System.Byte[]"))
            .Columns.Add("LogoPatrocinador2", Type.GetType("System.Byte[]"))
            .Columns.Add("LogoPatrocinador3", Type.GetType("System.Byte[]"))
            .Columns.Add("LogoPatrocinador4", Type.GetType("System.Byte[]"))
            .Columns.Add("LogoPatrocinador5", Type.GetType("System.Byte[]"))
            .Columns.Add("LogoPatrocinador6", Type.GetType("System.Byte[]"))
            .Columns.Add("LogoPatrocinador7", Type.GetType("System.Byte[]"))
            .Columns.Add("LogoPatrocinador8", Type.GetType("System.Byte[]"))

            .Columns.Add("AcaoEquipeCasa", Type.GetType("System.String"))
            .Columns.Add("AcaoEquipeVisitante", Type.GetType("System.String"))
            .Columns.Add("Placar", Type.GetType("System.String"))
            .Columns.Add("ProfissionalEquipeCasa", Type.GetType("System.String"))
            .Columns.Add("ProfissionalEquipeVisitante", Type.GetType("System.String"))
            .Columns.Add("Tempo", Type.GetType("System.String"))
            ' dat_ctr_inclusao is the only DateTime column here, and QTD_TEMPO_JOGO and NUM_ETAPA
            ' are Int32, so these three take typed values while the other play fields take text.
            .Columns.Add("dat_ctr_inclusao", Type.GetType("System.DateTime"))
            .Columns.Add("QTD_TEMPO_JOGO", Type.GetType("System.Int32"))
            .Columns.Add("NUM_ETAPA", Type.GetType("System.Int32"))
        End With

        Return __Table
    End Function
    ''' <summary>
    ''' The box-office table reuses the TableName "LanceALance" from createTableLanceALance and
    ''' createTableGolsFutsal. A DataSet can hold only one table under that name, so these tables
    ''' can't be added to one DataSet unless they are renamed.
    ''' </summary>
    Private Function createTableBordero()
        Dim __Table As New DataTable("LanceALance")

        With __Table
            .Columns.Add("LogoPatrocinador1", Type.GetType("System.Byte[]"))
            .Columns.Add("LogoPatrocinador2", Type.GetType("System.Byte[]"))
            .Columns.Add("LogoPatrocinador3", Type.GetType("System.Byte[]"))
            .Columns.Add("LogoPatrocinador4", Type.GetType("System.Byte[]"))
            .Columns.Add("LogoPatrocinador5", Type.GetType("System.Byte[]"))
            .Columns.Add("LogoPatrocinador6", Type.GetType("System.Byte[]"))
            .Columns.Add("LogoPatrocinador7", Type.GetType("System.Byte[]"))
            .Columns.Add("LogoPatrocinador8", Type.GetType("System.Byte[]"))

            ' Seven ticket categories each get an Int32 quantity here and a Decimal value below,
            ' in the same order: Cadeira, CadeiraMeia, Arquibancada, ArquibancadaMeia,
            ' VendaAntecipada, Socios, Outros.
            .Columns.Add("QuantidadeCadeira", Type.GetType("System.Int32"))
            .Columns.Add("QuantidadeCadeiraMeia", Type.GetType("System.Int32"))
            .Columns.Add("QuantidadeArquibancada", Type.GetType("System.Int32"))
            .Columns.Add("QuantidadeArquibancadaMeia", Type.GetType("System.Int32"))
            .Columns.Add("QuantidadeVendaAntecipada", Type.GetType("System.Int32"))
            .Columns.Add("QuantidadeSocios", Type.GetType("System.Int32"))
            .Columns.Add("QuantidadeOutros", Type.GetType("System.Int32"))

            ' The money columns are Decimal, so sums of prices keep exact cents.
            .Columns.Add("ValorCadeira", Type.GetType("System.Decimal"))
            .Columns.Add("ValorCadeiraMeia", Type.GetType("System.Decimal"))
            .Columns.Add("ValorArquibancada", Type.GetType("System.Decimal"))
            .Columns.Add("ValorArquibancadaMeia", Type.GetType("System.Decimal"))
            .Columns.Add("ValorVendaAntecipada", Type.GetType("System.Decimal"))
            .Columns.Add("ValorSocios", Type.GetType("System.Decimal"))
            .Columns.Add("ValorOutros", Type.GetType("System.Decimal"))

            ' ValorTotalBruto has no Expression tying it to the seven Valor columns, so the caller
            ' stores the gross total itself. For example, 100.00 + 50.00 + 0 + ... must be written
            ' in as 150.00.
            .Columns.Add("ValorTotalBruto", Type.GetType("System.Decimal"))

            ' The free-entry groups have counts only, with no matching value columns, so they stay
            ' out of any money total.
            .Columns.Add("QuantidadeConvidados", Type.GetType("System.Int32"))
            .Columns.Add("QuantidadeCredenciados", Type.GetType("System.Int32"))
            .Columns.Add("QuantidadeImprensa", Type.GetType("System.Int32"))

            .Columns.Add("RepresentanteFederacao", Type.GetType("System.String"))
            .Columns.Add("RepresentanteFiliado", Type.GetType("System.String"))

            ' The two signatures are stored as raw bytes next to the representatives' names.
            .Columns.Add("AssinaturaRepresentanteFederacao", Type.GetType("System.Byte[]"))
            .Columns.Add("AssinaturaRepresentanteFiliado", Type.GetType("System.Byte[]"))
        End With

        Return __Table
    End Function

    ''' <summary>
    ''' This table has no TableName. The jersey number and the point are strings, so values like "7"
    ''' or a mark are stored as text and not checked as numbers.
    ''' </summary>
    Private Function createTableSeteMetros()
        Dim __Table As New DataTable

        With __Table
            .Columns.Add("Num", Type.GetType("System.String"))
            .Columns.Add("NomAtleta", Type.GetType("System.String"))
            .Columns.Add("Ponto", Type.GetType("System.String"))
        End With

        Return __Table
    End Function

    ''' <summary>
    ''' This table has no TableName. It holds the two scores and the two team names, all as strings,
    ''' so scores are stored already formatted.
    ''' </summary>
    Private Function createTableDadosJogo()
        Dim __Table As New DataTable

        With __Table
            .Columns.Add("PlacarA", Type.GetType("System.String"))
            .Columns.Add("PlacarB", Type.GetType("System.String"))
            .Columns.Add("TimeA", Type.GetType("System.String"))
            .Columns.Add("TimeB", Type.GetType("System.String"))
        End With

        Return __Table
    End Function

    ''' <summary>
    ''' This table has no TableName. It has two timeout slots and five foul slots for each of two
    ''' periods, all strings, so a row can hold at most five fouls per period in these columns.
    ''' </summary>
    Private Function createTableEstatisticasFutsal()
        Dim __Table As New DataTable

        With __Table
            .Columns.Add("PedidosTempo1", Type.GetType("System.String"))
            .Columns.Add("PedidosTempo2", Type.GetType("System.String"))
            .Columns.Add("FaltaPrimeiroPeriodo1", Type.GetType("System.String"))
            .Columns.Add("FaltaPrimeiroPeriodo2", Type.GetType("System.String"))
            .Columns.Add("FaltaPrimeiroPeriodo3", Type.GetType("System.String"))
            .Columns.Add("FaltaPrimeiroPeriodo4", Type.GetType("System.String"))
            .Columns.Add("FaltaPrimeiroPeriodo5", Type.GetType("System.String"))
            .Columns.Add("FaltaSegundoPeriodo1", Type.GetType("System.String"))
            .Columns.Add("FaltaSegundoPeriodo2", Type.GetType("System.String"))
            .Columns.Add("FaltaSegundoPeriodo3", Type.GetType("System.String"))
            .Columns.Add("FaltaSegundoPeriodo4", Type.GetType("System.String"))
            .Columns.Add("FaltaSegundoPeriodo5", Type.GetType("System.String"))
        End With

        Return __Table
    End Function

    ''' <summary>
    ''' This one is Public and returns Object. Index is the only Int32 column and lets rows be
    ''' ordered, while the five players are free-text strings.
    ''' </summary>
    Public Function createTableIniciantesFutsal()
        Dim __Table As New DataTable

        With __Table
            .Columns.Add("Index", Type.GetType("System.Int32"))
            .Columns.Add("Jogador1", Type.GetType("System.String"))
            .Columns.Add("Jogador2", Type.GetType("System.String"))
            .Columns.Add("Jogador3", Type.GetType("System.String"))
            .Columns.Add("Jogador4", Type.GetType("System.String"))
            .Columns.Add("Jogador5", Type.GetType("System.String"))
        End With

        Return __Table
    End Function

    ''' <summary>
    ''' This returns DataTable. It has a fixed 27 goal-time string columns in one row, and its
    ''' TableName "LanceALance" is shared with two other tables in this module.
    ''' </summary>
    Public Function createTableGolsFutsal() As DataTable
        Dim __Table As New DataTable("LanceALance")

        With __Table
            .Columns.Add("HrGol1", Type.GetType("System.String"))
            .Columns.Add("HrGol2", Type.GetType("System.String"))
            .Columns.Add("HrGol3", Type.GetType("System.String"))
            .Columns.Add("HrGol4", Type.GetType("System.String"))
            .Columns.Add("HrGol5", Type.GetType("System.String"))
            .Columns.Add("HrGol6", Type.GetType("System.String"))
            .Columns.Add("HrGol7", Type.GetType("System.String"))
            .Columns.Add("HrGol8", Type.GetType("System.String"))
            .Columns.Add("HrGol9", Type.GetType("System.String"))
            .Columns.Add("HrGol10", Type.GetType("System.String"))
            .Columns.Add("HrGol11", Type.GetType("System.String"))
            .Columns.Add("HrGol12", Type.GetType("System.String"))
            .Columns.Add("HrGol13", Type.GetType("System.String"))
            .Columns.Add("HrGol14", Type.GetType("System.String"))
            .Columns.Add("HrGol15", Type.GetType("System.String"))
            .Columns.Add("HrGol16", Type.GetType("System.String"))
            .Columns.Add("HrGol17", Type.GetType("System.String"))
            .Columns.Add("HrGol18", Type.GetType("System.String"))
            .Columns.Add("HrGol19", Type.GetType("System.String"))
            .Columns.Add("HrGol20", Type.GetType("System.String"))
            .Columns.Add("HrGol21", Type.GetType("System.String"))
            .Columns.Add("HrGol22", Type.GetType("System.String"))
            .Columns.Add("HrGol23", Type.GetType("System.String"))
            .Columns.Add("HrGol24", Type.GetType("System.String"))
            .Columns.Add("HrGol25", Type.GetType("System.String"))
            .Columns.Add("HrGol26", Type.GetType("System.String"))
            .Columns.Add("HrGol27", Type.GetType("System.String"))
        End With

        Return __Table
    End Function

    ''' <summary>
    ''' Each row puts a professional from side A and one from side B around a shared function
    ''' abbreviation, with NrIndex as the row number.
    ''' </summary>
    Private Function createTableComissaoVolei()
        Dim __Table As New DataTable
        With __Table.Columns
            .Add("NmProfissionalA", Type.GetType("System.String"))
            .Add("SglFuncao", Type.GetType("System.String"))
            .Add("NmProfissionalB", Type.GetType("System.String"))
            .Add("NrIndex", Type.GetType("System.Int32"))
        End With

        Return __Table
    End Function

    ''' <summary>
    ''' The set-result columns mirror around NumEtapa and Duracao: timeouts, substitutions, win and
    ''' points for A on the left, then the same for B in reverse order. Every column except NrIndex
    ''' is a string.
    ''' </summary>
    Private Function createTableResultadosSets()
        Dim __Table As New DataTable
        With __Table.Columns
            .Add("NrIndex", Type.GetType("System.Int32"))
            .Add("TempoA", Type.GetType("System.String"))
            .Add("SubsA", Type.GetType("System.String"))
            .Add("VitoriaA", Type.GetType("System.String"))
            .Add("PontosA", Type.GetType("System.String"))
            .Add("NumEtapa", Type.GetType("System.String"))
            .Add("Duracao", Type.GetType("System.String"))
            .Add("PontosB", Type.GetType("System.String"))
            .Add("VitoriaB", Type.GetType("System.String"))
            .Add("SubsB", Type.GetType("System.String"))
            .Add("TempoB", Type.GetType("System.String"))
        End With

        Return __Table
    End Function

    ''' <summary>
    ''' Six starter and six substitute numbers are Int32. Entry and exit times are strings, and
    ''' index n in each group refers to the same court slot n.
    ''' </summary>
    Private Function createTableSubsSets()
        Dim __Table As New DataTable

        With __Table.Columns

            .Add("Iniciante1", Type.GetType("System.Int32"))
            .Add("Iniciante2", Type.GetType("System.Int32"))
            .Add("Iniciante3", Type.GetType("System.Int32"))
            .Add("Iniciante4", Type.GetType("System.Int32"))
            .Add("Iniciante5", Type.GetType("System.Int32"))
            .Add("Iniciante6", Type.GetType("System.Int32"))
            .Add("Substituto1", Type.GetType("System.Int32"))
            .Add("Substituto2", Type.GetType("System.Int32"))
            .Add("Substituto3", Type.GetType("System.Int32"))
            .Add("Substituto4", Type.GetType("System.Int32"))
            .Add("Substituto5", Type.GetType("System.Int32"))
            .Add("Substituto6", Type.GetType("System.Int32"))

            .Add("TempoEntrada1", Type.GetType("System.String"))
            .Add("TempoEntrada2", Type.GetType("System.String"))
            .Add("TempoEntrada3", Type.GetType("System.String"))
            .Add("TempoEntrada4", Type.GetType("System.String"))
            .Add("TempoEntrada5", Type.GetType("System.String"))
            .Add("TempoEntrada6", Type.GetType("System.String"))
            .Add("TempoSaida1", Type.GetType("System.String"))
            .Add("TempoSaida2", Type.GetType("System.String"))
            .Add("TempoSaida3", Type.GetType("System.String"))
            .Add("TempoSaida4", Type.GetType("System.String"))
            .Add("TempoSaida5", Type.GetType("System.String"))
            .Add("TempoSaida6", Type.GetType("System.String"))

        End With

        Return __Table
    End Function

    ''' <summary>
    ''' Each of six players gets two point columns (_1 and _2), plus NrIndex for the row order.
    ''' </summary>
    Private Function createTablePontosSaque() As DataTable
        Dim __Table As New DataTable
        With __Table.Columns
            .Add("NrIndex", Type.GetType("System.Int32"))
            ' Jogador1_1_PONTOS is declared as String, while the other eleven point columns are
            ' Int32.
            .Add("Jogador1_1_PONTOS", Type.GetType("System.String"))
            .Add("Jogador1_2_PONTOS", Type.GetType("System.Int32"))
            .Add("Jogador2_1_PONTOS", Type.GetType("System.Int32"))
            .Add("Jogador2_2_PONTOS", Type.GetType("System.Int32"))
            .Add("Jogador3_1_PONTOS", Type.GetType("System.Int32"))
            .Add("Jogador3_2_PONTOS", Type.GetType("System.Int32"))
            .Add("Jogador4_1_PONTOS", Type.GetType("System.Int32"))
            .Add("Jogador4_2_PONTOS", Type.GetType("System.Int32"))
            .Add("Jogador5_1_PONTOS", Type.GetType("System.Int32"))
            .Add("Jogador5_2_PONTOS", Type.GetType("System.Int32"))
            .Add("Jogador6_1_PONTOS", Type.GetType("System.Int32"))
            .Add("Jogador6_2_PONTOS", Type.GetType("System.Int32"))

        End With

        Return __Table
    End Function

    ''' <summary>
    ''' The two referees and the two scorers each take three columns: name, state abbreviation and
    ''' signature bytes. The four line judges have a name only. Captains have a name and signature,
    ''' and coaches have a signature only.
    ''' </summary>
    Private Function createTableObservacoes() As DataTable
        Dim __Table As New DataTable
        With __Table.Columns
            .Add("Arbitro1", Type.GetType("System.String"))
            .Add("SglUfA1", Type.GetType("System.String"))
            .Add("AssinaturaA1", Type.GetType("System.Byte[]"))
            .Add("Arbitro2", Type.GetType("System.String"))
            .Add("SglUfA2", Type.GetType("System.String"))
            .Add("AssinaturaA2", Type.GetType("System.Byte[]"))
            .Add("Apontador", Type.GetType("System.String"))
            .Add("SglUfAp", Type.GetType("System.String"))
            .Add("AssinaturaAp", Type.GetType("System.Byte[]"))
            .Add("ApontadorAssist", Type.GetType("System.String"))
            .Add("SglUfApAs", Type.GetType("System.String"))
            .Add("AssinaturaApAs", Type.GetType("System.Byte[]"))
            .Add("JuizLinha1", Type.GetType("System.String"))
            .Add("JuizLinha2", Type.GetType("System.String"))
            .Add("JuizLinha3", Type.GetType("System.String"))
            .Add("JuizLinha4", Type.GetType("System.String"))
            .Add("CapitaoA", Type.GetType("System.String"))
            .Add("CapitaoB", Type.GetType("System.String"))
            .Add("AssinaturaCapitaoA", Type.GetType("System.Byte[]"))
            .Add("AssinaturaCapitaoB", Type.GetType("System.Byte[]"))
            .Add("AssinaturaTecnicoA", Type.GetType("System.Byte[]"))
            .Add("AssinaturaTecnicoB", Type.GetType("System.Byte[]"))

        End With

        Return __Table
    End Function

    ''' <summary>
    ''' This table has no TableName. It holds a Boolean exit indicator beside the coach's and
    ''' captain's names.
    ''' </summary>
    Private Function createTableInfoFutsal() As DataTable
        Dim __Table As New DataTable
        With __Table.Columns
            .Add("IndSaida", Type.GetType("System.Boolean"))
            .Add("NmTecnico", Type.GetType("System.String"))
            .Add("NmCapitao", Type.GetType("System.String"))
        End With

        Return __Table
    End Function

    ''' <summary>
    ''' The set header has start and end times for five sets and left/right team names for sets 1 to
    ''' 4. The X and XX columns carry the extra sets' names and abbreviations, and there is one
    ''' description pair per side for sets 1 to 4 plus single X, XX and XXX descriptions. Everything
    ''' is a string.
    ''' </summary>
    Private Function createTableCabecalhoSets() As DataTable
        Dim __Table As New DataTable
        With __Table.Columns

            .Add("HrInicio1", Type.GetType("System.String"))
            .Add("HrFim1", Type.GetType("System.String"))
            .Add("HrInicio2", Type.GetType("System.String"))
            .Add("HrFim2", Type.GetType("System.String"))
            .Add("HrInicio3", Type.GetType("System.String"))
            .Add("HrFim3", Type.GetType("System.String"))
            .Add("HrInicio4", Type.GetType("System.String"))
            .Add("HrFim4", Type.GetType("System.String"))
            .Add("HrInicio5", Type.GetType("System.String"))
            .Add("HrFim5", Type.GetType("System.String"))

            .Add("NmTimeEsquerda1", Type.GetType("System.String"))
            .Add("NmTimeDireita1", Type.GetType("System.String"))
            .Add("NmTimeEsquerda2", Type.GetType("System.String"))
            .Add("NmTimeDireita2", Type.GetType("System.String"))
            .Add("NmTimeEsquerda3", Type.GetType("System.String"))
            .Add("NmTimeDireita3", Type.GetType("System.String"))
            .Add("NmTimeEsquerda4", Type.GetType("System.String"))
            .Add("NmTimeDireita4", Type.GetType("System.String"))
            .Add("NmTimeX", Type.GetType("System.String"))
            .Add("NmTimeXX", Type.GetType("System.String"))

            .Add("SglTimeX", Type.GetType("System.String"))
            .Add("SglTimeXX", Type.GetType("System.String"))
            .Add("SglTimeXXX", Type.GetType("System.String"))
            .Add("PtsTroca", Type.GetType("System.String"))

            .Add("dscE1A", Type.GetType("System.String"))
            .Add("dscE1B", Type.GetType("System.String"))
            .Add("dscE2A", Type.GetType("System.String"))
            .Add("dscE2B", Type.GetType("System.String"))
            .Add("dscE3A", Type.GetType("System.String"))
            .Add("dscE3B", Type.GetType("System.String"))
            .Add("dscE4A", Type.GetType("System.String"))
            .Add("dscE4B", Type.GetType("System.String"))
            .Add("dscEX", Type.GetType("System.String"))
            .Add("dscEXX", Type.GetType("System.String"))
            .Add("dscEXXX", Type.GetType("System.String"))

        End With

        Return __Table
    End Function

    ''' <summary>
    ''' The TableName joins the upper-cased abbreviation and the stage number, so "b" with iEtapa 3
    ''' gives "ContagemPontosB3". Each side and set gets its own name this way, so tables can be
    ''' told apart inside one DataSet.
    ''' </summary>
    Private Function createTableContagemPontosVolei(sSigla As String, iEtapa As Int16, Optional ByVal iXnum As Integer = 0) As DataTable

        'iXnum = 0 ok
        'iXnum = 1 x
        'iXnum = 2 XX
        'iXnum = 3 XXX

        Dim __Table As New DataTable("ContagemPontos" & UCase(sSigla) & iEtapa)

        With __Table
            ' Columns come in image/number pairs. iXnum 0 gives four pairs (eight columns), 1
            ' gives one pair (two columns), and any other value gives three pairs (six columns).
            If iXnum = 0 Then
                .Columns.Add("ImgFundoPontoCol1", Type.GetType("System.Byte[]"))
                .Columns.Add("ImgFundoPontoCol2", Type.GetType("System.Byte[]"))
                .Columns.Add("ImgFundoPontoCol3", Type.GetType("System.Byte[]"))
                .Columns.Add("ImgFundoPontoCol4", Type.GetType("System.Byte[]"))
                .Columns.Add("NrPontoCol1", Type.GetType("System.Int32"))
                .Columns.Add("NrPontoCol2", Type.GetType("System.Int32"))
                .Columns.Add("NrPontoCol3", Type.GetType("System.Int32"))
                .Columns.Add("NrPontoCol4", Type.GetType("System.Int32"))
            Else
                ' Case Else catches 2 and 3 and also any other non-zero value, including negative
                ' numbers, so an unexpected iXnum still gets the three-column layout.
                Select Case iXnum
                    Case 1
                        .Columns.Add("ImgFundoPontoCol1", Type.GetType("System.Byte[]"))
                        .Columns.Add("NrPontoCol1", Type.GetType("System.Int32"))
                    Case Else
                        .Columns.Add("ImgFundoPontoCol1", Type.GetType("System.Byte[]"))
                        .Columns.Add("ImgFundoPontoCol2", Type.GetType("System.Byte[]"))
                        .Columns.Add("ImgFundoPontoCol3", Type.GetType("System.Byte[]"))
                        .Columns.Add("NrPontoCol1", Type.GetType("System.Int32"))
                        .Columns.Add("NrPontoCol2", Type.GetType("System.Int32"))
                        .Columns.Add("NrPontoCol3", Type.GetType("System.Int32"))
                End Select
            End If
        End With

        Return __Table
    End Function

    Private Function createTableSancoes()
        Dim __Table As New DataTable
        With __Table
            ' Each sanction row has its index, team abbreviation, set number and score text. Four
            ' string flag columns follow, and nothing here stops more than one of them from being
            ' set on the same row.
            .Columns.Add("NrIndex", Type.GetType("System.Int32"))
            .Columns.Add("SglTime", Type.GetType("System.String"))
            .Columns.Add("NumSet", Type.GetType("System.Int32"))
            .Columns.Add("DscPlacar", Type.GetType("System.String"))
            .Columns.Add("IndA", Type.GetType("System.String"))
            .Columns.Add("IndP", Type.GetType("System.String"))
            .Columns.Add("IndE", Type.GetType("System.String"))
            .Columns.Add("IndD", Type.GetType("System.String"))
        End With

        Return __Table
    End Function

    ''' <summary>
    ''' This holds the match start, end and duration, plus the winner and the score description, all
    ''' as preformatted strings.
    ''' </summary>
    Private Function createTableHorariosVolei() As DataTable
        Dim __Table As New DataTable
        With __Table
            .Columns.Add("HrInicio", Type.GetType("System.String"))
            .Columns.Add("HrTermino", Type.GetType("System.String"))
            .Columns.Add("HrDuracao", Type.GetType("System.String"))
            .Columns.Add("NmVencedor", Type.GetType("System.String"))
            .Columns.Add("dscPlacar", Type.GetType("System.String"))
        End With

        Return __Table
    End Function

    Private Function createTablePedidoTempoVolei() As DataTable
        Dim __Table As New DataTable
        With __Table
            ' Two timeout slots per side (A, B) for each of sets 1 to 4. The X, XX and XXX sets
            ' get only two slots each, with no A/B split.
            .Columns.Add("tmp1A1", Type.GetType("System.String"))
            .Columns.Add("tmp1A2", Type.GetType("System.String"))
            .Columns.Add("tmp1B1", Type.GetType("System.String"))
            .Columns.Add("tmp1B2", Type.GetType("System.String"))

            .Columns.Add("tmp2A1", Type.GetType("System.String"))
            .Columns.Add("tmp2A2", Type.GetType("System.String"))
            .Columns.Add("tmp2B1", Type.GetType("System.String"))
            .Columns.Add("tmp2B2", Type.GetType("System.String"))

            .Columns.Add("tmp3A1", Type.GetType("System.String"))
            .Columns.Add("tmp3A2", Type.GetType("System.String"))
            .Columns.Add("tmp3B1", Type.GetType("System.String"))
            .Columns.Add("tmp3B2", Type.GetType("System.String"))

            .Columns.Add("tmp4A1", Type.GetType("System.String"))
            .Columns.Add("tmp4A2", Type.GetType("System.String"))
            .Columns.Add("tmp4B1", Type.GetType("System.String"))
            .Columns.Add("tmp4B2", Type.GetType("System.String"))

            .Columns.Add("tmpX1", Type.GetType("System.String"))
            .Columns.Add("tmpX2", Type.GetType("System.String"))

            .Columns.Add("tmpXX1", Type.GetType("System.String"))
            .Columns.Add("tmpXX2", Type.GetType("System.String"))

            .Columns.Add("tmpXXX1", Type.GetType("System.String"))
            .Columns.Add("tmpXXX2", Type.GetType("System.String"))
        End With

        Return __Table
    End Function

    ''' <summary>
    ''' This table has no TableName. It holds two pairs of numbers for A and B and three
    ''' abbreviation columns (SiglaTB1 to SiglaTB3), all strings.
    ''' </summary>
    Private Function createTableSiglasSetLibero() As DataTable
        Dim __Table As New DataTable
        With __Table
            .Columns.Add("NrA", Type.GetType("System.String"))
            .Columns.Add("NrB", Type.GetType("System.String"))
            .Columns.Add("NrA2", Type.GetType("System.String"))
            .Columns.Add("NrB2", Type.GetType("System.String"))
            .Columns.Add("SiglaTB1", Type.GetType("System.String"))
            .Columns.Add("SiglaTB2", Type.GetType("System.String"))
            .Columns.Add("SiglaTB3", Type.GetType("System.String"))
        End With

        Return __Table
    End Function


#End Region

End Module
