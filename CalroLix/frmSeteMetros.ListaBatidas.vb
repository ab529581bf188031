' Runs a penalty shoot-out between the match's two teams. On load it either resumes stored shots
' through RemontaDisputa or lists each team's line-up, so the user can number five shooters;
' MontaLista turns those numbers into ordered shooter lists. Each hit or miss is stored as a game
' action tagged "frmSeteMetros". After every change MontaGridLanceJogo re-reads all such actions
' to rebuild the grid, scores and marks, decide whether the contest is over and pass the turn
' through DefineProximoBatedor. The fields iQntBatidasA/B, bVezMandante, dtbTimeA/B and
' oListasDeclaradas carry the state between these steps, and a referee's login closes a decided
' shoot-out through the calling screen.
Imports GALRANIA.Dados

Partial Public Class frmSeteMetros
    Inherits Form

    ''' <summary>
    ''' frm is the calling match screen (handball, football, football 7 or futsal); its
    ''' FechaDisputa(Me) ends the match once a referee validates the shoot-out.
    ''' </summary>
    Public Sub New(ByVal frm As Object)
        InitializeComponent()
        ' frmIN is held as Object so btnValidar_Click can call FechaDisputa late-bound on
        ' whichever screen opened this one.
        frmIN = frm
    End Sub

    ''' <summary>Hit or miss fundamento of the current sport (fundamento rows of referencia.sql).</summary>
    Private Function CodFundamento(ByVal bAcerto As Boolean) As Integer
        ' Any modality code other than 2, 3 and 7 uses the Case Else pair of codes.
        Select Case __Parametros.CodModalidade
            Case 2 : Return IIf(bAcerto, 35, 36)
            Case 3 : Return IIf(bAcerto, 46, 47)
            Case 7 : Return IIf(bAcerto, 80, 81)
            Case Else : Return IIf(bAcerto, 68, 69)
        End Select
    End Function

    ''' <summary>A resumed shoot-out is rebuilt by RemontaDisputa; a new one starts with the shooters' list.</summary>
    Private Sub frmSeteMetros_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim oTime As New csTime
            oTime.GetDetail(__Parametros.CodEquipeA)
            lblTimeA.Text = oTime.NOMTIME : lblMandante.Text = oTime.NOMTIME : lblMandanteGrid.Text = oTime.NOMTIME
            ' LimpaVar resets the instance between the two lookups, so team B's name is read into
            ' a cleared object.
            oTime.LimpaVar()
            oTime.GetDetail(__Parametros.CodEquipeB)
            lblTimeB.Text = oTime.NOMTIME : lblVisitante.Text = oTime.NOMTIME : lblVisitanteGrid.Text = oTime.NOMTIME
            ' Index 0 is the home team (CodEquipeA); btnDefinirLista_Click and MontaGridLanceJogo
            ' read the selected index as "home starts".
            cmbComecar.Items.AddRange(New Object() {lblTimeA.Text, lblTimeB.Text})
            cmbComecar.SelectedIndex = 0

            ' Any stored action of this game tagged "frmSeteMetros" means a shoot-out already
            ' began, and AndAlso runs RemontaDisputa only then. If RemontaDisputa returns False
            ' after an exception, loading falls through to the fresh-list path below.
            If New csAcaojogo().GetDetail(String.Empty).Any(Function(AJ) AJ.CODJOGO = __Parametros.CodJogo And AJ.NOMCTRPROCESSO = "frmSeteMetros") AndAlso RemontaDisputa() Then Exit Sub

            ' Each grid gets its own DataTable, so the numbers typed into the "batedor" column are
            ' read back through DataSource by btnDefinirLista_Click.
            dgvTimeA.DataSource = ListaAtletas(__Parametros.CodEquipeA)
            dgvTimeB.DataSource = ListaAtletas(__Parametros.CodEquipeB)
            pnlJogadores.Visible = True
            pnlDisputa.Visible = False
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - frmSeteMetros_Load - linha: " & Erl())), "Disputa", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>The team's line-up (not disqualified) by shirt number, with an empty "batedor" to fill in.</summary>
    Private Function ListaAtletas(ByVal iCodTime As Integer) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("cod_atleta", GetType(Integer))
        dt.Columns.Add("nom_atleta", GetType(String))
        dt.Columns.Add("batedor", GetType(String))
        ' Players flagged INDDESQUALIFICADO in this game's line-up are left out, and the rest are
        ' ordered by shirt number.
        Dim lst = From EJ In New csEscalacaojogo().GetDetail(String.Empty)
                  Join A In New csAtleta().GetDetail(String.Empty) On EJ.CODATLETA Equals A.PKCODATLETA
                  Where EJ.CODJOGO = __Parametros.CodJogo And EJ.CODTIME = iCodTime And Not EJ.INDDESQUALIFICADO
                  Order By EJ.NUMCAMISA
                  Select A.PKCODATLETA, A.NOMATLETA
        For Each item In lst
            ' "batedor" starts empty, so MontaLista treats any player left unnumbered as a
            ' reserve.
            dt.Rows.Add(item.PKCODATLETA, item.NOMATLETA, String.Empty)
        Next
        Return dt
    End Function

    ''' <summary>
    ''' The shooters numbered 1 to 5 first, in that order, then the rest of the squad; Nothing unless
    ''' exactly the numbers 1 to 5 were given once each.
    ''' </summary>
    Private Function MontaLista(ByVal dt As DataTable) As DataTable
        Dim lista As New DataTable
        lista.Columns.Add("cod_atleta", GetType(Integer))
        lista.Columns.Add("nom_atleta", GetType(String))
        lista.Columns.Add("ind_batedor", GetType(Integer))
        Dim lNumeros As New List(Of Integer)
        For Each r As DataRow In dt.Rows
            ' Trim makes a cell holding only spaces count as empty.
            Dim sNum As String = Trim(r("batedor").ToString)
            If sNum = String.Empty Then
                ' A reserve gets 6 plus the rows already added, so it sorts after every numbered
                ' shooter and keeps the grid's shirt order. For example, a blank third row after
                ' two numbered shooters gets 6 + 2 = 8.
                lista.Rows.Add(r("cod_atleta"), r("nom_atleta"), 6 + lista.Rows.Count)
            ElseIf IsNumeric(sNum) AndAlso CInt(sNum) >= 1 AndAlso CInt(sNum) <= 5 AndAlso Not lNumeros.Contains(CInt(sNum)) Then
                lNumeros.Add(CInt(sNum))
                lista.Rows.Add(r("cod_atleta"), r("nom_atleta"), CInt(sNum))
            Else
                Return Nothing
            End If
        Next
        ' Five distinct values in 1..5 can only be 1, 2, 3, 4 and 5, so a team with fewer numbered
        ' shooters is rejected here.
        If lNumeros.Count <> 5 Then Return Nothing
        ' Only the DefaultView is sorted and the rows keep their grid order, so callers must bind
        ' the view, as btnDefinirLista_Click does.
        lista.DefaultView.Sort = "ind_batedor asc"
        Return lista
    End Function

    Private Sub btnDefinirLista_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDefinirLista.Click
        Try
            ' EndEdit commits a number still being typed in a cell; otherwise MontaLista would
            ' read the previous value.
            dgvTimeA.EndEdit() : dgvTimeB.EndEdit()
            dtbTimeA = MontaLista(CType(dgvTimeA.DataSource, DataTable))
            dtbTimeB = MontaLista(CType(dgvTimeB.DataSource, DataTable))
            ' If either team's numbering is invalid, the panels stay as they are and the user can
            ' correct the numbers and press again.
            If dtbTimeA Is Nothing Or dtbTimeB Is Nothing Then
                MessageBox.Show("Numere de 1 a 5, sem repetir, os cinco batedores de cada equipe.", "Batedores", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The tuple pairs the declared lists with the game code, so RemontaDisputa can reuse
            ' them if this same game's shoot-out is reopened while the program runs.
            oListasDeclaradas = Tuple.Create(__Parametros.CodJogo, dtbTimeA, dtbTimeB)
            dgvListaA.DataSource = dtbTimeA.DefaultView
            dgvListaB.DataSource = dtbTimeB.DefaultView
            pnlJogadores.Visible = False
            pnlDisputa.Visible = True
            ' Index 0 means the home team shoots first. The turn is set before MontaGridLanceJogo,
            ' which reads the combo again when no shots are stored.
            DefineProximoBatedor(cmbComecar.SelectedIndex = 0)
            ' Also picks up any shots already stored for this game and recomputes the turn from
            ' them.
            MontaGridLanceJogo()
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - btnDefinirLista_Click - linha: " & Erl())), "Disputa", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Gives the turn to the home team (bMandante) or the visitors and selects their next shooter:
    ''' the list cycles through the first five once they have all shot. Another row may be clicked.
    ''' </summary>
    Private Sub DefineProximoBatedor(ByVal bMandante As Boolean)
        ' RegistraBatida reads bVezMandante to choose the team and grid of the next shot.
        bVezMandante = bMandante
        Dim dgv As DataGridView = IIf(bMandante, dgvListaA, dgvListaB)
        ' Only the grid of the team on turn is enabled, so a shooter of the other team cannot be
        ' selected.
        dgvListaA.Enabled = bMandante
        dgvListaB.Enabled = Not bMandante
        dgvListaA.ClearSelection() : dgvListaB.ClearSelection()
        If dgv.Rows.Count = 0 Then Exit Sub
        ' The team's shot count modulo the smaller of 5 and its row count picks the row in the
        ' sorted view. For example, 7 shots with 8 rows gives 7 mod 5 = 2, the third shooter,
        ' while a team with only 3 rows cycles through those 3.
        Dim iVez As Integer = IIf(bMandante, iQntBatidasA, iQntBatidasB) Mod Math.Min(5, dgv.Rows.Count)
        dgv.Rows(iVez).Selected = True
        ' Cells(1) is the name column of the bound view.
        lblAtual.Text = IIf(bMandante, lblMandante.Text, lblVisitante.Text) & ": " & dgv.Rows(iVez).Cells(1).Value
    End Sub

    ''' <summary>
    ''' Reloads the shots of this game (NOMCTRPROCESSO "frmSeteMetros") into the grid, the scores and
    ''' the marks, then either passes the turn (the team with fewer shots, else the one that started)
    ''' or, when a team can no longer be caught (5 each, then sudden death by pairs), offers validation.
    ''' </summary>
    Private Sub MontaGridLanceJogo()
        Dim lTimes = New csTime().GetDetail(String.Empty)
        ' Each stored action is joined with its fundamento for the points and with its athlete, in
        ' NUMSEQUENCIA order, which RegistraBatida makes increasing.
        Dim lBatidas = (From AJ In New csAcaojogo().GetDetail(String.Empty)
                        Join F In New csFundamento().GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals F.PKCODFUNDAMENTO
                        Join A In New csAtleta().GetDetail(String.Empty) On AJ.CODATLETA Equals A.PKCODATLETA
                        Where AJ.CODJOGO = __Parametros.CodJogo And AJ.NOMCTRPROCESSO = "frmSeteMetros"
                        Order By AJ.NUMSEQUENCIA
                        Select AJ.PKCODACAOJOGO, AJ.CODTIME, F.QTDPONTO, A.NOMATLETA).ToList()

        Dim dt As New DataTable
        dt.Columns.Add("nom_time", GetType(String))
        dt.Columns.Add("nom_atleta", GetType(String))
        dt.Columns.Add("cod_acao_jogo", GetType(Integer))
        dt.Columns.Add("qtd_ponto", GetType(Integer))
        For Each b In lBatidas
            ' The team column shows the home label for CodEquipeA and the visitors' label for any
            ' other team.
            dt.Rows.Add(IIf(b.CODTIME = __Parametros.CodEquipeA, lblMandante.Text, lblVisitante.Text), b.NOMATLETA, b.PKCODACAOJOGO, b.QTDPONTO)
        Next
        dgvAcoes.AutoGenerateColumns = False
        dgvAcoes.DataSource = dt

        Dim lA = lBatidas.Where(Function(b) b.CODTIME = __Parametros.CodEquipeA).Select(Function(b) b.QTDPONTO).ToList()
        Dim lB = lBatidas.Where(Function(b) b.CODTIME = __Parametros.CodEquipeB).Select(Function(b) b.QTDPONTO).ToList()
        ' These counts are fields, later read by DefineProximoBatedor to pick the next shooter.
        iQntBatidasA = lA.Count : iQntBatidasB = lB.Count
        Dim gA As Integer = lA.Sum(), gB As Integer = lB.Sum()
        lblPlacarA.Text = gA.ToString : lblPlacarB.Text = gB.ToString
        MarcaBatidas(lA, New PictureBox() {pbA1, pbA2, pbA3, pbA4, pbA5})
        MarcaBatidas(lB, New PictureBox() {pbB1, pbB2, pbB3, pbB4, pbB5})

        ' The first clause ends the tie-break once both teams have taken the same number of shots,
        ' at least 5, with different scores. The second ends the first five early when one side
        ' leads by more than the other's remaining shots. For example, A 3 goals in 3 and B 0 in 3
        ' gives 3 > 0 + 5 - 3 = 2, so the shoot-out is decided.
        Dim bDecidida As Boolean = (iQntBatidasA = iQntBatidasB And iQntBatidasA >= 5 And gA <> gB) Or
            (iQntBatidasA <= 5 And iQntBatidasB <= 5 And (gA > gB + 5 - iQntBatidasB Or gB > gA + 5 - iQntBatidasA))
        btnAcerto.Enabled = Not bDecidida
        btnErro.Enabled = Not bDecidida
        btnValidacao.Visible = bDecidida
        If bDecidida Then
            dgvListaA.Enabled = False : dgvListaB.Enabled = False
            ' Both clauses require different scores, so the higher score names the winner.
            lblAtual.Text = "Vencedor: " & IIf(gA > gB, lblMandante.Text, lblVisitante.Text)
        ElseIf iQntBatidasA <> iQntBatidasB Then
            ' With unequal counts, the team with fewer shots shoots next. For example, A at 3
            ' shots and B at 2 gives the turn to B.
            DefineProximoBatedor(iQntBatidasA < iQntBatidasB)
        Else
            ' With equal counts, the team that took the first stored shot starts the next pair.
            ' With no shots stored, the combo decides, and any index other than 1 means home.
            DefineProximoBatedor(IIf(lBatidas.Count > 0, lBatidas.Select(Function(b) b.CODTIME).FirstOrDefault() = __Parametros.CodEquipeA, cmbComecar.SelectedIndex <> 1))
        End If
    End Sub

    ''' <summary>Marks the current block of five shots: first series 1-5, then 6-10 and so on.</summary>
    Private Sub MarcaBatidas(ByVal lPontos As List(Of Integer), ByVal pbs As PictureBox())
        ' iInicio is the start of the block of five holding the latest shot. For example, 7 shots
        ' gives (6 \ 5) * 5 = 5, so the boxes show shots 6 and 7 and three blanks; 5 shots or 0
        ' shots give 0.
        Dim iInicio As Integer = Math.Max(0, (lPontos.Count - 1) \ 5) * 5
        For i As Integer = 0 To 4
            ' A shot worth more than 0 points gets the tick, otherwise the cross, and boxes past
            ' the last shot are cleared.
            pbs(i).Image = If(iInicio + i < lPontos.Count, If(lPontos(iInicio + i) > 0, My.Resources.gridV, My.Resources.gridX), Nothing)
        Next
    End Sub

    ''' <summary>Stores the selected shooter's shot for the team whose turn it is.</summary>
    Private Sub RegistraBatida(ByVal bAcerto As Boolean)
        Try
            ' The shooter is taken from the selected row, which DefineProximoBatedor preselects
            ' but the user may change by clicking.
            Dim dgv As DataGridView = IIf(bVezMandante, dgvListaA, dgvListaB)
            If dgv.SelectedRows.Count = 0 Then
                MessageBox.Show("Selecione o batedor.", "Batedor", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim acao As New csAcaojogo
            ' Every stored action is read, not just this game's, to find the highest stage and
            ' sequence.
            Dim lAcoes = acao.GetDetail(String.Empty)
            With acao
                ' LimpaVar clears the instance after the list was read, so only the fields set
                ' below carry values.
                .LimpaVar()
                .CODJOGO = __Parametros.CodJogo
                .CODATLETA = dgv.SelectedRows(0).Cells(0).Value
                .CODTIME = IIf(bVezMandante, __Parametros.CodEquipeA, __Parametros.CodEquipeB)
                .CODFUNDAMENTO = CodFundamento(bAcerto)
                .NUMETAPA = If(lAcoes.Count > 0, lAcoes.Max(Function(AJ) AJ.NUMETAPA), 0)
                ' The new sequence is the highest stored one plus 10, so the shot sorts after all
                ' earlier ones. For example, a highest of 130 gives 140, and an empty table gives
                ' 10 with stage 0.
                .NUMSEQUENCIA = If(lAcoes.Count > 0, lAcoes.Max(Function(AJ) AJ.NUMSEQUENCIA), 0) + 10
                .DATCTRINCLUSAO = Now
                .DATTEMPOCORRIDO = Now
                .NOMCTRACESSO = __Parametros.NomAcesso
                .NOMCTRPROCESSO = "frmSeteMetros"
                .Submit()
            End With
            ' Re-reading from storage updates the score, the marks, the turn and whether the
            ' shoot-out is decided.
            MontaGridLanceJogo()
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - RegistraBatida - linha: " & Erl())), "Disputa", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnAcerto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcerto.Click
        RegistraBatida(True)
    End Sub

    Private Sub btnErro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnErro.Click
        RegistraBatida(False)
    End Sub

    ''' <summary>The delete column takes a shot back.</summary>
    Private Sub dgvAcoes_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvAcoes.CellContentClick
        Try
            ' Header clicks (RowIndex -1) and clicks on any column other than the delete column
            ' are ignored.
            If e.RowIndex < 0 Or e.ColumnIndex <> btnDeletarAcao.Index Then Exit Sub
            If MessageBox.Show("Deseja deletar esta batida?", "Deletando Batida", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
            Dim acao As New csAcaojogo
            ' The row's action key is read from that column and passed to GetDetail to load the
            ' record before DeleteRecord and Submit remove it.
            acao.GetDetail(CInt(dgvAcoes.Rows(e.RowIndex).Cells(DataGridViewTextBoxColumn9.Index).Value))
            acao.DeleteRecord()
            acao.Submit()
            ' Rebuilding from storage recomputes score and turn, so the team whose shot was
            ' removed gets it back.
            MontaGridLanceJogo()
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - dgvAcoes_CellContentClick - linha: " & Erl())), "Disputa", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub dgvAcoes_DataBindingComplete(ByVal sender As Object, ByVal e As DataGridViewBindingCompleteEventArgs) Handles dgvAcoes.DataBindingComplete
        For Each row As DataGridViewRow In dgvAcoes.Rows
            ' Copies each row's qtd_ponto into the unbound ind_ponto column after binding, for
            ' CellFormatting to read.
            row.Cells(ind_ponto.Index).Value = CType(row.DataBoundItem, DataRowView)("qtd_ponto")
        Next
    End Sub

    ''' <summary>The "Tiro" column shows a tick for a scored shot and a cross for a missed one.</summary>
    Private Sub dgvAcoes_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles dgvAcoes.CellFormatting
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = Resultado.Index Then
            ' Appending "" turns an empty cell value into text, so Val returns 0 and the cross is
            ' shown.
            e.Value = If(Val(dgvAcoes.Rows(e.RowIndex).Cells(ind_ponto.Index).Value & "") > 0, My.Resources.gridV, My.Resources.gridX)
        End If
    End Sub

    Private Sub btnValidacao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnValidacao.Click
        ' pnlDurante is disabled so no shot can be added or removed while the login panel is open.
        pnlDurante.Enabled = False
        pnlLogin.Visible = True
        pnlLogin.BringToFront()
        txtLogin.Focus()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        pnlLogin.Visible = False
        pnlDurante.Enabled = True
    End Sub

    ''' <summary>
    ''' A referee of this game (an official whose function is a referee's) confirms the shoot-out
    ''' with his login and password; the calling screen then finishes the match.
    ''' </summary>
    Private Sub btnValidar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnValidar.Click
        Try
            Dim oSeguranca As New GALRANIA.Security
            ' The login match ignores case and surrounding spaces, while the password must equal
            ' the decrypted stored one exactly.
            Dim oUsuario = New csUsuario().GetDetail(String.Empty).FirstOrDefault(Function(U) LCase(U.NOMACESSO) = LCase(Trim(txtLogin.Text)))
            ' Officials count as referees when their assigned function has INDARBITRO set.
            Dim lArbitros = From EO In New csEscalaoficial().GetDetail(String.Empty)
                            Join FO In New csFuncaooficial().GetDetail(String.Empty) On EO.CODFUNCAOOFICIAL Equals FO.PKCODFUNCAOOFICIAL
                            Where FO.INDARBITRO
                            Select EO.CODOFICIAL
            ' OrElse stops at the first failing check, so a login with no matching user never
            ' reaches DecryptString.
            If oUsuario Is Nothing OrElse txtSenha.Text <> oSeguranca.DecryptString(oUsuario.DSCSENHA) OrElse Not lArbitros.Contains(oUsuario.CODOFICIAL) Then
                MessageBox.Show("Login ou senha inválidos, ou o usuário não é árbitro deste jogo.", "Validação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Only the password is cleared, leaving the login for another try.
                txtSenha.Text = String.Empty
                Exit Sub
            End If
            ' The calling screen finishes the match once this dialog has left its modal loop (disposing
            ' it inside the loop leaves the other windows disabled under Mono).
            CType(frmIN, Control).BeginInvoke(New MethodInvoker(Sub() frmIN.FechaDisputa(Me)))
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - btnValidar_Click - linha: " & Erl())), "Validação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>Leaves without finishing; the shots stay stored and the shoot-out resumes next time.</summary>
    Private Sub btnSairPreSumula_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSairPreSumula.Click
        Me.Close()
    End Sub

    Private Sub btnSairPreSumula_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSairPreSumula.MouseEnter
        btnSairPreSumula.BackgroundImage = My.Resources.btn_voltar_mouseover
    End Sub

    Private Sub btnSairPreSumula_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSairPreSumula.MouseLeave
        btnSairPreSumula.BackgroundImage = My.Resources.btn_voltar
    End Sub

    Private Sub btnDefinirLista_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDefinirLista.MouseEnter
        btnDefinirLista.BackgroundImage = My.Resources.fundo_btn_carregar_mouseover
    End Sub

    Private Sub btnDefinirLista_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDefinirLista.MouseLeave
        btnDefinirLista.BackgroundImage = My.Resources.fundo_btn_carregar
    End Sub

End Class
