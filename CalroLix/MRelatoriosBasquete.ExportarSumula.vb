' Turns the current game into a PDF match sheet in one pass. A Select on the sport code runs that
' sport's layout builder and sets the name used for both the folder and the file suffix of its
' .rdlc. A fixed list of module-level data holders is then wrapped as named report sources, and
' all of them are attached to a hidden ReportViewer whatever the sport. After that the report
' path, display mode and zoom are set, and LocalReport renders the PDF bytes that are written to
' disk. Its inputs are shared state: CodModalidade and CodJogo in __Parametros, plus the module's
' binding sources and tables, which must already hold the game's data when the call is made.
Imports CalroLix.MGlobal.__Parametros
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Drawing.Color
Imports System.Drawing.Imaging
Imports System.Drawing.Graphics
Imports System.Drawing.Pen
Imports Microsoft.Reporting.WinForms

Partial Public Module MRelatoriosBasquete

#Region " Exportar Sumula "

    ''' <summary>
    ''' Builds the match report for the game in __Parametros.CodJogo and writes it as a PDF beside
    ''' the application. It returns the PDF path. Any failure is rethrown as a plain Exception whose
    ''' message ends with the last numeric label reached.
    ''' </summary>
    Public Function ExportarSumula() As String

        ' Holds the resolved .rdlc path. It stays empty until the path step, which runs only after
        ' the sport's builder has returned.
        Dim _Arquivo As String = String.Empty
        ' Holds the output PDF path that the function returns. It is filled before the report is
        ' rendered, from the same debug-folder test used for the report path.
        Dim _ArquivoPDF As String = String.Empty
        ' Set only inside the Select below. It is then used twice in the report path, once as the
        ' folder name and once as the file suffix.
        Dim _Modalidade As String = String.Empty

        ' One Try spans sport selection, source setup, rendering and the file write. A failure in
        ' any of these reaches the same Catch and gets the same label-based message.
        Try

            ' _Modalidade must match both the report folder name and the suffix of the .rdlc file.
            ' For Basquete the path is Basquete\RelSumulaBasquete.rdlc. Any code other than 1 to 5
            ' or 7 builds no layout and leaves _Modalidade empty.
            Select Case __Parametros.CodModalidade
                ' Labels 10 to 50 record which builder was running, so a message ending in "linha:
                ' 30" points at SumulaFutsal. Case 7 has no label, so a failure inside SumulaFut7
                ' reports 0, because no numbered line has run yet.
                Case 1 ' BASQUETE
10:
                    ' The two numbers are width then height, as the note below shows.
                    SumulaBasquete(80.277165354, 81.75080315)
                    ' Alt. 81.75080315
                    ' largura 80.277165354
                    _Modalidade = "Basquete"
                Case 2 ' HANDEBOL
20:
                    ' Handebol gets the widest size in this Select: 104.28 wide, against 80.28 for
                    ' Basquete. Its height of 79.37 is the same as the one passed for Futsal.
                    SumulaHandebol(104.277165354, 79.370078740)
                    ' With this name the report must sit at Handebol\RelSumulaHandebol.rdlc under
                    ' the resolved base folder.
                    _Modalidade = "Handebol"
                Case 3 ' FUTSAL
30:
                    ' Futsal differs from Basquete only slightly in size: 80.50 by 79.37 against
                    ' 80.28 by 81.75.
                    SumulaFutsal(80.503559055, 79.370078740)
                    _Modalidade = "Futsal"
                Case 4 ' VOLEI
40:
                    ' Volei is the only case whose height (116.29) is greater than its width
                    ' (58.58), about twice as tall as it is wide.
                    SumulaVolei(58.583055118, 116.291527559)
                    ' The name differs from the case label. The files must be
                    ' Voleibol\RelSumulaVoleibol.rdlc, and a folder named Volei is not found.
                    _Modalidade = "Voleibol"
                Case 5 ' FUTEBOL
50:
                    ' Futebol and Fut7 are passed the same width and height, so both layouts are
                    ' built at one size.
                    SumulaFutebol(85.039370000, 85.077165354)
                    _Modalidade = "Futebol"
                Case 7 ' FUTEBOL DE 7
                    ' Football 7 has its own layout builder (as ucSumula) and loads its own report
                    ' from the Fut7 folder.
                    SumulaFut7(85.039370000, 85.077165354)
                    ' With this name the report path becomes Fut7\RelSumulaFut7.rdlc, following
                    ' the same pattern as the other sports.
                    _Modalidade = "Fut7"
            End Select

            ' Every source below is created, named and attached on each call whatever the sport.
            ' Each .rdlc finds its own datasets by name within this one shared set.
            Dim dsJogo As New ReportDataSource
            Dim dsEquipeC As New ReportDataSource
            Dim dsJogadorC As New ReportDataSource
            Dim dsEquipeV As New ReportDataSource
            Dim dsJogadorV As New ReportDataSource
            Dim dsResultado As New ReportDataSource
            Dim dsComissaoCasa As New ReportDataSource
            Dim dsComissaoVisitante As New ReportDataSource
            Dim DsGolsCasa As New ReportDataSource
            Dim DsGolsVisitante As New ReportDataSource
            Dim DsIniciantesCasa As New ReportDataSource
            Dim DsIniciantesVisitante As New ReportDataSource

            Dim DsPedidoTempoVisitante As New ReportDataSource
            Dim DsPedidoTempo As New ReportDataSource
            Dim DsPontuacaoPeriodo As New ReportDataSource

            ' These three keep the dt prefix but, like all the others, are ReportDataSource
            ' objects and not DataTables.
            Dim dtInfoCasa As New ReportDataSource
            Dim dtInfoVisitante As New ReportDataSource
            Dim dtCabecalho As New ReportDataSource

            ' Handebol
            Dim dtPontosSaqueA1 As New ReportDataSource
            ' This serve-points group runs A1 to A4 and B1 to B4. The fifth set is split across
            ' the XX5, XXX5 and X5 sources declared just below.
            Dim dtPontosSaqueA2 As New ReportDataSource
            Dim dtPontosSaqueA3 As New ReportDataSource
            Dim dtPontosSaqueA4 As New ReportDataSource
            ' The fifth-set sources break the A/B numbering pattern. Only their Name strings, set
            ' further down, matter to the report.
            Dim dtPontosSaqueXX5 As New ReportDataSource

            Dim dtPontosSaqueB1 As New ReportDataSource
            Dim dtPontosSaqueB2 As New ReportDataSource
            Dim dtPontosSaqueB3 As New ReportDataSource
            Dim dtPontosSaqueB4 As New ReportDataSource
            Dim dtPontosSaqueXXX5 As New ReportDataSource

            Dim dtPontosSaqueX5 As New ReportDataSource

            Dim dtSubsSets1A As New ReportDataSource
            Dim dtSubsSets1B As New ReportDataSource
            Dim dtSubsSets2A As New ReportDataSource
            Dim dtSubsSets2B As New ReportDataSource
            Dim dtSubsSets3A As New ReportDataSource
            Dim dtSubsSets3B As New ReportDataSource
            Dim dtSubsSets4A As New ReportDataSource
            Dim dtSubsSets4B As New ReportDataSource
            Dim dtSubsSets5X As New ReportDataSource
            Dim dtSubsSets5XX As New ReportDataSource
            Dim dtSubsSets5XXX As New ReportDataSource

            ' This general block of sanctions, observations and commission is set up and attached
            ' the same way for every sport.
            Dim dtSancoes As New ReportDataSource
            Dim dtObservacao As New ReportDataSource
            Dim dtComissao As New ReportDataSource

            ' Volei
            Dim dtDsLibero1 As New ReportDataSource
            Dim dtDsLibero2 As New ReportDataSource
            Dim dtDsResultadoSet As New ReportDataSource
            Dim dtPedidoTempoVolei As New ReportDataSource

            ' The Azul variables hold ContagemPontosA1 to A4 and the Vermelho variables hold B1 to
            ' B4. The colour in the variable name and the letter in the dataset name must stay
            ' paired that way.
            Dim dtContagemPontosAzul1 As New ReportDataSource
            Dim dtContagemPontosAzul2 As New ReportDataSource
            Dim dtContagemPontosAzul3 As New ReportDataSource
            Dim dtContagemPontosAzul4 As New ReportDataSource

            Dim dtContagemPontosVermelho1 As New ReportDataSource
            Dim dtContagemPontosVermelho2 As New ReportDataSource
            Dim dtContagemPontosVermelho3 As New ReportDataSource
            Dim dtContagemPontosVermelho4 As New ReportDataSource

            Dim dtContagemPontosX As New ReportDataSource
            Dim dtContagemPontosXX As New ReportDataSource
            Dim dtContagemPontosXXX As New ReportDataSource

            ' These per-set home and visitor counts, sets 1 to 4, are a second family alongside
            ' the A/B counts, and both families are attached.
            Dim dtContagemPontosTimeCasa1 As New ReportDataSource
            Dim dtContagemPontosTimeVisitante1 As New ReportDataSource
            Dim dtContagemPontosTimeCasa2 As New ReportDataSource
            Dim dtContagemPontosTimeVisitante2 As New ReportDataSource
            Dim dtContagemPontosTimeCasa3 As New ReportDataSource
            Dim dtContagemPontosTimeVisitante3 As New ReportDataSource
            Dim dtContagemPontosTimeCasa4 As New ReportDataSource
            Dim dtContagemPontosTimeVisitante4 As New ReportDataSource

            ' Futebol
            Dim dtArbitragem As New ReportDataSource
            Dim dtCronologia As New ReportDataSource
            Dim dtSubistutosCasa As New ReportDataSource
            Dim dtSubistutosVisitante As New ReportDataSource
            Dim dtComissaoTecnica As New ReportDataSource
            Dim dtGols As New ReportDataSource
            Dim dtCartoesAmarelos As New ReportDataSource
            Dim dtCartoesVermelhos As New ReportDataSource
            Dim dtObsFut As New ReportDataSource
            Dim dtSubstituicoes As New ReportDataSource
            Dim dtColetivaCasa As New ReportDataSource
            Dim dtColetivaVisitante As New ReportDataSource
            Dim dtFaltasIndividuais As New ReportDataSource
            Dim dtComissaoCasaFut7 As New ReportDataSource
            Dim dtComissaoVisitanteFut7 As New ReportDataSource

            ' Every Name must equal a dataset name declared in the .rdlc, or that section of the
            ' layout gets no data. Each Value is read when the report renders, so these sources
            ' must already hold the current game's data.
            dsJogo.Name = "DsJogo"
            ' The Values here are BindingSource objects. The report reads whatever list each one
            ' exposes at render time, not at this assignment.
            dsJogo.Value = JogoCampeonatoBindingSource

            dsEquipeC.Name = "DsEquipeCasa"
            dsEquipeC.Value = EquipeCasaBindingSource

            dsJogadorC.Name = "DsJogadoresCasa"
            dsJogadorC.Value = JogadorCasaBindingSource

            dsEquipeV.Name = "DsEquipeVisitante"
            dsEquipeV.Value = EquipeVisitanteBindingSource

            dsJogadorV.Name = "DsJogadoresVisitante"
            dsJogadorV.Value = JogadorVisitanteBindingSource

            dsResultado.Name = "DsResultadoJogo"
            dsResultado.Value = ResultadoJogoBindingSource

            dsComissaoCasa.Name = "DsComissaoCasa"
            ' From here on the Values are module members without the BindingSource suffix. Any
            ' type ReportDataSource accepts can be used here, as long as the Name matches the
            ' .rdlc.
            dsComissaoCasa.Value = ComissaoCasa

            dsComissaoVisitante.Name = "DsComissaoVisitante"
            dsComissaoVisitante.Value = ComissaoVisitante

            DsGolsCasa.Name = "DsGolsCasa"
            DsGolsCasa.Value = GolsCasa

            DsGolsVisitante.Name = "DsGolsVisitante"
            DsGolsVisitante.Value = GolsVisitante

            DsIniciantesCasa.Name = "DsIniciantesCasa"
            DsIniciantesCasa.Value = IniciantesCasa

            DsIniciantesVisitante.Name = "DsIniciantesVisitante"
            DsIniciantesVisitante.Value = IniciantesVisitante

            ' Basquete
            DsPedidoTempoVisitante.Name = "DsPedidoTempoVisitante"
            DsPedidoTempoVisitante.Value = PedidoTempoVisitanteBindingSource

            DsPedidoTempo.Name = "DsPedidoTempo"
            ' PedidoTempobindingSource is written with a lowercase b. VB names are
            ' case-insensitive, so any spelling reaches the same member.
            DsPedidoTempo.Value = PedidoTempobindingSource

            DsPontuacaoPeriodo.Name = "DsPontuacaoPeriodo"
            DsPontuacaoPeriodo.Value = PontuacaoPeriodobindingSource

            dtInfoCasa.Name = "DsInfoCasa"
            dtInfoCasa.Value = InfoCasa

            dtInfoVisitante.Name = "DsInfoVisitante"
            dtInfoVisitante.Value = InfoVisitante

            dtCabecalho.Name = "DsCabecalho"
            dtCabecalho.Value = Cabecalho

            ' Handebol
            dtPontosSaqueA1.Name = "PontosSaqueA1"
            dtPontosSaqueA1.Value = PontosSaqueA1

            dtPontosSaqueA2.Name = "PontosSaqueA2"
            dtPontosSaqueA2.Value = PontosSaqueA2

            dtPontosSaqueA3.Name = "PontosSaqueA3"
            dtPontosSaqueA3.Value = PontosSaqueA3

            dtPontosSaqueA4.Name = "PontosSaqueA4"
            dtPontosSaqueA4.Value = PontosSaqueA4

            dtPontosSaqueXX5.Name = "PontosSaqueXX5"
            dtPontosSaqueXX5.Value = PontosSaqueXX5

            dtPontosSaqueB1.Name = "PontosSaqueB1"
            dtPontosSaqueB1.Value = PontosSaqueB1

            dtPontosSaqueB2.Name = "PontosSaqueB2"
            dtPontosSaqueB2.Value = PontosSaqueB2

            dtPontosSaqueB3.Name = "PontosSaqueB3"
            dtPontosSaqueB3.Value = PontosSaqueB3

            dtPontosSaqueB4.Name = "PontosSaqueB4"
            dtPontosSaqueB4.Value = PontosSaqueB4

            dtPontosSaqueXXX5.Name = "PontosSaqueXXX5"
            dtPontosSaqueXXX5.Value = PontosSaqueXXX5

            dtPontosSaqueX5.Name = "PontosSaqueX5"
            dtPontosSaqueX5.Value = PontosSaqueX5

            dtSubsSets1A.Name = "SubsSets1A"
            dtSubsSets1A.Value = SubsSets1A

            dtSubsSets1B.Name = "SubsSets1B"
            dtSubsSets1B.Value = SubsSets1B

            dtSubsSets2A.Name = "SubsSets2A"
            dtSubsSets2A.Value = SubsSets2A

            dtSubsSets2B.Name = "SubsSets2B"
            dtSubsSets2B.Value = SubsSets2B

            dtSubsSets3A.Name = "SubsSets3A"
            dtSubsSets3A.Value = SubsSets3A

            dtSubsSets3B.Name = "SubsSets3B"
            dtSubsSets3B.Value = SubsSets3B

            dtSubsSets4A.Name = "SubsSets4A"
            dtSubsSets4A.Value = SubsSets4A

            dtSubsSets4B.Name = "SubsSets4B"
            dtSubsSets4B.Value = SubsSets4B

            dtSubsSets5X.Name = "SubsSets5X"
            dtSubsSets5X.Value = SubsSets5X

            dtSubsSets5XX.Name = "SubsSets5XX"
            dtSubsSets5XX.Value = SubsSets5XX

            dtSubsSets5XXX.Name = "SubsSets5XXX"
            dtSubsSets5XXX.Value = SubsSets5XXX

            ' Fim Handebol

            ' Bloco Geral
            dtSancoes.Name = "DsSancoes"
            dtSancoes.Value = DsSancoes

            dtObservacao.Name = "DsObservacao"
            dtObservacao.Value = DsObservacao

            dtComissao.Name = "DsComissao"
            dtComissao.Value = DsComissao
            ' Fim Bloco Geral

            ' Volei
            dtDsLibero1.Name = "DsLiberoCasa"
            dtDsLibero1.Value = DsLiberoCasa

            dtDsLibero2.Name = "DsLiberoVisitante"
            dtDsLibero2.Value = DsLiberoVisitante

            dtDsResultadoSet.Name = "DsResultadoSet"
            dtDsResultadoSet.Value = DsResultadoSet

            dtPedidoTempoVolei.Name = "DsPedidoTempoVolei"
            dtPedidoTempoVolei.Value = DsPedidoTempoVolei

            ' Setting Value before Name here has the same effect as the order used elsewhere,
            ' since both are read only at render time.
            dtContagemPontosAzul1.Value = ContagemPontosA1
            dtContagemPontosAzul1.Name = "ContagemPontosA1"

            dtContagemPontosAzul2.Value = ContagemPontosA2
            dtContagemPontosAzul2.Name = "ContagemPontosA2"

            dtContagemPontosAzul3.Value = ContagemPontosA3
            dtContagemPontosAzul3.Name = "ContagemPontosA3"

            dtContagemPontosAzul4.Value = ContagemPontosA4
            dtContagemPontosAzul4.Name = "ContagemPontosA4"

            dtContagemPontosVermelho1.Value = ContagemPontosB1
            dtContagemPontosVermelho1.Name = "ContagemPontosB1"

            dtContagemPontosVermelho2.Value = ContagemPontosB2
            dtContagemPontosVermelho2.Name = "ContagemPontosB2"

            dtContagemPontosVermelho3.Value = ContagemPontosB3
            dtContagemPontosVermelho3.Name = "ContagemPontosB3"

            dtContagemPontosVermelho4.Value = ContagemPontosB4
            dtContagemPontosVermelho4.Name = "ContagemPontosB4"

            dtContagemPontosX.Value = ContagemPontosX
            dtContagemPontosX.Name = "ContagemPontosX"

            dtContagemPontosXX.Value = ContagemPontosXX
            dtContagemPontosXX.Name = "ContagemPontosXX"

            ' ContagemPontosXxX names the same member as ContagemPontosXXX, since VB ignores case
            ' in identifiers. Only the Name string on the next line is seen by the report.
            dtContagemPontosXXX.Value = ContagemPontosXxX
            dtContagemPontosXXX.Name = "ContagemPontosXXX"

            dtContagemPontosTimeCasa1.Name = "DsContagemPontosCasa1"
            dtContagemPontosTimeCasa1.Value = ContagemPontosCasa1

            dtContagemPontosTimeVisitante1.Name = "DsContagemPontosVisitante1"
            dtContagemPontosTimeVisitante1.Value = ContagemPontosVisitante1

            dtContagemPontosTimeCasa2.Name = "DsContagemPontosCasa2"
            dtContagemPontosTimeCasa2.Value = ContagemPontosCasa2

            dtContagemPontosTimeVisitante2.Name = "DsContagemPontosVisitante2"
            dtContagemPontosTimeVisitante2.Value = ContagemPontosVisitante2

            dtContagemPontosTimeCasa3.Name = "DsContagemPontosCasa3"
            dtContagemPontosTimeCasa3.Value = ContagemPontosCasa3

            dtContagemPontosTimeVisitante3.Name = "DsContagemPontosVisitante3"
            dtContagemPontosTimeVisitante3.Value = ContagemPontosVisitante3

            dtContagemPontosTimeCasa4.Name = "DsContagemPontosCasa4"
            dtContagemPontosTimeCasa4.Value = ContagemPontosCasa4

            dtContagemPontosTimeVisitante4.Name = "DsContagemPontosVisitante4"
            dtContagemPontosTimeVisitante4.Value = ContagemPontosVisitante4
            ' Volei

            ' Futebol
            dtArbitragem.Name = "DsArbitragem"
            dtArbitragem.Value = ArbitragemBindingSource

            dtCronologia.Name = "DsCronologia"
            dtCronologia.Value = CronologiaBindingSource

            ' The variable is spelled dtSubistutosCasa, but the report sees only its Name string,
            ' DsSubstitutosMandante.
            dtSubistutosCasa.Name = "DsSubstitutosMandante"
            dtSubistutosCasa.Value = SubstitutosMandanteBindingSource

            dtSubistutosVisitante.Name = "DsSubstitutosVisitante"
            dtSubistutosVisitante.Value = SubstitutosVisitanteBindingSource

            dtComissaoTecnica.Name = "DsComissaoTecnica"
            dtComissaoTecnica.Value = ComissaoTecnicaFutebolBindingSource

            dtGols.Name = "DsGols"
            dtGols.Value = GolsFutebolBindingSource

            dtCartoesAmarelos.Name = "DsCartoesAmarelos"
            dtCartoesAmarelos.Value = CartoesAmarelosFutebolBindingSource

            dtCartoesVermelhos.Name = "DsCartoesVermelhos"
            dtCartoesVermelhos.Value = CartoesVermelhosFutebolBindingSource

            dtObsFut.Name = "DsObsFutebol"
            dtObsFut.Value = ObservacoesFutebolBindingSource

            dtSubstituicoes.Name = "DsSubstituicoes"
            dtSubstituicoes.Value = SubstituicoesFutebolBindingSource

            dtColetivaCasa.Name = "DsColetivaMandante"
            dtColetivaCasa.Value = ColetivaMandanteBindingSource

            dtColetivaVisitante.Name = "DsColetivaVisitante"
            dtColetivaVisitante.Value = ColetivaVisitanteBindingSource

            dtFaltasIndividuais.Name = "DsFaltasIndividuais"
            dtFaltasIndividuais.Value = FaltasIndividuaisBindingSource

            ' The Fut7 technical commissions get their own dataset names. They are separate from
            ' both DsComissaoTecnica and the general DsComissao.
            dtComissaoCasaFut7.Name = "DsComissaoCasaFut7"
            dtComissaoCasaFut7.Value = ComissaoTecnicaMandanteBindingSource

            dtComissaoVisitanteFut7.Name = "DsComissaoVisitanteFut7"
            dtComissaoVisitanteFut7.Value = ComissaoTecnicaVisitanteBindingSource

            ' Fim Futebol

            If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                ' Replace starts at position 1 and compares case-sensitively. So a base of
                ' C:\App\bin\Debug\ with Futsal gives C:\App\Futsal\RelSumulaFutsal.rdlc. A base
                ' under bin\Release\ has no \bin\Debug\ in it and takes the Else branch.
                _Arquivo = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\" & _Modalidade & "\RelSumula" & _Modalidade & ".rdlc", 1, , CompareMethod.Binary)
            Else
                ' BaseDirectory ends with a backslash, so no separator is added here. A base of
                ' C:\App\ with Handebol becomes C:\App\Handebol\RelSumulaHandebol.rdlc.
                _Arquivo = AppDomain.CurrentDomain.BaseDirectory & _Modalidade & "\RelSumula" & _Modalidade & ".rdlc"
            End If


            ' The viewer is never placed on a form here. It only hosts LocalReport, which produces
            ' the PDF below.
            Using report As New Microsoft.Reporting.WinForms.ReportViewer

            ' Same rule as the report path. A debug run writes the PDF into the project folder,
            ' and otherwise it goes into the application folder. For CodJogo 15 the file is
            ' Sumula_Jogo_15.pdf.
            If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                _ArquivoPDF = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\" & "Sumula_Jogo_" & __Parametros.CodJogo & ".pdf", 1, , CompareMethod.Binary)
            Else
                ' With a base of C:\App\ and CodJogo 7 the file is C:\App\Sumula_Jogo_7.pdf, so
                ' each game code maps to its own file name.
                _ArquivoPDF = AppDomain.CurrentDomain.BaseDirectory & "Sumula_Jogo_" & __Parametros.CodJogo & ".pdf"
            End If


            ' The viewer is created new on each call, so this collection starts empty and each
            ' source is added to it once.
            With report.LocalReport.DataSources

                .Add(dsJogo)
                .Add(dsEquipeC)
                .Add(dsJogadorC)
                .Add(dsEquipeV)
                .Add(dsJogadorV)
                .Add(dsResultado)
                .Add(dsComissaoCasa)
                .Add(dsComissaoVisitante)
                .Add(DsGolsCasa)
                .Add(DsGolsVisitante)
                .Add(DsIniciantesCasa)
                .Add(DsIniciantesVisitante)
                ' Basquete
                .Add(DsPedidoTempoVisitante)
                .Add(DsPedidoTempo)
                .Add(DsPontuacaoPeriodo)
                .Add(dtInfoCasa)
                .Add(dtInfoVisitante)
                .Add(dtCabecalho)

                ' FUTSAL
                .Add(dtPontosSaqueA1)
                .Add(dtPontosSaqueA2)
                .Add(dtPontosSaqueA3)
                .Add(dtPontosSaqueA4)
                .Add(dtPontosSaqueXX5)

                .Add(dtPontosSaqueB1)
                .Add(dtPontosSaqueB2)
                .Add(dtPontosSaqueB3)
                .Add(dtPontosSaqueB4)
                .Add(dtPontosSaqueXXX5)

                .Add(dtPontosSaqueX5)

                .Add(dtSubsSets1A)
                .Add(dtSubsSets1B)
                .Add(dtSubsSets2A)
                .Add(dtSubsSets2B)
                .Add(dtSubsSets3A)
                .Add(dtSubsSets3B)
                .Add(dtSubsSets4A)
                .Add(dtSubsSets4B)
                .Add(dtSubsSets5X)
                .Add(dtSubsSets5XX)
                .Add(dtSubsSets5XXX)
                ' Fim FUTSAL

                ' Bloco Geral
                .Add(dtSancoes)
                .Add(dtObservacao)
                .Add(dtComissao)
                ' Fim Bloco Geral 


                ' VOLEI
                .Add(dtDsLibero1)
                .Add(dtDsLibero2)
                .Add(dtDsResultadoSet)
                .Add(dtPedidoTempoVolei)

                .Add(dtContagemPontosAzul1)
                .Add(dtContagemPontosAzul2)
                .Add(dtContagemPontosAzul3)
                .Add(dtContagemPontosAzul4)

                .Add(dtContagemPontosVermelho1)
                .Add(dtContagemPontosVermelho2)
                .Add(dtContagemPontosVermelho3)
                .Add(dtContagemPontosVermelho4)

                .Add(dtContagemPontosX)
                .Add(dtContagemPontosXX)
                .Add(dtContagemPontosXXX)

                .Add(dtContagemPontosTimeCasa1)
                .Add(dtContagemPontosTimeVisitante1)
                .Add(dtContagemPontosTimeCasa2)
                .Add(dtContagemPontosTimeVisitante2)
                .Add(dtContagemPontosTimeCasa3)
                .Add(dtContagemPontosTimeVisitante3)
                .Add(dtContagemPontosTimeCasa4)
                .Add(dtContagemPontosTimeVisitante4)
                ' Fim VOLEI

                ' FUTEBOL
                .Add(dtArbitragem)
                .Add(dtCronologia)
                .Add(dtSubistutosCasa)
                .Add(dtSubistutosVisitante)
                .Add(dtComissaoTecnica)
                .Add(dtGols)
                .Add(dtCartoesAmarelos)
                .Add(dtCartoesVermelhos)
                .Add(dtObsFut)
                .Add(dtSubstituicoes)
                .Add(dtColetivaCasa)
                .Add(dtColetivaVisitante)
                .Add(dtFaltasIndividuais)
                .Add(dtComissaoCasaFut7)
                .Add(dtComissaoVisitanteFut7)
                ' FIM FUTEBOL

            End With

            ' The path must be set after the sources are added and before rendering.
            report.LocalReport.ReportPath = _Arquivo

            ' Only volleyball tries custom page settings. Other sports go straight to print
            ' layout.
            If __Parametros.CodModalidade = 4 Then ' Volei

70:
                ' Normal mode is set first so that there is a mode to fall back from. If
                ' SetPageSettings fails, the Catch switches to print layout; if it succeeds, the
                ' viewer stays in Normal mode.
                report.SetDisplayMode(DisplayMode.Normal)

80:
                ' PaperSize takes hundredths of an inch, so 16 * 100 by 12 * 100 is a 16 by 12
                ' inch custom sheet.
                Dim psDeposito As New System.Drawing.Printing.PageSettings
                With psDeposito
                    .PaperSize = New System.Drawing.Printing.PaperSize(
                            "Custom", 16 * 100, 12 * 100)
                    ' Zero on all four sides means the custom sheet has no printable border set
                    ' here.
                    .Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
                    .Landscape = True
                End With

                ' If the viewer rejects these page settings, the report falls back to print layout
                ' instead of failing the export.
                Try

90:
                    ' This is the only call in the inner Try, so an error at label 90 is always
                    ' the page-settings call.
                    report.SetPageSettings(psDeposito)

                Catch ex As Exception

100:
                    ' The caught exception is not rethrown here. Only the display mode changes, to
                    ' the same print layout that the other sports get at label 110.
                    report.SetDisplayMode(DisplayMode.PrintLayout)

                End Try

            Else

110:
                ' Every sport code other than 4 takes this branch, including a code that matched
                ' no case in the Select above.
                report.SetDisplayMode(DisplayMode.PrintLayout)

            End If


120:
            ' Zoom affects only the viewer's on-screen display, not the bytes rendered to PDF.
            report.ZoomMode = ZoomMode.Percent

130:
            ' ZoomPercent only takes effect while ZoomMode is Percent, which is why the mode is
            ' set first at label 120.
            report.ZoomPercent = 50

140:
            ' 140 is the last label in the method. A failure in RefreshReport, in Render or in the
            ' file write therefore reports "linha: 140".
            report.RefreshReport()

            ' Render returns the whole PDF as one byte array, so the full document is held in
            ' memory before writing.
            Dim bytes As Byte() = report.LocalReport.Render("PDF")
            ' FileMode.Create overwrites an earlier report for the same game without prompting.
            Using strm As New System.IO.FileStream(_ArquivoPDF, IO.FileMode.Create, IO.FileAccess.Write)

            ' The whole byte array is written from offset 0 in a single call.
            strm.Write(bytes, 0, bytes.Length)
            strm.Flush()
            ' Close, Dispose and the End Using all release the same stream. Disposing a FileStream
            ' again after it is closed has no further effect.
            strm.Close()

            strm.Dispose()
            End Using

            ' The viewer is disposed here and then once more by the End Using that follows, after
            ' the PDF has already been written.
            report.Dispose()
            End Using

        Catch Ex As Exception

            ' Erl() gives the most recent numeric label (10 to 140) that ran before the error, so
            ' adding, removing or renumbering those labels changes what this message reports. Only
            ' the message text is kept; the original exception type and stack trace are not passed
            ' on.
            Throw New System.Exception(Ex.Message & " - CarregarRelatorio - linha: " & Erl())

        End Try

        ' Reached only when no exception was thrown, so the returned path points to a file written
        ' in this call.
        Return _ArquivoPDF


    End Function


#End Region


End Module
