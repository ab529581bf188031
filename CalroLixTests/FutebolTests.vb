' Each test rebuilds game 1 with CriaJogo and opens a scoring form through Abre. Clicks reach the
' form's own handlers through reflection: Clica calls the protected OnClick, and Linha and Deleta
' call the private grid handlers. Responde's timer answers the dialogs each action opens and
' returns the message texts. Assertions then read both the form's controls and the rows the
' handlers wrote. Every test relies on the __Parametros values and the rows CriaJogo leaves in
' place, so CriaJogo must run before a form is created.
Imports System.Reflection
Imports System.Windows.Forms
Imports CalroLix
Imports GALRANIA.Tools
Imports Xunit

''' <summary>
''' The football, football 7 and futsal screens (frmInputFutebol, frmInputFutebol7, frmInputFutsal), driven through
''' their own handlers; the dialogs they open (message boxes, frmDefineTempo) are answered by a timer.
''' </summary>
Public Class FutebolTests


    ''' <summary>
    ''' Game 1 of modality iModalidade: Alfa (10: athletes 1-6, shirts 1-6, 1-4 starters) x Beta (20: 7-12,
    ''' 7-10 starters), one coach each (101, 201), 2 periods of 1200 s, no extra time, iSubs substitutions;
    ''' referee "juiz"/"123" (official 1). Only the modality's FUNDAMENTO rows (football 7 keeps football's too).
    ''' </summary>
    Private Sub CriaJogo(ByVal iModalidade As Integer, Optional ByVal iSubs As Integer = 3)
        ' Runs before any insert, so the rows below go into the database GameDb.Criar has just
        ' prepared.
        GameDb.Criar()
        ' File.Delete does not throw when the file is absent, so this clears a clock file left in
        ' the base folder by an earlier test without failing on the first run.
        IO.File.Delete(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tempo_Jogo_1.txt"))
        ' These globals repeat what the inserts below write (game 1, teams 10 and 20, federation
        ' 1); change both together.
        __Parametros.CodJogo = 1 : __Parametros.CodModalidade = iModalidade : __Parametros.NomAcesso = "teste"
        __Parametros.CodEquipeA = 10 : __Parametros.CodEquipeB = 20 : __Parametros.CodFederacao = 1
        __Parametros.iTempoPeriodo = 1200 : __Parametros.iTempoProrrogacao = 300
        ' The list is executed in order, so the FUNDAMENTO delete runs first. For iModalidade 7 it
        ' reads "NOT IN (7, 5)", which keeps football's rows. The coach rows take
        ' MIN(COD_FUNCAO_TECNICA), whatever the lowest function code in the seeded table is.
        Dim sSql As New List(Of String) From {
            "DELETE FROM FUNDAMENTO WHERE COD_MODALIDADE_ESPORTIVA NOT IN (" & iModalidade & If(iModalidade = 7, ", 5", "") & ")",
            "INSERT INTO COMPETICAO (COD_COMPETICAO, NOM_COMPETICAO, QTD_PERIODOS, QTD_PRORROGACAO, QTD_TEMPO_PERIODO, QTD_SUBSTITUICAO) VALUES (1, 'Copa', 2, 0, 1200, " & iSubs & ")",
            "INSERT INTO JOGO (COD_JOGO, COD_COMPETICAO, COD_EQUIPE_A, COD_EQUIPE_B, QTD_PLACAR_EQUIPE_A, QTD_PLACAR_EQUIPE_B, DAT_JOGO, COD_FEDERACAO) VALUES (1, 1, 10, 20, 0, 0, '2026-12-18 16:00:00', 1)",
            "INSERT INTO FILIADO (COD_FILIADO, NOM_FANTASIA) VALUES (1, 'Alfa'), (2, 'Beta')",
            "INSERT INTO TIME (COD_TIME, NOM_TIME, COD_FILIADO) VALUES (10, 'Alfa', 1), (20, 'Beta', 2)",
            "INSERT INTO PROFISSIONAL_FILIADO (COD_PROFISSIONAL_FILIADO, NOM_PROFISSIONAL_FILIADO, COD_FILIADO) VALUES (101, 'Tecnico A', 1), (201, 'Tecnico B', 2)",
            "INSERT INTO ESCALACAO_PROFISSIONAL (COD_JOGO, COD_PROFISSIONAL_FILIADO, COD_FUNCAO_TECNICA, COD_TIME, IND_DESQUALIFICADO) SELECT 1, 101, MIN(COD_FUNCAO_TECNICA), 10, 0 FROM FUNCAO_TECNICA",
            "INSERT INTO ESCALACAO_PROFISSIONAL (COD_JOGO, COD_PROFISSIONAL_FILIADO, COD_FUNCAO_TECNICA, COD_TIME, IND_DESQUALIFICADO) SELECT 1, 201, MIN(COD_FUNCAO_TECNICA), 20, 0 FROM FUNCAO_TECNICA",
            "INSERT INTO OFICIAL (COD_OFICIAL, NOM_OFICIAL) VALUES (1, 'Rui')",
            "INSERT INTO ESCALA_ARBITRAGEM (COD_ESCALA_ARBITRAGEM, COD_JOGO) VALUES (1, 1)",
            "INSERT INTO ESCALA_OFICIAL (COD_OFICIAL, COD_ESCALA_ARBITRAGEM, COD_FUNCAO_OFICIAL) VALUES (1, 1, 27)",
            "INSERT INTO USUARIO (COD_USUARIO, NOM_ACESSO, DSC_SENHA, COD_OFICIAL, COD_FEDERACAO) VALUES (1, 'juiz', '" & New GALRANIA.Security().EncryptString("123") & "', 1, 1)"}
        ' Athlete code, name suffix and shirt number are all i. Athletes 1-6 go to club 1 and team
        ' 10, athletes 7-12 to club 2 and team 20.
        For i As Integer = 1 To 12
            sSql.Add(String.Format("INSERT INTO ATLETA (COD_ATLETA, NOM_ATLETA, COD_FILIADO) VALUES ({0}, 'Atleta {0}', {1})", i, If(i <= 6, 1, 2)))
            ' (i - 1) Mod 6 < 4 makes i = 4 a starter (3 < 4) but not i = 5 (4). For i = 7 it
            ' gives 0, so starters are 1-4 and 7-10 and reserves are 5, 6, 11 and 12.
            sSql.Add(String.Format("INSERT INTO ESCALACAO_JOGO (COD_JOGO, COD_ATLETA, NUM_CAMISA, COD_TIME, QTD_PONTUACAO, QTD_FALTA, IND_TITULAR, IND_DESQUALIFICADO) VALUES (1, {0}, {0}, {1}, 0, 0, {2}, 0)", i, If(i <= 6, 10, 20), If((i - 1) Mod 6 < 4, 1, 0)))
            ' Each starter also gets an entry row with COD_ATLETA_SAIDA 0 in etapa 1. This is why
            ' FutebolSubstituicoesLimiteERetorno counts only rows with COD_ATLETA_SAIDA <> 0.
            If (i - 1) Mod 6 < 4 Then sSql.Add(String.Format("INSERT INTO SUBSTITUICAO (COD_JOGO, COD_ATLETA_ENTRADA, COD_ATLETA_SAIDA, NUM_ETAPA) VALUES (1, {0}, 0, 1)", i))
        Next
        sSql.ForEach(Sub(x) Executar(x))
    End Sub

    ''' <summary>
    ''' The New constraint lets Abre construct the form itself, after CriaJogo has written the rows
    ''' and globals the form reads.
    ''' </summary>
    Private Function Abre(Of T As {Form, New})(ByVal iModalidade As Integer, Optional ByVal iSubs As Integer = 3) As T
        CriaJogo(iModalidade, iSubs)
        Dim frm As New T
        frm.Show()
        ' Lets the messages queued by Show run before a test starts invoking handlers.
        Application.DoEvents()
        Return frm
    End Function

    Private Function Texto(ByVal o As Object, ByVal sNome As String) As String
        Return CType(C(o, sNome), Control).Text
    End Function

    ''' <summary>
    ''' Runs acao while a timer answers what it opens: message boxes with sResposta, else Yes or OK (their texts
    ''' are returned), frmDefineTempo with the minute sMinuto in the etapa row iEtapa and a motive (cancelled if
    ''' refused), frmFimJogo with the times and the referee's login, FrmTimeSaida with its first team.
    ''' </summary>
    Private Function Responde(ByVal acao As Action, Optional ByVal sResposta As String = "Yes", Optional ByVal sMinuto As String = "10", Optional ByVal iEtapa As Integer = 0) As List(Of String)
        ' lMensagens outlives the ticks and is the result. lVistos holds the forms already filled,
        ' so a later tick can tell a first sight from a second one.
        Dim lMensagens As New List(Of String)
        Dim lVistos As New List(Of Form)
        ' A Windows Forms timer ticks from the message loop of this thread, so it also fires while
        ' acao sits inside a modal dialog's loop.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' Copied to a list because answering a form closes it and changes
                               ' Application.OpenForms during the loop.
                               Dim lAbertos = Application.OpenForms.Cast(Of Form)().ToList()
                               ' While a message box is open, only it is answered.
                               If lAbertos.Any(Function(x) x.GetType().Name.Contains("MessageBox")) Then lAbertos = lAbertos.Where(Function(x) x.GetType().Name.Contains("MessageBox")).ToList()
                               For Each f As Form In lAbertos
                                   If f.GetType().Name.Contains("MessageBox") Then
                                       Dim fTexto = f.GetType().GetField("msgbox_text", Flags)
                                       ' Falls back to the window title when the message box type
                                       ' has no msgbox_text field. A box that stays open is read
                                       ' again and recorded again on every tick.
                                       lMensagens.Add(If(fTexto IsNot Nothing, CStr(fTexto.GetValue(f)), f.Text))
                                       Dim lBotoes = f.Controls.OfType(Of Button)().ToList()
                                       ' Buttons are tried in the order sResposta, Yes, OK, with
                                       ' "&" mnemonics stripped, so "&No" matches sResposta "No".
                                       ' If none matches, nothing is clicked and the box waits for
                                       ' the next tick.
                                       Dim b = {sResposta, "Yes", "OK"}.Select(Function(r) lBotoes.FirstOrDefault(Function(x) x.Text.Replace("&", "") = r)).FirstOrDefault(Function(x) x IsNot Nothing)
                                       If b IsNot Nothing Then b.PerformClick()
                                   ElseIf TypeOf f Is frmDefineTempo AndAlso f.Visible AndAlso lVistos.Contains(f) Then
                                       ' Still open after Definir: the entry was refused.
                                       Dim bC As Button = C(f, "btnCancelar")
                                       ' Posted, so the tick handler returns before Cancelar's
                                       ' handlers run.
                                       f.BeginInvoke(New Action(AddressOf bC.PerformClick))
                                   ElseIf TypeOf f Is frmDefineTempo AndAlso f.Visible Then
                                       ' Recorded before filling, so a tick that still finds this
                                       ' form visible after Definir takes the cancel branch
                                       ' instead of refilling it.
                                       lVistos.Add(f)
                                       Dim cmb As ComboBox = C(f, "cmbEtapa")
                                       ' An iEtapa beyond the list leaves the form's own etapa
                                       ' choice in place.
                                       If cmb.Items.Count > iEtapa Then cmb.SelectedIndex = iEtapa
                                       CType(C(f, "txtMinuto"), TextBox).Text = sMinuto
                                       CType(C(f, "txtMotivo"), TextBox).Text = "motivo"
                                       ' Posted, so that this timer can answer what Definir opens.
                                       Dim bD As Button = C(f, "btnDefinir")
                                       f.BeginInvoke(New Action(AddressOf bD.PerformClick))
                                   ElseIf TypeOf f Is frmFimJogo AndAlso f.Visible AndAlso Not lVistos.Contains(f) Then
                                       ' Filled once: both periods get 16:00 for every time and
                                       ' entry field, and the login is the referee user CriaJogo
                                       ' seeds.
                                       lVistos.Add(f)
                                       For Each sCampo In {"txtHrInicio1", "txtHrTermino1", "txtEntradaMandante1", "txtEntradaVisitante1", "txtHrInicio2", "txtHrTermino2", "txtEntradaMandante2", "txtEntradaVisitante2"}
                                           CType(C(f, sCampo), Control).Text = "16:00"
                                       Next
                                       CType(C(f, "txtLogin"), Control).Text = "juiz"
                                       CType(C(f, "txtSenha"), Control).Text = "123"
                                       Dim bS As Button = C(f, "btnInserir")
                                       f.BeginInvoke(New Action(AddressOf bS.PerformClick))
                                   ElseIf TypeOf f Is FrmTimeSaida AndAlso f.Visible AndAlso Not lVistos.Contains(f) Then
                                       ' Only confirms the form's default choice;
                                       ' FutsalSaidaGolsFaltasPorTempoEDelecao then expects team
                                       ' 10 as COD_TIME_SAIDA.
                                       lVistos.Add(f)
                                       Dim bI As Button = C(f, "btnInserir")
                                       f.BeginInvoke(New Action(AddressOf bI.PerformClick))
                                   End If
                               Next
                           End Sub
        t.Start()
        ' acao runs synchronously on this thread; any dialog it shows modally is closed by the
        ' ticks before it returns.
        acao()
        ' Flushes the clicks posted by BeginInvoke before the timer stops, so their dialogs are
        ' answered too.
        Application.DoEvents()
        t.Stop()
        Return lMensagens
    End Function

    Private Function Clica(ByVal o As Object, ByVal sBotao As String, Optional ByVal sResposta As String = "Yes", Optional ByVal sMinuto As String = "10", Optional ByVal iEtapa As Integer = 0) As List(Of String)
        ' OnClick is Control's protected method, so this raises Click on labels as well as
        ' buttons; PerformClick exists only on button controls.
        Return Responde(Sub() CType(C(o, sBotao), Control).GetType().GetMethod("OnClick", Flags).Invoke(C(o, sBotao), {EventArgs.Empty}), sResposta, sMinuto, iEtapa)
    End Function

    ''' <summary>A click on row iLinha of a grid, through the grid's CellClick handler.</summary>
    Private Sub Linha(ByVal frm As Form, ByVal sGrid As String, ByVal iLinha As Integer)
        Dim dgv As DataGridView = C(frm, sGrid)
        ' The selection is reset to the one row, so the handler sees the same row in SelectedRows
        ' and in the event's row index.
        dgv.ClearSelection()
        dgv.Rows(iLinha).Selected = True
        ' The handler is looked up by the name sGrid & "_CellClick", so the form must have a
        ' method of exactly that name; column 0 is passed.
        frm.GetType().GetMethod(sGrid & "_CellClick", Flags).Invoke(frm, {dgv, New DataGridViewCellEventArgs(0, iLinha)})
    End Sub

    ''' <summary>The delete column of the action row showing sAcao.</summary>
    Private Function Deleta(ByVal frm As Form, ByVal sAcao As String, ByVal sHandler As String) As List(Of String)
        Dim dgv As DataGridView = C(frm, "dgvAcoes")
        ' First throws when no row shows sAcao, which fails the test instead of deleting the wrong
        ' row.
        Dim r As DataGridViewRow = dgv.Rows.Cast(Of DataGridViewRow)().First(Function(x) CStr(x.Cells("dgvCFundamento").Value) = sAcao)
        dgv.CurrentCell = r.Cells(0)
        ' The handler name is a parameter because the football forms use
        ' dgvAcoes_CellContentClick_1 and the futsal form dgvAcoes_CellContentClick.
        Return Responde(Sub() frm.GetType().GetMethod(sHandler, Flags).Invoke(frm, {dgv, New DataGridViewCellEventArgs(2, r.Index)}))
    End Function

    ' ---- football ----

    <Fact>
    Public Sub FutebolGolGolContraEDelecao()
        Dim frm = Abre(Of frmInputFutebol)(5)
        ' Home starter row 0 is athlete 1; the minute dialog is answered with the default "10".
        Linha(frm, "dgvTitularCasa", 0) : Clica(frm, "btnGol")
        ' An own goal by a Beta player counts for Alfa.
        Linha(frm, "dgvTitularVisitante", 0) : Clica(frm, "btnGolContra")
        ' Alfa's goal plus Beta's own goal gives 2 for Alfa, 0 for Beta.
        Assert.Equal("2", Texto(frm, "btnPontosEquipeA"))
        Assert.Equal("0", Texto(frm, "btnPontosEquipeB"))
        Assert.Equal(2L, Executar("SELECT QTD_PLACAR_EQUIPE_A FROM JOGO"))
        Deleta(frm, "GOL CONTRA", "dgvAcoes_CellContentClick_1")
        ' Only the own goal is removed, so Alfa drops from 2 to 1.
        Assert.Equal("1", Texto(frm, "btnPontosEquipeA"))
        Assert.Equal(0L, Executar("SELECT COUNT(*) FROM ACAO_JOGO WHERE COD_FUNDAMENTO = 67"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub FutebolSegundoAmareloEVermelho()
        Dim frm = Abre(Of frmInputFutebol)(5)
        ' Home starter row 1 is athlete 2.
        Linha(frm, "dgvTitularCasa", 1) : Clica(frm, "btnCartaoAmarelo")
        Assert.Equal(1L, Executar("SELECT COUNT(*) FROM ACAO_JOGO WHERE COD_FUNDAMENTO = 65 AND COD_ATLETA = 2"))
        Linha(frm, "dgvTitularCasa", 1) : Clica(frm, "btnCartaoAmarelo", sMinuto:="20")
        ' After the second yellow no row of the yellow fundamento remains; it is replaced by the
        ' red one below and the athlete is disqualified.
        Assert.Equal(0L, Executar("SELECT COUNT(*) FROM ACAO_JOGO WHERE COD_FUNDAMENTO = 65"))
        Assert.Equal(1L, Executar("SELECT COUNT(*) FROM ACAO_JOGO WHERE COD_FUNDAMENTO = 66 AND COD_ATLETA = 2"))
        Assert.Equal(True, Executar("SELECT IND_DESQUALIFICADO FROM ESCALACAO_JOGO WHERE COD_ATLETA = 2"))
        ' A coach's red card.
        Dim dgv As DataGridView = C(frm, "dgvComissaoVisitante")
        ' Row 0 of the visitors' staff grid is coach 201, Beta's only coach.
        frm.GetType().GetMethod("dgvComissaoVisitante_CellClick", Flags).Invoke(frm, {dgv, New DataGridViewCellEventArgs(0, 0)})
        Clica(frm, "btnCartaoVermelho")
        Assert.Equal(1L, Executar("SELECT COUNT(*) FROM ACAO_JOGO WHERE COD_FUNDAMENTO = 66 AND COD_PROFISSIONAL_FILIADO = 201"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub FutebolSubstituicoesLimiteERetorno()
        ' Two substitutions allowed, so the third attempt below hits the limit.
        Dim frm = Abre(Of frmInputFutebol)(5, 2)
        ' Wrapped in Responde because the substitution opens frmDefineTempo. Starter row 3 is
        ' athlete 4 and reserve row 0 is athlete 5.
        Responde(Sub()
                     Linha(frm, "dgvTitularCasa", 3)
                     Linha(frm, "dgvReservaCasa", 0)
                 End Sub)
        Assert.Equal(1L, Executar("SELECT COUNT(*) FROM SUBSTITUICAO WHERE COD_ATLETA_SAIDA = 4 AND COD_ATLETA_ENTRADA = 5"))
        Assert.Equal("Substituições: 1", Texto(frm, "lblSubsCasa"))
        ' Athlete 4 went off: he cannot come back.
        Dim lMsg = Responde(Sub()
                                Linha(frm, "dgvReservaCasa", 0)
                                Linha(frm, "dgvTitularCasa", 3)
                            End Sub)
        Assert.Contains("Este jogador já foi substituido.", lMsg)
        Responde(Sub()
                     Linha(frm, "dgvTitularCasa", 0)
                     Linha(frm, "dgvReservaCasa", 1)
                 End Sub)
        Assert.Equal("Substituições: 2", Texto(frm, "lblSubsCasa"))
        ' The competition allows 2.
        lMsg = Responde(Sub()
                            Linha(frm, "dgvTitularCasa", 1)
                            Linha(frm, "dgvReservaCasa", 1)
                        End Sub)
        Assert.Contains("Este time já fez todas as substituições possíveis.", lMsg)
        ' The four seeded entry rows of each team have COD_ATLETA_SAIDA 0 and so are not counted.
        Assert.Equal(2L, Executar("SELECT COUNT(*) FROM SUBSTITUICAO WHERE COD_ATLETA_SAIDA <> 0"))
        ' Deleting the substitution row undoes it.
        Dim dgv As DataGridView = C(frm, "dgvAcoes")
        ' The shirt column shows incoming and outgoing shirt as "5 / 4"; shirts equal athlete
        ' codes.
        Dim r = dgv.Rows.Cast(Of DataGridViewRow)().First(Function(x) CStr(x.Cells("dgvCNumCamisa").Value) = "5 / 4")
        dgv.CurrentCell = r.Cells(0)
        ' Column 2 of the row is passed, as in Deleta.
        Responde(Sub() frm.GetType().GetMethod("dgvAcoes_CellContentClick_1", Flags).Invoke(frm, {dgv, New DataGridViewCellEventArgs(2, r.Index)}))
        Assert.Equal(True, Executar("SELECT IND_TITULAR FROM ESCALACAO_JOGO WHERE COD_ATLETA = 4"))
        Assert.Equal("Substituições: 1", Texto(frm, "lblSubsCasa"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub FutebolAmareloNoIntervaloNaoImpedeASubstituicaoNo2Tempo()
        Dim frm = Abre(Of frmInputFutebol)(5)
        ' A yellow at the interval (etapa row 3: INT), then the booked starter goes off at minute 20 of T2.
        Linha(frm, "dgvTitularCasa", 0) : Clica(frm, "btnCartaoAmarelo", iEtapa:=3)
        ' Etapa row 3 is stored as NUM_ETAPA 8.
        Assert.Equal(1L, Executar("SELECT COUNT(*) FROM ACAO_JOGO WHERE COD_FUNDAMENTO = 65 AND NUM_ETAPA = 8"))
        Responde(Sub()
                     Linha(frm, "dgvTitularCasa", 0)
                     Linha(frm, "dgvReservaCasa", 0)
                 End Sub, sMinuto:="20", iEtapa:=1)
        ' Etapa row 1 is stored as NUM_ETAPA 2, so the substitution lands in the second half
        ' despite the earlier yellow.
        Assert.Equal(1L, Executar("SELECT COUNT(*) FROM SUBSTITUICAO WHERE COD_ATLETA_SAIDA = 1 AND COD_ATLETA_ENTRADA = 5 AND NUM_ETAPA = 2"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub FutebolFimDeJogoComTempos()
        Dim frm = Abre(Of frmInputFutebol)(5)
        Linha(frm, "dgvTitularVisitante", 0) : Clica(frm, "btnGol")
        ' Shown modally inside Responde, whose frmFimJogo branch fills the times and the referee's
        ' login and presses Inserir.
        Responde(Sub() Call New frmFimJogo(frm, Nothing).ShowDialog())
        Assert.NotEqual(DBNull.Value, Executar("SELECT DAT_TERMINO FROM JOGO"))
        ' Two ETAPA rows, one for each period the dialog filled.
        Assert.Equal(2L, Executar("SELECT COUNT(*) FROM ETAPA WHERE COD_JOGO = 1"))
        Assert.Equal(1L, Executar("SELECT QTD_PLACAR_EQUIPE_B FROM JOGO"))
        Assert.False(CType(C(frm, "btnGol"), Control).Enabled)
        frm.Close()
    End Sub

    <Fact>
    Public Sub FutebolRelatorioDoAssistente()
        CriaJogo(5)
        ' Adds a second official with function 28 and the user bandeira/456, next to the referee
        ' juiz/123 that CriaJogo seeds.
        Executar("INSERT INTO OFICIAL (COD_OFICIAL, NOM_OFICIAL) VALUES (2, 'Ana')")
        Executar("INSERT INTO ESCALA_OFICIAL (COD_OFICIAL, COD_ESCALA_ARBITRAGEM, COD_FUNCAO_OFICIAL) VALUES (2, 1, 28)")
        Executar("INSERT INTO USUARIO (COD_USUARIO, NOM_ACESSO, DSC_SENHA, COD_OFICIAL, COD_FEDERACAO) VALUES (2, 'bandeira', '" & New GALRANIA.Security().EncryptString("456") & "', 2, 1)")
        Dim f As New frmRelatorioAssistente
        f.Show()
        CType(C(f, "txtRelatorio"), Control).Text = "Impedimento aos 30"
        ' The referee (priority 1) may not write it; the assistant (priority 2) may.
        For Each sLogin In {"juiz/123", "bandeira/456"}
            CType(C(f, "txtLogin"), Control).Text = sLogin.Split("/"c)(0)
            CType(C(f, "txtSenha"), Control).Text = sLogin.Split("/"c)(1)
            ' Assert.Single also checks that each login produced exactly one message.
            Assert.Single(Clica(f, "btnInserir"), If(sLogin.StartsWith("juiz"), "Você não tem permissão para fazer este relatório.", "Relatório salvo com sucesso."))
        Next
        Assert.Equal("Impedimento aos 30", Executar("SELECT DSC_RELATORIO_ASSISTENTE FROM JOGO"))
        ' The same text must reach the report table, not only JOGO.
        Assert.Equal("Impedimento aos 30", CType(MRelatoriosBasquete.montaObservacoesFutebol(), DataTable).Rows(0)("relassistente"))
    End Sub

    ' ---- football 7 ----

    <Fact>
    Public Sub Futebol7FaltasColetivasPorTimeETempo()
        Dim frm = Abre(Of frmInputFutebol7)(7)
        ' Five collective fouls for Alfa, all in the first half.
        For i As Integer = 1 To 5
            Clica(frm, "btnFaltaColetivaA")
        Next
        ' Beta's fouls are counted apart: its first goes to the first half.
        Clica(frm, "btnFaltaColetivaB")
        Assert.Equal(1L, Executar("SELECT COUNT(*) FROM ACAO_JOGO WHERE COD_FUNDAMENTO = 84 AND COD_TIME = 20 AND NUM_ETAPA = 1"))
        ' Alfa's sixth can only go to the second half.
        Dim lMsg = Clica(frm, "btnFaltaColetivaA")
        ' Matched by prefix, since the message goes on after this text.
        Assert.Contains(lMsg, Function(s) s.StartsWith("Já foram cadastradas 5 faltas coletivas para este time no 1º tempo"))
        Assert.Equal(1L, Executar("SELECT COUNT(*) FROM ACAO_JOGO WHERE COD_FUNDAMENTO = 84 AND COD_TIME = 10 AND NUM_ETAPA = 2"))
        ' Light 5 of the first half and light 1 of the second are lit, one for each half's count.
        Assert.Equal(Drawing.Color.Green, CType(C(frm, "btnFaltaCasa1TC5"), Control).BackColor)
        Assert.Equal(Drawing.Color.Green, CType(C(frm, "btnFaltaCasa2TC1"), Control).BackColor)
        ' The individual foul is logged for athlete 1 separately from the collective ones.
        Linha(frm, "dgvTitularCasa", 0) : Clica(frm, "btnFaltaIndividual")
        Assert.Equal(1L, Executar("SELECT COUNT(*) FROM ACAO_JOGO WHERE COD_FUNDAMENTO = 83 AND COD_ATLETA = 1"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub Futebol7GolsTempoEDelecao()
        Dim frm = Abre(Of frmInputFutebol7)(7)
        ' Athlete 7 scores for Beta and athlete 8's own goal counts for Alfa, leaving 1 to 1.
        Linha(frm, "dgvTitularVisitante", 0) : Clica(frm, "btnGol")
        Linha(frm, "dgvTitularVisitante", 1) : Clica(frm, "btnGolContra")
        Assert.Equal("1", Texto(frm, "btnPontosEquipeA"))
        Assert.Equal("1", Texto(frm, "btnPontosEquipeB"))
        Deleta(frm, "GOL", "dgvAcoes_CellContentClick_1")
        Assert.Equal("0", Texto(frm, "btnPontosEquipeB"))
        ' One timeout per team and half; a green one is deleted by its button.
        Clica(frm, "btnTempoA")
        ' The second request in the same half is refused with the message checked below.
        Dim lMsg = Clica(frm, "btnTempoA")
        Assert.Contains("Só é permitido um pedido por tempo", lMsg)
        Assert.Equal(Drawing.Color.Green, CType(C(frm, "btnTempoCasa1"), Control).BackColor)
        ' Clicking the green indicator deletes the request it shows.
        Clica(frm, "btnTempoCasa1")
        Assert.Equal(0L, Executar("SELECT COUNT(*) FROM PEDIDO_TEMPO"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub Futebol7DelecaoDoVermelhoMantemOsGols()
        Dim frm = Abre(Of frmInputFutebol7)(7)
        ' Goals by athletes 1 and 7, then a direct red on athlete 2.
        Linha(frm, "dgvTitularCasa", 0) : Clica(frm, "btnGol")
        Linha(frm, "dgvTitularVisitante", 0) : Clica(frm, "btnGol")
        Linha(frm, "dgvTitularCasa", 1) : Clica(frm, "btnCartaoVermelho")
        ' Undoing a direct red removes the red alone, not the goals logged before it.
        Deleta(frm, "CARTÃO VERMELHO", "dgvAcoes_CellContentClick_1")
        Assert.Equal(0L, Executar("SELECT COUNT(*) FROM ACAO_JOGO WHERE COD_FUNDAMENTO = 78"))
        Assert.Equal(2L, Executar("SELECT COUNT(*) FROM ACAO_JOGO WHERE COD_FUNDAMENTO = 82"))
        ' Undoing the red also clears athlete 2's disqualification.
        Assert.Equal(False, Executar("SELECT IND_DESQUALIFICADO FROM ESCALACAO_JOGO WHERE COD_ATLETA = 2"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub Futebol7VisualizarPunicoesMostraCartoesEFaltasDoJogo()
        Dim frm = Abre(Of frmInputFutebol7)(7)
        Linha(frm, "dgvTitularCasa", 0) : Clica(frm, "btnCartaoAmarelo")
        Linha(frm, "dgvTitularCasa", 0) : Clica(frm, "btnFaltaIndividual")
        Linha(frm, "dgvTitularVisitante", 0) : Clica(frm, "btnCartaoVermelho")
        Dim sLinhas As String = Nothing
        ' The window is read and closed from the tick, so sLinhas stays Nothing unless the tick
        ' runs before t.Stop.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.OfType(Of frmFaltasFut7)().ToList()
                                   ' Row 0 of each grid, fields joined by "|" and grids by ";",
                                   ' giving the string asserted below.
                                   sLinhas = String.Join(";", {"dgvEquipeA", "dgvEquipeB"}.Select(Function(g) String.Join("|", CType(CType(C(f, g), DataGridView).DataSource, DataTable).Rows(0).ItemArray)))
                                   f.Close()
                               Next
                           End Sub
        t.Start()
        ' The timer is started first so that it is already running when this click opens the
        ' window.
        CType(C(frm, "btnViualizarFaltas"), Button).PerformClick()
        t.Stop()
        ' Shirt, name, yellow, red, individual fouls (FI); FV and FD have no football 7 code.
        Assert.Equal("1|Atleta 1|1|0|1|0|0;7|Atleta 7|0|1|0|0|0", sLinhas)
        frm.Close()
    End Sub

    ' ---- futsal ----

    Private Function AbreFutsal() As frmInputFutsal
        ' btnIniciarJogo goes through Responde, so FrmTimeSaida is confirmed and the game starts
        ' before the test acts.
        Dim frm = Abre(Of frmInputFutsal)(3)
        Clica(frm, "btnIniciarJogo")
        Return frm
    End Function

    ''' <summary>
    ''' Only selects the row; unlike Linha it calls no CellClick handler, and the next button click
    ''' reads the selection.
    ''' </summary>
    Private Sub Atleta(ByVal frm As frmInputFutsal, ByVal sGrid As String, ByVal iLinha As Integer)
        Dim dgv As DataGridView = C(frm, sGrid)
        dgv.ClearSelection()
        dgv.Rows(iLinha).Selected = True
    End Sub

    <Fact>
    Public Sub FutsalFaltasSairFechaEATelaSegue()
        ' On a thread of its own, so that a frozen screen (the dialog's loop never ending) fails the test.
        Dim oErro As Exception = Nothing
        ' An exception on this thread would not reach xUnit, so it is caught into oErro and
        ' asserted after Join.
        Dim th As New Threading.Thread(Sub()
                                           Try
                                               Dim frm = AbreFutsal()
                                               Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
                                               ' This timer stops itself before pressing Sair, so
                                               ' it acts on the first frmFaltasFutsal only.
                                               AddHandler t.Tick, Sub()
                                                                      For Each f In Application.OpenForms.OfType(Of frmFaltasFutsal)().ToList()
                                                                          ' Sair, and the messages that follow it handled.
                                                                          t.Stop()
                                                                          CType(C(f, "btnSair"), Button).PerformClick()
                                                                          Application.DoEvents()
                                                                      Next
                                                                  End Sub
                                               t.Start()
                                               Clica(frm, "btnViualizarFaltas")
                                               ' The screen goes on: a goal is saved once.
                                               Atleta(frm, "dgvTitularCasa", 0) : Clica(frm, "btnGol")
                                               frm.Close()
                                           Catch ex As Exception
                                               oErro = ex
                                           End Try
                                       End Sub)
        ' Windows Forms windows need a single-threaded apartment.
        th.SetApartmentState(Threading.ApartmentState.STA)
        ' A background thread does not keep the test process alive if the screen hangs.
        th.IsBackground = True
        th.Start()
        ' Join returns False after 30 s if the thread is still running, which fails the test.
        Assert.True(th.Join(30000))
        Assert.Null(oErro)
        ' Checked after the thread has ended, once the goal click has completed.
        Assert.Equal(1L, Executar("SELECT COUNT(*) FROM ACAO_JOGO WHERE COD_FUNDAMENTO = 46"))
    End Sub

    <Fact>
    Public Sub FutsalSaidaGolsFaltasPorTempoEDelecao()
        Dim frm = AbreFutsal()
        ' The team chosen in FrmTimeSaida is stored as the kick-off team.
        Assert.Equal(10L, Executar("SELECT COD_TIME_SAIDA FROM JOGO"))
        Assert.True(CType(C(frm, "btnStart"), Control).Enabled)
        ' Athlete 1's goal gives Alfa 1; athlete 2's own goal gives Beta 1.
        Atleta(frm, "dgvTitularCasa", 0) : Clica(frm, "btnGol")
        Atleta(frm, "dgvTitularCasa", 1) : Clica(frm, "btnGolContra")
        Assert.Equal("1", Texto(frm, "btnPontosEquipeA"))
        Assert.Equal("1", Texto(frm, "btnPontosEquipeB"))
        Deleta(frm, "GOL", "dgvAcoes_CellContentClick")
        Assert.Equal("0", Texto(frm, "btnPontosEquipeA"))
        ' Deleting the goal also takes it off the athlete's own tally.
        Assert.Equal(0L, Executar("SELECT QTD_PONTUACAO FROM ESCALACAO_JOGO WHERE COD_ATLETA = 1"))
        ' Direct and advantage fouls count; past five the warning comes.
        Dim lMsg As New List(Of String)
        ' Five direct fouls and then, on i = 6, one advantage foul, all by home starter row 2.
        For i As Integer = 1 To 6
            Atleta(frm, "dgvTitularCasa", 2)
            lMsg.AddRange(Clica(frm, If(i = 6, "btnFaltaVantagem", "btnFaltaDireta")))
        Next
        Atleta(frm, "dgvTitularCasa", 2) : Clica(frm, "btnFaltaIndireta")
        ' Assert.Single checks that the warning appears exactly once among all the messages
        ' collected, even after further fouls.
        Assert.Single(lMsg, "A equipe já cometeu mais de 5 faltas. Todas as faltas devem ser tiro livre direto.")
        Assert.Equal(Drawing.Color.DarkRed, CType(C(frm, "btnFaltaCasa5"), Control).BackColor)
        ' The second half starts again from none.
        Define(frm, "iTempo", 1200)
        Clica(frm, "lblPeriodoPosterior")
        Assert.Equal(2, C(frm, "iNumEtapa"))
        ' The first foul light is green again, so the count restarted for the new period.
        Assert.Equal(Drawing.Color.Green, CType(C(frm, "btnFaltaCasa1"), Control).BackColor)
        frm.Close()
    End Sub

    <Fact>
    Public Sub FutsalVermelhoDoisMinutos()
        Dim frm = AbreFutsal()
        Atleta(frm, "dgvTitularVisitante", 0) : Clica(frm, "btnCartaoAmarelo")
        ' A second yellow on athlete 7 (visitors' row 0).
        Atleta(frm, "dgvTitularVisitante", 0) : Clica(frm, "btnCartaoAmarelo")
        ' The second yellow is the red: the team plays two minutes short, with the clock.
        Assert.Equal(1L, Executar("SELECT COUNT(*) FROM ACAO_JOGO WHERE COD_FUNDAMENTO = 42 AND COD_ATLETA = 7"))
        Dim dt As DataTable = CType(C(frm, "dgvTitularVisitante"), DataGridView).DataSource
        Assert.Equal(2, dt.Rows(0)("QtdAmarelo"))
        ' 119 clicks leave "00:01", so the 120th (two minutes counted in 120 steps) reaches
        ' "00:00".
        For i As Integer = 1 To 119
            Clica(frm, "btnAddTempo")
        Next
        Assert.Equal("00:01", dt.Rows(0)("Tempo"))
        Dim lMsg = Clica(frm, "btnAddTempo")
        Assert.Equal("00:00", dt.Rows(0)("Tempo"))
        ' Reaching zero produces exactly one message; the extra click below stays at "00:00".
        Assert.Single(lMsg)
        Clica(frm, "btnAddTempo")
        Assert.Equal("00:00", dt.Rows(0)("Tempo"))
        ' Sent off: no more goals.
        Atleta(frm, "dgvTitularVisitante", 0) : Clica(frm, "btnGol")
        ' No goal row is written for the sent-off athlete.
        Assert.Equal(0L, Executar("SELECT COUNT(*) FROM ACAO_JOGO WHERE COD_FUNDAMENTO = 46"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub FutsalPedidosDeTempoEFim()
        Dim frm = AbreFutsal()
        Clica(frm, "lblTempoCasa")
        ' A second home request in period 1 is refused.
        Dim lMsg = Clica(frm, "lblTempoCasa")
        Assert.Contains("Só é permitido um pedido de tempo por período.", lMsg)
        Define(frm, "iNumEtapa", 2)
        Clica(frm, "lblTempoCasa")
        ' In period 3 the visitors' request is not saved, so team 20 ends with no rows.
        Define(frm, "iNumEtapa", 3)
        Clica(frm, "lblTempoVisitante")
        Assert.Equal(2L, Executar("SELECT COUNT(*) FROM PEDIDO_TEMPO WHERE COD_TIME = 10"))
        Assert.Equal(0L, Executar("SELECT COUNT(*) FROM PEDIDO_TEMPO WHERE COD_TIME = 20"))
        ' Deleting one of the two home requests leaves 1 and disables its indicator.
        Clica(frm, "btnTempoCasa2")
        Assert.Equal(1L, Executar("SELECT COUNT(*) FROM PEDIDO_TEMPO WHERE COD_TIME = 10"))
        Assert.False(CType(C(frm, "btnTempoCasa2"), Control).Enabled)
        ' A second click on btnIniciarJogo ends the game: DAT_TERMINO is set and btnGol is
        ' disabled.
        Clica(frm, "btnIniciarJogo")
        Assert.NotEqual(DBNull.Value, Executar("SELECT DAT_TERMINO FROM JOGO"))
        Assert.False(CType(C(frm, "btnGol"), Control).Enabled)
        frm.Close()
    End Sub

End Class
