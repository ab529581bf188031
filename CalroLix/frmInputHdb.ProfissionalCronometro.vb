' Drives the game form's penalty clocks and staff lists. It fills the A or B staff grid for a
' team, sets the timer label and buttons from any thread, and steps each penalized athlete's
' countdown. AtualizaAtletas changes an athlete's Tempo string through ModificaTempo. When that
' string reaches "00:00", it clears the disqualified flag in the lineup record, restores the row
' color, resets the time to "02:00" and calls TimerAtleta, which stops that athlete's timer and
' announces the end. mudancaCronometro pauses or resumes only timers flagged active, and
' AtualizaEscalacao adds a point or foul to the athlete's lineup row.
Imports GALRANIA.Tools
Imports GALRANIA.Dados
Imports CalroLix.MRelatoriosBasquete

Partial Public Class frmInputHdb
    Inherits System.Windows.Forms.Form

#Region "Membros"

    ''' <summary>
    ''' Carrega a lista de profissional com a sua respectiva funçao
    ''' </summary>
    Private Sub carregaProfissional(ByVal iCodTime As Integer)
        Try
            Dim EscalacaoProfissional As New csEscalacaoprofissional
            Dim ProfissionalFiliado As New csProfissionalfiliado
            Dim FuncaoTecnica As New csFuncaotecnica
            ' Every lineup staff row is fetched without a filter. For each one, two more GetDetail
            ' calls build a filter string from its codes, and the team filter is applied in memory
            ' afterwards. The lookups therefore grow with all lineup rows, and rows with no
            ' matching professional or function drop out of the result.
            Dim l = From EP In EscalacaoProfissional.GetDetail(String.Empty)
                    From PF In ProfissionalFiliado.GetDetail("cod_profissional_filiado = " & EP.codprofissionalfiliado)
                    From FT In FuncaoTecnica.GetDetail("cod_funcao_tecnica = " & EP.codfuncaotecnica)
                    Where EP.CODTIME = iCodTime
                    Select PKCODPROFISSIONALFILIADO = PF.PKCODPROFISSIONALFILIADO, NOMFUNCAOTECNICA = FT.NOMFUNCAOTECNICA, NOMPROFISSIONALFILIADO = PF.NOMPROFISSIONALFILIADO Order By NOMPROFISSIONALFILIADO

            Dim da As New DataTable
            ' Only CodEquipeA fills the A grid, so any other team code, including an unknown one,
            ' goes to the B grid. Column names carry the suffix of the grid they feed.
            If iCodTime = __Parametros.CodEquipeA Then

                da.Columns.Add("codProfissionalA", Type.GetType("System.Int32"))
                da.Columns.Add("nomProfissionalA", Type.GetType("System.String"))
                da.Columns.Add("funcaoProfissionalA", Type.GetType("System.String"))

                ' The query is deferred, so all the database lookups above actually run during
                ' this loop.
                For Each item In l
                    Dim dr As DataRow = da.NewRow
                    dr("codProfissionalA") = item.PKCODPROFISSIONALFILIADO
                    dr("nomProfissionalA") = item.NOMPROFISSIONALFILIADO
                    dr("funcaoProfissionalA") = item.NOMFUNCAOTECNICA
                    da.Rows.Add(dr)
                Next

                DtgProfissionalA.DataSource = da
            Else

                da.Columns.Add("codProfissionalB", Type.GetType("System.Int32"))
                da.Columns.Add("nomProfissionalB", Type.GetType("System.String"))
                da.Columns.Add("funcaoProfissionalB", Type.GetType("System.String"))

                For Each item In l
                    Dim dr As DataRow = da.NewRow
                    dr("codProfissionalB") = item.PKCODPROFISSIONALFILIADO
                    dr("nomProfissionalB") = item.NOMPROFISSIONALFILIADO
                    dr("funcaoProfissionalB") = item.NOMFUNCAOTECNICA
                    da.Rows.Add(dr)
                Next

                DtgProfissionalB.DataSource = da
            End If

        Catch ex As Exception
            ' This method has no numeric line labels, so Erl() gives 0 here. The message passes
            ' through TrataErro before being rethrown, and the inner stack trace is not carried
            ' along.
            Throw New Exception(TrataErro(New Exception(ex.Message + " - carregaProfissional - linha: " + CStr(Erl()))))
        End Try
    End Sub

    Sub UpdateLabelState(ByVal message As String)
        If (Me.InvokeRequired) Then
            ' BeginInvoke queues the call on the UI thread and EndInvoke blocks the worker until
            ' the label is set. The re-entered call then takes the Else branch.
            Me.EndInvoke(Me.BeginInvoke(New MethodInvoker(Sub() Me.UpdateLabelState(message))))
        Else
            Me.lblTempo.Text = message
        End If
    End Sub

    Sub UpdateButtonState(ByVal message As Boolean)
        If (Me.InvokeRequired) Then
            Me.EndInvoke(Me.BeginInvoke(New MethodInvoker(Sub() Me.UpdateButtonState(message))))
        Else
            ' The start button image is reset to its start icon on every call, whether the buttons
            ' are being enabled or disabled.
            Me.btnStart.Image = My.Resources.Resources.btn_start
            Me.btnStart.Enabled = message
            Me.btnAddTempo.Enabled = message
            Me.btnRetTempo.Enabled = message
        End If
    End Sub

    ''' <summary>
    ''' Steps one athlete's penalty clock in lAtletasA or lAtletasB, chosen by whether iCodTime
    ''' equals CodEquipeA. bAdicionaTempo sets the sign of the step, and bSomaPunicao replaces the
    ''' step with 120.
    ''' </summary>
    Private Sub AtualizaAtletas(ByVal iCodAtleta As Integer, ByVal iCodTime As Integer, ByVal bAdicionaTempo As Boolean, Optional ByVal bSomaPunicao As Boolean = False)
        Try
            ' Holds an Integer step for ModificaTempo: -1 by default, or 1 when bAdicionaTempo is
            ' set.
            Dim bTempoZerado As Integer = -1
            ' This value is overwritten by ModificaTempo's result before the zero check, so only
            ' the returned string decides whether the penalty ends.
            Dim sTempoMinAdd As String = "02:00"

