' Shows a dialog that lists the athletes of both teams in the current game, lets the user pick
' one, and records which kind of disqualifying foul (1, 2, 3 or C) to apply. On load, lineup and
' athlete records are joined per team, filtered to this game and to INDTITULAR False, sorted by
' foul count descending and bound to two grids. Athletes with more than one action in the game
' whose fundamento abbreviation contains "D" are left out. Rows are coloured by foul count, and
' selecting a row in one grid clears the other. Each foul button resolves the selected athlete,
' asks for confirmation and closes, after which the caller reads CodAtleta and TipoFalta.
Imports GALRANIA.Dados

Public Class frmFaltaDesqualificante

    ''' <summary>
    ''' Athlete code of the last resolved selection; DefineAtleta sets it and Load resets it to 0.
    ''' </summary>
    Private M_CodAtleta As Integer
    ''' <summary>
    ''' Código do jogador selecionado.
    ''' </summary>
    Public ReadOnly Property CodAtleta() As Integer
        Get
            Return M_CodAtleta
        End Get
    End Property

    ''' <summary>
    ''' Foul type stored by the confirmed button: "1", "2", "3" or "C". It stays empty when the
    ''' dialog is cancelled or closed without confirming, so an empty value means no foul was
    ''' chosen.
    ''' </summary>
    Private M_TipoFalta As String
    ''' <summary>
    ''' Tipo da falta a ser aplicada.
    ''' </summary>
    Public ReadOnly Property TipoFalta() As String
        Get
            Return M_TipoFalta
        End Get
    End Property

#Region " Form "

    '---E utilizado para cancelamentos
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        ' Closes the dialog also while the window manager has not yet made it the active window,
        ' where Close() is ignored under Mono.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub frmFaltasAtletas_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Escape reuses the exit button's handler, so it also ends the dialog with DialogResult
        ' Cancel.
        If e.KeyCode = Keys.Escape Then btnSair.PerformClick()
    End Sub


