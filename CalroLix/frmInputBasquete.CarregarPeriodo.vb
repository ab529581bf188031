' Drives the period display of the basketball input form: it reads the current match, labels the
' home and visiting team buttons, and reloads fouls, timeouts, points and actions for the period
' shown on btnPeriodoAtual1. That button's text picks the branch, btnPeriodoAtual2 is kept equal
' to it, and iNumEtapa carries the stage number into every loader. CodTimeA and CodTimeB are set
' before any per-team loader runs. Stepping back a period goes through CarregarNovaEtapa and then
' clears the clock, while limparFaltas zeroes the foul labels of both sides.
Imports System.Windows.Forms

Imports GALRANIA.Tools
Imports GALRANIA.Dados


Partial Public Class frmInputBasquete
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Second period indicator; each branch of carregarPeriodo that changes btnPeriodoAtual1 writes
    ''' the same text here.
    ''' </summary>
    Private WithEvents btnPeriodoAtual2 As System.Windows.Forms.Button

    ''' <summary>
    ''' Rebuilds the screen for the current period: team names, coaches and starters first, then the
    ''' per-period data, and finally the action list for iNumEtapa.
    ''' </summary>
    Private Sub carregarPeriodo()
        Try

            Dim objEscalacao As New csEscalacaojogo
            Dim objAtleta As New csAtleta
            Dim objTime As New csTime
            Dim objJogo As New csJogo

            ' Fills objJogo from the match code in __Parametros so CODEQUIPEA and CODEQUIPEB can
            ' be read below.
            objJogo.GetDetail(__Parametros.CodJogo)

            ' Pairs each lineup row with its athlete; the next query adds the team and keeps only
            ' rows of team A, so the name is found through the lineup.
            Dim L = From EJ In objEscalacao.GetDetail
                    Join ATL In objAtleta.GetDetail
                    On EJ.CODATLETA Equals ATL.PKCODATLETA
                    Select EJ, ATL
            ' Yields one team name per team-A lineup row, ordered by athlete name; all entries are
            ' the same team name, so only the first is used.
            Dim m = From b In L
                    Join TI In objTime.GetDetail
                    On b.EJ.CODTIME Equals TI.PKCODTIME
                    Select b, TI
                    Where b.EJ.CODTIME = objJogo.CODEQUIPEA
                    Order By b.ATL.NOMATLETA
                    Select TI.NOMTIME

            ' Same two queries as above, filtered on CODEQUIPEB for the visiting team.
            Dim la = From EJ In objEscalacao.GetDetail
                     Join ATL In objAtleta.GetDetail
                     On EJ.CODATLETA Equals ATL.PKCODATLETA
                     Select EJ, ATL
            Dim ma = From b In la
                     Join TI In objTime.GetDetail
                     On b.EJ.CODTIME Equals TI.PKCODTIME
                     Select b, TI
                     Where b.EJ.CODTIME = objJogo.CODEQUIPEB
                     Order By b.ATL.NOMATLETA
                     Select TI.NOMTIME

            ' These must be set before the foul and timeout loaders below, which receive them as
            ' team codes.
            CodTimeA = objJogo.CODEQUIPEA
            CodTimeB = objJogo.CODEQUIPEB
            ' The label depends on the lineup holding at least one row for each team.
            btnEquipeCasa.Text = m(0)
            btnEquipeVisitante.Text = ma(0)
            CarregarTecnico()
            CarregarTitulares()
            ' The button text selects the stage: P1 to P4 fix iNumEtapa at 1 to 4, while PE1 and
            ' other texts keep the value iNumEtapa already holds.
            Select Case btnPeriodoAtual1.Text
                Case "P1"
                    btnPeriodoAtual1.Text = "P1"
                    btnPeriodoAtual2.Text = "P1"
                    iNumEtapa = 1
                    carregaFaltaAcumulada(iNumEtapa, CodTimeA)
                    carregaFaltaAcumulada(iNumEtapa, CodTimeB)
                    CarregaPedidoTempo(iNumEtapa, CodTimeA)
                    CarregaPedidoTempo(iNumEtapa, CodTimeB)
                    CarregarPontos(iNumEtapa)
                    ResumoPontuacao(iNumEtapa)
                    carregaFaltaEquipe(CodTimeA)
                    carregaFaltaEquipe(CodTimeB)
                    TrocarCorPedidoTempo(iNumEtapa, CodTimeA)
                    TrocarCorPedidoTempo(iNumEtapa, CodTimeB)
                Case "P2"
                    btnPeriodoAtual1.Text = "P2"
                    btnPeriodoAtual2.Text = "P2"
                    iNumEtapa = 2
                    carregaFaltaAcumulada(iNumEtapa, CodTimeA)
                    carregaFaltaAcumulada(iNumEtapa, CodTimeB)
                    CarregaPedidoTempo(iNumEtapa, CodTimeA)
                    CarregaPedidoTempo(iNumEtapa, CodTimeB)
                    CarregarPontos(iNumEtapa)
                    ResumoPontuacao(iNumEtapa)
                    carregaFaltaEquipe(CodTimeA)
                    carregaFaltaEquipe(CodTimeB)
                    TrocarCorPedidoTempo(iNumEtapa, CodTimeA)
                    TrocarCorPedidoTempo(iNumEtapa, CodTimeB)
                Case "P3"
                    btnPeriodoAtual1.Text = "P3"
                    btnPeriodoAtual2.Text = "P3"

                    iNumEtapa = 3
                    carregaFaltaAcumulada(iNumEtapa, CodTimeA)
                    carregaFaltaAcumulada(iNumEtapa, CodTimeB)
                    CarregaPedidoTempo(iNumEtapa, CodTimeA)
                    CarregaPedidoTempo(iNumEtapa, CodTimeB)
                    CarregarPontos(iNumEtapa)
                    ResumoPontuacao(iNumEtapa)
                    carregaFaltaEquipe(CodTimeA)
                    carregaFaltaEquipe(CodTimeB)
                    TrocarCorPedidoTempo(iNumEtapa, CodTimeA)
                    TrocarCorPedidoTempo(iNumEtapa, CodTimeB)
                Case "P4"
                    btnPeriodoAtual1.Text = "P4"
                    btnPeriodoAtual2.Text = "P4"

                    iNumEtapa = 4
                    carregaFaltaAcumulada(iNumEtapa, CodTimeA)
                    carregaFaltaAcumulada(iNumEtapa, CodTimeB)
                    CarregaPedidoTempo(iNumEtapa, CodTimeA)
                    CarregaPedidoTempo(iNumEtapa, CodTimeB)
                    CarregarPontos(iNumEtapa)
                    ResumoPontuacao(iNumEtapa)
                    carregaFaltaEquipe(CodTimeA)
                    carregaFaltaEquipe(CodTimeB)
                    TrocarCorPedidoTempo(iNumEtapa, CodTimeA)
                    TrocarCorPedidoTempo(iNumEtapa, CodTimeB)
                Case "PE1" ' PRORROGACAO
                    btnPeriodoAtual1.Text = "PE1"
                    btnPeriodoAtual2.Text = "PE1"
                    ' Overtime does not derive a stage from the text; it reuses the stage left by
                    ' earlier navigation.
                    iNumEtapa = iNumEtapa
                    CarregaPedidoTempo(iNumEtapa, CodTimeA)
                    CarregaPedidoTempo(iNumEtapa, CodTimeB)
                    carregaFaltaAcumulada(iNumEtapa, CodTimeA)
                    carregaFaltaAcumulada(iNumEtapa, CodTimeB)

                    CarregarPontos(iNumEtapa)
                    ResumoPontuacao(iNumEtapa)
                    carregaFaltaEquipe(CodTimeA)
                    carregaFaltaEquipe(CodTimeB)
                    TrocarCorPedidoTempo(iNumEtapa, CodTimeA)
                    TrocarCorPedidoTempo(iNumEtapa, CodTimeB)

                ' Any other text is treated as a two-letter prefix followed by a one- or two-digit
                ' number, and the displayed period is advanced by one after loading.
                Case Else
                    iNumEtapa = iNumEtapa
                    carregaFaltaAcumulada(iNumEtapa, CodTimeA)
                    carregaFaltaAcumulada(iNumEtapa, CodTimeB)
                    CarregaPedidoTempo(iNumEtapa, CodTimeA)
                    CarregaPedidoTempo(iNumEtapa, CodTimeB)
                    carregaFaltaEquipe(CodTimeA)
                    carregaFaltaEquipe(CodTimeB)
                    TrocarCorPedidoTempo(iNumEtapa, CodTimeA)
                    TrocarCorPedidoTempo(iNumEtapa, CodTimeB)
                    ' Three slots for a text like "PE2", enlarged to four when the number has two
                    ' digits; a text shorter than three characters fails at the indexing below and
                    ' goes to the Catch.
                    Dim LstCharComplemento(2) As Char
                    If btnPeriodoAtual1.Text.Count > 3 Then _
                        ReDim LstCharComplemento(3)

                    LstCharComplemento(0) = btnPeriodoAtual1.Text(0)
                    LstCharComplemento(1) = btnPeriodoAtual1.Text(1)
                    LstCharComplemento(2) = btnPeriodoAtual1.Text(2)
                    If btnPeriodoAtual1.Text.Count > 3 Then _
                        LstCharComplemento(3) = btnPeriodoAtual1.Text(3)

                    ' Here the summary is refreshed before the points, the reverse of the P1 to
                    ' PE1 branches.
                    ResumoPontuacao(iNumEtapa)
                    CarregarPontos(iNumEtapa)
                    If btnPeriodoAtual1.Text.Count > 3 Then
                        ' Example: "PE10" gives prefix "PE", number "10" becomes 11, so both
                        ' buttons show "PE11"; characters after the fourth are dropped.
                        btnPeriodoAtual1.Text = LstCharComplemento(0).ToString + LstCharComplemento(1).ToString + CStr(CType(LstCharComplemento(2).ToString + LstCharComplemento(3).ToString, Integer) + 1)
                        btnPeriodoAtual2.Text = LstCharComplemento(0).ToString + LstCharComplemento(1).ToString + CStr(CType(LstCharComplemento(2).ToString + LstCharComplemento(3).ToString, Integer) + 1)
                    Else
                        ' Example: "PE2" gives prefix "PE", digit "2" becomes 3, so both buttons
                        ' show "PE3"; a non-digit third character makes CType throw.
                        btnPeriodoAtual1.Text = LstCharComplemento(0).ToString + LstCharComplemento(1).ToString + CStr(CType(LstCharComplemento(2).ToString, Integer) + 1)
                        btnPeriodoAtual2.Text = LstCharComplemento(0).ToString + LstCharComplemento(1).ToString + CStr(CType(LstCharComplemento(2).ToString, Integer) + 1)
                    End If

            End Select
            ' Runs after the Select so every branch, including the renumbered one, loads actions
            ' for the final iNumEtapa.
            CarregarAcoes(iNumEtapa, 0)
            txtClick.Focus()
        Catch ex As Exception
            ' Any failure is rethrown as a new exception whose message comes from TrataErro,
            ' tagged with this method's name.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message + " carregarPeriodo - linha: " & Erl)))

        End Try
    End Sub

    ''' <summary>
    ''' Moves the display back one period; P1 has no earlier period, so it returns early and also
    ''' skips the clock reset.
    ''' </summary>
    Private Sub btnRetornarPeriodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetornarPeriodo.Click
        Try
            txtClick.Focus()
            Select Case btnPeriodoAtual1.Text
                Case "P1"
                    txtClick.Focus()
                    Return
                Case "P2"
                    CarregarNovaEtapa(1)
                Case "P3"
                    CarregarNovaEtapa(2)
                Case Else
                    ' P4 and overtime texts step back from the numeric stage, e.g. iNumEtapa 4
                    ' loads stage 3.
                    CarregarNovaEtapa(iNumEtapa - 1)
            End Select
            ' After going back the countdown is zeroed and the clock label reset so no time
            ' carries over from the left period.
            timeLeft = 0
            lblTempo.Text = "00:00"
        Catch ex As Exception
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message + " btnRetornarPeriodo_Click - linha: " & Erl)))

        End Try
    End Sub

    ''' <summary>
    ''' Resets collective and anti-game foul counters for both the C and V labels to zero in white,
    ''' then hands keyboard focus back to txtClick.
    ''' </summary>
    Private Sub limparFaltas()

        lblFaltasColetivasC.Text = "Faltas Coletivas: 0"
        lblFaltasColetivasV.Text = "Faltas Coletivas: 0"
        lblFaltasColetivasC.ForeColor = Color.White
        lblFaltasColetivasV.ForeColor = Color.White
        lblFaltasAjC.Text = "Faltas Anti-Jogo: 0"
        lblFaltasAjV.Text = "Faltas Anti-Jogo: 0"
        lblFaltasAjC.ForeColor = Color.White
        lblFaltasAjV.ForeColor = Color.White
        txtClick.Focus()

    End Sub

End Class
