' Builds the basketball play-by-play table for the game in __Parametros.CodJogo and returns it as
' a DataTable sorted by period, game time and inclusion time. montarLanceALance first copies the
' recorded actions, joined to their fundamentos, into a local table. Each row holds a placeholder
' key, which three batched queries later replace with athlete, professional or team names. It then
' turns each action into a report row with a running score and puts sponsor logos on the first
' row. Next it appends substitution and timeout rows and recomputes every score from the actions
' recorded up to each row's inclusion time. The sort is applied last.
Partial Public Module MRelatoriosBasquete
#Region "COMUNS"
    ''' <summary>
    ''' The result has the columns from createTableLanceALance and is filled in three passes:
    ''' actions, then substitutions, then timeouts. The order of rows only comes from the view sort
    ''' at the end, so the passes may append in any order.
    ''' </summary>
    Public Function montarLanceALance() As DataTable
        ' Every column written below by name must exist in this table, including
        ' LogoPatrocinador1, LogoPatrocinador2 and so on. A missing name makes the DataRow indexer
        ' throw.
        Dim dtoRetorno As DataTable = createTableLanceALance()
        Dim drwLinha As DataRow
        Dim drwNovaLinha As DataRow
        Dim drwNewLine1 As DataRow
        Dim strEtapaAux As String
        ' Team A is treated as the home side and team B as the visitor. A row's cod_time decides
        ' which pair of columns it fills.
        Dim intTimeAEquipeCasa As Integer
        Dim intTimeBEquipeVisitante As Integer
        ' These running totals only feed the first pass's Placar values, which the recalculation
        ' at the end replaces.
        Dim intPontosTimeA As Integer = 0
        Dim intPontosTimeB As Integer = 0
        Dim dtbLanceALance As New DataTable
        Dim dtbPedidoTempoJogador As New DataTable
        Dim dtbSubstituicao As New DataTable
        Dim celJogo As New GALRANIA.Dados.csJogo
        Dim qtdfundamento As Integer

        celJogo.GetDetail(__Parametros.CodJogo)

        If IsNothing(celJogo) Then
            Throw New Exception("Não foi possível localizar o jogo.")
        End If

        ' Both codes are read once here and compared against every row's team in all three passes.
        intTimeAEquipeCasa = celJogo.CODEQUIPEA
        intTimeBEquipeVisitante = celJogo.CODEQUIPEB

        Dim celEscalacaoProfissional As New GALRANIA.Dados.csEscalacaoprofissional
        Dim celProfissionalFiliado As New GALRANIA.Dados.csProfissionalfiliado
        Dim celEscalacaoJogo As New GALRANIA.Dados.csEscalacaojogo
        Dim celFundamento As New GALRANIA.Dados.csFundamento
        Dim celAcaoJogo As New GALRANIA.Dados.csAcaojogo
        Dim celAtleta As New GALRANIA.Dados.csAtleta
        Dim celTime As New GALRANIA.Dados.csTime

        ' Actions are filtered by AJ.NUMETAPA: when the modality is 1, only periods up to 6 are
        ' kept; otherwise the limit is 99.
        If __Parametros.CodModalidade = 1 Then
            qtdfundamento = 6
        Else
            qtdfundamento = 99
        End If

        '-------------------------------------------------------
        'COLETA DE DADOS PARA PROCESSAMENTO LOCAL PARA SER IGUAL AO FUTSAL
        '-------------------------------------------------------
        Dim rsLance = From AJ In celAcaoJogo.GetDetail(String.Empty) Join FU In celFundamento.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO Where AJ.NUMETAPA <= qtdfundamento Order By AJ.DATCTRINCLUSAO Select AJ.NUMETAPA, FU.NOMFUNDAMENTO, FU.QTDPONTO, AJ.DATCTRINCLUSAO, ind_acao = FU.INDPONTO, qtd_tempo = Format(AJ.DATTEMPOCORRIDO, "mm:ss"), AJ.CODATLETA, AJ.CODPROFISSIONALFILIADO, CODTIME = AJ.CODTIME, FU.PKCODFUNDAMENTO, AJ.QTDTEMPOJOGO

        ' The local table mirrors the query columns. nom_atleta first holds a placeholder key, and
        ' num_camisa and cod_time stay 0 until that key is resolved.
        dtbLanceALance.Columns.Add("num_etapa", Type.GetType("System.Int32"))
        dtbLanceALance.Columns.Add("nom_atleta", Type.GetType("System.String"))
        dtbLanceALance.Columns.Add("num_camisa", Type.GetType("System.Int32"))
        dtbLanceALance.Columns.Add("nom_fundamento", Type.GetType("System.String"))
        dtbLanceALance.Columns.Add("qtd_ponto", Type.GetType("System.Int32"))
        dtbLanceALance.Columns.Add("dat_ctr_inclusao", Type.GetType("System.DateTime"))
        dtbLanceALance.Columns.Add("cod_time", Type.GetType("System.Int32"))
        dtbLanceALance.Columns.Add("ind_acao", Type.GetType("System.Boolean"))
        dtbLanceALance.Columns.Add("Qtd_Tempo", Type.GetType("System.String"))
        dtbLanceALance.Columns.Add("cod_fundamento", Type.GetType("System.String"))
        dtbLanceALance.Columns.Add("QTD_TEMPO_JOGO", Type.GetType("System.Int32"))

        'Lista Utilizados para executar uma unica query para Atleta, Profisisonal e Time 
        Dim strAux As String = String.Empty
        ' Each list gathers codes as a comma-separated string for a single IN filter. Duplicates
        ' are kept, so actions by athletes 12, 12 and 40 give "12,12,40".
        Dim strAuxPF As String = String.Empty
        Dim strAuxTime As String = String.Empty
        ' Enumerating the deferred LINQ query runs it here, and rows arrive in DATCTRINCLUSAO
        ' order. The running score in the main pass depends on that order.
        For Each drwLance In rsLance
            'Verifica se é um Atleta
            If drwLance.CODATLETA <> Nothing Then
                ' The first code is added without a leading comma and each later one with it. A
                ' code equal to Nothing, the type's default, is skipped.
                strAux &= IIf(strAux = String.Empty, drwLance.CODATLETA, "," & drwLance.CODATLETA)
            End If

            'Verifica se é um Profissional
            If drwLance.CODPROFISSIONALFILIADO <> Nothing Then
                strAuxPF &= IIf(strAuxPF = String.Empty, drwLance.CODPROFISSIONALFILIADO, "," & drwLance.CODPROFISSIONALFILIADO)
            End If

            'Verifica se é um Time
            If drwLance.CODTIME <> Nothing Then
                strAuxTime &= IIf(strAuxTime = String.Empty, drwLance.CODTIME, "," & drwLance.CODTIME)
            End If

            drwNewLine1 = dtbLanceALance.NewRow
            drwNewLine1("num_etapa") = drwLance.NUMETAPA
            ' The key prefers athlete over professional over team. CODATLETA 0 with
            ' CODPROFISSIONALFILIADO 7 gives "PF7". With none set the name is "", so the row later
            ' matches neither team and its action columns stay unset.
            drwNewLine1("nom_atleta") = IIf(drwLance.CODATLETA <> Nothing, "A" & drwLance.CODATLETA, IIf(drwLance.CODPROFISSIONALFILIADO <> Nothing, "PF" & drwLance.CODPROFISSIONALFILIADO, IIf(drwLance.CODTIME <> Nothing, "T" & drwLance.CODTIME, "")))
            drwNewLine1("num_camisa") = 0
            drwNewLine1("nom_fundamento") = drwLance.NOMFUNDAMENTO
            drwNewLine1("qtd_ponto") = drwLance.QTDPONTO
            drwNewLine1("dat_ctr_inclusao") = drwLance.DATCTRINCLUSAO
            ' Rows whose key is never resolved keep cod_time 0.
            drwNewLine1("cod_time") = 0
            drwNewLine1("ind_acao") = drwLance.ind_acao
            drwNewLine1("Qtd_Tempo") = drwLance.qtd_tempo
            drwNewLine1("cod_fundamento") = drwLance.PKCODFUNDAMENTO
            drwNewLine1("QTD_TEMPO_JOGO") = drwLance.QTDTEMPOJOGO
            dtbLanceALance.Rows.Add(drwNewLine1)

        Next

        'Variavel com os atletas
        strAux = IIf(strAux = String.Empty, 0, strAux)

        ' EXECUTA QUERY DE ATLETA
        Dim listAtleta = From A In celAtleta.GetDetail("cod_atleta in(" & strAux & ")") Join EJ In celEscalacaoJogo.GetDetail(String.Empty) On A.PKCODATLETA Equals EJ.CODATLETA Select A.PKCODATLETA, A.NOMATLETA, EJ.CODTIME, EJ.NUMCAMISA

        ' EXECUTA QUERY DE PROFISSIONAL
        strAuxPF = IIf(strAuxPF = String.Empty, 0, strAuxPF)
        ' An empty list becomes 0 so that the IN clause still has one value. Athletes follow the
        ' same pattern just above, and teams just below.
        Dim listProfissional = From PF In celProfissionalFiliado.GetDetail("cod_profissional_filiado in(" & strAuxPF & ")") Join EP In celEscalacaoProfissional.GetDetail(String.Empty) On PF.PKCODPROFISSIONALFILIADO Equals EP.CODPROFISSIONALFILIADO Select PF.PKCODPROFISSIONALFILIADO, PF.NOMPROFISSIONALFILIADO, EP.CODTIME

        'EXECUTA QUERY DE TIME
        strAuxTime = IIf(strAuxTime = String.Empty, 0, strAuxTime)
        Dim listTime = From T In celTime.GetDetail("cod_time in(" & strAuxTime & ")") Select T.PKCODTIME, T.NOMTIME

        ' Joining athletes to line-ups can give several records for one athlete. Only the first
        ' one applies, because it replaces the "A" key and later Selects no longer match that row.
        For Each regAtleta In listAtleta
            ' LIKE without wildcards is an exact match here, so 'A1' does not pick up rows keyed
            ' 'A12'.
            For Each drwAtleta In dtbLanceALance.Select("nom_atleta like 'A" & regAtleta.PKCODATLETA & "'")
                drwAtleta("nom_atleta") = regAtleta.NOMATLETA
                drwAtleta("num_camisa") = regAtleta.NUMCAMISA
                ' The team comes from the line-up row, not from the action itself. It decides the
                ' home or visitor side below.
                drwAtleta("cod_time") = regAtleta.CODTIME
            Next
        Next

        For Each regProfissional In listProfissional
            ' Professionals carry no shirt number, so num_camisa stays 0 and the row later shows
            ' "0 - name".
            For Each drwProfissional In dtbLanceALance.Select("nom_atleta like 'PF" & regProfissional.PKCODPROFISSIONALFILIADO & "'")
                drwProfissional("nom_atleta") = regProfissional.NOMPROFISSIONALFILIADO
                drwProfissional("cod_time") = regProfissional.CODTIME
            Next
        Next

        For Each regTime In listTime
            ' Team actions take the team's own code as cod_time, which places them on the correct
            ' side.
            For Each drwTime In dtbLanceALance.Select("nom_atleta like 'T" & regTime.PKCODTIME & "'")
                drwTime("nom_atleta") = regTime.NOMTIME
                drwTime("cod_time") = regTime.PKCODTIME
            Next
        Next

        '-------------------------------------------------------
        'FIM COLETA DE DADOS
        '-------------------------------------------------------

        Dim intContadorLinhas As Integer = 0

        ' Each resolved action becomes one output row. The scores accumulate in the same
        ' chronological order that the query produced.
        For Each drwLinha In dtbLanceALance.Rows

            ' The Int32 period is turned into a string here for the "P" prefix of Tempo.
            strEtapaAux = drwLinha("num_etapa")

            drwNovaLinha = dtoRetorno.NewRow
            'SE FOR OS TRES PRIMEIROS LANCES
            'PEGAR OS PATROCIONADOS E COLOCAR NO RELATORIO
            If intContadorLinhas = 0 Then

                ' This block runs only for the first action row, because the counter is
                ' incremented only inside it.
                Dim celPatrocinioCompeticao As New GALRANIA.Dados.csPatrociniocompeticao
                Dim celPatrocinio As New GALRANIA.Dados.csPatrocinio

                ' Competition sponsors are kept only when active, flagged by INDSUMULA and owned
                ' by the current federation. They are ordered by NUMORDEM, which fixes the logo
                ' slots.
                Dim lstPatrocinio = (From PC In celPatrocinioCompeticao.GetDetail(String.Empty) Join PA In celPatrocinio.GetDetail(String.Empty) On PC.CODPATROCINIO Equals PA.PKCODPATROCINIO Where PA.INDSUMULA = True And PA.INDATIVO = True And PA.CODFEDERACAO = __Parametros.CodFederacao Order By PA.NUMORDEM Select PA.IMGPATROCINADOR, PA.DSCPOSICAO)

                Dim dtb As New DataTable
                dtb.Columns.Add("IMG_PATROCINADOR", Type.GetType("System.Byte[]"))
                For Each Reg In lstPatrocinio
                    drwNewLine1 = dtb.NewRow
                    drwNewLine1("IMG_PATROCINADOR") = Reg.IMGPATROCINADOR
                    dtb.Rows.Add(drwNewLine1)
                Next

                'Se não possui patrociandor para a competição USAR O FEDERAÇÂO PADRÂO
                If dtb.Rows.Count = 0 Then

                    ' When no competition sponsor qualifies, the federation's own active INDSUMULA
                    ' sponsors are used with the same ordering.
                    Dim rsFed = (From PA In celPatrocinio.GetDetail(String.Empty) Where PA.CODFEDERACAO = __Parametros.CodFederacao And PA.INDATIVO = True And PA.INDSUMULA = True Order By PA.NUMORDEM Select PA.IMGPATROCINADOR, PA.DSCPOSICAO)

                    For Each Reg In rsFed
                        drwNewLine1 = dtb.NewRow
                        drwNewLine1("IMG_PATROCINADOR") = Reg.IMGPATROCINADOR
                        dtb.Rows.Add(drwNewLine1)
                    Next

                End If

                Dim intAux As Integer = 1
                ' This fresh row replaces the one created above, which was never added. Logos fill
                ' LogoPatrocinador1, 2, 3 and so on in NUMORDEM order, so three sponsors use slots
                ' 1 to 3.
                drwNovaLinha = dtoRetorno.NewRow()
                For Each dr In dtb.Rows
                    Dim bImage() As Byte

                    If Not IsDBNull(dr("IMG_PATROCINADOR")) Then
                        ' Each image goes through redimensionarImagem with 79, 72 and False. A
                        ' DBNull image leaves its slot as Nothing but still uses up a slot number.
                        bImage = redimensionarImagem(dr("IMG_PATROCINADOR"), 79, 72, False)
                    Else
                        bImage = Nothing
                    End If

                    drwNovaLinha("LogoPatrocinador" & intAux) = bImage
                    intAux = intAux + 1
                Next

                intContadorLinhas = intContadorLinhas + 1
            End If

            ' Rows with a DBNull name produce no output row, while rows with an empty name still
            ' do.
            If IsDBNull(drwLinha("nom_atleta")) Then
            Else
                ' cod_time is read as Object, so this comparison is late-bound. A code matching
                ' neither team skips both branches.
                If drwLinha("cod_time") = intTimeAEquipeCasa Then

                    If Not IsDBNull(drwLinha("qtd_ponto")) Then
                        ' Fundamento 53 credits the opposing team. If a home player's action with
                        ' fundamento 53 is worth 2, the visitor gains 2.
                        If drwLinha("cod_fundamento") = 53 Then
                            intPontosTimeB = intPontosTimeB + drwLinha("qtd_ponto")
                        Else
                            intPontosTimeA = intPontosTimeA + drwLinha("qtd_ponto")
                        End If
                    End If

                    drwNovaLinha("AcaoEquipeCasa") = drwLinha("nom_fundamento")
                    ' Split on spaces keeps the first word of the name. Shirt 7 with "JOÃO SILVA"
                    ' gives "7 - JOÃO".
                    drwNovaLinha("ProfissionalEquipeCasa") = drwLinha("num_camisa") & " - " & Split(drwLinha("nom_atleta"))(0)
                    drwNovaLinha("AcaoEquipeVisitante") = ""
                    drwNovaLinha("ProfissionalEquipeVisitante") = ""

                ElseIf drwLinha("cod_time") = intTimeBEquipeVisitante Then

                    If Not IsDBNull(drwLinha("qtd_ponto")) Then
                        If drwLinha("cod_fundamento") = 53 Then
                            intPontosTimeA = intPontosTimeA + drwLinha("qtd_ponto")
                        Else
                            intPontosTimeB = intPontosTimeB + drwLinha("qtd_ponto")
                        End If
                    End If

                    drwNovaLinha("AcaoEquipeVisitante") = drwLinha("nom_fundamento")
                    drwNovaLinha("ProfissionalEquipeVisitante") = drwLinha("num_camisa") & " - " & Split(drwLinha("nom_atleta"))(0)
                    drwNovaLinha("AcaoEquipeCasa") = ""
                    drwNovaLinha("ProfissionalEquipeCasa") = ""

                End If

                drwNovaLinha("Placar") = intPontosTimeA & " x " & intPontosTimeB
                ' Period 2 at "05:31" gives "P2 - 05:31". At "00:00" the IIf returns Nothing,
                ' which concatenates as empty, giving just "P2".
                drwNovaLinha("Tempo") = "P" & strEtapaAux & IIf(drwLinha("Qtd_Tempo") = "00:00", Nothing, " - " & drwLinha("Qtd_Tempo"))
                ' This value, copied from the action, is one of the final sort keys.
                drwNovaLinha("QTD_TEMPO_JOGO") = drwLinha("QTD_TEMPO_JOGO")
                drwNovaLinha("dat_ctr_inclusao") = drwLinha("dat_ctr_inclusao")
                drwNovaLinha("num_etapa") = drwLinha("num_etapa")
                dtoRetorno.Rows.Add(drwNovaLinha)
            End If
        Next

        '-------------------------------------------------------
        'COMEÇA A SOLUÇÃO
        '-------------------------------------------------------

        '--------------------------------------------
        'ALTERACOES SUBSTITUICAO
        '--------------------------------------------
        dtbSubstituicao.Columns.Add("cod_time", Type.GetType("System.Int32"))
        ' Substitutions are staged in this table, then turned into output rows in the next loop.
        dtbSubstituicao.Columns.Add("num_etapa", Type.GetType("System.Int32"))
        dtbSubstituicao.Columns.Add("dsc_substitucao", Type.GetType("System.String"))
        dtbSubstituicao.Columns.Add("dat_tempo_jogo", Type.GetType("System.DateTime"))
        dtbSubstituicao.Columns.Add("dat_ctr_inclusao", Type.GetType("System.DateTime"))
        dtbSubstituicao.Columns.Add("qtd_placar_equipe_a", Type.GetType("System.Int32"))
        dtbSubstituicao.Columns.Add("qtd_placar_equipe_b", Type.GetType("System.Int32"))

        Dim celSubstituicao As New GALRANIA.Dados.csSubstituicao

        ' Only this game's substitutions with both athletes set are read, in key order. Each row
        ' carries the score stored with the substitution.
        For Each drwSubstituicao In (From S In celSubstituicao.GetDetail(String.Empty) Where S.CODJOGO = __Parametros.CodJogo And S.CODATLETASAIDA <> Nothing And S.CODATLETAENTRADA <> Nothing Order By S.PKCODSUBSTITUICAO Select S.NUMETAPA, S.DATTEMPOJOGO, S.DATCTRINCLUSAO, S.QTDPONTOA, S.QTDPONTOB, S.CODATLETAENTRADA, S.CODATLETASAIDA)
            drwNewLine1 = dtbSubstituicao.NewRow()

            'ATLETA ENTRADA
            Dim rsCodAtletaEntrada1 = From A In celAtleta.GetDetail(String.Empty) Join EJ In celEscalacaoJogo.GetDetail(String.Empty) On A.PKCODATLETA Equals EJ.CODATLETA Where A.PKCODATLETA = drwSubstituicao.CODATLETAENTRADA Select EJ.CODTIME, EJ.NUMCAMISA, A.NOMATLETA

            'ATLETA SAIDA
            Dim rsCodAtletaSaida1 = From A In celAtleta.GetDetail(String.Empty) Join EJ In celEscalacaoJogo.GetDetail(String.Empty) On A.PKCODATLETA Equals EJ.CODATLETA Where A.PKCODATLETA = drwSubstituicao.CODATLETASAIDA Select EJ.CODTIME, EJ.NUMCAMISA, A.NOMATLETA

            ' The side comes from the entering athlete's line-up team, and (0) takes its first
            ' record. An athlete without a line-up record leaves the query empty, and indexing it
            ' throws.
            drwNewLine1("cod_time") = rsCodAtletaEntrada1(0).CODTIME
            drwNewLine1("num_etapa") = drwSubstituicao.NUMETAPA
            ' The text reads "SUBSTITUIÇÃO: ENTROU: n - name / SAIU: n - name" and fills the
            ' action column of that side only.
            drwNewLine1("dsc_substitucao") = "SUBSTITUIÇÃO: ENTROU: " & rsCodAtletaEntrada1(0).NUMCAMISA & " - " & rsCodAtletaEntrada1(0).NOMATLETA & " / " & "SAIU: " & rsCodAtletaSaida1(0).NUMCAMISA & " - " & rsCodAtletaSaida1(0).NOMATLETA
            drwNewLine1("dat_tempo_jogo") = drwSubstituicao.DATTEMPOJOGO
            drwNewLine1("dat_ctr_inclusao") = drwSubstituicao.DATCTRINCLUSAO
            drwNewLine1("qtd_placar_equipe_a") = drwSubstituicao.QTDPONTOA
            drwNewLine1("qtd_placar_equipe_b") = drwSubstituicao.QTDPONTOB

            dtbSubstituicao.Rows.Add(drwNewLine1)

        Next

        ' Substitution rows are appended after all action rows, and the final sort places them
        ' among the actions.
        For Each drwLinha In dtbSubstituicao.Rows

            strEtapaAux = drwLinha("num_etapa")

            drwNovaLinha = dtoRetorno.NewRow

            If drwLinha("cod_time") = intTimeAEquipeCasa Then
                drwNovaLinha("AcaoEquipeCasa") = drwLinha("dsc_substitucao")
                drwNovaLinha("ProfissionalEquipeCasa") = ""
                drwNovaLinha("AcaoEquipeVisitante") = ""
                drwNovaLinha("ProfissionalEquipeVisitante") = ""
            ElseIf drwLinha("cod_time") = intTimeBEquipeVisitante Then
                drwNovaLinha("AcaoEquipeVisitante") = drwLinha("dsc_substitucao")
                drwNovaLinha("ProfissionalEquipeVisitante") = ""
                drwNovaLinha("AcaoEquipeCasa") = ""
                drwNovaLinha("ProfissionalEquipeCasa") = ""
            End If

            drwNovaLinha("Placar") = drwLinha("qtd_placar_equipe_a") & " x " & drwLinha("qtd_placar_equipe_b")
            ' Unlike action rows, Tempo here always includes the mm:ss part, even at 00:00.
            drwNovaLinha("Tempo") = "P" & strEtapaAux & " - " & Format(drwLinha("dat_tempo_jogo"), "mm:ss")
            drwNovaLinha("dat_ctr_inclusao") = drwLinha("dat_ctr_inclusao")
            ' RetornaQtdTempoJogo derives this row's QTD_TEMPO_JOGO sort key from the stored game
            ' time.
            drwNovaLinha("QTD_TEMPO_JOGO") = RetornaQtdTempoJogo(drwLinha("dat_tempo_jogo"))
            drwNovaLinha("num_etapa") = drwLinha("num_etapa")
            dtoRetorno.Rows.Add(drwNovaLinha)

        Next

        'Tabela pedido de tempo
        dtbPedidoTempoJogador.Columns.Add("cod_time", Type.GetType("System.Int32"))
        ' Timeouts follow the same staging pattern as substitutions.
        dtbPedidoTempoJogador.Columns.Add("num_etapa", Type.GetType("System.Int32"))
        dtbPedidoTempoJogador.Columns.Add("dsc_pedido_tempo", Type.GetType("System.String"))
        dtbPedidoTempoJogador.Columns.Add("dat_tempo_jogo", Type.GetType("System.DateTime"))
        dtbPedidoTempoJogador.Columns.Add("dat_ctr_inclusao", Type.GetType("System.DateTime"))
        dtbPedidoTempoJogador.Columns.Add("qtd_placar_equipe_a", Type.GetType("System.Int32"))
        dtbPedidoTempoJogador.Columns.Add("qtd_placar_equipe_b", Type.GetType("System.Int32"))

        Dim celPedidoTempo As New GALRANIA.Dados.csPedidotempo

        ' Only this game's timeouts are read, in key order. Each one is labelled "PEDIDO DE TEMPO"
        ' and keeps the score stored with the request.
        For Each PD In (From PT In celPedidoTempo.GetDetail(String.Empty) Where PT.CODJOGO = __Parametros.CodJogo Order By PT.PKCODPEDIDOTEMPO Select PT.CODTIME, PT.NUMETAPA, PT.DATTEMPOJOGO, PT.DATCTRINCLUSAO, PT.QTDPLACAREQUIPEA, PT.QTDPLACAREQUIPEB)
            drwNewLine1 = dtbPedidoTempoJogador.NewRow
            drwNewLine1("cod_time") = PD.CODTIME
            drwNewLine1("num_etapa") = PD.NUMETAPA
            drwNewLine1("dsc_pedido_tempo") = "PEDIDO DE TEMPO"
            drwNewLine1("dat_tempo_jogo") = PD.DATTEMPOJOGO
            drwNewLine1("dat_ctr_inclusao") = PD.DATCTRINCLUSAO
            drwNewLine1("qtd_placar_equipe_a") = PD.QTDPLACAREQUIPEA
            drwNewLine1("qtd_placar_equipe_b") = PD.QTDPLACAREQUIPEB
            dtbPedidoTempoJogador.Rows.Add(drwNewLine1)
        Next

        For Each drwLinha In dtbPedidoTempoJogador.Rows

            strEtapaAux = drwLinha("num_etapa")

            drwNovaLinha = dtoRetorno.NewRow

            ' The side comes from the requesting team's code. Other codes leave all four action
            ' columns unset.
            If drwLinha("cod_time") = intTimeAEquipeCasa Then
                drwNovaLinha("AcaoEquipeCasa") = drwLinha("dsc_pedido_tempo")
                drwNovaLinha("ProfissionalEquipeCasa") = ""
                drwNovaLinha("AcaoEquipeVisitante") = ""
                drwNovaLinha("ProfissionalEquipeVisitante") = ""
            ElseIf drwLinha("cod_time") = intTimeBEquipeVisitante Then
                drwNovaLinha("AcaoEquipeVisitante") = drwLinha("dsc_pedido_tempo")
                drwNovaLinha("ProfissionalEquipeVisitante") = ""
                drwNovaLinha("AcaoEquipeCasa") = ""
                drwNovaLinha("ProfissionalEquipeCasa") = ""
            End If

            drwNovaLinha("Placar") = drwLinha("qtd_placar_equipe_a") & " x " & drwLinha("qtd_placar_equipe_b")
            drwNovaLinha("Tempo") = "P" & strEtapaAux & " - " & Format(drwLinha("dat_tempo_jogo"), "mm:ss")
            ' The sort key is derived the same way as for substitution rows, so timeouts
            ' interleave with actions and substitutions.
            drwNovaLinha("QTD_TEMPO_JOGO") = RetornaQtdTempoJogo(drwLinha("dat_tempo_jogo"))
            drwNovaLinha("num_etapa") = drwLinha("num_etapa")
            drwNovaLinha("dat_ctr_inclusao") = drwLinha("dat_ctr_inclusao")
            dtoRetorno.Rows.Add(drwNovaLinha)
        Next

        ' This recalculation overwrites every Placar set above, substitution and timeout rows
        ' included. For each row it sums FU.QTDPONTO, the fundamento's points rather than the
        ' action's, over the actions included up to the row's inclusion time (the clock counts
        ' down in basketball and up in handball and futsal). The team is the one in the athlete's
        ' line-up row; fundamento 53 scores for the other team. The query runs once per output row.
        For Each drwLinha In dtoRetorno.Rows

            ' This column name differs only in case from the one set above. DataTable name
            ' lookup accepts this.
            Dim dtReposicaoDatCtrInclusao As Date = drwLinha("DAT_CTR_INCLUSAO")
            ' Both totals restart at zero for every output row, so each Placar is a full sum and
            ' not a running one.
            Dim intReposicaoPontosTimeA As Integer = 0
            Dim intReposicaoPontosTimeB As Integer = 0

            ' The inner join with the line-ups counts only actions whose CODATLETA has a line-up
            ' row. Unlike the first query, there is no NUMETAPA limit here.
            For Each rwsAtualizacaoPlacar In (
                                                From AJ In celAcaoJogo.GetDetail(String.Empty) Join FU In celFundamento.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                                                Join EJ In celEscalacaoJogo.GetDetail(String.Empty) On AJ.CODATLETA Equals EJ.CODATLETA
                                                Where AJ.DATCTRINCLUSAO <= dtReposicaoDatCtrInclusao
                                                Select FU.QTDPONTO, CODTIME = If(FU.PKCODFUNDAMENTO <> 53, EJ.CODTIME, If(EJ.CODTIME = intTimeAEquipeCasa, intTimeBEquipeVisitante, intTimeAEquipeCasa))
                                             )

                ' Team codes that are neither side add nothing.
                If rwsAtualizacaoPlacar.CODTIME = intTimeAEquipeCasa Then
                    intReposicaoPontosTimeA = intReposicaoPontosTimeA + rwsAtualizacaoPlacar.QTDPONTO
                ElseIf rwsAtualizacaoPlacar.CODTIME = intTimeBEquipeVisitante Then
                    intReposicaoPontosTimeB = intReposicaoPontosTimeB + rwsAtualizacaoPlacar.QTDPONTO
                End If
            Next

            ' If the counted actions up to this row give the home side 10 and the visitor 8,
            ' Placar becomes "10 x 8".
            drwLinha("Placar") = intReposicaoPontosTimeA & " x " & intReposicaoPontosTimeB
        Next
        ' Column names are matched without case. Within a period, higher QTD_TEMPO_JOGO comes
        ' first, and inclusion time breaks ties.
        dtoRetorno.DefaultView.Sort = "NUM_ETAPA asc, QTD_TEMPO_JOGO desc, DAT_CTR_INCLUSAO asc"

        ' ToTable copies the rows in view order into a new table. dtoRetorno itself keeps the
        ' order in which rows were appended.
        Return dtoRetorno.DefaultView.ToTable
    End Function
#End Region

End Module
