' Exercises login, game download, offline login, export, backup, import, update and Form1 against
' a running web service, driving the real forms and reading the texts of the message boxes they
' raise. Dialogos is the shared harness: a UI timer inspects the newest modal form on each tick
' and answers or closes it while the action runs, returning what it saw. Entrar resets the global
' __Parametros and walks frmAcesso; Baixar needs a prior online login and stores game databases
' that later offline logins and exports open, so tests call Baixar before Entrar with that game.
' The constructor adjusts process-wide settings before any form runs.
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports CalroLix
Imports GALRANIA.Tools
Imports Xunit

''' <summary>
''' Login, federation choice, password change, download and offline login; export, backup and
''' update; Form1. Against the federation stand-in that .ci/run starts on 127.0.0.1:8090
''' (made-up logins of its seed.sql). Needs DISPLAY.
''' </summary>
Public Class OnlineTests

    ''' <summary>
    ''' Derived from the current year and day, so it changes daily; passed as the first argument of
    ''' every direct web service call in this class.
    ''' </summary>
    Private ReadOnly sId As String = ((Date.Now.Year - 356) + Date.Now.Day * 5 - 150) * 115 & "__pkey"

    ''' <summary>As MGlobal.Main: web service replies must not wait for this (UI) thread.</summary>
    Public Sub New()
        ' Clearing the current context keeps asynchronous web service completions from being
        ' posted back to this thread, which is busy running the test.
        WindowsFormsSynchronizationContext.AutoInstall = False
        Threading.SynchronizationContext.SetSynchronizationContext(Nothing)
        ' The program's folder ends in a separator (it builds BaseDirectory & "Bancos\..."); Mono's test host's does not.
        Dim oSetup As AppDomainSetup = GetType(AppDomain).GetProperty("SetupInformationNoCopy", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(AppDomain.CurrentDomain)
        If oSetup IsNot Nothing AndAlso Not oSetup.ApplicationBase.EndsWith("/") Then oSetup.ApplicationBase &= "/"
        ' Mono's System.Web (used by the wsgrey client, 004) swaps in its web config system, where the client
        ' endpoints are not found: the program's own (the host's config file) is put back.
        Dim tCfg As Type = Type.GetType("System.Configuration.ConfigurationManager, System.Configuration, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")
        ' The active configuration system sits in a private static field; only when it is not the
        ' client one is a new ClientConfigurationSystem built with its non-public constructor and
        ' installed.
        Dim oSistema = tCfg.GetField("configSystem", BindingFlags.NonPublic Or BindingFlags.Static)?.GetValue(Nothing)
        If oSistema IsNot Nothing AndAlso oSistema.GetType.Name <> "ClientConfigurationSystem" Then
            tCfg.GetMethod("ChangeConfigurationSystem", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {Activator.CreateInstance(tCfg.Assembly.GetType("System.Configuration.ClientConfigurationSystem"), True)})
        End If
    End Sub

    ''' <summary>
    ''' Runs acao while a UI timer answers the dialogs it opens: a message box gets Yes (or No) and its
    ''' text is kept; the federation choice picks index iFederacao; other dialogs are closed, their
    ''' name kept (the main menu's with the game and federation it was opened for).
    ''' </summary>
    Private Function Dialogos(ByVal acao As Action, Optional ByVal bSim As Boolean = True, Optional ByVal iFederacao As Integer = 1) As List(Of String)
        ' lst keeps, in order, message texts and form names; oVistos holds forms already handled,
        ' so a dialog still open on the next tick is not answered twice.
        Dim lst As New List(Of String)
        Dim oVistos As New HashSet(Of Form)
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               ' Only the last modal form is handled: nested dialogs stack, and
                               ' the newest is the one blocking the action.
                               Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal)
                               If f Is Nothing OrElse Not oVistos.Add(f) Then Return
                               ' Message boxes are recognized by a private msgbox_text field
                               ' rather than by class; setting DialogResult closes the modal form.
                               Dim fi = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                               If fi IsNot Nothing Then
                                   lst.Add(CStr(fi.GetValue(f)))
                                   f.DialogResult = If(bSim, DialogResult.Yes, DialogResult.No)
                               ElseIf TypeOf f Is frmFederacaoAcesso Then
                                   lst.Add(f.Name)
                                   CType(f, frmFederacaoAcesso).cmbFederacao.SelectedIndex = iFederacao
                                   f.BeginInvoke(Sub() CType(f, frmFederacaoAcesso).btnSalvar.PerformClick())
                               ElseIf TypeOf f IsNot frmExportarDados Then
                                   lst.Add(f.Name & If(TypeOf f Is frmPrincipalSistema, " " & __Parametros.CodFederacao & "/" & __Parametros.CodJogo, ""))
                                   f.BeginInvoke(Sub() f.Close())
                               End If
                           End Sub
        t.Start()
        Try
            acao()
        Finally
            ' Disposed even if acao throws, so the timer cannot keep answering dialogs in later
            ' tests.
            t.Dispose()
        End Try
        Return lst
    End Function

    ''' <summary>The login screen of a fresh start: INTERNET, or JOGO on the downloaded game iJogo.</summary>
    Private Function Entrar(ByVal sUsuario As String, ByVal sSenha As String, Optional ByVal iJogo As Integer = 0, Optional ByVal iFederacao As Integer = 1) As List(Of String)
        ' A new csParametros drops the previous login's user, federation and game, as on a fresh
        ' start.
        __Parametros = New csParametros
        Using frm As New frmAcesso
            Dialogos(Sub() frm.Show())
            ' With a game number, JOGO lists downloaded games; the row whose first bound column
            ' equals iJogo is selected and BtProximo pressed. First throws if the game is not
            ' listed.
            frm.cmbBanco.SelectedItem = If(iJogo = 0, "INTERNET", "JOGO")
            If iJogo <> 0 Then
                Dim dgv As DataGridView = C(frm, "dgvJogo")
                dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(CType(r.DataBoundItem, DataRowView)(0)) = iJogo).Selected = True
                CType(C(frm, "BtProximo"), Button).PerformClick()
            End If
            CType(C(frm, "txtLogin"), TextBox).Text = sUsuario
            CType(C(frm, "txtSenha"), TextBox).Text = sSenha
            ' Only dialogs raised by the access click are returned; those from showing the form
            ' are dropped.
            Return Dialogos(Sub() CType(C(frm, "btnAcesso"), Button).PerformClick(), iFederacao:=iFederacao)
        End Using
    End Function

    ''' <summary>JOGOS PARA DOWNLOAD of the user logged in: downloads game iJogo into Bancos\.</summary>
    Private Function Baixar(ByVal iJogo As Integer) As List(Of String)
        Using frm As New frmListarJogos
            Dialogos(Sub() frm.Show())
            Dim dgv As DataGridView = C(frm, "dgvJogos")
            ' Column 6 of the bound row holds the game code compared here.
            dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(CType(r.DataBoundItem, DataRowView)(6)) = iJogo).Selected = True
            Return Dialogos(Sub() CType(C(frm, "btnCarregarJogo"), Button).PerformClick())
        End Using
    End Function

    Private Function Banco(ByVal iJogo As Integer) As String
        ' Bancos\Jogo_N.db under the program folder, where the download of game N is expected.
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Bancos", "Jogo_" & iJogo & ".db")
    End Function

    <Fact>
    Public Sub LoginInternetAceitaOficialERecusaSenhaErradaEBloqueado()
        ' "1/0": federation 1 and no game, since the login is online.
        Assert.Contains("frmPrincipalSistema 1/0", Entrar("arbitro", "arbitro123"))
        Assert.True(__Parametros.IndInternet)
        Assert.Equal(1, __Parametros.CodOficial)
        Assert.Contains(Entrar("arbitro", "errada"), Function(s) s.Contains("senha foram informados incorretamente"))
        Dim lst = Entrar("bloqueado", "bloqueado123")
        Assert.Contains(lst, Function(s) s.StartsWith("Usuário bloqueado!"))
        Assert.DoesNotContain(lst, Function(s) s.StartsWith("frmPrincipalSistema"))
    End Sub

    <Fact>
    Public Sub LoginEmDuasFederacoesEscolheAFederacao()
        Dim lst = Entrar("paulo.duarte", "paulo123", iFederacao:=1)
        Assert.Equal({"frmFederacaoAcesso", "frmPrincipalSistema 2/0"}, lst)
    End Sub

    <Fact>
    Public Sub SenhaExpiradaAbreAlteracaoQueTrocaASenha()
        ' The expiry message comes first, then the change form opens instead of the main menu.
        Assert.Equal({"Sua senha está expirada! Por favor, altere-a e logue novamente.", "frmAlteraSenha"}, Entrar("expirado", "expirado123"))
        Assert.Equal("expirado", __Parametros.NomAcesso)
        Dim frm As New frmAlteraSenha
        Assert.NotEqual("OK", frm.AlteraSenha("errada", "nova123"))
        Assert.Equal("OK", frm.AlteraSenha("expirado123", "nova123"))
        Assert.Contains("frmPrincipalSistema 1/0", Entrar("expirado", "nova123"))
        ' Restores the first password so later logins with "expirado123" still work.
        Assert.Equal("OK", frm.AlteraSenha("nova123", "expirado123"))
    End Sub

    ''' <summary>Two games downloaded and opened offline; the password changed offline; another official refused.</summary>
    <Fact>
    Public Sub BaixaDoisJogosEEntraNoJogoSemInternet()
        Entrar("arbitro", "arbitro123")
        Assert.Equal({"Download Terminado!"}, Baixar(5))
        Assert.Equal({"Download Terminado!"}, Baixar(6))
        Assert.True(File.Exists(Banco(5)) And File.Exists(Banco(6)))
        Dim ds As New DataSet
        ' Bancos.xml in the program folder registers downloaded games; game 6 appears once.
        ds.ReadXml(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Bancos.xml"))
        Assert.Equal(1, ds.Tables(0).Select("cod_jogo = 6").Length)

        ' Offline logins on game 6 refuse a wrong password and the blocked user; the official gets
        ' "1/6" with IndInternet False, also after changing the password offline.
        Assert.Contains(Entrar("arbitro", "errada", 6), Function(s) s.StartsWith("Usuário e/ou Senha incorreto"))
        Assert.Contains("Usuário bloqueado! Motivo: Cadastro de árbitra em revisão pela federação.", Entrar("bloqueado", "bloqueado123", 6))
        Assert.Contains("frmPrincipalSistema 1/6", Entrar("arbitro", "arbitro123", 6))
        Assert.False(__Parametros.IndInternet)
        Assert.Equal("OK", New frmAlteraSenha().AlteraSenha("arbitro123", "outra123"))
        Assert.Contains("frmPrincipalSistema 1/6", Entrar("arbitro", "outra123", 6))

        ' Another official, taking federation index 0, is refused game 5, already downloaded.
        Entrar("paulo.duarte", "paulo123", iFederacao:=0)
        Assert.Contains(Baixar(5), Function(s) s.StartsWith("Esse jogo já foi baixado pelo oficial CARLOS"))
    End Sub

    ''' <summary>EXPORTAR JOGO: refused unfinished, sent once (data, PDFs, mail), refused when sent.</summary>
    <Fact>
    Public Sub ExportaJogoFinalizadoUmaVez()
        Entrar("arbitro", "arbitro123")
        Baixar(2)
        Entrar("arbitro", "arbitro123", 2)
        ' Each call shows a new export form modally inside Dialogos and returns the messages it
        ' raised.
        Dim Exportar = Function() Dialogos(Sub() Call New frmExportarDados().ShowDialog())
        Assert.Contains(Exportar(), Function(s) s.StartsWith("Jogo não finalizado"))
        ' The game is marked finished in its database and the summary flagged validated, so the
        ' second export goes through.
        Dim cJogo As New GALRANIA.Dados.csJogo
        cJogo.GetDetail(2)
        cJogo.DATTERMINO = Date.Now
        cJogo.Submit()
        __Parametros.SumulaValidada = True
        Assert.Contains("Dados exportados com sucesso!", Exportar())
        cJogo.GetDetail(2)
        ' DATUPLOAD is set by the export, and the third attempt is refused.
        Assert.NotEqual(Date.MinValue, cJogo.DATUPLOAD)
        Assert.Contains("Jogo já exportado.", Exportar())
        Dim ws As New ConexaoSqlServer.wsConexaoMMSoapClient
        ' The service is queried directly to confirm the upload date and the stored PDF.
        Assert.False(IsDBNull(ws.ConsulteQuery(sId, "select dat_upload from jogo where cod_jogo = 2").Rows(0)(0)))
        Assert.True(ws.RetornaTamanhoPath(sId, "Sumulas\Sumula_Jogo_2_F1.pdf") > 0)
    End Sub

    ''' <summary>GERENCIAMENTO as official: backup sent; a second one only if confirmed.</summary>
    <Fact>
    Public Sub BackupDoJogoNaoEEnviadoDuasVezesSemConfirmacao()
        Entrar("arbitro", "arbitro123")
        Baixar(3)
        Using frm As New frmGerenciaJogo(Nothing, "OFICIAL")
            Dialogos(Sub() frm.Show())
            Dim dgv As DataGridView = C(frm, "dgvJogo")
            dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(CType(r.DataBoundItem, DataRowView)(0)) = 3).Selected = True
            frm.txtMotivo.Text = "teste"
            Assert.Contains("O backup foi feito com sucesso.", Dialogos(Sub() CType(C(frm, "btnUploadJogo"), Button).PerformClick()))
            frm.txtMotivo.Text = "de novo"
            ' With bSim False the second-backup question is answered No, and it is the only
            ' message seen.
            Assert.Equal({"Já foi feito um backup deste jogo. Tem certeza que deseja fazer outro?"}, Dialogos(Sub() CType(C(frm, "btnUploadJogo"), Button).PerformClick(), False))
        End Using
        ' The service confirms game 3's backup was stored.
        Assert.True(New ConexaoSqlServer.wsConexaoMMSoapClient().ExisteBackup(sId, 3))
    End Sub

    ''' <summary>GERENCIAMENTO as administrator: an exported game file cut short is refused on import.</summary>
    <Fact>
    Public Sub ImportacaoDeArquivoIncompletoFalha()
        Dim sArquivo As String = Path.Combine(Path.GetTempPath(), "Sumula_4.esumula")
        ' New Byte(99) writes 100 zero bytes, far too short for a complete exported game.
        File.WriteAllBytes(sArquivo, New Byte(99) {})
        Using frm As New frmGerenciaJogo(Nothing, "ADMINISTRADOR")
            Dim ofd As OpenFileDialog = C(frm, "ofdImportar")
            ofd.FileName = sArquivo
            ' OnFileOk is invoked as if the user confirmed the file, which runs the form's import
            ' without showing the dialog.
            Assert.Equal({"Erro ao importar os jogos."}, Dialogos(Sub() GetType(FileDialog).GetMethod("OnFileOk", Flags).Invoke(ofd, {New System.ComponentModel.CancelEventArgs})))
        End Using
        ' Removes game 4's database in case the failed import left one behind.
        File.Delete(Banco(4))
    End Sub

    ''' <summary>The update zip comes down in pieces; the updater refuses an entry that leaves its folder.</summary>
    <Fact>
    Public Sub AtualizacaoBaixaOZipEORecusaEntradaForaDaPasta()
        Dim sZip As String = Path.Combine(Path.GetTempPath(), "CalroLixTests_fora.zip")
        File.Delete(sZip)
        Using z = IO.Compression.ZipFile.Open(sZip, IO.Compression.ZipArchiveMode.Create)
            ' "../fora.txt" points outside the extraction folder; 200000 characters give the
            ' download size to compare byte for byte.
            Using w As New StreamWriter(z.CreateEntry("../fora.txt").Open())
                w.Write(New String("x"c, 200000))
            End Using
        End Using
        Dim ws As New ConexaoSqlServer.wsConexaoMMSoapClient
        ' Stored on the service under the same path DownloadZIP is then asked for.
        ws.WriteFile(sId, "CalroLix\CalroLix_9.9.9.9.zip", File.ReadAllBytes(sZip), False)
        Dim sBaixado As String = sZip & ".baixado"
        Using frm As New frmAtualizaVersao("9.9.9.9", Nothing)
            GetType(frmAtualizaVersao).GetMethod("DownloadZIP", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {"CalroLix\CalroLix_9.9.9.9.zip", sBaixado})
        End Using
        ' The downloaded file must equal the uploaded zip exactly.
        Assert.Equal(File.ReadAllBytes(sZip), File.ReadAllBytes(sBaixado))

        Dim sRaiz As String = AppDomain.CurrentDomain.BaseDirectory
        ' Walks up from the program folder until one containing AtualizaCalroLix is found, then
        ' loads the updater's built executable from it.
        While Not Directory.Exists(Path.Combine(sRaiz, "AtualizaCalroLix"))
            sRaiz = Path.GetDirectoryName(sRaiz.TrimEnd("/"c, "\"c))
        End While
        Dim tAtualiza As Type = Assembly.LoadFrom(Path.Combine(sRaiz, "AtualizaCalroLix", "bin", "Debug", "net48", "AtualizaCalroLix.exe")).GetType("AtualizaCalroLix.frmAtualiza")
        ' Reflection wraps the updater's exception in TargetInvocationException, so its message is
        ' read from InnerException.
        Dim ex = Assert.Throws(Of TargetInvocationException)(Sub() tAtualiza.GetMethod("ExtraiZIP", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Activator.CreateInstance(tAtualiza), {sBaixado}))
        Assert.Contains("Entrada inválida", ex.InnerException.Message)
    End Sub

    ''' <summary>Once the updater is started, the exit it asks for closes the download window with no abort prompt.</summary>
    <Fact>
    Public Sub AtualizacaoIniciadaFechaSemPerguntarSeAborta()
        Using frm As New frmAtualizaVersao("9.9.9.9", Nothing)
            ' ApplicationExitCall is the close reason Application.Exit produces; the handler,
            ' called directly, must neither prompt nor cancel.
            Dim e As New FormClosingEventArgs(CloseReason.ApplicationExitCall, False)
            Assert.Empty(Dialogos(Sub() GetType(frmAtualizaVersao).GetMethod("frmExportarDados_FormClosing", Flags).Invoke(frm, {frm, e}), False))
            Assert.False(e.Cancel)
        End Using
    End Sub

    ''' <summary>Form1 ("Teste SQL LITE", opened by nothing) lists, adds and deletes *PREF* affiliates of a game database.</summary>
    <Fact>
    Public Sub Form1ListaIncluiEExcluiFiliadosNoBancoDoJogo()
        GameDb.Criar()
        ' Two statements in one command; only the PREFEITURA affiliate is listed at first.
        Executar("INSERT INTO FEDERACAO (COD_FEDERACAO, NOM_RAZAO_SOCIAL, NOM_FANTASIA) VALUES (1, 'FEDERAÇÃO TESTE', 'FT'); " &
                 "INSERT INTO FILIADO (COD_FILIADO, NOM_RAZAO_SOCIAL, COD_FEDERACAO) VALUES (1, 'PREFEITURA DE AURORA', 1), (2, 'CLUBE BOA VISTA', 1)")
        Using frm As New Form1
            frm.Show()
            Assert.Equal({"PREFEITURA DE AURORA"}, frm.lvRegistros.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
            frm.btnNovo.PerformClick()
            frm.txtRazaoSocial.Text = "PREFEITURA DE CYRERO"
            frm.btnSalvar.PerformClick()
            Assert.Equal(2, frm.lvRegistros.Items.Count)
            ' The first item is deleted, Dialogos answering Yes to any confirmation, leaving only
            ' the new one.
            frm.lvRegistros.Items(0).Selected = True
            Dialogos(Sub() frm.btnDeletar.PerformClick())
            Assert.Equal({"PREFEITURA DE CYRERO"}, frm.lvRegistros.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
        End Using
    End Sub

End Class
