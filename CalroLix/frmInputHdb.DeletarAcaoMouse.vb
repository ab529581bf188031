' Undoes recorded game actions and keeps the live scoring form in step with the stored data.
' DeletarAcao looks up an action together with its lineup row and reverses what the action did:
' the score count, the exclusion time and disqualified flag, or the card colouring. It then
' deletes the action record. MudarCorGrid and GridCartaoAmarelo recolour a player's row in a team
' grid, and limparGrids drops the selected player and team. finalizarJogo stops the clock and
' locks input at the end of a game, and the remaining handlers size and deselect the team grids
' and switch the cursor over the buttons.
Imports GALRANIA.Dados
Imports CB.Interop.HealthTeam
Imports System.Drawing.Color
Imports GALRANIA.Tools
Imports System.Windows.Forms
Imports System.Timers
Imports System.Timers.Timer
Imports System.Threading

Partial Public Class frmInputHdb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses on the mouse handlers below can attach to these
    ''' controls. The finish, 7-metre and new-player buttons use the btnPadrao type, and the two
    ''' exclusion-time buttons use btnFalta.
    ''' </summary>
    Private WithEvents btnTotalPedidoTempoEquipeA As System.Windows.Forms.Button
    Private WithEvents btnTotalPedidoTempoEquipeB As System.Windows.Forms.Button
    Private WithEvents btnFinalizarJogo As btnPadrao
    Private WithEvents btnPeriodoAtual As System.Windows.Forms.Button
    Private WithEvents BtnExcluirTempo1 As btnFalta
    Private WithEvents BtnExcluirTempo2 As btnFalta
    Private WithEvents BtnDisputa7Metros As btnPadrao
    Private WithEvents BtnNovoAtleta As btnPadrao

#Region "Deletar acao"
    ''' <summary>
    ''' Reverses one recorded action given its key, choosing the undo by the action's CODFUNDAMENTO.
    ''' Codes other than 34, 35, 37, 38 and 39 leave everything untouched and do not delete the
    ''' action. In each handled branch the score, lineup and grid changes are made before the action
    ''' record is removed.
    ''' </summary>
    Private Sub DeletarAcao(ByVal iCodAcaoJogo As Integer)
        Try
            Dim acao As New csAcaojogo()
            Dim equipe As New csEscalacaojogo()

            ' Joins every action with every lineup row on the player key and keeps the rows for
            ' this action. Only the first match is used below, where it supplies the team
            ' (CODTIME) and the lineup key of the player.
            Dim query = (From AJ In acao.GetDetail(String.Empty) Join EJ In equipe.GetDetail(String.Empty) On AJ.CODATLETA Equals EJ.CODATLETA Where AJ.PKCODACAOJOGO = iCodAcaoJogo Select AJ.PKCODACAOJOGO, AJ.CODFUNDAMENTO, EJ.CODTIME, EJ.PKCODESCALACAOJOGO, AJ.CODATLETA)

            ' An action whose player has no lineup row yields no rows, so nothing is changed or
            ' deleted.
            If query.Count > 0 Then

                ' Codes 34 and 35 are handled as scoring actions: the player's lineup score count
                ' drops by one and the team's on-screen score follows.
                If query(0).CODFUNDAMENTO = 34 Or query(0).CODFUNDAMENTO = 35 Then
                    ' GetDetail with a key loads that lineup row into the same object, so the
                    ' decrement and Submit act on it.
                    equipe.GetDetail(query(0).PKCODESCALACAOJOGO)
                    equipe.QTDPONTUACAO = equipe.QTDPONTUACAO - 1
                    equipe.Submit()

                    If query(0).CODTIME = __Parametros.CodEquipeA Then
                        ' The button text is converted to a number by late binding, decremented
                        ' and written back; for example "12" becomes 11 and is shown as "11". The
                        ' text must hold a number or the conversion throws.
                        btnPontosEquipeA.Text = btnPontosEquipeA.Text - 1
                    Else
                        btnPontosEquipeB.Text = btnPontosEquipeB.Text - 1
                    End If

                    ' The action row is loaded by key, marked with DeleteRecord and written with
                    ' Submit; every branch ends with this same three-step pattern.
                    acao.GetDetail(iCodAcaoJogo)
                    acao.DeleteRecord()
                    acao.Submit()

                ElseIf query(0).CODFUNDAMENTO = 38 Or query(0).CODFUNDAMENTO = 39 Then ''Falta pessoal desqualificante || Antidesportiva

                    ' The player's Tempo in the in-memory team list decides the undo. Exactly
                    ' "02:00" is left alone. A value whose minutes are below 2 is set to "02:00"
                    ' and the lineup row's INDDESQUALIFICADO is cleared. Any other value has 120
                    ' seconds taken off through ModificaTempo.
                    Dim atleta As New csAtleta()
                    Dim equipeAtleta As New csTime()
                    Dim bFoiDesqual As Boolean = False

                    acao.GetDetail(iCodAcaoJogo)

                    ' The player comes from the action record itself, not from the join result.
                    Dim iCodAtleta As Integer = acao.CODATLETA

                    atleta.GetDetail(iCodAtleta)
                    ' Takes the key of the team whose key equals the lineup row's CODTIME. u(0)
                    ' throws if no team row matches.
                    Dim u = (From TI In equipeAtleta.GetDetail(String.Empty) Where TI.PKCODTIME = query(0).CODTIME Take 1).Select(Function(TI) TI.PKCODTIME)
                    Dim iCodEquipe As Integer = u(0)

                    ' Team A's list, foul timers and grid are used when the team key equals
                    ' CodEquipeA; any other key goes to team B.
                    If iCodEquipe = __Parametros.CodEquipeA Then
                        For Each c In lAtletasA
                            If c.codAtleta = iCodAtleta Then
                                ' Tempo is a "mm:ss" string. A player already at exactly "02:00"
                                ' is not changed, but the action is still deleted below.
                                If c.Tempo <> "02:00" Then
                                    ' The first two characters are compared with 2 by late-bound
                                    ' conversion. For example "01:40" gives 1, which is below 2,
                                    ' so it is reset to "02:00"; "04:30" gives 4 and goes to
                                    ' ModificaTempo with -120 seconds.
                                    If c.Tempo.Substring(0, 2) < 2 Then
                                        c.Tempo = "02:00"

                                        equipe = New csEscalacaojogo()
                                        ' Finds the player's lineup row for the current game by a
                                        ' filter string, then loads it by key so Submit writes the
                                        ' cleared flag. x(0) throws if the player has no lineup
                                        ' row in this game.
                                        Dim x = equipe.GetDetail("cod_atleta = " & c.codAtleta & " and cod_jogo = " & __Parametros.CodJogo)
                                        equipe.GetDetail(x(0).PKCODESCALACAOJOGO)
                                        equipe.INDDESQUALIFICADO = False
                                        equipe.Submit()

                                        bFoiDesqual = True

                                        ' Only the first foul timer for this player is switched
                                        ' off, through its bAtivo flag.
                                        For Each time In timerFaltaTimeA
                                            If time.iCodAtleta = c.codAtleta Then
                                                time.bAtivo = False
                                                Exit For
                                            End If
                                        Next
                                    Else
                                        ' For two minutes or more, the value returned by
                                        ' ModificaTempo for -120 seconds replaces Tempo in the
                                        ' list that the grid shows.
                                        c.Tempo = ModificaTempo(c.Tempo, -120)
                                    End If
                                End If

                                ' Only the first list entry for the player is changed.
                                Exit For
                            End If
                        Next

                        ' Invoke blocks until RefreshGrid has run on the grid's thread, so the
                        ' grid shows the new Tempo before the action is deleted.
                        Me.Invoke(New MethodInvoker(Sub()
                                                                          RefreshGrid(DtgTimeA)
                                                                      End Sub))
                    Else
                        ' Mirror of the team A branch, using lAtletasB, timerFaltaTimeB and
                        ' DtgTimeB.
                        For Each c In lAtletasB
                            If c.codAtleta = iCodAtleta Then
                                If c.Tempo <> "02:00" Then
                                    If c.Tempo.Substring(0, 2) < 2 Then
                                        c.Tempo = "02:00"

                                        equipe = New csEscalacaojogo()
                                        Dim x = equipe.GetDetail("cod_atleta = " & c.codAtleta & " and cod_jogo = " & __Parametros.CodJogo)
                                        equipe.GetDetail(x(0).PKCODESCALACAOJOGO)
                                        equipe.INDDESQUALIFICADO = False
                                        equipe.Submit()

                                        For Each time In timerFaltaTimeB
                                            If time.iCodAtleta = c.codAtleta Then
                                                time.bAtivo = False
                                                Exit For
                                            End If
                                        Next

                                        bFoiDesqual = True
                                    Else
                                        c.Tempo = ModificaTempo(c.Tempo, -120)
                                    End If
                                End If

                                Exit For
                            End If
                        Next

                        ' Same blocking refresh as for team A, applied to DtgTimeB.
                        Me.Invoke(New MethodInvoker(Sub()
                                                                          RefreshGrid(DtgTimeB)
                                                                      End Sub))
                    End If

                    ' The action is deleted whichever of the three Tempo cases ran, including the
                    ' unchanged "02:00" case.
                    acao.GetDetail(iCodAcaoJogo)
                    acao.DeleteRecord()
                    acao.Submit()

                    ' Only the reset-to-"02:00" case sets bFoiDesqual, and only then is the
                    ' player's row recoloured black by MudarCorGrid.
                    If bFoiDesqual Then
                        MudarCorGrid(iCodAtleta, iCodEquipe, True)
                    End If

                    ' Selection is dropped in every grid so the next action needs a fresh player
                    ' choice.
                    limparGrids()

                ElseIf query(0).CODFUNDAMENTO = 37 Then ''Cartão amarelo

                    ' For the yellow-card undo, the player's row in the team grid is set back to
                    ' black text before the action record is deleted.
                    Dim atleta As New csAtleta()
                    Dim equipeAtleta As New csTime()
                    ' The yellow-card branch takes the player from the action record, so the mark is
                    ' taken back whatever row is selected when the delete column is clicked.
                    atleta.GetDetail(query(0).CODATLETA)
                    Dim u = (From TI In equipeAtleta.GetDetail(String.Empty) Where TI.PKCODTIME = query(0).CODTIME Take 1).Select(Function(TI) TI.PKCODTIME)
                    ' Same first-team lookup as in the disqualification branch; u(0) throws when
                    ' no team row has the key.
                    Dim iCodEquipe As Integer = u(0)

                    GridCartaoAmarelo(query(0).CODATLETA, iCodEquipe, True)

                    acao.GetDetail(iCodAcaoJogo)
                    acao.DeleteRecord()
                    acao.Submit()

                End If
            End If

        Catch ex As Exception
            ' Any failure, including the lookups that throw when nothing matches, is rethrown as a
            ' new exception built by TrataErro from the original message tagged with the method
            ' name.
            Throw New Exception(TrataErro(New Exception(ex.Message & " - DeletarAcao - linha: " & Erl())))
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Clears the selection in both player grids and both staff grids and zeroes
    ''' iCodAtletaSelecionado and iCodTimeSelecionado. Code that reads the selected player or team
    ''' therefore sees 0 until a new row is picked.
    ''' </summary>
    Private Sub limparGrids()
        DtgTimeA.ClearSelection()
        DtgTimeB.ClearSelection()
        DtgProfissionalA.ClearSelection()
        DtgProfissionalB.ClearSelection()

        iCodAtletaSelecionado = 0
        iCodTimeSelecionado = 0
    End Sub

    ''' <summary>
    ''' Finds every row of the team's player grid whose first cell equals the player key and paints
    ''' all of its cells black when iPreto is True, red otherwise. A team key that is neither
    ''' CodEquipeA nor CodEquipeB, or an empty grid, changes nothing.
    ''' </summary>
    Private Sub MudarCorGrid(ByVal iCodAtleta As Integer, ByVal iCodTime As Integer, ByVal iPreto As Boolean)
        Try
            If iCodTime = __Parametros.CodEquipeA And DtgTimeA.Rows.Count > 0 Then
                For x = 0 To DtgTimeA.Rows.Count - 1
                    ' Column 0 holds the player key. The comparison is late-bound, so the cell
                    ' value is converted to compare with the integer. The loop does not stop at a
                    ' match, so duplicate rows are all recoloured.
                    If DtgTimeA.Rows(x).Cells(0).Value = iCodAtleta Then
                        For i = 0 To DtgTimeA.Columns.Count - 1
                            If iPreto Then
                                DtgTimeA.Rows(x).Cells(i).Style.ForeColor = Black
                            Else
                                DtgTimeA.Rows(x).Cells(i).Style.ForeColor = Red
                            End If
                        Next
                    End If
                Next

            ElseIf iCodTime = __Parametros.CodEquipeB And DtgTimeB.Rows.Count > 0 Then
                For x = 0 To DtgTimeB.Rows.Count - 1
                    If DtgTimeB.Rows(x).Cells(0).Value = iCodAtleta Then
                        For i = 0 To DtgTimeB.Columns.Count - 1
                            If iPreto Then
                                DtgTimeB.Rows(x).Cells(i).Style.ForeColor = Black
                            Else
                                DtgTimeB.Rows(x).Cells(i).Style.ForeColor = Red
                            End If
                        Next
                    End If
                Next
            End If

        Catch ex As Exception
            Throw New Exception(TrataErro(New Exception(ex.Message & " - MudarCorGrid - linha: " & Erl())))
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same row search as MudarCorGrid, but the highlight colour is Goldenrod. DeletarAcao
    ''' calls it with True to reset a carded player's row to black.
    ''' </summary>
    Private Sub GridCartaoAmarelo(ByVal iCodAtleta As Integer, ByVal iCodTime As Integer, ByVal iPreto As Boolean)

        Try
            If iCodTime = __Parametros.CodEquipeA And DtgTimeA.Rows.Count > 0 Then
                For x = 0 To DtgTimeA.Rows.Count - 1
                    If DtgTimeA.Rows(x).Cells(0).Value = iCodAtleta Then
                        For i = 0 To DtgTimeA.Columns.Count - 1
                            If iPreto Then
                                DtgTimeA.Rows(x).Cells(i).Style.ForeColor = Black
                            Else
                                DtgTimeA.Rows(x).Cells(i).Style.ForeColor = Goldenrod
                            End If
                        Next
                    End If
                Next

            ElseIf iCodTime = __Parametros.CodEquipeB And DtgTimeB.Rows.Count > 0 Then
                For x = 0 To DtgTimeB.Rows.Count - 1
                    If DtgTimeB.Rows(x).Cells(0).Value = iCodAtleta Then
                        For i = 0 To DtgTimeB.Columns.Count - 1
                            If iPreto Then
                                DtgTimeB.Rows(x).Cells(i).Style.ForeColor = Black
                            Else
                                DtgTimeB.Rows(x).Cells(i).Style.ForeColor = Goldenrod
                            End If
                        Next
                    End If
                Next
            End If
        Catch ex As Exception
            Throw New Exception(TrataErro(New Exception(ex.Message & " - GridCartaoAmarelo - linha: " & Erl())))
        End Try

    End Sub

    ''' <summary>
    ''' Puts the form into its end-of-game state. It stops Timer1 so the clock no longer advances
    ''' and disables the action, period, finish and new-player buttons.
    ''' </summary>
    Public Sub finalizarJogo()
        ''Interromper cronometro
        Timer1.Stop()

        BtnGol.Enabled = False
        Btn7Certo.Enabled = False
        Btn7Errado.Enabled = False
        BtnAdvertencia.Enabled = False
        BtnExclusao.Enabled = False
        BtnDesqualificacao.Enabled = False

        btnPeriodoAtual.Enabled = False
        btnFinalizarJogo.Enabled = False
        BtnNovoAtleta.Enabled = False

        ' The 7-metre button is relabelled as a report, and its enabled state is then the only one
        ' here that depends on stored data.
        BtnDisputa7Metros.Text = "Relatório da Disputa de 7 Metros"

        '''Habilitando e desabilitando o botao de disputa de 7 metros
        Dim a As New csAcaojogo()
        ' Looks for actions of the current game saved with NOMCTRPROCESSO "frmSeteMetros". With
        ' none, the report button is disabled; with at least one, it is enabled.
        Dim queryVerificar = (From AJ In a.GetDetail(String.Empty) Where AJ.CODJOGO = __Parametros.CodJogo And AJ.NOMCTRPROCESSO = "frmSeteMetros" Select AJ)
        If queryVerificar.Count = 0 Then
            BtnDisputa7Metros.Enabled = False
        Else
            BtnDisputa7Metros.Enabled = True
        End If

        ' Time-out and exclusion-time buttons are disabled last, so no more time can be requested
        ' or removed after the game ends.
        btnTotalPedidoTempoEquipeA.Enabled = False
        btnTotalPedidoTempoEquipeB.Enabled = False
        BtnExcluirTempo1.Enabled = False
        BtnExcluirTempo2.Enabled = False
    End Sub

