' Handles grid formatting, the penalty-shootout button and the captain-change buttons of
' frmInputFutsal. The three CellFormatting handlers color a row from a numeric column: above 1
' gives dark red with white text, exactly 1 gives yellow, and any other value keeps the default
' style. The shootout button works in two modes chosen by its caption text: it opens
' frmSeteMetros, but only at the final stage, at full time and with a tied score, or it shows
' frmRelSeteMetros. The captain buttons load the home or visitor team from the codes in
' __Parametros and pass its name and key to frmAlteracaoCapitao.
Option Explicit On

Imports System.Drawing
Imports GALRANIA.Dados
Imports CB.Tools.Controles
Imports GALRANIA.Tools

''' <summary>
''' Partial class com eventos disputados no jogo.
''' ESPECÍFICO PARA FUTSAL.
''' </summary>
Partial Public Class frmInputFutsal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column 3 is read whatever cell is being formatted, so the whole row takes the same color.
    ''' For example, a value of 2 paints dark red, 1 paints yellow and 0 leaves the row unchanged.
    ''' The comparison relies on late binding of the cell's Object value.
    ''' </summary>
    Private Sub dgvReservaVisitante_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvReservaVisitante.CellFormatting
        Try
            If dgvReservaVisitante.Rows(e.RowIndex).Cells(3).Value > 1 Then
                e.CellStyle.BackColor = Color.DarkRed
                e.CellStyle.ForeColor = Color.White
            ElseIf dgvReservaVisitante.Rows(e.RowIndex).Cells(3).Value = 1 Then
                e.CellStyle.BackColor = Color.Yellow
            End If
        Catch ex As Exception
            ' Errors are shown in a message box rather than rethrown, with Erl() appended to the
            ' text.
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - dgvTitularCasa_CellFormatting - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same coloring rule as the visitor reserve grid, but the count sits in column 2.
    ''' </summary>
    Private Sub dgvComissaoCasa_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvComissaoCasa.CellFormatting
        Try
            If dgvComissaoCasa.Rows(e.RowIndex).Cells(2).Value > 1 Then
                e.CellStyle.BackColor = Color.DarkRed
                e.CellStyle.ForeColor = Color.White
            ElseIf dgvComissaoCasa.Rows(e.RowIndex).Cells(2).Value = 1 Then
                e.CellStyle.BackColor = Color.Yellow
            End If
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - dgvTitularCasa_CellFormatting - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same as dgvComissaoCasa, applied to the visitor staff grid.
    ''' </summary>
    Private Sub dgvComissaoVisitante_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvComissaoVisitante.CellFormatting
        Try
            If dgvComissaoVisitante.Rows(e.RowIndex).Cells(2).Value > 1 Then
                e.CellStyle.BackColor = Color.DarkRed
                e.CellStyle.ForeColor = Color.White
            ElseIf dgvComissaoVisitante.Rows(e.RowIndex).Cells(2).Value = 1 Then
                e.CellStyle.BackColor = Color.Yellow
            End If
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - dgvTitularCasa_CellFormatting - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnDisputaPenalti_Click(sender As Object, e As System.EventArgs) Handles btnDisputaPenalti.Click
        Try
            ' The caption, including its vbCrLf break, must match exactly. A caption that matches
            ' neither text makes the click do nothing.
            If btnDisputaPenalti.Text = "DISPUTA DE " & vbCrLf & "PENALTIS" Then

                Dim oCSA As New csCompeticao
                Dim oSJF As New csJogo
                ' The game is loaded first because its CODCOMPETICAO selects the competition whose
                ' QTDPERIODOS marks the last stage.
                oSJF.GetDetail(__Parametros.CodJogo)
                oCSA.GetDetail(oSJF.CODCOMPETICAO)

                ' The scores are compared as button text. For example, with 2 periods, stage 2,
                ' "3" against "3" and iTempo equal to iTempoTotal, the shootout form opens.
                If iNumEtapa >= oCSA.QTDPERIODOS And btnPontosEquipeA.Text = btnPontosEquipeB.Text And iTempo = iTempoTotal Then
                    Dim frm As New frmSeteMetros(Me)
                    ' The dialog receives Me and is modal, so this form waits until the shootout
                    ' window closes.
                    frm.ShowDialog()
                Else
                    MessageBox.Show("Só é possível fazer a disputa de penaltis na última etapa, com o jogo empatado.")
                End If
            ElseIf btnDisputaPenalti.Text = "RELATÓRIO DA DISPUTA DE " & vbCrLf & "PENALTIS" Then
                Dim frm As New frmRelSeteMetros()
                ' The report opens non-modally, so this form stays usable.
                frm.Show()
            End If
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnDisputaPenalti_Click - linha: " & Erl())), "Protesto", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub AlterarCapCasa_Click(sender As System.Object, e As System.EventArgs) Handles AlterarCapCasa.Click
        Try
            Dim oTimeCas As New csTime
            oTimeCas.GetDetail(__Parametros.CodEquipeA)
            Dim strTimeCas As String = oTimeCas.NOMTIME
            Dim iCodTimeCasa As Integer = oTimeCas.PKCODTIME
            Dim frm As New frmAlteracaoCapitao(strTimeCas, iCodTimeCasa, Me, False)
            frm.ShowDialog()
        Catch ex As Exception
            ' The rethrown exception carries only the message, without the original type or stack
            ' trace.
            Throw New Exception(ex.Message.ToString)
        End Try
    End Sub

    Private Sub AlterarCapVisitante_Click(sender As System.Object, e As System.EventArgs) Handles AlterarCapVisitante.Click
        Try
            Dim oTimeVis As New csTime
            ' Mirrors the home handler, but uses CodEquipeB.
            oTimeVis.GetDetail(__Parametros.CodEquipeB)
            Dim strTimeVis As String = oTimeVis.NOMTIME
            Dim iCodTimeVis As Integer = oTimeVis.PKCODTIME
            Dim frm As New frmAlteracaoCapitao(strTimeVis, iCodTimeVis, Me, False)
            frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception(ex.Message.ToString)
        End Try
    End Sub

End Class
