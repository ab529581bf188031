' Loads the current game onto the basketball input form: it reads the game and its two teams,
' stores their codes, then refreshes coaches, starters, actions, timeouts, accumulated fouls,
' points and the score summary for the current period. CarregarJogo sets the order of these calls.
' The two helpers shown here rethrow their errors wrapped, so a failure in either stops the
' remaining loads and is reported once in a message box. Both helpers reload the game from
' MGlobal.__Parametros.CodJogo and pick the home or visitor control by comparing the team code
' with CodTimeA and CodTimeB.
Imports GALRANIA
Imports GALRANIA.Dados
Imports System.Linq
Imports System.Runtime.InteropServices
Imports System.Data.Odbc
Partial Public Class frmInputBasquete
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Buttons showing the timeout count for the home and visitor team; CarregaPedidoTempo writes
    ''' their text.
    ''' </summary>
    Private WithEvents btnQtdPedidoTempoCasa As btnFalta
    Private WithEvents btnQtdPedidoTempoVisitante As btnFalta

    Private Sub CarregarJogo()
        Try

            Dim cJogo As New csJogo
            Dim cTimeA As New csTime
            Dim cTimeB As New csTime


            ' The team codes come from the loaded game, so the game must be read before either
            ' team.
            cJogo.GetDetail(MGlobal.__Parametros.CodJogo)
            cTimeA.GetDetail(cJogo.CODEQUIPEA)
            cTimeB.GetDetail(cJogo.CODEQUIPEB)

            ' These codes must be set before the loaders below run, since each loader compares its
            ' team argument with them to choose the home or visitor control.
            CodTimeA = cTimeA.PKCODTIME
            CodTimeB = cTimeB.PKCODTIME

            btnEquipeCasa.Text = cTimeA.NOMTIME
            btnEquipeVisitante.Text = cTimeB.NOMTIME

            CarregarTecnico()
            CarregarTitulares()

            CarregarAcoes(iNumEtapa, 0)

            CarregaPedidoTempo(iNumEtapa, CodTimeA)
            CarregaPedidoTempo(iNumEtapa, CodTimeB)

            carregaFaltaAcumulada(iNumEtapa, CodTimeA)
            carregaFaltaAcumulada(iNumEtapa, CodTimeB)

            CarregarPontos(iNumEtapa)

            carregaFaltaEquipe(CodTimeA)
            carregaFaltaEquipe(CodTimeB)

            ResumoPontuacao(iNumEtapa)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Placed after the Try block so the input box gets focus back even when loading failed.
        txtClick.Focus()
    End Sub

    Private Sub CarregaPedidoTempo(etapa As Integer, codigoTime As Integer)

        Try
            Dim cJogo As New csJogo
            Dim cPedidoTempo As New csPedidotempo

            cJogo.GetDetail(MGlobal.__Parametros.CodJogo)

            ' Below period 5 the timeout count covers the half this period belongs to. For
            ' example, periods 1 and 2 count periods 2 and 1, periods 3 and 4 count 4 and 3. From
            ' period 5 on, only that period counts.
            Dim num_etapas As New List(Of Integer)
            If etapa < 5 Then
                For i As Integer = 0 To 1
                    num_etapas.Add(((etapa + 1) \ 2) * 2 - i)
                Next
            Else
                num_etapas.Add(etapa)
            End If


            ' The count is taken in memory over the returned timeout list, keeping only this game,
            ' this team and the periods chosen above.
            Dim qtd = (From PT In cPedidoTempo.GetDetail(String.Empty) Where PT.CODJOGO = cJogo.PKCODJOGO And PT.CODTIME = codigoTime And num_etapas.Contains(PT.NUMETAPA) Select PT.PKCODPEDIDOTEMPO).Count()
            ' A team code matching neither team updates no button.
            If codigoTime = CodTimeA Then
                btnQtdPedidoTempoCasa.Text = qtd
            ElseIf codigoTime = CodTimeB Then
                btnQtdPedidoTempoVisitante.Text = qtd
            End If


            TrocarCorPedidoTempo(etapa, codigoTime)
            txtClick.Focus()
        Catch ex As Exception
            Throw New Exception(Tools.Properties.TrataErro(New Exception(ex.Message & " CarregaPedidoTempo - linha: " & Erl())))
        End Try
    End Sub

    Private Sub carregaFaltaAcumulada(ByVal num_etapa As Integer, ByVal cod_time As Integer)

        Try

            Dim cJogo As New csJogo
            Dim cEsc As New csEscalacaojogo
            Dim cFund As New csFundamento
            Dim cAJ As New csAcaojogo
            Dim cAtleta As New csAtleta
            Dim cTime As New csTime

            cJogo.GetDetail(MGlobal.__Parametros.CodJogo)

            Dim ListEsc = cEsc.GetDetail(String.Empty)
            Dim ListAtleta = cAtleta.GetDetail(String.Empty)

            Dim EscAtleta = (From EJ As csEscalacaojogoFields In ListEsc Join ATL As csAtletaFields In ListAtleta On EJ.CODATLETA Equals ATL.PKCODATLETA Select EJ, ATL)
            Dim ListTime = cTime.GetDetail(String.Empty)
            ' Inner joins keep only lineup rows whose athlete and team exist, limited to this game
            ' and team and ordered by shirt number.
            Dim jogadores = (From E In EscAtleta Join TI In ListTime On E.EJ.CODTIME Equals TI.PKCODTIME Where E.EJ.CODJOGO = cJogo.PKCODJOGO And TI.PKCODTIME = cod_time Order By E.EJ.NUMCAMISA Select E.EJ.CODATLETA)

            Dim str_jogadores As String = String.Empty
            For Each jogador In jogadores
                ' Builds a comma list, e.g. athletes 12 and 7 give "12,7".
                str_jogadores &= IIf(str_jogadores = String.Empty, String.Empty, ",") & jogador
            Next
            ' Keeps the IN list below from being empty, which would make an invalid filter.
            If str_jogadores = String.Empty Then str_jogadores = "0"

            Dim listAJ = cAJ.GetDetail("cod_atleta in(" & str_jogadores & ")")
            Dim listFund = cFund.GetDetail("rtrim(ltrim(sgl_fundamento)) not in('F')")

            'Verifica faltas coletivas' (fouls of this team's players, found through listAJ)
            Dim ajAcumulado = (From AJ In listAJ Join FU In listFund On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO Where AJ.CODJOGO = cJogo.PKCODJOGO And Math.Min(AJ.NUMETAPA, 4) = Math.Min(num_etapa, 4) And FU.INDFALTA Select AJ.PKCODACAOJOGO).Count()


            If cod_time = CodTimeA Then
                Me.lblFaltasColetivasC.Text = "Faltas Coletivas: " & ajAcumulado
                ' The label turns red from the fourth team foul onward.
                If ajAcumulado > 3 Then
                    Me.lblFaltasColetivasC.ForeColor = Color.Red
                Else
                    Me.lblFaltasColetivasC.ForeColor = Color.White
                End If
            ElseIf cod_time = CodTimeB Then
                Me.lblFaltasColetivasV.Text = "Faltas Coletivas: " & ajAcumulado
                If ajAcumulado > 3 Then
                    Me.lblFaltasColetivasV.ForeColor = Color.Red
                Else
                    Me.lblFaltasColetivasV.ForeColor = Color.White
                End If
            End If

            Dim ajList = cAJ.GetDetail(String.Empty)
            Dim fundAj = cFund.GetDetail(String.Empty)
            ' Like the count above, this counts only the given period (the count above takes
            ' overtime as part of the fourth period).
            Dim qtdFaltasAj = (From AJ In ajList Join F In fundAj On AJ.CODFUNDAMENTO Equals F.PKCODFUNDAMENTO Where AJ.NUMETAPA = num_etapa And AJ.CODTIME = cod_time Select AJ.PKCODACAOJOGO).Count()

            If cod_time = CodTimeA Then
                Me.lblFaltasAjC.Text = "Faltas Anti-Jogo: " & qtdFaltasAj
            ElseIf cod_time = CodTimeB Then
                Me.lblFaltasAjV.Text = "Faltas Anti-Jogo: " & qtdFaltasAj
            End If

            txtClick.Focus()
        Catch ex As Exception
            Throw New Exception(Tools.Properties.TrataErro(New Exception(ex.Message & " carregaFaltaAcumulada - linha: " & Erl())))
        End Try
    End Sub

End Class
