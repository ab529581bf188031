' Builds the data tables for a volleyball game report, using the current game and team codes held
' in __Parametros. MontaObservacoesVolei joins officials to their escalations, arbitration scales
' and official functions, keeps those of the current game, and fills one row with referees,
' scorers, line judges, signatures and both team captains. montaAtletasVolei fills a fixed-length
' roster for team A or B: 2 lines for liberos or 12 for other players. It pads with blank rows
' when fewer athletes are found. Each call returns a new DataTable.
Imports GALRANIA
Imports GALRANIA.Dados
Imports Tools
Imports CalroLix.MGlobal
Imports CalroLix.MRelatorios
Imports System.IO
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Imaging

Partial Public Module MRelatoriosBasquete

#Region "MontaObservacoes"

    ''' <summary>
    ''' Always returns a table with exactly one row, which is added even when no official or captain
    ''' matches; unmatched columns stay empty.
    ''' </summary>
    Public Function MontaObservacoesVolei() As DataTable

        Dim ObservacoesTable As DataTable = createTableObservacoes()
        Dim Row As DataRow

        Dim lstEA As New csEscalaArbitragem
        Dim lstFO As New csFuncaooficial
        Dim lstEO As New csEscalaoficial
        Dim lstEJ As New csEscalacaojogo
        Dim lstOfi As New csOficial
        Dim lstAtl As New csAtleta
        Dim oJogo As New csJogo
        Dim oTimeA As New csTime
        Dim oTimeB As New csTime

        oJogo.GetDetail(__Parametros.CodJogo)
        oTimeA.GetDetail(oJogo.CODEQUIPEA)
        oTimeB.GetDetail(oJogo.CODEQUIPEB)

        'Carrega as listas do banco
        Dim dadosOfi = lstOfi.GetDetail()
        Dim dadosEO = lstEO.GetDetail()

        ''Faz as consultas e junções necessárias para retornar as informações desejadas
        Dim j1 = From OFI In dadosOfi Join EO In dadosEO On OFI.PKCODOFICIAL Equals EO.CODOFICIAL Select OFI, EO
        ' These are inner joins, so an official escalation with no matching arbitration scale or
        ' official function is dropped before the game filter.
        Dim j2 = From b In j1
                 Join EA In lstEA.GetDetail() On b.EO.CODESCALAARBITRAGEM Equals EA.PKCODESCALAARBITRAGEM Select b, EA

        Dim j3 = From b In j2
                 Join FO In lstFO.GetDetail() On b.b.EO.CODFUNCAOOFICIAL Equals FO.PKCODFUNCAOOFICIAL Select b, FO

        ''Agora sim ordena a lista pelo número da prioridade de cada oficial
        Dim SortedJ3 = From b In j3 Where b.b.EA.CODJOGO = oJogo.PKCODJOGO Order By b.FO.NUMPRIORIDADEOFICIAL


        'Retorna apens os campos desejados
        Dim j4 = From b In SortedJ3
                 Select b.b.b.OFI.NOMOFICIAL,
                        b.b.b.OFI.SGLUF,
                        IMGRUBRICA = CObj(b.b.b.OFI.IMGRUBRICA),
                        b.FO.NUMPRIORIDADEOFICIAL

        ' One row is shared by all officials, so if two officials have the same priority the later
        ' one in the sorted sequence overwrites the earlier. Priorities outside 1 to 8 match no
        ' Case and are ignored.
        Row = ObservacoesTable.NewRow
        For Each rowEA In j4
            Select Case rowEA.NUMPRIORIDADEOFICIAL

                Case 1
                    Row("Arbitro1") = rowEA.NOMOFICIAL
                    Row("SglUfA1") = rowEA.SGLUF
                    ' The signature is copied only when the database value is not null, and it is
                    ' resized to 151 by 15 before it is stored.
                    If Not IsDBNull(rowEA.IMGRUBRICA) Then Row("AssinaturaA1") = redimensionarImagem(DirectCast(rowEA.IMGRUBRICA, Byte()), 151, 15, False)
                Case 2
                    Row("Arbitro2") = rowEA.NOMOFICIAL
                    Row("SglUfA2") = rowEA.SGLUF
                    If Not IsDBNull(rowEA.IMGRUBRICA) Then Row("AssinaturaA2") = redimensionarImagem(DirectCast(rowEA.IMGRUBRICA, Byte()), 151, 15, False)
                Case 3
                    Row("Apontador") = rowEA.NOMOFICIAL
                    Row("SglUfAp") = rowEA.SGLUF
                    If Not IsDBNull(rowEA.IMGRUBRICA) Then Row("AssinaturaAp") = redimensionarImagem(DirectCast(rowEA.IMGRUBRICA, Byte()), 151, 15, False)
                Case 4
                    Row("ApontadorAssist") = rowEA.NOMOFICIAL
                    Row("SglUfApAs") = rowEA.SGLUF
                    If Not IsDBNull(rowEA.IMGRUBRICA) Then Row("AssinaturaApAs") = redimensionarImagem(DirectCast(rowEA.IMGRUBRICA, Byte()), 151, 15, False)
                ' Line judges at priorities 5 to 8 get only a name, with no state or signature.
                Case 5
                    Row("JuizLinha1") = rowEA.NOMOFICIAL
                Case 6
                    Row("JuizLinha2") = rowEA.NOMOFICIAL
                Case 7
                    Row("JuizLinha3") = rowEA.NOMOFICIAL
                Case 8
                    Row("JuizLinha4") = rowEA.NOMOFICIAL
            End Select
        Next


        ' Only athletes flagged as captain in this game's escalation are read. Each one is then
        ' assigned to a side by comparing its CODFILIADO with each team's.
        Dim lstJogo = From EJ In lstEJ.GetDetail() Where EJ.CODJOGO = oJogo.PKCODJOGO AndAlso EJ.INDCAPITAO Select EJ.CODATLETA
        'Para cada atleta escalado para o jogo
        For Each codAt In lstJogo
            lstAtl.GetDetail(codAt)


            ' A captain whose CODFILIADO matches neither team is skipped. If both teams had the
            ' same CODFILIADO, the first Case would win, so CapitaoA would be filled.
            Select Case lstAtl.CODFILIADO
                '' Se for um capitão
                Case oTimeA.CODFILIADO
                    Row("CapitaoA") = lstAtl.NOMATLETA

                Case oTimeB.CODFILIADO
                    Row("CapitaoB") = lstAtl.NOMATLETA

            End Select

        Next

        ''Adiciona o registro na tabela
        ObservacoesTable.Rows.Add(Row)

        ''Retorna a tabela
        Return ObservacoesTable

    End Function