10:         If bAdicionaTempo Then
20:             bTempoZerado = 1
30:
            End If

40:         If iCodTime = __Parametros.CodEquipeA Then
80:             For Each item In lAtletasA
90:                 If item.codAtleta = iCodAtleta Then
100:                    MudarCorGrid(iCodAtleta, iCodTime, False)

                        '---> Soma tempo do atleta punido
                        If bSomaPunicao = False Then
110:                        sTempoMinAdd = MRelatoriosBasquete.ModificaTempo(item.Tempo, bTempoZerado)
120:                        item.Tempo = sTempoMinAdd

                            ' The redraw runs on the UI thread, and Invoke waits until it has finished
                            ' (EndInvoke(BeginInvoke(...)) called on the UI thread hangs under Mono).
                            Me.Invoke(New MethodInvoker(Sub()
                                                                              RefreshGrid(DtgTimeA)
                                                                          End Sub))
                        Else
140:                        sTempoMinAdd = MRelatoriosBasquete.ModificaTempo(item.Tempo, 120)
150:                        item.Tempo = sTempoMinAdd

                            ' In the bSomaPunicao branch the step is the fixed value 120 instead
                            ' of ±1, and the grid is repainted the same way.
                            Me.Invoke(New MethodInvoker(Sub()
                                                                              RefreshGrid(DtgTimeA)
                                                                          End Sub))
                        End If

                        '---> Verifica tempo. Zerado finaliza a punição
                        If sTempoMinAdd = "00:00" Then
                            ' This runs only when the returned time is exactly "00:00". The lineup
                            ' row for this athlete and game is reloaded by its key, and its
                            ' disqualified flag is cleared and saved. If no row matches, the
                            ' database is left alone, but the color restore, the reset to "02:00"
                            ' and the timer stop still happen.
                            Dim EscalacaoJogo As New csEscalacaojogo
                            Dim lEscalacaoJogo As List(Of csEscalacaojogoFields)
