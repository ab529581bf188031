' Loads a match scoresheet into the rvSumula report viewer for the sport given by
' MGlobal.__Parametros.CodModalidade. CarregarRelatorio first calls the one Sumula method that
' matches the sport; that method fills the control's binding-source fields with data built by
' MRelatoriosBasquete. Only then does CarregarRelatorio point the viewer at the .rdlc file under
' the sport's folder, set display and zoom, and refresh. Volleyball (code 4) gets its own
' landscape page size and 100% zoom, while other sports get print layout at 48%. Errors in the
' fill methods come back as bare messages, and the outer handler adds the method name and the Erl
' label. The nested RenderToPDF writes a viewer's current report to a PDF file.
Imports Microsoft.Reporting.WinForms
Imports DBEsumula
Imports WELTAREL.Utils
Imports System.IO
Imports System.Drawing.Printing

''' <summary>
''' The binding sources are fields of this control and stay set between loads. Each Sumula method
''' overwrites only the sources it uses, and nothing here clears the others.
''' </summary>
Public Class ucSumula
    ''' <summary>
    ''' sPastaEsporte supplies both the folder name and the file-name suffix of the report
    ''' definition. The fill method is chosen from CodModalidade, not from this argument, so the two
    ''' must describe the same sport.
    ''' </summary>
    Public Sub CarregarRelatorio(ByVal sPastaEsporte As String)
        Dim sReportName As String


        ' The handler reports Erl, the last numeric label passed in this procedure (10 to 170).
        ' Keep the labels when editing inside this block, or the reported line loses its meaning.
        Try
            'Verifica o esporte e configura o relatório
            Select Case MGlobal.__Parametros.CodModalidade
                ' Each branch passes a fixed height and width pair to its fill method. That method
                ' hands the pair unchanged to montarCabecalhoJogo for the header, and the values
                ' are used as written.
                Case ModalidadeDeEsporte.Basquete '1
10:                 SumulaBasquete(80.277165354, 81.75080315)
                Case ModalidadeDeEsporte.Handebol '2
20:                 SumulaHandebol(104.277165354, 79.37007874)
                Case ModalidadeDeEsporte.Futsal '3
30:                 SumulaFutsal(80.503559055, 79.37007874)
                Case ModalidadeDeEsporte.Volei '4
40:                 SumulaVolei(58.583055118, 116.291527559)
                Case ModalidadeDeEsporte.Futebol '5
50:                 SumulaFutebol(85.03937, 85.077165354)
                ' There is no Case Else, so a code not listed here, such as 6, fills nothing and
                ' still goes on to load and refresh the report.
                Case ModalidadeDeEsporte.Fut7 '7
                    ' Unlike the other calls, this one carries no numeric label, so an error from
                    ' it has no label of its own for Erl to report.
                    SumulaFut7(85.03937, 85.077165354)
            End Select

            'Verifica se está no ambiente de desenvolvimento
            If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
60:             sReportName = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\" & sPastaEsporte & "\RelSumula" & sPastaEsporte & ".rdlc")
            Else
70:             sReportName = AppDomain.CurrentDomain.BaseDirectory & sPastaEsporte & "\RelSumula" & sPastaEsporte & ".rdlc"
            End If

            ' This is set after the fill step, so the binding sources already hold their data when
            ' RefreshReport runs below.
            rvSumula.LocalReport.ReportPath = sReportName

            'PRINT
            'Deve abrir outra pré-visualização de impressão
            If MGlobal.__Parametros.CodModalidade = 4 Then
80:             rvSumula.SetDisplayMode(DisplayMode.Normal)

90:             Dim printDocument1 As New PageSettings()
                ' PaperSize takes hundredths of an inch, so 16 * 100 by 12 * 100 gives a 16 by 12
                ' inch sheet. With zero margins and Landscape set, the whole sheet is available to
                ' the report.
                With printDocument1
                    .PaperSize = New PaperSize("Custom", 16 * 100, 12 * 100)
                    .Margins = New Margins(0, 0, 0, 0)
                    .Landscape = True
                End With
                ' If the viewer rejects these page settings, the catch switches to print layout,
                ' the mode other sports use, and loading carries on.
                Try
100:                rvSumula.SetPageSettings(printDocument1)

                Catch ex As Exception
120:                rvSumula.SetDisplayMode(DisplayMode.PrintLayout)
                End Try

            Else
130:            rvSumula.SetDisplayMode(DisplayMode.PrintLayout)
            End If
            'Desabilita o zoom da impressão
140:        rvSumula.ZoomMode = ZoomMode.Percent
            ' ZoomPercent only takes effect because ZoomMode was set to Percent just above.
            ' Volleyball is shown at 100%, and every other sport at 48% of its print layout.
            If MGlobal.__Parametros.CodModalidade = 4 Then
150:            rvSumula.ZoomPercent = 100
            Else
160:            rvSumula.ZoomPercent = 48
            End If

170:        rvSumula.RefreshReport()
        Catch ex As Exception
            ' Only the message text and the Erl label survive here. For example, a failure inside
            ' SumulaVolei is reported as "<message> - CarregarRelatorio - linha: 40", because
            ' label 40 is the line that called it.
            Throw New Exception(ex.Message & " - CarregarRelatorio - linha: " & Erl)
        End Try
    End Sub


    ''' <summary>
    ''' Fills the volleyball sheet in three stages: fixed sections, then per-set sections keyed by
    ''' set number, then fallbacks for per-set sources the loop did not reach. A feeds the Casa or
    ''' first-side sources and B the Visitante or second-side ones. On montaAtletasVolei, False
    ''' feeds the player lists and True feeds the Libero lists.
    ''' </summary>
    Friend Sub SumulaVolei(ByVal dHeight As Double, ByVal dWidth As Double)

        Try
            Dim csCompeticao As New GALRANIA.Dados.csCompeticao
            Dim csEtapa As New GALRANIA.Dados.csEtapa
            Dim csJogo As New GALRANIA.Dados.csJogo


            ' The game is loaded first because its CODCOMPETICAO is needed to load the
            ' competition. That competition's QTDPERIODOS decides which set the loop treats
            ' separately.
            csJogo.GetDetail(__Parametros.CodJogo)
            csCompeticao.GetDetail(csJogo.CODCOMPETICAO)

10:         JogoCampeonatoBindingSource.DataSource = MRelatoriosBasquete.montarCabecalhoJogo(dHeight, dWidth)

20:         JogadorCasaBindingSource.DataSource = MRelatoriosBasquete.montaAtletasVolei("A", False)

30:         JogadorVisitanteBindingSource.DataSource = MRelatoriosBasquete.montaAtletasVolei("B", False)

40:         Cabecalho.DataSource = MRelatoriosBasquete.CabecalhoSetsVolei()

50:         DsSancoes.DataSource = MRelatoriosBasquete.montarSancoes
60:         DsObservacao.DataSource = MRelatoriosBasquete.MontaObservacoesVolei

70:         DsComissao.DataSource = MRelatoriosBasquete.montaComissaoTecnicaVolei

80:         DsLiberoCasa.DataSource = MRelatoriosBasquete.montaAtletasVolei("A", True)

90:         DsLiberoVisitante.DataSource = MRelatoriosBasquete.montaAtletasVolei("B", True)

100:        DsResultadoSet.DataSource = MRelatoriosBasquete.montaResultadosSets

110:        PontuacaoPeriodobindingSource.DataSource = MRelatoriosBasquete.montaHorariosVolei

120:        DsPedidoTempoVolei.DataSource = MRelatoriosBasquete.montaPedidoTempoVolei


130:        For Each iNumEtapa As Integer In (From ET As GALRANIA.Dados.csEtapaFields In csEtapa.GetDetail("")
                                  Where
                                      ET.CODJOGO = __Parametros.CodJogo
                                  Take (5) Select ET.NUMETAPA).OrderBy(Function(NUMETAPA) NUMETAPA).Distinct

                ' The loop takes the first five etapa rows of this game in the order GetDetail("")
                ' returns them, then sorts and dedups their set numbers. Rows for sets 1,1,2,3
                ' therefore visit 1, 2, 3 once each. The set equal to QTDPERIODOS goes to the X,
                ' XX and XXX sources. For example, with QTDPERIODOS 5, set 5 is handled here and
                ' sets 1 to 4 fall to the Select below.
                If iNumEtapa = csCompeticao.QTDPERIODOS Then
140:                Dim nlinqEtapas = _
                        From cET As GALRANIA.Dados.csEtapaFields In csEtapa.GetDetail("") _
                        Where _
                        cET.NUMETAPA = iNumEtapa And _
                        cET.CODJOGO = __Parametros.CodJogo _
                        Select cET.CODTIMEESQUERDA, cET.CODTIMEDIREITA

150:                SubsSets5X.DataSource = MRelatoriosBasquete.montaSubsSets("", iNumEtapa, 1)
160:                SubsSets5XX.DataSource = MRelatoriosBasquete.montaSubsSets("", iNumEtapa, 2)
170:                SubsSets5XXX.DataSource = MRelatoriosBasquete.montaSubsSets("", iNumEtapa, 3)
180:                PontosSaqueX5.DataSource = MRelatoriosBasquete.montaPontosSaque("", iNumEtapa, 1)
190:                PontosSaqueXX5.DataSource = MRelatoriosBasquete.montaPontosSaque("", iNumEtapa, 2)
200:                PontosSaqueXXX5.DataSource = MRelatoriosBasquete.montaPontosSaque("", iNumEtapa, 3)

                    ' The same set is requested three times with part index 1, 2 and 3, and each
                    ' result goes to its own source.
                    ContagemPontosX.DataSource = MRelatoriosBasquete.PontoAPontoVolei(iNumEtapa, "", 1)
                    ContagemPontosXX.DataSource = MRelatoriosBasquete.PontoAPontoVolei(iNumEtapa, "", 2)
                    ContagemPontosXXX.DataSource = MRelatoriosBasquete.PontoAPontoVolei(iNumEtapa, "", 3)

                Else
                    ' Only sets 1 to 4 have numbered A and B sources. A set number outside that
                    ' range that is not QTDPERIODOS matches no case and is skipped. If QTDPERIODOS
                    ' is 3, set 3 takes the branch above, so the set 3 sources here stay empty
                    ' until the fallbacks below.
                    Select Case iNumEtapa
                        Case 1
210:                        PontosSaqueA1.DataSource = MRelatoriosBasquete.montaPontosSaque("A", iNumEtapa, Nothing)
220:                        PontosSaqueB1.DataSource = MRelatoriosBasquete.montaPontosSaque("B", iNumEtapa, Nothing)
230:                        SubsSets1A.DataSource = MRelatoriosBasquete.montaSubsSets("A", iNumEtapa, Nothing)
240:                        SubsSets1B.DataSource = MRelatoriosBasquete.montaSubsSets("B", iNumEtapa, Nothing)
                            ' Point-by-point sources use part index 0 for numbered sets, keeping
                            ' them apart from the 1/2/3 parts of the QTDPERIODOS set.
                            ContagemPontosA1.DataSource = MRelatoriosBasquete.PontoAPontoVolei(iNumEtapa, "A", 0)
                            ContagemPontosB1.DataSource = MRelatoriosBasquete.PontoAPontoVolei(iNumEtapa, "B", 0)
                        Case 2
250:                        PontosSaqueA2.DataSource = MRelatoriosBasquete.montaPontosSaque("A", iNumEtapa, 0)
260:                        PontosSaqueB2.DataSource = MRelatoriosBasquete.montaPontosSaque("B", iNumEtapa, 0)
270:                        SubsSets2A.DataSource = MRelatoriosBasquete.montaSubsSets("A", iNumEtapa, 0)
280:                        SubsSets2B.DataSource = MRelatoriosBasquete.montaSubsSets("B", iNumEtapa, 0)
                            ContagemPontosA2.DataSource = MRelatoriosBasquete.PontoAPontoVolei(iNumEtapa, "A", 0)
                            ContagemPontosB2.DataSource = MRelatoriosBasquete.PontoAPontoVolei(iNumEtapa, "B", 0)
                        Case 3
290:                        PontosSaqueA3.DataSource = MRelatoriosBasquete.montaPontosSaque("A", iNumEtapa, 0)
300:                        PontosSaqueB3.DataSource = MRelatoriosBasquete.montaPontosSaque("B", iNumEtapa, 0)
310:                        SubsSets3A.DataSource = MRelatoriosBasquete.montaSubsSets("A", iNumEtapa, 0)
320:                        SubsSets3B.DataSource = MRelatoriosBasquete.montaSubsSets("B", iNumEtapa, 0)
                            ContagemPontosA3.DataSource = MRelatoriosBasquete.PontoAPontoVolei(iNumEtapa, "A", 0)
                            ContagemPontosB3.DataSource = MRelatoriosBasquete.PontoAPontoVolei(iNumEtapa, "B", 0)
                        Case 4
330:                        PontosSaqueA4.DataSource = MRelatoriosBasquete.montaPontosSaque("A", iNumEtapa, 0)
340:                        PontosSaqueB4.DataSource = MRelatoriosBasquete.montaPontosSaque("B", iNumEtapa, 0)
350:                        SubsSets4A.DataSource = MRelatoriosBasquete.montaSubsSets("A", iNumEtapa, 0)
360:                        SubsSets4B.DataSource = MRelatoriosBasquete.montaSubsSets("B", iNumEtapa, 0)
                            ContagemPontosA4.DataSource = MRelatoriosBasquete.PontoAPontoVolei(iNumEtapa, "A", 0)
                            ContagemPontosB4.DataSource = MRelatoriosBasquete.PontoAPontoVolei(iNumEtapa, "B", 0)
                    End Select

                End If
            Next

370:        If IsNothing(PontosSaqueA2.DataSource) Then
                ' A set source that is still unset here, because that set was not played or it
                ' took the QTDPERIODOS branch, gets set number QTDPERIODOS + 1, e.g. 6 when
                ' QTDPERIODOS is 5. This way the PontosSaque and ContagemPontos sources for sets 2
                ' to 4 are never left unset.
                PontosSaqueA2.DataSource = MRelatoriosBasquete.montaPontosSaque("A", csCompeticao.QTDPERIODOS + 1, 0)
            End If

380:        If IsNothing(PontosSaqueB2.DataSource) Then
                PontosSaqueB2.DataSource = MRelatoriosBasquete.montaPontosSaque("B", csCompeticao.QTDPERIODOS + 1, 0)
            End If

390:        If IsNothing(PontosSaqueA3.DataSource) Then
                PontosSaqueA3.DataSource = MRelatoriosBasquete.montaPontosSaque("A", csCompeticao.QTDPERIODOS + 1, 0)
            End If

400:        If IsNothing(PontosSaqueB3.DataSource) Then
                PontosSaqueB3.DataSource = MRelatoriosBasquete.montaPontosSaque("B", csCompeticao.QTDPERIODOS + 1, 0)
            End If

410:        If IsNothing(PontosSaqueA4.DataSource) Then
                PontosSaqueA4.DataSource = MRelatoriosBasquete.montaPontosSaque("A", csCompeticao.QTDPERIODOS + 1, 0)
            End If

420:        If IsNothing(PontosSaqueB4.DataSource) Then
                PontosSaqueB4.DataSource = MRelatoriosBasquete.montaPontosSaque("B", csCompeticao.QTDPERIODOS + 1, 0)
            End If

430:        If IsNothing(PontosSaqueX5.DataSource) Then
                ' The X, XX and XXX serve sources fall back to QTDPERIODOS itself with index 0,
                ' not to QTDPERIODOS + 1 as the numbered sets do.
                PontosSaqueX5.DataSource = MRelatoriosBasquete.montaPontosSaque("", csCompeticao.QTDPERIODOS, 0)
            End If
440:        If IsNothing(PontosSaqueXX5.DataSource) Then
                PontosSaqueXX5.DataSource = MRelatoriosBasquete.montaPontosSaque("", csCompeticao.QTDPERIODOS, 0)
            End If
450:        If IsNothing(PontosSaqueXXX5.DataSource) Then
                PontosSaqueXXX5.DataSource = MRelatoriosBasquete.montaPontosSaque("", csCompeticao.QTDPERIODOS, 0)
            End If

460:        If IsNothing(ContagemPontosA2.DataSource) Then
                ' These mirror the serve fallbacks above: any point-by-point source for sets 2 to
                ' 4 still unset after the loop is given set number QTDPERIODOS + 1.
                ContagemPontosA2.DataSource = MRelatoriosBasquete.PontoAPontoVolei(csCompeticao.QTDPERIODOS + 1, "A", 0)
            End If

470:        If IsNothing(ContagemPontosB2.DataSource) Then
                ContagemPontosB2.DataSource = MRelatoriosBasquete.PontoAPontoVolei(csCompeticao.QTDPERIODOS + 1, "B", 0)
            End If
480:        If IsNothing(ContagemPontosA3.DataSource) Then
                ContagemPontosA3.DataSource = MRelatoriosBasquete.PontoAPontoVolei(csCompeticao.QTDPERIODOS + 1, "A", 0)
            End If

490:        If IsNothing(ContagemPontosB3.DataSource) Then
                ContagemPontosB3.DataSource = MRelatoriosBasquete.PontoAPontoVolei(csCompeticao.QTDPERIODOS + 1, "B", 0)
            End If

500:        If IsNothing(ContagemPontosA4.DataSource) Then
                ContagemPontosA4.DataSource = MRelatoriosBasquete.PontoAPontoVolei(csCompeticao.QTDPERIODOS + 1, "A", 0)
            End If
510:        If IsNothing(ContagemPontosB4.DataSource) Then
                ContagemPontosB4.DataSource = MRelatoriosBasquete.PontoAPontoVolei(csCompeticao.QTDPERIODOS + 1, "B", 0)
            End If
520:        If IsNothing(ContagemPontosX.DataSource) Then
                ' Unlike the X serve sources, the X point-count sources fall back to QTDPERIODOS +
                ' 1 and keep their part index 1, 2 and 3.
                ContagemPontosX.DataSource = MRelatoriosBasquete.PontoAPontoVolei(csCompeticao.QTDPERIODOS + 1, "", 1)
            End If
530:        If IsNothing(ContagemPontosXX.DataSource) Then
                ContagemPontosXX.DataSource = MRelatoriosBasquete.PontoAPontoVolei(csCompeticao.QTDPERIODOS + 1, "", 2)
            End If
540:        If IsNothing(ContagemPontosXXX.DataSource) Then
                ContagemPontosXXX.DataSource = MRelatoriosBasquete.PontoAPontoVolei(csCompeticao.QTDPERIODOS + 1, "", 3)
            End If

        Catch ex As Exception
            ' Only the message text is passed on. CarregarRelatorio then wraps it again with its
            ' own name and Erl label, so the original exception type and stack are not carried up.
            Throw New Exception(ex.Message.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Fills the futsal sheet with a flat run of calls. In each pair, A feeds the Casa source and B
    ''' the Visitante source, and no call depends on the result of another.
    ''' </summary>
    Friend Sub SumulaFutsal(ByVal dHeight As Double, ByVal dWidth As Double)

        Try
10:         JogoCampeonatoBindingSource.DataSource = MRelatoriosBasquete.montarCabecalhoJogo(dHeight, dWidth)
20:         EquipeCasaBindingSource.DataSource = MRelatoriosBasquete.montarEquipe("A")
30:         EquipeVisitanteBindingSource.DataSource = MRelatoriosBasquete.montarEquipe("B")
40:         JogadorCasaBindingSource.DataSource = MRelatoriosBasquete.montarAtletasEquipe("A")
50:         JogadorVisitanteBindingSource.DataSource = MRelatoriosBasquete.montarAtletasEquipe("B")


60:         PontuacaoPeriodobindingSource.DataSource = MRelatoriosBasquete.montarPontuacaoPeriodo()
70:         ResultadoJogoBindingSource.DataSource = MRelatoriosBasquete.montarResultadoJogo()
80:         ComissaoCasa.DataSource = MRelatoriosBasquete.montarComissao("A")
90:         ComissaoVisitante.DataSource = MRelatoriosBasquete.montarComissao("B")
100:        PedidoTempobindingSource.DataSource = MRelatoriosBasquete.EstatisticasFutsal("A")
110:        PedidoTempoVisitantebindingSource.DataSource = MRelatoriosBasquete.EstatisticasFutsal("B")
120:        GolsCasa.DataSource = MRelatoriosBasquete.GolsFutsal("A")
130:        GolsVisitante.DataSource = MRelatoriosBasquete.GolsFutsal("B")
140:        IniciantesCasa.DataSource = MRelatoriosBasquete.IniciantesFutsal("A")
150:        IniciantesVisitante.DataSource = MRelatoriosBasquete.IniciantesFutsal("B")
160:        InfoCasa.DataSource = MRelatoriosBasquete.InfoFutsal("A")
170:        InfoVisitante.DataSource = MRelatoriosBasquete.InfoFutsal("B")

        Catch ex As Exception
            ' As in the other fill methods, only the error text reaches CarregarRelatorio.
            Throw New Exception(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Handball uses the same generic builders as futsal for header, teams, players, period score,
    ''' result and staff, but fills none of the futsal-only sections.
    ''' </summary>
    Friend Sub SumulaHandebol(ByVal dHeight As Double, ByVal dWidth As Double)

        Try
10:         JogoCampeonatoBindingSource.DataSource = MRelatoriosBasquete.montarCabecalhoJogo(dHeight, dWidth)
20:         EquipeCasaBindingSource.DataSource = MRelatoriosBasquete.montarEquipe("A")
30:         EquipeVisitanteBindingSource.DataSource = MRelatoriosBasquete.montarEquipe("B")
40:         JogadorCasaBindingSource.DataSource = MRelatoriosBasquete.montarAtletasEquipe("A")
50:         JogadorVisitanteBindingSource.DataSource = MRelatoriosBasquete.montarAtletasEquipe("B")
60:         PontuacaoPeriodobindingSource.DataSource = MRelatoriosBasquete.montarPontuacaoPeriodo()
70:         ResultadoJogoBindingSource.DataSource = MRelatoriosBasquete.montarResultadoJogo() '1
80:         ComissaoCasa.DataSource = MRelatoriosBasquete.montarComissao("A")
90:         ComissaoVisitante.DataSource = MRelatoriosBasquete.montarComissao("B")

        Catch ex As Exception
            Throw New Exception(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Basketball uses its own team, player and final-result builders. Its point counts per period
    ''' arrive as one DataSet per side instead of being bound directly.
    ''' </summary>
    Friend Sub SumulaBasquete(ByVal dHeight As Double, ByVal dWidth As Double)

        Try
10:         JogoCampeonatoBindingSource.DataSource = MRelatoriosBasquete.montarCabecalhoJogo(dHeight, dWidth) '1
20:         EquipeCasaBindingSource.DataSource = MRelatoriosBasquete.montarEquipeBasquete("A") '1
30:         EquipeVisitanteBindingSource.DataSource = MRelatoriosBasquete.montarEquipeBasquete("B") '1
40:         JogadorCasaBindingSource.DataSource = MRelatoriosBasquete.montarAtletasEquipeBasquete("A") '1
50:         JogadorVisitanteBindingSource.DataSource = MRelatoriosBasquete.montarAtletasEquipeBasquete("B") '1

            Dim dsPontosA As DataSet
            Dim dsPontosB As DataSet

            ' The two sides are fetched separately, so a Nothing result for one side does not stop
            ' the other side from binding.
            dsPontosA = MRelatoriosBasquete.montarContagemPontosBasquete("A")
            dsPontosB = MRelatoriosBasquete.montarContagemPontosBasquete("B")

            ' Each DataSet is read as four tables, feeding sources 1 to 4 in order. A Nothing
            ' result leaves that side's sources as they were. A DataSet with fewer than four
            ' tables throws IndexOutOfRangeException, which the catch rethrows as a plain message.
            If Not IsNothing(dsPontosA) Then
                ContagemPontosCasa1.DataSource = dsPontosA.Tables(0)
                ContagemPontosCasa2.DataSource = dsPontosA.Tables(1)
                ContagemPontosCasa3.DataSource = dsPontosA.Tables(2)
                ContagemPontosCasa4.DataSource = dsPontosA.Tables(3)
            End If

            If Not IsNothing(dsPontosB) Then
                ContagemPontosVisitante1.DataSource = dsPontosB.Tables(0)
                ContagemPontosVisitante2.DataSource = dsPontosB.Tables(1)
                ContagemPontosVisitante3.DataSource = dsPontosB.Tables(2)
                ContagemPontosVisitante4.DataSource = dsPontosB.Tables(3)
            End If

            ' The period score comes from the same builder futsal and handball use; only the final
            ' result has a basketball variant.
            PontuacaoPeriodobindingSource.DataSource = MRelatoriosBasquete.montarPontuacaoPeriodo()
            ResultadoJogoBindingSource.DataSource = MRelatoriosBasquete.montarResultadoJogoBasquete()

        Catch ex As Exception
            Throw New Exception(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Football sheet: montaAtletasFutebol with True feeds the Jogador sources and with False the
    ''' Substitutos sources, A for the Mandante or Casa side and B for the Visitante side. The card
    ''' builders receive fixed code arrays that are passed on as written.
    ''' </summary>
    Friend Sub SumulaFutebol(ByVal dHeight As Double, ByVal dWidth As Double)

        Try

