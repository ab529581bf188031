' Shows how many fouls each player on the two teams of one game has, with the data read once when
' the form opens. The load handler reads the game and both teams by the codes in __Parametros. It
' joins lineup entries with athlete records for each team, sorts them by fouls in descending order
' and copies them into two DataTables bound to the grids. MudarCor then colors rows by foul count
' and disqualification, so it must run after binding. The selection handlers deselect every row,
' and Escape goes through the same exit path as the button.
Imports GALRANIA.Dados
Imports GALRANIA.Tools

Public Class frmFaltasAtletas

#Region "Eventos"

    ''' <summary>
    ''' Closes and then disposes the form; the Escape key reaches this handler through PerformClick.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub frmFaltasAtletas_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.Escape Then
            Me.btnSair.PerformClick()
        End If
    End Sub

    Private Sub frmFaltasAtletas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            Dim mEscalacaoJogo As New csEscalacaojogo
            Dim mAtleta As New csAtleta
            Dim mTimeA As New csTime
            Dim mTimeB As New csTime
            Dim mJogo As New csJogo
            Dim tblDetalheTimeA As New DataTable
            Dim tblDetalheTimeB As New DataTable
            Dim Linha As DataRow
            ' The game is loaded first because both queries filter on mJogo.PKCODJOGO rather than
            ' on __Parametros.CodJogo directly.
            mJogo.GetDetail(__Parametros.CodJogo)
            mTimeA.GetDetail(__Parametros.CodEquipeA)
            mTimeB.GetDetail(__Parametros.CodEquipeB)

            ' Column order matters: MudarCor reads the foul count by position (Item(2)), so
            ' "faltas" must stay the third column.
            With tblDetalheTimeA.Columns
                .Add("nome", Type.GetType("System.String"))
                .Add("numero", Type.GetType("System.Int32"))
                .Add("faltas", Type.GetType("System.Int32"))
                .Add("desqualificado", Type.GetType("System.String"))
            End With
            With tblDetalheTimeB.Columns
                .Add("nome", Type.GetType("System.String"))
                .Add("numero", Type.GetType("System.Int32"))
                .Add("faltas", Type.GetType("System.Int32"))
                .Add("desqualificado", Type.GetType("System.String"))
            End With

            ' Both GetDetail calls get an empty string, and the result is narrowed here by team
            ' and game. The inner join drops lineup entries that have no matching athlete. The
            ' query is deferred and only runs in the For Each below, with the players who have the
            ' most fouls first.
            Dim DetalheTimeA = (From EJ In mEscalacaoJogo.GetDetail("") Join ATL In mAtleta.GetDetail("") On EJ.CODATLETA Equals ATL.PKCODATLETA Where EJ.CODTIME = __Parametros.CodEquipeA And EJ.CODJOGO = mJogo.PKCODJOGO _
                Select New With {.nome = ATL.NOMATLETA, .numero = EJ.NUMCAMISA, .faltas = EJ.QTDFALTA, .desqualificado = EJ.INDDESQUALIFICADO}).OrderByDescending(Function(b) b.faltas)

            ' Same query as team A, filtered on CodEquipeB.
            Dim DetalheTimeB = (From EJ In mEscalacaoJogo.GetDetail("") Join ATL In mAtleta.GetDetail("") On EJ.CODATLETA Equals ATL.PKCODATLETA Where EJ.CODTIME = __Parametros.CodEquipeB And EJ.CODJOGO = mJogo.PKCODJOGO _
                Select New With {.nome = ATL.NOMATLETA, .numero = EJ.NUMCAMISA, .faltas = EJ.QTDFALTA, .desqualificado = EJ.INDDESQUALIFICADO}).OrderByDescending(Function(b) b.faltas)

            For Each item In DetalheTimeA
                Linha = tblDetalheTimeA.NewRow
                Linha("nome") = item.nome
                Linha("numero") = item.numero
                Linha("faltas") = item.faltas
                ' The flag is stored as trimmed text, so MudarCor must compare the lowercased
                ' value against "true".
                Linha("desqualificado") = item.desqualificado.ToString.Trim
                tblDetalheTimeA.Rows.Add(Linha)
            Next
            For Each item In DetalheTimeB
                Linha = tblDetalheTimeB.NewRow
                Linha("nome") = item.nome
                Linha("numero") = item.numero
                Linha("faltas") = item.faltas
                Linha("desqualificado") = item.desqualificado.ToString.Trim
                tblDetalheTimeB.Rows.Add(Linha)
            Next

            lblEquipeA.Text = mTimeA.NOMTIME
            lblEquipeB.Text = mTimeB.NOMTIME
            dgvEquipeA.DataSource = tblDetalheTimeA
            dgvEquipeB.DataSource = tblDetalheTimeB
            ' Must come after the DataSource assignments, because MudarCor reads each grid row's
            ' DataBoundItem.
            MudarCor()

        Catch ex As Exception
            ' The message includes the method name and Erl so the error can be located.
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - " & "frmFaltasAtletas_Load" & " - " & "linha: " & Erl)))
        End Try
    End Sub

