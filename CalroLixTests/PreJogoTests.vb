' These tests drive the pre-game, validation, game start, walkover, bordero, observation, protest,
' captain and end-of-game forms by invoking their event handlers through reflection on a freshly
' built game database, then check the stored rows with scalar SQL queries. Each test first builds
' game 1 with CriarJogo, often adds line-ups with Escalar, and relies on MGlobal.__Parametros,
' which CriarJogo fills for the forms to read. A Tela is created before the form so its timer
' answers message boxes, records their texts and runs the action registered for each dialog a
' handler opens with ShowDialog. Abrir shows the form and pumps messages before Chamar calls a
' handler and Ctl reads its controls.
Imports System.Reflection
Imports System.Windows.Forms
Imports CalroLix
Imports GALRANIA.Tools
Imports Xunit

''' <summary>Pre-game and end of game jobs, through the forms' own handlers on a game database.</summary>
Public Class PreJogoTests

    ''' <summary>Answers the message boxes and drives the dialogs that a handler opens with ShowDialog.</summary>
    Private Class Tela
        Implements IDisposable
        ''' <summary>
        ''' Holds the text of every message box the timer sees, in the order it finds them; one test
        ''' compares the whole sequence, not just membership.
        ''' </summary>
        Public ReadOnly Textos As New List(Of String)
        ''' <summary>
        ''' Given to Yes/No and Yes/No/Cancel boxes; every other button set gets OK. A test sets it
        ''' to No to decline a confirmation, then back to Yes.
        ''' </summary>
        Public Resposta As DialogResult = DialogResult.Yes
        ''' <summary>
        ''' One action per exact form type; because Ao assigns through the indexer, registering the
        ''' same type again replaces the earlier action.
        ''' </summary>
        Private ReadOnly acoes As New Dictionary(Of Type, Action(Of Form))
        ''' <summary>
        ''' Forms already handed to their action. HashSet.Add returns False for an instance already
        ''' present, so a dialog that stays open across many 50 ms ticks is driven only once, while
        ''' a new instance of the same type is driven again.
        ''' </summary>
        Private ReadOnly feitos As New HashSet(Of Form)
        ''' <summary>
        ''' A Windows Forms timer ticks on the UI thread, so it fires only while a message loop
        ''' runs, such as the modal loop of ShowDialog or MessageBox.Show, or Application.DoEvents.
        ''' </summary>
        Private WithEvents tmr As New Timer With {.Interval = 50}

        Public Sub New()
            ' Started here, so a Tela must exist before any handler that opens a dialog; every
            ' test creates it before the form it drives.
            tmr.Start()
        End Sub

        ''' <summary>
        ''' Wraps the typed action in an Action(Of Form) that casts back to T; the key is GetType(T)
        ''' and Tick looks up f.GetType(), so a subclass of T gets no action.
        ''' </summary>
        Public Sub Ao(Of T As Form)(ByVal acao As Action(Of T))
            acoes(GetType(T)) = Sub(f) acao(DirectCast(f, T))
        End Sub

        Private Sub tmr_Tick(sender As Object, e As EventArgs) Handles tmr.Tick
            ' Copied with ToList because answering or closing a form during the loop changes
            ' Application.OpenForms.
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                ' The message box form is matched by its type name, and its text and buttons are
                ' read from its non-public fields by name.
                If f.GetType().Name = "MessageBoxForm" Then
                    Dim fl As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
                    Textos.Add(CStr(f.GetType().GetField("msgbox_text", fl).GetValue(f)))
                    Dim botoes = CType(f.GetType().GetField("msgbox_buttons", fl).GetValue(f), MessageBoxButtons)
                    ' Setting DialogResult on a modal form ends its loop. For example, a Yes/No
                    ' box returns No when Resposta is No, and an OK-only box returns OK.
                    f.DialogResult = If(botoes = MessageBoxButtons.YesNo OrElse botoes = MessageBoxButtons.YesNoCancel, Resposta, DialogResult.OK)
                ElseIf acoes.ContainsKey(f.GetType()) AndAlso f.Visible AndAlso feitos.Add(f) Then
                    Dim ff As Form = f ' run outside Tick, so the message boxes the action opens are answered too
                    ' ff is captured for the lambda, and the action is looked up again by
                    ' ff.GetType() when the posted call runs.
                    f.BeginInvoke(New MethodInvoker(Sub() acoes(ff.GetType())(ff)))
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Stops the ticks. With Using tela, frm the form is disposed first, then the Tela, so
            ' dialogs opened while the form closes can still be answered.
            tmr.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' Finds the method by name, public or not, and calls it with Nothing and EventArgs.Empty when
    ''' it takes two parameters (an event handler) or with no arguments otherwise.
    ''' </summary>
    Private Shared Sub Chamar(ByVal frm As Object, ByVal sMetodo As String)
        Dim m = frm.GetType().GetMethod(sMetodo, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        Try
            m.Invoke(frm, If(m.GetParameters().Length = 2, New Object() {Nothing, EventArgs.Empty}, New Object() {}))
        Catch ex As TargetInvocationException
            ' Rethrows the handler's own exception instead of the reflection wrapper, so
            ' assertions such as ThrowsAny see what the form threw.
            Throw ex.InnerException
        End Try
    End Sub

    Private Shared Function Ctl(Of T)(ByVal frm As Object, ByVal sNome As String) As T
        ' Controls are read with GetProperty because Visual Basic implements WithEvents variables
        ' as properties, which is how designer controls are usually declared.
        Return CType(frm.GetType().GetProperty(sNome, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(frm), T)
    End Function

    Private Shared Sub Abrir(ByVal frm As Form)
        ' Show is not modal, so the call returns and the test keeps control of the open form.
        frm.Show()
        ' Processes the messages queued while the form was shown, so it is ready before a handler
        ' is invoked.
        Application.DoEvents()
    End Sub

    Private Shared Function Valor(ByVal sSql As String, ByVal ParamArray valores() As Object) As Integer
        Dim o = Executar(sSql, valores)
        ' DBNull and Nothing both become 0. For example, an unset COD_USUARIO_VALIDACAO_EQUIPE_A
        ' reads as 0, which is how the tests assert that no validation is stored.
        Return If(IsDBNull(o) OrElse o Is Nothing, 0, CInt(o))
    End Function

    ''' <summary>
    ''' Game 1 of the given modality: teams 1 (CASA) and 2 (VISITANTE) with 14 athletes each (101.., 201..),
    ''' coaches 1 and 2, officials 1 to 3, the referee (official 1) on the game's scale. Users (password 123):
    ''' arbitro (official 1), apontador (official 3), tecnicoa (coach 1), tecnicob (coach 2).
    ''' </summary>
    Private Shared Sub CriarJogo(ByVal iModalidade As Integer)
        GameDb.Criar()
        ' The users' password column gets the encrypted text of "123", and the login tests type
        ' the plain "123".
        Dim sSenha As String = New GALRANIA.Security().EncryptString("123")
        Executar("insert into FEDERACAO(COD_FEDERACAO, NOM_RAZAO_SOCIAL) values(1, 'FEDERAÇÃO')")
        ' The competition is tied to the requested modality, with 4 periods of 600 and
        ' IND_ACEITA_TIME_INCOMPLETO set to 0; the same 600 is passed as iTempoPeriodo below.
        Executar("insert into COMPETICAO(COD_COMPETICAO, COD_FEDERACAO, IND_MASCULINO, COD_MODALIDADE_ESPORTIVA, QTD_TEMPO_PERIODO, QTD_PERIODOS, IND_ACEITA_TIME_INCOMPLETO) values(1, 1, 1, @p0, 600, 4, 0)", iModalidade)
        For t As Integer = 1 To 2
            Executar("insert into FILIADO(COD_FILIADO, NOM_RAZAO_SOCIAL, COD_FEDERACAO) values(@p0, @p1, 1)", t, "CLUBE " & t)
            ' TIME.COD_FILIADO reuses @p0, so team t belongs to club t.
            Executar("insert into TIME(COD_TIME, NOM_TIME, COD_FILIADO) values(@p0, @p1, @p0)", t, If(t = 1, "CASA", "VISITANTE"))
            For a As Integer = 1 To 14
                ' Athlete code is t * 100 + a and shirt is a. For example, team 2's fifth athlete
                ' is 205 with shirt 5. The sex flag is 1, as is IND_MASCULINO on the competition.
                Executar("insert into ATLETA(COD_ATLETA, NOM_ATLETA, DAT_NASCIMENTO, IND_MASCULINO_FEMININO, COD_FILIADO, IND_APROVADO, IND_ATIVO, NUM_CAMISA) values(@p0, @p1, '2000-01-01 00:00:00', 1, @p2, 1, 1, @p3)", t * 100 + a, "ATLETA " & (t * 100 + a), t, a)
            Next
            ' The professional's code equals the club code, so coach t belongs to club t.
            Executar("insert into PROFISSIONAL_FILIADO(COD_PROFISSIONAL_FILIADO, COD_FILIADO, NOM_PROFISSIONAL_FILIADO, IND_ATIVO, IND_REVALIDACAO) values(@p0, @p0, @p1, 1, 1)", t, "TECNICO " & t)
        Next
        For o As Integer = 1 To 3
            Executar("insert into OFICIAL(COD_OFICIAL, COD_FEDERACAO, NOM_OFICIAL) values(@p0, 1, @p1)", o, "OFICIAL " & o)
        Next
        ' Each array holds the user code, login, official, professional and club. Officials carry
        ' 0 for professional and club, and coaches carry 0 for official.
        For Each u In {New Object() {1, "arbitro", 1, 0, 0}, New Object() {2, "apontador", 3, 0, 0}, New Object() {3, "tecnicoa", 0, 1, 1}, New Object() {4, "tecnicob", 0, 2, 2}}
            Executar("insert into USUARIO(COD_USUARIO, NOM_ACESSO, DSC_SENHA, COD_FEDERACAO, COD_OFICIAL, COD_PROFISSIONAL_FILIADO, COD_FILIADO) values(@p0, @p1, @p2, 1, @p3, @p4, @p5)", u(0), u(1), sSenha, u(2), u(3), u(4))
        Next
        Executar("insert into JOGO(COD_JOGO, COD_COMPETICAO, COD_EQUIPE_A, COD_EQUIPE_B, COD_FEDERACAO) values(1, 1, 1, 2, 1)")
        Executar("insert into ESCALA_ARBITRAGEM(COD_ESCALA_ARBITRAGEM, COD_JOGO) values(1, 1)")
        ' Only official 1 is scaled here, with the modality's priority-1 function; Escalar adds
        ' officials 2 and 3.
        Executar("insert into ESCALA_OFICIAL(COD_OFICIAL, COD_ESCALA_ARBITRAGEM, COD_FUNCAO_OFICIAL) values(1, 1, @p0)", Funcao(iModalidade, 1))
        ' Forms read the current game, modality, teams A = 1 and B = 2, and the logged user
        ' "arbitro" from this shared object, so it must be set before any form is built.
        MGlobal.__Parametros = New csParametros With {.CodJogo = 1, .CodModalidade = iModalidade, .CodEquipeA = 1, .CodEquipeB = 2,
                                                     .CodFederacao = 1, .CodOficial = 1, .CodUsuario = 1, .NomAcesso = "arbitro", .iTempoPeriodo = 600}
    End Sub

    Private Shared Function Funcao(ByVal iModalidade As Integer, ByVal iPrioridade As Integer) As Integer
        ' Returns 0 when the modality has no function of that priority, because Valor maps a
        ' missing value to 0.
        Return Valor("select COD_FUNCAO_OFICIAL from FUNCAO_OFICIAL where COD_MODALIDADE_ESPORTIVA = @p0 and NUM_PRIORIDADE_OFICIAL = @p1", iModalidade, iPrioridade)
    End Function

    ''' <summary>Both teams called up with iTitulares starters and captain #1, each coach on the bench, officials 2 and 3 scaled.</summary>
    Private Shared Sub Escalar(ByVal iTitulares As Integer, ByVal iModalidade As Integer)
        For t As Integer = 1 To 2
            ' Each team gets iTitulares + 2 athletes: the first iTitulares are starters, the last
            ' two reserves, and a = 1 is captain. Escalar(5, 1) calls up 101–107 and 201–207 with
            ' captains 101 and 201; Escalar(0, 1) calls up two per team, none of them starters.
            For a As Integer = 1 To iTitulares + 2
                ' IND_TITULAR and IND_TITULAR_ENTRADA both take @p3, so the starting flag and the
                ' entry flag start equal.
                Executar("insert into ESCALACAO_JOGO(COD_JOGO, COD_ATLETA, NUM_CAMISA, COD_TIME, IND_TITULAR, IND_TITULAR_ENTRADA, IND_CAPITAO) values(1, @p0, @p1, @p2, @p3, @p3, @p4)", t * 100 + a, a, t, If(a <= iTitulares, 1, 0), If(a = 1, 1, 0))
            Next
            ' The coach's function is looked up by the name 'TÉCNICO' within the modality, and
            ' coach t is placed on team t.
            Executar("insert into ESCALACAO_PROFISSIONAL(COD_JOGO, COD_PROFISSIONAL_FILIADO, COD_FUNCAO_TECNICA, COD_TIME) values(1, @p0, (select COD_FUNCAO_TECNICA from FUNCAO_TECNICA where COD_MODALIDADE_ESPORTIVA = @p1 and NOM_FUNCAO_TECNICA = 'TÉCNICO'), @p0)", t, iModalidade)
        Next
        ' One statement inserts two rows: officials 2 and 3 with the priority-2 and priority-3
        ' functions.
        Executar("insert into ESCALA_OFICIAL(COD_OFICIAL, COD_ESCALA_ARBITRAGEM, COD_FUNCAO_OFICIAL) values(2, 1, @p0), (3, 1, @p1)", Funcao(iModalidade, 2), Funcao(iModalidade, 3))
    End Sub

    <Fact>
    Public Sub PreSumula_ConvocaDesconvocaELimitaJogadores()
        CriarJogo(1)
        ' Marked validated by user 3 first, so the assertion after the call-up shows that calling
        ' up athletes clears the validation.
        Executar("update JOGO set COD_USUARIO_VALIDACAO_EQUIPE_A = 3")
        Using tela As New Tela, frm As New frmPreSumula("equipea")
            Abrir(frm)
            Chamar(frm, "btnJogador_Click")
            Dim dgv = Ctl(Of DataGridView)(frm, "dgvJogadoresNaoJogam")
            Assert.Equal(14, dgv.Rows.Count) ' only the home team's athletes

            ' Thirteen rows selected: one more than the limit in the message, so nothing is
            ' stored.
            Selecionar(dgv, Enumerable.Range(0, 13).ToArray())
            Chamar(frm, "btnConvocar_Click")
            Assert.Contains("Apenas 12 jogadores podem ser convocados para o jogo.", tela.Textos)
            Assert.Equal(0, Valor("select count(*) from ESCALACAO_JOGO"))

            Selecionar(dgv, 0, 1, 2)
            Chamar(frm, "btnConvocar_Click")
            ' The three athletes called up keep their registered shirt; for team 1, shirt equals
            ' code minus 100, for example 101 → 1.
            Assert.Equal(3, Valor("select count(*) from ESCALACAO_JOGO where COD_TIME = 1 and NUM_CAMISA = COD_ATLETA - 100"))
            Assert.Equal(0, Valor("select COD_USUARIO_VALIDACAO_EQUIPE_A from JOGO"))

            Selecionar(Ctl(Of DataGridView)(frm, "dgvJogadoresJogam"), 0)
            ' Dropping one of the three leaves two rows.
            Chamar(frm, "btnDesconvocar_Click")
            Assert.Equal(2, Valor("select count(*) from ESCALACAO_JOGO"))
        End Using
    End Sub

    <Fact>
    Public Sub PreSumula_SalvarConfereCapitaoCamisaESuspensao()
        CriarJogo(5)
        Escalar(11, 5)
        Using tela As New Tela, frm As New frmPreSumula("equipea")
            Abrir(frm)
            Chamar(frm, "btnNumeroCamisa_Click")
            Dim tb = CType(Ctl(Of DataGridView)(frm, "dgvJogadoresCamisaTitular").DataSource, DataTable)

            ' Sets another captain flag; Escalar already marked one captain per team.
            tb.Rows(1)("ind_capitao") = True
            Chamar(frm, "btnSalvar_Click")
            Assert.Contains("Você só pode escalar um capitão por equipe.", tela.Textos)

            tb.Rows(1)("ind_capitao") = False
            ' 0 is outside the accepted 1 to 999 range.
            tb.Rows(2)("numero") = 0
            Chamar(frm, "btnSalvar_Click")
            Assert.Contains("O número da camisa deve estar entre 1 e 999.", tela.Textos)

            tb.Rows(2)("numero") = 30
            ' An active punishment for athlete 104, who is on team 1's call-up, triggers the
            ' confirmation.
            Executar("insert into PUNICAO(COD_ATLETA, QTD_JOGO, IND_ABSOLVIDO, IND_CUMPRIDA) values(104, 1, 0, 0)")
            tela.Resposta = DialogResult.No
            Chamar(frm, "btnSalvar_Click")
            Assert.Contains("Existem atletas com punições vigentes sendo escalados. Deseja continuar?", tela.Textos)
            ' Answering No cancels the save, so the new shirt 30 is not stored.
            Assert.Equal(0, Valor("select count(*) from ESCALACAO_JOGO where NUM_CAMISA = 30"))

            tela.Resposta = DialogResult.Yes
            Chamar(frm, "btnSalvar_Click")
            Assert.Equal(1, Valor("select count(*) from ESCALACAO_JOGO where NUM_CAMISA = 30 and COD_TIME = 1"))
        End Using
    End Sub

    <Fact>
    Public Sub PreSumula_OficiaisMembrosENovosCadastros()
        CriarJogo(1)
        Using tela As New Tela, frm As New frmPreSumula("oficial")
            ' Registered before the handler runs, so the frmDefinirFuncao dialog it opens gets the
            ' priority-4 function and is saved.
            tela.Ao(Of frmDefinirFuncao)(Sub(f)
                                             Ctl(Of ComboBox)(f, "cmbFuncao").SelectedValue = Funcao(1, 4)
                                             Chamar(f, "btnSalvar_Click")
                                         End Sub)
            Abrir(frm)
            Selecionar(Ctl(Of DataGridView)(frm, "dgvOficiaisNaoRelacionados"), 1) ' OFICIAL 3
            Chamar(frm, "btnRelacionarOficials_Click")
            Assert.Equal(1, Valor("select count(*) from ESCALA_OFICIAL where COD_OFICIAL = 3 and COD_FUNCAO_OFICIAL = @p0 and COD_ESCALA_ARBITRAGEM = 1", Funcao(1, 4)))
            ' Row 1 of the related list is expected to be official 3 again, because official 1 was
            ' already scaled.
            Selecionar(Ctl(Of DataGridView)(frm, "dgvOficiaisRelacionados"), 1)
            Chamar(frm, "btnDesrelacionarOficial_Click")
            Assert.Equal(0, Valor("select count(*) from ESCALA_OFICIAL where COD_OFICIAL = 3"))
        End Using

        Using tela As New Tela, frm As New frmPreSumula("equipea")
            tela.Ao(Of frmDefinirFuncao)(Sub(f) Chamar(f, "btnSalvar_Click")) ' first function: TÉCNICO
            tela.Ao(Of frmAdicionaProfissional)(Sub(f)
                                                    Ctl(Of TextBox)(f, "txtNome").Text = "Novo Preparador"
                                                    Chamar(f, "btnSalvar_Click")
                                                End Sub)
            tela.Ao(Of frmAdicionaAtleta)(Sub(f)
                                              Ctl(Of TextBox)(f, "txtNome").Text = "Novo Atleta"
                                              Ctl(Of MaskedTextBox)(f, "txtData").Text = "10/05/2001"
                                              Chamar(f, "btnSalvar_Click")
                                          End Sub)
            Abrir(frm)
            Chamar(frm, "btnMembro_Click")
            Selecionar(Ctl(Of DataGridView)(frm, "dgvMembrosNaoRelacionados"), 0)
            Chamar(frm, "btnRelacionarMembro_Click")
            ' COD_FUNCAO_TECNICA = 1 is the function frmDefinirFuncao keeps when saved untouched.
            Assert.Equal(1, Valor("select count(*) from ESCALACAO_PROFISSIONAL where COD_PROFISSIONAL_FILIADO = 1 and COD_TIME = 1 and COD_FUNCAO_TECNICA = 1"))
            Selecionar(Ctl(Of DataGridView)(frm, "dgvMembrosRelacionados"), 0)
            Chamar(frm, "btnDesrelacionarMembro_Click")
            Assert.Equal(0, Valor("select count(*) from ESCALACAO_PROFISSIONAL"))

            Chamar(frm, "btnAdicionaProfissional_Click")
            ' The name is stored upper-cased and NOM_CTR_PROCESSO holds the encrypted "cadastrar".
            Assert.Equal(1, Valor("select count(*) from PROFISSIONAL_FILIADO where NOM_PROFISSIONAL_FILIADO = 'NOVO PREPARADOR' and COD_FILIADO = 1 and IND_REVALIDACAO = 1 and NOM_CTR_PROCESSO = @p0", New GALRANIA.Security().EncryptString("cadastrar")))
            ' The candidate grid is reloaded, and its DataRowView "nome" column shows the new
            ' professional once.
            Assert.Equal(1, Ctl(Of DataGridView)(frm, "dgvMembrosNaoRelacionados").Rows.Cast(Of DataGridViewRow)().Count(Function(r) CStr(CType(r.DataBoundItem, DataRowView)("nome")) = "NOVO PREPARADOR"))

            Chamar(frm, "btnAdicionarAtleta_Click")
            Assert.Equal(1, Valor("select count(*) from ATLETA where NOM_ATLETA = 'NOVO ATLETA' and COD_FILIADO = 1"))
        End Using
    End Sub

    <Fact>
    Public Sub PreSumula_SegundoAssistenteTecnicoRecusado()
        CriarJogo(1)
        ' A second active professional of club 1 is added, so two candidates can be given the same
        ' function.
        Executar("insert into PROFISSIONAL_FILIADO(COD_PROFISSIONAL_FILIADO, COD_FILIADO, NOM_PROFISSIONAL_FILIADO, IND_ATIVO, IND_REVALIDACAO) values(3, 1, 'AUXILIAR', 1, 1)")
        Dim iAssistente = Valor("select COD_FUNCAO_TECNICA from FUNCAO_TECNICA where COD_MODALIDADE_ESPORTIVA = 1 and NOM_FUNCAO_TECNICA = 'ASSISTENTE TÉCNICO'")
        Using tela As New Tela, frm As New frmPreSumula("equipea")
            tela.Ao(Of frmDefinirFuncao)(Sub(f)
                                             Ctl(Of ComboBox)(f, "cmbFuncao").SelectedValue = iAssistente
                                             Chamar(f, "btnSalvar_Click")
                                             ' Closed by the action because each relate call opens
                                             ' a new dialog instance, which the Tela drives again.
                                             f.Close()
                                         End Sub)
            Abrir(frm)
            Chamar(frm, "btnMembro_Click")
            ' Row 0 is related twice; the second attempt asks for the function already taken and
            ' is refused.
            For i As Integer = 1 To 2
                Selecionar(Ctl(Of DataGridView)(frm, "dgvMembrosNaoRelacionados"), 0)
                Chamar(frm, "btnRelacionarMembro_Click")
            Next
            Assert.Contains("Já existe um profissional escalado para essa função!", tela.Textos)
            ' Only the first assistant is stored.
            Assert.Equal(1, Valor("select count(*) from ESCALACAO_PROFISSIONAL where COD_FUNCAO_TECNICA = @p0", iAssistente))
        End Using
    End Sub

    <Fact>
    Public Sub ValidarPreSumula_SenhaErradaRecusadaTecnicoEArbitroValidam()
        CriarJogo(1)
        Escalar(5, 1)
        Using tela As New Tela
            ' The argument picks the team: 1 writes the team A validation and 2 the team B one.
            Using frm As New frmValidarPreSumula(1)
                Abrir(frm)
                Ctl(Of TextBox)(frm, "txtLogin").Text = "tecnicoa" : Ctl(Of TextBox)(frm, "txtSenha").Text = "errada"
                Chamar(frm, "btnValidar_Click")
                Assert.Contains("Usuário não encontrado/Senha Incorreta.", tela.Textos)
                Assert.Equal(0, Valor("select COD_USUARIO_VALIDACAO_EQUIPE_A from JOGO"))
                Ctl(Of TextBox)(frm, "txtLogin").Text = "tecnicoa" : Ctl(Of TextBox)(frm, "txtSenha").Text = "123"
                Chamar(frm, "btnValidar_Click")
                ' User 3 is tecnicoa.
                Assert.Equal(3, Valor("select COD_USUARIO_VALIDACAO_EQUIPE_A from JOGO"))
            End Using
            Using frm As New frmValidarPreSumula(2)
                Abrir(frm)
                Ctl(Of TextBox)(frm, "txtLogin").Text = "arbitro" : Ctl(Of TextBox)(frm, "txtSenha").Text = "123"
                Chamar(frm, "btnValidar_Click")
                ' The referee user (code 1) is accepted for team B.
                Assert.Equal(1, Valor("select COD_USUARIO_VALIDACAO_EQUIPE_B from JOGO"))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ValidarPreSumulaVolei_TecnicoEArbitroValidam()
        CriarJogo(4)
        Escalar(6, 4)
        Using tela As New Tela, frm As New frmValidarPreSumulaVolei(1)
            Abrir(frm)
            Ctl(Of TextBox)(frm, "txtLogin").Text = "tecnicoa" : Ctl(Of TextBox)(frm, "txtSenha").Text = "123"
            ' The volleyball form takes a second login in the Cap fields, filled here with the
            ' referee user.
            Ctl(Of TextBox)(frm, "txtLoginCap").Text = "arbitro" : Ctl(Of TextBox)(frm, "txtSenhaCap").Text = "123"
            Chamar(frm, "btnValidar_Click")
            Assert.Equal(3, Valor("select COD_USUARIO_VALIDACAO_EQUIPE_A from JOGO"))
        End Using
    End Sub

    <Fact>
    Public Sub IniciarJogo_ExigeValidacaoEAbreATelaDoEsporte()
        CriarJogo(1)
        Escalar(5, 1)
        Using tela As New Tela, frm As New frmListarJogos
            Abrir(frm)
            ' Neither team is validated yet, so starting is refused and no substitutions are
            ' written.
            Chamar(frm, "btnIniciarJogo_Click")
            Assert.Contains("A súmula não está validada pelos técnicos de ambas equipes.", tela.Textos)
            Assert.Equal(0, Valor("select count(*) from SUBSTITUICAO"))

            Executar("update JOGO set COD_USUARIO_VALIDACAO_EQUIPE_A = 3, COD_USUARIO_VALIDACAO_EQUIPE_B = 4")
            Chamar(frm, "btnIniciarJogo_Click")
            Assert.DoesNotContain(tela.Textos, Function(s) s.Contains("Oficiais"))
            ' Ten rows: the five starters of each team, recorded in stage 1.
            Assert.Equal(10, Valor("select count(*) from SUBSTITUICAO where NUM_ETAPA = 1"))
            ' One captain history row per team.
            Assert.Equal(2, Valor("select count(*) from HISTORICO_CAPITAO"))
            ' Modality 1 opens frmInputBasquete without blocking; it is closed so it does not stay
            ' open into later tests.
            Dim tTela = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) TypeOf f Is frmInputBasquete)
            Assert.NotNull(tTela)
            tTela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub WO_RegistraAEquipeAusenteEOPlacar()
        CriarJogo(1)
        ' Only team A is validated, so the walkover is recorded against VISITANTE with a 20–0
        ' score.
        Executar("update JOGO set COD_USUARIO_VALIDACAO_EQUIPE_A = 3")
        Using tela As New Tela, frm As New frmWO
            Abrir(frm)
            ' The form is disposed before the database assertion.
            Chamar(frm, "btnSalvar_Click")
        End Using
        Assert.Equal(1, Valor("select count(*) from JOGO where IND_WO = 1 and DAT_TERMINO is not null and QTD_PLACAR_EQUIPE_A = 20 and QTD_PLACAR_EQUIPE_B = 0 and DSC_OBSERVACAO like 'A equipe VISITANTE não apareceu%'"))
    End Sub

    <Fact>
    Public Sub Validacao_OficialFinalizaESumulaFicaTravada()
        CriarJogo(1)
        Escalar(5, 1)
        Using tela As New Tela
            Using frm As New frmValidacao
                Abrir(frm)
                ' tecnicoa has no permission to finalize, and apontador types a wrong password;
                ' the exact message order is asserted.
                For Each par In {New String() {"tecnicoa", "123"}, New String() {"apontador", "errada"}}
                    Ctl(Of TextBox)(frm, "txtLogin").Text = par(0) : Ctl(Of TextBox)(frm, "txtSenha").Text = par(1)
                    Chamar(frm, "btnSalvar_Click")
                Next
                Assert.Equal(New String() {"Você não tem permissão para finalizar a súmula.", "Usuário não encontrado/Senha Incorreta."}, tela.Textos.ToArray())
                Assert.False(MGlobal.__Parametros.SumulaValidada)
                Ctl(Of TextBox)(frm, "txtLogin").Text = "apontador" : Ctl(Of TextBox)(frm, "txtSenha").Text = "123"
                Chamar(frm, "btnSalvar_Click")
            End Using
            ' apontador is user 2.
            Assert.Equal(2, Valor("select COD_USUARIO_VALIDACAO_OFICIAL from JOGO"))
            Assert.True(MGlobal.__Parametros.SumulaValidada)
            Using frm As New frmListarJogos
                Abrir(frm)
                ' Once validated, the list offers viewing instead of starting, and walkover is
                ' disabled.
                Assert.Equal("Visualizar Jogo", Ctl(Of Button)(frm, "btnIniciarJogo").Text)
                Assert.False(Ctl(Of Button)(frm, "btnWO").Enabled)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Bordero_EntradaAssinaturasERelatorio()
        CriarJogo(1)
        Escalar(5, 1)
        Using tela As New Tela, frm As New FrmBordero
            ' The signing dialog logs the federation side in as arbitro and the club side as
            ' tecnicoa, then closes.
            tela.Ao(Of frmValidarBordero)(Sub(f)
                                              Ctl(Of TextBox)(f, "txtLoginFederacao").Text = "arbitro" : Ctl(Of TextBox)(f, "txtSenhaFederacao").Text = "123"
                                              Chamar(f, "btnValidarFederacao_Click")
                                              Ctl(Of TextBox)(f, "txtLoginFiliado").Text = "tecnicoa" : Ctl(Of TextBox)(f, "txtSenhaFiliado").Text = "123"
                                              Chamar(f, "btnValidarFiliado_Click")
                                              f.Close()
                                          End Sub)
            ' The report form is closed as soon as it shows.
            tela.Ao(Of frmRelBordero)(Sub(f) f.Close())
            Abrir(frm)
            Assert.False(Ctl(Of Button)(frm, "btnValidar").Enabled)
            ' Decimals use a comma, as typed by the user.
            Ctl(Of TextBox)(frm, "txtQtdCadeira").Text = "100" : Ctl(Of TextBox)(frm, "txtVlrCadeira").Text = "20,00"
            Ctl(Of TextBox)(frm, "txtQtdArquibancada").Text = "300" : Ctl(Of TextBox)(frm, "txtVlrArquibancada").Text = "10,50"
            Ctl(Of TextBox)(frm, "txtQtdImprensa").Text = "5"
            Chamar(frm, "btnSalvar_Click")
            ' Gross total is 100 × 20.00 + 300 × 10.50 = 2000 + 3150 = 5150; press seats add
            ' nothing.
            Assert.Equal(1, Valor("select count(*) from BORDERO where COD_JOGO = 1 and VLR_TOTAL_BRUTO = 5150 and QTD_IMPRENSA = 5"))

            Chamar(frm, "btnValidar_Click")
            Assert.Equal(1, Valor("select COD_OFICIAL from BORDERO"))
            ' The signing users map to official 1 and professional 1.
            Assert.Equal(1, Valor("select COD_PROFISSIONAL_FILIADO from BORDERO"))
            Assert.False(Ctl(Of Button)(frm, "btnSalvar").Enabled) ' signed by the federation: no more changes
            Chamar(frm, "btnVisualizar_Click")
            Assert.Equal(1, Valor("select count(*) from BORDERO"))
        End Using
    End Sub

    <Fact>
    Public Sub ObservacaoEProtesto_SaoGravados()
        CriarJogo(1)
        Escalar(5, 1)
        ' The login is renamed with an underscore; the protest must still resolve user 3 to
        ' professional 1.
        Executar("update USUARIO set NOM_ACESSO = 'tecnico_a' where COD_USUARIO = 3")
        Using tela As New Tela
            Using frm As New frmObservacao
                Abrir(frm)
                Ctl(Of TextBox)(frm, "txtObservacao").Text = "Jogo atrasou por chuva."
                Ctl(Of CheckBox)(frm, "chkRelArbitro").Checked = True
                Chamar(frm, "btnInserir_Click")
            End Using
            Assert.Equal(1, Valor("select count(*) from JOGO where DSC_OBSERVACAO = 'Jogo atrasou por chuva.' and IND_RELATORIO_FISICO = 1"))

            Using frm As New frmProtestos
                Abrir(frm)
                Ctl(Of ComboBox)(frm, "cbbEquipe").SelectedValue = 1
                Ctl(Of TextBox)(frm, "txtLogin").Text = "tecnico_a" : Ctl(Of TextBox)(frm, "txtSenha").Text = "123"
                Ctl(Of TextBox)(frm, "txtProtesto").Text = "Cesta após o fim do tempo."
                Chamar(frm, "btnInserir_Click")
            End Using
            Assert.Equal(1, Valor("select count(*) from PROTESTO_JOGO where COD_JOGO = 1 and COD_TIME = 1 and COD_PROFISSIONAL_FILIADO = 1"))
        End Using
    End Sub

    <Fact>
    Public Sub RelatorioAssistenteEProtesto_LoginComApostrofoEntraAposSenhaErrada()
        CriarJogo(1)
        Escalar(5, 1)
        ' The apostrophe is doubled inside the SQL literal; the form then receives it unescaped.
        Executar("update USUARIO set NOM_ACESSO = 'd''avila' where COD_USUARIO = 2") ' apontador, official 3
        Using tela As New Tela
            Using frm As New frmRelatorioAssistente
                Abrir(frm)
                Ctl(Of TextBox)(frm, "txtRelatorio").Text = "Sem ocorrências."
                Ctl(Of TextBox)(frm, "txtLogin").Text = "d'avila"
                ' A wrong password first, then the right one, with the same login.
                For Each sSenha In {"errada", "123"}
                    Ctl(Of TextBox)(frm, "txtSenha").Text = sSenha
                    Chamar(frm, "btnInserir_Click")
                Next
            End Using
            Assert.Equal(1, Valor("select count(*) from JOGO where DSC_RELATORIO_ASSISTENTE = 'Sem ocorrências.'"))

            Using frm As New frmProtestos
                Abrir(frm)
                Ctl(Of ComboBox)(frm, "cbbEquipe").SelectedValue = 2
                Ctl(Of TextBox)(frm, "txtLogin").Text = "d'avila"
                Ctl(Of TextBox)(frm, "txtProtesto").Text = "Placar não conferido."
                For Each sSenha In {"errada", "123"}
                    Ctl(Of TextBox)(frm, "txtSenha").Text = sSenha
                    Chamar(frm, "btnInserir_Click")
                Next
            End Using
            Assert.Equal(1, Valor("select count(*) from PROTESTO_JOGO where COD_JOGO = 1 and COD_TIME = 2"))
            ' Checks that none of the collected texts contains "não encontrado" across both forms.
            Assert.DoesNotContain(tela.Textos, Function(s) s.Contains("não encontrado"))
        End Using
    End Sub

    <Fact>
    Public Sub AlteracaoCapitao_SemOutroAtletaOCapitaoFica()
        CriarJogo(1)
        ' Two athletes per team and no starters; disqualifying team 1's non-captain leaves no
        ' other candidate.
        Escalar(0, 1)
        Executar("update ESCALACAO_JOGO set IND_DESQUALIFICADO = 1 where COD_TIME = 1 and IND_CAPITAO = 0")
        Using tela As New Tela, frm As New frmAlteracaoCapitao("CASA", 1, Nothing)
            Abrir(frm)
            Assert.Equal(0, Ctl(Of ListBox)(frm, "lbCap").Items.Count)
            ' Saving with nothing selected throws, and the captain stays as it was.
            Assert.ThrowsAny(Of Exception)(Sub() Chamar(frm, "btnSalvar_Click"))
        End Using
        Assert.Equal(1, Valor("select count(*) from ESCALACAO_JOGO where COD_TIME = 1 and IND_CAPITAO = 1"))
    End Sub

    <Fact>
    Public Sub FimJogo_HorariosDigitadosFicamVisiveis()
        CriarJogo(5)
        Using tela As New Tela, frm As New frmFimJogo(Nothing, Nothing)
            Abrir(frm)
            ' Modality 5 with no line-up; the typed start time must use the normal window text
            ' color.
            Assert.Equal(System.Drawing.SystemColors.WindowText, Ctl(Of MaskedTextBox)(frm, "txtHrInicio1").ForeColor)
        End Using
    End Sub

End Class
