' Fills the one-row volleyball sets header: the teams on the left and right of each set, each
' set's start and end times with serve or receive marks, and, for the deciding set, the team
' order, letters and the value of PtTroca. The game is read first, and its competition only for
' QTDPERIODOS, which picks the deciding set. Set data comes from the stage list filtered by the
' game's key, and every column is written into the same row.
Imports CLN = CalroLix.MGeral
Imports DSG = CalroLix.MGlobal
Imports TTS = CalroLix.MTextos
Imports DBE = CalroLix.MDBEsumula
Imports RELAT = CalroLix.MRelatoriosBasquete
Imports ACCS = CalroLix.MRelacionamentos
Imports ESDS = CalroLix.CEsumulaEntDados
Imports ESRR = CalroLix.CEsumulaEntRegrasBasquete
Imports ESSR = CalroLix.CPBEsumulaEntApresentacao.CCesta.Resultados
Imports GALRANIA.Dados

Partial Module MRelatoriosBasquete

    Public Function CabecalhoSetsVolei() As DataTable
        Dim TabCab As DataTable = createTableCabecalhoSets()
        Dim _csCompeticao As New csCompeticao
        Dim _csEtapa As New csEtapa
        Dim _csTime As New csTime
        Dim _csJogo As New csJogo

        Dim Linha As DataRow = TabCab.NewRow
        _csJogo.GetDetail(DSG.__Parametros.CodJogo)
        ' Only QTDPERIODOS, which marks the deciding set, is read from the competition.
        _csCompeticao.GetDetail(_csJogo.CODCOMPETICAO)
        ' The joins keep only stages of this game whose game and competition exist; each stage row
        ' carries its set number.
        Dim Resultado1 = From ET In _csEtapa.GetDetail(String.Empty)
                         Join JO In _csJogo.GetDetail(String.Empty)
                         On ET.CODJOGO Equals JO.PKCODJOGO
                         Join CO In _csCompeticao.GetDetail(String.Empty)
                         On JO.CODCOMPETICAO Equals CO.PKCODCOMPETICAO
                         Where ((ET.CODJOGO = _csJogo.PKCODJOGO))
                         Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA, ET.NUMETAPA

        For Each lTime In Resultado1
            _csTime.LimpaVar()
            _csTime.GetDetail(lTime.CODTIMEESQUERDA)
            ' NUMETAPA supplies the column suffix. Set 2 fills NmTimeEsquerda2.
            Linha.Item("NmTimeEsquerda" & lTime.NUMETAPA) = _csTime.NOMTIME
            _csTime.LimpaVar()
            _csTime.GetDetail(lTime.CODTIMEDIREITA)
            Linha.Item("NmTimeDireita" & lTime.NUMETAPA) = _csTime.NOMTIME
        Next

        ' Sets 1 to 5 are visited; a set with no stage row is marked "N/D" in its empty time
        ' columns.
        For I = 1 To 5
            ' Deferred LINQ query: Count() and every ResultadoSET(0) below re-run it.
            Dim ResultadoSET = From ET In _csEtapa.GetDetail(String.Empty)
                               Where ((ET.CODJOGO = _csJogo.PKCODJOGO) AndAlso (ET.NUMETAPA = I))
                               Select ET.DATINICIO, ET.DATFIM, ET.CODTIMEA, ET.CODTIMEB, ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA, ET.CODTIMESAQUE

            If (ResultadoSET.Count() > 0) Then
                ' The deciding set (I = QTDPERIODOS) skips the per-set columns. Its times always
                ' go to the "5" columns, whatever QTDPERIODOS is. If QTDPERIODOS is 3, set 3 fills
                ' HrInicio5 and HrInicio3 stays unset.
                If (Not I = _csCompeticao.QTDPERIODOS) Then
                    Linha("HrInicio" & I) = ResultadoSET(0).DATINICIO.ToString("HH:mm")
                    Linha("HrFim" & I) = ResultadoSET(0).DATFIM.ToString("HH:mm")
                    ' "S" marks the side whose team serves first, "R" the receiving side.
                    Linha("dscE" & I & "A") = IIf(ResultadoSET(0).CODTIMEESQUERDA = ResultadoSET(0).CODTIMESAQUE, "S", "R")
                    Linha("dscE" & I & "B") = IIf(ResultadoSET(0).CODTIMEDIREITA = ResultadoSET(0).CODTIMESAQUE, "S", "R")
                End If

                If (I = _csCompeticao.QTDPERIODOS) Then
                    Linha("HrInicio5") = ResultadoSET(0).DATINICIO.ToString("HH:mm")
                    Linha("HrFim5") = ResultadoSET(0).DATFIM.ToString("HH:mm")
                    'Resumo
                    Linha.Item("dscEX") = IIf(ResultadoSET(0).CODTIMEDIREITA = ResultadoSET(0).CODTIMESAQUE, "S", "R")
                    Linha.Item("dscEXX") = IIf(ResultadoSET(0).CODTIMEESQUERDA = ResultadoSET(0).CODTIMESAQUE, "S", "R")
                    Linha.Item("dscEXXX") = IIf(ResultadoSET(0).CODTIMEDIREITA = ResultadoSET(0).CODTIMESAQUE, "S", "R")
                    'Fim resumo
                    Select Case ResultadoSET(0).CODTIMEDIREITA
                        Case ResultadoSET(0).CODTIMEA
                            _csTime.GetDetail(ResultadoSET(0).CODTIMEA)
                            Linha.Item("NmTimeX") = _csTime.NOMTIME
                            _csTime.GetDetail(ResultadoSET(0).CODTIMEB)
                            Linha.Item("NmTimeXX") = _csTime.NOMTIME
                            Linha.Item("SglTimeX") = "A"
                            Linha.Item("SglTimeXX") = "B"
                            Linha.Item("SglTimeXXX") = "A"
                            Linha.Item("PtsTroca") = PtTroca("A")
                        Case ResultadoSET(0).CODTIMEB
                            _csTime.GetDetail(ResultadoSET(0).CODTIMEB)
                            Linha.Item("NmTimeX") = _csTime.NOMTIME
                            _csTime.GetDetail(ResultadoSET(0).CODTIMEA)
                            Linha.Item("NmTimeXX") = _csTime.NOMTIME
                            Linha.Item("SglTimeX") = "B"
                            Linha.Item("SglTimeXX") = "A"
                            Linha.Item("SglTimeXXX") = "B"
                            Linha.Item("PtsTroca") = PtTroca("B")
                    End Select
                End If

            Else
                ' "N/D" fills only a column that is still empty: when QTDPERIODOS is 3 and set 5
                ' is absent, HrInicio5 keeps set 3's time.
                If IsDBNull(Linha("HrInicio" & I)) Then Linha("HrInicio" & I) = "N/D"
                If IsDBNull(Linha("HrFim" & I)) Then Linha("HrFim" & I) = "N/D"
            End If
        Next

        ' All sets write into this one row, which is added only once every set is filled.
        TabCab.Rows.Add(Linha)
        Return TabCab
    End Function
End Module
