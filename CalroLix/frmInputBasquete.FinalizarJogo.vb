' Starts and finishes a basketball game on the input form, and handles the action grid, the report
' buttons and the countdown clock. The caption of the start/finish button decides what a click
' does: start the game, or run the checks for finishing it and then close it. Deleting a
' substitution from the grid goes through DeletaSubstituicao, which refuses when later events
' involve either player and otherwise restores the lineup. Timer1_Tick counts the period down,
' updates the label through the thread-marshalling helpers, and keeps rewriting the per-game time
' file that the start path first creates.
Imports GALRANIA
Imports System.IO
Imports CalroLix.FuncoesPublicas

Partial Public Class frmInputBasquete
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A two-state handler: the "Iniciar jogo" caption starts the game, and any other caption runs
    ''' the finish checks. Most branches end with Exit Try, which jumps past End Try, so the
    ''' txtClick.Focus near the end of the Try block only runs on paths that don't exit early. That
    ''' is why each exiting branch calls txtClick.Focus itself.
    ''' </summary>
    Private Sub btnFinalizarJogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalizarJogo.Click
        Try

            Dim sLocalEvento As String = String.Empty
            ' When running from a bin\Debug folder, that segment is swapped for the file name, so
            ' the log lands in the project folder. For example, ...\Proj\bin\Debug\ becomes
            ' ...\Proj\Log_Jogo.xml. Otherwise the file sits next to the executable.
            If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                sLocalEvento = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Log_Jogo.xml")
            Else
                sLocalEvento = AppDomain.CurrentDomain.BaseDirectory & "Log_Jogo.xml"
            End If

            Dim oAcao As New GALRANIA.Dados.csAcaojogo()
            Dim oTime As New Dados.csTime()
            Dim oJogo As New GALRANIA.Dados.csJogo
            ' The game record loaded here is read again later for the tie check, so the scores
            ' compared there are the ones loaded when this click started.
            oJogo.GetDetail(__Parametros.CodJogo)
            ' Loads both teams with one IN filter. The order of the returned rows is not assumed.
            Dim lTime = oTime.GetDetail("cod_time in(" & __Parametros.CodEquipeA & "," & __Parametros.CodEquipeB & ")")

            Dim lTimes = From TI In lTime Select TI.PKCODTIME, TI.NOMTIME
            Dim N_A As String = String.Empty, N_B As String = String.Empty
            ' Maps the names to sides by comparing the first row's key with team A's code. Both
            ' rows must exist: with fewer than two, the index access throws and the outer Catch
            ' shows the error.
            If lTimes(0).PKCODTIME = __Parametros.CodEquipeA Then
                N_A = lTimes(0).NOMTIME
                N_B = lTimes(1).NOMTIME
            Else
                N_A = lTimes(1).NOMTIME
                N_B = lTimes(0).NOMTIME
            End If

            If btnFinalizarJogo.Text = "Iniciar jogo" Then

                ' The start date stored comes from the local clock, so the user is asked to
                ' confirm it before anything is written.
                If MessageBox.Show("A data do seu computador é : " & CStr(Date.Now) & ". Essa será a data de inicio do jogo. Isso está correto?", "Confirmação", _
                                                MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    With oJogo
                        ' The game is reloaded before it is flagged as started and dated, so the
                        ' Submit works on fresh data rather than on the copy loaded at the top.
                        .GetDetail(__Parametros.CodJogo)
                        .INDJOGOINICIADO = True
                        .DATJOGO = Date.Now
                        .Submit()
                    End With

                    'COMEÇO DO JOGO
                    File.AppendAllText(sLocalEvento, "<inicio><cod_jogo>" & __Parametros.CodJogo & "</cod_jogo><data_hora>" & Format(Date.Now, "dd-MM-yyyy HH:mm:ss") & _
                                       "</data_hora><time_a>" & N_A & "</time_a><time_b>" & N_B & "</time_b></inicio>" & vbNewLine)

                    ' Produces the export for the start event after the database and the local log
                    ' are updated.
                    Call FuncoesPublicas.GerarXML(__Parametros.CodJogo, "InicioJogo")

                    ' Changing the caption flips this button into finish mode for the next click.
                    ' The action, timeout, substitution, foul and period buttons become usable,
                    ' while protest and observation stay off until the game ends.
                    btnFinalizarJogo.Text = "Finalizar Jogo"
                    btnFinalizarJogo.Enabled = True
                    btnAcao1.Enabled = True
                    btnAcao2.Enabled = True
                    btnAcao3.Enabled = True
                    btnAcao4.Enabled = True
                    btnAcao5.Enabled = True
                    btnAcao6.Enabled = True
                    btnAcao7.Enabled = True
                    BtnAcao8.Enabled = True
                    btnAcao10.Enabled = True
                    btnTotalPedidoTempoEquipeA.Enabled = True
                    btnTotalPedidoTempoEquipeB.Enabled = True
                    btnSubstituicao.Enabled = True
                    btnFaltas.Enabled = True

                    btnProximoPeriodo.Enabled = True
                    btnRetornarPeriodo.Enabled = True
                    btnProtesto.Enabled = False
                    btnObservacao.Enabled = False

                    btnStart.Enabled = True
                    usarCronometro = True

                    pnlCronometro.Visible = True

                    ' timeLeft is in seconds, and the label shows whole minutes. For example, a
                    ' period of 600 seconds displays "10".
                    timeLeft = __Parametros.iTempoPeriodo

                    lblTempo.Text = (__Parametros.iTempoPeriodo / 60).ToString

                    btnStart.Enabled = True

                    ' Builds the per-game time-file path with the same bin\Debug rule as the log.
                    ' The path is stored in the shared filename field, which Timer1_Tick also
                    ' rebuilds and rewrites.
                    If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                        filename = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Tempo_Jogo_" & __Parametros.CodJogo & ".txt")
                    Else
                        filename = AppDomain.CurrentDomain.BaseDirectory & "\Tempo_Jogo_" & __Parametros.CodJogo & ".txt"
                    End If

                    'filename <- variável global
                    File.WriteAllText(filename, btnPeriodoAtual1.Text & "-" & timeLeft & "-1")

                    ' Timer2 is stopped again in every path that finishes the game.
                    Timer2.Start()

                    txtClick.Focus()
                    Exit Try
                Else
                    ' Declining the date prompt leaves the game unstarted and the caption
                    ' unchanged, so the next click asks again.
                    MessageBox.Show("Por favor, Atualize a hora do seu computador antes de iniciar o jogo.", "Atualizar Hora", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Try
                End If

            Else
                'Validação se o jogo já terminou
                Dim iIndAcaoSIM As Integer = ObterUltimaEtapaJogo(__Parametros.CodJogo)
                ' When the last recorded stage is below 4, finishing needs the user to declare a
                ' special situation. An observation is taken first, and indSituacaoEspecial is set
                ' so the validation dialog opens after closing.
                If iIndAcaoSIM < 4 Then 'Se o jogo não tem nem um tempo
                    If MessageBox.Show("O tempo do jogo ainda não se encerrou, exista uma situação especial que force o encerramento do jogo?", "Jogo não acabado", _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                        Using Fomrulario As New frmObservacao()
                            Fomrulario.ShowDialog()
                        End Using
                        indSituacaoEspecial = True
                        ' Passes the next stage number to RegistraSaidaTitularesEtapa, then
                        ' restores iNumEtapa so the form's current stage stays unchanged.
                        iNumEtapa += 1

                        RegistraSaidaTitularesEtapa(iNumEtapa)

                        iNumEtapa -= 1
                        Timer2.Stop()
                        ' Disabling this button also marks the game as closed: the grid delete
                        ' handler refuses changes while it is disabled.
                        btnFinalizarJogo.Enabled = False
                        btnSubstituicao.Enabled = False
                        With oJogo
                            ' The game is reloaded before DATTERMINO is set, so the end date is
                            ' submitted on fresh data.
                            .GetDetail(__Parametros.CodJogo)
                            .DATTERMINO = Date.Now
                            .Submit()
                        End With
                        File.AppendAllText(sLocalEvento, "<termino><cod_jogo>" & __Parametros.CodJogo & "</cod_jogo><data_hora>" & Format(Date.Now, "dd-MM-yyyy HH:mm:ss") & _
                                   "</data_hora><time_a>" & N_A & "</time_a><time_b>" & N_B & "</time_b></termino>" & vbNewLine)

                        Call FuncoesPublicas.GerarXML(__Parametros.CodJogo, "FimJogo")

                        btnProtesto.Enabled = True
                        btnObservacao.Enabled = True

                        ' Requires this form to be hosted by a frmPrincipalSistema so the main
                        ' system list can be refreshed. With any other parent, the conversion or
                        ' the call fails and the outer Catch reports it.
                        Dim oPrincipal As frmPrincipalSistema = Me.ParentForm
                        oPrincipal.CarregarSistemas()

                        ' FinalizarJogo runs only after the end date, the log entry and the export
                        ' are written.
                        FinalizarJogo()

                        ''Verificar se foi escolhido modo de guardar ação sem validação
                        If (indSituacaoEspecial = True) Then
                            Using VfrmValidacao As New frmValidacao()
                                VfrmValidacao.ShowDialog()
                            End Using
                        End If
                        txtClick.Focus()
                        Exit Try
                    Else
                        Exit Try
                    End If
                Else
                    ' An Integer used as a condition is true when it is nonzero. So this branch
                    ' runs while seconds remain on the clock and asks for a special situation,
                    ' just like the early-stage branch.
                    If (timeLeft) Then
                        If MessageBox.Show("O tempo do jogo ainda não se encerrou, exista uma situação especial que force o encerramento do jogo?", "Jogo não acabado", _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                            Using Fomrulario As New frmObservacao()
                                Fomrulario.ShowDialog()
                            End Using
                            indSituacaoEspecial = True
                            iNumEtapa += 1

                            RegistraSaidaTitularesEtapa(iNumEtapa)

                            iNumEtapa -= 1
                            Timer2.Stop()
                            btnFinalizarJogo.Enabled = False
                            btnSubstituicao.Enabled = False
                            With oJogo
                                .GetDetail(__Parametros.CodJogo)
                                .DATTERMINO = Date.Now
                                .Submit()
                            End With
                            File.AppendAllText(sLocalEvento, "<termino><cod_jogo>" & __Parametros.CodJogo & "</cod_jogo><data_hora>" & Format(Date.Now, "dd-MM-yyyy HH:mm:ss") & _
                                       "</data_hora><time_a>" & N_A & "</time_a><time_b>" & N_B & "</time_b></termino>" & vbNewLine)

                            Call FuncoesPublicas.GerarXML(__Parametros.CodJogo, "FimJogo")

                            btnProtesto.Enabled = True
                            btnObservacao.Enabled = True

                            Dim oPrincipal As frmPrincipalSistema = Me.ParentForm
                            oPrincipal.CarregarSistemas()

                            FinalizarJogo()

                            ''Verificar se foi escolhido modo de guardar ação sem validação
                            If (indSituacaoEspecial = True) Then
                                Using VfrmValidacao As New frmValidacao()
                                    VfrmValidacao.ShowDialog()
                                End Using
                            End If
                            txtClick.Focus()
                            Exit Try
                        Else
                            Exit Try
                        End If
                    Else
                        ' A tie is not an error. The user may finish a drawn game, and answering
                        ' No leaves the game open.
                        If (oJogo.QTDPLACAREQUIPEA = oJogo.QTDPLACAREQUIPEB) Then
                            If MessageBox.Show("O jogo está empatado. Deseja finalizá-lo empatado?", "Empate", _
                             MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                                txtClick.Focus()
                                Exit Sub
                            End If
                        End If

                        ' Cancel aborts, Yes goes to the protest flow, and No closes the game
                        ' right here.
                        Dim OResposta As DialogResult = MessageBox.Show("Alguma equipe deseja fazer protesto?", "Protesto?", _
                                               MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                        ' Comparing a DialogResult with vbCancel or vbYes works because
                        ' MsgBoxResult and DialogResult use the same numeric values.
                        If OResposta = vbCancel Then
                            txtClick.Focus()
                            Exit Sub
                        ElseIf OResposta = vbYes Then
                            ' The protest path only opens the protest handler. No end date, log
                            ' entry or export is written in this branch.
                            btnProtesto_Click(Nothing, Nothing)
                        Else
                            ' The normal close does not ask for an observation. The validation
                            ' dialog below opens only if indSituacaoEspecial was already set
                            ' earlier.
                            iNumEtapa += 1

                            RegistraSaidaTitularesEtapa(iNumEtapa)

                            iNumEtapa -= 1
                            Timer2.Stop()
                            btnFinalizarJogo.Enabled = False
                            btnSubstituicao.Enabled = False
                            With oJogo
                                .GetDetail(__Parametros.CodJogo)
                                .DATTERMINO = Date.Now
                                .Submit()
                            End With
                            File.AppendAllText(sLocalEvento, "<termino><cod_jogo>" & __Parametros.CodJogo & "</cod_jogo><data_hora>" & Format(Date.Now, "dd-MM-yyyy HH:mm:ss") & _
                                       "</data_hora><time_a>" & N_A & "</time_a><time_b>" & N_B & "</time_b></termino>" & vbNewLine)

                            Call FuncoesPublicas.GerarXML(__Parametros.CodJogo, "FimJogo")

                            btnProtesto.Enabled = True
                            btnObservacao.Enabled = True


                            Dim oPrincipal As frmPrincipalSistema = Me.ParentForm
                            oPrincipal.CarregarSistemas()

                            FinalizarJogo()

                            ''Verificar se foi escolhido modo de guardar ação sem validação
                            If (indSituacaoEspecial = True) Then
                                Using VfrmValidacao As New frmValidacao()
                                    VfrmValidacao.ShowDialog()
                                End Using
                            End If
                        End If
                    End If

                End If

            End If

            txtClick.Focus()

        Catch ex As Exception
            ' Any failure in the start or finish flow, including database, file or export errors,
            ' ends with this message. Steps that completed before the failure are not rolled back.
            MessageBox.Show("Erro ao iniciar/finalizar o jogo." & vbCrLf & ex.Message.ToString, "Erro Jogo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Returns False without changing anything when later events involve the substitution's
    ''' players. Otherwise it swaps the starter flags back and deletes the record, then returns
    ''' True. Failures are rethrown wrapped by TrataErro.
    ''' </summary>
    Private Function DeletaSubstituicao(ByVal iCodSubstituicao As Integer) As Boolean
        Try
            Dim oEscalacao As New GALRANIA.Dados.csEscalacaojogo()
            Dim oSubst As New Dados.csSubstituicao
            Dim oAcao As New Dados.csAcaojogo
            Dim oSubstituicao As New GALRANIA.Dados.csSubstituicao()
            oSubstituicao.GetDetail(iCodSubstituicao)
            ' Blocks deletion when any action of either player of this substitution was recorded
            ' after it. All actions are loaded and then filtered in memory.
            Dim ostjj = From AJ In oAcao.GetDetail(String.Empty) Where (AJ.CODATLETA = oSubstituicao.CODATLETAENTRADA Or AJ.CODATLETA = oSubstituicao.CODATLETASAIDA) And AJ.DATCTRINCLUSAO > oSubstituicao.DATCTRINCLUSAO Select AJ.PKCODACAOJOGO
            If ostjj.Count > 0 Then Return False
            ' Blocks deletion when either player of this substitution appears as the entering
            ' player of a later substitution.
            Dim osubstt = From S In oSubst.GetDetail(String.Empty) Where (S.CODATLETAENTRADA = oSubstituicao.CODATLETAENTRADA Or S.CODATLETAENTRADA = oSubstituicao.CODATLETASAIDA) And S.PKCODSUBSTITUICAO > iCodSubstituicao Select S.PKCODSUBSTITUICAO
            If osubstt.Count > 0 Then Return False


            ' Only the first lineup row for the entering athlete in the current game is updated.
            ' The entering athlete is marked as no longer a starter.
            Dim RetEscalacao As List(Of Dados.csEscalacaojogoFields) = oEscalacao.GetDetail("COD_ATLETA = " & oSubstituicao.CODATLETAENTRADA & " and COD_JOGO = " & __Parametros.CodJogo)

            If RetEscalacao.Count > 0 Then
                With oEscalacao
                    .GetDetail(RetEscalacao.Item(0).PKCODESCALACAOJOGO)
                    ' For an Integer key, comparing with Nothing means comparing with 0. So the
                    ' update is skipped when the reload found no record.
                    If (.PKCODESCALACAOJOGO <> Nothing) Then
                        .INDTITULAR = False
                        .Submit()
                    End If
                End With
            End If

            ' The athlete who left is made a starter again, which undoes the lineup effect of the
            ' substitution.
            RetEscalacao = oEscalacao.GetDetail("COD_ATLETA = " & oSubstituicao.CODATLETASAIDA & " and COD_JOGO = " & __Parametros.CodJogo)
            If RetEscalacao.Count > 0 Then
                With oEscalacao
                    .GetDetail(RetEscalacao.Item(0).PKCODESCALACAOJOGO)
                    If (.PKCODESCALACAOJOGO <> Nothing) Then
                        .INDTITULAR = True
                        .Submit()
                    End If
                End With
            End If
            ' The substitution is removed only after both lineup updates are submitted.
            oSubstituicao.DeleteRecord()
            oSubstituicao.Submit()
            Return True
        Catch ex As Exception
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " DeletaSubstituicao() - linha: " & Erl)))
        End Try
    End Function

    ''' <summary>
    ''' Reacts only to the delete-button column on data rows; a RowIndex of -1 is the header. After
    ''' deleting, the grid is reloaded for the current stage.
    ''' </summary>
    Private Sub dvgAcoes_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvgAcoes.CellContentClick
        Try
            If e.RowIndex > -1 Then
                If e.ColumnIndex = btnDeletarAcao.Index Then
                    ' A disabled finish button means the game was closed, so edits are refused.
                    If Not btnFinalizarJogo.Enabled Then
                        MessageBox.Show("Você não pode alterar os dados após o termino do jogo!", "Jogo encerrado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    If dvgAcoes.CurrentRow.Cells("Nom_Fundamento").Value = "SUBSTITUIÇÃO" Then
                        Dim oSubst As New GALRANIA.Dados.csSubstituicao
                        Dim oEscalacao As New GALRANIA.Dados.csEscalacaojogo
                        ' For substitution rows, the grid's cod_acao_jogo value is used as the
                        ' substitution key.
                        oSubst.GetDetail(dvgAcoes.CurrentRow.Cells("cod_acao_jogo").Value)
                        If oSubst.PKCODSUBSTITUICAO <> Nothing Then
                            Dim RetEscalacao As List(Of Dados.csEscalacaojogoFields) = oEscalacao.GetDetail("COD_JOGO = " & __Parametros.CodJogo & " and COD_ATLETA = " & _
                                                                                                              oSubst.CODATLETASAIDA)
                            If RetEscalacao.Count > 0 Then
                                With oEscalacao
                                    .GetDetail(RetEscalacao.Item(0).PKCODESCALACAOJOGO)
                                    If (.PKCODESCALACAOJOGO <> Nothing) Then
                                        ' Deleting would make a disqualified athlete a starter
                                        ' again, so it is refused.
                                        If .INDDESQUALIFICADO Then
                                            MessageBox.Show("Não foi possível deletar esta substituição, pois o atleta substituído está desqualificado.", "Não foi possível deletar a substituição", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                            txtClick.Focus()
                                            Exit Sub
                                        End If
                                    Else
                                        MessageBox.Show("Ocorreu um problema ao deletar esta substituição.", "Não foi possível deletar a substituição", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        txtClick.Focus()
                                        Exit Sub
                                    End If
                                End With
                            Else
                                MessageBox.Show("Ocorreu um problema ao deletar esta substituição.", "Não foi possível deletar a substituição", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                txtClick.Focus()
                                Exit Sub
                            End If

                            ' A False result here means later actions or substitutions involve
                            ' these players. On success, the starters panel is reloaded to match
                            ' the restored lineup.
                            If DeletaSubstituicao(oSubst.PKCODSUBSTITUICAO) Then
                                Call CarregarTitulares()
                            Else
                                MessageBox.Show("Não é possível deletar uma substituição após o acontecimento de algum lançamento no jogo relacionado aos atletas da substituição.", "Não foi possível deletar a substituição", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                txtClick.Focus()
                                Exit Sub
                            End If

                        End If
                    Else
                        ' Other actions can be deleted only while the clock is stopped, and only
                        ' after confirmation.
                        If Timer1.Enabled Then
                            MessageBox.Show("O cronometro está rodando. Por favor, pare-o e execute a ação novamente", "Tempo rodando", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            txtClick.Focus()
                            Exit Sub
                        End If

                        If MessageBox.Show("Deseja deletar esta ação?", "Deletando Ação", _
                                                MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                            txtClick.Focus()
                            Exit Sub
                        End If
                        Call DeletarAcao(dvgAcoes.CurrentRow.Cells("cod_acao_jogo").Value, False)
                    End If
                    If dvgAcoes.RowCount > 0 Then
                        ' Reloads the grid while keeping the selected row's index. This needs at
                        ' least one selected row whenever the grid has rows.
                        Call CarregarAcoes(iNumEtapa, dvgAcoes.SelectedRows(0).Index)
                    Else
                        Call CarregarAcoes(iNumEtapa, 0)
                    End If

                End If
            End If

        Catch ex As Exception
            ' Unlike the finish handler, errors here are rethrown wrapped by TrataErro instead of
            ' being shown, so the focus call below is skipped.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " dvgAcoes_CellContentClick - linha: " & Erl)))
        End Try
        txtClick.Focus()
    End Sub

    Private Sub btnLanceALance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLanceALance.Click

        ' Both report buttons are blocked while the clock runs. The reports open non-modally, so
        ' input can continue with them open.
        If Timer1.Enabled Then
            MessageBox.Show("O cronometro está rodando. Por favor, pare-o e execute a ação novamente", "Tempo rodando", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtClick.Focus()
            Exit Sub
        End If
        Dim frmLanceALance As New frmRelLanceALance
        frmLanceALance.Show()
    End Sub

    Private Sub btnVisualizarResumoTecnico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisualizarResumoTecnico.Click

        If Timer1.Enabled Then
            MessageBox.Show("O cronometro está rodando. Por favor, pare-o e execute a ação novamente", "Tempo rodando", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtClick.Focus()
            Exit Sub
        End If
        Dim frmRelRes As New frmRelResumoTecnico
        frmRelRes.Show()

    End Sub

    ''' <summary>
    ''' Timer1_Tick takes System.Timers arguments, so it can run off the UI thread. Calls from other
    ''' threads are sent to the UI thread, and EndInvoke waits until the label is updated.
    ''' </summary>
    Public Sub UpdateLabelState(ByVal message As String)
        If Me.InvokeRequired Then
            Dim HitCB As MethodInvoker = Sub() UpdateLabelState(message)
            Me.EndInvoke(Me.BeginInvoke(HitCB))
        Else
            Me.lblTempo.Text = message
        End If
    End Sub

    ''' <summary>
    ''' Used when the countdown reaches zero. It resets the display to 00:00, restores the start
    ''' image, and sets the start and time-adjust buttons from the flag.
    ''' </summary>
    Public Sub UpdateButtonState(ByVal message As Boolean)
        If Me.InvokeRequired Then
            Dim HitCB As MethodInvoker = Sub() UpdateButtonState(message)
            Me.EndInvoke(Me.BeginInvoke(HitCB))
        Else
            Me.lblTempo.Text = "00:00"
            Me.btnStart.Image = My.Resources.btn_start
            Me.btnStart.Enabled = message
            Me.btnAddTempo.Enabled = message
            Me.btnRetTempo.Enabled = message
            Me.btnAjustaTempo.Enabled = message
        End If
    End Sub

    ''' <summary>
    ''' Runs once per second of countdown. Each tick decrements timeLeft and formats it as mm:ss; at
    ''' zero, the timer stops and the time controls are re-enabled.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)

        Try

            If timeLeft > 0 Then
                timeLeft -= 1
                ' minutos and segundos are used as strings, so one-digit values get a leading
                ' zero. For example, timeLeft 125 becomes 124 on this tick, giving minutos "2",
                ' segundos "4" and the label "02:04".
                minutos = Math.Truncate(timeLeft / 60)
                segundos = timeLeft Mod 60

                UpdateLabelState(IIf(minutos.Length = 1, "0" & minutos, minutos) & ":" & IIf(segundos.Length = 1, "0" & segundos, segundos))
            Else
                Timer1.Stop()
                UpdateButtonState(True)
            End If

            ' The path is rebuilt on every tick with the same bin\Debug rule as the start path.
            If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                filename = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Tempo_Jogo_" & __Parametros.CodJogo & ".txt")
            Else
                filename = AppDomain.CurrentDomain.BaseDirectory & "\Tempo_Jogo_" & __Parametros.CodJogo & ".txt"
            End If

            'filename <- variável global
100:        GALRANIA.Tools.Properties.GravarTxt(btnPeriodoAtual1.Text & "-" & timeLeft & "-" & iNumEtapa, filename, IO.FileMode.Create, Nothing)

        Catch ex As Exception
            ' Errors are shown rather than rethrown, so one failed tick does not stop later ticks.
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - Timer1_Tick - linha: " & Erl)))
        End Try

    End Sub

End Class
