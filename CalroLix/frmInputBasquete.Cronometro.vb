' Code-behind for the basketball input form's game clock and a few action buttons. btnStart_Click
' starts and stops Timer1 and locks the clock-adjust buttons while it runs. btnAddTempo_Click and
' btnRetTempo_Click move timeLeft by one second, redraw lblTempo and overwrite a per-game text
' file. Timer2_Tick counts total elapsed seconds into tempoCorrido and the hour, minute and second
' fields that btnStart_Click reads when stopping. The remaining handlers delete a team's latest
' timeout request, toggle row highlighting in dvgAcoes and open or save team fouls.
Imports GALRANIA.Dados
Imports System.Drawing.Printing
Imports System.Timers

Partial Public Class frmInputBasquete
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles the clock: the clock-adjust buttons are only usable while Timer1 is stopped. Focus
    ''' goes back to txtClick at the end so its key handler keeps getting keystrokes.
    ''' </summary>
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Try
            If Timer1.Enabled = False Then
                Timer1.Start()
                btnStart.Image = My.Resources.btn_stop
                btnAddTempo.Enabled = False
                btnRetTempo.Enabled = False
                btnAjustaTempo.Enabled = False
                ' Starting clears both stop stamps, so they only hold a value while the clock is
                ' stopped.
                tempoFaltas = String.Empty
                sTempoFaltas = String.Empty
            Else
                Timer1.Stop()
                btnStart.Image = My.Resources.btn_start
                btnAddTempo.Enabled = True
                btnRetTempo.Enabled = True
                btnAjustaTempo.Enabled = True
                ' Stop stamp built from today's date plus the running elapsed fields, each
                ' zero-padded to two digits. With horasCorridas 1, minutosCorridos 2 and
                ' segundosCorridos 5 the time part is "01:02:05".
                tempoFaltas = Format(Date.Today, "yyyy-MM-dd") & " " & IIf(horasCorridas.ToString.Length = 1, "0" & horasCorridas.ToString, horasCorridas) & ":" & IIf(minutosCorridos.ToString.Length = 1, "0" & minutosCorridos.ToString, minutosCorridos) & ":" & IIf(segundosCorridos.ToString.Length = 1, "0" & segundosCorridos.ToString, segundosCorridos)
                ' Wall-clock time of the stop, kept alongside the elapsed-time stamp.
                sTempoFaltas = Format(Date.Now, "yyyy-MM-dd HH:mm:ss")
            End If
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - btnStart_Click - linha: " & Erl())))
        End Try

        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Adds one second to the period clock, capped at the period limit or the overtime limit.
    ''' </summary>
    Private Sub btnAddTempo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTempo.Click
        Try
            ' A two-character period label selects the regular-period limit; any other length
            ' selects the overtime limit. Limits are in seconds, so 600 is reported as "10
            ' minutos".
            If btnPeriodoAtual1.Text.Length = 2 Then
                If timeLeft = __Parametros.iTempoPeriodo Then
                    MessageBox.Show("O tempo máximo é " & (__Parametros.iTempoPeriodo / 60).ToString & " minutos.", "Tempo máximo", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtClick.Focus()
                    Exit Sub
                End If
            Else
                If timeLeft = __Parametros.iTempoProrrogacao Then
                    MessageBox.Show("O tempo máximo é " & (__Parametros.iTempoProrrogacao / 60).ToString & " minutos.", "Tempo máximo", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtClick.Focus()
                    Exit Sub
                End If
            End If

            '' reconta
            timeLeft += 1
            ' Splits timeLeft into minutes and seconds, e.g. 125 gives 2 and 5, shown as "02:05".
            minutos = Math.Truncate(timeLeft / 60)
            segundos = timeLeft Mod 60
            lblTempo.Text = IIf(minutos.Length = 1, "0" & minutos, minutos) & ":" & IIf(segundos.Length = 1, "0" & segundos, segundos)

            ' When running from bin\Debug\, that folder part is replaced by the file name, so
            ' "C:\App\bin\Debug\" becomes "C:\App\Tempo_Jogo_<CodJogo>.txt", one level above bin.
            If InStr(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                filename = Replace(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Tempo_Jogo_" & __Parametros.CodJogo & ".txt")
            Else
                filename = System.AppDomain.CurrentDomain.BaseDirectory & "\Tempo_Jogo_" & __Parametros.CodJogo & ".txt"
            End If

            ' Overwrites the file with "period-secondsLeft-iNumEtapa" so the current clock state
            ' is kept outside the form.
            System.IO.File.WriteAllText(filename, btnPeriodoAtual1.Text & "-" & timeLeft & "-" & iNumEtapa)

            ' Records when the clock was last adjusted.
            sTempoFaltas = Format(Date.Now, "yyyy-MM-dd HH:mm:ss")

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - btnAddTempo_Click - linha: " & Erl())))
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Mirror of btnAddTempo_Click that takes one second off, with the same display update and file
    ''' write.
    ''' </summary>
    Private Sub btnRetTempo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetTempo.Click
        Try

            ' Stops at zero so timeLeft never goes negative through this button.
            If timeLeft = 0 Then
                MessageBox.Show("Tempo Esgotado.", "Tempo Esgotado", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtClick.Focus()
                Exit Sub
            End If

            '' reconta
            timeLeft -= 1
            minutos = Math.Truncate(timeLeft / 60)
            segundos = timeLeft Mod 60
            lblTempo.Text = IIf(minutos.Length = 1, "0" & minutos, minutos) & ":" & IIf(segundos.Length = 1, "0" & segundos, segundos)

            If InStr(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                filename = Replace(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Tempo_Jogo_" & __Parametros.CodJogo & ".txt")
            Else
                filename = System.AppDomain.CurrentDomain.BaseDirectory & "\Tempo_Jogo_" & __Parametros.CodJogo & ".txt"
            End If
            System.IO.File.WriteAllText(filename, btnPeriodoAtual1.Text & "-" & timeLeft & "-" & iNumEtapa)

            sTempoFaltas = Format(Date.Now, "yyyy-MM-dd HH:mm:ss")

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - btnRetTempo_Click - linha: " & Erl())))
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Keyboard shortcut for the hidden txtClick box, active only when usarCronometro is set.
    ''' </summary>
    Private Sub txtClick_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtClick.KeyDown
        If usarCronometro Then
            ' Key value 17 toggles the clock exactly as the start button does.
            If e.KeyValue = "17" Then ''Start / Stop
                btnStart_Click(Nothing, Nothing)

            End If
            ' Any typed text is discarded so the box stays empty.
            txtClick.Clear()
            txtClick.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Elapsed handler for a System.Timers timer: adds one second to tempoCorrido per tick and
    ''' rebuilds the hour, minute and second fields from it.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal source As Object, ByVal e As ElapsedEventArgs)
        Try
            tempoCorrido += 1
            '' reconta

            segundosCorridos = tempoCorrido Mod 60
            ' Worked example: tempoCorrido 3725 gives seconds 5, total minutes 62, hours 1 and
            ' minutes 2.
            minutosCorridos = tempoCorrido \ 60
            horasCorridas = minutosCorridos \ 60
            minutosCorridos = minutosCorridos Mod 60

            ' Same bin\Debug\ path rule as the period clock, but for the Tempo_Corrido file, which
            ' gets the total seconds written with FileMode.Create on every tick.
            If InStr(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                filename = Replace(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Tempo_Corrido_" & __Parametros.CodJogo & ".txt")
            Else
                filename = System.AppDomain.CurrentDomain.BaseDirectory & "\Tempo_Corrido_" & __Parametros.CodJogo & ".txt"
            End If
50:         GALRANIA.Tools.Properties.GravarTxt(tempoCorrido, filename, IO.FileMode.Create, Nothing)

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - Timer2_Tick - linha: " & Erl())))
        End Try
    End Sub

    ''' <summary>
    ''' Removes the most recent timeout request of the home team in this game, meaning the
    ''' latest by DATCTRINCLUSAO.
    ''' </summary>
    Private Sub BtnExcluirTempo1_Click(sender As System.Object, e As System.EventArgs) Handles BtnExcluirTempo1.Click
        ' The game record is loaded first so the filter uses its PKCODJOGO.
        Try
            Dim oPT As New csTitularpedidotempo
            Dim oPedidoTempo As New csPedidotempo
            Dim oJogo As New GALRANIA.Dados.csJogo
            oJogo.GetDetail(__Parametros.CodJogo)
            ' Deferred query over all timeout requests, newest first; each Count or
            ' pedidosTempo(0) call reruns it.
            Dim pedidosTempo = (From PT In oPedidoTempo.GetDetail(String.Empty)
                       Where PT.CODTIME = CodTimeA _
                   And PT.CODJOGO = oJogo.PKCODJOGO _
                       Order By PT.DATCTRINCLUSAO Descending Select PT.PKCODPEDIDOTEMPO)
            ' With no request, nothing is deleted and the counter is left unchanged.
            If pedidosTempo.Count > 0 Then
                ' Collects the titular rows that belong to the newest request. They are deleted
                ' before the request itself.
                Dim titulares = (From TPT In oPT.GetDetail(String.Empty) Where TPT.CODPEDIDOTEMPO = pedidosTempo(0) Select TPT.PKCODTITULARPEDIDOTEMPO)
                For Each int As Integer In titulares
                    With oPT
                        ' The same csTitularpedidotempo object is reused, so LimpaVar resets it
                        ' before each load.
                        .LimpaVar()
                        .GetDetail(int)
                        .DeleteRecord()
                        .Submit()
                        .LimpaVar()
                    End With
                Next

                With oPedidoTempo
                    ' The request is still present here, so pedidosTempo(0) still gives the same
                    ' key when it is reloaded and deleted.
                    .GetDetail(pedidosTempo(0))
                    .DeleteRecord()
                    .Submit()
                    .LimpaVar()
                End With

                ' The button text is converted to a number, reduced by 2 and written back.
                btnQtdPedidoTempoCasa.Text -= 2

                ' Refreshes the home team's timeout state through pedidoEquipe before the counter
                ' colour is reset to white.
                pedidoEquipe(__Parametros.CodEquipeA)
                btnQtdPedidoTempoCasa.ForeColor = Color.White

                MessageBox.Show("Pedido de tempo excluido com sucesso!", "Pedido Tempo", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else
                MessageBox.Show("Nenhum pedido de tempo foi registrado para esse período.", "Pedido Tempo", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - BtnExcluirTempo1_Click - linha: " & Erl())))
        End Try
    End Sub

    ''' <summary>
    ''' Same deletion as BtnExcluirTempo1_Click, applied to the visiting team (CodTimeB, CodEquipeB,
    ''' btnQtdPedidoTempoVisitante).
    ''' </summary>
    Private Sub BtnExcluirTempo2_Click(sender As System.Object, e As System.EventArgs) Handles BtnExcluirTempo2.Click
        Try
            Dim oPT As New csTitularpedidotempo
            Dim oPedidoTempo As New csPedidotempo
            Dim oJogo As New GALRANIA.Dados.csJogo
            oJogo.GetDetail(__Parametros.CodJogo)
            Dim pedidosTempo = (From PT In oPedidoTempo.GetDetail(String.Empty) _
                        Where PT.CODTIME = CodTimeB _
                    And PT.CODJOGO = oJogo.PKCODJOGO _
                        Order By PT.DATCTRINCLUSAO Descending Select PT.PKCODPEDIDOTEMPO)
            If pedidosTempo.Count > 0 Then
                Dim titulares = (From TPT In oPT.GetDetail(String.Empty) Where TPT.CODPEDIDOTEMPO = pedidosTempo(0) Select TPT.PKCODTITULARPEDIDOTEMPO)
                For Each int As Integer In titulares
                    With oPT
                        .LimpaVar()
                        .GetDetail(int)
                        .DeleteRecord()
                        .Submit()
                        .LimpaVar()
                    End With
                Next
                With oPedidoTempo
                    .GetDetail(pedidosTempo(0))
                    .DeleteRecord()
                    .Submit()
                    .LimpaVar()
                End With

                btnQtdPedidoTempoVisitante.Text -= 2

                pedidoEquipe(__Parametros.CodEquipeB)
                btnQtdPedidoTempoVisitante.ForeColor = Color.White

                MessageBox.Show("Pedido de tempo excluido com sucesso!", "Pedido Tempo", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else
                MessageBox.Show("Nenhum pedido de tempo foi registrado para esse período.", "Pedido Tempo", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - BtnExcluirTempo2_Click - linha: " & Erl())))
        End Try

    End Sub

    ''' <summary>
    ''' Double-clicking a data cell toggles the text colour of every cell in the selected rows
    ''' between red and black. Any colour other than red, including the default, becomes red.
    ''' </summary>
    Private Sub dvgAcoes_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvgAcoes.CellDoubleClick
        Try
            ' RowIndex -1 is the header row, which is ignored.
            If e.RowIndex > -1 Then
                For Each navel As Object In dvgAcoes.SelectedRows
                    For Col As Integer = 0 To dvgAcoes.ColumnCount - 1
                        If CType(navel.Cells(Col).Style.Forecolor, Color) = Color.Red Then
                            navel.Cells(Col).Style.Forecolor = Color.Black
                        Else
                            navel.Cells(Col).Style.Forecolor = Color.Red
                        End If
                    Next
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - dvgAcoes_CellDoubleClick - linha: " & Erl())))
        End Try
    End Sub

    ''' <summary>
    ''' Opens the team-foul choices: technical, bench and disqualifying buttons, each in 1, 2 and C
    ''' variants, while the value buttons are hidden.
    ''' </summary>
    Private Sub BtnAcao11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAcao11.Click
        Try
            ' Valid only when a team is selected and no athlete is selected.
            If CodTimeSelecionado <> 0 And CodAtletaSelecionado = 0 Then
                pnlFaltaTime.Visible = False
                pnlAcoes.Visible = True
                btnAcaoValor.Visible = False
                btnAcaoValor1.Visible = False
                btnAcaoValor2.Visible = False
                btnAcaoValor3.Visible = False
                btnAcaoValorC.Visible = False
                btnFaltaTecnicaC1.Visible = True
                btnFaltaTecnicaC2.Visible = True
                btnFaltaTecnicaCC.Visible = True
                btnFaltaBancoB2.Visible = True
                btnFaltaBancoB1.Visible = True
                btnFaltaBancoBC.Visible = True
                btnFaltaDesqualificanteD2.Visible = True
                btnFaltaDesqualificanteD1.Visible = True
                btnFaltaDesqualificanteDC.Visible = True

            Else
                MsgBox("É preciso selecionar um Time!")
            End If
            txtClick.Focus()
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - BtnAcao11_Click - linha: " & Erl())))
        End Try

    End Sub

    ''' <summary>
    ''' Saves a team foul of type "AJ" with zero or empty remaining arguments, but only while the
    ''' clock is stopped.
    ''' </summary>
    Private Sub BtnAcao12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAcao12.Click
        Try
            If Timer1.Enabled Then
                MessageBox.Show("O cronometro está rodando. Por favor, pare-o e execute a ação novamente", "Tempo rodando", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtClick.Focus()
                Exit Sub
            End If
            salvaFaltaTime("AJ", 0, 0, "", "", 0)
            txtClick.Focus()

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - BtnAcao11_Click - linha: " & Erl())))
        End Try

    End Sub

End Class
