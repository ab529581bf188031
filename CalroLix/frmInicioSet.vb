' Lets the user pick six starting players per team for one set of a game, choose which team serves
' first, and save that lineup. On load, MontaAtleta fills the two available-athlete grids. For a
' later set, the teams of the previous set are swapped and the serve is fixed. AdicionaAtleta and
' RemoveAtleta move one athlete at a time between an available grid and a starters grid by
' rebuilding or editing DataTables. A removed starter leaves a placeholder row with code 0, which
' TemEspacoVago detects and the next add fills in place. Saving checks counts and libero
' positions, then SalvaTitulares writes the set record and the starter flags. All four grids share
' the column order codAtleta, nomAtleta, ind_libero, read as cells 0, 1 and 2.
Imports GALRANIA.Tools
Imports GALRANIA.Dados
Public Class frmInicioSet
    ''' <summary>
    ''' Set number passed to the constructor; Load treats 1 as the first set and otherwise looks up
    ''' the set numbered one less.
    ''' </summary>
    Private iNumEtapa As Integer = 0
    ''' <summary>
    ''' Calling form, kept so its carregarJogo can be invoked after a successful save.
    ''' </summary>
    Private frmIN As frmInputVlb

    ''' <summary>
    ''' Returns True when any row of the chosen starters grid has code 0, the placeholder that
    ''' RemoveAtleta leaves; an empty grid yields False, so "no rows" and "full" look the same here
    ''' and callers also check the row count.
    ''' </summary>
    Private Function TemEspacoVago(ByVal bEsquerda As Boolean) As Boolean
        Try
            Dim bTemEspaco As Boolean = False
            Dim dgv As DataGridView = If(bEsquerda, dgvTitularesA, dgvTitularesB)
            For Each v In dgv.Rows
                If v.Cells(0).Value = 0 Then bTemEspaco = True
            Next
            Return bTemEspaco
        Catch ex As Exception
            ' Rethrows only the innermost message, so the caller's handler shows a single text
            ' without the wrapped exception.
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try
    End Function

    ''' <summary>
    ''' Clears the selection that a grid places on its first row after rebinding, so the next Add or
    ''' Remove click acts only on rows the user picks.
    ''' </summary>
    Private Sub LimpaGrid()
        Try
            If dgvTitularesA.Rows.Count > 0 Then dgvTitularesA.Rows(0).Selected = False
            If dgvTitularesB.Rows.Count > 0 Then dgvTitularesB.Rows(0).Selected = False
            If dgvAtletasA.Rows.Count > 0 Then dgvAtletasA.Rows(0).Selected = False
            If dgvAtletasB.Rows.Count > 0 Then dgvAtletasB.Rows(0).Selected = False
        Catch ex As Exception
            Throw New Exception(ex.InnerException.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the available-athlete table for one team in this game: lineup entries that are not
    ''' disqualified, joined to athlete names, shown as "shirt - name" and sorted by shirt number.
    ''' </summary>
    Private Function MontaAtleta(ByVal iCodTime As Integer) As DataTable
        Try
            Dim dr As DataRow
            Dim iCodLiberoAnterior As Integer = 0
            Dim oRedesignacao As New csRedesignacaolibero
            Dim oEscalacao As New csEscalacaojogo
            Dim oAtleta As New csAtleta
            ' A libero redesignation for this game and team overrides the lineup's own libero
            ' flags below; when several exist, only the first record's new libero is used.
            Dim iCount As Integer = oRedesignacao.GetDetail("").Where(Function(RD) RD.CODJOGO = MGlobal.__Parametros.CodJogo And RD.CODTIME = iCodTime).Count
            If iCount > 0 Then
                iCodLiberoAnterior = oRedesignacao.GetDetail("").Where(Function(RD) RD.CODJOGO = MGlobal.__Parametros.CodJogo And RD.CODTIME = iCodTime).Select(Function(RD) RD.CODNOVOLIBERO)(0)
            End If
            ' Joins the whole lineup and athlete lists in memory and filters by the current game
            ' and the given team.
            Dim Atletas = From EJ In oEscalacao.GetDetail("")
                          Join A In oAtleta.GetDetail("") On EJ.CODATLETA Equals A.PKCODATLETA
                          Where EJ.CODJOGO = MGlobal.__Parametros.CodJogo And EJ.CODTIME = iCodTime And Not EJ.INDDESQUALIFICADO
                          Select nome = CStr(EJ.NUMCAMISA) & " - " & A.NOMATLETA, EJ.CODATLETA, EJ.NUMCAMISA, EJ.INDLIBERO
                          Order By NUMCAMISA

            ' Column names and order must match the other tables built here, because the grids are
            ' read by cell index 0, 1 and 2.
            Dim dt As New DataTable
            dt.Columns.Add("codAtleta", Type.GetType("System.Int32"))
            dt.Columns.Add("nomAtleta", Type.GetType("System.String"))
            dt.Columns.Add("ind_libero", Type.GetType("System.Boolean"))

            For Each at In Atletas
                dr = dt.NewRow()
                dr("codAtleta") = at.CODATLETA
                dr("nomAtleta") = at.nome
                ' With no redesignation the lineup flag is copied; otherwise only the new libero
                ' is marked, e.g. a redesignation to athlete 57 makes 57 the only row with
                ' ind_libero True.
                If iCodLiberoAnterior = 0 Then
                    dr("ind_libero") = at.INDLIBERO
                Else
                    If at.CODATLETA = iCodLiberoAnterior Then
                        dr("ind_libero") = True
                    Else
                        dr("ind_libero") = False
                    End If
                End If
                dt.Rows.Add(dr)
            Next

            Return dt
        Catch ex As Exception
            ' On error the message is shown and the function ends without a return value, so it
            ' yields Nothing and the grid it feeds gets no rows.
            MessageBox.Show(TrataErro(New Exception(ex.Message + " - MontaAtleta - linha: " + CStr(Erl()))), "Grid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Writes one set record plus the starter flags; it only returns True or throws, so the
    ''' caller's check separates success from an exception. Both starters grids must hold at least
    ''' six rows, which brnSalvar checks first.
    ''' </summary>
    Private Function SalvaTitulares() As Boolean
        Try
            Dim oEtapa As New csEtapa
            Dim oTime As New csTime
            Dim oJogo As New csJogo
            oJogo.GetDetail(__Parametros.CodJogo)
            ' Team codes come from the names shown in the labels, so a swap done on screen decides
            ' which team is stored as A; the first team with a matching name is taken.
            Dim iTimeA = (From TI In oTime.GetDetail("") Where TI.NOMTIME = lblTimeA.Text Select TI.PKCODTIME)
            Dim iTimeB = (From TI In oTime.GetDetail("") Where TI.NOMTIME = lblTimeB.Text Select TI.PKCODTIME)

            Dim iTimeAQue As Integer = iTimeA(0)
            Dim iTimeBQue As Integer = iTimeB(0)

            With oEtapa
                .LimpaVar()
                .DATINICIO = Date.Now
                .NUMETAPA = iNumEtapa
                ' The serving team follows the A checkbox; when it is unchecked B is stored,
                ' relying on brnSalvar having required one box.
                If chkEquipeA.Checked Then
                    .CODTIMESAQUE = iTimeAQue
                Else
                    .CODTIMESAQUE = iTimeBQue
                End If
                .CODJOGO = oJogo.PKCODJOGO
                .CODTIMEA = iTimeAQue
                .CODTIMEB = iTimeBQue
                ' Stores the chosen team codes in the shared parameters, so code that runs after
                ' this form sees the A/B order saved here.
                __Parametros.CodEquipeA = .CODTIMEA
                __Parametros.CodEquipeB = .CODTIMEB
                ' Team A is always recorded on the left and B on the right.
                .CODTIMEESQUERDA = iTimeAQue
                .CODTIMEDIREITA = iTimeBQue
                ' Grid rows 0 to 5 become positions 1 to 6, the same order brnSalvar uses for its
                ' libero position check.
                .CODATLETA1A = CInt(dgvTitularesA.Rows(0).Cells(0).Value)
                .CODATLETA2A = CInt(dgvTitularesA.Rows(1).Cells(0).Value)
                .CODATLETA3A = CInt(dgvTitularesA.Rows(2).Cells(0).Value)
                .CODATLETA4A = CInt(dgvTitularesA.Rows(3).Cells(0).Value)
                .CODATLETA5A = CInt(dgvTitularesA.Rows(4).Cells(0).Value)
                .CODATLETA6A = CInt(dgvTitularesA.Rows(5).Cells(0).Value)
                .CODATLETA1B = CInt(dgvTitularesB.Rows(0).Cells(0).Value)
                .CODATLETA2B = CInt(dgvTitularesB.Rows(1).Cells(0).Value)
                .CODATLETA3B = CInt(dgvTitularesB.Rows(2).Cells(0).Value)
                .CODATLETA4B = CInt(dgvTitularesB.Rows(3).Cells(0).Value)
                .CODATLETA5B = CInt(dgvTitularesB.Rows(4).Cells(0).Value)
                .CODATLETA6B = CInt(dgvTitularesB.Rows(5).Cells(0).Value)
                .Submit()
            End With

            ' Clears the starter flag on every lineup entry of this game before setting the new
            ' ones, so players who started an earlier set but not this one end up False.
            Dim oAtleta As New csEscalacaojogo
            Dim iCodEscalacao = (From EJ In oAtleta.GetDetail("") Where EJ.CODJOGO = __Parametros.CodJogo And EJ.INDTITULAR).Select(Function(EJ) EJ.PKCODESCALACAOJOGO)
            For Each codEsc As Integer In iCodEscalacao
                With oAtleta
                    .LimpaVar()
                    .GetDetail(codEsc)
                    .INDTITULAR = False
                    .Submit()
                End With
            Next

            'salva a escalacao do time A
            For Each atleta As Object In dgvTitularesA.Rows
                With oAtleta
                    .LimpaVar()
                    ' The filter text is built from the athlete code and game code, and the first
                    ' matching lineup entry is the one updated.
                    Dim codEsc = CType(oAtleta.GetDetail("cod_atleta = " & CInt(atleta.Cells(0).Value) & " and cod_jogo = " & __Parametros.CodJogo), List(Of csEscalacaojogoFields))

                    .GetDetail(codEsc(0).PKCODESCALACAOJOGO)
                    .INDTITULAR = True
                    .Submit()
                End With
            Next

            'salva a escalacao do time B
            For Each atleta As Object In dgvTitularesB.Rows
                With oAtleta
                    .LimpaVar()
                    Dim codEsc = CType(oAtleta.GetDetail("cod_atleta = " & CInt(atleta.Cells(0).Value) & " and cod_jogo = " & __Parametros.CodJogo), List(Of csEscalacaojogoFields))

                    .GetDetail(codEsc(0).PKCODESCALACAOJOGO)
                    .INDTITULAR = True
                    .Submit()
                End With
            Next

            Return True
        Catch ex As Exception
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try
    End Function

    ''' <summary>
    ''' Moves one athlete from a side's available grid into its starters grid. It refuses a libero,
    ''' an athlete replaced in a libero redesignation, or a second libero, and shows a message in
    ''' each case. bLibero comes from the available grid, where MontaAtleta may have set it from a
    ''' redesignation; the later checks read INDLIBERO from the lineup record.
    ''' </summary>
    Private Sub AdicionaAtleta(ByVal iCodAtleta As Integer, ByVal bLibero As Boolean, ByVal bEsquerda As Boolean)
        Try
            Dim oRedesignacao As New csRedesignacaolibero
            Dim oEscalacao As New csEscalacaojogo
            Dim oAtleta As New csAtleta
            Dim dt As New DataTable
            Dim dtA As DataTable
            oAtleta.GetDetail(iCodAtleta)
            dt.Columns.Add("codAtleta", Type.GetType("System.Int32"))
            dt.Columns.Add("nomAtleta", Type.GetType("System.String"))
            dt.Columns.Add("ind_libero", Type.GetType("System.Boolean"))

            ' Counts redesignations in this game where this athlete was the libero being replaced,
            ' for either team.
            Dim iCount As Integer = oRedesignacao.GetDetail("").Where(Function(RD) RD.CODJOGO = MGlobal.__Parametros.CodJogo And RD.CODANTIGOLIBERO = iCodAtleta).Count

            Dim dgv As DataGridView
            Dim dgvNovo As DataGridView
            If bEsquerda Then
                dgv = dgvAtletasA
                dgvNovo = dgvTitularesA
            Else
                dgv = dgvAtletasB
                dgvNovo = dgvTitularesB
            End If

            ' Any starter row flagged as libero blocks adding another athlete flagged as libero.
            If bLibero Then
                For Each x In dgvNovo.Rows
                    If x.Cells(2).Value = True Then
                        MessageBox.Show("Já existe um libero entre os titulares.")
                        Exit Sub
                    End If
                Next
            End If

            If iCount > 0 Then
                MessageBox.Show("Esse atleta foi retirado em um processo de Redesignação.")
                Exit Sub
            End If

            ' A grid that has never been bound gets a new table with the shared columns; otherwise
            ' its bound table is edited in place so the grid shows the change.
            If IsNothing(dgvNovo.DataSource) Then
                dtA = New DataTable
                dtA.Columns.Add("codAtleta", Type.GetType("System.Int32"))
                dtA.Columns.Add("nomAtleta", Type.GetType("System.String"))
                dtA.Columns.Add("ind_libero", Type.GetType("System.Boolean"))
            Else
                dtA = DirectCast(dgvNovo.DataSource, DataTable)
            End If

            Dim Atletas = From EJ In oEscalacao.GetDetail("")
              Join ATL In oAtleta.GetDetail("") On EJ.CODATLETA Equals ATL.PKCODATLETA
              Where ATL.PKCODATLETA = oAtleta.PKCODATLETA And EJ.CODJOGO = __Parametros.CodJogo
              Select ATL.PKCODATLETA, nome = CStr(EJ.NUMCAMISA) & " - " & ATL.NOMATLETA, EJ.INDLIBERO

            ' When the athlete has no lineup entry in this game, nothing is added to the starters,
            ' but the available list below is still rebuilt without them.
            If Atletas.Count > 0 Then
                ' With no placeholder row the athlete is appended at the end, which is their next
                ' position number.
                If Not TemEspacoVago(bEsquerda) Then
                    If Not Atletas(0).INDLIBERO Then
                        Dim dr2 As DataRow = dtA.NewRow()
                        dr2("codAtleta") = Atletas(0).PKCODATLETA
                        dr2("nomAtleta") = Atletas(0).nome
                        dr2("ind_libero") = Atletas(0).INDLIBERO
                        dtA.Rows.Add(dr2)
                        dgvNovo.DataSource = dtA
                    Else
                        MessageBox.Show("Um libero não pode estar entre os titulares.", "Erro", MessageBoxButtons.OK)
                        Exit Sub
                    End If
                Else
                    ' The first placeholder row is overwritten in place, so the new player takes
                    ' the position that was freed; e.g. removing the player in row 3 leaves code 0
                    ' there, and the next add fills row 3.
                    For Each vv In dtA.Rows
                        If vv(0) = 0 Then
                            If Not Atletas(0).INDLIBERO Then
                                vv("codAtleta") = Atletas(0).PKCODATLETA
                                vv("nomAtleta") = Atletas(0).nome
                                vv("ind_libero") = Atletas(0).INDLIBERO
                                Exit For
                            Else
                                MessageBox.Show("Um libero não pode estar entre os titulares.", "Erro", MessageBoxButtons.OK)
                                Exit Sub
                            End If
                        End If
                    Next
                End If
            End If

            ' Rebuilds the available list into a fresh table without the moved athlete, keeping
            ' the order of the remaining rows.
            For Each v In dgv.Rows
                If v.Cells(0).Value <> oAtleta.PKCODATLETA Then
                    Dim dr As DataRow
                    dr = dt.NewRow()
                    dr("codAtleta") = v.Cells(0).Value
                    dr("nomAtleta") = v.Cells(1).Value
                    dr("ind_libero") = v.Cells(2).Value
                    dt.Rows.Add(dr)
                End If
            Next

            dgv.DataSource = dt
            If bEsquerda Then
                dgvAtletasA = dgv
                dgvTitularesA = dgvNovo
            Else
                dgvAtletasB = dgv
                dgvTitularesB = dgvNovo
            End If
        Catch ex As Exception
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Takes one athlete out of a side's starters grid and appends them to the end of the available
    ''' grid, not in shirt order. Their starter row becomes a placeholder (code 0, empty name, not
    ''' libero), so the other players keep their positions.
    ''' </summary>
    Private Sub RemoveAtleta(ByVal iCodAtleta As Integer, ByVal bEsquerda As Boolean)
        Try
            Dim oEscalacao As New csEscalacaojogo
            Dim oAtleta As New csAtleta
            Dim dt As New DataTable
            Dim dtBase As DataTable
            oAtleta.GetDetail(iCodAtleta)
            dt.Columns.Add("codAtleta", Type.GetType("System.Int32"))
            dt.Columns.Add("nomAtleta", Type.GetType("System.String"))
            dt.Columns.Add("ind_libero", Type.GetType("System.Boolean"))

            Dim dgv As DataGridView
            Dim dgvNovo As DataGridView
            If bEsquerda Then
                dgv = dgvAtletasA
                dgvNovo = dgvTitularesA
            Else
                dgv = dgvAtletasB
                dgvNovo = dgvTitularesB
            End If

            ' With one row or none, the new table stays empty, so removing the only starter clears
            ' the grid instead of leaving a placeholder.
            If dgvNovo.Rows.Count > 1 Then
                For Each v In dgvNovo.Rows
                    If v.Cells(0).Value <> oAtleta.PKCODATLETA Then
                        Dim dr As DataRow
                        dr = dt.NewRow()
                        dr("codAtleta") = v.Cells(0).Value
                        dr("nomAtleta") = v.Cells(1).Value
                        dr("ind_libero") = v.Cells(2).Value
                        dt.Rows.Add(dr)
                    Else
                        Dim dr As DataRow
                        dr = dt.NewRow()
                        dr("codAtleta") = 0
                        dr("nomAtleta") = String.Empty
                        dr("ind_libero") = False
                        dt.Rows.Add(dr)
                    End If
                Next
            End If
            dgvNovo.DataSource = dt

            ' Same rule as in AdicionaAtleta: reuse the bound table, or create one with the shared
            ' columns.
            If IsNothing(dgv.DataSource) Then
                dtBase = New DataTable
                dtBase.Columns.Add("codAtleta", Type.GetType("System.Int32"))
                dtBase.Columns.Add("nomAtleta", Type.GetType("System.String"))
                dtBase.Columns.Add("ind_libero", Type.GetType("System.Boolean"))
            Else
                dtBase = DirectCast(dgv.DataSource, DataTable)
            End If

            Dim Atletas = From EJ In oEscalacao.GetDetail("")
                          Join ATL In oAtleta.GetDetail("") On EJ.CODATLETA Equals ATL.PKCODATLETA
                          Where ATL.PKCODATLETA = oAtleta.PKCODATLETA And EJ.CODJOGO = __Parametros.CodJogo
                          Select ATL.PKCODATLETA, nome = CStr(EJ.NUMCAMISA) & " - " & ATL.NOMATLETA, EJ.INDLIBERO
            ' The athlete returns to the available list only if they have a lineup entry in this
            ' game.
            If Atletas.Count > 0 Then
                Dim drN As DataRow = dtBase.NewRow
                drN("codAtleta") = Atletas(0).PKCODATLETA
                drN("nomAtleta") = Atletas(0).nome
                drN("ind_libero") = Atletas(0).INDLIBERO
                dtBase.Rows.Add(drN)
                dgv.DataSource = dtBase
            End If

            If bEsquerda Then
                dgvAtletasA = dgv
                dgvTitularesA = dgvNovo
            Else
                dgvAtletasB = dgv
                dgvTitularesB = dgvNovo
            End If
        Catch ex As Exception
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Labels the first two team records returned as A and B and loads their available athletes.
    ''' For a set after the first, it loads the previous set's record and swaps sides, so the
    ''' previous B becomes A. It then locks the serve choice and the swap button.
    ''' </summary>
    Private Sub frmInicioSet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim oJogo As New csJogo
            Dim oTime As New csTime
            Dim oEtapa As New csEtapa
            Dim oCompeticao As New csCompeticao
            oJogo.GetDetail(__Parametros.CodJogo)
            ' The competition's QTDPERIODOS is used below to tell whether this is the last set.
            oCompeticao.GetDetail(oJogo.CODCOMPETICAO)
            Dim nomeTime = (From T In oTime.GetDetail("") Select T.PKCODTIME, T.NOMTIME)
            lblTimeA.Text = nomeTime(0).NOMTIME
            lblTimeB.Text = nomeTime(1).NOMTIME

            dgvAtletasA.DataSource = MontaAtleta(nomeTime(0).PKCODTIME)
            dgvAtletasB.DataSource = MontaAtleta(nomeTime(1).PKCODTIME)

            If iNumEtapa <> 1 Then
                Dim etp = oEtapa.GetDetail("")
                Dim tmb = oTime.GetDetail("")

                Dim JunEtapa = From ET In etp Join TIa In tmb On ET.CODTIMEA Equals TIa.PKCODTIME

                ' Keeps only the previous set of this game; the two joins supply the names of its
                ' teams A and B.
                Dim Junta = From b In JunEtapa
                            Join TIb In oTime.GetDetail("") On b.ET.CODTIMEB Equals TIb.PKCODTIME
                            Where b.ET.CODJOGO = __Parametros.CodJogo And b.ET.NUMETAPA = (iNumEtapa - 1)
                Dim etapas = From b In Junta Select b.b.ET.CODTIMESAQUE, b.b.ET.CODTIMEA, b.b.ET.CODTIMEB, nom_timea = b.b.TIa.NOMTIME, nom_timeb = b.TIb.NOMTIME, cod_timea = b.b.TIa.PKCODTIME, cod_timeb = b.TIb.PKCODTIME

                ' For the last set the method returns here with the default teams and free serve
                ' choice; because this happens inside the Try, LimpaGrid is not called either.
                If iNumEtapa = oCompeticao.QTDPERIODOS Then Exit Sub
                If etapas.Count > 0 Then
                    ' Sides swap: the previous B is now shown as A, and the available grids are
                    ' reloaded to match.
                    lblTimeA.Text = etapas(0).nom_timeb
                    lblTimeB.Text = etapas(0).nom_timea


                    dgvAtletasA.DataSource = MontaAtleta(etapas(0).cod_timeb)
                    dgvAtletasB.DataSource = MontaAtleta(etapas(0).cod_timea)

                    With oTime
                        .LimpaVar()
                        .GetDetail(etapas(0).CODTIMESAQUE)
                    End With
                    chkEquipeB.Enabled = False
                    chkEquipeA.Enabled = False
                    btnTrocar.Enabled = False
                    ' The team that served last set does not serve now. E.g. previous A=X, B=Y, X
                    ' served: now A=Y, and X is not A's name, so chkEquipeA is checked and Y
                    ' serves.
                    If oTime.NOMTIME = lblTimeA.Text Then
                        chkEquipeB.Checked = True
                    Else
                        chkEquipeA.Checked = True
                    End If
                End If
            End If

            LimpaGrid()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message + " - frmInicioSet_Load - linha: " + CStr(Erl()))), "Equipe A", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Checking one serve box unchecks the other; both can still be left unchecked, which brnSalvar
    ''' rejects.
    ''' </summary>
    Private Sub chkEquipeB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEquipeB.CheckedChanged
        If chkEquipeB.Checked Then
            chkEquipeA.Checked = False
        End If
    End Sub

    Private Sub chkEquipeA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEquipeA.CheckedChanged
        If chkEquipeA.Checked Then
            chkEquipeB.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' A side counts as full only with six or more rows and no placeholder.
    ''' </summary>
    Private Sub btnAddA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddA.Click
        Try
            If dgvTitularesA.Rows.Count >= 6 Then
                If TemEspacoVago(True) = False Then
                    MessageBox.Show("O número de titulares já atingiu o limite.")
                    Exit Sub
                End If
            End If

            ' Selected codes and libero flags are copied first, because each AdicionaAtleta call
            ' rebinds dgvAtletasA and replaces its selected rows.
            If dgvAtletasA.SelectedRows.Count > 0 Then
                Dim aTeste(dgvAtletasA.SelectedRows.Count - 1) As Integer
                Dim lLibero(dgvAtletasA.SelectedRows.Count - 1) As Boolean
                Dim i As Integer
                For i = 0 To dgvAtletasA.SelectedRows.Count - 1
                    aTeste(i) = dgvAtletasA.SelectedRows(i).Cells(0).Value
                    lLibero(i) = dgvAtletasA.SelectedRows(i).Cells(2).Value
                Next
                For x = 0 To aTeste.Length - 1
                    AdicionaAtleta(aTeste(x), lLibero(x), True)
                    ' Stops the loop early when the available grid has exactly six rows and the
                    ' starters grid still has a placeholder.
                    If dgvAtletasA.Rows.Count = 6 And (TemEspacoVago(True) = True) Then
                        Exit For
                    End If
                Next
            End If

            LimpaGrid()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message + " - btnAddA_Click - linha: " + CStr(Erl()))), "Adicionar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Only the first selected starter is removed per click.
    ''' </summary>
    Private Sub btnDelA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelA.Click
        Try
            If dgvTitularesA.Rows.Count = 0 Then
                MessageBox.Show("Não há nenhum titular.")
                Exit Sub
            End If

            If dgvTitularesA.SelectedRows.Count > 0 Then
                RemoveAtleta(dgvTitularesA.SelectedRows(0).Cells(0).Value, True)
            End If
            LimpaGrid()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message + " - btnDelA_Click - linha: " + CStr(Erl()))), "Remover", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnAddB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddB.Click
        Try
            If dgvTitularesB.Rows.Count >= 6 Then
                If TemEspacoVago(False) = False Then
                    MessageBox.Show("O número de titulares já atingiu o limite.")
                    Exit Sub
                End If
            End If

            If dgvAtletasB.SelectedRows.Count > 0 Then
                Dim aTeste(dgvAtletasB.SelectedRows.Count - 1) As Integer
                Dim lLibero(dgvAtletasB.SelectedRows.Count - 1) As Boolean
                Dim i As Integer
                For i = 0 To dgvAtletasB.SelectedRows.Count - 1
                    aTeste(i) = dgvAtletasB.SelectedRows(i).Cells(0).Value
                    lLibero(i) = dgvAtletasB.SelectedRows(i).Cells(2).Value
                Next
                For x = 0 To aTeste.Length - 1
                    AdicionaAtleta(aTeste(x), lLibero(x), False)
                    If dgvAtletasB.Rows.Count = 6 And (TemEspacoVago(False) = True) Then
                        Exit For
                    End If
                Next
            End If
            LimpaGrid()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message + " - btnAddB_Click - linha: " + CStr(Erl()))), "Adicionar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnDelB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelB.Click
        Try
            If dgvTitularesB.Rows.Count = 0 Then
                MessageBox.Show("Não há nenhum titular.")
                Exit Sub
            End If

            If dgvTitularesB.SelectedRows.Count > 0 Then
                RemoveAtleta(dgvTitularesB.SelectedRows(0).Cells(0).Value, False)
            End If
            LimpaGrid()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message + " - btnDelB_Click - linha: " + CStr(Erl()))), "Remover", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Needs a serving team and a confirmation. Both starters grids must hold six or more rows with
    ''' no placeholder; that count is fixed at six, and QTDMAXTITULARES only fills the message text.
    ''' The libero is then checked against positions before saving.
    ''' </summary>
    Private Sub brnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles brnSalvar.Click
        Try
            Dim oModalidade As New csModalidadeesportiva
            Dim strRetorno As String = String.Empty
            Dim iContador As Integer = 1

            If Not chkEquipeA.Checked And Not chkEquipeB.Checked Then
                MessageBox.Show("Você deve selecionar a equipe que vai começar sacando")
                Exit Sub
            End If

            If MessageBox.Show("Você confirma todas as informações inseridas? Não será possível editar após esta confirmação.", "Confirmação", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                oModalidade.GetDetail(__Parametros.CodModalidade)
                If (dgvTitularesA.Rows.Count < 6 Or dgvTitularesB.Rows.Count < 6) Then
                    strRetorno = "Você deve escalar " & oModalidade.QTDMAXTITULARES & " titulares."
                    MessageBox.Show(strRetorno, "Erro.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                ElseIf (TemEspacoVago(True) Or TemEspacoVago(False)) Then
                    strRetorno = "Você deve escalar " & oModalidade.QTDMAXTITULARES & " titulares."
                    MessageBox.Show(strRetorno, "Erro.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                ' iContador is the 1-based row position. A libero in 2, 3 or 4 is rejected, and in
                ' 1 only when that team serves; e.g. B not serving with its libero in row 1
                ' passes.
                For Each dr As Object In dgvTitularesA.Rows
                    If dr.Cells(2).Value = True Then
                        If iContador = 2 Or iContador = 3 Or iContador = 4 Then
                            MessageBox.Show("O Libero não pode estar nas posições 2,3 e 4.", "Erro.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        ElseIf iContador = 1 And chkEquipeA.Checked Then
                            MessageBox.Show("O Libero não pode estar nas posições 1 durante o ataque.", "Erro.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                    End If
                    iContador = iContador + 1
                Next

                ' The position counter restarts for team B.
                iContador = 1
                For Each dr As Object In dgvTitularesB.Rows
                    If dr.Cells(2).Value = True Then
                        If iContador = 2 Or iContador = 3 Or iContador = 4 Then
                            MessageBox.Show("O Libero não pode estar nas posições 2,3 e 4.", "Erro.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        ElseIf iContador = 1 And chkEquipeB.Checked Then
                            MessageBox.Show("O Libero não pode estar nas posições 1 durante o ataque.", "Erro.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                    End If
                    iContador = iContador + 1
                Next

                ' Save success closes the form after asking the calling form to run carregarJogo.
                If SalvaTitulares() = True Then
                    MessageBox.Show("Dados inseridos com sucesso.", "Sucesso!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    frmIN.carregarJogo()
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message + " - brnSalvar_Click - linha: " + CStr(Erl()))), "Salvar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Swaps sides before saving. Each starter is sent back through RemoveAtleta, then each
    ''' available grid is reloaded from the other label's team, and the labels trade places. The
    ''' returned rows are discarded by that reload. With two or more starters, each call leaves a
    ''' placeholder, so the row count and the loop indexes stay stable and the starters grids end as
    ''' rows of code 0.
    ''' </summary>
    Private Sub btnTrocar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrocar.Click
        Try
            Dim oTime As New csTime
            For i = 0 To dgvTitularesA.Rows.Count - 1
                RemoveAtleta(dgvTitularesA.Rows(i).Cells(0).Value, True)
            Next

            For i = 0 To dgvTitularesB.Rows.Count - 1
                RemoveAtleta(dgvTitularesB.Rows(i).Cells(0).Value, False)
            Next

            Dim nomeTimeA = (From TI In oTime.GetDetail("") Where TI.NOMTIME = lblTimeA.Text Select TI.PKCODTIME, TI.NOMTIME)
            Dim cTimeA As String = nomeTimeA(0).NOMTIME
            dgvAtletasB.DataSource = MontaAtleta(nomeTimeA(0).PKCODTIME)

            oTime.LimpaVar()
            Dim nomeTimeB = (From TI In oTime.GetDetail("") Where TI.NOMTIME = lblTimeB.Text Select TI.PKCODTIME, TI.NOMTIME)
            Dim cTimeB As String = nomeTimeB(0).NOMTIME
            dgvAtletasA.DataSource = MontaAtleta(nomeTimeB(0).PKCODTIME)

            lblTimeA.Text = cTimeB
            lblTimeB.Text = cTimeA

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message + " - btnTrocar_Click - linha: " + CStr(Erl()))), "Salvar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the set number and calling form right after InitializeComponent, before Load runs,
    ''' which reads iNumEtapa.
    ''' </summary>
    Public Sub New(ByRef frmInput As frmInputVlb, ByVal iEtapa As Integer)
        ' Essa chamada é exigida pelo Windows Form Designer.
        InitializeComponent()
        iNumEtapa = iEtapa
        frmIN = frmInput
    End Sub

    ''' <summary>
    ''' Double-clicks reuse the button handlers, which ignore their sender and event arguments, so
    ''' passing Nothing is enough.
    ''' </summary>
    Private Sub dgvAtletasA_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvAtletasA.DoubleClick
        btnAddA_Click(Nothing, Nothing)
    End Sub

    Private Sub dgvAtletasB_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvAtletasB.DoubleClick
        btnAddB_Click(Nothing, Nothing)
    End Sub

    Private Sub dgvTitularesA_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTitularesA.DoubleClick
        btnDelA_Click(Nothing, Nothing)
    End Sub

    Private Sub dgvTitularesB_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTitularesB.DoubleClick
        btnDelB_Click(Nothing, Nothing)
    End Sub


End Class
