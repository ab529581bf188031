' Shows, for the game in __Parametros.CodJogo, how many times each player recorded fundamentos 41
' to 45, as one grid per team. The load handler reads five full detail sets, joins actions to
' athlete, team, fundamento and lineup, keeps only this game's rows, and counts them per shirt
' number, athlete, fundamento and team. The counts are then pivoted into two DataTables with one
' row per shirt number and one column per fundamento. The selection handlers clear every selection
' so the grids only display data.
Imports GALRANIA
Imports GALRANIA.Dados
Imports GALRANIA.Tools
Public Class frmFaltasFutsal

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        ' Closes the dialog also while the window manager has not yet made it the active window,
        ' where Close() is ignored under Mono.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Dim sSql As String = String.Empty

    Private Sub frmFaltasAtletas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim oFund As New csFundamento
            Dim oAtleta As New csAtleta
            Dim oAcaojogo As New csAcaojogo
            Dim oTime As New csTime
            Dim oEscala As New csEscalacaojogo

            ' GetDetail is called with an empty filter, so every action and athlete is loaded and
            ' the game filter is applied later in memory.
            Dim dtgAcao = oAcaojogo.GetDetail(String.Empty)
            Dim dtgJogador = oAtleta.GetDetail(String.Empty)

            ' Inner join: an action whose CODATLETA has no matching athlete is dropped.
            Dim joinJogadorAcao = From AJ In dtgAcao _
                         Join A In dtgJogador _
                         On AJ.CODATLETA Equals A.PKCODATLETA _
                         Select AJ, A

            Dim dtgTime = oTime.GetDetail(String.Empty)

            ' The team is reached through the athlete's CODFILIADO, not through the action, so
            ' each team row that shares that CODFILIADO yields its own joined row.
            Dim joinTimeAcao = From b In joinJogadorAcao _
                               Join T In dtgTime _
                               On b.A.CODFILIADO Equals T.CODFILIADO _
                               Select b, T

            Dim dtgFund = oFund.GetDetail(String.Empty)

            Dim joinFundAcao = From b In joinTimeAcao _
                                 Join F In dtgFund _
                                 On b.b.AJ.CODFUNDAMENTO Equals F.PKCODFUNDAMENTO _
                                 Select b, F

            Dim dtgEscala = oEscala.GetDetail(String.Empty)

            ' Both the action and the lineup entry must belong to the current game; without the
            ' EJ.CODJOGO test, an athlete's lineup rows from other games would multiply each
            ' action.
            Dim joinEscalaAcao = From b In joinFundAcao _
                                 Join EJ In dtgEscala _
                                 On b.b.b.A.PKCODATLETA Equals EJ.CODATLETA _
                                 Select b.b.b.AJ, b.b.b.A, b.b.T, b.F, EJ _
                                 Where F.PKCODFUNDAMENTO >= 41 And F.PKCODFUNDAMENTO <= 45 _
                                 And AJ.CODJOGO = __Parametros.CodJogo And EJ.CODJOGO = __Parametros.CodJogo _
                                 Order By EJ.NUMCAMISA

            ' Count(True) counts the joined rows in each group; for example, three actions of
            ' fundamento 43 by shirt 7 give faltas = 3.
            Dim r = From b In joinEscalaAcao _
                    Group By b.EJ.NUMCAMISA, _
                               b.A.NOMATLETA, _
                               b.F.PKCODFUNDAMENTO, _
                               b.T.PKCODTIME Into faltas = Count(True) Select NOMATLETA, NUMCAMISA, PKCODFUNDAMENTO, faltas, PKCODTIME

            ' Both tables share one layout; each qtd_ column holds the count of one fundamento,
            ' starting at 0.
            Dim dtgEquipeA As New DataTable
            dtgEquipeA.Columns.Add("num_camisa", Type.GetType("System.Int32"))
            dtgEquipeA.Columns.Add("nom_atleta", Type.GetType("System.String"))
            dtgEquipeA.Columns.Add("qtd_amarelo", Type.GetType("System.Int32"))
            dtgEquipeA.Columns.Add("qtd_vermelho", Type.GetType("System.Int32"))
            dtgEquipeA.Columns.Add("qtd_FI", Type.GetType("System.Int32"))
            dtgEquipeA.Columns.Add("qtd_FV", Type.GetType("System.Int32"))
            dtgEquipeA.Columns.Add("qtd_FD", Type.GetType("System.Int32"))

            Dim dtgEquipeB As New DataTable
            dtgEquipeB.Columns.Add("num_camisa", Type.GetType("System.Int32"))
            dtgEquipeB.Columns.Add("nom_atleta", Type.GetType("System.String"))
            dtgEquipeB.Columns.Add("qtd_amarelo", Type.GetType("System.Int32"))
            dtgEquipeB.Columns.Add("qtd_vermelho", Type.GetType("System.Int32"))
            dtgEquipeB.Columns.Add("qtd_FI", Type.GetType("System.Int32"))
            dtgEquipeB.Columns.Add("qtd_FV", Type.GetType("System.Int32"))
            dtgEquipeB.Columns.Add("qtd_FD", Type.GetType("System.Int32"))

            ' Each group fills one column of one row. For example, if shirt 7 has groups for 41
            ' (1) and 43 (3), the first group creates the row with zeros and sets qtd_amarelo to
            ' 1, and the second finds that row and sets qtd_FI to 3.
            For Each lst In r
                Dim newRow As DataRow
                Dim filtro() As DataRow

                ' Any team code other than CodEquipeA goes to table B.
                If lst.PKCODTIME = __Parametros.CodEquipeA Then
                    ' The filter is matched on shirt number only, so two athletes in the same team
                    ' with one shirt number share a row.
                    filtro = dtgEquipeA.Select("num_camisa = " & lst.NUMCAMISA)
                Else
                    filtro = dtgEquipeB.Select("num_camisa = " & lst.NUMCAMISA)
                End If

                ' A row found by Select is already in the table, so it is edited in place.
                If filtro.Length > 0 Then
                    newRow = filtro(0)
                Else
                    If lst.PKCODTIME = __Parametros.CodEquipeA Then
                        newRow = dtgEquipeA.NewRow
                    Else
                        newRow = dtgEquipeB.NewRow
                    End If

                    newRow("num_camisa") = lst.NUMCAMISA
                    newRow("nom_atleta") = lst.NOMATLETA
                    newRow("qtd_amarelo") = 0
                    newRow("qtd_vermelho") = 0
                    newRow("qtd_FI") = 0
                    newRow("qtd_FV") = 0
                    newRow("qtd_FD") = 0
                End If

                ' Any fundamento outside 41 to 45 would change no column, but the query's Where
                ' has already removed those.
                Select Case lst.PKCODFUNDAMENTO
                    Case 41 : newRow("qtd_amarelo") = lst.faltas
                    Case 42 : newRow("qtd_vermelho") = lst.faltas
                    Case 43 : newRow("qtd_FI") = lst.faltas
                    Case 44 : newRow("qtd_FV") = lst.faltas
                    Case 45 : newRow("qtd_FD") = lst.faltas
                End Select

                ' Only rows created in this pass are added; adding a found row again would throw,
                ' because it already belongs to the table.
                If filtro.Length = 0 Then
                    If lst.PKCODTIME = __Parametros.CodEquipeA Then
                        dtgEquipeA.Rows.Add(newRow)
                    Else
                        dtgEquipeB.Rows.Add(newRow)
                    End If
                End If
            Next

            dgvEquipeA.DataSource = dtgEquipeA
            dgvEquipeB.DataSource = dtgEquipeB

        Catch ex As Exception
            ' Any failure in loading or joining is shown in a message and leaves both grids
            ' unbound.
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - frmFaltasAtletas_Load - linha: " & Erl)))
        End Try

    End Sub

    Private Sub btnSair_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.MouseEnter
        ' The hand cursor is shown only while the pointer is over the exit button, and MouseLeave
        ' restores the default.
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnSair_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Whenever a selection happens, it is cleared at once by walking every row by index, so no row
    ''' stays highlighted.
    ''' </summary>
    Private Sub dgvEquipeA_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvEquipeA.SelectionChanged
        Try
            Dim x As Integer = 0
            For Each dtg In dgvEquipeA.Rows
                dgvEquipeA.Rows(x).Selected = False
                x += 1
            Next
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - dgvEquipeA_SelectionChanged - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Does the same for the team B grid.
    ''' </summary>
    Private Sub dgvEquipeB_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvEquipeB.SelectionChanged
        Try
            Dim x As Integer = 0
            For Each dtg In dgvEquipeB.Rows
                dgvEquipeB.Rows(x).Selected = False
                x += 1
            Next
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - dgvEquipeB_SelectionChanged - linha: " & Erl)))
        End Try
    End Sub

End Class
