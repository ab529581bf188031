' Builds two basketball report tables from game data read through the GALRANIA.Dados classes and
' filtered with LINQ. montarPedidoTempo finds team A or B of the game in __Parametros.CodJogo and
' turns each of its time-out records into a row with period, score, clock time and up to five
' shirt numbers. montaPontosSaque picks a team from a period's side and serve data and walks its
' actions in inclusion order. It writes the team's score into one cell per server, in rows of six,
' and can hand the last row to PontosSaque2ndFileira. Both methods pad the table with blank rows
' to a fixed count.
Partial Public Module MRelatoriosBasquete

    ''' <summary>
    ''' Monta o pedido de tempo
    ''' </summary>
    ''' <param name="sSigla">A ou B</param>
    Public Function montarPedidoTempo(ByVal sSigla As String) As DataTable

        ' INTANCIA DAS CLASSES
        Dim oCSTp As New GALRANIA.Dados.csTitularpedidotempo
        Dim oCSEscalacao As New GALRANIA.Dados.csEscalacaojogo
        Dim oCSPedidoTempp As New GALRANIA.Dados.csPedidotempo
        Dim oCSTime As New GALRANIA.Dados.csTime
        Dim oCSJogo As New GALRANIA.Dados.csJogo
        Dim dt As DataTable = createTablePedidoTempo(sSigla)
        Dim dr As DataRow

        ' BUSCA O JOGO E O TIME
        oCSJogo.GetDetail(__Parametros.CodJogo)
        ' Any value other than "a", after trimming and ignoring case, selects team B.
        If Trim(sSigla).ToLower = "a" Then
            oCSTime.GetDetail(oCSJogo.CODEQUIPEA)
        Else
            oCSTime.GetDetail(oCSJogo.CODEQUIPEB)
        End If

        ' BUSCA OS PEDIDOS DE TEMPO DO TIME EM QUESTÃO
        Dim lING As System.Collections.Generic.IEnumerable(Of GALRANIA.Dados.csPedidotempoFields) = (From PT In oCSPedidoTempp.GetDetail(String.Empty) Where PT.CODTIME = oCSTime.PKCODTIME And PT.CODJOGO = oCSJogo.PKCODJOGO)

        ' Gives one row per time-out of this team in this game, in the order the list returns
        ' them.
        For Each oPT In (From PT In lING Select New With {PT.PKCODPEDIDOTEMPO, PT.NUMETAPA, PT.QTDPLACAREQUIPEA, PT.QTDPLACAREQUIPEB, PT.DATTEMPOJOGO})

            dr = dt.NewRow
            ' PERIODO
            dr("Periodo") = oPT.NUMETAPA

            ' PLACAR
            dr("Placar") = (oPT.QTDPLACAREQUIPEA & " x " & oPT.QTDPLACAREQUIPEB)

            ' TEMPOS
            dr("Tempo") = New TimeSpan(oPT.DATTEMPOJOGO.Hour, oPT.DATTEMPOJOGO.Minute, oPT.DATTEMPOJOGO.Second).ToString

            Dim lTp As List(Of GALRANIA.Dados.csTitularpedidotempoFields) = oCSTp.GetDetail(String.Empty)
            Dim lESC As List(Of GALRANIA.Dados.csEscalacaojogoFields) = oCSEscalacao.GetDetail(String.Empty)

            ' Keeps the lineup entries linked to this time-out, sorted by shirt number, and takes
            ' the first five. For example, shirts 4, 7, 9, 12, 15 and 20 fill Jogador1 to Jogador5
            ' with 4 through 15, and 20 is dropped.
            Dim j = (From TPT In lTp
                     Join EJ In lESC On TPT.CODESCALACAOJOGO Equals EJ.PKCODESCALACAOJOGO
                     Where TPT.CODPEDIDOTEMPO = oPT.PKCODPEDIDOTEMPO
                     Order By EJ.NUMCAMISA Ascending
                     Take 5).Select(Function(b) b.EJ.NUMCAMISA)

            Dim nc As Integer = 0

            For Each nJogador In j
                nc += 1
                dr("Jogador" & nc) = nJogador
            Next

            dt.Rows.Add(dr)
        Next

        ' Pads the table to at least seven rows. With three time-outs, rows 4 to 7 are added; with
        ' seven or more, nothing is added.
        For nn As Integer = dt.Rows.Count + 1 To 7
            dr = dt.NewRow
            dr("Tempo") = System.DBNull.Value
            dt.Rows.Add(dr)
        Next

        Return dt

    End Function

    ''' <summary>
    ''' Monta os pontos do saque
    ''' </summary>
    Public Function montaPontosSaque(ByVal sCodEquipe As String, ByVal iNumEtapa As Integer, Optional ByVal iXnum As Integer = 0)

        Dim dt As DataTable = createTablePontosSaque()
        Dim dr As DataRow

        Dim oCSCo As New GALRANIA.Dados.csCompeticao
        Dim oCSFundamento As New GALRANIA.Dados.csFundamento
        Dim oCSAcao As New GALRANIA.Dados.csAcaojogo
        Dim ocsAtleta As New GALRANIA.Dados.csAtleta
        Dim oCSEtapa As New GALRANIA.Dados.csEtapa
        Dim oCSJogo As New GALRANIA.Dados.csJogo
        Dim oCSTime As New GALRANIA.Dados.csTime
        Dim FKSA As String = String.Empty
        Dim SPJ As Integer
        Dim dex As Integer = 1
        Dim fima As Integer = 1
        Dim mel As Integer = 0
        Dim quadro As Integer = 0
        Dim saqueA As Boolean = False

        Dim NumeroDuplicados As Integer

        '  CODIGO DO SAQUE

        Dim lst As System.Collections.Generic.IEnumerable(Of GALRANIA.Dados.csEtapaFields) = (From ET In oCSEtapa.GetDetail(String.Empty) Where ET.NUMETAPA = iNumEtapa)
        ' Only the first matching stage, straq(0), is used below.
        Dim straq = (From ET In lst Select New With {ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA, ET.CODTIMESAQUE})
        ' codigo do jogo

        oCSJogo.GetDetail(__Parametros.CodJogo)

        ' BUSCA O CODIGO DA COMPETICAO
        oCSCo.GetDetail(oCSJogo.CODCOMPETICAO)

        ' The period equal to the competition's QTDPERIODOS gets 3 rows and any other period gets
        ' 4. With QTDPERIODOS = 4, period 4 gives 3 and period 2 gives 4.
        Dim nQtde As Integer = IIf(iNumEtapa = oCSCo.QTDPERIODOS, 3, 4)

        ' LOOPING PARA MONTAR OS PONTOS DO SAQUE
        If straq.Count > 0 Then
            ' When iXnum is 0, "A" takes the left team and anything else the right. When it is 1
            ' or 3, the right team is taken, and 2 takes the left; 3 also sets quadro so that only
            ' actions with the team's score of 8 or more are kept.
            If iXnum = 0 Then
                If sCodEquipe.ToUpper = "A" Then
                    oCSTime.GetDetail(straq(0).CODTIMEESQUERDA)
                Else
                    oCSTime.GetDetail(straq(0).CODTIMEDIREITA)
                End If
            Else
                Select Case iXnum
                    Case 1
                        oCSTime.GetDetail(straq(0).CODTIMEDIREITA)
                    Case 2
                        oCSTime.GetDetail(straq(0).CODTIMEESQUERDA)
                    Case 3
                        quadro = 8
                        oCSTime.GetDetail(straq(0).CODTIMEDIREITA)
                End Select
            End If
        Else
            ' With no stage data, the result is only blank padding rows numbered 1 to nQtde.
            GoTo Completar
        End If
        ' SE NÃO FOR A EQUIPE QUE COMEÇA SACANDO
        If Not oCSTime.PKCODTIME = straq(0).CODTIMESAQUE And Not iXnum = 3 Then
            ' Makes the first cell of the first row show "X" instead of a score.
            saqueA = True
        End If

        ' Keeps this team's actions in this game and period whose own-team score is at least
        ' quadro, in DATCTRINCLUSAO order.
        Dim l = (From AJ In oCSAcao.GetDetail(String.Empty)
                Join FU In oCSFundamento.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                Join JO In oCSJogo.GetDetail(String.Empty) On AJ.CODJOGO Equals JO.PKCODJOGO
                Join ATL In ocsAtleta.GetDetail(String.Empty) On AJ.CODATLETASAQUE Equals ATL.PKCODATLETA
                Where AJ.CODTIME = oCSTime.PKCODTIME And
                       AJ.CODJOGO = oCSJogo.PKCODJOGO And
                       AJ.NUMETAPA = iNumEtapa And
                       IIf(oCSTime.PKCODTIME = JO.CODEQUIPEA, AJ.QTDPLACAREQUIPEA, AJ.QTDPLACAREQUIPEB) >= quadro
                Order By AJ.DATCTRINCLUSAO
                Select New With {AJ.PKCODACAOJOGO, AJ.CODATLETASAQUE, AJ.QTDPLACAREQUIPEA, AJ.QTDPLACAREQUIPEB, JO.CODEQUIPEA, JO.CODEQUIPEB})

        If l.Count = 0 Then
            GoTo Completar
        End If

        ' Seeding with the first server keeps the first action in column 1.
        Dim CodSaque As Integer = l(0).CODATLETASAQUE
        dr = dt.NewRow
        dr("NrIndex") = fima
        For Each x In l
            ' PEGA OS PONTOS QUE INTERESSAM
            mel = IIf(oCSTime.PKCODTIME = x.CODEQUIPEA, x.QTDPLACAREQUIPEA, x.QTDPLACAREQUIPEB)

            ' SE FOR NOME SAQUE
            If iXnum = 1 And mel > 8 Then
                ' With iXnum 1, the first score above 8 ends the walk and saves the current row.
                dt.Rows.Add(dr)
                GoTo Completar
            End If

            ' A change of server moves to the next column. When dex reaches 7, a row of six is
            ' full. For servers A, B, C, D, E, F, G, server G starts row 2 at column 1.
            If Not CodSaque = x.CODATLETASAQUE Then
                dex += 1
                If dex = 7 Then
                    dt.Rows.Add(dr)

                    ' verifica se vai ter mais de uma fileira e monta
                    If dt.Rows.Count + 1 = nQtde Then
                        ' Triggers when one row remains before nQtde. With nQtde 4, this happens
                        ' after the third row is added, and the rest comes from
                        ' PontosSaque2ndFileira starting at this action.
                        SPJ = x.PKCODACAOJOGO
                        mel -= 1
                        dt = PontosSaque2ndFileira(SPJ, iNumEtapa, dt, oCSTime)
                        GoTo Completar
                    Else
                        dr = dt.NewRow
                        fima += 1
                        dr("NrIndex") = fima
                        dex = 1
                    End If
                    dr("Jogador" & dex & "_1_PONTOS") = mel
                Else
                    dr("Jogador" & dex & "_1_PONTOS") = mel
                End If
            Else
                ' Repeated actions by the same server overwrite the cell, so each cell ends with
                ' the score at that server's last action.
                If saqueA And dex = 1 And fima = 1 Then
                    dr("Jogador" & dex & "_1_PONTOS") = "X"
                Else
                    dr("Jogador" & dex & "_1_PONTOS") = mel
                End If
            End If
            SPJ = x.PKCODACAOJOGO
            CodSaque = x.CODATLETASAQUE
        Next
        ' Saves the last, partly filled row.
        dt.Rows.Add(dr)

Completar:
        ' Padding continues numbering after the existing rows. Two rows with nQtde 4 add NrIndex 3
        ' and 4, and a table already at nQtde gets nothing.
        NumeroDuplicados = dt.Rows.Count + 1

        For n As Integer = NumeroDuplicados To nQtde
            dr = dt.NewRow
            dr("NrIndex") = n
            dt.Rows.Add(dr)
        Next

        Return dt

    End Function

End Module