170:                        lEscalacaoJogo = EscalacaoJogo.GetDetail("cod_atleta = " + CStr(iCodAtleta) + " and cod_jogo = " + CStr(__Parametros.CodJogo))
180:                        If lEscalacaoJogo.Count > 0 Then
190:                            EscalacaoJogo.GetDetail(lEscalacaoJogo(0).PKCODESCALACAOJOGO)
200:                            EscalacaoJogo.INDDESQUALIFICADO = False
210:                            EscalacaoJogo.Submit()
                            End If

220:                        MudarCorGrid(iCodAtleta, iCodTime, True)
230:                        item.Tempo = "02:00"
                            Me.Invoke(New MethodInvoker(Sub()
                                                                              RefreshGrid(DtgTimeA)
                                                                          End Sub))
250:                        TimerAtleta(iCodAtleta, True)
                        End If

                        ' The loop stops at the first matching code, so a later entry with the
                        ' same code is never updated.
                        Exit For

                    End If
                Next
            Else
300:            For Each item In lAtletasB
310:                If item.codAtleta = iCodAtleta Then
320:                    MudarCorGrid(iCodAtleta, iCodTime, False)

                        '---> Soma tempo do atleta punido
                        If bSomaPunicao = False Then
330:                        sTempoMinAdd = MRelatoriosBasquete.ModificaTempo(item.Tempo, bTempoZerado)
340:                        item.Tempo = sTempoMinAdd

                            ' The team B branch repeats the team A steps against lAtletasB and
                            ' DtgTimeB.
                            Me.Invoke(New MethodInvoker(Sub()
                                                                              RefreshGrid(DtgTimeB)
                                                                          End Sub))
                        Else
360:                        sTempoMinAdd = MRelatoriosBasquete.ModificaTempo(item.Tempo, 120)
370:                        item.Tempo = sTempoMinAdd

                            Me.Invoke(New MethodInvoker(Sub()
                                                                              RefreshGrid(DtgTimeB)
                                                                          End Sub))
                        End If

                        '---> Verifica tempo. Zerado finaliza a punição
                        If sTempoMinAdd = "00:00" Then
                            Dim EscalacaoJogo As New csEscalacaojogo
                            Dim lEscalacaoJogo As List(Of csEscalacaojogoFields)
390:                        lEscalacaoJogo = EscalacaoJogo.GetDetail("cod_atleta = " + CStr(iCodAtleta) + " and cod_jogo = " + CStr(__Parametros.CodJogo))
400:                        If lEscalacaoJogo.Count > 0 Then
410:                            EscalacaoJogo.GetDetail(lEscalacaoJogo(0).PKCODESCALACAOJOGO)
420:                            EscalacaoJogo.INDDESQUALIFICADO = False
430:                            EscalacaoJogo.Submit()
                            End If

440:                        MudarCorGrid(iCodAtleta, iCodTime, True)
450:                        item.Tempo = "02:00"
                            Me.Invoke(New MethodInvoker(Sub()
                                                                              RefreshGrid(DtgTimeB)
                                                                          End Sub))
470:                        TimerAtleta(iCodAtleta, True)
                        End If

                        Exit For

                    End If
                Next
