' Decides match and set outcomes and looks up players and captains for the scoring form, working
' from shared form state: the current set number, the set and point limits, the game parameters
' and the two team athlete lists. VerificaVencedorJogo recounts every set from the recorded
' actions through RetornaPontosEtapa and ends the game once one team's set lead can no longer be
' caught. VerificaVencedorSet and RetornaCodAtleta both read the current set's record to map the
' left and right court sides to team codes. VerificaCapQuadra opens a modal dialog to pick a
' captain when a team has no starting captain.
Imports System.Xml.Serialization
Imports System.Windows.Forms
Imports CB.Manager

Imports CalroLix.MGlobal

Partial Public Class frmInputVlb
    Inherits System.Windows.Forms.Form


#Region "Variáveis de tela"
#End Region

#Region "Métodos"

    ''' <summary>
    ''' Returns the winning team code and finalizes the game, or 0 while the match is still open.
    ''' </summary>
    Private Function VerificaVencedorJogo() As Int32

        Try

            ' Division here is floating point, so with a 5-set limit (2.5) checks start at set 3,
            ' and with a 3-set limit (1.5) at set 2.
            If iNumEtapa > iNumMaxEtapa / 2 Then
                Dim oProfFil As New GALRANIA.Dados.csProfissionalfiliado
                Dim oFaseComp As New GALRANIA.Dados.csFasecompeticao
                Dim oFund As New GALRANIA.Dados.csFundamento
                Dim oAcaoJogo As New GALRANIA.Dados.csAcaojogo
                Dim oAtleta As New GALRANIA.Dados.csAtleta
                Dim oTime As New GALRANIA.Dados.csTime
                Dim oJogo As New GALRANIA.Dados.csJogo
                Dim iQtdEtEquipeA As Int32 = 0
                Dim iQtdEtEquipeB As Int32 = 0
                oJogo.GetDetail(__Parametros.CodJogo)
                Dim li As Int32

                Try
                    oFaseComp.GetDetail(oJogo.CODFASECOMPETICAO)
                    ' A phase minimum set count, when set, holds off any winner until that many
                    ' sets have started.
                    If oFaseComp.QTDMINETAPA > 0 Then
                        If iNumEtapa < oFaseComp.QTDMINETAPA Then Return 0
                    End If
                Catch

                End Try

                ' Every set up to and including the current one is recounted from the recorded
                ' actions, as RetornaPontosEtapa counts them (improper requests score for the opponent).
                For li = 1 To iNumEtapa
                    Dim PontosTimeA = RetornaPontosEtapa(__Parametros.CodEquipeA, li)
                    Dim PontosTimeB = RetornaPontosEtapa(__Parametros.CodEquipeB, li)
                    ' The set in play counts only once decided (the target and a 2-point lead).
                    If li = iNumEtapa AndAlso (Math.Max(PontosTimeA, PontosTimeB) < iNumMaxPontos OrElse Math.Abs(PontosTimeA - PontosTimeB) < 2) Then Exit For

                    ' A tied earlier set adds to neither count.
                    If PontosTimeA > PontosTimeB Then
                        iQtdEtEquipeA = iQtdEtEquipeA + 1
                    ElseIf PontosTimeB > PontosTimeA Then
                        iQtdEtEquipeB = iQtdEtEquipeB + 1
                    End If
                Next

                ' Equal set counts, including zero each, mean no winner yet.
                If iQtdEtEquipeA = iQtdEtEquipeB Then Return 0

                If iQtdEtEquipeA <> iQtdEtEquipeB Then
                    If iQtdEtEquipeA > iQtdEtEquipeB Then

                        ' A win needs a lead larger than the sets left after the current one: with
                        ' a 5-set limit and set 3 won, A at 3–0 gives 3 > 2 and wins, while 2–1
                        ' gives 1 > 2 and returns 0.
                        If (iQtdEtEquipeA - iQtdEtEquipeB) > (iNumMaxEtapa - iNumEtapa) Then
                            oTime.GetDetail(__Parametros.CodEquipeA)
                            MessageBox.Show("O time " & oTime.NOMTIME & " venceu a partida.", "Fim de Jogo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            btnIniciarJogo.Text = "Finalizar Jogo"
                            finalizarJogo()

                            Return __Parametros.CodEquipeA
                        Else
                            Return 0
                        End If
                    Else
                        If (iQtdEtEquipeB - iQtdEtEquipeA) > (iNumMaxEtapa - iNumEtapa) Then
                            oTime.GetDetail(__Parametros.CodEquipeB)
                            MessageBox.Show("O time " & oTime.NOMTIME & " venceu a partida.", "Fim de Jogo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            btnIniciarJogo.Text = "Finalizar Jogo"
                            finalizarJogo()

                            Return __Parametros.CodEquipeB
                        Else
                            Return 0
                        End If
                    End If
                Else
                    Return 0
                End If
            Else
                Return 0
            End If
        Catch ex As Exception
            ' Errors are rethrown as a plain Exception that carries only the message.
            Throw New Exception(ex.Message.ToString)
        End Try

    End Function

    ''' <summary>
    ''' A zero argument means "read the score from the button text", so an explicit score of 0 also
    ''' falls back to the button.
    ''' </summary>
    Private Function VerificaVencedorSet(Optional iPontosA As Int32 = 0, Optional iPontosB As Int32 = 0) As Int32
        Dim iPoA As Int32
        Dim iPoB As Int32
        Dim oEt As New GALRANIA.Dados.csEtapa
        ' Every set row is loaded and then filtered in memory to this game's current set, and the
        ' query runs only when its first element is read.
        Dim qEtapa = From ET In oEt.GetDetail(String.Empty) Where ET.NUMETAPA = iNumEtapa And ET.CODJOGO = __Parametros.CodJogo
        Dim qEstruturalEtapa = From ET In qEtapa Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA

        If iPontosA = 0 Then
            ' The button caption is converted to Int32 implicitly.
            iPoA = btnPontosEquipeA.Text
        Else
            iPoA = iPontosA
        End If

        If iPontosB = 0 Then
            iPoB = btnPontosEquipeB.Text
        Else
            iPoB = iPontosB
        End If


        If iPoA = iPoB Then Return 0

        ' Score A is credited to the left-side team and score B to the right-side team of the
        ' current set. With a 25-point target, 25–23 returns the left team, while 25–24 and 24–22
        ' return 0.
        If iPoA > iPoB Then
            If iPoA < iNumMaxPontos Then
                Return 0
            Else
                If (iPoA - iPoB) < 2 Then Return 0

                Return qEstruturalEtapa.ElementAtOrDefault(0).CODTIMEESQUERDA
            End If
        Else
            If iPoB < iNumMaxPontos Then
                Return 0
            Else
                If (iPoB - iPoA) < 2 Then Return 0

                Return qEstruturalEtapa.ElementAtOrDefault(0).CODTIMEDIREITA
            End If
        End If

    End Function

    ''' <summary>
    ''' bCasa picks the left-side team of the current set, otherwise the right-side team; the player
    ''' is then found in that team's lineup for this game by shirt number.
    ''' </summary>
    Private Function RetornaCodAtleta(ByVal bCasa As Boolean, ByVal iNumCamisa As Int32) As Int32

        Try
            Dim oEsJo As New GALRANIA.Dados.csEscalacaojogo
            Dim oEtapa As New GALRANIA.Dados.csEtapa
            Dim oTm As New GALRANIA.Dados.csTime
            Dim qEtapa = From ET In oEtapa.GetDetail(String.Empty) Where ET.CODJOGO = __Parametros.CodJogo And ET.NUMETAPA = iNumEtapa
            Dim qStructEtapa = From ET In qEtapa Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA

            If bCasa Then
                oTm.GetDetail(qStructEtapa.ElementAtOrDefault(0).CODTIMEESQUERDA)
            Else
                oTm.GetDetail(qStructEtapa.ElementAtOrDefault(0).CODTIMEDIREITA)
            End If

            Dim qRes = oEsJo.GetDetail("num_camisa = " & iNumCamisa & " and cod_jogo = " & __Parametros.CodJogo & " and cod_time = " & oTm.PKCODTIME)

            ' Only the first matching lineup row is used; on any error a message is shown and the
            ' function returns its default of 0.
            Return qRes(0).CODATLETA

        Catch ex As Exception
            MessageBox.Show("Erro! - " & If(ex.InnerException, ex).Message.ToString)
        End Try


    End Function

    Private Sub VerificaCapQuadra(iCodTime As Int32)
        Dim oTim As GALRANIA.Dados.csTime
        Dim oJog As GALRANIA.Dados.csJogo
        Dim bHas As Boolean
        Dim oAtV As clsAtletasVolei

        Try
            oTim = New GALRANIA.Dados.csTime
            oJog = New GALRANIA.Dados.csJogo
            bHas = False

            oJog.GetDetail(__Parametros.CodJogo)
            oTim.GetDetail(iCodTime)

            ' The list is chosen by whether the team is team A of the game. Only the first captain
            ' found is checked, and it counts only if it is a starter.
            For Each oAtV In IIf(oJog.CODEQUIPEA = oTim.PKCODTIME, lAtletasA, lAtletasB)
                If oAtV.bCapitao Then
                    bHas = oAtV.bTitular
                    Exit For
                End If
            Next

            If Not bHas Then
                MessageBox.Show("Não há um capitão em quadra para o time " & oTim.NOMTIME & ". Por favor, selecione um capitão.")
                ' The dialog receives the same athlete list that was searched, plus this form, so
                ' the captain is chosen from that team's players.
                Dim frmCapitao As New frmAlteracaoCapitaoVolei(oTim.NOMTIME, oTim.PKCODTIME, Me, IIf(oTim.PKCODTIME = oJog.CODEQUIPEA, lAtletasA, lAtletasB))
                frmCapitao.ShowDialog()
            End If


        Catch ex As Exception
            Throw New Exception(If(ex.InnerException, ex).Message.ToString)
        End Try


    End Sub

#End Region

End Class