#End Region

#Region "Funções"

    ''' <summary>
    ''' Colors the first three cells (name, number, fouls) of each row. For example, 4 fouls gives
    ''' orange, and 5 fouls or a disqualified flag of "true" gives red. Because the 4-foul test
    ''' comes first, a disqualified player with 4 fouls stays orange. Counts such as 3 or 6 get no
    ''' color unless the player is disqualified.
    ''' </summary>
    Private Sub MudarCor()
        Try
            Dim i As Integer
            i = 0
            ' The loop variable is unused, and the counter i supplies the row index instead.
            For Each myrow As Object In dgvEquipeA.Rows
                If CType(dgvEquipeA.Rows(i).DataBoundItem, System.Data.DataRowView).Item(2).ToString = "4" Then
                    dgvEquipeA.Rows(i).Cells(0).Style.ForeColor = Color.Orange
                    dgvEquipeA.Rows(i).Cells(1).Style.ForeColor = Color.Orange
                    dgvEquipeA.Rows(i).Cells(2).Style.ForeColor = Color.Orange
                ElseIf CType(dgvEquipeA.Rows(i).DataBoundItem, System.Data.DataRowView).Item(2).ToString = "5" Or CType(dgvEquipeA.Rows(i).DataBoundItem, System.Data.DataRowView).Item("desqualificado").ToString.ToLower.Trim = "true" Then
                    dgvEquipeA.Rows(i).Cells(0).Style.ForeColor = Color.Red
                    dgvEquipeA.Rows(i).Cells(1).Style.ForeColor = Color.Red
                    dgvEquipeA.Rows(i).Cells(2).Style.ForeColor = Color.Red
                End If
                i = i + 1
            Next
            i = 0
            For Each myrow As Object In dgvEquipeB.Rows
                If CType(dgvEquipeB.Rows(i).DataBoundItem, System.Data.DataRowView).Item(2).ToString = "4" Then
                    dgvEquipeB.Rows(i).Cells(0).Style.ForeColor = Color.Orange
                    dgvEquipeB.Rows(i).Cells(1).Style.ForeColor = Color.Orange
                    dgvEquipeB.Rows(i).Cells(2).Style.ForeColor = Color.Orange
                ElseIf CType(dgvEquipeB.Rows(i).DataBoundItem, System.Data.DataRowView).Item(2).ToString = "5" Or CType(dgvEquipeB.Rows(i).DataBoundItem, System.Data.DataRowView).Item("desqualificado").ToString.ToLower.Trim = "true" Then
                    dgvEquipeB.Rows(i).Cells(0).Style.ForeColor = Color.Red
                    dgvEquipeB.Rows(i).Cells(1).Style.ForeColor = Color.Red
                    dgvEquipeB.Rows(i).Cells(2).Style.ForeColor = Color.Red
                End If
                i = i + 1
            Next

        Catch ex As Exception
            ' Rethrown rather than shown, so the Load handler's catch displays it with both method
            ' names in the text.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - " & "MudarCor" & " - " & "linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Hand cursor only while the pointer is over the exit button, and it is restored on leave.
    ''' </summary>
    Private Sub btnSair_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnSair_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Every change of selection clears it again, so no row stays highlighted over the foul colors.
    ''' </summary>
    Private Sub dgvEquipeA_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvEquipeA.SelectionChanged
        Try
            Dim i As Integer
            i = 0
            For Each Campo As Object In dgvEquipeA.Rows
                dgvEquipeA.Rows(i).Selected = False
                i = i + 1
            Next
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - " & "dgvEquipeA_SelectionChanged" & " - " & "linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Same behavior as the team A grid.
    ''' </summary>
    Private Sub dgvEquipeB_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvEquipeB.SelectionChanged
        Try
            Dim i As Integer
            i = 0
            For Each Campo As Object In dgvEquipeB.Rows
                Me.dgvEquipeB.Rows(i).Selected = False
                i = i + 1
            Next
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - " & "dgvEquipeB_SelectionChanged" & " - " & "linha: " & Erl)))
        End Try
    End Sub

#End Region


End Class
