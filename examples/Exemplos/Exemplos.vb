' Runs one usage example of the game library, chosen by the first command-line argument, against a
' new SQLite database built from schema.sql in a temporary file. Main points the library's
' connection properties at that file and loads the schema before any example runs, so every later
' library call and every Executar call opens that same file. Executar is the shared helper the
' examples use to seed rows and to show what the library stored. Main returns 0 after an example
' and 1 after printing the usage line.
Imports System.Data.SQLite
Imports System.IO
Imports GALRANIA
Imports GALRANIA.Dados
Imports GALRANIA.Tools

''' <summary>One short example per library part, each on a fresh game database made from schema.sql.</summary>
Module Exemplos

    Private ReadOnly cEnc As New Security

    Function Main(ByVal args() As String) As Integer
        ' A new GUID in the name gives each run its own empty database file.
        Dim sBanco As String = Path.Combine(Path.GetTempPath(), "Exemplos_" & Guid.NewGuid().ToString("N") & ".db")
        ' This must be set before the first Executar, since Executar builds every connection
        ' string from these properties.
        Properties.ConnectionProperties.ServerName = sBanco
        Executar(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schema.sql")))
        Console.WriteLine("Banco: " & sBanco)
        ' With no argument the empty string falls to Case Else, so the usage line is printed and 1
        ' is returned.
        Select Case If(args.Length > 0, args(0), "")
            Case "parametros" : Parametros()
            Case "permissoes" : Permissoes()
            Case "email" : Email()
            Case "dados" : DadosExemplo()
            Case "wsgrey" : Wsgrey()
            Case Else
                Console.WriteLine("Uso: Exemplos.exe parametros | permissoes | email | dados | wsgrey")
                Return 1
        End Select
        Return 0
    End Function

    ''' <summary>GetParSys creates a missing parameter with its default (encrypted), then reads it.</summary>
    Sub Parametros()
        Console.WriteLine("Criado: DIAS_SENHA = " & GetParSys("DIAS_SENHA", "127.0.0.1", , "30"))
        ' Executar returns the first column of the first row, so this prints the text as stored
        ' rather than as GetParSys returns it.
        Console.WriteLine("Gravado cifrado: " & Executar("SELECT DSC_PARAMETRO_SISTEMA FROM PARAMETRO_SISTEMA"))
        Console.WriteLine("Lido (padrão 99 ignorado): DIAS_SENHA = " & GetParSys("DIAS_SENHA", "127.0.0.1", , "99"))
    End Sub

    ''' <summary>GetPAcesso for an administrator, a user with permission rows and a user without; GenerateLog for them.</summary>
    Sub Permissoes()
        ' The INSERT returns no rows, so ExecuteScalar gives the value of the following SELECT,
        ' which is the new user's id.
        Dim iAdmin As Integer = Executar("INSERT INTO USUARIO (NOM_ACESSO, IND_ADMINISTRADOR) VALUES ('admin', 1); SELECT last_insert_rowid()")
        Dim iOficial As Integer = Executar("INSERT INTO USUARIO (NOM_ACESSO, IND_ADMINISTRADOR, IND_MONITORA_ACESSO) VALUES ('oficial', 0, 1); SELECT last_insert_rowid()")
        Dim iNovo As Integer = Executar("INSERT INTO USUARIO (NOM_ACESSO, IND_ADMINISTRADOR) VALUES ('novo', 0); SELECT last_insert_rowid()")
        Console.WriteLine("admin   frmJogo     : " & GetPAcesso(iAdmin, "frmJogo", "Jogo", 1, iTipoAcesso.Processamento).ToString())
        Console.WriteLine("admin   frmAtletas  : " & GetPAcesso(iAdmin, "frmAtletas", "Atletas", 1, iTipoAcesso.Cadastro).ToString())
        Console.WriteLine("admin   frmRelatorio: " & GetPAcesso(iAdmin, "frmRelatorio", "Relatório", 1, iTipoAcesso.Consulta).ToString())
        ' The SELECT adds one row for each routine in ROTINA_SISTEMA at this moment, with include
        ' and change allowed and delete denied. A routine added after this line gets no row for
        ' this user.
        Executar("INSERT INTO PERMISSAO_ACESSO (COD_USUARIO, COD_ROTINA_SISTEMA, IND_INCLUSAO, IND_ALTERACAO, IND_EXCLUSAO) SELECT @p0, COD_ROTINA_SISTEMA, 1, 1, 0 FROM ROTINA_SISTEMA", iOficial)
        Console.WriteLine("oficial frmJogo     : " & GetPAcesso(iOficial, "frmJogo", "Jogo", 1, iTipoAcesso.Processamento).ToString())
        Console.WriteLine("oficial frmAtletas  : " & GetPAcesso(iOficial, "frmAtletas", "Atletas", 1, iTipoAcesso.Cadastro).ToString())
        Console.WriteLine("oficial frmRelatorio: " & GetPAcesso(iOficial, "frmRelatorio", "Relatório", 1, iTipoAcesso.Consulta).ToString())
        Console.WriteLine("novo    frmJogo     : " & GetPAcesso(iNovo, "frmJogo", "Jogo", 1, iTipoAcesso.Processamento).ToString())
        ' The count is read after the GetPAcesso call, so it shows whether that call added a
        ' routine for frmNova.
        Console.WriteLine("novo    frmNova     : " & GetPAcesso(iNovo, "frmNova", "Nova", 1, iTipoAcesso.Consulta).ToString() &
                          " (rotinas registradas: " & Executar("SELECT COUNT(*) FROM ROTINA_SISTEMA") & ")")
        Console.WriteLine("GenerateLog (monitorado?): usuário oficial " & GenerateLog("oficial", iTypeOfLog.Usuario) & ", usuário novo " &
                          GenerateLog("novo", iTypeOfLog.Usuario) & ", rotina frmJogo " & GenerateLog("frmJogo", iTypeOfLog.Rotina))
    End Sub

    ''' <summary>SendMail and SendMail_CDO's three overloads, received by a local SMTP receiver.</summary>
    Sub Email()
        ' The attachments are written first because the CDO Message stub's AddAttachment throws
        ' FileNotFoundException for a missing file.
        Dim sAnexo1 As String = Path.Combine(Path.GetTempPath(), "sumula.txt")
        Dim sAnexo2 As String = Path.Combine(Path.GetTempPath(), "bordero.txt")
        File.WriteAllText(sAnexo1, "Súmula do jogo 1")
        File.WriteAllText(sAnexo2, "Borderô do jogo 1")
        ' The messages are printed inside the Using block, so they are read before the receiver is
        ' disposed.
        Using oSmtp As New SmtpReceptor
            Console.WriteLine("SendMail: " & SendMail(oSmtp.Servidor, "sumula@calrolix.local", "fed@calrolix.local", "cc@calrolix.local", "", "SendMail", "<b>Jogo 1</b>"))
            Console.WriteLine("SendMail_CDO: " & SendMail_CDO(oSmtp.Servidor, "sumula@calrolix.local", "fed@calrolix.local", "", "", "CDO", "<b>Jogo 1</b>"))
            Console.WriteLine("SendMail_CDO anexo: " & SendMail_CDO(oSmtp.Servidor, "sumula@calrolix.local", "fed@calrolix.local", "", "", "CDO anexo", "<b>Jogo 1</b>", sAnexo1))
            Console.WriteLine("SendMail_CDO anexos: " & SendMail_CDO(oSmtp.Servidor, "sumula@calrolix.local", "fed@calrolix.local", "", "cco@calrolix.local", "CDO anexos", "<b>Jogo 1</b>", {sAnexo1, sAnexo2}))
            For Each oMsg In oSmtp.Mensagens
                ' The raw message data is split on CRLF to find the Subject header. First throws
                ' if no line starts with "Subject:".
                Console.WriteLine("Recebido de " & oMsg.De & " para " & String.Join(", ", oMsg.Para) & ", " &
                                  oMsg.Dados.Split({vbCrLf}, StringSplitOptions.None).First(Function(l) l.StartsWith("Subject:")) &
                                  ", anexos: " & String.Join(", ", oMsg.Anexos()))
            Next
        End Using
    End Sub

    ''' <summary>A record saved, read back, changed and deleted through the 005 classes and DBAccess.</summary>
    Sub DadosExemplo()
        ' Status Add makes Submit insert the record. After Submit, PKCODFEDERACAO holds the key
        ' that is printed.
        Dim oFed As New csFederacao With {.NOMRAZAOSOCIAL = "Federação Exemplo", .Status = MConfig.enumDBStatus.Add}
        oFed.Submit()
        Console.WriteLine("Salva: COD_FEDERACAO = " & oFed.PKCODFEDERACAO)
        Dim oLida As New csFederacao
        oLida.GetDetail(oFed.PKCODFEDERACAO)
        Console.WriteLine("Lida: " & oLida.NOMRAZAOSOCIAL)
        oLida.NOMRAZAOSOCIAL = "Federação Alterada"
        oLida.Status = MConfig.enumDBStatus.Edit
        oLida.Submit()
        ' This is the filter-string overload, which returns a collection. Single throws unless
        ' exactly one record matches the key.
        Console.WriteLine("Alterada: " & New csFederacao().GetDetail("COD_FEDERACAO = " & oFed.PKCODFEDERACAO).Single().NOMRAZAOSOCIAL)
        oLida.Status = MConfig.enumDBStatus.Delete
        oLida.Submit()
        ' This counts what GetDetail returns for an empty filter once the record has been deleted.
        Console.WriteLine("Excluída: restam " & New csFederacao().GetDetail("").Count & " federações")
    End Sub

    ''' <summary>
    ''' The wsgrey SOAP client against the federation stand-in (stubs/FederacaoServico, started beforehand): blocking
    ''' calls of each result kind, then an asynchronous call with its Completed event.
    ''' </summary>
    Sub Wsgrey()
        Dim ws As New eSumulaSync.ServicoEsumula.wsgrey
        ' The value is derived from the current year and day, so it changes from day to day. The
        ' same value is passed to every call below that takes it.
        Dim sId As String = ((Date.Now.Year - 356) + Date.Now.Day * 5 - 150) * 115 & "__pkey"
        Console.WriteLine("retornaVersao (String): " & ws.retornaVersao())
        Dim bTexto As Byte() = Text.Encoding.UTF8.GetBytes("Súmula do jogo 1")
        ws.WriteFile(sId, "exemplos\\sumula.txt", bTexto, False, "")
        Console.WriteLine("WriteFile (sem resultado): gravados " & bTexto.Length & " bytes")
        Dim sErro As String = ""
        ' sErro is passed by reference and receives the service's error text. It stays empty when
        ' the call gives none.
        Dim bLidos As Byte() = ws.DownloadFile(sId, 0, 15, sErro, True, "1")
        Console.WriteLine("DownloadFile (Byte(), ByRef texto): início do banco do jogo 1 = '" & Text.Encoding.ASCII.GetString(bLidos) & "', erro: '" & sErro & "'")
        Console.WriteLine("RetornaTamanhoArquivo (Integer): " & ws.RetornaTamanhoArquivo("exemplos\\sumula.txt"))
        Console.WriteLine("listFiles (DataTable): " & ws.listFiles(sId, "exemplos", ".txt").Rows.Count & " arquivo(s)")
        Console.WriteLine("ReadLog (String()): " & String.Join(" | ", ws.ReadLog(sId, "exemplos\\sumula.txt")))
        Console.WriteLine("gerarLance (Boolean): " & ws.gerarLance("exemplos\\sumula.txt"))
        Dim pronto As New Threading.ManualResetEvent(False)
        ' The handler is attached before retornaVersaoAsync starts, so the completion cannot be
        ' missed.
        AddHandler ws.retornaVersaoCompleted, Sub(o, e)
                                                   ' Reading e.Result when e.Error is set would throw,
                                                   ' so the error message is printed in that case.
                                                   Console.WriteLine("retornaVersaoAsync (Completed): " & If(e.Error Is Nothing, e.Result, e.Error.Message))
                                                   pronto.Set()
                                               End Sub
        ws.retornaVersaoAsync()
        ' This blocks for at most 10 seconds so the program does not exit before the handler runs.
        ' On timeout the method returns without printing anything.
        pronto.WaitOne(10000)
    End Sub

    ''' <summary>Runs SQL with @p0, @p1... on the example database; answers the first value.</summary>
    Private Function Executar(ByVal sSql As String, ByVal ParamArray valores() As Object) As Object
        ' Each call opens and closes its own connection, so no state carries over between calls
        ' except what is in the file.
        Using conn As New SQLiteConnection(Properties.ConnectionProperties.BuildStringConn())
            conn.Open()
            Using cmd As New SQLiteCommand(sSql, conn)
                ' Values are bound in order as @p0, @p1 and so on. With no values the loop does
                ' not run.
                For i As Integer = 0 To valores.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, valores(i))
                Next
                ' ExecuteScalar returns Nothing when the SQL produces no result row, and that
                ' concatenates as an empty string in the callers.
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

End Module
