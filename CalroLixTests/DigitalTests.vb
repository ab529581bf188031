Imports System.IO
Imports System.Windows.Forms
Imports CalroLix
Imports GALRANIA
Imports GALRANIA.Tools
Imports Xunit

''' <summary>
''' Fingerprints through the forms' own code and the DPUruNet stand-in: the finger on the reader is the
''' file named by CALROLIX_DEDO (empty: no finger). Message boxes and the main menu are closed as they open.
''' Needs DISPLAY; the online test needs the federation stand-in on 127.0.0.1:8090 (.ci/run).
''' </summary>
Public Class DigitalTests
    Implements IDisposable

    Private ReadOnly sLeitor As String = Path.GetTempFileName()
    Private oFechar As Timer
    Private ReadOnly lsFechadas As New List(Of String)
    Private ReadOnly cEnc As New Security
    Private oSistemaAnterior As Object

    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        Environment.SetEnvironmentVariable("CALROLIX_DEDO", sLeitor)
        __Parametros = New csParametros
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If oFechar IsNot Nothing Then oFechar.Stop()
        If oSistemaAnterior IsNot Nothing Then GetType(Configuration.ConfigurationManager).GetField("configSystem", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, oSistemaAnterior)
        Environment.SetEnvironmentVariable("CALROLIX_DEDO", Nothing)
        File.Delete(sLeitor)
    End Sub

    ''' <summary>Places a finger on the reader (Nothing: lifts it).</summary>
    Private Sub Dedo(ByVal aDedo As Byte())
        File.WriteAllBytes(sLeitor, If(aDedo, New Byte() {}))
    End Sub

    Private Shared Function NovoDedo() As Byte()
        Dim a(399) As Byte
        Call New Random().NextBytes(a)
        Return a
    End Function

    ''' <summary>On the test's thread: no synchronization context (the web service replies must not wait for this
    ''' thread), and a timer that answers OK to the modal windows (message boxes, the main menu) as they open.</summary>
    Private Sub Preparar()
        If oFechar IsNot Nothing Then Return
        WindowsFormsSynchronizationContext.AutoInstall = False
        Threading.SynchronizationContext.SetSynchronizationContext(Nothing)
        oFechar = New Timer With {.Interval = 100}
        AddHandler oFechar.Tick, Sub()
                                     For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                         lsFechadas.Add(f.GetType().Name)
                                         f.DialogResult = DialogResult.OK
                                     Next
                                 End Sub
        oFechar.Start()
    End Sub

    ''' <summary>Runs the message loop until bPronto or iMs; answers bPronto.</summary>
    Private Function Ate(ByVal bPronto As Func(Of Boolean), Optional ByVal iMs As Integer = 20000) As Boolean
        Preparar()
        Dim tFim As Date = Now.AddMilliseconds(iMs)
        While Not bPronto() AndAlso Now < tFim
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return bPronto()
    End Function

    ''' <summary>frmInsereDigital: login, then left and right index (four captures each), then Cadastrar.</summary>
    Private Sub Cadastrar(ByVal sLocal As String, ByVal sLogin As String, ByVal sSenha As String, ByVal aEsq As Byte(), ByVal aDir As Byte(),
                          Optional ByVal bParaNaTerceira As Boolean = False)
        Preparar()
        Using frm As New frmInsereDigital(sLocal)
            frm.Show()
            frm.txtLogin.Text = sLogin
            frm.txtSenha.Text = sSenha
            Dedo(aEsq)
            frm.ckbLeftIndex.Checked = True
            If bParaNaTerceira Then
                ' Lifted after three captures: the finger is not enrolled until a fourth good one.
                Assert.True(Ate(Function() frm.pbPrint3.Image IsNot Nothing))
                Dedo(Nothing)
                Assert.False(Ate(Function() frm.ckbLeftIndex.Checked, 1500))
                Dedo(aEsq)
            End If
            Assert.True(Ate(Function() frm.ckbLeftIndex.Checked))
            Dedo(aDir)
            frm.ckbRightIndex.Checked = True
            Assert.True(Ate(Function() frm.ckbRightIndex.Checked))
            Dedo(Nothing)
            frm.btnSubmit.PerformClick()
        End Using
    End Sub

    ''' <summary>Mono's System.Web (the wsgrey client of other tests) puts its own configuration system in place, which has
    ''' no WCF endpoints: the program's clients read this assembly's config through a client one until Dispose.</summary>
    Private Sub ConfiguracaoDoTeste()
        Dim fSistema As Reflection.FieldInfo = GetType(Configuration.ConfigurationManager).GetField("configSystem", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        Dim tCliente As Type = GetType(Configuration.ConfigurationManager).Assembly.GetType("System.Configuration.ClientConfigurationSystem")
        If fSistema Is Nothing OrElse tCliente Is Nothing OrElse tCliente.IsInstanceOfType(fSistema.GetValue(Nothing)) Then Return
        oSistemaAnterior = fSistema.GetValue(Nothing)
        fSistema.SetValue(Nothing, Activator.CreateInstance(tCliente, True))
    End Sub

    Private Shared Function Controle(Of T As Control)(ByVal frm As Form, ByVal sNome As String) As T
        Return DirectCast(frm.Controls.Find(sNome, True)(0), T)
    End Function

    ''' <summary>A game database: game 1 (federation 1, basketball) of teams 5 (club 1) and 6, the official arbitro on it and
    ''' the coaches tecnico1 / tecnico2 (club 1, TÉCNICO on game 1); password "senha123" for all.</summary>
    Private Sub Jogo()
        GameDb.Criar()
        __Parametros.CodJogo = 1 : __Parametros.CodFederacao = 1 : __Parametros.CodModalidade = 1 : __Parametros.IndInternet = False
        Executar("INSERT INTO JOGO (COD_JOGO, COD_EQUIPE_A, COD_EQUIPE_B, COD_FEDERACAO, COD_VERSAO) VALUES (1, 5, 6, 1, '2.0.3.0')")
        Executar("INSERT INTO TIME (COD_TIME, NOM_TIME, COD_FILIADO) VALUES (5, 'AURORA', 1), (6, 'BOA VISTA', 2)")
        Executar("INSERT INTO ESCALA_ARBITRAGEM (COD_ESCALA_ARBITRAGEM, COD_JOGO) VALUES (1, 1)")
        Executar("INSERT INTO ESCALA_OFICIAL (COD_OFICIAL, COD_ESCALA_ARBITRAGEM, COD_FUNCAO_OFICIAL) VALUES (1, 1, 1)")
        Executar("INSERT INTO PROFISSIONAL_FILIADO (COD_PROFISSIONAL_FILIADO, COD_FILIADO, NOM_PROFISSIONAL_FILIADO) VALUES (51, 1, 'T1'), (52, 1, 'T2')")
        Executar("INSERT INTO ESCALACAO_PROFISSIONAL (COD_JOGO, COD_PROFISSIONAL_FILIADO, COD_FUNCAO_TECNICA, COD_TIME) VALUES (1, 51, 1, 5), (1, 52, 1, 5)")
        For Each u In {New Object() {1, "arbitro", 1, DBNull.Value, DBNull.Value}, New Object() {2, "tecnico1", DBNull.Value, 1, 51}, New Object() {3, "tecnico2", DBNull.Value, 1, 52}}
            Executar("INSERT INTO USUARIO (COD_USUARIO, NOM_USUARIO, NOM_ACESSO, DSC_SENHA, COD_FEDERACAO, COD_OFICIAL, COD_FILIADO, COD_PROFISSIONAL_FILIADO," &
                     " IND_BLOQUEIO, IND_ADMINISTRADOR, DAT_EXPIRACAO_SENHA, DAT_ALTERA_SENHA) VALUES (@p0, @p1, @p1, @p2, 1, @p3, @p4, @p5, 0, 0, @p6, @p6)",
                     u(0), u(1), cEnc.EncryptString("senha123"), u(2), u(3), u(4), Now.AddDays(30))
        Next
    End Sub

    <Fact>
    Public Sub OficialCadastraDedosNaInternetEEntraPeloDedo()
        Dim aEsq As Byte() = NovoDedo(), aDir As Byte() = NovoDedo()
        __Parametros.IndInternet = True
        ConfiguracaoDoTeste()
        Cadastrar("Internet", "arbitro", "arbitro123", aEsq, aDir)
        Using frm As New frmAcesso
            frm.Show()
            frm.cmbBanco.SelectedIndex = frm.cmbBanco.Items.IndexOf("INTERNET")
            Dedo(NovoDedo())
            Assert.True(Ate(Function() frm.lblInfo.Text = "Não Identificado"))
            Dedo(Nothing)
            Dedo(aDir)
            Assert.True(Ate(Function() lsFechadas.Contains("frmPrincipalSistema")))
            Dedo(Nothing)
        End Using
        Assert.Equal("arbitro", __Parametros.NomAcesso)
        Assert.Equal(1, CInt(__Parametros.CodOficial))
    End Sub

    <Fact>
    Public Sub DedoCadastradoNoJogoEntraNoJogo()
        Dim aEsq As Byte() = NovoDedo(), aDir As Byte() = NovoDedo()
        Jogo()
        Cadastrar("Jogo", "arbitro", "senha123", aEsq, aDir, bParaNaTerceira:=True)
        Dim sBase As String = Bancos()
        Try
            Using frm As New frmAcesso
                AcessoAoJogo(frm)
                Dedo(aDir)
                Assert.True(Ate(Function() lsFechadas.Contains("frmPrincipalSistema")))
                Dedo(Nothing)
            End Using
            Assert.Equal("arbitro", __Parametros.NomAcesso)
            Assert.Equal(1, CInt(__Parametros.CodJogo))
        Finally
            File.Delete(sBase & "Bancos.xml")
            File.Delete(sBase & "Bancos/Jogo_1.db")
        End Try
    End Sub

    ''' <summary>Bancos.xml and Bancos\Jogo_1.db where the program looks for them (its base folder and a plain "&"), as a download
    ''' leaves them; answers the base folder.</summary>
    Private Function Bancos() As String
        Dim sBase As String = AppDomain.CurrentDomain.BaseDirectory
        Directory.CreateDirectory(sBase & "Bancos")
        File.Copy(Properties.ConnectionProperties.ServerName, sBase & "Bancos/Jogo_1.db", True)
        Dim ds As New DataSet("bancos")
        ds.Tables.Add("jogo").Columns.Add("cod_jogo", GetType(Long))
        ds.Tables(0).Columns.Add("data", GetType(Date))
        ds.Tables(0).Columns.Add("detalhe", GetType(String))
        ds.Tables(0).Rows.Add(1, Now, "AURORA x BOA VISTA")
        ds.WriteXml(sBase & "Bancos.xml", XmlWriteMode.WriteSchema)
        Return sBase
    End Function

    ''' <summary>frmAcesso on JOGO, game 1 chosen: its fingers are loaded and the reader waits.</summary>
    Private Sub AcessoAoJogo(ByVal frm As frmAcesso)
        frm.Show()
        frm.cmbBanco.SelectedIndex = frm.cmbBanco.Items.IndexOf("JOGO")
        Assert.True(Ate(Function() Controle(Of DataGridView)(frm, "dgvJogo").Rows.Count = 1))
        Controle(Of DataGridView)(frm, "dgvJogo").Rows(0).Selected = True
        Controle(Of Button)(frm, "BtProximo").PerformClick()
    End Sub

    <Fact>
    Public Sub DedoSemUsuarioNoJogoMostraOErro()
        Dim aEsq As Byte() = NovoDedo()
        Jogo()
        Cadastrar("Jogo", "arbitro", "senha123", aEsq, NovoDedo())
        Dim sBase As String = Bancos()
        Try
            Using frm As New frmAcesso
                AcessoAoJogo(frm)
                ' The user leaves the game's database after the fingers were loaded: the login by finger fails.
                Executar("DELETE FROM USUARIO WHERE NOM_ACESSO = 'arbitro'")
                lsFechadas.Clear()
                Dedo(aEsq)
                Assert.True(Ate(Function() lsFechadas.Contains("MessageBoxForm"), 8000))
                Dedo(Nothing)
            End Using
        Finally
            File.Delete(sBase & "Bancos.xml")
            File.Delete(sBase & "Bancos/Jogo_1.db")
        End Try
    End Sub

    <Fact>
    Public Sub TecnicoValidaPreSumulaPeloDedo()
        Dim aEsq As Byte() = NovoDedo(), aDir As Byte() = NovoDedo()
        Jogo()
        Cadastrar("Jogo", "tecnico1", "senha123", aEsq, aDir)
        Dim frm As New frmValidarPreSumula(5)
        frm.Show()
        Dedo(NovoDedo())
        Ate(Function() False, 1500)
        Dedo(Nothing)
        Dim oJogo As New Dados.csJogo
        oJogo.GetDetail(1)
        Assert.Equal(0, oJogo.CODUSUARIOVALIDACAOEQUIPEA)
        Dedo(aDir)
        Assert.True(Ate(Function() frm.IsDisposed))
        Dedo(Nothing)
        oJogo.LimpaVar()
        oJogo.GetDetail(1)
        Assert.Equal(2, oJogo.CODUSUARIOVALIDACAOEQUIPEA)
    End Sub

    <Fact>
    Public Sub DoisDedosValidamPreSumulaDeVolei()
        Dim aTec1 As Byte() = NovoDedo(), aTec2 As Byte() = NovoDedo()
        Jogo()
        Cadastrar("Jogo", "tecnico1", "senha123", aTec1, NovoDedo())
        Cadastrar("Jogo", "tecnico2", "senha123", NovoDedo(), aTec2)
        Dim frm As New frmValidarPreSumulaVolei(5)
        frm.Show()
        Dedo(aTec1)
        Assert.True(Ate(Function() Controle(Of TextBox)(frm, "txtLogin").Text = "tecnico1"))
        Dedo(Nothing)
        Ate(Function() False, 600)
        Dedo(aTec2)
        Assert.True(Ate(Function() frm.IsDisposed))
        Dedo(Nothing)
        Dim oJogo As New Dados.csJogo
        oJogo.GetDetail(1)
        Assert.Equal(2, oJogo.CODUSUARIOVALIDACAOEQUIPEA)
    End Sub

End Class