10:         JogoCampeonatoBindingSource.DataSource = MRelatoriosBasquete.montarCabecalhoJogo(dHeight, dWidth) '1
20:         PontuacaoPeriodobindingSource.DataSource = MRelatoriosBasquete.montaPontuacaoFutebol
30:         ArbitragemBindingSource.DataSource = MRelatoriosBasquete.montaArbitragemFutebol
40:         JogadorCasaBindingSource.DataSource = MRelatoriosBasquete.montaAtletasFutebol("A", True) '2
50:         JogadorVisitanteBindingSource.DataSource = MRelatoriosBasquete.montaAtletasFutebol("B", True) '2
60:         CronologiaBindingSource.DataSource = MRelatoriosBasquete.montaCronologia
70:         SubstitutosMandanteBindingSource.DataSource = MRelatoriosBasquete.montaAtletasFutebol("A", False) '2
80:         SubstitutosVisitanteBindingSource.DataSource = MRelatoriosBasquete.montaAtletasFutebol("B", False) '2

90:         ComissaoTecnicaFutebolBindingSource.DataSource = MRelatoriosBasquete.montaComissaoFutebol

100:        CartoesAmarelosFutebolBindingSource.DataSource = MRelatoriosBasquete.montaCartoesAmarelos({65, 85})

