''' <summary>
''' Shows, for the match in __Parametros.CodJogo, a per-athlete tally of foul actions in two grids:
''' one for team A and one for any other team. On load it joins action, athlete, team, fundamental
''' and lineup records and groups them into counts. It then folds those counts into one DataTable
''' row per shirt number per team. The SelectionChanged handlers keep both grids without a selected
''' row, and the exit button ends the dialog with Cancel.
''' </summary>
Public Class frmFaltasFut7

#Region "Variáveis"
    Private sSql As String = String.Empty
#End Region

#Region "Buttons"
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        ' Closes the dialog also while the window manager has not yet made it the active window,
        ' where Close() is ignored under Mono.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' The hand cursor shows only while the pointer is over the exit button; the MouseLeave handler
    ''' restores the default cursor.
    ''' </summary>
    Private Sub btnSair_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnSair_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "DataGridViewEquipeA"
    ''' <summary>
    ''' Clears every row's selection, including the one just made, so the grid never shows a
    ''' highlighted row. The count variable runs alongside the For Each so each row is addressed by
    ''' its index.
    ''' </summary>
    Private Sub dgvEquipeA_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvEquipeA.SelectionChanged
        Try
            Dim count As Integer = 0

            For Each row In dgvEquipeA.Rows
                dgvEquipeA.Rows.Item(count).Selected = False
                count = count + 1
            Next

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - dgvEquipeA_SelectionChanged - linha: " & Erl())))
        End Try
    End Sub
#End Region

