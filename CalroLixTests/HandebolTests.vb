' Drives the handball data-entry screen and the seven-metre shoot-out form end to end through
' their own buttons, grids and private fields, reached by reflection through GameDb.C and
' GameDb.Define. Each test starts from AbreJogo, which builds a fresh SQLite database, seeds one
' game with two teams of five, and shows the screen. Assertions then read button captions, label
' texts and counts from that database. A message box raised by a click is modal and would block
' the test, so clicks that may prompt go through Clica or Responde, whose UI timer answers such
' boxes while the click runs.
Imports System.Windows.Forms
Imports CalroLix
Imports GALRANIA.Tools
Imports Xunit

''' <summary>The handball screen (frmInputHdb) and the shoot-out (frmSeteMetros), driven through their own controls.</summary>
Public Class HandebolTests

    ''' <summary>
    ''' Game 1, 2 periods of 60 s and 2 overtimes: Alfa (10: athletes 1-5, shirts 1-5) x Beta (20: 6-10,
    ''' shirts 6-10); athlete 11 (Alfa) not on the list; referee "juiz"/"123" (official 1). Handball
    ''' fundamentos only. Returns the screen, shown.
    ''' </summary>
    Private Function AbreJogo() As frmInputHdb
        ' GameDb.Criar points ConnectionProperties at a new temporary file, so every test works on
        ' its own copy of the schema and reference data.
        GameDb.Criar()
        ' File.Delete raises no error when the file is absent, so this also works on a first run.
        IO.File.Delete(AppDomain.CurrentDomain.BaseDirectory & "\Tempo_Jogo_1.txt")
        ' Game 1, modality 2 and teams 10 and 20 match the seeded JOGO row and the handball-only
        ' FUNDAMENTO rows kept by the first statement below.
        __Parametros.CodJogo = 1 : __Parametros.CodModalidade = 2 : __Parametros.NomAcesso = "teste"
        __Parametros.CodEquipeA = 10 : __Parametros.CodEquipeB = 20
        ' Both lengths are 60 s, the same values as the COMPETICAO row; the overtime and shoot-out
        ' tests set the clock to 60 against them.
        __Parametros.iTempoPeriodo = 60 : __Parametros.iTempoProrrogacao = 60
        ' Statements run in list order, so each row is inserted after the rows it points to. The
        ' USUARIO password is stored encrypted with GALRANIA.Security, and the shoot-out test
        ' later types the plain "123".
        Dim sSql As New List(Of String) From {
            "DELETE FROM FUNDAMENTO WHERE COD_MODALIDADE_ESPORTIVA <> 2",
            "INSERT INTO COMPETICAO (COD_COMPETICAO, NOM_COMPETICAO, QTD_PERIODOS, QTD_PRORROGACAO, QTD_TEMPO_PERIODO, QTD_TEMPO_PRORROGACAO) VALUES (1, 'Copa', 2, 2, 60, 60)",
            "INSERT INTO JOGO (COD_JOGO, COD_COMPETICAO, COD_EQUIPE_A, COD_EQUIPE_B, QTD_PLACAR_EQUIPE_A, QTD_PLACAR_EQUIPE_B) VALUES (1, 1, 10, 20, 0, 0)",
            "INSERT INTO TIME (COD_TIME, NOM_TIME, COD_FILIADO) VALUES (10, 'Alfa', 1), (20, 'Beta', 2)",
            "INSERT INTO OFICIAL (COD_OFICIAL, NOM_OFICIAL) VALUES (1, 'Rui')",
            "INSERT INTO ESCALA_ARBITRAGEM (COD_ESCALA_ARBITRAGEM, COD_JOGO) VALUES (1, 1)",
            "INSERT INTO ESCALA_OFICIAL (COD_OFICIAL, COD_ESCALA_ARBITRAGEM, COD_FUNCAO_OFICIAL) VALUES (1, 1, 8)",
            "INSERT INTO USUARIO (COD_USUARIO, NOM_ACESSO, DSC_SENHA, COD_OFICIAL) VALUES (1, 'juiz', '" & New GALRANIA.Security().EncryptString("123") & "', 1)"}
        ' Athletes 1-5 and 11 get filiado 1 (Alfa), 6-10 filiado 2 (Beta). Only 1-10 get a line-up
        ' row, with shirt number equal to athlete number, which leaves 11 as the one Alfa athlete
        ' not yet called up.
        For i As Integer = 1 To 11
            sSql.Add(String.Format("INSERT INTO ATLETA (COD_ATLETA, NOM_ATLETA, COD_FILIADO, IND_ATIVO, IND_APROVADO, IND_REVALIDACAO) VALUES ({0}, 'Atleta {0}', {1}, 1, 1, 1)", i, If(i <= 5 Or i = 11, 1, 2)))
            If i <= 10 Then sSql.Add(String.Format("INSERT INTO ESCALACAO_JOGO (COD_JOGO, COD_ATLETA, NUM_CAMISA, COD_TIME, QTD_PONTUACAO, QTD_FALTA) VALUES (1, {0}, {0}, {1}, 0, 0)", i, If(i <= 5, 10, 20)))
        Next
        ' Each statement opens its own connection through GameDb.Executar, with no parameters.
        sSql.ForEach(Sub(s) Executar(s))
        Dim frm As New frmInputHdb
        frm.Show()
        ' Lets the new form process its load and layout messages before the test touches its
        ' controls.
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>Clicks a button; the message boxes it opens are answered with sResposta (else their first button).</summary>
    Private Sub Clica(ByVal o As Object, ByVal sBotao As String, Optional ByVal sResposta As String = "OK")
        ' The button is looked up inside the action, so Responde's timer is already running when
        ' the click opens a modal box.
        Responde(sResposta, Sub() CType(C(o, sBotao), Button).PerformClick())
    End Sub

    ''' <summary>
    ''' A modal message box runs its own message loop, so the 150 ms timer still ticks while acao is
    ''' blocked. On each tick it clicks the button whose text equals sResposta, falling back to the
    ''' first button. DoEvents lets queued messages run before the timer stops.
    ''' </summary>
    Private Sub Responde(ByVal sResposta As String, ByVal acao As Action)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               ' ToList copies the open forms first, since clicking a box's button
                               ' closes it and changes Application.OpenForms during the walk.
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name.Contains("MessageBox")).ToList()
                                   Dim lBotoes = f.Controls.OfType(Of Button)().ToList()
                                   Dim b = If(lBotoes.FirstOrDefault(Function(x) x.Text = sResposta), lBotoes.FirstOrDefault())
                                   If b IsNot Nothing Then b.PerformClick()
                               Next
                           End Sub
        t.Start()
        acao()
        Application.DoEvents()
        t.Stop()
    End Sub

    <Fact>
    Public Sub PedidoDeTempoComRelogioGravaUmaVezEFecha()
        Dim frm = AbreJogo()
        Define(frm, "iTempo", 10)
        ' As in the program: the screen is an MDI child of the main window, shown modally and active.
        Dim fPrincipal As New Form With {.IsMdiContainer = True}
        frm.MdiParent = fPrincipal
        Dim bAberto As Boolean, sPedidos As String = Nothing
        ' A dialog left open after its own save offers Inserir, and the user presses it.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.OfType(Of frmPedidoTempo)().Where(Function(x) x.Visible And x.Enabled).ToList()
                                   bAberto = True
                                   f.BeginInvoke(New MethodInvoker(Sub()
                                                                       CType(C(f, "btnInserir"), Button).PerformClick()
                                                                       f.DialogResult = DialogResult.Cancel
                                                                   End Sub))
                               Next
                           End Sub
        ' The work runs from the Shown handler because ShowDialog below blocks. The loop waits up
        ' to 200 × 50 ms = 10 s for fPrincipal to become the active form, so the click happens
        ' with the window active, as in the program.
        AddHandler fPrincipal.Shown, Sub()
                                         For i As Integer = 1 To 200
                                             If Form.ActiveForm Is fPrincipal Then Exit For
                                             Application.DoEvents() : Threading.Thread.Sleep(50)
                                         Next
                                         t.Start()
                                         Clica(frm, "btnTotalPedidoTempoEquipeA")
                                         t.Stop()
                                         ' The caption is read before the container closes, while
                                         ' frm is still alive as its child.
                                         sPedidos = CType(C(frm, "btnQtdPedidoTempoCasa"), Button).Text
                                         ' Closing the container ends ShowDialog and lets the
                                         ' assertions below run.
                                         fPrincipal.Close()
                                     End Sub
        fPrincipal.ShowDialog()
        Assert.False(bAberto)
        ' SQLite returns COUNT(*) as a Long, hence the 1L literal here and in the other counts.
        Assert.Equal(1L, Executar("SELECT COUNT(*) FROM PEDIDO_TEMPO"))
        Assert.Equal("1", sPedidos)
    End Sub

    <Fact>
    Public Sub GolSeteMetrosEDelecaoDevolveOGol()
        Dim frm = AbreJogo()
        ' Grid row 0 is each team's first athlete: Alfa's athlete 1 scores a goal, Beta's athlete
        ' 6 a seven-metre, and Beta's athlete 7 misses one.
        Selecionar(C(frm, "DtgTimeA"), 0) : Clica(frm, "BtnGol")
        Selecionar(C(frm, "DtgTimeB"), 0) : Clica(frm, "Btn7Certo")
        Selecionar(C(frm, "DtgTimeB"), 1) : Clica(frm, "Btn7Errado")
        Assert.Equal("1", CType(C(frm, "btnPontosEquipeA"), Button).Text)
        Assert.Equal("1", CType(C(frm, "btnPontosEquipeB"), Button).Text)
        ' The later checks show 34 as the field goal and 35 as a scored seven-metre; each of the
        ' three buttons stores one row.
        Assert.Equal(3L, Executar("SELECT COUNT(*) FROM ACAO_JOGO WHERE COD_FUNDAMENTO IN (34, 35, 36)"))

        ' The goal is the last row: its delete column takes it back.
        Dim dgv As DataGridView = C(frm, "dgvAcoes")
        dgv.CurrentCell = dgv.Rows(2).Cells(1)
        ' The cell-content-click handler is invoked directly with column 3, row 2, the arguments a
        ' click on that cell raises; Responde answers its confirmation with Yes.
        Responde("Yes", Sub() frm.GetType().GetMethod("DataGridView1_CellContentClick", Flags).Invoke(frm, {dgv, New DataGridViewCellEventArgs(3, 2)}))
        Assert.Equal("0", CType(C(frm, "btnPontosEquipeA"), Button).Text)
        Assert.Equal(0L, Executar("SELECT COUNT(*) FROM ACAO_JOGO WHERE COD_FUNDAMENTO = 34"))
        ' Deleting the goal also takes athlete 1's point off ESCALACAO_JOGO, not just off the
        ' scoreboard.
        Assert.Equal(0L, Executar("SELECT QTD_PONTUACAO FROM ESCALACAO_JOGO WHERE COD_ATLETA = 1"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub SuspensoOuDesqualificadoNaoMarca()
        Dim frm = AbreJogo()
        ' A warning on athlete 1 raises Alfa's card count to 1.
        Selecionar(C(frm, "DtgTimeA"), 0) : Clica(frm, "BtnAdvertencia")
        Assert.Equal("1", CType(C(frm, "BtnCartoesA"), Button).Text)

        ' A two-minute exclusion on athlete 2, answering No to the button's question; index 1 of
        ' lAtletasA matches grid row 1, and its Tempo has started from two minutes.
        Selecionar(C(frm, "DtgTimeA"), 1) : Clica(frm, "BtnExclusao", "No")
        Assert.Equal("01:59", CType(C(frm, "lAtletasA"), List(Of clsAtletasHDB))(1).Tempo)
        ' The excluded athlete then tries to score.
        Selecionar(C(frm, "DtgTimeA"), 1) : Clica(frm, "BtnGol")

        ' Beta's athlete 6 is disqualified and then also tries to score.
        Selecionar(C(frm, "DtgTimeB"), 0) : Clica(frm, "BtnDesqualificacao", "No")
        Selecionar(C(frm, "DtgTimeB"), 0) : Clica(frm, "BtnGol")

        ' Neither goal counts: both scores stay 0 and no code-34 action is stored.
        Assert.Equal("0", CType(C(frm, "btnPontosEquipeA"), Button).Text)
        Assert.Equal("0", CType(C(frm, "btnPontosEquipeB"), Button).Text)
        Assert.Equal(0L, Executar("SELECT COUNT(*) FROM ACAO_JOGO WHERE COD_FUNDAMENTO = 34"))

        ' The foul list counts them per athlete.
        Dim frmFaltas As New frmFaltasHandebol
        frmFaltas.Show()
        ' The foul grid is bound to a DataTable, so counts are read by shirt number from its rows.
        Dim dtA As DataTable = CType(C(frmFaltas, "dgvEquipeA"), DataGridView).DataSource
        Assert.Equal(1, dtA.Select("num_camisa = 1")(0)("qtd_advertencia"))
        Assert.Equal(1, dtA.Select("num_camisa = 2")(0)("qtd_2minutos"))
        frmFaltas.Close()
        frm.Close()
    End Sub

    <Fact>
    Public Sub RelogioAvancaRecuaEControl()
        Dim frm = AbreJogo()
        ' Ctrl starts the clock, the button stops it; the 1 s steps work on a stopped clock only.
        Dim txt As TextBox = C(frm, "txtClick")
        ' The key handler is called with the Control key, as pressing Ctrl in this text box would.
        ' Timer1 is a System.Timers.Timer, so Enabled shows whether the clock runs.
        frm.GetType().GetMethod("txtClick_KeyDown", Flags).Invoke(frm, {txt, New KeyEventArgs(Keys.ControlKey)})
        Assert.True(CType(C(frm, "Timer1"), System.Timers.Timer).Enabled)
        Clica(frm, "btnStart")
        Assert.False(CType(C(frm, "Timer1"), System.Timers.Timer).Enabled)
        ' With the clock stopped at 10 s, one forward step shows 00:11 and two back steps show
        ' 00:09, in mm:ss.
        Define(frm, "iTempo", 10)
        Clica(frm, "btnAddTempo")
        Assert.Equal("00:11", CType(C(frm, "lblTempo"), Label).Text)
        Clica(frm, "btnRetTempo")
        Clica(frm, "btnRetTempo")
        Assert.Equal("00:09", CType(C(frm, "lblTempo"), Label).Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub PedidosDeTempoComLimitesEDelecao()
        Dim frm = AbreJogo()
        Define(frm, "iTempo", 10)
        ' Three requests for Alfa in period 1; only two are kept.
        For i As Integer = 1 To 3
            Clica(frm, "btnTotalPedidoTempoEquipeA")
        Next
        ' Two per period.
        Assert.Equal("2", CType(C(frm, "btnQtdPedidoTempoCasa"), Button).Text)
        ' In period 2, two more are tried, but the game total stops at three.
        Define(frm, "iNumEtapa", 2)
        Clica(frm, "btnTotalPedidoTempoEquipeA")
        Clica(frm, "btnTotalPedidoTempoEquipeA")
        ' Three per game, none in overtime.
        Assert.Equal("3", CType(C(frm, "btnQtdPedidoTempoCasa"), Button).Text)
        ' Stage 3 is the first overtime, where no request is stored, even Beta's first.
        Define(frm, "iNumEtapa", 3)
        Clica(frm, "btnTotalPedidoTempoEquipeB")
        Assert.Equal(0L, Executar("SELECT COUNT(*) FROM PEDIDO_TEMPO WHERE COD_TIME = 20"))
        ' Deleting Alfa's first request brings the count from 3 back to 2.
        Clica(frm, "BtnExcluirTempo1")
        Assert.Equal("2", CType(C(frm, "btnQtdPedidoTempoCasa"), Button).Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub ProrrogacaoSoComEmpate()
        Dim frm = AbreJogo()
        ' Second period with the clock at 60 of 60 s, so the period button ends regular time.
        Define(frm, "iNumEtapa", 2) : Define(frm, "iTempo", 60) : Define(frm, "iTempoTotal", 60)
        Selecionar(C(frm, "DtgTimeA"), 0) : Clica(frm, "BtnGol")
        ' With Alfa leading 1-0 the stage stays 2: no overtime.
        Clica(frm, "btnPeriodoAtual")
        Assert.Equal(2, C(frm, "iNumEtapa"))
        ' After Beta equalizes 1-1, the same button moves to stage 3, captioned E1.
        Selecionar(C(frm, "DtgTimeB"), 0) : Clica(frm, "BtnGol")
        Clica(frm, "btnPeriodoAtual")
        Assert.Equal(3, C(frm, "iNumEtapa"))
        Assert.Equal("E1", CType(C(frm, "btnPeriodoAtual"), Button).Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub NovoAtletaEntraNaEscalacao()
        Dim frm = AbreJogo()
        Selecionar(C(frm, "DtgTimeA"), 0)
        ' frmInsereAtleta gets the screen and team 10; its grid lists Alfa athletes outside the
        ' line-up, here only athlete 11.
        Dim frmNovo As New frmInsereAtleta(frm, 10)
        frmNovo.Show()
        Dim dgv As DataGridView = C(frmNovo, "dgvJogadoresNaoJogam")
        ' Cell 2 is set to 11 and read back as NUM_CAMISA; Alfa's grid grows from 5 to 6 rows.
        dgv.Rows(0).Cells(2).Value = 11
        dgv.Rows(0).Selected = True
        Clica(frmNovo, "btnConvocar")
        Assert.Equal(11L, Executar("SELECT NUM_CAMISA FROM ESCALACAO_JOGO WHERE COD_ATLETA = 11 AND COD_TIME = 10"))
        Assert.Equal(6, CType(C(frm, "DtgTimeA"), DataGridView).Rows.Count)
        frm.Close()
    End Sub

    <Fact>
    Public Sub SumulaLanceALanceObservacaoProtestoEFaltasAbrem()
        Dim frm = AbreJogo()
        Dim lVistos As New List(Of String)
        ' Each form other than the screen is logged by type name and closed, so every button's
        ' window is recorded even when modal.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x IsNot frm).ToList()
                                   lVistos.Add(f.GetType().Name)
                                   f.Close()
                               Next
                           End Sub
        t.Start()
        For Each sBotao In {"btnVisualizarSumula", "btnLanceALance", "btnObservacao", "btnProtesto", "btnFaltas"}
            CType(C(frm, sBotao), Button).PerformClick()
        Next
        t.Stop()
        ' Distinct drops repeats when a form is seen on more than one tick before it closes; order
        ' must match the buttons.
        Assert.Equal({"frmRelSumulaHandebol", "frmRelLanceALance", "frmObservacao", "frmProtestos", "frmFaltasHandebol"}, lVistos.Distinct())
        frm.Close()
    End Sub

    <Fact>
    Public Sub EmpateDecididoNosSeteMetrosEValidadoPeloArbitro()
        Dim frm = AbreJogo()
        ' Stage 4 is the second of the two seeded overtimes, with its clock at 60 of 60, so the
        ' game ends level.
        Define(frm, "iNumEtapa", 4) : Define(frm, "iTempo", 60) : Define(frm, "iTempoTotal", 60)
        Dim frmDisputa As New frmSeteMetros(frm)
        frmDisputa.Show()
        ' Each team's first five grid rows get shooting order 1-5 in the batedor column before the
        ' lists are declared.
        For Each sGrid In {"dgvTimeA", "dgvTimeB"}
            Dim dt As DataTable = CType(C(frmDisputa, sGrid), DataGridView).DataSource
            For i As Integer = 0 To 4
                dt.Rows(i)("batedor") = CStr(i + 1)
            Next
        Next
        Clica(frmDisputa, "btnDefinirLista")
        ' Alfa starts: scores three, Beta misses three, so Beta can no longer catch up.
        For i As Integer = 1 To 3
            Clica(frmDisputa, "btnAcerto")
            Clica(frmDisputa, "btnErro")
        Next
        Assert.Equal("3", CType(C(frmDisputa, "lblPlacarA"), Label).Text)
        Assert.True(CType(C(frmDisputa, "btnValidacao"), Button).Visible)
        ' The three hits are stored with code 35, marked with the form's name.
        Assert.Equal(3L, Executar("SELECT COUNT(*) FROM ACAO_JOGO WHERE NOM_CTR_PROCESSO = 'frmSeteMetros' AND COD_FUNDAMENTO = 35"))

        ' The report lists every shot.
        Dim ds As DataSet = MRelatoriosBasquete.montarSeteMetros()
        Assert.Equal(3, ds.Tables("TIMEA").Rows.Count)
        Assert.Equal(3, ds.Tables("TIMEB").Rows.Count)

        ' A wrong password is refused; the referee's login finishes the game.
        Clica(frmDisputa, "btnValidacao")
        CType(C(frmDisputa, "txtLogin"), TextBox).Text = "juiz"
        CType(C(frmDisputa, "txtSenha"), TextBox).Text = "errada"
        ' With the wrong password DAT_TERMINO stays NULL; with "123" the game gets an end date and
        ' the form disposes itself.
        Clica(frmDisputa, "btnValidar")
        Assert.True(IsDBNull(Executar("SELECT DAT_TERMINO FROM JOGO WHERE COD_JOGO = 1")))
        CType(C(frmDisputa, "txtSenha"), TextBox).Text = "123"
        Clica(frmDisputa, "btnValidar")
        Assert.False(IsDBNull(Executar("SELECT DAT_TERMINO FROM JOGO WHERE COD_JOGO = 1")))
        Assert.True(frmDisputa.IsDisposed)
        frm.Close()
    End Sub

    <Fact>
    Public Sub DisputaRetomadaMantemAListaDeclaradaSemDesqualificadosNemAtletasDeOutroJogo()
        Dim frm = AbreJogo()
        ' Beta gets a sixth athlete and loses #7; athlete 11 (Alfa) is on another game's list only.
        Executar("INSERT INTO ATLETA (COD_ATLETA, NOM_ATLETA, COD_FILIADO) VALUES (12, 'Atleta 12', 2)")
        ' Athlete 12 joins Beta for game 1; athlete 11's row is for game 2 and must not reach
        ' Alfa's list.
        Executar("INSERT INTO ESCALACAO_JOGO (COD_JOGO, COD_ATLETA, NUM_CAMISA, COD_TIME, QTD_PONTUACAO, QTD_FALTA) VALUES (1, 12, 12, 20, 0, 0), (2, 11, 11, 10, 0, 0)")
        ' Beta's grid row 1 is athlete 7, disqualified here.
        Selecionar(C(frm, "DtgTimeB"), 1) : Clica(frm, "BtnDesqualificacao", "No")
        Dim frmDisputa As New frmSeteMetros(frm)
        frmDisputa.Show()
        For Each sGrid In {"dgvTimeA", "dgvTimeB"}
            Dim dt As DataTable = CType(C(frmDisputa, sGrid), DataGridView).DataSource
            For i As Integer = 0 To 4
                ' Alfa declares 5, 4, 3, 2, 1; Beta 1-5 over its first five grid rows.
                dt.Rows(i)("batedor") = CStr(If(sGrid = "dgvTimeA", 5 - i, i + 1))
            Next
        Next
        Clica(frmDisputa, "btnDefinirLista")
        ' Two hits are stored before closing, so the shoot-out is left in progress.
        Clica(frmDisputa, "btnAcerto")
        Clica(frmDisputa, "btnAcerto")
        frmDisputa.Close()

        ' Reopened, Alfa keeps its declared order; after a restart the lists are rebuilt from the stored shots.
        Dim fAtletas = Function(sGrid As String) CType(C(frmDisputa, sGrid), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells(0).Value))
        ' First pass keeps Alfa's declared order; after the static lists are cleared, Alfa is
        ' rebuilt with athlete 5, who already shot, first and the rest ascending. Beta's list
        ' holds 12 and never the disqualified 7.
        For Each aEsperado In {({5, 4, 3, 2, 1}), ({5, 1, 2, 3, 4})}
            frmDisputa = New frmSeteMetros(frm)
            ' Show runs through Responde since reopening may raise a message box, answered OK.
            Responde("OK", AddressOf frmDisputa.Show)
            Assert.Equal(aEsperado, fAtletas("dgvListaA"))
            Assert.Equal({6, 8, 9, 10, 12}, fAtletas("dgvListaB"))
            frmDisputa.Close()
            ' Clearing the private static field empties the declared lists, as on a restart of the
            ' program.
            GetType(frmSeteMetros).GetField("oListasDeclaradas", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).SetValue(Nothing, Nothing)
        Next
        frm.Close()
    End Sub

End Class
