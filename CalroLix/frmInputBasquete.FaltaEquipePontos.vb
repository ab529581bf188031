' Updates the basketball input form's scoreboard buttons (team foul counts and game points) and
' resets the player selection. Each routine loads the full action, fundamental and lineup lists
' through the GALRANIA.Dados classes, joins and filters them in memory, and writes the result as
' button text, then returns focus to txtClick. CarregarPontos gets its totals by calling
' ObterTotalPontosEtapaTime once per period for each team. Any exception is wrapped with the
' routine name and the Erl() value, passed through TrataErro and rethrown.
Imports GALRANIA.Tools

Partial Public Class frmInputBasquete
    Inherits System.Windows.Forms.Form

#Region "Declaração de Variaveis"

    Private WithEvents btnAcaoValor As System.Windows.Forms.Button
    ''' <summary>
    ''' carregaFaltaEquipe sets this button's text to "F:" plus the foul count when its team is
    ''' CodTimeA.
    ''' </summary>
    Private WithEvents btnFaltaEquipeCasa As btnFalta
    Private WithEvents btnFaltaEquipeVisitante As btnFalta

#End Region

#Region "Declaração de Funções"

#Region "Funções Sem Ticket"

    ''' <summary>
    ''' A cod_time equal to CodTimeA updates the home button, and any other value updates the
    ''' visitor button.
    ''' </summary>
    Private Sub carregaFaltaEquipe(ByVal cod_time As Int32)
        Try

            Dim cs_ep As New GALRANIA.Dados.csEscalacaoprofissional
            Dim cs_fu As New GALRANIA.Dados.csFundamento
            Dim cs_aco As New GALRANIA.Dados.csAcaojogo
            Dim cs_jogo As New GALRANIA.Dados.csJogo
            cs_jogo.GetDetail(__Parametros.CodJogo)

            ' Coach and bench technical fouls (siglas C* and B*) are counted here; types "T", "U" and "D" are counted
            ' separately below, and both counts go into one total.
            Dim vFalta = Aggregate AJ In cs_aco.GetDetail(String.Empty)
                         Join FU In cs_fu.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                         Join EP In cs_ep.GetDetail(String.Empty) On AJ.CODPROFISSIONALFILIADO Equals EP.CODPROFISSIONALFILIADO
                         Where EP.CODTIME = cod_time And (Strings.Left(FU.SGLFUNDAMENTO, 1) = "C" Or Strings.Left(FU.SGLFUNDAMENTO, 1) = "B")
                         Select AJ.PKCODACAOJOGO Into Count()

            ' A sigla has only one first letter, so no action is counted in both vFalta and
            ' vFalta2, and their sum does not count any action twice.
            Dim vFalta2 = Aggregate AJ In cs_aco.GetDetail(String.Empty)
                          Join FU In cs_fu.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                          Join EP In cs_ep.GetDetail(String.Empty) On AJ.CODPROFISSIONALFILIADO Equals EP.CODPROFISSIONALFILIADO
                          Where EP.CODTIME = cod_time And (Strings.Left(FU.SGLFUNDAMENTO, 1) = "T" Or Strings.Left(FU.SGLFUNDAMENTO, 1) = "U" Or Strings.Left(FU.SGLFUNDAMENTO, 1) = "D")
                          Select AJ.PKCODACAOJOGO Into Count()

            ' In VB, + binds tighter than &, so the counts are added before concatenation: with
            ' vFalta 3 and vFalta2 2 the text is "F:5", not "F:32".
            If cod_time = CodTimeA Then
                btnFaltaEquipeCasa.Text = "F:" & vFalta + vFalta2
            Else
                btnFaltaEquipeVisitante.Text = "F:" & vFalta + vFalta2
            End If
            txtClick.Focus()
        Catch ex As Exception
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " carregaFaltaEquipe -  linha: " & Erl())))
        End Try
    End Sub


    ''' <summary>
    ''' Sums QTDPONTO over the actions of period etapa whose athlete appears in a lineup row of
    ''' codigoTime, and returns 0 when no action matches.
    ''' </summary>
    Private Function ObterTotalPontosEtapaTime(ByVal etapa As Integer, ByVal codigoTime As Integer) As Integer
        Dim aco As New GALRANIA.Dados.csAcaojogo
        Dim fun As New GALRANIA.Dados.csFundamento
        Dim esj As New GALRANIA.Dados.csEscalacaojogo

        Dim vPontos = From FU In fun.GetDetail(String.Empty)
                      Join AJ In aco.GetDetail(String.Empty) On FU.PKCODFUNDAMENTO Equals AJ.CODFUNDAMENTO
                      Join EJ In esj.GetDetail(String.Empty) On AJ.CODATLETA Equals EJ.CODATLETA
                      Where AJ.NUMETAPA = etapa And EJ.CODTIME = codigoTime
                      Select FU.QTDPONTO

        Return vPontos.Sum()
    End Function


    Private Sub CarregarPontos(ByVal etapa As Integer)
        Try
            Dim AcaoJogo As New GALRANIA.Dados.csAcaojogo
            Dim Fundamento As New GALRANIA.Dados.csFundamento
            Dim EscalacaoJogo As New GALRANIA.Dados.csEscalacaojogo


            ' The scoreboard shows the game score: the points of every period up to this one.
            Dim resultadoA As Integer = Enumerable.Range(1, etapa).Sum(Function(i) ObterTotalPontosEtapaTime(i, CodTimeA))
            ' With etapa 3, Range yields periods 1, 2 and 3, so there are six calls and each
            ' reloads all three lists. With etapa 0 the range is empty and both totals are 0.
            Dim resultadoB As Integer = Enumerable.Range(1, etapa).Sum(Function(i) ObterTotalPontosEtapaTime(i, CodTimeB))

            btnPontosEquipeA.Text = resultadoA
            btnPontosEquipeB.Text = resultadoB
            txtClick.Focus()
        Catch ex As Exception
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " CarregarPontos - linha: " & Erl())))
        End Try
    End Sub


    ''' <summary>
    ''' Deselects the ten buttons btnJogadorC1 to C5 and btnJogadorV1 to V5, except a button whose
    ''' Name matches sender, which keeps its state.
    ''' </summary>
    Private Sub limpaJogadores(Optional ByVal sender As btnJogador = Nothing)
        Try
            For i = 5 To 1 Step -1
                If Not IsNothing(sender) Then
                    ' Find(...)(0) throws if a button of that name is missing, and the Catch block
                    ' rethrows that error.
                    If DirectCast(Me.Controls.Find("btnJogadorC" & i, True)(0), Button).Name = sender.Name Then
                        Continue For
                    End If
                End If
10:             DirectCast(Me.Controls.Find("btnJogadorC" & i, True)(0), btnJogador).Selecionado = False
            Next

            For i = 5 To 1 Step -1
                If Not IsNothing(sender) Then
                    If DirectCast(Me.Controls.Find("btnJogadorV" & i, True)(0), Button).Name = sender.Name Then
                        Continue For
                    End If
                End If

20:             DirectCast(Me.Controls.Find("btnJogadorV" & i, True)(0), btnJogador).Selecionado = False
            Next
30:         btnEquipeCasa.BackgroundImage = My.Resources.btn_equipe
40:         btnEquipeVisitante.BackgroundImage = My.Resources.btn_equipe
            ' Zero means no athlete and no team are selected.
            CodAtletaSelecionado = 0
            CodTimeSelecionado = 0
            painelAcao.Visible = True
            pnlAcaoValor.Visible = False
            btnAcaoValor.Visible = True
            txtClick.Focus()
        Catch ex As Exception
            ' Erl() returns the numeric label (10, 20, 30 or 40) of the last labeled line reached
            ' before the error.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " limpaJogadores - linha: " & Erl())))
        End Try
    End Sub
#End Region
#End Region
End Class