#End Region

    Private Sub frmFaltasAtletas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Resets both results so values from an earlier showing of the same instance are not
            ' returned if the user cancels this time.
            M_CodAtleta = 0
            M_TipoFalta = String.Empty

            Dim csEscalacaojogo As New csEscalacaojogo()
            Dim csAtleta As New csAtleta()
            Dim csEquipeA As New csTime()
            Dim csEquipeB As New csTime()
            Dim csJogo As New csJogo()
            Dim csAcaojogo As New csAcaojogo()
            Dim csFundamento As New csFundamento()


            Dim dtAtletasA As New DataTable
            Dim dtAtletasB As New DataTable

            ' Loads the game record; the queries below filter on its PKCODJOGO rather than on the
            ' parameter directly.
            csJogo.GetDetail(__Parametros.CodJogo)

            csEquipeA.GetDetail(__Parametros.CodEquipeA)
            csEquipeB.GetDetail(__Parametros.CodEquipeB)

            ' Both tables share one column layout, and the order matters: MudarCor reads the foul
            ' count by index 2, and DefineAtleta reads the athlete code from cell 4.
            With dtAtletasA.Columns
                .Add("nome", Type.GetType("System.String"))
                .Add("numero", Type.GetType("System.Int32"))
                .Add("faltas", Type.GetType("System.Int32"))
                .Add("desqualificado", Type.GetType("System.String"))
                .Add("cod_atleta", Type.GetType("System.Int32"))
            End With

            With dtAtletasB.Columns
                .Add("nome", Type.GetType("System.String"))
                .Add("numero", Type.GetType("System.Int32"))
                .Add("faltas", Type.GetType("System.Int32"))
                .Add("desqualificado", Type.GetType("System.String"))
                .Add("cod_atleta", Type.GetType("System.Int32"))
            End With

            '=== equipe A ========
            Dim newrowA As System.Data.DataRow

            ' Joins lineup entries to athletes on the athlete code and keeps team A entries of
            ' this game whose INDTITULAR is False. OrderByDescending puts the highest foul counts
            ' first, so counts 2, 5, 0 are listed as 5, 2, 0.
            Dim listDbEQA = (From EJ In csEscalacaojogo.GetDetail(String.Empty) _
                     Join ATL In csAtleta.GetDetail(String.Empty) On ATL.PKCODATLETA Equals EJ.CODATLETA _
                     Where EJ.CODTIME = __Parametros.CodEquipeA And EJ.CODJOGO = csJogo.PKCODJOGO And EJ.INDTITULAR = False _
                     Select nome = ATL.NOMATLETA, numero = EJ.NUMCAMISA, faltas = EJ.QTDFALTA, desqualificado = EJ.INDDESQUALIFICADO, ATL.PKCODATLETA _
                     ).OrderByDescending(Function(b) b.faltas) 'Order By faltas Desc

            '=== equipe B ========
            Dim newrowB As System.Data.DataRow

            ' Same query for team B; each grid is filled only with its own team's athletes.
            Dim listDbEQB = (From EJ In csEscalacaojogo.GetDetail(String.Empty) _
            Join ATL In csAtleta.GetDetail(String.Empty) On ATL.PKCODATLETA Equals EJ.CODATLETA _
            Where EJ.CODTIME = __Parametros.CodEquipeB And EJ.CODJOGO = csJogo.PKCODJOGO And EJ.INDTITULAR = False _
            Select nome = ATL.NOMATLETA, numero = EJ.NUMCAMISA, faltas = EJ.QTDFALTA, desqualificado = EJ.INDDESQUALIFICADO, ATL.PKCODATLETA _
          ).OrderByDescending(Function(b) b.faltas) 'Order By faltas Desc

            ' Each listed athlete is checked against this game's actions, and every iteration
            ' calls GetDetail again for both sources. With 0 or 1 matching actions the athlete is
            ' added; with 2 or more the athlete is skipped.
            For Each itemA In listDbEQA

                'Se o atleta estiver desqualificado, não deixa selecionar 
                Dim rAJDQ = From AJ In csAcaojogo.GetDetail(String.Empty) _
                            Join F In csFundamento.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals F.PKCODFUNDAMENTO _
                            Where AJ.CODATLETA = itemA.PKCODATLETA And AJ.CODJOGO = csJogo.PKCODJOGO And F.SGLFUNDAMENTO.Trim.Contains("D") _
                            Select AJ.PKCODACAOJOGO, F.SGLFUNDAMENTO
                'O count é maior que 1, pois um atleta desqualificatório normalmente possue duas faltas, uma de real e uma de desempenho(definida como DQ).
                'Por causa disso, o bloqueio não pode ser total
                If rAJDQ.Count > 1 Then
                    Continue For
                End If

                ' The disqualified flag is stored as trimmed text, which is why MudarCor compares
                ' it with the string "true" after lowering the case.
                newrowA = dtAtletasA.NewRow
                newrowA.Item("nome") = itemA.nome
                newrowA.Item("numero") = itemA.numero
                newrowA.Item("faltas") = itemA.faltas
                newrowA.Item("desqualificado") = itemA.desqualificado.ToString.Trim
                newrowA.Item("cod_atleta") = itemA.PKCODATLETA
                dtAtletasA.Rows.Add(newrowA)
            Next

            ' Applies the same skip rule and row building as the team A loop, for team B athletes.
            For Each itemB In listDbEQB

                'Se o atleta estiver desqualificado, não deixa selecionar 
                Dim rAJDQ = From AJ In csAcaojogo.GetDetail(String.Empty) _
                       Join F In csFundamento.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals F.PKCODFUNDAMENTO _
                      Where AJ.CODATLETA = itemB.PKCODATLETA And AJ.CODJOGO = csJogo.PKCODJOGO And F.SGLFUNDAMENTO.Trim.Contains("D") _
                      Select AJ.PKCODACAOJOGO 'teste, para saber o codigo correto a ser mostrado
                'O count é maior que 1, pois um atleta desqualificatório normalmente possue duas faltas, uma de real e uma de desempenho(definida como DQ).
                'Por causa disso, o bloqueio não pode ser total
                If rAJDQ.Count > 1 Then
                    Continue For
                End If

                newrowB = dtAtletasB.NewRow
                newrowB.Item("nome") = itemB.nome
                newrowB.Item("numero") = itemB.numero
                newrowB.Item("faltas") = itemB.faltas
                newrowB.Item("desqualificado") = itemB.desqualificado.ToString.Trim
                newrowB.Item("cod_atleta") = itemB.PKCODATLETA
                dtAtletasB.Rows.Add(newrowB)
            Next

            lblEquipeA.Text = csEquipeA.NOMTIME
            lblEquipeB.Text = csEquipeB.NOMTIME

            ' Binding must happen before MudarCor, which walks the grid rows and reads each row's
            ' bound DataRowView.
            dgvEquipeA.DataSource = dtAtletasA
            dgvEquipeB.DataSource = dtAtletasB

            Me.MudarCor()
        Catch ex As Exception
            ' Any failure while loading, including one rethrown by MudarCor, ends here and is
            ' shown in a message box; the form still opens, with whatever was bound before the
            ' failure.
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message + " - frmFaltasAtletas_Load - linha: " + CStr(Erl()))))
        End Try

    End Sub

    ''' <summary>
    ''' Colours the first three cells of each row. Exactly 4 fouls gives orange; exactly 5 fouls or
    ''' a disqualified flag of "true" gives red; anything else keeps the default colour. The 4-foul
    ''' test runs first, so a row with 4 fouls that is also flagged as disqualified shows orange,
    ''' not red.
    ''' </summary>
    Private Sub MudarCor()
        Try
            Dim icount As Integer
            'Colore as linhas dos grids com faltas vermelha

            'Equipe A
            icount = 0
            ' icount follows the position of the current row, so each row is addressed through
            ' dgvEquipeA.Rows by index.
            For Each ROWa In dgvEquipeA.Rows
                If (CType(dgvEquipeA.Rows(icount).DataBoundItem, System.Data.DataRowView)(2)).ToString = "4" Then
                    dgvEquipeA.Rows(icount).Cells(0).Style.ForeColor = Color.Orange
                    dgvEquipeA.Rows(icount).Cells(1).Style.ForeColor = Color.Orange
                    dgvEquipeA.Rows(icount).Cells(2).Style.ForeColor = Color.Orange
                ElseIf (CType(dgvEquipeA.Rows(icount).DataBoundItem, System.Data.DataRowView)(2)).ToString = "5" Or (CType(dgvEquipeA.Rows(icount).DataBoundItem, System.Data.DataRowView)("desqualificado")).ToString.ToLower.Trim = "true" Then
                    dgvEquipeA.Rows(icount).Cells(0).Style.ForeColor = Color.Red
                    dgvEquipeA.Rows(icount).Cells(1).Style.ForeColor = Color.Red
                    dgvEquipeA.Rows(icount).Cells(2).Style.ForeColor = Color.Red
                End If
                icount = icount + 1
            Next

            'Equipe B
            icount = 0
            ' Same colouring rules applied to the team B grid.
            For Each ROWb In dgvEquipeB.Rows
                If (CType(dgvEquipeB.Rows(icount).DataBoundItem, System.Data.DataRowView)(2)).ToString = "4" Then
                    dgvEquipeB.Rows(icount).Cells(0).Style.ForeColor = Color.Orange
                    dgvEquipeB.Rows(icount).Cells(1).Style.ForeColor = Color.Orange
                    dgvEquipeB.Rows(icount).Cells(2).Style.ForeColor = Color.Orange
                ElseIf (CType(dgvEquipeB.Rows(icount).DataBoundItem, System.Data.DataRowView)(2)).ToString = "5" Or (CType(dgvEquipeB.Rows(icount).DataBoundItem, System.Data.DataRowView)("desqualificado")).ToString.ToLower.Trim = "true" Then
                    dgvEquipeB.Rows(icount).Cells(0).Style.ForeColor = Color.Red
                    dgvEquipeB.Rows(icount).Cells(1).Style.ForeColor = Color.Red
                    dgvEquipeB.Rows(icount).Cells(2).Style.ForeColor = Color.Red
                End If
                icount = icount + 1
            Next
        Catch ex As Exception
            ' Rethrows with the method name attached instead of showing a message, leaving the
            ' reporting to the handler in the load routine.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message + " - MudarCor - linha: " + CStr(Erl()))))
        End Try
    End Sub

    ''' <summary>
    ''' Changes the cursor of the whole form, not only the button; MouseLeave restores the default.
    ''' </summary>
    Private Sub btnSair_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnSair_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Keeps the selection within one grid: when a whole row is selected here, every row in team
    ''' B's grid is deselected. That raises team B's SelectionChanged, but its SelectedRows count is
    ''' then 0, so the two handlers do not bounce back and forth.
    ''' </summary>
    Private Sub dgvEquipeA_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvEquipeA.SelectionChanged
        Try


            Dim icount As Integer

            icount = 0
            If dgvEquipeA.SelectedRows.Count > 0 Then
                For Each row As DataGridViewRow In dgvEquipeB.Rows
                    row.Selected = False
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message + " - dgvEquipeA_SelectionChanged - linha: " + CStr(Erl()))))
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the team A handler: a selected row here clears every row in team A's grid.
    ''' </summary>
    Private Sub dgvEquipeB_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvEquipeB.SelectionChanged
        Try


            Dim icount As Integer

            icount = 0
            If dgvEquipeB.SelectedRows.Count > 0 Then
                For Each row As DataGridViewRow In dgvEquipeA.Rows
                    row.Selected = False
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message + " - dgvEquipeB_SelectionChanged - linha: " + CStr(Erl()))))
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the athlete code of the selected row, reading cell 4 as the code. Team B is scanned
    ''' after team A, so if both grids had a selected row, team B's code would win; the selection
    ''' handlers normally prevent that case. Returns False when no row is selected or when the code
    ''' read is 0.
    ''' </summary>
    Private Function DefineAtleta() As Boolean
        M_CodAtleta = 0

        For Each row As DataGridViewRow In dgvEquipeA.Rows
            If row.Selected Then
                M_CodAtleta = CInt(row.Cells(4).Value)
                Exit For
            End If
        Next

        For Each row As DataGridViewRow In dgvEquipeB.Rows
            If row.Selected Then
                M_CodAtleta = CInt(row.Cells(4).Value)
                Exit For
            End If
        Next

        If M_CodAtleta <> 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Every foul button follows the same steps: require a selected athlete, ask for confirmation,
    ''' then store the foul type before closing so the caller can read it after the dialog ends.
    ''' </summary>
    Private Sub btnAcaoValor1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcaoValor1.Click
        Try
            If Not DefineAtleta() Then
                MessageBox.Show("Selecione o atleta responsável pela falta.")
                Exit Sub
            End If

            ' CodAtleta is already updated by DefineAtleta even if the user answers No, and the
            ' dialog then stays open, so only TipoFalta marks a confirmed choice.
            If MessageBox.Show("Tem certeza que deseja salvar uma falta desqualificatória 1?", "Atenção", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                M_TipoFalta = "1"
                Me.Close()
            End If

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message + " - btnAcaoValor1_Click - linha: " + CStr(Erl()))))
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the first foul button, storing "2" as the foul type.
    ''' </summary>
    Private Sub btnAcaoValor2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcaoValor2.Click
        Try
            If Not DefineAtleta() Then
                MessageBox.Show("Selecione o atleta responsável pela falta.")
                Exit Sub
            End If

            If MessageBox.Show("Tem certeza que deseja salvar uma falta desqualificatória 2?", "Atenção", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                M_TipoFalta = "2"
                Me.Close()
            End If

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message + " - btnAcaoValor2_Click - linha: " + CStr(Erl()))))
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the first foul button, storing "3" as the foul type.
    ''' </summary>
    Private Sub btnAcaoValor3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcaoValor3.Click
        Try
            If Not DefineAtleta() Then
                MessageBox.Show("Selecione o atleta responsável pela falta.")
                Exit Sub
            End If

            If MessageBox.Show("Tem certeza que deseja salvar uma falta desqualificatória 3?", "Atenção", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                M_TipoFalta = "3"
                Me.Close()
            End If

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message + " - btnAcaoValor3_Click - linha: " + CStr(Erl()))))
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the other foul buttons, storing "C" for the compensated case named in the
    ''' prompt.
    ''' </summary>
    Private Sub btnAcaoValorC_Click(sender As Object, e As EventArgs) Handles btnAcaoValorC.Click
        Try
            If Not DefineAtleta() Then
                MessageBox.Show("Selecione o atleta responsável pela falta.")
                Exit Sub
            End If

            If MessageBox.Show("Tem certeza que deseja salvar uma falta desqualificatória compensado?", "Atenção", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                M_TipoFalta = "C"
                Me.Close()
            End If

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message + " - btnAcaoValorC_Click - linha: " + CStr(Erl()))))
        End Try
    End Sub
End Class
