' Shows one team's sets won and its points in the current set (iNumEtapa) on the form's scoreboard
' buttons. carregaPontos counts the sets won by comparing both teams' totals from
' RetornaPontosEtapa set by set. It picks the A or B buttons by whether the team is the left team
' of the current set's stage row. RetornaPontosEtapa sums the QTDPONTO value of each of the team's
' actions in a set, leaving out fundamental 75. It then adds the opponent's fundamental-75 actions
' in that set, one point for each after the first. Both depend on the form's iNumEtapa,
' bJogoFinalizado and __Parametros being set first.
Partial Public Class frmInputVlb
    Inherits Form


    Private Sub carregaPontos(ByVal iCodTime As Integer)
        Try

            Dim csPf As New GALRANIA.Dados.csProfissionalfiliado
            Dim csEj As New GALRANIA.Dados.csEscalacaojogo
            Dim csFu As New GALRANIA.Dados.csFundamento
            Dim csAj As New GALRANIA.Dados.csAcaojogo
            Dim csAt As New GALRANIA.Dados.csAtleta
            Dim csEt As New GALRANIA.Dados.csEtapa
            Dim csTi As New GALRANIA.Dados.csTime

            ' Gives the left and right team codes for the current set, which decide which side's
            ' buttons receive the values.
            Dim dt = From ET In csEt.GetDetail() Where ET.NUMETAPA = iNumEtapa And ET.CODJOGO = __Parametros.CodJogo _
            Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA

            'placar do set
            If iNumEtapa <= 1 Then

                'placar da etapa 1
                If iCodTime = __Parametros.CodEquipeA Then
                    btnPlacarSetA.Text = "0"

                Else
                    btnPlacarSetB.Text = "0"
                End If

            Else

                Dim TotEtapa As Integer

                Dim SaidaTotSet As Integer

                Dim QtdSet As Integer

                QtdSet = 0

                Dim Qtd As Integer

                ' Leaves out the set still in play unless the game is finished: at set 3 in
                ' progress only sets 1 and 2 are counted, while a finished game at set 3 counts
                ' all three.
                Qtd = iNumEtapa - IIf(bJogoFinalizado = False, 1, 0)

                For c As Integer = 1 To Qtd

                    ' Points of set c as RetornaPontosEtapa counts them (improper requests score for the opponent).
                    TotEtapa = RetornaPontosEtapa(iCodTime, c)

                    ' The other side is the game's other team.
                    SaidaTotSet = RetornaPontosEtapa(If(iCodTime = __Parametros.CodEquipeA, __Parametros.CodEquipeB, __Parametros.CodEquipeA), c)

                    ' A tied set counts as won by neither team.
                    If TotEtapa > SaidaTotSet Then QtdSet += 1

                Next

                ' If no stage row matches, the Nothing element makes this access throw, which ends
                ' up in the Catch below.
                If iCodTime = dt.ElementAtOrDefault(0).CODTIMEESQUERDA Then
                    btnPlacarSetA.Text = CInt(QtdSet)
                Else
                    btnPlacarSetB.Text = CInt(QtdSet)
                End If

            End If

            'pontuação final da etapa
            If iCodTime = dt.ElementAtOrDefault(0).CODTIMEESQUERDA Then
                btnPontosEquipeA.Text = CInt(RetornaPontosEtapa(iCodTime, iNumEtapa))
            Else
                btnPontosEquipeB.Text = CInt(RetornaPontosEtapa(iCodTime, iNumEtapa))
            End If


        Catch ex As Exception
            ' Wraps the original message with the method name through TrataErro and throws again,
            ' so callers see a new exception.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - carregaPontos - linha: " & Erl())))
        End Try
    End Sub

    Private Function RetornaPontosEtapa(ByVal iCodTime As Integer, ByVal iEtapa As Integer) As Integer
        Try

            Dim csFu As New GALRANIA.Dados.csFundamento
            Dim csAj As New GALRANIA.Dados.csAcaojogo
            Dim csJo As New GALRANIA.Dados.csJogo
            Dim csTi As New GALRANIA.Dados.csTime

            ' The count below filters on csJo.PKCODJOGO, which is read after this call.
            csJo.GetDetail(__Parametros.CodJogo)

            ' Sum gives 0 when the team has no matching actions in the set.
            Dim dt = (From b In (From AJ In csAj.GetDetail() Join TI In csTi.GetDetail() On AJ.CODTIME Equals TI.PKCODTIME _
                                                  Select AJ, TI) _
                      Join FU In csFu.GetDetail() _
                      On b.AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
                      Where b.TI.PKCODTIME = iCodTime _
                                And b.AJ.NUMETAPA = iEtapa And b.AJ.CODFUNDAMENTO <> 75 _
                      Select FU.QTDPONTO).Sum

            ' Counts fundamental-75 actions of every team other than iCodTime in this game and
            ' set.
            Dim Ptsolos = (From b In csAj.GetDetail() _
                                Where b.CODTIME <> iCodTime _
                                And b.CODJOGO = csJo.PKCODJOGO _
                                And b.CODFUNDAMENTO = 75 And b.NUMETAPA = iEtapa _
                                Select b).Count

            Dim intRtn As Integer

            ' The opponent's improper requests (75, saved with the requesting team) in this set add one point each beyond the first. Three such actions add 2
            ' points.
            If Ptsolos > 1 Then
                intRtn = (dt + (Ptsolos - 1))
            Else
                intRtn = dt
            End If

            Return intRtn

        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
