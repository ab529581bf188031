' Tests the shared system services: system parameters stored encrypted, access permission lookup
' by user and routine flags, logging decisions, and mail sending. The helpers write and read the
' SQLite database directly, binding values as @p0, @p1 and so on in argument order. Routine names
' are stored as the encrypted uppercase name, so the helpers encrypt with the same Security class
' to find or create them. The mail tests run against a local SmtpReceptor and check the captured
' messages.
Imports System.Data.SQLite
Imports System.IO
Imports GALRANIA
Imports GALRANIA.Tools
Imports Xunit

' MSistema and DBAccess read the shared ConnectionProperties.ServerName: test classes must not run side by side.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class SistemaTests

    ''' <summary>
    ''' This is the same encryption the code under test uses for names and parameter values, so the
    ''' encrypted strings can be compared directly.
    ''' </summary>
    Private ReadOnly cEnc As New Security

    Private Shared Function Linha(ByVal sSql As String, ByVal ParamArray valores() As Object) As DataRow
        Using conn As New SQLiteConnection(Properties.ConnectionProperties.BuildStringConn())
            Dim cmd As New SQLiteCommand(sSql, conn)
            For i As Integer = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            Dim tb As New DataTable
            Call New SQLiteDataAdapter(cmd).Fill(tb)
            Return tb.Rows.Cast(Of DataRow)().SingleOrDefault()
        End Using
    End Function

    Private Shared Function Usuario(ByVal sNome As String, ByVal bAdmin As Boolean, Optional ByVal bMonitora As Boolean = False) As Integer
        ' The INSERT and last_insert_rowid run in one batch, so the new key comes back as the
        ' batch's scalar result.
        Return CInt(Executar("INSERT INTO USUARIO (NOM_ACESSO, IND_ADMINISTRADOR, IND_MONITORA_ACESSO) VALUES (@p0, @p1, @p2); SELECT last_insert_rowid()", sNome, bAdmin, bMonitora))
    End Function

    ''' <summary>A routine with the flags processamento, consulta, cadastro, permissão interna, bloqueado.</summary>
    Private Function Rotina(ByVal sNome As String, ByVal sFlags As String) As Integer
        Return CInt(Executar("INSERT INTO ROTINA_SISTEMA (NOM_ROTINA_SISTEMA, IND_PROCESSAMENTO, IND_CONSULTA, IND_CADASTRO, IND_PERMISSAO_INTERNA, IND_BLOQUEADO, IND_MONITORA_TRANSACAO) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, 0); SELECT last_insert_rowid()",
                             cEnc.EncryptString(UCase(sNome)), sFlags.Contains("P"), sFlags.Contains("C"), sFlags.Contains("R"), sFlags.Contains("I"), sFlags.Contains("B")))
    End Function

    Private Shared Sub Permitir(ByVal iUsuario As Integer, ByVal iRotina As Integer, ByVal bInc As Boolean, ByVal bAlt As Boolean, ByVal bExc As Boolean)
        Executar("INSERT INTO PERMISSAO_ACESSO (COD_USUARIO, COD_ROTINA_SISTEMA, IND_INCLUSAO, IND_ALTERACAO, IND_EXCLUSAO) VALUES (@p0, @p1, @p2, @p3, @p4)", iUsuario, iRotina, bInc, bAlt, bExc)
    End Sub

    Private Function RotinaGravada(ByVal sNome As String) As DataRow
        ' The name is uppercased before encryption, as Rotina does, so mixed-case names find their
        ' row.
        Return Linha("SELECT * FROM ROTINA_SISTEMA WHERE NOM_ROTINA_SISTEMA = @p0", cEnc.EncryptString(UCase(sNome)))
    End Function

    <Fact>
    Public Sub ParametroCriadoComPadraoCifradoELido()
        GameDb.Criar()
        ' The first read creates the GERAL row with the default "30", stores it encrypted and
        ' marks it numeric.
        Assert.Equal("30", GetParSys("DIAS_SENHA", "127.0.0.1", , "30"))
        Dim dr As DataRow = Linha("SELECT * FROM PARAMETRO_SISTEMA WHERE NOM_PARAMETRO_SISTEMA = 'DIAS_SENHA' AND DSC_SISTEMA = 'GERAL'")
        Assert.Equal(cEnc.EncryptString("30"), dr("DSC_PARAMETRO_SISTEMA"))
        Assert.Equal({True, False, False}, {CBool(dr("IND_NUMERICO")), CBool(dr("IND_LOGICO")), CBool(dr("IND_LITERAL"))})
        ' Once the row exists, a different default is ignored and the stored "30" is returned.
        Assert.Equal("30", GetParSys("DIAS_SENHA", "127.0.0.1", , "99"))

        ' Another system name ("SUMULA") gets its own row. A non-numeric default is flagged
        ' literal instead of numeric.
        Assert.Equal("abc", GetParSys("DIAS_SENHA", "127.0.0.1", "SUMULA", "abc"))
        dr = Linha("SELECT * FROM PARAMETRO_SISTEMA WHERE DSC_SISTEMA = 'SUMULA'")
        Assert.Equal({False, True}, {CBool(dr("IND_NUMERICO")), CBool(dr("IND_LITERAL"))})
        Assert.Equal("abc", GetParSys("DIAS_SENHA", "127.0.0.1", "SUMULA"))
    End Sub

    <Fact>
    Public Sub PermissoesPorUsuario()
        GameDb.Criar()
        Dim iAdmin As Integer = Usuario("admin", True)
        Dim iUser As Integer = Usuario("oficial", False)
        Dim iSem As Integer = Usuario("novo", False)

        ' User 0 and a user with no row both count as not logged in.
        Assert.Equal(iPermissao.NotLoggedIn, GetPAcesso(0, "frmJogo", "Jogo", 1, iTipoAcesso.Consulta))
        Assert.Equal(iPermissao.NotLoggedIn, GetPAcesso(999, "frmJogo", "Jogo", 1, iTipoAcesso.Consulta))

        ' The administrator registers an unknown routine with the flags of the given type, dated by getdate().
        Assert.Equal(iPermissao.AdminOfSystem, GetPAcesso(iAdmin, "frmJogo", "Jogo", 1, iTipoAcesso.Consulta))
        Dim dr As DataRow = RotinaGravada("FRMJOGO")
        Assert.Equal({False, True, False, False}, {CBool(dr("IND_PROCESSAMENTO")), CBool(dr("IND_CONSULTA")), CBool(dr("IND_CADASTRO")), CBool(dr("IND_PERMISSAO_INTERNA"))})
        Assert.Equal("Jogo", dr("DSC_ROTINA"))
        ' DAT_CTR_INCLUSAO must fall within a minute of the test clock, which ties it to the
        ' current time.
        Assert.InRange(CDate(dr("DAT_CTR_INCLUSAO")), Now.AddMinutes(-1), Now.AddMinutes(1))
        Assert.Equal(iPermissao.AdminOfSystem, GetPAcesso(iAdmin, "frmJogo", "Jogo", 1, iTipoAcesso.Consulta))
        ' The second call finds the stored routine and does not insert it again.
        Assert.Equal(1, CInt(Linha("SELECT COUNT(*) AS N FROM ROTINA_SISTEMA")("N")))

        ' A permission row of each kind.
        Permitir(iUser, Rotina("frmProcessa", "P"), False, False, False)
        Permitir(iUser, Rotina("frmConsulta", "C"), False, False, False)
        Permitir(iUser, Rotina("frmInterna", "I"), False, False, False)
        Permitir(iUser, Rotina("frmNada", ""), False, False, False)
        Assert.Equal(iPermissao.Processamento, GetPAcesso(iUser, "frmProcessa", "", 1, iTipoAcesso.Processamento))
        ' The upper-case name still matches because names are uppercased before encryption.
        Assert.Equal(iPermissao.Consulta, GetPAcesso(iUser, "FRMCONSULTA", "", 1, iTipoAcesso.Consulta))
        Assert.Equal(iPermissao.PermissaoInterna, GetPAcesso(iUser, "frmInterna", "", 1, iTipoAcesso.PermissaoInterna))
        ' A permission row for a routine with no type flags still yields NotLoggedIn.
        Assert.Equal(iPermissao.NotLoggedIn, GetPAcesso(iUser, "frmNada", "", 1, iTipoAcesso.Consulta))

        ' Without a permission row: denied, and an unknown routine is registered for a later grant.
        Assert.Equal(iPermissao.Negado, GetPAcesso(iSem, "frmConsulta", "", 1, iTipoAcesso.Consulta))
        Assert.Equal(iPermissao.Negado, GetPAcesso(iSem, "frmNovo", "Novo ' form", 1, iTipoAcesso.Cadastro))
        dr = RotinaGravada("frmNovo")
        ' A registration call marks only IND_CADASTRO on the new routine and leaves it unblocked.
        Assert.Equal({False, False, True, False, False}, {CBool(dr("IND_PROCESSAMENTO")), CBool(dr("IND_CONSULTA")), CBool(dr("IND_CADASTRO")), CBool(dr("IND_PERMISSAO_INTERNA")), CBool(dr("IND_BLOQUEADO"))})
        Assert.Equal("Novo ' form", dr("DSC_ROTINA"))
    End Sub

    <Fact>
    Public Sub RotinaBloqueadaNegaExcetoCadastro()
        GameDb.Criar()
        Dim iUser As Integer = Usuario("oficial", False)
        ' Both routines are blocked; the second is a registration routine that allows inclusion.
        Permitir(iUser, Rotina("frmBloq", "PB"), False, False, False)
        Permitir(iUser, Rotina("frmCadBloq", "RB"), True, False, False)
        Assert.Equal(iPermissao.Negado, GetPAcesso(iUser, "frmBloq", "", 1, iTipoAcesso.Processamento))
        ' The blocked registration routine is not denied: with inclusion allowed it answers
        ' Processamento.
        Assert.Equal(iPermissao.Processamento, GetPAcesso(iUser, "frmCadBloq", "", 1, iTipoAcesso.Cadastro))
    End Sub

    ''' <summary>
    ''' Each combination of the inclusion, alteration and exclusion flags maps to its own permission
    ''' value, including all three off (listing only).
    ''' </summary>
    <Theory>
    <InlineData(True, True, True, iPermissao.C_AlterarIncluirExcluir)>
    <InlineData(True, True, False, iPermissao.C_AlterarIncluir)>
    <InlineData(True, False, False, iPermissao.C_Incluir)>
    <InlineData(False, False, False, iPermissao.C_Listar)>
    <InlineData(False, False, True, iPermissao.C_Excluir)>
    <InlineData(False, True, True, iPermissao.C_AlterarExcluir)>
    <InlineData(False, True, False, iPermissao.C_Alterar)>
    <InlineData(True, False, True, iPermissao.C_ExcluirIncluir)>
    Public Sub CadastroSegueInclusaoAlteracaoExclusao(ByVal bInc As Boolean, ByVal bAlt As Boolean, ByVal bExc As Boolean, ByVal esperado As iPermissao)
        GameDb.Criar()
        Dim iUser As Integer = Usuario("oficial", False)
        Permitir(iUser, Rotina("frmCadastro", "R"), bInc, bAlt, bExc)
        Assert.Equal(esperado, GetPAcesso(iUser, "frmCadastro", "", 1, iTipoAcesso.Cadastro))
    End Sub

    <Fact>
    Public Sub RotinaChamadaComOutroTipoTemFlagsCorrigidas()
        GameDb.Criar()
        Dim iUser As Integer = Usuario("oficial", False)
        Permitir(iUser, Rotina("frmConsulta", "C"), True, False, False)
        Permitir(iUser, Rotina("frmDupla", "PC"), False, False, False)

        ' This call still answers from the stored flags; the row then follows the type asked for.
        Assert.Equal(iPermissao.Consulta, GetPAcesso(iUser, "frmConsulta", "", 1, iTipoAcesso.Cadastro))
        Dim dr As DataRow = RotinaGravada("frmConsulta")
        ' The stale query flag is cleared and the registration flag is set to match the type asked
        ' for.
        Assert.Equal({False, True}, {CBool(dr("IND_CONSULTA")), CBool(dr("IND_CADASTRO"))})
        ' Asked again with the corrected flags and inclusion allowed, the routine answers
        ' Processamento.
        Assert.Equal(iPermissao.Processamento, GetPAcesso(iUser, "frmConsulta", "", 1, iTipoAcesso.Cadastro))

        ' Only the first stale flag is cleared per call.
        GetPAcesso(iUser, "frmDupla", "", 1, iTipoAcesso.PermissaoInterna)
        dr = RotinaGravada("frmDupla")
        ' The first call sets internal permission and clears processing, but IND_CONSULTA stays
        ' set.
        Assert.Equal({False, True, True}, {CBool(dr("IND_PROCESSAMENTO")), CBool(dr("IND_CONSULTA")), CBool(dr("IND_PERMISSAO_INTERNA"))})
        GetPAcesso(iUser, "frmDupla", "", 1, iTipoAcesso.PermissaoInterna)
        ' The second call clears the remaining stale flag, and the third answers from the
        ' corrected row.
        Assert.False(CBool(RotinaGravada("frmDupla")("IND_CONSULTA")))
        Assert.Equal(iPermissao.PermissaoInterna, GetPAcesso(iUser, "frmDupla", "", 1, iTipoAcesso.PermissaoInterna))
    End Sub

    <Fact>
    Public Sub LogSegueMonitoramento()
        GameDb.Criar()
        Usuario("vigiado", False, True)
        Usuario("livre", False, False)
        Executar("INSERT INTO ROTINA_SISTEMA (NOM_ROTINA_SISTEMA, IND_MONITORA_TRANSACAO) VALUES (@p0, 1)", cEnc.EncryptString("FRMJOGO"))
        Executar("INSERT INTO ROTINA_SISTEMA (NOM_ROTINA_SISTEMA, IND_MONITORA_TRANSACAO) VALUES (@p0, 0)", cEnc.EncryptString("FRMSOBRE"))
        ' Logging follows IND_MONITORA_ACCESS for users and IND_MONITORA_TRANSACAO for routines.
        ' An unknown user gives False, and the routine name matches regardless of case.
        Assert.True(GenerateLog("vigiado", iTypeOfLog.Usuario))
        Assert.False(GenerateLog("livre", iTypeOfLog.Usuario))
        Assert.False(GenerateLog("ninguem", iTypeOfLog.Usuario))
        Assert.True(GenerateLog("frmJogo", iTypeOfLog.Rotina))
        Assert.False(GenerateLog("frmSobre", iTypeOfLog.Rotina))
    End Sub

    <Fact>
    Public Sub EmailSemAnexo()
        Using oSmtp As New SmtpReceptor
            ' Both senders are checked on the same receiver; the CDO call lists two recipients
            ' separated by "; ".
            Assert.True(SendMail(oSmtp.Servidor, "sumula@calrolix.local", "fed@calrolix.local", "cc@calrolix.local", "cco@calrolix.local", "Jogo 1", "<b>Placar</b>"))
            Assert.True(SendMail_CDO(oSmtp.Servidor, "sumula@calrolix.local", "fed@calrolix.local; outro@calrolix.local", "", "cco@calrolix.local", "Jogo 2", "<b>Placar</b>"))
            ' Port 1 on the loopback address refuses the connection, so the call returns False and
            ' nothing reaches the receiver.
            Assert.False(SendMail_CDO("127.0.0.1:1", "sumula@calrolix.local", "fed@calrolix.local", "", "", "Jogo 3", "x"))
            Assert.Equal(2, oSmtp.Mensagens.Count)
            Assert.Equal({"fed@calrolix.local", "cc@calrolix.local", "cco@calrolix.local"}, oSmtp.Mensagens(0).Para)
            Assert.Equal({"fed@calrolix.local", "outro@calrolix.local", "cco@calrolix.local"}, oSmtp.Mensagens(1).Para)
            Assert.All(oSmtp.Mensagens, Sub(m)
                                            Assert.Equal("sumula@calrolix.local", m.De)
                                            Assert.Contains("text/html", m.Dados)
                                            Assert.DoesNotContain("bcc", m.Dados.ToLowerInvariant())
                                            Assert.Empty(m.Anexos())
                                        End Sub)
            Assert.Contains("Subject: Jogo 1", oSmtp.Mensagens(0).Dados)
            Assert.Contains("Subject: Jogo 2", oSmtp.Mensagens(1).Dados)
        End Using
    End Sub

    <Fact>
    Public Sub EmailComAnexos()
        ' A GUID-named folder keeps the two attachment files from clashing with other runs.
        Dim sPasta As String = Path.Combine(Path.GetTempPath(), "CalroLixTests_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sPasta)
        Dim sSumula As String = Path.Combine(sPasta, "sumula.pdf")
        Dim sBanco As String = Path.Combine(sPasta, "Jogo_1.db")
        File.WriteAllText(sSumula, "PDF da sumula")
        File.WriteAllText(sBanco, "banco do jogo")
        Using oSmtp As New SmtpReceptor
            Assert.True(SendMail_CDO(oSmtp.Servidor, "sumula@calrolix.local", "fed@calrolix.local", "", "", "Um anexo", "ok", sSumula))
            Assert.True(SendMail_CDO(oSmtp.Servidor, "sumula@calrolix.local", "fed@calrolix.local", "", "", "Dois anexos", "ok", {sSumula, sBanco}))
            Assert.False(SendMail_CDO(oSmtp.Servidor, "sumula@calrolix.local", "fed@calrolix.local", "", "", "Falta", "ok", Path.Combine(sPasta, "nao.pdf")))
            ' A null attachment array also returns False instead of sending.
            Assert.False(SendMail_CDO(oSmtp.Servidor, "sumula@calrolix.local", "fed@calrolix.local", "", "", "Nada", "ok", CType(Nothing, String())))
            Assert.Equal(2, oSmtp.Mensagens.Count)
            Assert.Equal({"sumula.pdf"}, oSmtp.Mensagens(0).Anexos())
            Assert.Equal({"sumula.pdf", "Jogo_1.db"}, oSmtp.Mensagens(1).Anexos())
            ' The attachment content is expected as Base64 of the file's UTF-8 text.
            Assert.Contains(Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("banco do jogo")), oSmtp.Mensagens(1).Dados)
        End Using
    End Sub

End Class
