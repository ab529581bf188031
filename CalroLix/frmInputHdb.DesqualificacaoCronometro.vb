' Event handlers for the match input form: disqualifying the selected athlete, nudging the period
' clock by one second, starting and stopping Timer1, deleting a recorded action from the grid,
' team timeouts, team selection, and the observation and protest dialogs. They share the form's
' state: the selected athlete and team codes, iTempo against iTempoTotal, Timer1, and the foul
' timer lists of both teams. Disqualification and action deletion refuse to run while Timer1 is
' enabled, and the one-second buttons are disabled while it runs. Every handler shows errors
' through TrataErro with its own name and Erl(), then gives focus back to txtClick.
Imports System.IO
Imports GALRANIA.Dados
Imports __CB = GALRANIA.Tools

Partial Public Class frmInputHdb
    Inherits System.Windows.Forms.Form

#Region "Esqueleto Cronometo"


#End Region

    ''' <summary>
    ''' Runs only with the clock stopped and an athlete selected (code above zero). It marks that
    ''' athlete's lineup row for this game as disqualified, records a disqualification action, and
    ''' refreshes the athlete and lineup displays. An athlete with no lineup row in this game leaves
    ''' ListEscalacao empty, so ListEscalacao(0) throws and the Catch shows the error.
    ''' </summary>
    Private Sub BtnDesqualificacao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDesqualificacao.Click
        Try
            If Timer1.Enabled Then
                MessageBox.Show("O cronometro está rodando. Por favor, pare-o e execute a ação novamente", "Tempo rodando", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtClick.Focus() : Exit Sub
            End If

            If iCodAtletaSelecionado > 0 Then

                Dim objEscalaco As New csEscalacaojogo

                ' The filter is built as text from the two integer codes, for example "cod_atleta
                ' = 12 and cod_jogo = 7".
                Dim ListEscalacao As List(Of csEscalacaojogoFields) = objEscalaco.GetDetail("cod_atleta = " & iCodAtletaSelecionado & _
                                                                                                " and cod_jogo = " & __Parametros.CodJogo)

                ' Both branches save the same lineup changes and insert the same action. They
                ' differ only in the fourth argument to AtualizaAtletas: False here, True when
                ' VerificaPunicao returns True.
                If Not VerificaPunicao(iCodAtletaSelecionado, True) Then
                    ' Reloads objEscalaco by the lineup key so Submit writes back that row.
                    ' INDRELATORIO is set only on Yes; on No it keeps the value just loaded.
                    objEscalaco.GetDetail(ListEscalacao(0).PKCODESCALACAOJOGO)
                    If (MessageBox.Show("Essa falta possui relatório?", "Relatório", MessageBoxButtons.YesNo, MessageBoxIcon.Question)) = DialogResult.Yes Then
                        objEscalaco.INDRELATORIO = True
                    End If
                    objEscalaco.INDDESQUALIFICADO = True
                    Call objEscalaco.Submit()


                    Dim objfundamento As New csFundamento
                    Dim objAtleta As New csEscalacaojogoFields
                    ' The action type is the first fundamento whose SGL_FUNDAMENTO starts with
                    ' "D". Indexing the query with (0) takes its first element.
                    Dim ft = (From F In objfundamento.GetDetail("SGL_FUNDAMENTO like 'D%'") Select F)

                    InserirAcao(ft(0).PKCODFUNDAMENTO, False)
                    AtualizaAtletas(iCodAtletaSelecionado, iCodTimeSelecionado, False, False)
                    AtualizaEscalacao(iCodAtletaSelecionado, False)

                Else
                    ' Same save and action insert as the other branch.
                    objEscalaco.GetDetail(ListEscalacao(0).PKCODESCALACAOJOGO)
                    If (MessageBox.Show("Essa falta possui relatório?", "Relatório", MessageBoxButtons.YesNo, MessageBoxIcon.Question)) = DialogResult.Yes Then
                        objEscalaco.INDRELATORIO = True
                    End If
                    objEscalaco.INDDESQUALIFICADO = True
                    Call objEscalaco.Submit()


                    Dim objfundamento As New csFundamento

                    Dim ft = (From F In objfundamento.GetDetail("SGL_FUNDAMENTO like 'D%'") Select F)

                    InserirAcao(ft(0).PKCODFUNDAMENTO, False)
                    AtualizaAtletas(iCodAtletaSelecionado, iCodTimeSelecionado, False, True)
                    AtualizaEscalacao(iCodAtletaSelecionado, False)

                End If


                ' Clears the grids once either branch has finished.
                limparGrids()

            Else
                MessageBox.Show("Você deve selecionar um atleta primeiro.", "Selecione o atleta!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MessageBox.Show(__CB.Properties.TrataErro(New Exception(ex.Message & " - BtnDesqualificacao.Click - linha: " & Erl())), "Desqualificar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Refreshes one athlete's display through AtualizaAtletas with both flags False. It takes the
    ''' athlete and team codes as extra parameters, so it is called directly rather than wired to a
    ''' timer event.
    ''' </summary>
    Private Sub Falta_Tick(ByVal sender As Object, ByVal iCodAtleta As Integer, ByVal iCodTime As Integer, ByVal e As System.Timers.ElapsedEventArgs)
        Try
            AtualizaAtletas(iCodAtleta, iCodTime, False, False)
        Catch ex As Exception
            MessageBox.Show(__CB.Properties.TrataErro(New Exception(ex.Message & " - Falta_Tick - linha: " & Erl())), "Tempo Tick", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one second to the stopped clock, capped at iTempoTotal. It redraws the label, saves the
    ''' clock to filename, and refreshes every athlete whose foul timer is active.
    ''' </summary>
    Private Sub btnAddTempo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTempo.Click
        Try
            If iTempo = iTempoTotal Then
                MessageBox.Show("Tempo máximo do periodo atingido.", "Tempo esgotado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtClick.Focus() : Exit Sub
            End If

            iTempo += 1

            ' minutos and segundos are used as text, so Length counts digits for zero padding.
            ' Example: iTempo 125 gives Truncate(125/60) = 2 and 125 Mod 60 = 5, shown as "02:05".
            minutos = Math.Truncate(iTempo / 60)
            segundos = iTempo Mod 60

            lblTempo.Text = IIf(minutos.Length = 1, "0" & minutos, minutos) _
                         & ":" & IIf(segundos.Length = 1, "0" & segundos, segundos)

            ' The file holds period text, elapsed seconds and stage joined by "-", for example
            ' "<period>-125-<stage>". It is rewritten on every change.
            File.WriteAllText(filename, btnPeriodoAtual.Text & "-" & iTempo & "-" & iNumEtapa)


            ' The loop variable overwrites this instance on each pass. Active timers in both team
            ' lists are refreshed with the third flag False, while btnRetTempo passes True.
            Dim ftimer As New csFaltaTimer
            For Each ftimer In timerFaltaTimeA
                If ftimer.bAtivo Then
                    AtualizaAtletas(ftimer.iCodAtleta, ftimer.iCodTime, False, False)
                End If
            Next
            For Each ftimer In timerFaltaTimeB
                If ftimer.bAtivo Then
                    AtualizaAtletas(ftimer.iCodAtleta, ftimer.iCodTime, False, False)
                End If
            Next

        Catch ex As Exception
            MessageBox.Show(__CB.Properties.TrataErro(New Exception(ex.Message & " - btnAddTempo.Click - linha: " & Erl())), "Adicionar Tempo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Mirror of btnAddTempo: it takes one second off, refuses at zero so iTempo never goes
    ''' negative, and refreshes active foul timers with the third flag True.
    ''' </summary>
    Private Sub btnRetTempo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetTempo.Click
        Try
            If iTempo = 0 Then
                MessageBox.Show("O relogio já está zerado.", "Tempo zerado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtClick.Focus() : Exit Sub
            End If

            iTempo -= 1

            minutos = Math.Truncate(iTempo / 60)
            segundos = iTempo Mod 60

            lblTempo.Text = IIf(minutos.Length = 1, "0" & minutos, minutos) _
                         & ":" & IIf(segundos.Length = 1, "0" & segundos, segundos)

            File.WriteAllText(filename, btnPeriodoAtual.Text & "-" & iTempo & "-" & iNumEtapa)


            Dim ftimer As New csFaltaTimer
            For Each ftimer In timerFaltaTimeA
                If ftimer.bAtivo Then
                    AtualizaAtletas(ftimer.iCodAtleta, ftimer.iCodTime, True, False)
                End If
            Next
            For Each ftimer In timerFaltaTimeB
                If ftimer.bAtivo Then
                    AtualizaAtletas(ftimer.iCodAtleta, ftimer.iCodTime, True, False)
                End If
            Next

        Catch ex As Exception
            MessageBox.Show(__CB.Properties.TrataErro(New Exception(ex.Message & " - btnRetTempo.Click - linha: " & Erl())), "Retirar Tempo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Toggles Timer1. While it runs, the button shows the stop image, the one-second buttons are
    ''' disabled, and mudancaCronometro gets False. Stopping reverses all three, so the clock can be
    ''' adjusted by hand only while stopped.
    ''' </summary>
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Try
            If Timer1.Enabled = False Then
                Timer1.Start()
                Me.btnStart.Image = My.Resources.btn_stop
                Me.btnAddTempo.Enabled = False
                Me.btnRetTempo.Enabled = False
                Me.mudancaCronometro(False)
            Else
                Timer1.Stop()
                Me.btnStart.Image = My.Resources.btn_start
                Me.btnAddTempo.Enabled = True
                Me.btnRetTempo.Enabled = True
                Me.mudancaCronometro(True)
            End If

        Catch ex As Exception
            MessageBox.Show(__CB.Properties.TrataErro(New Exception(ex.Message & " - btnStart.Click - linha: " & Erl())), "Cronometro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAcoes.CellContentClick
        Try
            ' A header click arrives with RowIndex -1 and is ignored. Column 3 is the delete
            ' column.
            If e.RowIndex = -1 Then Exit Sub
            If e.ColumnIndex = 3 Then
                ' Deletion needs the clock stopped and a Yes to the confirmation. Either refusal
                ' returns before anything is read or deleted.
                If Timer1.Enabled Then
                    MessageBox.Show("O cronometro está rodando. Por favor, pare-o e execute a ação novamente", "Tempo rodando", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtClick.Focus() : Exit Sub
                ElseIf MessageBox.Show("Deseja deletar esta ação?", "Deletando Ação", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    txtClick.Focus() : Exit Sub
                End If

                ' Column 1 of the current row holds the action code.
                Dim iCodAcao As Integer = dgvAcoes.CurrentRow.Cells(1).Value
                Dim objTime As New csTime
                Dim objAtleta As New csAtleta
                Dim objAcaojogo As New csAcaojogo

                ' Finds the team of the action being deleted through its athlete. The action's
                ' CODATLETA is matched to the athlete key, and the athlete's CODFILIADO is matched
                ' to the team's CODFILIADO. The lists are fetched with an empty filter.
                Dim list1 = objAcaojogo.GetDetail(String.Empty)
                Dim list2 = objAtleta.GetDetail(String.Empty)

                Dim Join1 = From AJ In list1 Join ATL In list2 On _
                            AJ.CODATLETA Equals ATL.PKCODATLETA Select AJ, ATL

                Dim list3 = objTime.GetDetail(String.Empty)

                Dim Join2 = From j In Join1 Join TI In list3 On _
                            j.ATL.CODFILIADO Equals TI.CODFILIADO Select j, TI

                ' Join3 is a deferred query. It runs only when indexed at the FaltasAcumulada
                ' call, after DeletarAcao, and it reads the lists already fetched above.
                Dim Join3 = From jt In Join2 Where jt.j.AJ.PKCODACAOJOGO = iCodAcao Select jt.TI.PKCODTIME

                DeletarAcao(iCodAcao)
                ' Reloads the actions grid, passing the index of the selected row.
                carregaAcao(dgvAcoes.SelectedRows(0).Index)

                ' Recomputes accumulated fouls for the action's team. The second argument is True
                ' exactly when that team is team A.
                FaltasAcumulada(Join3(0), IIf(Join3(0) = __Parametros.CodEquipeA, True, False))

            ElseIf e.ColumnIndex = 1 Then

            End If
        Catch ex As Exception
            MessageBox.Show(__CB.Properties.TrataErro(New Exception(ex.Message & " - DataGridView1_CellContentClick - linha: " & Erl())), "Invalid Grid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Opens the timeout dialog for team A with the stage, both scores, and the current and total
    ''' time, then calls PedidoTempo once the modal dialog closes. CInt throws if a score button
    ''' holds non-numeric text, and the Catch reports it.
    ''' </summary>
    Private Sub btnTotalPedidoTempoEquipeA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTotalPedidoTempoEquipeA.Click
        Try
            Dim frm As New frmPedidoTempo(Me, __Parametros.CodEquipeA, iNumEtapa, CInt(btnPontosEquipeA.Text), CInt(btnPontosEquipeB.Text), iTempo, iTempoTotal)
            frm.ShowDialog()
            frm.Dispose()

            PedidoTempo(__Parametros.CodEquipeA, True, False)

        Catch ex As Exception
            MessageBox.Show(__CB.Properties.TrataErro(New Exception(ex.Message & " - btnTotalPedidoTempoEquipeA_Click - linha: " & Erl())), "Não Inserido", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Same as the team A handler but for team B, passing False as PedidoTempo's second argument.
    ''' </summary>
    Private Sub btnTotalPedidoTempoEquipeB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTotalPedidoTempoEquipeB.Click
        Try
            Dim frm As New frmPedidoTempo(Me, __Parametros.CodEquipeB, iNumEtapa, CInt(btnPontosEquipeA.Text), CInt(btnPontosEquipeB.Text), iTempo, iTempoTotal)
            frm.ShowDialog()
            frm.Dispose()

            PedidoTempo(__Parametros.CodEquipeB, False, False)

        Catch ex As Exception
            MessageBox.Show(__CB.Properties.TrataErro(New Exception(ex.Message & " - btnTotalPedidoTempoEquipeB_Click - linha: " & Erl())), "Não Inserido", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Toggles the selection of team A. Clicking it while A is selected clears the selection to 0.
    ''' Selecting A resets team B's button image, so at most one team looks selected.
    ''' </summary>
    Private Sub btnEquipeCasa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEquipeCasa.Click
        Try
            If iCodTimeSelecionado = __Parametros.CodEquipeA Then
                Me.btnEquipeCasa.BackgroundImage = My.Resources.btn_equipe
                iCodTimeSelecionado = 0
            Else
                iCodTimeSelecionado = __Parametros.CodEquipeA

                Me.btnEquipeVisitante.BackgroundImage = My.Resources.btn_equipe
                Me.btnEquipeCasa.BackgroundImage = My.Resources.btn_equipe_mouseover
            End If

        Catch ex As Exception
            MessageBox.Show(__CB.Properties.TrataErro(New Exception(ex.Message & " - btnEquipeCasa_Click - linha: " & Erl())), "Selecionar Equipe A", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Mirror of btnEquipeCasa_Click for team B.
    ''' </summary>
    Private Sub btnEquipeVisitante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEquipeVisitante.Click
        Try
            If iCodTimeSelecionado = __Parametros.CodEquipeB Then
                Me.btnEquipeVisitante.BackgroundImage = My.Resources.btn_equipe
                iCodTimeSelecionado = 0
            Else
                iCodTimeSelecionado = __Parametros.CodEquipeB

                Me.btnEquipeCasa.BackgroundImage = My.Resources.btn_equipe
                Me.btnEquipeVisitante.BackgroundImage = My.Resources.btn_equipe_mouseover
            End If

        Catch ex As Exception
            MessageBox.Show(__CB.Properties.TrataErro(New Exception(ex.Message & " - btnEquipeVisitante_Click - linha: " & Erl())), "Selecionar Equipe B", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Shows the observation dialog modally and disposes it after it closes.
    ''' </summary>
    Private Sub btnObservacao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnObservacao.Click
        Try
            Dim frm As New frmObservacao
            frm.ShowDialog()
            frm.Dispose()

        Catch ex As Exception
            MessageBox.Show(__CB.Properties.TrataErro(New Exception(ex.Message & " - btnObservacao_Click - linha: " & Erl())), "Observação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Shows the protest dialog modally and disposes it after it closes.
    ''' </summary>
    Private Sub btnProtesto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProtesto.Click
        Try
            Dim frm As New frmProtestos
            frm.ShowDialog()
            frm.Dispose()

        Catch ex As Exception
            MessageBox.Show(__CB.Properties.TrataErro(New Exception(ex.Message & " - btnProtesto_Click - linha: " & Erl())), "Protesto", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Calls PedidoTempo for team A with the same first two arguments as the team A timeout button,
    ''' but with True as the third argument instead of False.
    ''' </summary>
    Private Sub BtnExcluirTempo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExcluirTempo1.Click
        Try
            PedidoTempo(__Parametros.CodEquipeA, True, True)

        Catch ex As Exception
            MessageBox.Show(__CB.Properties.TrataErro(New Exception(ex.Message & " - BtnExcluirTempo1_Click - linha: " & Erl())), "Deletar ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

End Class
