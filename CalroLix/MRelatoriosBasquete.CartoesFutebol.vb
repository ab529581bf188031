' Builds the DataTable of disciplinary events that the code's own comments call expulsions.
' montaCartoes works in two passes. The first runs four LINQ joins over the action, fundamento and
' team collections from the GALRANIA.Dados objects and collects the matching action keys into an
' array. The second reloads each action through objAcaoJogo and, depending on whether it names an
' athlete or a staff member, joins lineup, team and function data to produce at most one display
' row. The key array is the only state passed between the passes, and createTableCartoes supplies
' the schema that every row is written into.
Partial Public Module MRelatoriosBasquete


    ''' <summary>
    ''' iCodFundamento holds up to six codes; missing ones (callers pass one or two) count as 0. Rows
    ''' come out grouped by query in the order 0-1, 2, 3, 4-5. Only the middle two groups are sorted
    ''' by elapsed time.
    ''' </summary>
    Private Function montaCartoes(ByVal iCodFundamento As Integer()) As DataTable
        Dim dtRetorno As DataTable
        ' createTableCartoes must define IndComissao, Index, Tempo, Etapa, Camisa, Atleta and
        ' Time, because every row added below fills all seven.
        Dim dtrDados As DataTable = createTableCartoes()
        Dim dtrFrame As DataRow
        Dim objEscalacao As New GALRANIA.Dados.csEscalacaoprofissional()
        Dim objSubstituicao As New GALRANIA.Dados.csProfissionalfiliado()
        Dim objFuncaoTecnica As New GALRANIA.Dados.csFuncaotecnica()
        Dim objEscalacaoJogo As New GALRANIA.Dados.csEscalacaojogo()
        Dim objFundamento As New GALRANIA.Dados.csFundamento()
        Dim objAcaoJogo As New GALRANIA.Dados.csAcaojogo()
        Dim objAtleta As New GALRANIA.Dados.csAtleta()
        Dim objTime As New GALRANIA.Dados.csTime()

        Dim objJogo As New GALRANIA.Dados.csJogo()

        ' gridIndex is reused: first as the next free slot in aryFundamentos, then, after being
        ' reset, as the number of rows actually added.
        Dim gridIndex As Integer = 0
        ' Starts with two zero slots, and the growth rule below keeps one spare zero at the end
        ' once anything is stored. Three hits give length 4 with slots 0 to 2 filled, and the zero
        ' check in the second pass skips the spare.
        Dim aryFundamentos As Integer() = New Integer(1) {}

        ' Raises the upper bound to at least 5 so that indexes 0 to 5 can be read below, while
        ' longer arrays keep their size and codes past index 5 are ignored. The parameter is
        ' ByVal, so the reallocated array replaces only the local reference and the caller's array
        ' keeps its size.
        ReDim Preserve iCodFundamento(Math.Max(5, iCodFundamento.Length - 1))

        'OBTEM PARAMETROS DA SUMULA
        objJogo.GetDetail(MGlobal.__Parametros.CodJogo)

        'BUSCA DE EXPULSOES(ZP|PP|P2_ZN|PN|PN2)
        For Each iCodFundamento_Item In (From AJ In objAcaoJogo.GetDetail(String.Empty) _
         Join FU In objFundamento.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
         Join TI In objTime.GetDetail(String.Empty) On AJ.CODTIME Equals TI.PKCODTIME _
         Where {iCodFundamento(0), iCodFundamento(1)}.Any(Function(F) F = FU.PKCODFUNDAMENTO) _
         Select AJ.PKCODACAOJOGO)
            ' Index 0 is written without growing. From the second hit on, the array grows by one
            ' before the write, so at gridIndex 1 the length goes from 2 to 3.
            If gridIndex > 0 Then
                ReDim Preserve aryFundamentos(aryFundamentos.Length)
            End If
            ' Only the action key is kept. The inner joins drop actions whose CODFUNDAMENTO or
            ' CODTIME has no match, so those never reach the report.
            aryFundamentos(gridIndex) = iCodFundamento_Item
            gridIndex += 1
        Next

        'BUSCA DE EXPULSOES(P3)
        For Each iCodFundamento_Item In (From AJ In objAcaoJogo.GetDetail(String.Empty) _
         Join FU In objFundamento.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
         Join TI In objTime.GetDetail(String.Empty) On AJ.CODTIME Equals TI.PKCODTIME _
         Where {iCodFundamento(2)}.Any(Function(F) F = FU.PKCODFUNDAMENTO) _
         Order By AJ.DATTEMPOCORRIDO _
         Select AJ.PKCODACAOJOGO)

            ' Same growth rule, and gridIndex carries on from the previous group, so each group is
            ' appended after the one before.
            If gridIndex > 0 Then
                ReDim Preserve aryFundamentos(aryFundamentos.Length)
            End If
            aryFundamentos(gridIndex) = iCodFundamento_Item
            gridIndex += 1
        Next

        'BUSCA DE EXPULSOES(V1)
        For Each iCodFundamento_Item In (From AJ In objAcaoJogo.GetDetail(String.Empty) _
         Join FU In objFundamento.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
         Join TI In objTime.GetDetail(String.Empty) On AJ.CODTIME Equals TI.PKCODTIME _
         Where {iCodFundamento(3)}.Any(Function(F) F = FU.PKCODFUNDAMENTO) _
         Order By AJ.DATTEMPOCORRIDO _
         Select AJ.PKCODACAOJOGO)

            ' Same growth rule, appending after the previous group.
            If gridIndex > 0 Then
                ReDim Preserve aryFundamentos(aryFundamentos.Length)
            End If
            aryFundamentos(gridIndex) = iCodFundamento_Item
            gridIndex += 1
        Next

        'BUSCA DE EXPULSOES(V2 e PE)
        For Each iCodFundamento_Item In (From AJ In objAcaoJogo.GetDetail(String.Empty) _
         Join FU In objFundamento.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
         Join TI In objTime.GetDetail(String.Empty) On AJ.CODTIME Equals TI.PKCODTIME _
         Where {iCodFundamento(4), iCodFundamento(5)}.Any(Function(F) F = FU.PKCODFUNDAMENTO) _
         Select AJ.PKCODACAOJOGO)

            ' Same growth rule. After this loop, aryFundamentos holds every matched key followed
            ' by spare zeros.
            If gridIndex > 0 Then
                ReDim Preserve aryFundamentos(aryFundamentos.Length)
            End If
            aryFundamentos(gridIndex) = iCodFundamento_Item
            gridIndex += 1
        Next

        '='''''''''''''''''''''''''''''''''''''''''''''''''
        'CADA ITEM DO ARRAY REFERE-SE AO CODACAOJOGO
        gridIndex = 0
        ' Each stored key becomes at most one row, and zero entries are the unused spare slots.
        For Each item In aryFundamentos
            If item <> 0 Then
                objAcaoJogo.LimpaVar()
                'carrega dados do acao jogo com codigo 'item'
                objAcaoJogo.GetDetail(item)

                ' The athlete case is checked first, so it wins when both codes are set. An action
                ' with neither code produces no row and does not advance gridIndex.
                If objAcaoJogo.CODATLETA <> 0 Then
                    ' The team comes from the athlete's lineup entry EJ, not from the action. If
                    ' the athlete has several lineup entries, the query yields several results and
                    ' only the first is used.
                    Dim item_ = From AJ In objAcaoJogo.GetDetail(String.Empty) _
                    Join FU In objFundamento.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
                    Join ATL In objAtleta.GetDetail(String.Empty) On AJ.CODATLETA Equals ATL.PKCODATLETA _
                    Join EJ In objEscalacaoJogo.GetDetail(String.Empty) On ATL.PKCODATLETA Equals EJ.CODATLETA _
                    Join TI In objTime.GetDetail(String.Empty) On EJ.CODTIME Equals TI.PKCODTIME _
                    Where AJ.PKCODACAOJOGO = item _
                    Select NUMCAMISA = EJ.NUMCAMISA, _
                            NOMTIME = TI.NOMTIME, _
                            NOMATLETA = ATL.NOMATLETA, _
                            DATTEMPOCORRIDO = AJ.DATTEMPOCORRIDO, _
                            DSCMOTIVO = AJ.DSCMOTIVO, _
                            NUMETAPA = AJ.NUMETAPA _
                    Order By NUMETAPA, DATTEMPOCORRIDO

                    ' No row is added when a join finds no match, so Index numbers the rows
                    ' written, not positions in aryFundamentos.
                    If item_.Count() > 0 Then
                        dtrFrame = dtrDados.NewRow()
                        dtrFrame("IndComissao") = False
                        dtrFrame("Index") = gridIndex
                        ' Only minutes and seconds are shown: an elapsed time of 00:12:05 becomes
                        ' 12:05 and any hour part is dropped.
                        dtrFrame("Tempo") = Format(item_(0).DATTEMPOCORRIDO, "mm:ss")
                        ' Stages 7, 8 and 9 map to ANT, INT and TER, and other stages go through
                        ' RetornaStringEtapa. IIf evaluates every argument, so RetornaStringEtapa
                        ' is also called for 7 to 9 and must accept those values.
                        dtrFrame("Etapa") = IIf(item_(0).NUMETAPA = 7, "ANT", IIf(item_(0).NUMETAPA = 8, "INT", IIf(item_(0).NUMETAPA = 9, "TER", RetornaStringEtapa(item_(0).NUMETAPA))))
                        dtrFrame("Camisa") = item_(0).NUMCAMISA
                        ' The name and the reason share one cell, separated by a CRLF, so the
                        ' reason appears on a second line.
                        dtrFrame("Atleta") = RetornaStringPrimeiraUpper(item_(0).NOMATLETA) & vbCrLf & item_(0).DSCMOTIVO
                        dtrFrame("Time") = item_(0).NOMTIME
                        dtrDados.Rows.Add(dtrFrame)
                        gridIndex += 1
                    End If

                ElseIf objAcaoJogo.CODPROFISSIONALFILIADO <> 0 Then

                    ' Staff rows take the team from the professional's lineup entry EP and also
                    ' join the technical function through that entry.
                    Dim item_ = From AJ In objAcaoJogo.GetDetail(String.Empty) _
                    Join FU In objFundamento.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
                    Join PF In objSubstituicao.GetDetail(String.Empty) On AJ.CODPROFISSIONALFILIADO Equals PF.PKCODPROFISSIONALFILIADO _
                    Join EP In objEscalacao.GetDetail(String.Empty) On PF.PKCODPROFISSIONALFILIADO Equals EP.CODPROFISSIONALFILIADO _
                    Join FT In objFuncaoTecnica.GetDetail(String.Empty) On EP.CODFUNCAOTECNICA Equals FT.PKCODFUNCAOTECNICA _
                    Join TI In objTime.GetDetail(String.Empty) On EP.CODTIME Equals TI.PKCODTIME _
                    Where AJ.PKCODACAOJOGO = item _
                    Select NOMTIME = TI.NOMTIME, _
                                NOMPROFISSIONALFILIADO = PF.NOMPROFISSIONALFILIADO, _
                                DATTEMPOCORRIDO = AJ.DATTEMPOCORRIDO, _
                                DSCMOTIVO = AJ.DSCMOTIVO, _
                                NUMETAPA = AJ.NUMETAPA, _
                                NOMFUNCAOTECNICA = FT.NOMFUNCAOTECNICA _
                    Order By NUMETAPA, DATTEMPOCORRIDO

                    If item_.Count() > 0 Then
                        dtrFrame = dtrDados.NewRow()
                        ' Same layout as the athlete row, except that IndComissao is True and
                        ' Camisa holds the function name instead of a jersey number.
                        dtrFrame("IndComissao") = True
                        dtrFrame("Index") = gridIndex
                        dtrFrame("Tempo") = Format(item_(0).DATTEMPOCORRIDO, "mm:ss")
                        dtrFrame("Etapa") = IIf(item_(0).NUMETAPA = 7, "ANT", IIf(item_(0).NUMETAPA = 8, "INT", IIf(item_(0).NUMETAPA = 9, "TER", RetornaStringEtapa(item_(0).NUMETAPA))))
                        dtrFrame("Camisa") = RetornaStringPrimeiraUpper(item_(0).NOMFUNCAOTECNICA)
                        dtrFrame("Atleta") = RetornaStringPrimeiraUpper(item_(0).NOMPROFISSIONALFILIADO) & vbCrLf & item_(0).DSCMOTIVO
                        dtrFrame("Time") = item_(0).NOMTIME
                        dtrDados.Rows.Add(dtrFrame)
                        gridIndex += 1
                    End If
                End If
            End If

        Next

        ' The table built above is returned as is, and it is empty when no action matched.
        dtRetorno = dtrDados

        Return dtRetorno

    End Function

End Module
