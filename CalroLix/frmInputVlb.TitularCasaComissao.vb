' Handles row selection in the home starters grid and both staff grids, and colors the staff rows
' by penalty. Picking a row in the starters grid while iCodAtletaSelecionado is set proposes a
' substitution; picking one with no player id set looks for an earlier substitution to undo. Both
' paths call Substituicao later through BeginInvoke. Picking a staff row stores its id and the
' stage's team code and clears the player id. Every handler finds the team sides from the stage
' row that matches the game code and iNumEtapa.
Imports System.Linq

Imports GALRANIA.Dados
Imports CL
Imports GALRANIA.Tools
Imports System.Drawing
Imports System.Windows
Imports DPUruNet
Imports System

Imports Microsoft.Reporting.WinForms

Partial Public Class frmInputVlb
    Inherits System.Windows.Forms.Form

#Region "Declaração das Variáveis"
    'ID do atleta selecionado nos grids

    'Classes complementares
#End Region


#Region "Seleção da linha de atletas dos times A e B"
    'Atleta TIME A
    Private Sub dgvTitularCasa_SelectionChanged(sender As Object, e As EventArgs) Handles dgvTitularCasa.SelectionChanged
        Try
            ' Selection is ignored while the screen is being built, after the game has ended, or
            ' while the timer panel is shown; these early exits also skip the final focus call.
            If bMontaTela = True Then Exit Sub
            If bJogoFinalizado = True Then Exit Sub
            If pnlCronometro.Visible = True Then Exit Sub
            ' Only the first staff row is deselected, and the staff id is reset, so a player pick
            ' and a staff pick are not both active.
            If dgvComissaoCasa.Rows.Count > 0 Then dgvComissaoCasa.Rows(0).Selected = False
            iCodTecnicoSelecionado = 0

            If dgvTitularCasa.SelectedRows.Count = 1 Then
                ' Column 2 holds the player's penalty level: a value of 2 rejects the row and
                ' clears the grids, while 1 is still accepted.
                If dgvTitularCasa.SelectedRows(0).Cells(2).Value > 1 Then
                    MessageBox.Show("Este atleta está desqualificado.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    iCodReservaSelecionado = 0
                    Me.limparGrids()
                Else
                    ' Column 0 holds the player id.
                    iCodReservaSelecionado = dgvTitularCasa.SelectedRows(0).Cells(0).Value
                End If
            Else
                iCodReservaSelecionado = 0
            End If

            Dim oEscJogo As New GALRANIA.Dados.csEscalacaojogo
            Dim oEtapa As New csEtapa
            Dim oJogo As New csJogo
            oJogo.GetDetail(__Parametros.CodJogo)

            ' The query is deferred, so each CodTimes(0), including the one inside the later
            ' BeginInvoke lambda, reads the stage table again to get the left-side team code.
            Dim CodTimes = From ET In oEtapa.GetDetail Where ET.CODJOGO = __Parametros.CodJogo And ET.NUMETAPA = iNumEtapa Select ET.CODTIMEESQUERDA

            ' Both ids set means a player was chosen before this row, so the two are swapped; with
            ' only this row set, the code looks for a substitution to undo.
            If iCodReservaSelecionado > 0 And iCodAtletaSelecionado > 0 Then
                'FAZ SUBSTITUIÇÃO

                Dim TitularEntra = oEscJogo.GetDetail("cod_jogo = " & __Parametros.CodJogo & " and cod_atleta = " & iCodAtletaSelecionado)
                ' Each lineup lookup filters by game and athlete; if either one comes back empty,
                ' the grids are cleared and nothing is swapped.
                Dim ReservaEntra = oEscJogo.GetDetail("cod_jogo = " & __Parametros.CodJogo & " and cod_atleta = " & iCodReservaSelecionado)

                Dim bCapitao As Boolean = False

                ' The captain flag comes from lAtletasA when the left team is team A, otherwise
                ' from lAtletasB; it only adds the new-captain warning to the prompt.
                If CodTimes(0) = oJogo.CODEQUIPEA Then
                    For Each AT As clsAtletasVolei In lAtletasA
                        If iCodAtletaSelecionado = AT.codAtleta Then bCapitao = AT.bCapitao : Exit For
                    Next
                Else
                    For Each AT As clsAtletasVolei In lAtletasB
                        If iCodAtletaSelecionado = AT.codAtleta Then bCapitao = AT.bCapitao : Exit For
                    Next
                End If

                If ReservaEntra.Count > 0 And TitularEntra.Count > 0 Then
                    ' Players from different teams cannot be swapped, so a mismatch only clears
                    ' the grids.
                    If ReservaEntra(0).CODTIME = TitularEntra(0).CODTIME Then
                        If MessageBox.Show("Deseja substituir o atleta nº " & TitularEntra(0).NUMCAMISA & " pelo atleta nº " & ReservaEntra(0).NUMCAMISA & "?" & IIf(bCapitao = True, " Caso sim, deverá escolher um novo capitão.", ""), "Substituição", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            ' BeginInvoke: the bench grid is rebound after its mouse-down ends (rebinding inside it crashes Mono's DataGridView).
                            Call BeginInvoke(New Action(Sub() Substituicao(CodTimes(0), False)))
                        Else
                            Me.limparGrids()
                        End If
                    Else
                        Me.limparGrids()
                    End If
                Else
                    Me.limparGrids()
                End If

            ElseIf iCodReservaSelecionado > 0 Then
                'Volta reserva

                Dim oSubs As New GALRANIA.Dados.csSubstituicao
                ' Finds the substitutions in this game and stage in which the selected athlete
                ' left, joins the lineup twice for shirt numbers and libero flags, and keeps only
                ' rows whose entering athlete is marked as a starter.
                Dim qSubs = From SU In oSubs.GetDetail
                            Join ATLentr In oEscJogo.GetDetail On SU.CODATLETAENTRADA Equals ATLentr.CODATLETA
                            Join ATLsai In oEscJogo.GetDetail On SU.CODATLETASAIDA Equals ATLsai.CODATLETA
                            Join EJ In oEscJogo.GetDetail On SU.CODATLETAENTRADA Equals EJ.CODATLETA
                            Where SU.CODJOGO = __Parametros.CodJogo And SU.NUMETAPA = iNumEtapa And SU.CODATLETASAIDA = iCodReservaSelecionado And EJ.INDTITULAR
                            Select CodEntrada = SU.CODATLETAENTRADA, CodSaida = SU.CODATLETASAIDA, NumEntrada = ATLentr.NUMCAMISA, NumSaida = ATLsai.NUMCAMISA, LiberoEntra = ATLentr.INDLIBERO, LiberoSai = ATLsai.INDLIBERO

                If qSubs.Count > 0 Then
                    ' The undo is offered only for a single match, or when the last match involves
                    ' a libero; for example, two regular substitutions for the same athlete give
                    ' no prompt. Each Count and index call runs the query again.
                    If qSubs.Count < 2 Or qSubs(qSubs.Count - 1).LiberoEntra = True Or qSubs(qSubs.Count - 1).LiberoSai = True Then
                        If MessageBox.Show("Deseja voltar o atleta nº " & qSubs(qSubs.Count - 1).NumSaida & " para a posição do atleta nº " & qSubs(qSubs.Count - 1).NumEntrada & "?", "Substituição", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            ' The athlete who entered becomes the selected player, so Substituicao
                            ' swaps the pair back.
                            iCodAtletaSelecionado = qSubs(qSubs.Count - 1).CodEntrada
                            Call BeginInvoke(New Action(Sub() Substituicao(CodTimes(0), False)))
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' The handler name is appended to the message before it goes through TrataErro.
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - dgvTitularCasa_SelectionChanged - linha: " & Erl()))), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' The text box gets focus after the Try block, so this runs only when no Exit Sub was
        ' taken.
        txtClick.Focus()
    End Sub


    'COMISSÃO TÉCNICA TIME CASA
    Private Sub dgvComissaoCasa_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles dgvComissaoCasa.DataBindingComplete
        ' After each bind, every staff row is matched by its column 0 id against the left team's
        ' staff list (lProfissionaisA when that team is team A). Penalty 1 paints the row yellow
        ' and any value above 1 paints it red; rows with no penalty keep their style.
        Dim oEtapa As New GALRANIA.Dados.csEtapa
        Dim oJogo As New csJogo
        oJogo.GetDetail(__Parametros.CodJogo)

        Dim CodTimes = From ET In oEtapa.GetDetail Where ET.CODJOGO = __Parametros.CodJogo And ET.NUMETAPA = iNumEtapa Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA

        For i As Integer = 0 To dgvComissaoCasa.Rows.Count - 1
            ' IIf evaluates both lists and returns an Object, so the loop runs over the chosen
            ' list late-bound.
            For Each pe As clsProfissionaisVolei In IIf(CodTimes(0).CODTIMEESQUERDA = oJogo.CODEQUIPEA, lProfissionaisA, lProfissionaisB)
                If pe.codProfissional = dgvComissaoCasa.Rows(i).Cells(0).Value Then
                    If pe.iPenalidade = 1 Then
                        For x As Integer = 0 To dgvComissaoCasa.Columns.Count - 1
                            dgvComissaoCasa.Rows(i).Cells(x).Style.BackColor = Color.Yellow
                        Next
                    ElseIf pe.iPenalidade > 1 Then
                        For x As Integer = 0 To dgvComissaoCasa.Columns.Count - 1
                            dgvComissaoCasa.Rows(i).Cells(x).Style.BackColor = Color.Red
                        Next
                    End If
                End If
            Next
        Next
    End Sub

    Private Sub dgvComissaoCasa_SelectionChanged(sender As Object, e As EventArgs) Handles dgvComissaoCasa.SelectionChanged
        Try
            If dgvComissaoCasa.SelectedRows.Count = 1 Then
                ' Column 2 is the staff penalty level; from 2 the member is excluded. The handler
                ' exits before any id changes, so the earlier choice stays.
                If dgvComissaoCasa.SelectedRows(0).Cells(2).Value >= 2 Then
                    MessageBox.Show("Este membro da comissão está excluido do jogo.", "Irregular", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                Dim oEtapa As New GALRANIA.Dados.csEtapa
                ' The home staff belongs to the left-side team of the current stage.
                Dim CodTimes = From ET In oEtapa.GetDetail Where ET.CODJOGO = __Parametros.CodJogo And ET.NUMETAPA = iNumEtapa Select ET.CODTIMEESQUERDA

                iCodAtletaSelecionado = 0
                ' The team code is set before the player row is deselected, so it stays as the
                ' team of the chosen staff member.
                iCodTimeSelecionado = CodTimes(0)
                Dim iCodTecnico As Integer = dgvComissaoCasa.SelectedRows(0).Cells(0).Value

                If dgvTitularCasa.Rows.Count > 0 Then dgvTitularCasa.Rows(0).Selected = False
                ' Deselecting the player row can raise the player grid's SelectionChanged handler,
                ' which clears the staff id and the staff row, so the staff id is stored and the
                ' player id cleared again after it.
                iCodTecnicoSelecionado = iCodTecnico
                iCodAtletaSelecionado = 0
            End If
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - dgvComissaoCasa - linha: " & Erl()))), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' An excluded staff member leaves through Exit Sub above, so focus is not moved in that
        ' case.
        txtClick.Focus()
    End Sub

    'COMISSÃO TÉCNICA TIME VISITANTE
    Private Sub dgvComissaoVisitante_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles dgvComissaoVisitante.DataBindingComplete
        ' Same coloring as the home staff grid, but the list is picked from the right-side team of
        ' the stage.
        Dim oEtapa As New GALRANIA.Dados.csEtapa
        Dim oJogo As New csJogo
        oJogo.GetDetail(__Parametros.CodJogo)

        Dim CodTimes = From ET In oEtapa.GetDetail Where ET.CODJOGO = __Parametros.CodJogo And ET.NUMETAPA = iNumEtapa Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA

        For i As Integer = 0 To dgvComissaoVisitante.Rows.Count - 1
            ' Compares CODTIMEDIREITA with team A to choose between lProfissionaisA and
            ' lProfissionaisB.
            For Each pe As clsProfissionaisVolei In IIf(CodTimes(0).CODTIMEDIREITA = oJogo.CODEQUIPEA, lProfissionaisA, lProfissionaisB)
                If pe.codProfissional = dgvComissaoVisitante.Rows(i).Cells(0).Value Then
                    If pe.iPenalidade = 1 Then
                        For x As Integer = 0 To dgvComissaoVisitante.Columns.Count - 1
                            dgvComissaoVisitante.Rows(i).Cells(x).Style.BackColor = Color.Yellow
                        Next
                    ElseIf pe.iPenalidade > 1 Then
                        For x As Integer = 0 To dgvComissaoVisitante.Columns.Count - 1
                            dgvComissaoVisitante.Rows(i).Cells(x).Style.BackColor = Color.Red
                        Next
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' This mirrors the home staff handler but has no Try block, so an exception here is not
    ''' reported through TrataErro.
    ''' </summary>
    Private Sub dgvComissaoVisitante_SelectionChanged(sender As Object, e As EventArgs) Handles dgvComissaoVisitante.SelectionChanged
        If dgvComissaoVisitante.SelectedRows.Count = 1 Then
            ' Column 2 is the penalty level; from 2 the member is rejected and the earlier ids
            ' stay as they were.
            If dgvComissaoVisitante.SelectedRows(0).Cells(2).Value >= 2 Then
                MessageBox.Show("Este membro da comissão está excluido do jogo.", "Irregular", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim oEtapa As New GALRANIA.Dados.csEtapa
            ' The visiting staff belongs to the right-side team of the current stage.
            Dim CodTimes = From ET In oEtapa.GetDetail Where ET.CODJOGO = __Parametros.CodJogo And ET.NUMETAPA = iNumEtapa Select ET.CODTIMEDIREITA

            iCodAtletaSelecionado = 0
            iCodTimeSelecionado = CodTimes(0)
            Dim iCodTecnico As Integer = dgvComissaoVisitante.SelectedRows(0).Cells(0).Value

            ' Deselecting the visiting starter row comes before the staff id is stored and the
            ' player id cleared again, in the same order as in the home handler.
            If dgvTitularVisitante.Rows.Count > 0 Then dgvTitularVisitante.Rows(0).Selected = False
            iCodTecnicoSelecionado = iCodTecnico
            iCodAtletaSelecionado = 0
        End If
    End Sub

#End Region


End Class