#End Region

#Region "montaAtletasVolei"

    ''' <summary>
    ''' Any sCodEquipe other than "A" selects team B. The return type is not declared, but the value
    ''' returned is the filled DataTable.
    ''' </summary>
    Public Function montaAtletasVolei(ByVal sCodEquipe As String, ByVal indLibero As Boolean)
        Dim atletasTabela As DataTable = createTableLiberos()
        Dim Row As DataRow
        Dim oesc As New csEscalacaojogo
        Dim oAtleta As New csAtleta
        Dim oTime As New csTime
        Dim nLinhaIndexTitular As Integer = 1
        Dim qtdLitha As Integer
        Dim image As New IO.MemoryStream

        ' The captain marker bitmap is encoded to PNG once, into a memory stream that every
        ' captain row then reads.
        Using bolajoga As System.Drawing.Bitmap = My.Resources.bola_jogador_a
            bolajoga.Save(image, System.Drawing.Imaging.ImageFormat.Png)
        End Using


        If sCodEquipe = "A" Then
            oTime.GetDetail(__Parametros.CodEquipeA)
        Else
            oTime.GetDetail(__Parametros.CodEquipeB)
        End If

        ' Sets the cap on athletes read: 2 for liberos, 12 for the others. The padding loop below
        ' repeats the same limits.
        If indLibero = True Then
            qtdLitha = 2
        Else
            qtdLitha = 12
        End If

        'Titulares
        Dim lstAtl = oAtleta.GetDetail()
        Dim lstEJ = oesc.GetDetail()
        Dim j1 = From ATL In lstAtl
                 Join EJ In lstEJ On ATL.PKCODATLETA Equals EJ.CODATLETA Select ATL, EJ

        ' Take runs before the Order By below, so when more athletes qualify than the cap, the
        ' ones kept do not depend on shirt number; only the kept rows are then sorted. The list
        ' holds the team's players of this game, on court or not.
        Dim liberos2 = From b In j1
                       Where b.ATL.CODFILIADO = oTime.CODFILIADO AndAlso b.EJ.CODJOGO = __Parametros.CodJogo AndAlso b.EJ.INDLIBERO = indLibero
                       Take qtdLitha

        Dim SortedJ1 = From b In liberos2
                       Select b.EJ.NUMCAMISA, b.ATL.NOMATLETA, b.EJ.INDCAPITAO
                       Order By NUMCAMISA

        For Each atl In SortedJ1
            Row = atletasTabela.NewRow
            Row("NrIndex") = nLinhaIndexTitular
            ' The name is capitalized first and then abbreviated to 15 characters, so it fits the
            ' report column.
            Row("NmJogador") = AbreviaNome(RetornaStringPrimeiraUpper(atl.NOMATLETA), 15)
            Row("NrCamisa") = atl.NUMCAMISA
            ' Only captains get the marker, resized to 20 by 19; the other athletes get Nothing.
            Row("imgCapitao") = IIf(atl.INDCAPITAO = False, Nothing, redimensionarImagem(image.ToArray(), 20, 19, System.Drawing.Imaging.ImageFormat.Png))
            atletasTabela.Rows.Add(Row)
            nLinhaIndexTitular += 1
        Next

        ' Pads the table up to its fixed length. For example, for liberos with one athlete found,
        ' nLinhaIndexTitular is 2, so one blank row with index 2 is added. When the cap is already
        ' reached, the loop runs zero times.
        For i As Integer = nLinhaIndexTitular To CInt(IIf(indLibero = True, 2, 12))
            Row = atletasTabela.NewRow
            Row("NrIndex") = i
            Row("NmJogador") = ""
            Row("NrCamisa") = ""
            Row("imgCapitao") = Nothing
            atletasTabela.Rows.Add(Row)
        Next

        ' The stream is disposed only after every row is built, because ToArray is called once per
        ' captain row.
        image.Dispose()
        Return atletasTabela

    End Function

#End Region

End Module