#Region "DataGridViewEquipeB"
    ''' <summary>
    ''' Same behaviour as the team A handler, applied to the second grid.
    ''' </summary>
    Private Sub dgvEquipeB_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvEquipeB.SelectionChanged
        Try
            Dim count As Integer = 0

            For Each row In dgvEquipeB.Rows
                dgvEquipeB.Rows.Item(count).Selected = False
                count = count + 1
            Next

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - dgvEquipeB_SelectionChanged - linha: " & Erl())))
        End Try
    End Sub
#End Region

#Region "Forms"
    ''' <summary>
    ''' Reads the full details of all five data classes through GetDetail with an empty argument and
    ''' builds both grid tables. A failure before the binding step is reported through TrataErro and
    ''' leaves the grids unbound.
    ''' </summary>
    Private Sub frmFaltasAtletas_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Dim fundamentoLL As New GALRANIA.Dados.csFundamento
            Dim atletaLL As New GALRANIA.Dados.csAtleta
            Dim acaojogobLL As New GALRANIA.Dados.csAcaojogo
            Dim timeLL As New GALRANIA.Dados.csTime
            Dim escalacaojogoLL As New GALRANIA.Dados.csEscalacaojogo

            ' Keeps only the cards and individual fouls (77, 78, 83) of the current match, using the
            ' shirt number from this match's lineup. Grouping by shirt, name, code and team yields one
            ' count per athlete per foul type.
            Dim query = From AJ In acaojogobLL.GetDetail(String.Empty) Join A In atletaLL.GetDetail(String.Empty) On AJ.CODATLETA Equals A.PKCODATLETA
                        Join T In timeLL.GetDetail(String.Empty) On A.CODFILIADO Equals T.CODFILIADO
                        Join F In fundamentoLL.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals F.PKCODFUNDAMENTO
                        Join EJ In escalacaojogoLL.GetDetail(String.Empty) On A.PKCODATLETA Equals EJ.CODATLETA
                        Where (F.PKCODFUNDAMENTO = 77 Or F.PKCODFUNDAMENTO = 78 Or F.PKCODFUNDAMENTO = 83) And AJ.CODJOGO = __Parametros.CodJogo And EJ.CODJOGO = __Parametros.CodJogo
                        Order By EJ.NUMCAMISA
                        Group By EJ.NUMCAMISA, A.NOMATLETA, F.PKCODFUNDAMENTO, T.PKCODTIME Into faltas = Count(True)
                        Select NOMATLETA, NUMCAMISA, PKCODFUNDAMENTO, faltas, PKCODTIME


            ' Both tables share the same schema. The num_camisa column is the key that Select
            ' looks up below, and every count column starts at zero for a new athlete.
            Dim dtAtletaA As New DataTable
            dtAtletaA.Columns.Add("num_camisa", Type.GetType("System.Int32"))
            dtAtletaA.Columns.Add("nom_atleta", Type.GetType("System.String"))
            dtAtletaA.Columns.Add("qtd_amarelo", Type.GetType("System.Int32"))
            dtAtletaA.Columns.Add("qtd_vermelho", Type.GetType("System.Int32"))
            dtAtletaA.Columns.Add("qtd_FI", Type.GetType("System.Int32"))
            dtAtletaA.Columns.Add("qtd_FV", Type.GetType("System.Int32"))
            dtAtletaA.Columns.Add("qtd_FD", Type.GetType("System.Int32"))

            Dim dtAtletaB As New DataTable
            dtAtletaB.Columns.Add("num_camisa", Type.GetType("System.Int32"))
            dtAtletaB.Columns.Add("nom_atleta", Type.GetType("System.String"))
            dtAtletaB.Columns.Add("qtd_amarelo", Type.GetType("System.Int32"))
            dtAtletaB.Columns.Add("qtd_vermelho", Type.GetType("System.Int32"))
            dtAtletaB.Columns.Add("qtd_FI", Type.GetType("System.Int32"))
            dtAtletaB.Columns.Add("qtd_FV", Type.GetType("System.Int32"))
            dtAtletaB.Columns.Add("qtd_FD", Type.GetType("System.Int32"))

            ' Each query item is one athlete and foul-code pair, so the same athlete can arrive
            ' several times. Example: shirt 7 with two actions of code 77 and one of code 83 gives
            ' two items. The first creates the row with qtd_amarelo = 2, and the second finds that
            ' row through Select and sets qtd_FI = 1.
            For Each atleta In query
                Dim lsFaltas As DataRow()
                Dim dtRow As DataRow

                'Verifica se o Atleta já foi inserido
                If atleta.PKCODTIME = __Parametros.CodEquipeA Then
                    lsFaltas = dtAtletaA.Select("num_camisa = " & atleta.NUMCAMISA)
                Else
                    lsFaltas = dtAtletaB.Select("num_camisa = " & atleta.NUMCAMISA)
                End If

                If lsFaltas.Length > 0 Then
                    dtRow = lsFaltas(0)
                Else
                    'Novo atleta que ainda não foi inserido
                    If atleta.PKCODTIME = __Parametros.CodEquipeA Then
                        dtRow = dtAtletaA.NewRow()
                    Else
                        dtRow = dtAtletaB.NewRow()
                    End If

                    dtRow("num_camisa") = atleta.NUMCAMISA
                    dtRow("nom_atleta") = atleta.NOMATLETA
                    dtRow("qtd_amarelo") = 0
                    dtRow("qtd_vermelho") = 0
                    dtRow("qtd_FI") = 0
                    dtRow("qtd_FV") = 0
                    dtRow("qtd_FD") = 0
                End If

                ' Assignment rather than addition is enough because grouping leaves one count per
                ' code for each athlete. Codes other than these three leave the row unchanged.
                Select Case atleta.PKCODFUNDAMENTO
                    Case 77 : dtRow("qtd_amarelo") = atleta.faltas
                    Case 78 : dtRow("qtd_vermelho") = atleta.faltas
                    Case 83 : dtRow("qtd_FI") = atleta.faltas
                End Select

                ' Only rows created in this pass are added. A row found by Select already belongs
                ' to its table, and adding it again would throw.
                If lsFaltas.Length = 0 Then
                    If atleta.PKCODTIME = __Parametros.CodEquipeA Then
                        dtAtletaA.Rows.Add(dtRow)
                    Else
                        dtAtletaB.Rows.Add(dtRow)
                    End If
                End If
            Next

            ' Binding after the loop fills each grid once with the finished tables.
            dgvEquipeA.DataSource = dtAtletaA
            dgvEquipeB.DataSource = dtAtletaB

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - frmFaltasAtletas_Load - linha: " & Erl())))
        End Try
    End Sub
#End Region
End Class