#Region "Mouse Enter e MouLeave"
    ''' <summary>
    ''' Each button below gets a hand cursor on MouseEnter and the default cursor on MouseLeave. The
    ''' cursor is set on the form itself, so each leave restores what the matching enter changed.
    ''' </summary>
    Private Sub btnPeriodoAtual_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeriodoAtual.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnPeriodoAtual_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeriodoAtual.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Column widths are reapplied after every binding of the team A grid: columns 1 to 3 get 25,
    ''' 166 and 46 pixels. Column 0, the player key read by the recolouring methods, keeps its own
    ''' width. A bound source with fewer than four columns makes the index throw.
    ''' </summary>
    Private Sub DtgTimeA_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DtgTimeA.DataBindingComplete
        DtgTimeA.Columns(1).Width = 25
        DtgTimeA.Columns(2).Width = 166
        DtgTimeA.Columns(3).Width = 46
    End Sub

    ''' <summary>
    ''' Applies the same widths to the team B grid after each binding.
    ''' </summary>
    Private Sub DtgTimeB_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DtgTimeB.DataBindingComplete
        DtgTimeB.Columns(1).Width = 25
        DtgTimeB.Columns(2).Width = 166
        DtgTimeB.Columns(3).Width = 46
    End Sub

    ''' <summary>
    ''' Clearing CurrentCell on every layout pass keeps the grid from showing a focused cell, so no
    ''' player looks selected until the user clicks.
    ''' </summary>
    Private Sub DtgTimeA_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles DtgTimeA.Layout
        DtgTimeA.CurrentCell = Nothing
    End Sub
    ''' <summary>
    ''' Applies the same deselection to the team B grid on each layout pass.
    ''' </summary>
    Private Sub DtgTimeB_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles DtgTimeB.Layout
        DtgTimeB.CurrentCell = Nothing
    End Sub

    Private Sub BtnGol_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGol.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub BtnGol_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGol.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Btn7Certo_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn7Certo.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub Btn7Certo_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn7Certo.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Btn7Errado_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn7Errado.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub Btn7Errado_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn7Errado.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtnAdvertencia_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdvertencia.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub BtnAdvertencia_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdvertencia.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtnExclusao_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExclusao.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub BtnExclusao_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExclusao.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtnDesqualificacao_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDesqualificacao.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub BtnDesqualificacao_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDesqualificacao.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnEquipeCasa_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEquipeCasa.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub btnEquipeCasa_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEquipeCasa.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnEquipeVisitante_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEquipeVisitante.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub btnEquipeVisitante_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEquipeVisitante.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnStart_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub btnStart_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnLanceALance_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLanceALance.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub btnLanceALance_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLanceALance.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnVisualizarSumula_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisualizarSumula.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub btnVisualizarSumula_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisualizarSumula.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnObservacao_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnObservacao.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub btnObservacao_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnObservacao.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnProtesto_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProtesto.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub btnProtesto_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProtesto.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnFinalizarJogo_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalizarJogo.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub btnFinalizarJogo_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalizarJogo.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtnNovoAtleta_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNovoAtleta.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub BtnNovoAtleta_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNovoAtleta.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnTotalPedidoTempoEquipeB_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTotalPedidoTempoEquipeB.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub btnTotalPedidoTempoEquipeB_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTotalPedidoTempoEquipeB.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtnExcluirTempo2_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExcluirTempo2.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub BtnExcluirTempo2_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExcluirTempo2.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnTotalPedidoTempoEquipeA_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTotalPedidoTempoEquipeA.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub btnTotalPedidoTempoEquipeA_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTotalPedidoTempoEquipeA.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtnExcluirTempo1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExcluirTempo1.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub BtnExcluirTempo1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExcluirTempo1.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnAddTempo_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTempo.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub btnAddTempo_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTempo.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnRetTempo_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetTempo.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub btnRetTempo_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetTempo.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

#End Region

End Class