110:        CartoesVermelhosFutebolBindingSource.DataSource = MRelatoriosBasquete.montaCartoesVermelhos({66})

120:        GolsFutebolBindingSource.DataSource = MRelatoriosBasquete.montaGolsFutebol

130:        ObservacoesFutebolBindingSource.DataSource = MRelatoriosBasquete.montaObservacoesFutebol

140:        SubstituicoesFutebolBindingSource.DataSource = MRelatoriosBasquete.montaSubsFutebol
        Catch ex As Exception
            ' When the caught exception wraps another, the inner message is reported instead. A
            ' builder's wrapped error therefore shows its underlying text, and the outer message
            ' is used only when there is no inner one.
            Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message).ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Fut7 reuses the football builders with different card code arrays and does not fill
    ''' ComissaoTecnicaFutebolBindingSource. It adds collective and individual fouls plus staff per
    ''' side; for montaFaltaColetiva and montaComissaoFut7, True feeds the Mandante source and False
    ''' the Visitante one.
    ''' </summary>
    Friend Sub SumulaFut7(ByVal dHeight As Double, ByVal dWidth As Double)

        Try
10:         JogoCampeonatoBindingSource.DataSource = MRelatoriosBasquete.montarCabecalhoJogo(dHeight, dWidth) '1
20:         PontuacaoPeriodobindingSource.DataSource = MRelatoriosBasquete.montaPontuacaoFutebol
30:         ArbitragemBindingSource.DataSource = MRelatoriosBasquete.montaArbitragemFutebol
40:         JogadorCasaBindingSource.DataSource = MRelatoriosBasquete.montaAtletasFutebol("A", True) '2
50:         JogadorVisitanteBindingSource.DataSource = MRelatoriosBasquete.montaAtletasFutebol("B", True) '2
60:         CronologiaBindingSource.DataSource = MRelatoriosBasquete.montaCronologia
70:         SubstitutosMandanteBindingSource.DataSource = MRelatoriosBasquete.montaAtletasFutebol("A", False) '2
80:         SubstitutosVisitanteBindingSource.DataSource = MRelatoriosBasquete.montaAtletasFutebol("B", False) '2

