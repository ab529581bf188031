' Runs the live input screen of a handball match: the clock, period changes, closing the game, the
' seven-meter shootout, and buttons that open reports, fouls and athlete forms. Timer1_Tick
' advances the shared counter iTempo toward iTempoTotal, logs start and end-of-stage actions, and
' writes the clock state to a text file. btnPeriodoAtual_Click resets that counter to -1 and calls
' the tick once, so the display restarts at 00:00. The grid handlers store the selected team and
' athlete that the athlete button uses. Many handlers end by returning focus to txtClick so that a
' key pressed there can drive the clock.
Imports GALRANIA.Dados
Imports Microsoft.Reporting.WinForms
Imports CalroLix.MRelatoriosBasquete
Imports CalroLix.MGlobal
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports GALRANIA.Tools.Properties

Partial Public Class frmInputHdb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks PedidoTempo to remove team B's pending time request; success is reported whenever no
    ''' exception escapes.
    ''' </summary>
    Private Sub BtnExcluirTempo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExcluirTempo2.Click
        Try
            PedidoTempo(__Parametros.CodEquipeB, False, True)
            MessageBox.Show("Pedido excluido com sucesso.")
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - BtnExcluirTempo2_Click - linha: " & Erl())), "Protesto", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    Private Sub BtnNovoAtleta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNovoAtleta.Click
        Try
            ' iCodTimeSelecionado is filled only by the grid selection handlers, so 0 means no
            ' athlete row has been picked in either team grid.
            If iCodTimeSelecionado = 0 Or IsNothing(iCodTimeSelecionado) Then
                MessageBox.Show("Selecione um time primeiro.", "Inserir Atleta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' The dialog gets this form and the chosen team code, and is disposed right after it
            ' closes because ShowDialog does not release it.
            Dim fra As New frmInsereAtleta(Me, iCodTimeSelecionado)
            fra.ShowDialog()
            fra.Dispose()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnObservacao_Click - linha: " & Erl())), "Observação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    Private Sub btnVisualizarSumula_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisualizarSumula.Click
        Try
            ' The report opens only with the clock stopped; the user must stop Timer1 first.
            If Timer1.Enabled Then
                MessageBox.Show("O cronometro está rodando. Por favor, pare-o e execute a ação novamente", "Tempo rodando", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtClick.Focus()
                Exit Sub
            End If
            Dim obj As New frmRelSumulaHandebol
            obj.ShowDialog()
            obj.Dispose()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnVisualizarSumula_Click - linha: " & Erl())), "Sumula", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    Private Sub btnLanceALance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLanceALance.Click
        Try
            ' Same running-clock guard as the score sheet report.
            If Timer1.Enabled Then
                MessageBox.Show("O cronometro está rodando. Por favor, pare-o e execute a ação novamente", "Tempo rodando", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtClick.Focus()
                Exit Sub
            End If
            Dim obj As New frmRelLanceALance
            obj.ShowDialog()
            obj.Dispose()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnLanceALance_Click - linha: " & Erl())), "Lance", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    Private Sub btnFinalizarJogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalizarJogo.Click
        Try
            ' Finishing early is allowed only after the user confirms; once iTempo has reached
            ' iTempoTotal, no question is asked.
            If iTempo <> iTempoTotal Then
                If MessageBox.Show("O tempo de jogo ainda não acabou. Tem certeza que deseja finalizar o jogo?", "Tempo restante", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If

            ' Reloads the game record, stamps the end time and copies the scores shown on the two
            ' score buttons. CInt throws on non-numeric button text, which lands in the Catch and
            ' skips finalizarJogo.
            Dim csJogo As New csJogo
            With csJogo
                .GetDetail(__Parametros.CodJogo)
                .DATTERMINO = Date.Now
                .QTDPLACAREQUIPEA = CInt(btnPontosEquipeA.Text)
                .QTDPLACAREQUIPEB = CInt(btnPontosEquipeB.Text)
                .Submit()
            End With

            finalizarJogo()
            MessageBox.Show("Jogo finalizado com sucesso!", "Finalizado", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The containing form is told to reload through CarregarSistemas after the game is
            ' closed.
            Dim frm As frmPrincipalSistema = Me.ParentForm
            frm.CarregarSistemas()

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnFinalizarJogo_Click - linha: " & Erl())), "Finalizar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Advances the match clock by one second per call up to iTempoTotal. On the call after that,
    ''' it stops the timer and records the end of the stage. btnPeriodoAtual_Click also calls it
    ''' directly with Nothing arguments.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)
        Try
            If iTempo < iTempoTotal Then
                iTempo += 1
                ' minutos and segundos are used as text below; for iTempo = 75 they become "1" and
                ' "15", and the label reads "01:15".
                minutos = Math.Truncate(iTempo / 60)
                segundos = iTempo Mod 60
                UpdateLabelState(IIf(minutos.Length = 1, "0" + minutos, minutos) & ":" & IIf(segundos.Length = 1, "0" + segundos, segundos))
                ' The first counted second of a stage logs the "INICIO ETAPA" action for the
                ' current modality. After a period change, the direct call moves iTempo from -1 to
                ' 0, so this fires on the next real tick.
                If iTempo = 1 Then
                    Dim AcaoJogo As New csAcaoJogo
                    Dim FundamentoAcao As New csFundamento
                    Dim itens As IEnumerable(Of Integer)
                    itens = (From FU In FundamentoAcao.GetDetail(String.Empty) _
                             Where FU.INDPONTO = False And FU.INDFALTA = False And
                             FU.CODMODALIDADEESPORTIVA = __Parametros.CodModalidade And
                             FU.NOMFUNDAMENTO = "INICIO ETAPA").Select(Function(FU) FU.PKCODFUNDAMENTO)
                    InserirAcao(itens(0), True)
                End If
            Else
                ' Reached once iTempo equals iTempoTotal: the timer stops, the clock and buttons
                ' switch to their stopped state, and a "FIM ETAPA" action is inserted. iTempo is
                ' not advanced here, so btnPeriodoAtual_Click and btnFinalizarJogo_Click now see
                ' the period as complete.
                Timer1.Stop()
                mudancaCronometro(True)
                UpdateButtonState(False)
                Dim AcaoJogo As New csAcaoJogo
                Dim FundamentoAcao As New csFundamento
                Dim itens As IEnumerable(Of Integer)
                itens = (From FU In FundamentoAcao.GetDetail(String.Empty) _
                         Where FU.INDPONTO = False And FU.INDFALTA = False And FU.CODMODALIDADEESPORTIVA = __Parametros.CodModalidade And
                         FU.NOMFUNDAMENTO = "FIM ETAPA").Select(Function(FU) FU.PKCODFUNDAMENTO)
                InserirAcao(itens(0), True)
            End If

            ' When run from a bin\Debug folder, the file goes into the folder that contains bin
            ' instead of beside the executable. The name carries the game code, e.g.
            ' Tempo_Jogo_15.txt for game 15.
            If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                filename = Replace(AppDomain.CurrentDomain.BaseDirectory(), "\bin\Debug\", "\Tempo_Jogo_" & __Parametros.CodJogo & ".txt")
            Else
                filename = AppDomain.CurrentDomain.BaseDirectory() & "\Tempo_Jogo_" & __Parametros.CodJogo & ".txt"
            End If
            Dim file As New System.IO.FileInfo(filename)

            ' The file is written only when IsFileOpen reports it free, so a skipped write leaves
            ' the previous content. The content is the period text, second count and stage number
            ' joined by dashes, e.g. "P2-300-2".
            If Not (IsFileOpen(file)) Then
100:                System.IO.File.WriteAllText(filename, btnPeriodoAtual.Text & "-" & iTempo & "-" & iNumEtapa)
            End If
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - Timer1_Tick - linha: " & Erl())))
        End Try
    End Sub

    Private Sub DtgTimeA_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtgTimeA.SelectionChanged
        Try
            ' Selection changes raised while bMontaTela is True are ignored.
            If bMontaTela = False Then
                ' Only a single selected row counts: the athlete code is read from its first cell,
                ' and team A becomes the selected team.
                If DtgTimeA.SelectedRows.Count = 1 Then
                    iCodAtletaSelecionado = DtgTimeA.SelectedRows.Item(0).Cells.Item(0).Value
                    iCodTimeSelecionado = __Parametros.CodEquipeA
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - DtgTimeA_SelectionChanged - linha: " & Erl())), "Grid Atletas A", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    Private Sub DtgTimeB_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtgTimeB.SelectionChanged
        Try
            ' Same as the team A grid, but it stores team B's code and has no bMontaTela check.
            If DtgTimeB.SelectedRows.Count = 1 Then
                iCodAtletaSelecionado = DtgTimeB.SelectedRows.Item(0).Cells.Item(0).Value
                iCodTimeSelecionado = __Parametros.CodEquipeB
            End If
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - DtgTimeB_SelectionChanged - linha: " & Erl())), "Grid Atletas B", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    Private Sub txtClick_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtClick.KeyDown
        Try
            ' A key whose KeyValue is 17 calls btnStart_Click. Any typed text is cleared so the
            ' box stays empty.
            If e.KeyValue = "17" Then
                btnStart_Click(Nothing, Nothing)
            End If
            txtClick.Clear()
            txtClick.Focus()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - txtClick_KeyDown - linha: " & Erl())), "TxtClick", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub dgvAcoes_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAcoes.CellDoubleClick
        Try
            ' Double clicking flips the text color of every cell in each selected row between red
            ' and black; a cell with any other color becomes red.
            For Each row In dgvAcoes.SelectedRows
                For i As Integer = 0 To dgvAcoes.ColumnCount - 1
                    If row.Cells(i).Style.Forecolor = Color.Red Then
                        row.Cells(i).Style.Forecolor = Color.Black
                    Else
                        row.Cells(i).Style.Forecolor = Color.Red
                    End If

                Next
            Next
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - dvgAcoes_CellDoubleClick - linha: " & Erl())))
        End Try
    End Sub

    Private Sub btnFaltas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaltas.Click
        Try
            ' The fouls dialog opens modally and is disposed after it closes.
            Dim frm As New frmFaltasHandebol
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnProtesto_Click - linha: " & Erl())), "Protesto", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    Private Sub btnPeriodoAtual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeriodoAtual.Click
        Try
            ' A new stage can start only once the current one has run to iTempoTotal.
            If iTempo <> iTempoTotal Then
                MessageBox.Show("O tempo do periodo ainda não acabou.", "Tempo", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim CompeticaoCar As New csCompeticao
            Dim JogoAtual As New csJogo
            JogoAtual.GetDetail(__Parametros.CodJogo)
            CompeticaoCar.GetDetail(JogoAtual.CODCOMPETICAO)
            Dim Periodo As String = btnPeriodoAtual.Text
            ' iNumEtapa is advanced first and rolled back on every refusal below, so it counts
            ' only stages actually started.
            iNumEtapa += 1
            ' With QTDPERIODOS = 2 and QTDPRORROGACAO = 2, stage 3 is allowed only with a tied
            ' score and is labeled "E1". Stage 4 becomes "E2" without a tie check, and stage 5 is
            ' refused. Regular stages are labeled "P1", "P2" and use iTempoPeriodo.
            If CompeticaoCar.QTDPRORROGACAO > 0 Then
                If iNumEtapa > CompeticaoCar.QTDPERIODOS Then
                    If iNumEtapa = (CompeticaoCar.QTDPERIODOS + 1) Then
                        ' The tie is checked by comparing the texts of the two score buttons.
                        If btnPontosEquipeA.Text = btnPontosEquipeB.Text Then
                            btnPeriodoAtual.Text = "E" & iNumEtapa - CompeticaoCar.QTDPERIODOS
                            iTempoTotal = __Parametros.iTempoProrrogacao
                            iTempo = -1
                        Else
                            MessageBox.Show("O jogo não está empatado. Logo, não é possível ir para a prorrogação.", "Terminado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            iNumEtapa -= 1
                            Exit Sub
                        End If
                    Else
                        If iNumEtapa > (CompeticaoCar.QTDPERIODOS + CompeticaoCar.QTDPRORROGACAO) Then
                            ' The wording names a seven-meter shootout when CodModalidade is 2 and
                            ' penalties otherwise.
                            MessageBox.Show("A prorrogação já foi jogada. Caso o jogo esteja empatado, deve-se realizar a disputa de " & IIf(__Parametros.CodModalidade = 2, "sete metros.", "pênaltis."), "Pênaltis", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            iNumEtapa -= 1
                            Exit Sub
                        Else
                            btnPeriodoAtual.Text = "E" & iNumEtapa - CompeticaoCar.QTDPERIODOS
                            iTempoTotal = __Parametros.iTempoProrrogacao
                            iTempo = -1
                        End If
                    End If
                Else
                    btnPeriodoAtual.Text = "P" & iNumEtapa
                    iTempoTotal = __Parametros.iTempoPeriodo
                    iTempo = -1
                End If
            Else
                ' Without extra time, any stage past QTDPERIODOS is refused and the counter is
                ' restored.
                If iNumEtapa > CompeticaoCar.QTDPERIODOS Then
                    MessageBox.Show("Não há prorrogação para esse campeonato. Caso o jogo esteja empatado, deve-se realizar a disputa de " & IIf(__Parametros.CodModalidade = 2, "sete metros.", "pênaltis."), "Pênaltis", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    iNumEtapa -= 1
                    Exit Sub
                Else
                    btnPeriodoAtual.Text = "P" & iNumEtapa
                    iTempoTotal = __Parametros.iTempoPeriodo
                    iTempo = -1
                End If
            End If
            ' iTempo was set to -1, so this direct call moves it to 0, shows 00:00 and writes the
            ' file without logging the start action.
            Timer1_Tick(Nothing, Nothing)

            ' The clock controls are enabled again for the new stage.
            btnStart.Enabled = True
            btnAddTempo.Enabled = True
            btnRetTempo.Enabled = True
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnPeriodoAtual_Click - linha: " & Erl())), "Troca Periodo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BtnDisputa7Metros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDisputa7Metros.Click
        Try
            ' The button text selects the mode: "Disputa 7 Metros" opens the shootout and
            ' "Relatório da Disputa de 7 Metros" opens its report. Any other text does nothing.
            If BtnDisputa7Metros.Text = "Disputa 7 Metros" Then
                Dim CompeticaoCar As New csCompeticao
                Dim JogoAtual As New csJogo
                JogoAtual.GetDetail(__Parametros.CodJogo)
                CompeticaoCar.GetDetail(JogoAtual.CODCOMPETICAO)
                ' The shootout opens only in the last possible stage (regular periods plus all
                ' extra periods), with the clock run out and the scores tied. For 2 periods and 2
                ' extra periods, iNumEtapa must be 4.
                If iNumEtapa = (CompeticaoCar.QTDPRORROGACAO + CompeticaoCar.QTDPERIODOS) And btnPontosEquipeA.Text = btnPontosEquipeB.Text And iTempo = iTempoTotal Then
                    Dim obj As New frmSeteMetros(Me)
                    obj.ShowDialog()
                    obj.Dispose()
                Else
                    MessageBox.Show("Só é possível fazer a disputa de 7 metros ao final da última etapa, com o jogo empatado.")
                End If
            ElseIf BtnDisputa7Metros.Text = "Relatório da Disputa de 7 Metros" Then
                ' The report is shown non-modally and is not disposed here.
                Dim obj As New frmRelSeteMetros
                obj.Show()
            End If
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnDisputa7Metros_Click - linha: " & Erl())), "Protesto", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#Region "Disputa de 7 metros"

    ''' <summary>
    ''' Ends the match through the same path as the finish button, then disposes and closes the
    ''' given shootout form.
    ''' </summary>
    Sub FechaDisputa(ByVal frmDS As frmSeteMetros)
        btnFinalizarJogo_Click(Nothing, Nothing)
        frmDS.Dispose()
        frmDS.Close()
    End Sub

#End Region

End Class
