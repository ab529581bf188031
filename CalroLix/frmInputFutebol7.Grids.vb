' Handles the grids of the match-entry form. The two Comissao grids are coloured by the number in
' column 3. Clicks on the Titular and Comissao grids store the column 0 code of the clicked row in
' iCodAtletaSelecionado or iCodTecnicoSelecionado. On a confirmed click, the action grid deletes
' an action and reloads the grid. Every handler except the action-grid one returns at once while
' bMontaTela is True, and each handler catches its errors and shows them through TrataErro with
' the line from Erl.
Imports GALRANIA.Dados
Imports GALRANIA.Tools.Properties
Imports System.Xml.Serialization
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.ServiceModel
Imports DPUruNet


Partial Public Class frmInputFutebol7
    Inherits System.Windows.Forms.Form

#Region "Update Jogo"




    ''' <summary>
    ''' Colours a row's cells by the number in column 3: above 1 gives dark red with white text,
    ''' exactly 1 gives yellow, and below 1 keeps the grid's default style. For example, 2 gives
    ''' dark red, 1 gives yellow and 0 leaves the cell unchanged. The test reads the row rather than
    ''' the cell, so every cell in a row gets the same colours.
    ''' </summary>
    Private Sub dgvComissaoCasa_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvComissaoCasa.CellFormatting


        Try

            ' Skips colouring while bMontaTela is True, so cells formatted during that time keep
            ' the default colours until they are formatted again.
            If bMontaTela = True Then Exit Sub

            If dgvComissaoCasa.Rows(e.RowIndex).Cells(3).Value > 1 Then

                e.CellStyle.BackColor = Color.DarkRed
                e.CellStyle.ForeColor = Color.White

            ElseIf dgvComissaoCasa.Rows(e.RowIndex).Cells(3).Value = 1 Then

                e.CellStyle.BackColor = Color.Yellow

            End If

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - dgvTitularCasa_CellFormatting - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Applies the same colour rule as the home grid to the visiting grid's column 3.
    ''' </summary>
    Private Sub dgvComissaoVisitante_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvComissaoVisitante.CellFormatting

        Try

            If bMontaTela = True Then Exit Sub

            If dgvComissaoVisitante.Rows(e.RowIndex).Cells(3).Value > 1 Then

                e.CellStyle.BackColor = Color.DarkRed
                e.CellStyle.ForeColor = Color.White

            ElseIf dgvComissaoVisitante.Rows(e.RowIndex).Cells(3).Value = 1 Then

                e.CellStyle.BackColor = Color.Yellow

            End If

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - dgvTitularCasa_CellFormatting - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Stores column 0 of the clicked row as the selected athlete code.
    ''' </summary>
    Private Sub dgvTitularVisitante_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTitularVisitante.CellClick

        Try

            If bMontaTela = True Then Exit Sub

            ' The clicked row gives the player (SelectedRows may still hold the previous row
            ' when the click arrives); a header click keeps the previous player code.
            If e.RowIndex < 0 Then Exit Sub

            Me.iCodAtletaSelecionado = Me.dgvTitularVisitante.Rows(e.RowIndex).Cells(0).Value

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - dgvTitularVisitante_CellClick - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Both Titular grids write the same field, so the last click on either grid decides the
    ''' selected athlete.
    ''' </summary>
    Private Sub dgvTitularCasa_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTitularCasa.CellClick
        Try

            If bMontaTela = True Then Exit Sub

            ' As in the visiting grid, a header click keeps the previous code.
            If e.RowIndex < 0 Then Exit Sub

            Me.iCodAtletaSelecionado = Me.dgvTitularCasa.Rows(e.RowIndex).Cells(0).Value

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - dgvTitularCasa_CellClick - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Both Comissao grids share iCodTecnicoSelecionado, so the last click on either grid decides
    ''' the selected code, and a header click keeps the previous one.
    ''' </summary>
    Private Sub dgvComissaoVisitante_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvComissaoVisitante.CellClick
        Try

            If bMontaTela = True Then Exit Sub

            If e.RowIndex < 0 Then Exit Sub

            Me.iCodTecnicoSelecionado = Me.dgvComissaoVisitante.Rows(e.RowIndex).Cells(0).Value

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - dgvComissaoVisitante_CellClick - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub dgvComissaoCasa_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvComissaoCasa.CellClick
        Try

            If bMontaTela = True Then Exit Sub

            If e.RowIndex < 0 Then Exit Sub

            Me.iCodTecnicoSelecionado = Me.dgvComissaoCasa.Rows(e.RowIndex).Cells(0).Value

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - dgvComissaoCasa_CellClick - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#Region "Deletar"


    ''' <summary>
    ''' Unlike the other grid handlers, this one does not check bMontaTela.
    ''' </summary>
    Private Sub dgvAcoes_CellContentClick_1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAcoes.CellContentClick

        Try

            If e.RowIndex = -1 Then Exit Sub
            ' Column 2 is the delete cell, so clicks on any other column do nothing.
            If e.ColumnIndex = 2 Then

                ' Answering No leaves the grid untouched and returns focus to txtClick.
                If MessageBox.Show("Deseja deletar esta ação?", "Deletando Ação", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then

                    txtClick.Focus()
                    Exit Sub

                End If

                ' Only rows whose column 1 is 0 are deleted, using the action code in column
                ' 0. The row comes from CurrentRow, not e.RowIndex.
                Select Case dgvAcoes.CurrentRow.Cells(1).Value

                    Case 0

                        DeletarAcao(Me.dgvAcoes.CurrentRow.Cells(0).Value)

                End Select
                ' The reload runs after every confirmed click, even when column 1 was not 0 and
                ' nothing was deleted.
                carregaAcao()

            End If

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - dgvAcoes_CellContentClick - linha: " & Erl())), "Invalid Grid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Reached after a finished delete and after a caught error; only the header-row exit
        ' leaves focus where it was.
        txtClick.Focus()

    End Sub

#End Region
#End Region

End Class
