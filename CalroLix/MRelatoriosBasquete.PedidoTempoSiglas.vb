' Builds single-row report tables for the game in __Parametros.CodJogo: one holds the score at
' each time-out request per period, the other holds libero shirt numbers and side letters for the
' last period. Both functions load the game first and then its competition, whose QTDPERIODOS
' marks the last period and triggers special handling. Each value comes from LINQ queries over the
' full GetDetail lists, filtered in memory by game, period and team. The values are written into a
' single DataRow that is added to the table once, at the end.
Imports CalroLix.CB
Imports TPLib

Partial Public Module MRelatoriosBasquete

    ''' <summary>
    ''' One row holds every period, and column names are built from the period number, team letter
    ''' and request order, so the table from createTablePedidoTempoVolei must have matching names.
    ''' </summary>
    Public Function montaPedidoTempoVolei() As DataTable


        Dim tabela As DataTable = createTablePedidoTempoVolei()
        Dim linha As DataRow


        Dim PT As New GALRANIA.Dados.csPedidotempo
        Dim C As New GALRANIA.Dados.csCompeticao
        Dim ET As New GALRANIA.Dados.csEtapa
        Dim T As New GALRANIA.Dados.csJogo
        T.GetDetail(__Parametros.CodJogo)
        C.GetDetail(T.CODCOMPETICAO)
        ' The distinct period numbers for this game, in ascending order, drive the loop below.
        Dim ETs = From item In ET.GetDetail() Where item.CODJOGO = __Parametros.CodJogo Select item.NUMETAPA Order By NUMETAPA Distinct

        linha = tabela.NewRow()


        For Each Etapa In ETs
            ' Only the first record's left and right team codes are used, and only in the
            ' last-period branch.
            Dim ETAPAS = From item In ET.GetDetail() Where (item.NUMETAPA = Etapa) Select item.CODTIMEESQUERDA, item.CODTIMEDIREITA

            Dim Conta As Integer

            ' In the last period, columns follow court side instead of A/B: the right-side team's
            ' first two requests go to tmpX1..2, the left-side team's first two go to tmpXX1..2,
            ' and the right-side team's third and fourth go to tmpXXX1..2.
            If Etapa = C.QTDPERIODOS Then
                Dim pontosSet1 = From item In PT.GetDetail() Where (item.NUMETAPA = Etapa And _
                                                                    item.CODJOGO = T.PKCODJOGO And _
                                                                    item.CODTIME = ETAPAS(0).CODTIMEDIREITA) Take 2 Select item.QTDPLACAREQUIPEA, item.QTDPLACAREQUIPEB

                For Conta = 1 To pontosSet1.Count
                    linha.Item("tmpX" & Conta) = pontosSet1(Conta - 1).QTDPLACAREQUIPEA & ":" & pontosSet1(Conta - 1).QTDPLACAREQUIPEB
                Next

                Dim pontosSet2 = From item In PT.GetDetail() Where (item.NUMETAPA = Etapa And _
                                                                    item.CODJOGO = T.PKCODJOGO And _
                                                                    item.CODTIME = ETAPAS(0).CODTIMEESQUERDA) Take 2 Select item.QTDPLACAREQUIPEA, item.QTDPLACAREQUIPEB
                For Conta = 1 To pontosSet2.Count
                    linha.Item("tmpXX" & Conta) = pontosSet2(Conta - 1).QTDPLACAREQUIPEA & ":" & pontosSet2(Conta - 1).QTDPLACAREQUIPEB
                Next

                Dim pontosSet3 = From item In PT.GetDetail() Where (item.NUMETAPA = Etapa And _
                                                                    item.CODJOGO = T.PKCODJOGO And _
                                                                    item.CODTIME = ETAPAS(0).CODTIMEDIREITA) Skip 2 Take 2 Select item.QTDPLACAREQUIPEA, item.QTDPLACAREQUIPEB

                For Conta = 1 To pontosSet3.Count
                    linha.Item("tmpXXX" & Conta) = pontosSet3(Conta - 1).QTDPLACAREQUIPEA & ":" & pontosSet3(Conta - 1).QTDPLACAREQUIPEB
                Next
            Else
                ' Other periods keep at most two requests per team, each written as "teamA:teamB".
                ' For example, team A's first request in period 2 at 10–12 is stored in tmp2A1 as
                ' "10:12".
                Dim pontosEquipeA = From item In PT.GetDetail() Where (item.NUMETAPA = Etapa And _
                                                                       item.CODJOGO = T.PKCODJOGO And _
                                                                       item.CODTIME = T.CODEQUIPEA) Take 2 Select item.QTDPLACAREQUIPEA, item.QTDPLACAREQUIPEB

                For Conta = 1 To pontosEquipeA.Count
                    linha.Item("tmp" & Etapa & "A" & Conta) = pontosEquipeA(Conta - 1).QTDPLACAREQUIPEA & ":" & pontosEquipeA(Conta - 1).QTDPLACAREQUIPEB
                Next

                Dim pontosEquipeB = From item In PT.GetDetail() Where (item.NUMETAPA = Etapa And _
                                                                       item.CODJOGO = T.PKCODJOGO And _
                                                                       item.CODTIME = T.CODEQUIPEB) Take 2 Select item.QTDPLACAREQUIPEA, item.QTDPLACAREQUIPEB

                ' Team B's text swaps the order so its own score comes first, so the same 10–12
                ' score would appear in tmp2B1 as "12:10".
                For ContaB As Integer = 1 To pontosEquipeB.Count
                    linha.Item("tmp" & Etapa & "B" & ContaB) = pontosEquipeB(ContaB - 1).QTDPLACAREQUIPEB & ":" & pontosEquipeB(ContaB - 1).QTDPLACAREQUIPEA
                Next
            End If
        Next

        ' The row is added only after the loop, so a game with no period records still yields one
        ' empty row.
        tabela.Rows.Add(linha)
        Return tabela
    End Function

    ''' <summary>
    ''' Fills one row with each team's libero shirt numbers and the A/B letter sequence for the last
    ''' period.
    ''' </summary>
    Public Function montaSiglasSetsLibero() As DataTable
        Dim tabela As DataTable = createTableSiglasSetLibero()
        Dim EJ As New GALRANIA.Dados.csEscalacaojogo
        Dim C As New GALRANIA.Dados.csCompeticao
        Dim ET As New GALRANIA.Dados.csEtapa
        Dim T As New GALRANIA.Dados.csJogo
        Dim TEAM As New GALRANIA.Dados.csTime
        T.GetDetail(__Parametros.CodJogo)
        C.GetDetail(T.CODCOMPETICAO)
        Dim linha As DataRow = tabela.NewRow()

        ' Only the first four libero lineup entries are read. CODEQUIPEA entries fill NrA then NrA2, and
        ' any other team fills NrB then NrB2, so extra entries for a team are dropped.
        Dim Jogadores = From jog In EJ.GetDetail() Where jog.CODJOGO = T.PKCODJOGO And jog.INDLIBERO Take 4 Select jog.NUMCAMISA, jog.CODTIME

        For i As Integer = 0 To Jogadores.Count - 1
            If Jogadores(i).CODTIME = T.CODEQUIPEA Then
                ' The first-slot check depends on the columns of a fresh NewRow still being
                ' DBNull.
                If IsDBNull(linha("NrA")) Then
                    linha("NrA") = Jogadores(i).NUMCAMISA

                Else
                    If IsDBNull(linha("NrA2")) Then
                        linha("NrA2") = Jogadores(i).NUMCAMISA
                    End If

                End If

            Else
                If IsDBNull(linha("NrB")) Then
                    linha("NrB") = Jogadores(i).NUMCAMISA
                Else
                    If IsDBNull(linha("NrB2")) Then
                        linha("NrB2") = Jogadores(i).NUMCAMISA
                    End If

                End If

            End If

        Next

        ' Only the first record whose NUMETAPA equals the period count is used to pick sides.
        Dim ETS = (From item In ET.GetDetail() Where (item.CODJOGO = T.PKCODJOGO And item.NUMETAPA = C.QTDPERIODOS) Select item.CODTIMEDIREITA, item.CODTIMEESQUERDA)
        ' When there is no last-period record, all three letters are set to empty text.
        If ETS.Count > 0 Then


            ' The letters alternate, starting with the team on the right side. Team A on the left
            ' gives B, A, B, and team A on the right gives A, B, A. If team A matches neither
            ' side, the letters keep their new-row values.
            If T.CODEQUIPEA = ETS(0).CODTIMEESQUERDA Then
                linha("SiglaTB1") = "B"
                linha("SiglaTB2") = "A"
                linha("SiglaTB3") = "B"

            ElseIf T.CODEQUIPEA = ETS(0).CODTIMEDIREITA Then
                linha("SiglaTB1") = "A"
                linha("SiglaTB2") = "B"
                linha("SiglaTB3") = "A"

            End If
        Else
            linha("SiglaTB1") = ""
            linha("SiglaTB2") = ""
            linha("SiglaTB3") = ""

        End If
        tabela.Rows.Add(linha)
        Return tabela
    End Function

End Module
