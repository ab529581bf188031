' Handles the button clicks of the volleyball input form: choosing the active team, opening report
' and exceptional-substitution dialogs, running the match clock, adjusting the stoppage-time
' counter and deleting time-out requests. The selected team is held in iCodTimeSelecionado, which
' the two team buttons toggle together so that they never both show as selected. The clock buttons
' share iTempoParada, minutos and segundos, and the counter can only be changed by hand while
' TimerJogo is stopped, because starting it disables the add and subtract buttons. Errors go
' through TrataErro and are shown in a message box, and several handlers hand focus back to
' txtClick afterwards.
Imports GALRANIA.Tools.Properties
Imports GALRANIA.Dados
Imports System.Timers
Imports CalroLix.MGlobal

Partial Public Class frmInputVlb
    Inherits System.Windows.Forms.Form

#Region " Member Variables "
#End Region

#Region "Metodos principais"


    ''' <summary>
    ''' Clicking the already selected team B clears the selection to 0 and restores its normal
    ''' image. Otherwise B becomes selected and team A's button is reset, so the two buttons never
    ''' both look selected.
    ''' </summary>
    Private Sub btnEquipeVisitante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEquipeVisitante.Click
        Try
            If iCodTimeSelecionado = __Parametros.CodEquipeB Then
                btnEquipeVisitante.BackgroundImage = My.Resources.Resources.btn_equipe
                iCodTimeSelecionado = 0
            Else
                iCodTimeSelecionado = __Parametros.CodEquipeB
                btnEquipeCasa.BackgroundImage = My.Resources.Resources.btn_equipe
                btnEquipeVisitante.BackgroundImage = My.Resources.Resources.btn_equipe_mouseover
            End If
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message + " - btnEquipeVisitante_Click - linha: " & Erl)),
                            "Selecionar Equipe B", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' This sits outside the Try, so focus returns to txtClick even after an error has been
        ' shown.
        txtClick.Focus()
    End Sub
    ''' <summary>
    ''' This mirrors the team B handler for team A: a second click deselects the team (code 0), and
    ''' a first click selects A and resets B's image.
    ''' </summary>
    Private Sub btnEquipeCasa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEquipeCasa.Click
        Try
            If iCodTimeSelecionado = __Parametros.CodEquipeA Then
                btnEquipeCasa.BackgroundImage = My.Resources.Resources.btn_equipe
                iCodTimeSelecionado = 0
            Else
                iCodTimeSelecionado = __Parametros.CodEquipeA
                btnEquipeVisitante.BackgroundImage = My.Resources.Resources.btn_equipe
                btnEquipeCasa.BackgroundImage = My.Resources.Resources.btn_equipe_mouseover
            End If
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message + " - btnEquipeCasa_Click - linha: " & Erl)),
                            "Selecionar Equipe A", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' The report opens modally, so focus returns to txtClick only after the dialog is closed.
    ''' </summary>
    Private Sub btnVisualizarSumula_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisualizarSumula.Click
        Try
            Dim frm As New frmRelSumulaVoleibol
            frm.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message + " - btnVisualizarSumula_Click - linha: " & Erl)),
                            "Sumula", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' This follows the same pattern as the sumula button, but for the libero control report.
    ''' </summary>
    Private Sub btnControleLibero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnControleLibero.Click
        Try
            Dim frm As New frmRelLibero
            frm.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message + " - btnControleLibero_Click - linha: " & Erl)),
                            "Controle de Libero", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()

    End Sub

#End Region

    ''' <summary>
    ''' TimerJogo.Enabled serves as the running flag. Starting the timer swaps the icon to stop and
    ''' disables the add and subtract buttons, so the counter can only be edited by hand while the
    ''' clock is stopped. Stopping it reverses all three changes.
    ''' </summary>
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        If Not TimerJogo.Enabled Then
            TimerJogo.Start()
            btnStart.Image = My.Resources.btn_stop
            btnAddTempo.Enabled = False
            btnRetTempo.Enabled = False
        Else
            TimerJogo.Stop()
            btnStart.Image = My.Resources.btn_start
            btnAddTempo.Enabled = True
            btnRetTempo.Enabled = True
        End If
    End Sub
    Private Sub btnAddTempo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTempo.Click
        ' iTempoParada counts seconds. For example, 74 becomes 75, which gives minutos 1 and
        ' segundos 15, shown as "01:15".
        iTempoParada += 1
        minutos = Math.Truncate(iTempoParada / 60)
        segundos = (iTempoParada Mod 60)
        ' Each part gets a leading zero only when it is one character long, so 100 minutes or more
        ' shows three digits. For example, 6000 s is shown as "100:00".
        UpdateLabelState(IIf(minutos.Length = 1, "0" & minutos, minutos) & ":" & IIf(segundos.Length = 1, "0" & segundos, segundos))
    End Sub
    Private Sub btnRetTempo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetTempo.Click
        ' This guard keeps the counter from going below zero. The early return is the only path in
        ' this handler that refocuses txtClick.
        If iTempoParada = 0 Then
            MessageBox.Show("O relogio já está zerado.", "Tempo zerado", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtClick.Focus()
            Return
        End If
        ' For example, 60 becomes 59, which gives minutos 0 and segundos 59, shown as "00:59".
        iTempoParada -= 1
        minutos = Math.Truncate(iTempoParada / 60)
        segundos = (iTempoParada Mod 60)
        UpdateLabelState(IIf(minutos.Length = 1, "0" & minutos, minutos) & ":" & IIf(segundos.Length = 1, "0" & segundos, segundos))
    End Sub

    ''' <summary>
    ''' The game is loaded by __Parametros.CodJogo, and all stage records are filtered to that game
    ''' and the current iNumEtapa to find the team on the left side. That team, its athlete list
    ''' (lAtletasA if it is CODEQUIPEA, otherwise lAtletasB) and both current scores go to the
    ''' exceptional-substitution dialog. If no stage matches, lEtapas(0) throws and the Catch shows
    ''' the error.
    ''' </summary>
    Private Sub btnSubExcepCasa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubExcepCasa.Click
        Try
            Dim objETapa As New csEtapa
            Dim ejogo As New csJogo
            ejogo.GetDetail(__Parametros.CodJogo)
            Dim lEtapas = From ET In objETapa.GetDetail(String.Empty)
                          Where ET.CODJOGO = ejogo.PKCODJOGO And ET.NUMETAPA = iNumEtapa
                          Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA
            Dim frmSubstituicaoExcep As New frmSubstituicaoExcep(Me, iNumEtapa, btnPontosEquipeA.Text, btnPontosEquipeB.Text, lEtapas(0).CODTIMEESQUERDA, IIf(ejogo.CODEQUIPEA = lEtapas(0).CODTIMEESQUERDA, lAtletasA, lAtletasB))
            frmSubstituicaoExcep.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message + " - btnSubExcepCasa_Click - linha: " & Erl)), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' This works like the home handler, but it takes the team on the right side (CODTIMEDIREITA)
    ''' of the current stage.
    ''' </summary>
    Private Sub btnSubExcepVisitante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubExcepVisitante.Click
        Try
            Dim objETapa As New csEtapa
            Dim ejogo As New csJogo
            ejogo.GetDetail(__Parametros.CodJogo)
            Dim lEtapas = From ET In objETapa.GetDetail(String.Empty)
                          Where ET.CODJOGO = ejogo.PKCODJOGO And ET.NUMETAPA = iNumEtapa
                          Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA
            Dim frmSubstituicaoExcep As New frmSubstituicaoExcep(Me, iNumEtapa, btnPontosEquipeA.Text, btnPontosEquipeB.Text, lEtapas(0).CODTIMEDIREITA, IIf(ejogo.CODEQUIPEA = lEtapas(0).CODTIMEDIREITA, lAtletasA, lAtletasB))
            frmSubstituicaoExcep.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message + " - btnSubExcepVisitante_Click - linha: " & Erl)), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnResumoTecnico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResumoTecnico.Click
    End Sub
    Private Sub btnPontoAPonto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPontoAPonto.Click

    End Sub
    ''' <summary>
    ''' The first delete button passes True to DeletePedidoTempo, and the second passes False.
    ''' </summary>
    Private Sub BtnExcluirTempo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExcluirTempo1.Click
        Try
            DeletePedidoTempo(True)
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message + " - BtnExcluirTempo1_Click - linha: " & Erl)), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub BtnExcluirTempo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExcluirTempo2.Click
        Try
            DeletePedidoTempo(False)
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message + " - BtnExcluirTempo2_Click - linha: " & Erl)), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
