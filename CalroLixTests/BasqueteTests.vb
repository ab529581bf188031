' xUnit tests that drive the basketball input screen through its buttons and dialogs, then check
' rows in the game database and texts on the screen. Each test opens the screen through AbreJogo,
' which builds a fixed game in the database, resets the saved clock file and shows the form. Clica
' presses a button while a WinForms timer answers the modal windows that the press opens: message
' boxes get a chosen button, and other dialogs go to a callback such as Converte. Falta chains
' three presses into one foul. Screen fields such as timeLeft are set through Define, and the
' grid's delete handler is invoked by reflection.
Imports System.Reflection
Imports System.Windows.Forms
Imports CalroLix
Imports GALRANIA.Tools
Imports Xunit

''' <summary>The basketball screen (frmInputBasquete) and its dialogs, driven through their own controls.</summary>
Public Class BasqueteTests


    ''' <summary>
    ''' Game 1 (periods of 600 s), Alfa (10: athletes 1-6, shirts 1-6, coach 31) x Beta (20: athletes 7-12,
    ''' coach 32); shirts 1-5 and 7-11 start, 1 and 7 are captains. Basketball fundamentos only. Returns
    ''' the screen, shown; bIniciado marks the game as started (clock in use, 600 s left).
    ''' </summary>
    Private Function AbreJogo(Optional ByVal bIniciado As Boolean = True) As frmInputBasquete
        ' Both clock files of game 1 are deleted first, because they live in the base directory
        ' and would otherwise carry a clock from a previous run into this one.
        GameDb.Criar()
        For Each s As String In {"Tempo_Jogo_1.txt", "Tempo_Corrido_1.txt"}
            IO.File.Delete(AppDomain.CurrentDomain.BaseDirectory & "\" & s)
        Next
        ' These shared parameters must be set before the screen is created, since the form reads
        ' the game, teams and period lengths from them.
        __Parametros.CodJogo = 1 : __Parametros.CodModalidade = 1 : __Parametros.NomAcesso = "teste"
        __Parametros.CodEquipeA = 10 : __Parametros.CodEquipeB = 20
        __Parametros.iTempoPeriodo = 600 : __Parametros.iTempoProrrogacao = 300
        Dim sSql As New List(Of String) From {
            "DELETE FROM FUNDAMENTO WHERE COD_MODALIDADE_ESPORTIVA <> 1",
            "INSERT INTO COMPETICAO (COD_COMPETICAO, NOM_COMPETICAO, QTD_PERIODOS, QTD_TEMPO_PERIODO, QTD_TEMPO_PRORROGACAO) VALUES (1, 'Copa', 4, 600, 300)",
            "INSERT INTO JOGO (COD_JOGO, COD_COMPETICAO, COD_EQUIPE_A, COD_EQUIPE_B, QTD_PLACAR_EQUIPE_A, QTD_PLACAR_EQUIPE_B, IND_JOGO_INICIADO) VALUES (1, 1, 10, 20, 0, 0, " & If(bIniciado, 1, 0) & ")",
            "INSERT INTO TIME (COD_TIME, NOM_TIME, COD_FILIADO) VALUES (10, 'Alfa', 1), (20, 'Beta', 2)",
            "INSERT INTO PROFISSIONAL_FILIADO (COD_PROFISSIONAL_FILIADO, NOM_PROFISSIONAL_FILIADO, COD_FILIADO) VALUES (31, 'Tecnico Alfa', 1), (32, 'Tecnico Beta', 2)",
            "INSERT INTO ESCALACAO_PROFISSIONAL (COD_JOGO, COD_PROFISSIONAL_FILIADO, COD_FUNCAO_TECNICA, COD_TIME, QTD_FALTA, IND_DESQUALIFICADO) VALUES (1, 31, 1, 10, 0, 0), (1, 32, 1, 20, 0, 0)"}
        ' For example, i = 3 gives team 10, club 1, shirt 3, a starter and not captain. i = 6
        ' gives team 10 but, with i Mod 6 = 0, a reserve with no entry row. i = 12 gives team 20,
        ' club 2 and a reserve.
        For i As Integer = 1 To 12
            Dim iTime As Integer = If(i <= 6, 10, 20)
            ' iTime \ 10 turns team 10 or 20 into club 1 or 2, matching the COD_FILIADO of the
            ' TIME rows.
            sSql.Add(String.Format("INSERT INTO ATLETA (COD_ATLETA, NOM_ATLETA, COD_FILIADO) VALUES ({0}, 'Atleta {0}', {1})", i, iTime \ 10))
            sSql.Add(String.Format("INSERT INTO ESCALACAO_JOGO (COD_JOGO, COD_ATLETA, NUM_CAMISA, COD_TIME, QTD_PONTUACAO, QTD_FALTA, IND_TITULAR, IND_CAPITAO, IND_DESQUALIFICADO) VALUES (1, {0}, {0}, {1}, 0, 0, {2}, {3}, 0)",
                                   i, iTime, If(i Mod 6 <> 0, 1, 0), If(i = 1 Or i = 7, 1, 0)))
            ' Each starter gets a period-1 entry at game time 00:10:00, which the playing-time
            ' test reads as entering with 600 s left.
            If i Mod 6 <> 0 Then sSql.Add(String.Format("INSERT INTO SUBSTITUICAO (COD_JOGO, COD_ATLETA_ENTRADA, NUM_ETAPA, DAT_TEMPO_JOGO, DAT_CTR_INCLUSAO) VALUES (1, {0}, 1, '2024-01-01 00:10:00', '2024-01-01 00:00:00')", i))
        Next
        sSql.ForEach(Sub(x) Executar(x))
        ' Only a started game gets a clock file. The screen writes the same layout back, as the
        ' clock test reads after one second is taken off.
        If bIniciado Then IO.File.WriteAllText(AppDomain.CurrentDomain.BaseDirectory & "\Tempo_Jogo_1.txt", "P1-600-1")
        Dim frm As New frmInputBasquete
        frm.Show()
        ' Lets the form's load and show handlers run before the test touches its controls.
        Application.DoEvents()
        Return frm
    End Function

    Private Function Texto(ByVal o As Object, ByVal sNome As String) As String
        Return CType(C(o, sNome), Control).Text
    End Function

    ''' <summary>A control of a dialog, by name.</summary>
    Private Function D(ByVal f As Form, ByVal sNome As String) As Control
        ' Searches child controls at every depth and takes the first match. A missing name throws
        ' IndexOutOfRangeException from the empty array.
        Return f.Controls.Find(sNome, True)(0)
    End Function

    ''' <summary>
    ''' Clicks a button (or runs aAcao). Message boxes it opens are answered with sResposta (else their
    ''' first button); any other dialog goes to aDialogo, or is closed.
    ''' </summary>
    Private Sub Clica(ByVal o As Object, ByVal sBotao As String, Optional ByVal sResposta As String = "OK",
                      Optional ByVal aDialogo As Action(Of Form) = Nothing, Optional ByVal aAcao As Action = Nothing)
        ' Remembers each modal form already handled, so a window still closing on a later tick is
        ' not answered twice.
        Dim lVistos As New List(Of Form)
        ' A WinForms timer ticks on the UI thread even inside the modal loop of the dialog the
        ' click opens. Because PerformClick does not return until that dialog closes, the timer is
        ' what answers it.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso Not lVistos.Contains(x)).ToList()
                                   ' Answered after the tick, so a dialog opened by the answer gets its own tick.
                                   lVistos.Add(f)
                                   If f.GetType().Name.Contains("MessageBox") Then
                                       Dim lBotoes = f.Controls.OfType(Of Button)().ToList()
                                       ' Prefers the button whose text equals sResposta, such as
                                       ' "Yes" or "No", and otherwise falls back to the first
                                       ' button.
                                       Dim b = If(lBotoes.FirstOrDefault(Function(x) x.Text = sResposta), lBotoes.FirstOrDefault())
                                       If b IsNot Nothing Then f.BeginInvoke(New MethodInvoker(AddressOf b.PerformClick))
                                   Else
                                       ' Any non-message-box modal form goes to aDialogo when
                                       ' given, otherwise it is simply closed.
                                       f.BeginInvoke(New MethodInvoker(Sub() If aDialogo IsNot Nothing Then aDialogo(f) Else f.Close()))
                                   End If
                               Next
                           End Sub
        t.Start()
        ' aAcao replaces the button press, so a handler invoked by reflection gets the same dialog
        ' answering as a click.
        If aAcao IsNot Nothing Then aAcao() Else CType(C(o, sBotao), Button).PerformClick()
        ' The timer only covers the press itself; modal windows opened after it returns are not
        ' answered.
        t.Stop()
        ' Flushes the clicks and closes posted through BeginInvoke.
        Application.DoEvents()
    End Sub

    ''' <summary>Answers the free-throw dialogs: the first shooter offered, every throw converted.</summary>
    Private Sub Converte(ByVal f As Form)
        ' The shooter dialog proceeds with its preselected athlete. In the throws dialog each
        ' visible throw box is checked and each hidden one is unchecked, and then btnSim is
        ' pressed if shown, else btnConfirmarArremessos.
        If TypeOf f Is frmAtletaConversao Then
            CType(D(f, "btnProsseguir"), Button).PerformClick()
        ElseIf f.GetType().Name = "frmPontoConvertido" Then
            For Each s As String In {"chkArremesso1", "chkArremesso2", "chkArremesso3"}
                CType(D(f, s), CheckBox).Checked = D(f, s).Visible
            Next
            CType(D(f, If(D(f, "btnSim").Visible, "btnSim", "btnConfirmarArremessos")), Button).PerformClick()
        Else
            f.Close()
        End If
    End Sub

    ''' <summary>Player foul of the kind of sBotaoFalta (btnAcao7 P, 4 U, 5 T, 10 D) with sValor free throws.</summary>
    Private Sub Falta(ByVal frm As frmInputBasquete, ByVal sJogador As String, ByVal sBotaoFalta As String, ByVal sValor As String,
                      Optional ByVal sResposta As String = "OK", Optional ByVal aDialogo As Action(Of Form) = Nothing)
        ' Player first, then foul kind, then free-throw count. Only the last press opens dialogs,
        ' and these go to Converte unless the caller supplies aDialogo.
        Clica(frm, sJogador)
        Clica(frm, sBotaoFalta)
        Clica(frm, sValor, sResposta, If(aDialogo, AddressOf Converte))
    End Sub

    <Fact>
    Public Sub PedidoDeTempoComCronometroGravaUmaVezEFecha()
        Dim frm = AbreJogo()
        ' Clock in use with 300 s left, so time-outs are counted for the first half.
        Define(frm, "usarCronometro", True) : Define(frm, "timeLeft", 300)
        ' As in the program: the screen is an MDI child of the main window, shown modally and active.
        Dim fPrincipal As New Form With {.IsMdiContainer = True}
        frm.MdiParent = fPrincipal
        Dim bAberto As Boolean, sPedidos As String = Nothing
        ' Waits up to 200 × 50 ms for the main window to become active before pressing, so the
        ' press happens as it would for a user.
        AddHandler fPrincipal.Shown, Sub()
                                         For i As Integer = 1 To 200
                                             If Form.ActiveForm Is fPrincipal Then Exit For
                                             Application.DoEvents() : Threading.Thread.Sleep(50)
                                         Next
                                         ' A dialog left open after its own save offers Inserir, and the user presses it.
                                         Clica(frm, "btnTotalPedidoTempoEquipeA", , Sub(f)
                                                                                        ' Only a dialog other than the main window that
                                                                                        ' still has no DialogResult counts as left open. The
                                                                                        ' test then needs bAberto false, one PEDIDO_TEMPO
                                                                                        ' row and the counter at "1".
                                                                                        If f IsNot fPrincipal AndAlso f.DialogResult = DialogResult.None Then bAberto = True : CType(D(f, "btnInserir"), Button).PerformClick()
                                                                                    End Sub)
                                         sPedidos = Texto(frm, "btnQtdPedidoTempoCasa")
                                         fPrincipal.Close()
                                     End Sub
        ' The whole scenario runs inside the main window's modal loop; the Shown handler closes it
        ' to return here.
        fPrincipal.ShowDialog()
        Assert.False(bAberto)
        Assert.Equal(1L, Executar("SELECT COUNT(*) FROM PEDIDO_TEMPO"))
        Assert.Equal("1", sPedidos)
    End Sub

    <Fact>
    Public Sub IniciaJogoCestasCestaContraEDelecaoDevolveOsPontos()
        ' Game not started: the button offers to start it and the action buttons stay disabled.
        Dim frm = AbreJogo(False)
        Assert.Equal("Iniciar jogo", Texto(frm, "btnFinalizarJogo"))
        Assert.False(CType(C(frm, "btnAcao1"), Button).Enabled)
        Clica(frm, "btnFinalizarJogo", "Yes")
        Assert.Equal(True, Executar("SELECT IND_JOGO_INICIADO FROM JOGO"))
        Assert.Equal("Finalizar Jogo", Texto(frm, "btnFinalizarJogo"))

        ' Worked score: shirt 2 scores 1 + 2 = 3 for Alfa. Athlete 7 scores 3, then the own basket
        ' adds 2, giving Beta 5.
        Clica(frm, "btnJogadorC2") : Clica(frm, "btnAcao1")
        Clica(frm, "btnJogadorC2") : Clica(frm, "btnAcao2")
        Clica(frm, "btnJogadorV1") : Clica(frm, "btnAcao3")
        ' A team with no player: own basket of the other side, two points for this team's captain (athlete 7).
        Clica(frm, "btnEquipeVisitante") : Clica(frm, "btnAcao2", , Sub(f) CType(D(f, "btnPonto"), Button).PerformClick())
        Assert.Equal("3", Texto(frm, "btnPontosEquipeA"))
        Assert.Equal("5", Texto(frm, "btnPontosEquipeB"))
        Assert.Equal(3L, Executar("SELECT QTD_PLACAR_EQUIPE_A FROM JOGO"))
        Assert.Equal(5L, Executar("SELECT QTD_PONTUACAO FROM ESCALACAO_JOGO WHERE COD_ATLETA = 7"))

        ' The 3-point basket's delete column takes its points back.
        Dim dgv As DataGridView = C(frm, "dvgAcoes")
        ' The delete cell is reached by invoking the grid's content-click handler with the delete
        ' column index and the row index, and its confirmation is answered Yes. Removing the 3
        ' leaves Beta and athlete 7 at 5 − 3 = 2.
        Dim oLinha = dgv.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("Nom_Fundamento").Value) = "ARREMESSO 3 PONTOS")
        dgv.CurrentCell = oLinha.Cells("Nom_Fundamento")
        Dim iColuna As Integer = CType(C(frm, "btnDeletarAcao"), DataGridViewColumn).Index
        Clica(frm, Nothing, "Yes", , Sub() frm.GetType().GetMethod("dvgAcoes_CellContentClick", Flags).Invoke(frm, {dgv, New DataGridViewCellEventArgs(iColuna, oLinha.Index)}))
        Assert.Equal("2", Texto(frm, "btnPontosEquipeB"))
        Assert.Equal(2L, Executar("SELECT QTD_PLACAR_EQUIPE_B FROM JOGO"))
        Assert.Equal(2L, Executar("SELECT QTD_PONTUACAO FROM ESCALACAO_JOGO WHERE COD_ATLETA = 7"))
        Assert.Equal(0L, Executar("SELECT COUNT(*) FROM ACAO_JOGO WHERE COD_FUNDAMENTO = 3"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub DoisTimesDoMesmoClubeCestaDeletadaEFaltaDeBanco()
        Dim frm = AbreJogo()
        ' Beta belongs to Alfa's club: the deleted basket's points come off the shooter's own side.
        Executar("UPDATE TIME SET COD_FILIADO = 1") : Executar("UPDATE ATLETA SET COD_FILIADO = 1")
        ' The 3-point basket of athlete 7 is deleted right away, and both scores must stay at 0.
        Clica(frm, "btnJogadorV1") : Clica(frm, "btnAcao3")
        Dim dgv As DataGridView = C(frm, "dvgAcoes")
        Dim oLinha = dgv.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("Nom_Fundamento").Value) = "ARREMESSO 3 PONTOS")
        dgv.CurrentCell = oLinha.Cells("Nom_Fundamento")
        Clica(frm, Nothing, "Yes", , Sub() frm.GetType().GetMethod("dvgAcoes_CellContentClick", Flags).Invoke(frm, {dgv, New DataGridViewCellEventArgs(CType(C(frm, "btnDeletarAcao"), DataGridViewColumn).Index, oLinha.Index)}))
        Assert.Equal(0L, Executar("SELECT QTD_PLACAR_EQUIPE_A FROM JOGO"))
        Assert.Equal(0L, Executar("SELECT QTD_PLACAR_EQUIPE_B FROM JOGO"))
        ' A sixth foul of a Beta player goes to the bench foul of Beta's own coach (32), not Alfa's.
        For k As Integer = 1 To 4
            Falta(frm, "btnJogadorV2", "btnAcao7", "btnAcaoValor")
        Next
        Falta(frm, "btnJogadorV2", "btnAcao7", "btnAcaoValor", "Yes", Sub(f)
                                                                         If TypeOf f Is frmFaltaBancoBasquete Then CType(D(f, "btnFaltaBancoB2"), Button).PerformClick() Else f.Close()
                                                                     End Sub)
        ' The B2 bench-foul row must carry coach 32, Beta's.
        Assert.Equal(32L, Executar("SELECT A.COD_PROFISSIONAL_FILIADO FROM ACAO_JOGO A JOIN FUNDAMENTO F ON F.COD_FUNDAMENTO = A.COD_FUNDAMENTO WHERE F.SGL_FUNDAMENTO = 'B2'"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub FaltaPessoalComLancesLivresConvertidos()
        Dim frm = AbreJogo()
        ' btnAcaoValor2 gives two free throws, and Converte converts both.
        Falta(frm, "btnJogadorC2", "btnAcao7", "btnAcaoValor2")
        Assert.Equal(1L, Executar("SELECT COUNT(*) FROM ACAO_JOGO A JOIN FUNDAMENTO F USING (COD_FUNDAMENTO) WHERE F.SGL_FUNDAMENTO = 'P' AND A.COD_ATLETA = 2"))
        Assert.Equal(1L, Executar("SELECT QTD_FALTA FROM ESCALACAO_JOGO WHERE COD_ATLETA = 2"))
        Assert.Equal("Faltas Coletivas: 1", Texto(frm, "lblFaltasColetivasC"))
        ' Both free throws by Beta's first shooter (athlete 7), converted.
        Assert.Equal("2", Texto(frm, "btnPontosEquipeB"))
        Assert.Equal(2L, Executar("SELECT QTD_PONTUACAO FROM ESCALACAO_JOGO WHERE COD_ATLETA = 7"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub QuintaFaltaDesqualificaEObrigaSubstituicao()
        Dim frm = AbreJogo()
        ' The SELECT only serves to yield four rows, so athlete 3 gets four foul actions; with
        ' QTD_FALTA at 4 the next foul is the fifth.
        Executar("INSERT INTO ACAO_JOGO (COD_JOGO, COD_ATLETA, COD_FUNDAMENTO, NUM_ETAPA, QTD_TEMPO_JOGO) SELECT 1, 3, 4, 1, 600 FROM ESCALACAO_JOGO LIMIT 4")
        Executar("UPDATE ESCALACAO_JOGO SET QTD_FALTA = 4 WHERE COD_ATLETA = 3")
        Dim bObrigatoria As Boolean
        Falta(frm, "btnJogadorC3", "btnAcao7", "btnAcaoValor", "No",
              Sub(f)
                  ' The disqualified player is the one leaving; the starters' list is locked.
                  Dim lbTitulares As ListBox = D(f, "clTitularesCasa")
                  ' True only when the starters list is disabled and its selected athlete is 3.
                  bObrigatoria = Not lbTitulares.Enabled AndAlso CInt(CType(lbTitulares.SelectedItem, DataRowView)("COD_ATLETA")) = 3
                  ' Alfa's only reserve is athlete 6, which the assertions then check as entering
                  ' and becoming a starter.
                  CType(D(f, "clReservasCasa"), ListBox).SetSelected(0, True)
                  CType(D(f, "btnSubstituir"), Button).PerformClick()
              End Sub)
        Assert.True(bObrigatoria)
        Assert.Equal(5L, Executar("SELECT QTD_FALTA FROM ESCALACAO_JOGO WHERE COD_ATLETA = 3"))
        Assert.Equal(True, Executar("SELECT IND_DESQUALIFICADO FROM ESCALACAO_JOGO WHERE COD_ATLETA = 3"))
        Assert.Equal(6L, Executar("SELECT COD_ATLETA_ENTRADA FROM SUBSTITUICAO WHERE COD_ATLETA_SAIDA = 3"))
        Assert.Equal(True, Executar("SELECT IND_TITULAR FROM ESCALACAO_JOGO WHERE COD_ATLETA = 6"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub DuasFaltasTecnicasDesqualificam()
        Dim frm = AbreJogo()
        ' One technical foul leaves athlete 8 eligible; the second must disqualify and open the
        ' substitution dialog, recorded by its type name.
        Falta(frm, "btnJogadorV2", "btnAcao5", "btnAcaoValor")
        Assert.Equal(False, Executar("SELECT IND_DESQUALIFICADO FROM ESCALACAO_JOGO WHERE COD_ATLETA = 8"))
        Dim sSubstituicao As String = Nothing
        Falta(frm, "btnJogadorV2", "btnAcao5", "btnAcaoValor", , Sub(f)
                                                                     sSubstituicao = f.GetType().Name
                                                                     f.Close()
                                                                 End Sub)
        Assert.Equal(True, Executar("SELECT IND_DESQUALIFICADO FROM ESCALACAO_JOGO WHERE COD_ATLETA = 8"))
        Assert.Equal("frmSubstituicaoBasquete", sSubstituicao)
        frm.Close()
    End Sub

    <Fact>
    Public Sub PedidosDeTempoPorMetadeEExclusao()
        Dim frm = AbreJogo()
        Define(frm, "usarCronometro", True) : Define(frm, "timeLeft", 300)
        ' Three requests in the first half: the first two are stored and the third is refused.
        For i As Integer = 1 To 3
            Clica(frm, "btnTotalPedidoTempoEquipeA")
        Next
        ' Two per team in the first half: the third is refused, the other team still has its own.
        Assert.Equal(2L, Executar("SELECT COUNT(*) FROM PEDIDO_TEMPO WHERE COD_TIME = 10"))
        Assert.Equal("2", Texto(frm, "btnQtdPedidoTempoCasa"))
        Clica(frm, "btnTotalPedidoTempoEquipeB")
        Assert.Equal(1L, Executar("SELECT COUNT(*) FROM PEDIDO_TEMPO WHERE COD_TIME = 20"))
        Clica(frm, "BtnExcluirTempo1")
        Assert.Equal(1L, Executar("SELECT COUNT(*) FROM PEDIDO_TEMPO WHERE COD_TIME = 10"))
        ' The second half starts a new count.
        Executar("INSERT INTO PEDIDO_TEMPO (COD_JOGO, COD_TIME, NUM_ETAPA) VALUES (1, 10, 1)")
        Define(frm, "iNumEtapa", 3)
        Clica(frm, "btnTotalPedidoTempoEquipeA")
        Assert.Equal(1L, Executar("SELECT COUNT(*) FROM PEDIDO_TEMPO WHERE COD_TIME = 10 AND NUM_ETAPA = 3"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub FaltasDoTecnicoEAntiJogo()
        Dim frm = AbreJogo()
        ' Team then the team-foul action shows the panel. BtnAcao11 shows the technical buttons,
        ' and btnFaltaTecnicaCC records a coach foul, shown as F:1.
        Clica(frm, "btnEquipeCasa") : Clica(frm, "btnAcao6")
        Assert.True(CType(C(frm, "pnlFaltaTime"), Control).Visible)
        Clica(frm, "BtnAcao11")
        Assert.True(CType(C(frm, "btnFaltaTecnicaC2"), Control).Visible)
        Clica(frm, "btnFaltaTecnicaCC")
        Assert.Equal("F:1", Texto(frm, "btnFaltaEquipeCasa"))
        ' The coach's second technical foul excludes him.
        Clica(frm, "btnEquipeCasa") : Clica(frm, "btnAcao6") : Clica(frm, "BtnAcao11") : Clica(frm, "btnFaltaTecnicaCC")
        Assert.Equal(True, Executar("SELECT IND_DESQUALIFICADO FROM ESCALACAO_PROFISSIONAL WHERE COD_PROFISSIONAL_FILIADO = 31"))
        Assert.Equal(False, Executar("SELECT IND_DESQUALIFICADO FROM ESCALACAO_PROFISSIONAL WHERE COD_PROFISSIONAL_FILIADO = 32"))
        ' A bench foul given after that and deleted leaves him excluded.
        Clica(frm, "btnEquipeCasa") : Clica(frm, "btnAcao6") : Clica(frm, "BtnAcao11") : Clica(frm, "btnFaltaBancoBC")
        Dim dgv As DataGridView = C(frm, "dvgAcoes")
        Dim oLinha = dgv.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("Nom_Fundamento").Value).Contains("BANCO"))
        dgv.CurrentCell = oLinha.Cells("Nom_Fundamento")
        Clica(frm, Nothing, "Yes", , Sub() frm.GetType().GetMethod("dvgAcoes_CellContentClick", Flags).Invoke(frm, {dgv, New DataGridViewCellEventArgs(CType(C(frm, "btnDeletarAcao"), DataGridViewColumn).Index, oLinha.Index)}))
        Assert.Equal(2L, Executar("SELECT COUNT(*) FROM ACAO_JOGO WHERE COD_PROFISSIONAL_FILIADO = 31"))
        Assert.Equal(True, Executar("SELECT IND_DESQUALIFICADO FROM ESCALACAO_PROFISSIONAL WHERE COD_PROFISSIONAL_FILIADO = 31"))
        ' An anti-game foul for the visitors raises their label to 1.
        Clica(frm, "btnEquipeVisitante") : Clica(frm, "btnAcao6") : Clica(frm, "BtnAcao12")
        Assert.Equal("Faltas Anti-Jogo: 1", Texto(frm, "lblFaltasAjV"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub SubstituicaoEDelecao()
        Dim frm = AbreJogo()
        ' First visiting starter (athlete 7) out, first visiting reserve (athlete 12) in. The
        ' substitution is stored at 00:10:00, the game time of 600 s left.
        Clica(frm, "btnSubstituicao", , Sub(f)
                                            CType(D(f, "clTitularesVisitante"), ListBox).SetSelected(0, True)
                                            CType(D(f, "clReservasVisitante"), ListBox).SetSelected(0, True)
                                            CType(D(f, "btnSubstituir"), Button).PerformClick()
                                        End Sub)
        Assert.Equal(12L, Executar("SELECT COD_ATLETA_ENTRADA FROM SUBSTITUICAO WHERE COD_ATLETA_SAIDA = 7"))
        Assert.Equal("00:10:00", Executar("SELECT time(DAT_TEMPO_JOGO) FROM SUBSTITUICAO WHERE COD_ATLETA_SAIDA = 7"))
        Assert.Equal(False, Executar("SELECT IND_TITULAR FROM ESCALACAO_JOGO WHERE COD_ATLETA = 7"))
        Dim dgv As DataGridView = C(frm, "dvgAcoes")
        ' The substitution row shows entering and leaving shirts as "12 / 7". Deleting it removes
        ' the row and makes 7 a starter again.
        Dim oLinha = dgv.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("Num_Camisa").Value) = "12 / 7")
        dgv.CurrentCell = oLinha.Cells("Nom_Fundamento")
        Dim iColuna As Integer = CType(C(frm, "btnDeletarAcao"), DataGridViewColumn).Index
        Clica(frm, Nothing, , , Sub() frm.GetType().GetMethod("dvgAcoes_CellContentClick", Flags).Invoke(frm, {dgv, New DataGridViewCellEventArgs(iColuna, oLinha.Index)}))
        Assert.Equal(0L, Executar("SELECT COUNT(*) FROM SUBSTITUICAO WHERE COD_ATLETA_SAIDA = 7"))
        Assert.Equal(True, Executar("SELECT IND_TITULAR FROM ESCALACAO_JOGO WHERE COD_ATLETA = 7"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub TresTitularesSaemParaUmReservaEntrar()
        Dim frm = AbreJogo()
        Clica(frm, "btnSubstituicao", , Sub(f)
                                            ' Three starters selected against one reserve: 5 − 3 +
                                            ' 1 = 3 on court.
                                            For j As Integer = 0 To 2 : CType(D(f, "clTitularesVisitante"), ListBox).SetSelected(j, True) : Next
                                            CType(D(f, "clReservasVisitante"), ListBox).SetSelected(0, True)
                                            CType(D(f, "btnSubstituir"), Button).PerformClick()
                                        End Sub)
        ' All three leave, one comes in: three on court.
        Assert.Equal(3L, Executar("SELECT COUNT(*) FROM ESCALACAO_JOGO WHERE COD_TIME = 20 AND IND_TITULAR = 1"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub TecnicoAlemDoLimiteSegueExcluidoAposDelecao()
        Dim frm = AbreJogo()
        ' Alfa's coach: three coach fouls and two bench fouls; one bench foul is deleted.
        For Each iFund As Integer In {11, 11, 11, 14, 14}
            Executar("INSERT INTO ACAO_JOGO (COD_JOGO, COD_PROFISSIONAL_FILIADO, COD_TIME, COD_FUNDAMENTO, NUM_ETAPA, QTD_TEMPO_JOGO, DAT_CTR_INCLUSAO) VALUES (1, 31, 10, @p0, 1, 600, '2024-01-01 00:00:00')", iFund)
        Next
        ' Fouls and exclusion are set directly, and CarregarAcoes(1) reloads the grid so the
        ' inserted rows appear.
        Executar("UPDATE ESCALACAO_PROFISSIONAL SET QTD_FALTA = 5, IND_DESQUALIFICADO = 1 WHERE COD_PROFISSIONAL_FILIADO = 31")
        frm.CarregarAcoes(1)
        Dim dgv As DataGridView = C(frm, "dvgAcoes")
        Dim oLinha = dgv.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("Nom_Fundamento").Value).Contains("BANCO"))
        dgv.CurrentCell = oLinha.Cells("Nom_Fundamento")
        Clica(frm, Nothing, "Yes", , Sub() frm.GetType().GetMethod("dvgAcoes_CellContentClick", Flags).Invoke(frm, {dgv, New DataGridViewCellEventArgs(CType(C(frm, "btnDeletarAcao"), DataGridViewColumn).Index, oLinha.Index)}))
        ' Five actions less the deleted one leaves 4, and the coach stays excluded.
        Assert.Equal(4L, Executar("SELECT COUNT(*) FROM ACAO_JOGO WHERE COD_PROFISSIONAL_FILIADO = 31"))
        Assert.Equal(True, Executar("SELECT IND_DESQUALIFICADO FROM ESCALACAO_PROFISSIONAL WHERE COD_PROFISSIONAL_FILIADO = 31"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub TitularesGanhamOTempoDoPeriodoAoTrocarDePeriodo()
        Dim frm = AbreJogo()
        ' With timeLeft at 0 the next period can start. The dialog gets the first five athletes of
        ' each team and btnAlterar.
        Define(frm, "timeLeft", 0)
        Clica(frm, "btnProximoPeriodo", , Sub(f)
                                              For Each s As String In {"clAtletasEquipeCasa", "clAtletasEquipeVisitante"}
                                                  For j As Integer = 0 To 4 : CType(D(f, s), ListBox).SetSelected(j, True) : Next
                                              Next
                                              CType(D(f, "btnAlterar"), Button).PerformClick()
                                          End Sub)
        ' Athlete 1 started the first period (entry at 10:00) and played it through.
        Assert.Equal(600L, Executar("SELECT QTD_TEMPO_JOGADO FROM ESCALACAO_JOGO WHERE COD_ATLETA = 1"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub RelogioPeriodosFimEReabertura()
        Dim frm = AbreJogo()
        ' Takes one second off: the label shows 09:59 and the clock file is rewritten with 599.
        Clica(frm, "btnRetTempo")
        Assert.Equal("09:59", Texto(frm, "lblTempo"))
        Assert.Equal("P1-599-1", IO.File.ReadAllText(AppDomain.CurrentDomain.BaseDirectory & "\Tempo_Jogo_1.txt"))
        ' Two points for Alfa, expected to survive the period changes.
        Clica(frm, "btnJogadorC1") : Clica(frm, "btnAcao2")
        For i As Integer = 2 To 4
            Define(frm, "timeLeft", 0)
            Clica(frm, "btnProximoPeriodo", , Sub(f)
                                                  For Each s As String In {"clAtletasEquipeCasa", "clAtletasEquipeVisitante"}
                                                      Dim lb As ListBox = D(f, s)
                                                      ' Cleared first so that selections kept from the
                                                      ' previous period do not add to the five.
                                                      lb.ClearSelected()
                                                      For j As Integer = 0 To 4 : lb.SetSelected(j, True) : Next
                                                  Next
                                                  CType(D(f, "btnAlterar"), Button).PerformClick()
                                              End Sub)
            Assert.Equal("P" & i, Texto(frm, "btnPeriodoAtual1"))
        Next
        ' Five entries per team in period 4 give 10.
        Assert.Equal(10L, Executar("SELECT COUNT(*) FROM SUBSTITUICAO WHERE NUM_ETAPA = 4 AND COD_ATLETA_ENTRADA > 0"))
        Assert.Equal("2", Texto(frm, "btnPontosEquipeA"))
        Define(frm, "timeLeft", 0)
        ' Ending with timeLeft at 0 and answering No still records DAT_TERMINO and disables the
        ' button.
        Clica(frm, "btnFinalizarJogo", "No")
        Assert.NotEqual(DBNull.Value, Executar("SELECT DAT_TERMINO FROM JOGO"))
        Assert.False(CType(C(frm, "btnFinalizarJogo"), Button).Enabled)
        frm.Close()

        ' Reopened: the saved clock gives the period, and a finished game takes no more entries.
        Assert.Equal("P4-600-4", IO.File.ReadAllText(AppDomain.CurrentDomain.BaseDirectory & "\Tempo_Jogo_1.txt"))
        ' A new screen reads the saved file and opens on P4, with entry buttons disabled because
        ' the game has ended.
        Dim frm2 As New frmInputBasquete
        frm2.Show()
        Application.DoEvents()
        Assert.Equal("P4", Texto(frm2, "btnPeriodoAtual1"))
        Assert.False(CType(C(frm2, "btnAcao1"), Button).Enabled)
        frm2.Close()
    End Sub

End Class
