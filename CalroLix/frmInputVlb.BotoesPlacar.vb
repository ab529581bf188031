' Handles the scoreboard buttons, player picture boxes and countdown of the game-input form. Each
' team action looks up the current stage's left or right team from csEtapa rows, filtered by
' __Parametros.CodJogo and iNumEtapa. It then hands that team code to shared helpers such as
' PedidoTempo, InserirAcao, VerificaVencedorSet, trocarPosicao and MontaDesfazerAcao. The
' start/continue/finish button runs a small state machine keyed on its own caption. The picture
' boxes store the chosen athlete in iCodAtletaSelecionado, and TimerJogo_Tick counts iTempoParada
' down into the mm:ss label that the continue path later checks.
Imports GALRANIA.Dados
Imports GALRANIA.Tools.Properties
Imports System.Timers
Partial Public Class frmInputVlb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Records a time-out for the team on the left side of the current stage; the right-side
    ''' handler below differs only in selecting CODTIMEDIREITA.
    ''' </summary>
    Private Sub btnTotalPedidoTempoEquipeA_Click(sender As System.Object, e As System.EventArgs) Handles btnTotalPedidoTempoEquipeA.Click
        Try
            Dim objEtapa As New csEtapa
            ' The query is deferred, so GetDetail("") and the filter only run when oCodEquipeA(0)
            ' is evaluated on the PedidoTempo line, and any failure there is caught below.
            Dim oCodEquipeA = From ET As csEtapaFields In objEtapa.GetDetail("") Where ET.CODJOGO = __Parametros.CodJogo And ET.NUMETAPA = iNumEtapa Select ET.CODTIMEESQUERDA

            ' The order is: clear the grids, record the time-out for the first matching team code,
            ' then reload the actions through carregaAcao.
            Call limparGrids()
            Call PedidoTempo(oCodEquipeA(0), False)

            Call carregaAcao()
        Catch ex As System.Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnTotalPedidoTempoEquipeA_Click - " & "linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Sits outside the Try, so focus returns to txtClick after both success and a reported
        ' error.
        txtClick.Focus()
    End Sub
    ''' <summary>
    ''' Mirror of the left-side time-out handler, using the right-side team of the same stage row.
    ''' </summary>
    Private Sub btnTotalPedidoTempoEquipeB_Click(sender As System.Object, e As System.EventArgs) Handles btnTotalPedidoTempoEquipeB.Click
        Try
            Dim objEtapa As New csEtapa
            Dim oCodEquipeB = From ET As csEtapaFields In objEtapa.GetDetail("") Where ET.CODJOGO = __Parametros.CodJogo And ET.NUMETAPA = iNumEtapa Select ET.CODTIMEDIREITA

            Call limparGrids()
            Call PedidoTempo(oCodEquipeB(0), False)

            Call carregaAcao()
        Catch ex As System.Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnTotalPedidoTempoEquipeB_Click - " & "linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Scores a point for the team on the right side of the current stage, then either closes the
    ''' set or continues play.
    ''' </summary>
    Private Sub btnPontoVisitante_Click(sender As System.Object, e As System.EventArgs) Handles btnPontoVisitante.Click
        Try

            Dim objEtapa As New csEtapa
            Dim objJogo As New csJogo
            Dim oCodEquipeC = From ET As csEtapaFields In objEtapa.GetDetail("") Where ET.CODJOGO = __Parametros.CodJogo And ET.NUMETAPA = iNumEtapa Select ET.CODTIMEDIREITA
            ' A point ends any pending rally wait, so both flags are cleared no matter which side
            ' scored.
            bEsperaRallyB = False
            bEsperaRallyA = False
            ' Both point handlers insert action 48; only the team code passed with it tells the
            ' two sides apart.
            Call Me.InserirAcao(48, oCodEquipeC(0)) 'Lance B ponto
            Dim iSetVencedor As Integer = 0
            ' Only the zero versus non-zero result is used here; any non-zero value means the
            ' point just inserted decided the set.
            iSetVencedor = VerificaVencedorSet(0, 0)
            If iSetVencedor <> 0 Then
                ' OK reuses btnPeriodoAtual_Click to close the period, while Cancel reuses
                ' btnDesfazerAcao_Click to remove the point just recorded; both are called with
                ' Nothing as sender and arguments.
                Select Case MessageBox.Show("O set tem um vencedor. Confirma(ok), ou deseja desfazer a última ação?", "Fim do Set", MessageBoxButtons.OKCancel)
                    Case Windows.Forms.DialogResult.OK
                        btnPeriodoAtual_Click(Nothing, Nothing)

                    Case Windows.Forms.DialogResult.Cancel
                        btnDesfazerAcao_Click(Nothing, Nothing)
                End Select
            Else
                ' Only when the set goes on: positions change with False for the right-side team
                ' (the left-side handler passes True), then the grids are cleared and
                ' ParadaTecnica runs.
                Call trocarPosicao(False)

                Call limparGrids()
                Call ParadaTecnica()
            End If
        Catch ex As System.Exception
            ' Unlike the other handlers, this one shows the error without caption or icon and does
            ' not return focus to txtClick.
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnPontoVisitante_Click - " & "linha: " & Erl())))
        End Try

    End Sub
    ''' <summary>
    ''' Mirror of btnPontoVisitante_Click for the left-side team, passing True to trocarPosicao.
    ''' </summary>
    Private Sub btnPontoCasa_Click(sender As System.Object, e As System.EventArgs) Handles btnPontoCasa.Click
        Try
            Dim objEtapa As New csEtapa
            Dim objJogo As New csJogo
            Dim oCodEquipeC = From ET As csEtapaFields In objEtapa.GetDetail("") Where ET.CODJOGO = __Parametros.CodJogo And ET.NUMETAPA = iNumEtapa Select ET.CODTIMEESQUERDA

            bEsperaRallyB = False
            bEsperaRallyA = False
            Call Me.InserirAcao(48, oCodEquipeC(0)) 'Lance A ponto
            Dim iSetVencedor As Integer = 0
            iSetVencedor = VerificaVencedorSet(0, 0)
            If iSetVencedor <> 0 Then
                Select Case MessageBox.Show("O set tem um vencedor. Confirma(ok), ou deseja desfazer a última ação?", "Fim do Set", MessageBoxButtons.OKCancel)
                    Case Windows.Forms.DialogResult.OK
                        btnPeriodoAtual_Click(Nothing, Nothing)

                    Case Windows.Forms.DialogResult.Cancel
                        btnDesfazerAcao_Click(Nothing, Nothing)
                End Select
            Else
                Call trocarPosicao(True)

                Call limparGrids()
                Call ParadaTecnica()
            End If
        Catch ex As System.Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnPontoCasa_Click - " & "linha: " & Erl())))
        End Try
    End Sub

    ''' <summary>
    ''' Undo runs MontaDesfazerAcao unless the grid is empty or missing, or both time-out counters
    ''' read 0, no substitution exists in this stage and no joined action exists in it.
    ''' </summary>
    Private Sub btnDesfazerAcao_Click(sender As System.Object, e As System.EventArgs) Handles btnDesfazerAcao.Click
        Try
            Dim objJogo As New csJogo
            ' Loads the current game; the checks below count the current set (iNumEtapa).
            objJogo.GetDetail(__Parametros.CodJogo)
            'Verificação para tratar de situações que o botão desfazer não poderia ter sido utilizado
            If IsNothing(dgvAcoes) Then
                ' A missing grid and an empty grid both end here with the same message and no
                ' undo.
                MessageBox.Show("Não há ação disponível para ser desfeita.", "Desfazer Ação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
            ' A grid that exists but has no rows is refused the same way.
            If dgvAcoes.Rows.Count = 0 Then
                MessageBox.Show("Não há ação disponível para ser desfeita.", "Desfazer Ação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
            'troca de jogador
            If CInt(btnQtdPedidoTempoCasa.Text) = 0 And CInt(btnQtdPedidoTempoVisitante.Text) = 0 Then

                ' Substitutions are counted by stage number only; any substitution lets the undo
                ' proceed without checking actions.
                Dim objTrocaAtleta As New csSubstituicao
                Dim cont = Aggregate ST As csSubstituicaoFields In objTrocaAtleta.GetDetail("") Where ST.NUMETAPA = iNumEtapa Into Count()

                If cont = 0 Then
                    Dim dtAcao As New csAcaojogo
                    Dim dtFund As New csFundamento

                    Dim ACAJ = dtAcao.GetDetail("")
                    Dim FUND = dtFund.GetDetail("")

                    ' The inner join keeps only actions whose CODFUNDAMENTO matches a fundamento
                    ' row; for example, three actions in the stage with one unmatched code give
                    ' ContPontos = 2.
                    Dim pontoAdv = From AJ As csAcaojogoFields In ACAJ
                                   Join FU As csFundamentoFields In FUND On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                                   Where AJ.NUMETAPA = iNumEtapa Select AJ, FU

                    Dim ContPontos = Aggregate PT In pontoAdv Into Count()

                    ' Only this branch blocks the undo; CInt on a non-numeric counter caption
                    ' throws and is reported by the Catch instead.
                    If ContPontos = 0 Then
                        MessageBox.Show("Não há ação disponível para ser desfeita.", "Desfazer Ação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        Call Me.MontaDesfazerAcao()
                    End If
                Else
                    Call Me.MontaDesfazerAcao()
                End If
            Else
                Call Me.MontaDesfazerAcao()
            End If
        Catch ex As System.Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnDesfazerAcao_Click - " & "linha: " & Erl())), "Lance", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub
    ''' <summary>
    ''' The observation dialog is modal, so focus is returned only after it closes.
    ''' </summary>
    Private Sub btnObservacao_Click(sender As System.Object, e As System.EventArgs) Handles btnObservacao.Click
        Try
            Dim frm As New frmObservacao
            frm.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnObservacao_Click - " & "linha: " & Erl())), "Observação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub
    ''' <summary>
    ''' Opens the protest dialog modally, with the same error reporting and focus return as the
    ''' observation button.
    ''' </summary>
    Private Sub btnProtesto_Click(sender As System.Object, e As System.EventArgs) Handles btnProtesto.Click
        Try
            Dim frm As New frmProtestos
            frm.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnProtesto_Click - " & "linha: " & Erl())), "Protesto", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Wired to btnIniciarJogo, which keeps its state in its caption: "Iniciar Jogo" enables
    ''' scoring, "Continuar Jogo" resumes after a pause, and any other caption is treated as a
    ''' request to finish, so these strings must match exactly.
    ''' </summary>
    Private Sub btnFinalizarJogo_Click(sender As System.Object, e As System.EventArgs) Handles btnIniciarJogo.Click
        Try
            If btnIniciarJogo.Text = "Iniciar Jogo" Then
                Me.btnEquipeCasa.Enabled = True
                Me.btnEquipeVisitante.Enabled = True
                Me.btnTotalPedidoTempoEquipeA.Enabled = True
                Me.btnTotalPedidoTempoEquipeB.Enabled = True
                Me.btnPontoCasa.Enabled = True
                Me.btnDesfazerAcao.Enabled = True
                Me.btnPontoVisitante.Enabled = True
                Me.btnPeriodoAtual.Enabled = True
                Me.btnFaltaACasa.Enabled = True
                Me.btnFaltaPCasa.Enabled = True
                Me.btnFaltaECasa.Enabled = True
                Me.btnFaltaDCasa.Enabled = True
                Me.btnFaltaAVisitante.Enabled = True
                Me.btnFaltaPVisitante.Enabled = True
                Me.btnFaltaEVisitante.Enabled = True
                Me.btnFaltaDVisitante.Enabled = True

                Me.btnRetardoCasa.Enabled = True
                Me.btnRetardoVisitante.Enabled = True
                Me.btnRedLiberoCasa.Enabled = True
                Me.btnRedLiberoVisitante.Enabled = True

                Me.btnSIcasa.Enabled = True
                Me.btnSIvisitante.Enabled = True
                Me.btnARcasa.Enabled = True
                Me.btnARvisitante.Enabled = True

                ' The caption switch is what routes the next click of this button to the finish
                ' branch.
                Me.btnIniciarJogo.Text = "Finalizar Jogo"
                Call limparGrids()
            ElseIf btnIniciarJogo.Text = "Continuar Jogo" Then
                ' A still-enabled timer blocks continuing unless the label already reads 00:00;
                ' the tick that reaches zero shows 00:00, but the timer is only disabled on the
                ' following tick.
                If TimerJogo.Enabled = True Then
                    If lblTempo.Text = "00:00" Then
                        TimerJogo.Enabled = False
                        pnlCronometro.Visible = False
                    Else
                        MessageBox.Show("O tempo de parada técnica ainda não terminou!", "Parada Técnica", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If
                ' Besides re-enabling the scoring buttons, the continue path shows btnPeriodoAtual
                ' and forces the countdown off and hidden.
                Me.btnPeriodoAtual.Visible = True
                Me.TimerJogo.Enabled = False
                Me.pnlCronometro.Visible = False
                Me.btnEquipeCasa.Enabled = True
                Me.btnEquipeVisitante.Enabled = True
                Me.btnTotalPedidoTempoEquipeA.Enabled = True
                Me.btnTotalPedidoTempoEquipeB.Enabled = True
                Me.btnPontoCasa.Enabled = True
                Me.btnDesfazerAcao.Enabled = True
                Me.btnPontoVisitante.Enabled = True
                Me.btnPeriodoAtual.Enabled = True
                Me.btnFaltaACasa.Enabled = True
                Me.btnFaltaPCasa.Enabled = True
                Me.btnFaltaECasa.Enabled = True
                Me.btnFaltaDCasa.Enabled = True
                Me.btnFaltaAVisitante.Enabled = True
                Me.btnFaltaPVisitante.Enabled = True
                Me.btnFaltaEVisitante.Enabled = True
                Me.btnFaltaDVisitante.Enabled = True

                Me.btnSIcasa.Enabled = True
                Me.btnSIvisitante.Enabled = True
                Me.btnARcasa.Enabled = True
                Me.btnARvisitante.Enabled = True
                Me.btnRetardoCasa.Enabled = True
                Me.btnRetardoVisitante.Enabled = True
                Me.btnRedLiberoCasa.Enabled = True
                Me.btnRedLiberoVisitante.Enabled = True
                Me.btnIniciarJogo.Text = "Finalizar Jogo"
                Call limparGrids()
            Else
                ' VerificaVencedorJogo returns a team code or 0; with a winner, the team is loaded
                ' by that code only to put its name in the confirmation.
                Dim equipaVin As New csTime
                Dim msg As String
                Dim vencedor As Integer = VerificaVencedorJogo()
                If vencedor <> 0 Then
                    equipaVin.GetDetail(vencedor)
                    msg = "O time " & equipaVin.NOMTIME & " foi o vencedor. Tem certeza que deseja finalizar o jogo?"
                    If MessageBox.Show(msg, "Finalizar Jogo", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                        Call finalizarJogo()
                        MessageBox.Show("Jogo finalizado com sucesso!", "Finalizado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' Reloading relies on ParentForm being a frmPrincipalSistema hosting this
                        ' form.
                        Dim frmi = CType(Me.ParentForm, frmPrincipalSistema)
                        frmi.CarregarSistemas()
                    End If

                Else
                    ' Without a winner, finishing is handed to frmFinalizar with the game code and
                    ' this form.
                    msg = "Tem certeza que deseja finalizar o jogo? Ainda não há um vencedor."
                    If MessageBox.Show(msg, "Finalizar Jogo", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                        Dim frmFimJogo As New frmFinalizar(__Parametros.CodJogo, Me)
                        frmFimJogo.ShowDialog()
                    End If
                End If

            End If
        Catch ex As System.Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnFinalizarJogo_Click - " & "linha: " & Erl())), "Finalizar Jogo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Picture boxes and labels are paired by number and side: pbNV reads LblVN with False, and
    ''' pbNC reads LblNC with True, so renaming one control means fixing its partner.
    ''' </summary>
    Private Sub pb1V_Click(sender As System.Object, e As System.EventArgs) Handles pb1V.Click
        ' The selected athlete is held in the shared field iCodAtletaSelecionado until another box
        ' is clicked.
        iCodAtletaSelecionado = RetornaCodAtleta(False, LblV1.Text)
        Call MudaBackColor(pb1V)
    End Sub

    Private Sub pb2V_Click(sender As System.Object, e As System.EventArgs) Handles pb2V.Click
        iCodAtletaSelecionado = RetornaCodAtleta(False, LblV2.Text)
        Call MudaBackColor(pb2V)
    End Sub

    Private Sub pb3V_Click(sender As System.Object, e As System.EventArgs) Handles pb3V.Click
        iCodAtletaSelecionado = RetornaCodAtleta(False, LblV3.Text)
        Call MudaBackColor(pb3V)
    End Sub

    Private Sub pb4V_Click(sender As System.Object, e As System.EventArgs) Handles pb4V.Click
        iCodAtletaSelecionado = RetornaCodAtleta(False, LblV4.Text)
        Call MudaBackColor(pb4V)
    End Sub

    Private Sub pb5V_Click(sender As System.Object, e As System.EventArgs) Handles pb5V.Click
        iCodAtletaSelecionado = RetornaCodAtleta(False, LblV5.Text)
        Call MudaBackColor(pb5V)
    End Sub

    Private Sub pb6V_Click(sender As System.Object, e As System.EventArgs) Handles pb6V.Click
        iCodAtletaSelecionado = RetornaCodAtleta(False, LblV6.Text)
        Call MudaBackColor(pb6V)
    End Sub

    ''' <summary>
    ''' The home-side boxes repeat the visitor pattern, passing True to RetornaCodAtleta.
    ''' </summary>
    Private Sub pb1C_Click(sender As System.Object, e As System.EventArgs) Handles pb1C.Click
        iCodAtletaSelecionado = RetornaCodAtleta(True, LblC1.Text)
        Call MudaBackColor(pb1C)
    End Sub

    Private Sub pb2C_Click(sender As System.Object, e As System.EventArgs) Handles pb2C.Click
        iCodAtletaSelecionado = RetornaCodAtleta(True, LblC2.Text)
        Call MudaBackColor(pb2C)
    End Sub

    Private Sub pb3C_Click(sender As System.Object, e As System.EventArgs) Handles pb3C.Click
        iCodAtletaSelecionado = RetornaCodAtleta(True, LblC3.Text)
        Call MudaBackColor(pb3C)
    End Sub

    Private Sub pb4C_Click(sender As System.Object, e As System.EventArgs) Handles pb4C.Click
        iCodAtletaSelecionado = RetornaCodAtleta(True, LblC4.Text)
        Call MudaBackColor(pb4C)
    End Sub

    Private Sub pb5C_Click(sender As System.Object, e As System.EventArgs) Handles pb5C.Click
        iCodAtletaSelecionado = RetornaCodAtleta(True, LblC5.Text)
        Call MudaBackColor(pb5C)
    End Sub

    Private Sub pb6C_Click(sender As System.Object, e As System.EventArgs) Handles pb6C.Click
        iCodAtletaSelecionado = RetornaCodAtleta(True, LblC6.Text)
        Call MudaBackColor(pb6C)
    End Sub

#Region "Cronometro"
    ''' <summary>
    ''' Has a System.Timers signature and no Handles clause; each tick takes one off iTempoParada
    ''' and shows it as mm:ss.
    ''' </summary>
    Private Sub TimerJogo_Tick(source As Object, e As ElapsedEventArgs)
        Try

            If iTempoParada > 0 Then
                iTempoParada -= 1
                ' For example, 75 left becomes 74, giving minutos 1 and segundos 14, both padded
                ' to "01:14"; the padding checks the string length of each part.
                minutos = Math.Truncate(iTempoParada / 60)
                segundos = iTempoParada Mod 60
                UpdateLabelState(IIf((minutos.Length = 1), "0" & minutos, minutos) & ":" & IIf((segundos.Length = 1), "0" & segundos, segundos))

            Else
                ' Reached on the tick after the display has shown 00:00; the sound plays in the
                ' background so the message box appears without waiting for it.
                TimerJogo.Stop()
                iTempoParada = 0
                TimerJogo.Enabled = False
                My.Computer.Audio.Play(My.Resources.SomCronometro, AudioPlayMode.Background)
                MessageBox.Show("A contagem terminou.", "Fim de Contagem", MessageBoxButtons.OK)
            End If

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - TimerJogo_Tick - " & "linha: " & Erl())))
        End Try
    End Sub
#End Region

End Class
