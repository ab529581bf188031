Imports GALRANIA.Dados

Partial Public Class frmInputBasquete
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Key of this game's newest action, that is the action a save has just written.
    ''' </summary>
    Private ReadOnly Property iAcaoCancel As Integer
        Get
            Return (From AJ In (New csAcaojogo).GetDetail(String.Empty) Where AJ.CODJOGO = __Parametros.CodJogo Select AJ.PKCODACAOJOGO).DefaultIfEmpty(0).Max()
        End Get
    End Property

    ''' <summary>
    ''' Not-started mode: the finish button reads "Iniciar jogo" and the recording buttons stay off
    ''' until btnFinalizarJogo_Click starts the game.
    ''' </summary>
    Private Sub IniciarJogo()
        btnFinalizarJogo.Text = "Iniciar jogo"
        btnFinalizarJogo.Enabled = True
        btnAcao1.Enabled = False
        btnAcao2.Enabled = False
        btnAcao3.Enabled = False
        btnAcao4.Enabled = False
        btnAcao5.Enabled = False
        btnAcao6.Enabled = False
        btnAcao7.Enabled = False
        BtnAcao8.Enabled = False
        btnAcao10.Enabled = False
        btnTotalPedidoTempoEquipeA.Enabled = False
        btnTotalPedidoTempoEquipeB.Enabled = False
        btnSubstituicao.Enabled = False
        btnFaltas.Enabled = False
        btnProximoPeriodo.Enabled = False
        btnRetornarPeriodo.Enabled = False
        btnProtesto.Enabled = False
        btnObservacao.Enabled = False
        btnStart.Enabled = False
        usarCronometro = False
        pnlCronometro.Visible = False
    End Sub

    Private Function CronometroRodando() As Boolean
        If Timer1.Enabled Then
            MessageBox.Show("O cronometro está rodando. Por favor, pare-o e execute a ação novamente", "Tempo rodando", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtClick.Focus()
        End If
        Return Timer1.Enabled
    End Function

    ''' <summary>
    ''' Selects the player of the clicked button (its _Numero holds the athlete key), or clears the
    ''' selection when the button was already selected.
    ''' </summary>
    Private Sub btnJogador_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnJogadorC1.Click, btnJogadorC2.Click, btnJogadorC3.Click, btnJogadorC4.Click, btnJogadorC5.Click, btnJogadorV1.Click, btnJogadorV2.Click, btnJogadorV3.Click, btnJogadorV4.Click, btnJogadorV5.Click
        Try
            Dim btn As btnJogador = DirectCast(sender, btnJogador)
            If btn.Selecionado Or btn._Numero = 0 Then
                limpaJogadores(Nothing)
            Else
                limpaJogadores(btn)
                btn.Selecionado = True
                CodAtletaSelecionado = btn._Numero
                CodTimeSelecionado = btn._PKEquipe
            End If
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.TrataErro(New Exception(ex.Message & " - btnJogador_Click - linha: " & Erl())))
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Selects a team (for coach, bench and team fouls) with no player, or clears it when that team
    ''' was already selected.
    ''' </summary>
    Private Sub btnEquipe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEquipeCasa.Click, btnEquipeVisitante.Click
        Try
            Dim codigoTime As Integer = If(sender Is btnEquipeCasa, CodTimeA, CodTimeB)
            Dim jaSelecionado As Boolean = (CodTimeSelecionado = codigoTime And CodAtletaSelecionado = 0)
            limpaJogadores(Nothing)
            If Not jaSelecionado Then
                CodTimeSelecionado = codigoTime
                DirectCast(sender, Button).BackgroundImage = My.Resources.btn_equipe_mouseover
            End If
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.TrataErro(New Exception(ex.Message & " - btnEquipe_Click - linha: " & Erl())))
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' A basket of 1, 2 or 3 points for the selected player. With a team but no player selected,
    ''' the captain dialog opens (own basket credited to that team's captain, or a new captain).
    ''' </summary>
    Private Sub btnAcaoPonto_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAcao1.Click, btnAcao2.Click, btnAcao3.Click
        Try
            If CodAtletaSelecionado = 0 And CodTimeSelecionado <> 0 Then
                Using frm As New frmInputCapitaoBasquete(If(CodTimeSelecionado = CodTimeA, btnEquipeCasa, btnEquipeVisitante).Text, CodTimeSelecionado, Me)
                    frm.ShowDialog()
                End Using
                CarregarTitulares()
                MontarFormularioEtapa(iNumEtapa)
            Else
                RegistrarCesta(If(sender Is btnAcao1, 1, If(sender Is btnAcao2, 2, 3)))
            End If
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.TrataErro(New Exception(ex.Message & " - btnAcaoPonto_Click - linha: " & Erl())))
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Personal (P), unsportsmanlike (U), technical (T) and disqualifying (D) fouls of the selected
    ''' player: shows the free-throw buttons (btnAcaoValor: none, 1-3, C). A disqualifying foul with
    ''' no player selected is a bench player's, chosen in frmFaltaDesqualificante.
    ''' </summary>
    Private Sub btnAcaoFalta_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAcao7.Click, btnAcao4.Click, btnAcao5.Click, btnAcao10.Click
        Try
            If CronometroRodando() Then Exit Sub
            If CodAtletaSelecionado = 0 Then
                If sender Is btnAcao10 Then
                    FaltaDesqualificanteBanco()
                Else
                    MsgBox("É preciso selecionar um atleta!")
                End If
                txtClick.Focus()
                Exit Sub
            End If
            sTipoFalta = If(sender Is btnAcao7, "P", If(sender Is btnAcao4, "U", If(sender Is btnAcao5, "T", "D")))
            btnAcaoValor.Text = sTipoFalta
            painelAcao.Visible = False
            pnlAcaoValor.Visible = True
            pnlFaltaTime.Visible = False
            pnlAcoes.Visible = True
            For Each btn As Button In New Button() {btnAcaoValor, btnAcaoValor1, btnAcaoValor2, btnAcaoValor3, btnAcaoValorC}
                btn.Visible = True
            Next
            For Each btn As Button In New Button() {btnFaltaTecnicaC1, btnFaltaTecnicaC2, btnFaltaTecnicaCC, btnFaltaBancoB1, btnFaltaBancoB2, btnFaltaBancoBC, btnFaltaDesqualificanteD1, btnFaltaDesqualificanteD2, btnFaltaDesqualificanteDC}
                btn.Visible = False
            Next
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.TrataErro(New Exception(ex.Message & " - btnAcaoFalta_Click - linha: " & Erl())))
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' "Falta para Times": with a team selected, shows the bench/coach and anti-game buttons.
    ''' </summary>
    Private Sub btnAcao6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAcao6.Click
        If CodTimeSelecionado <> 0 And CodAtletaSelecionado = 0 Then
            painelAcao.Visible = False
            pnlAcaoValor.Visible = True
            pnlAcoes.Visible = False
            pnlFaltaTime.Visible = True
        Else
            MsgBox("É preciso selecionar um Time!")
        End If
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Saves the player foul chosen with btnAcaoFalta_Click: btnAcaoValor with no free throw, the
    ''' numbered buttons with that many, which then go to the free-throw dialogs.
    ''' </summary>
    Private Sub btnAcaoValorN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAcaoValor.Click, btnAcaoValor1.Click, btnAcaoValor2.Click, btnAcaoValor3.Click
        Try
            If CronometroRodando() Then Exit Sub
            Dim qtd As Integer = If(sender Is btnAcaoValor1, 1, If(sender Is btnAcaoValor2, 2, If(sender Is btnAcaoValor3, 3, 0)))
            Dim iCodAtleta As Integer = CodAtletaSelecionado
            Dim iCodTime As Integer = CodTimeSelecionado
            Dim rowIndex As Integer
            addFalta("", rowIndex)
            salvaFalta(sTipoFalta & If(qtd = 0, "", qtd.ToString), 0, 0, "", "", 0)
            If indSextaFalta Then
                CodAtletaSelecionado = iCodAtleta
                sextaFalta()
            End If
            CarregarAcoes(iNumEtapa, 0)
            If qtd > 0 Then AjustaFormConversao(qtd, iCodAtleta, iCodTime)
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.TrataErro(New Exception(ex.Message & " - btnAcaoValorN_Click - linha: " & Erl())))
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Disqualifying foul of a bench player: the dialog gives the player and the free throws.
    ''' </summary>
    Private Sub FaltaDesqualificanteBanco()
        Using frm As New frmFaltaDesqualificante
            frm.ShowDialog()
            If frm.TipoFalta = String.Empty Or frm.CodAtleta = 0 Then Exit Sub
            indFaltaBanco = True
            Try
                CodAtletaSelecionado = frm.CodAtleta
                sTipoFalta = "D"
                Dim rowIndex As Integer
                addFalta("", rowIndex)
                salvaFalta("D" & frm.TipoFalta, 0, 0, "", "", frm.CodAtleta)
            Finally
                indFaltaBanco = False
            End Try
            CarregarAcoes(iNumEtapa, 0)
            If IsNumeric(frm.TipoFalta) Then AjustaFormConversao(CInt(frm.TipoFalta), frm.CodAtleta, 0)
        End Using
    End Sub

    ''' <summary>
    ''' After a foul with free throws: the opposing team's shooter and the converted throws
    ''' (frmAtletaConversao, frmPontoConvertido), then the score is reloaded.
    ''' </summary>
    Private Sub AjustaFormConversao(ByVal qtdArremessos As Integer, ByVal codAtleta As Integer, ByVal codTime As Integer)
        Using frm As New frmAtletaConversao(codAtleta, codTime, qtdArremessos, iNumEtapa, timeLeft, tempoCorrido)
            frm.ShowDialog()
        End Using
        MontarFormularioEtapa(iNumEtapa)
        txtClick.Focus()
    End Sub

    Private Sub btnSubstituicao_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSubstituicao.Click
        Try
            If CronometroRodando() Then Exit Sub
            ' With sCodAtletaExcluido set (a disqualified player), the substitution is forced and
            ' that player is the one leaving.
            Using frm As New frmSubstituicaoBasquete(Me, CodTimeA, CodTimeB, iNumEtapa, timeLeft, tempoCorrido, sCodAtletaExcluido <> 0, sCodAtletaExcluido)
                frm.ShowDialog()
            End Using
            CarregarTitulares()
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.TrataErro(New Exception(ex.Message & " - btnSubstituicao_Click - linha: " & Erl())))
        End Try
        txtClick.Focus()
    End Sub

    Private Sub btnProtesto_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnProtesto.Click
        Try
            Using frm As New frmProtestos
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.TrataErro(New Exception(ex.Message & " - btnProtesto_Click - linha: " & Erl())))
        End Try
        txtClick.Focus()
    End Sub

    Private Sub btnObservacao_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnObservacao.Click
        Try
            Using frm As New frmObservacao
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.TrataErro(New Exception(ex.Message & " - btnObservacao_Click - linha: " & Erl())))
        End Try
        txtClick.Focus()
    End Sub

    Private Sub btnFaltas_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFaltas.Click
        Try
            Using frm As New frmFaltasAtletas
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.TrataErro(New Exception(ex.Message & " - btnFaltas_Click - linha: " & Erl())))
        End Try
        txtClick.Focus()
    End Sub

End Class