100:        CartoesAmarelosFutebolBindingSource.DataSource = MRelatoriosBasquete.montaCartoesAmarelos({77})

110:        CartoesVermelhosFutebolBindingSource.DataSource = MRelatoriosBasquete.montaCartoesVermelhos({78})

120:        GolsFutebolBindingSource.DataSource = MRelatoriosBasquete.montaGolsFutebol

130:        ObservacoesFutebolBindingSource.DataSource = MRelatoriosBasquete.montaObservacoesFutebol

140:        SubstituicoesFutebolBindingSource.DataSource = MRelatoriosBasquete.montaSubsFutebol

            'linhas a mais
            ColetivaMandanteBindingSource.DataSource = MRelatoriosBasquete.montaFaltaColetiva(True)
            ColetivaVisitanteBindingSource.DataSource = MRelatoriosBasquete.montaFaltaColetiva(False)
            FaltasIndividuaisBindingSource.DataSource = MRelatoriosBasquete.montaFaltaIndividual
            ComissaoTecnicaMandanteBindingSource.DataSource = MRelatoriosBasquete.montaComissaoFut7(True)
            ComissaoTecnicaVisitanteBindingSource.DataSource = MRelatoriosBasquete.montaComissaoFut7(False)

        Catch ex As Exception
            ' Same inner-message-first rule as SumulaFutebol.
            Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message).ToString)
        End Try
    End Sub


    ''' <summary>
    ''' A nested helper with no fields. It works on whatever ReportViewer it is given, not only on
    ''' this control's rvSumula.
    ''' </summary>
    Public Class RenderToPDF

        ''' <summary>
        ''' Renders whatever the viewer's LocalReport holds at call time, so it is meant to run
        ''' after CarregarRelatorio has set the report path and filled the data sources.
        ''' </summary>
        Public Sub Save(ByVal viewer As ReportViewer, ByVal savePath As String)
            Dim report As LocalReport = viewer.LocalReport
            Dim deviceInfo As String = ""
            Dim renderedFormat As String = "PDF"
            ' Variables 
            Dim warnings() As Warning = Nothing
            ' Render fills these out parameters, and nothing reads them afterwards, so warnings
            ' and the reported MIME type do not affect what gets written.
            Dim mimeType As String = Nothing
            Dim encoding As String = Nothing
            Dim fileNameExtension As String = Nothing
            Dim streamids As String() = Nothing


            ' The whole PDF is built in memory as one byte array before the file is opened, so an
            ' exception from Render leaves any existing file at savePath untouched.
            Dim bytes As Byte() = report.Render(renderedFormat, deviceInfo, mimeType, encoding, fileNameExtension, streamids, warnings)
            ' FileMode.Create replaces an existing file at savePath or creates a new one. The
            ' Using block closes the stream even if Write throws.
            Using stream As New FileStream(savePath, FileMode.Create)
                stream.Write(bytes, 0, bytes.Length)
            End Using

        End Sub
    End Class

End Class
