Imports GALRANIA.Dados

Partial Public Module MRelatoriosBasquete

#Region "Controle de Libero"

    ''' <summary>
    ''' Libero replacements of one team in set iEtapa, in the order they were made: the libero's shirt,
    ''' the shirt of the player it changed with and the score then (the team's own points first).
    ''' With iColuna = 0, sSigla "A" is the set's left team and "B" the right one; in the deciding set
    ''' iColuna 1 and 3 are the right team before and after the change of sides at 8 points, and 2 the
    ''' left team. A set with no row gives an empty table.
    ''' </summary>
    Public Function montaSequenciaLibero(ByVal iEtapa As Integer, ByVal sSigla As String, ByVal iColuna As Integer) As DataTable
        Dim tabela As DataTable = createTableSequenciaLibero()
        Dim lEtapa = New csEtapa().GetDetail("").Where(Function(ET) ET.CODJOGO = __Parametros.CodJogo And ET.NUMETAPA = iEtapa).ToList
        If lEtapa.Count = 0 Then Return tabela

        Dim bEsquerda As Boolean = If(iColuna = 0, sSigla.ToUpper = "A", iColuna = 2)
        Dim iCodTime As Integer = If(bEsquerda, lEtapa(0).CODTIMEESQUERDA, lEtapa(0).CODTIMEDIREITA)
        Dim lEscalacao = New csEscalacaojogo().GetDetail("").Where(Function(EJ) EJ.CODJOGO = __Parametros.CodJogo And EJ.CODTIME = iCodTime).ToList
        Dim iIndex As Integer = 0

        For Each SU In New csSubstituicao().GetDetail("").Where(Function(S) S.CODJOGO = __Parametros.CodJogo And S.NUMETAPA = iEtapa).OrderBy(Function(S) S.PKCODSUBSTITUICAO)
            Dim EJentra = lEscalacao.FirstOrDefault(Function(EJ) EJ.CODATLETA = SU.CODATLETAENTRADA)
            Dim EJsai = lEscalacao.FirstOrDefault(Function(EJ) EJ.CODATLETA = SU.CODATLETASAIDA)
            If EJentra Is Nothing OrElse EJsai Is Nothing OrElse Not (EJentra.INDLIBERO Or EJsai.INDLIBERO) Then Continue For
            If iColuna = 1 AndAlso Math.Max(SU.QTDPONTOA, SU.QTDPONTOB) >= 8 Then Continue For
            If iColuna = 3 AndAlso Math.Max(SU.QTDPONTOA, SU.QTDPONTOB) < 8 Then Continue For

            iIndex += 1
            Dim linha As DataRow = tabela.NewRow
            linha("iIndex") = iIndex
            linha("numLibero") = If(EJentra.INDLIBERO, EJentra.NUMCAMISA, EJsai.NUMCAMISA)
            linha("numTroca") = If(EJentra.INDLIBERO, EJsai.NUMCAMISA, EJentra.NUMCAMISA)
            ' QTDPONTOA is the left scoreboard when the change was made.
            linha("dscPlacar") = If(bEsquerda, SU.QTDPONTOA & ":" & SU.QTDPONTOB, SU.QTDPONTOB & ":" & SU.QTDPONTOA)
            tabela.Rows.Add(linha)
        Next

        Return tabela
    End Function

    ''' <summary>
    ''' One row per libero redesignation (team A in the A columns, team B in the B ones: new/old
    ''' shirt, set, score A:B), at least one row; the first row also carries the game's observation and
    ''' the scorer (official of priority 3) with the signature.
    ''' </summary>
    Public Function montaObservacoesCtrlLibero() As DataTable
        Dim tabela As DataTable = createTableObservacoesLibero()
        Dim oJogo As New csJogo
        oJogo.GetDetail(__Parametros.CodJogo)

        Dim lEscalacao = New csEscalacaojogo().GetDetail("").Where(Function(EJ) EJ.CODJOGO = oJogo.PKCODJOGO).ToList
        Dim fCamisa = Function(iCodAtleta As Integer) lEscalacao.Where(Function(EJ) EJ.CODATLETA = iCodAtleta).Select(Function(EJ) EJ.NUMCAMISA).FirstOrDefault()

        Dim lRed = New csRedesignacaolibero().GetDetail("").Where(Function(RL) RL.CODJOGO = oJogo.PKCODJOGO).OrderBy(Function(RL) RL.PKCODREDESIGNACAOLIBERO).ToList
        Dim lA = lRed.Where(Function(RL) RL.CODTIME = oJogo.CODEQUIPEA).ToList
        Dim lB = lRed.Where(Function(RL) RL.CODTIME <> oJogo.CODEQUIPEA).ToList

        For i As Integer = 0 To Math.Max(1, Math.Max(lA.Count, lB.Count)) - 1
            Dim linha As DataRow = tabela.NewRow
            If i < lA.Count Then
                linha("dscNumA") = fCamisa(lA(i).CODNOVOLIBERO) & "/" & fCamisa(lA(i).CODANTIGOLIBERO)
                linha("numSetA") = lA(i).NUMETAPA
                linha("dscPlacarA") = lA(i).QTDPLACAREQUIPEA & ":" & lA(i).QTDPLACAREQUIPEB
            End If
            If i < lB.Count Then
                linha("dscNumB") = fCamisa(lB(i).CODNOVOLIBERO) & "/" & fCamisa(lB(i).CODANTIGOLIBERO)
                linha("numSetB") = lB(i).NUMETAPA
                linha("dscPlacarB") = lB(i).QTDPLACAREQUIPEA & ":" & lB(i).QTDPLACAREQUIPEB
            End If
            tabela.Rows.Add(linha)
        Next

        tabela.Rows(0)("dscObs") = oJogo.DSCOBSERVACAO

        Dim apontador = From EA In New csEscalaArbitragem().GetDetail("") Where EA.CODJOGO = oJogo.PKCODJOGO
                        Join EO In New csEscalaoficial().GetDetail("") On EA.PKCODESCALAARBITRAGEM Equals EO.CODESCALAARBITRAGEM
                        Join FO In New csFuncaooficial().GetDetail("") On EO.CODFUNCAOOFICIAL Equals FO.PKCODFUNCAOOFICIAL
                        Join OFI In New csOficial().GetDetail("") On EO.CODOFICIAL Equals OFI.PKCODOFICIAL
                        Where FO.NUMPRIORIDADEOFICIAL = 3
                        Select OFI.NOMOFICIAL, IMGRUBRICA = CObj(OFI.IMGRUBRICA)
        If apontador.Count > 0 Then
            tabela.Rows(0)("nomApontador") = apontador(0).NOMOFICIAL
            If apontador(0).IMGRUBRICA IsNot Nothing AndAlso Not IsDBNull(apontador(0).IMGRUBRICA) Then tabela.Rows(0)("bAssinatura") = apontador(0).IMGRUBRICA
        End If

        Return tabela
    End Function

#End Region

End Module
