' Replays the current set's points to rebuild each team's rotation and the court display. For each
' team it finds the side-outs that team won, meaning points it scored while the other team served,
' as tested by ScoutException. For each side-out it rotates the starters in lAtletasA or lAtletasB
' and shifts the six number labels on that team's court side: C for the left team and V for the
' right. The team of the latest point then picks the serve indicator, the libero borders are
' redrawn from the rotated labels, and the grids are cleared.
Imports GALRANIA.Dados

Partial Public Class frmInputVlb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Changes shared form state: the athlete lists, the twelve position labels, the two serve
    ''' picture boxes and the twelve libero picture boxes.
    ''' </summary>
    Private Sub RefazTrocaPosicao()

        Try
            Dim esc As New GALRANIA.Dados.csEscalacaojogo
            Dim sub_ As New GALRANIA.Dados.csSubstituicao
            Dim fun As New GALRANIA.Dados.csFundamento
            Dim acao As New GALRANIA.Dados.csAcaojogo

            Dim etapa As New GALRANIA.Dados.csEtapa

            Dim jg As New GALRANIA.Dados.csJogo
            Dim tm As New GALRANIA.Dados.csTime

            ' Loads jg so that CODEQUIPEA and CODEQUIPEB can select the two teams below; the
            ' single tm object is reused for both.
            jg.GetDetail(__Parametros.CodJogo)

            ' Gets the left and right team codes of the current set. Every later step reads only
            ' the first row, so a game and set with no stage row ends in the Catch.
            Dim querylados = From ET In etapa.GetDetail("")
                             Where ET.NUMETAPA = iNumEtapa And ET.CODJOGO = __Parametros.CodJogo
                             Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA

            tm.GetDetail(jg.CODEQUIPEA)

            ' This query is deferred and reads tm.PKCODTIME only when enumerated, so it must be
            ' fully consumed before tm is reloaded with team B.
            Dim querysaques = From AJ In acao.GetDetail("")
                              Join EJsaque In esc.GetDetail("") On AJ.CODATLETASAQUE Equals EJsaque.CODATLETA
                              Join FU In fun.GetDetail("") On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                              Where ScoutException(AJ, EJsaque, FU) And AJ.CODTIME = tm.PKCODTIME


            If querysaques.Count > 0 Then
                ' Each side-out is one rotation of the starters: position 1 becomes 6 and every
                ' other position drops by one, so 2 becomes 1 and 6 becomes 5. Six side-outs bring
                ' the original order back.
                For Each q In querysaques
                    For Each atl In lAtletasA
                        If atl.bTitular Then
                            Select Case atl.numPosicao
                                Case 1
                                    atl.numPosicao = 6
                                Case Else
                                    atl.numPosicao -= 1
                            End Select
                        End If
                    Next
                    ' The label column that turns depends on the side this team plays in the set,
                    ' not on whether it is team A. For example, labels 5,8,3,9,1,7 become
                    ' 8,3,9,1,7,5. Each label text must parse as an integer.
                    If tm.PKCODTIME = querylados(0).CODTIMEESQUERDA Then
                        Dim ultimo As Integer = LblC1.Text
                        LblC1.Text = LblC2.Text
                        LblC2.Text = LblC3.Text
                        LblC3.Text = LblC4.Text
                        LblC4.Text = LblC5.Text
                        LblC5.Text = LblC6.Text
                        LblC6.Text = ultimo
                    Else
                        Dim ultimo As Integer = LblV1.Text
                        LblV1.Text = LblV2.Text
                        LblV2.Text = LblV3.Text
                        LblV3.Text = LblV4.Text
                        LblV4.Text = LblV5.Text
                        LblV5.Text = LblV6.Text
                        LblV6.Text = ultimo
                    End If
                Next
            End If


            ' Reloading tm switches the same join and filter to team B's side-outs.
            tm.GetDetail(jg.CODEQUIPEB)

            Dim querysaques1 = From AJ In acao.GetDetail("")
                               Join EJsaque In esc.GetDetail("") On AJ.CODATLETASAQUE Equals EJsaque.CODATLETA
                               Join FU In fun.GetDetail("") On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                               Where ScoutException(AJ, EJsaque, FU) And AJ.CODTIME = tm.PKCODTIME


            If querysaques1.Count > 0 Then
                ' Applies the same rotation as for team A, but to lAtletasB.
                For Each q In querysaques1
                    For Each atl In lAtletasB
                        If atl.bTitular Then
                            Select Case atl.numPosicao
                                Case 1
                                    atl.numPosicao = 6
                                Case Else
                                    atl.numPosicao -= 1
                            End Select
                        End If
                    Next
                    If tm.PKCODTIME = querylados(0).CODTIMEESQUERDA Then
                        Dim ultimo As Integer = LblC1.Text
                        LblC1.Text = LblC2.Text
                        LblC2.Text = LblC3.Text
                        LblC3.Text = LblC4.Text
                        LblC4.Text = LblC5.Text
                        LblC5.Text = LblC6.Text
                        LblC6.Text = ultimo
                    Else
                        Dim ultimo As Integer = LblV1.Text
                        LblV1.Text = LblV2.Text
                        LblV2.Text = LblV3.Text
                        LblV3.Text = LblV4.Text
                        LblV4.Text = LblV5.Text
                        LblV5.Text = LblV6.Text
                        LblV6.Text = ultimo
                    End If
                Next
            End If

            ' Lists the team of every rally or penalty point in the set, whichever team served;
            ' the last entry is the team that serves next.
            Dim querytime = From AJ In acao.GetDetail("")
                            Join FU In fun.GetDetail("") On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                            Where ScoutExceptionSaque(AJ)
                            Select AJ.CODTIME

            ' With no points in the set yet, both serve indicators keep their current visibility.
            If querytime.Count > 0 Then
                If querytime(querytime.Count - 1) = querylados(0).CODTIMEDIREITA Then
                    pbSaqueDireita.Visible = True
                    pbSaqueEsquerda.Visible = False

                Else
                    pbSaqueDireita.Visible = False
                    pbSaqueEsquerda.Visible = True

                End If
            End If

            ' Runs after both rotations so that each border follows the number now shown in its
            ' label. The right-side boxes are checked against the right team code.
            pb1V = DefineBordaLibero(pb1V, querylados(0).CODTIMEDIREITA, LblV1.Text)
            pb2V = DefineBordaLibero(pb2V, querylados(0).CODTIMEDIREITA, LblV2.Text)
            pb3V = DefineBordaLibero(pb3V, querylados(0).CODTIMEDIREITA, LblV3.Text)
            pb4V = DefineBordaLibero(pb4V, querylados(0).CODTIMEDIREITA, LblV4.Text)
            pb5V = DefineBordaLibero(pb5V, querylados(0).CODTIMEDIREITA, LblV5.Text)
            pb6V = DefineBordaLibero(pb6V, querylados(0).CODTIMEDIREITA, LblV6.Text)

            pb1C = DefineBordaLibero(pb1C, querylados(0).CODTIMEESQUERDA, LblC1.Text)
            pb2C = DefineBordaLibero(pb2C, querylados(0).CODTIMEESQUERDA, LblC2.Text)
            pb3C = DefineBordaLibero(pb3C, querylados(0).CODTIMEESQUERDA, LblC3.Text)
            pb4C = DefineBordaLibero(pb4C, querylados(0).CODTIMEESQUERDA, LblC4.Text)
            pb5C = DefineBordaLibero(pb5C, querylados(0).CODTIMEESQUERDA, LblC5.Text)
            pb6C = DefineBordaLibero(pb6C, querylados(0).CODTIMEESQUERDA, LblC6.Text)

            limparGrids()

        Catch ex As Exception
            ' The caller receives a plain Exception carrying the inner exception's message when
            ' there is one, otherwise the original message.
            Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message).ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A rally point (48) or penalty point (51) of this game and set won by the team that was not
    ''' serving: a side-out, after which the winning team rotates.
    ''' </summary>
    Private Function ScoutException(ByVal AJ As csAcaojogoFields, ByVal EJsaque As csEscalacaojogoFields, ByVal FU As csFundamentoFields) As Boolean
        ' The join matches lineup rows on the athlete only, so the game is checked here too. A
        ' side-out is a point whose scoring team differs from the server's lineup team.
        Return ScoutExceptionSaque(AJ) AndAlso EJsaque.CODJOGO = AJ.CODJOGO AndAlso EJsaque.CODTIME <> AJ.CODTIME
    End Function

    ''' <summary>
    ''' A rally point (48) or penalty point (51) of this game and set; its team serves next.
    ''' </summary>
    Private Function ScoutExceptionSaque(ByVal AJ As csAcaojogoFields) As Boolean
        Return AJ.CODJOGO = __Parametros.CodJogo AndAlso AJ.NUMETAPA = iNumEtapa AndAlso (AJ.CODFUNDAMENTO = 48 OrElse AJ.CODFUNDAMENTO = 51)
    End Function

End Class