740:
            End If

        Catch ex As Exception
            ' Erl() reports the last numeric label reached, for example 110 if ModificaTempo
            ' failed for a team A athlete. This handler rethrows the message directly rather than
            ' through TrataErro.
            Throw New Exception(ex.Message + " - AtualizaAtletas - linha: " + CStr(Erl()))
        End Try
    End Sub

    ''' <summary>
    ''' Refresh repaints the grid synchronously. Callers reach it through Me.Invoke so it runs on
    ''' the UI thread.
    ''' </summary>
    Private Sub RefreshGrid(ByVal dtg As DataGridView)
        dtg.Refresh()
    End Sub

    ''' <summary>
    ''' When bPausa is True, every timer in both team lists whose bAtivo flag is set is stopped;
    ''' when it is False, those timers are started. Timers with bAtivo False are untouched, so
    ''' resuming does not restart a finished penalty.
    ''' </summary>
    Private Sub mudancaCronometro(bPausa As Boolean)
        Try
            Dim item As csFaltaTimer

            If bPausa Then
                For Each item In timerFaltaTimeA
                    If item.bAtivo = True Then
                        item.Tempo.Stop()
                    End If
                Next
                For Each item In timerFaltaTimeB
                    If item.bAtivo = True Then
                        item.Tempo.Stop()
                    End If
                Next
            Else
                For Each item In timerFaltaTimeA
                    If item.bAtivo = True Then
                        item.Tempo.Start()
                    End If
                Next
                For Each item In timerFaltaTimeB
                    If item.bAtivo = True Then
                        item.Tempo.Start()
                    End If
                Next
            End If

        Catch ex As Exception
            Throw New Exception(TrataErro(New Exception(ex.Message + " - mudancaCronometro - linha: " + CStr(Erl()))))
        End Try
    End Sub

    ''' <summary>
    ''' bAtivo True ends the penalty: the timer is flagged inactive, stopped and disabled, and a
    ''' modal message box names the athlete. bAtivo False flags the timer active and starts it. Both
    ''' lists are scanned in full without stopping at a match, so every entry with this code is
    ''' affected and shows its own message box.
    ''' </summary>
    Private Sub TimerAtleta(iCodAtleta As Integer, bAtivo As Boolean)
        Try
            Dim item As csFaltaTimer
            Dim Atleta As New csAtleta

            For Each item In timerFaltaTimeA
                If item.iCodAtleta = iCodAtleta Then
                    If bAtivo Then
                        item.bAtivo = False
                        item.Tempo.Stop()
                        item.Tempo.Enabled = False

                        Atleta.GetDetail(item.iCodAtleta)
                        MessageBox.Show("Punição do atleta " & Atleta.NOMATLETA & " finalizada!", "Punição Esgotada", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        item.bAtivo = True
                        item.Tempo.Start()
                        item.Tempo.Enabled = True
                    End If
                End If
            Next
            For Each item In timerFaltaTimeB
                If item.iCodAtleta = iCodAtleta Then
                    If bAtivo Then
                        item.bAtivo = False
                        item.Tempo.Stop()
                        item.Tempo.Enabled = False

                        Atleta.GetDetail(item.iCodAtleta)
                        MessageBox.Show("Punição do atleta " & Atleta.NOMATLETA & " finalizada!", "Punição Esgotada", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        item.bAtivo = True
                        item.Tempo.Start()
                        item.Tempo.Enabled = True
                    End If
                End If
            Next

        Catch ex As Exception
            Throw New Exception(TrataErro(New Exception(ex.Message + " - TimerAtleta - linha: " + CStr(Erl()))))
        End Try
    End Sub

    ''' <summary>
    ''' Finds the lineup row for this athlete in the current game, reloads it by its key, and adds
    ''' exactly one to QTDPONTUACAO when bPonto is set, otherwise to QTDFALTA, before Submit saves
    ''' it. With no matching row, lAtleta(0) throws and the error is rethrown by the handler below.
    ''' With several matching rows, only the first is updated.
    ''' </summary>
    Private Sub AtualizaEscalacao(ByVal iCodAtleta As Integer, ByVal bPonto As Boolean)
        Try
            Dim Escalacao As New csEscalacaojogo
            Dim lAtleta As List(Of csEscalacaojogoFields)

            lAtleta = Escalacao.GetDetail("cod_atleta = " + CStr(iCodAtleta) + " and cod_jogo = " + CStr(__Parametros.CodJogo))
            Escalacao.GetDetail(lAtleta(0).PKCODESCALACAOJOGO)

            If bPonto Then
                Escalacao.QTDPONTUACAO += 1
            Else
                Escalacao.QTDFALTA += 1
            End If

            Escalacao.Submit()
        Catch ex As Exception
            Throw New Exception(TrataErro(New Exception(ex.Message + " - AtualizaEscalacao - linha: " + CStr(Erl()))))
        End Try
    End Sub


#End Region


End Class
