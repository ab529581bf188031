' Stand-in for the federation web service (see Servico.vb): the operations of wsConexaoMM (national and
' CYRERO) that CalroLix calls, with the arguments, tables and columns its callers use, and the wsgrey ones
' that WsgreyTests and the example call (nothing in CalroLix calls wsgrey). The CYRERO
' URL sees only the data of federation FederacaoCYRERO (10); the national URL sees every federation.
Imports System.Data.SQLite
Imports System.Text

Partial Public Module Servico

    ' Game columns shared by the lists.
    Private Const DETALHE As String = "ifnull(TA.NOM_TIME, J.NOM_EQUIPE_A) || ' x ' || ifnull(TB.NOM_TIME, J.NOM_EQUIPE_B) || ' - ' || ifnull(C.NOM_COMPETICAO, '')"
    Private Const DE_JOGO As String = " FROM JOGO J LEFT JOIN COMPETICAO C ON C.COD_COMPETICAO = J.COD_COMPETICAO" &
        " LEFT JOIN MODALIDADE_ESPORTIVA M ON M.COD_MODALIDADE_ESPORTIVA = C.COD_MODALIDADE_ESPORTIVA" &
        " LEFT JOIN TIME TA ON TA.COD_TIME = J.COD_EQUIPE_A LEFT JOIN TIME TB ON TB.COD_TIME = J.COD_EQUIPE_B" &
        " LEFT JOIN LOCAL_COMPETICAO L ON L.COD_LOCAL_COMPETICAO = J.COD_LOCAL_COMPETICAO" &
        " LEFT JOIN FEDERACAO F ON F.COD_FEDERACAO = J.COD_FEDERACAO WHERE (@p0 = 0 OR J.COD_FEDERACAO = @p0) "
    Private Const NO_PRAZO As String = " AND date(J.DAT_JOGO) BETWEEN date('now', 'localtime', '-1 day')" &
        " AND date('now', 'localtime', '+' || ifnull(nullif(F.QTD_DIAS_DOWNLOAD_JOGO, 0), 7) || ' days')"
    Private Const DO_OFICIAL As String = " AND J.COD_JOGO IN (SELECT EA.COD_JOGO FROM ESCALA_ARBITRAGEM EA JOIN ESCALA_OFICIAL EO" &
        " ON EO.COD_ESCALA_ARBITRAGEM = EA.COD_ESCALA_ARBITRAGEM WHERE EO.COD_OFICIAL = @p1)"
    Private Const LISTA As String = "SELECT J.DAT_JOGO AS data, J.NUM_JOGO AS num, M.NOM_MODALIDADE_ESPORTIVA AS Modalidade," &
        " ifnull(TA.NOM_TIME, J.NOM_EQUIPE_A) AS ""Time A"", ifnull(TB.NOM_TIME, J.NOM_EQUIPE_B) AS ""Time B""," &
        " L.NOM_LOCAL_COMPETICAO AS Local, J.COD_JOGO AS cod, C.NOM_COMPETICAO AS Competicao," &
        " C.COD_MODALIDADE_ESPORTIVA AS cod_modalidade_esportiva" & DE_JOGO & " AND ifnull(J.IND_CANCELADO, 0) = 0"

    Private Function R(ByVal sOp As String, ByVal oValor As Object) As Object()
        Return New Object() {sOp & "Result", oValor}
    End Function

    ' sId = ((Year - 356) + Day * 5 - 150) * 115 & "__pkey" from the local date (a day either side is taken).
    Private Sub ValidarChave(ByVal sId As String)
        For iDia As Integer = -1 To 1
            Dim d As Date = Today.AddDays(iDia)
            If sId = CStr(((d.Year - 356) + d.Day * 5 - 150) * 115) & "__pkey" Then Return
        Next
        Throw New Exception("Chave de acesso inválida.")
    End Sub

    Friend Function Conexao(ByVal sOp As String, ByVal p As Dictionary(Of String, XElement), ByVal iFed As Integer) As Object()
        ValidarChave(S(p, "sId"))
        Select Case sOp
            Case "ConsultaVersao"
                Return R(sOp, Versoes())
            Case "LogIN", "LogINBiometria"
                Dim dt As DataTable = Tabela("usuario", "SELECT U.COD_USUARIO, U.NOM_ACESSO, U.NOM_USUARIO, U.IND_BLOQUEIO, U.DSC_MOTIVO_BLOQUEIO," &
                    " U.DAT_EXPIRACAO_SENHA, U.DAT_ALTERA_SENHA, U.COD_OFICIAL, U.COD_FILIADO, U.IND_ADMINISTRADOR, F.NOM_RAZAO_SOCIAL," &
                    " U.COD_FEDERACAO AS FEDERACAO, F.COD_CONFEDERACAO AS CONFEDERACAO, U.COD_FEDERACAO, U.END_EMAIL" &
                    " FROM USUARIO U LEFT JOIN FEDERACAO F ON F.COD_FEDERACAO = U.COD_FEDERACAO" &
                    " WHERE (@p0 = 0 OR U.COD_FEDERACAO = @p0) AND (@p1 = 0 OR U.COD_FEDERACAO = @p1) AND lower(trim(U.NOM_ACESSO)) = lower(trim(@p2))" &
                    If(sOp = "LogIN", " AND U.DSC_SENHA = @p3", " AND ifnull(U.DSC_DIGITAL_DEDO1, '') || ifnull(U.DSC_DIGITAL_DEDO2, '') <> ''") &
                    " ORDER BY U.COD_FEDERACAO", iFed, N(p, "iCodFederacao"), S(p, "sUser"), If(S(p, "sSenha"), ""))
                SemNulos(dt, "IND_BLOQUEIO", "IND_ADMINISTRADOR", "COD_OFICIAL", "COD_FILIADO", "CONFEDERACAO", "NOM_RAZAO_SOCIAL", "DSC_MOTIVO_BLOQUEIO")
                ' LogINBiometria: a finger identified on the client, for a user with a stored fingerprint; no password.
                If sOp = "LogINBiometria" Then Return R(sOp, dt)
                Dim ds As New DataSet("usuarios")
                ds.Tables.Add(dt)
                Return R(sOp, ds)
            Case "ListarJogos"
                Return R(sOp, Tabela("jogos", LISTA & " AND (@p2 = 0 OR J.COD_FEDERACAO = @p2)" & DO_OFICIAL & NO_PRAZO & " ORDER BY J.DAT_JOGO",
                                     iFed, N(p, "iCodOficial"), N(p, "iCodFederacao")))
            Case "ListarJogosFiliado"
                Return R(sOp, Tabela("jogos", LISTA & " AND (TA.COD_FILIADO = @p1 OR TB.COD_FILIADO = @p1)" & NO_PRAZO & " ORDER BY J.DAT_JOGO",
                                     iFed, N(p, "iCodFiliado")))
            Case "ListarJogosSemData"
                Return R(sOp, Tabela("jogos", "SELECT J.COD_JOGO AS cod_jogo, J.DAT_JOGO AS data, J.NUM_JOGO AS num, " & DETALHE & " AS detalhe," &
                                     " J.COD_FEDERACAO, J.COD_CONFEDERACAO" & DE_JOGO & " AND ifnull(J.IND_CANCELADO, 0) = 0 AND (@p2 = 0 OR J.COD_FEDERACAO = @p2)" &
                                     If(N(p, "iCodOficial") <> 0, DO_OFICIAL, "") & If(B(p, "bTravaPorData"), NO_PRAZO, "") & " ORDER BY J.DAT_JOGO",
                                     iFed, N(p, "iCodOficial"), N(p, "iCodFederacao")))
            Case "ConsultaJogo"
                Return R(sOp, Tabela("jogo", "SELECT J.COD_JOGO AS cod_jogo, C.COD_MODALIDADE_ESPORTIVA AS cod_modalidade_esportiva," &
                                     " J.DAT_DOWNLOAD AS dat_download, J.COD_USUARIO_DOWNLOAD AS cod_usuario_download, J.COD_FEDERACAO AS cod_federacao" &
                                     DE_JOGO & " AND J.COD_JOGO = @p1", iFed, N(p, "iCodJogo")))
            Case "ConsultaDadosJogo", "RetornaDadosJogos"
                Dim aCods As Long() = If(sOp = "ConsultaDadosJogo", {N(p, "iCodJogo")},
                                         (If(S(p, "sCods"), "")).Split(","c).Where(Function(c) c.Trim() <> "").Select(Function(c) CLng(c.Trim())).ToArray())
                Dim aValores As New List(Of Object) From {iFed}
                aValores.AddRange(aCods.Cast(Of Object))
                Dim sLista As String = String.Join(",", Enumerable.Range(1, aCods.Length).Select(Function(i) "@p" & i))
                Return R(sOp, Tabela("jogo", "SELECT J.COD_JOGO AS cod_jogo, J.DAT_JOGO AS data, " & DETALHE & " AS detalhe" &
                                     If(sOp = "RetornaDadosJogos", ", J.COD_FEDERACAO, J.COD_CONFEDERACAO, J.NUM_JOGO AS num", "") &
                                     DE_JOGO & " AND J.COD_JOGO IN (" & If(sLista = "", "NULL", sLista) & ") ORDER BY J.DAT_JOGO", aValores.ToArray()))
            Case "ConsultaUsuario"
                Return R(sOp, Tabela("usuario", "SELECT COD_USUARIO AS cod_usuario, NOM_USUARIO AS nom_usuario, NOM_ACESSO AS nom_acesso" &
                                     " FROM USUARIO WHERE COD_USUARIO = @p0", N(p, "iCodUsuario")))
            Case "ConsultaUsuarioGeral"
                Dim dt As DataTable = Tabela("usuario", "SELECT COD_USUARIO AS cod_usuario, NOM_ACESSO AS nom_acesso, NOM_USUARIO AS nom_usuario," &
                    " COD_FEDERACAO AS cod_federacao, DSC_DIGITAL_DEDO1 AS dsc_digital_dedo1, DSC_DIGITAL_DEDO2 AS dsc_digital_dedo2 FROM USUARIO" &
                    " WHERE (@p0 = 0 OR COD_FEDERACAO = @p0) AND (@p1 = 0 OR COD_FEDERACAO = @p1) ORDER BY COD_USUARIO", iFed, N(p, "iCodFederacao"))
                ' Fingerprints travel as Base64 of the XML ("" when none); the database keeps the XML itself.
                For Each dr As DataRow In dt.Rows
                    For Each sCol As String In {"dsc_digital_dedo1", "dsc_digital_dedo2"}
                        dr(sCol) = If(IsDBNull(dr(sCol)) OrElse CStr(dr(sCol)) = "", "", Convert.ToBase64String(Encoding.ASCII.GetBytes(CStr(dr(sCol)))))
                    Next
                Next
                dt.AcceptChanges()
                Return R(sOp, dt)
            Case "AtualizaUsuario"
                Dim aDedos = {"sDigital1", "sDigital2"}.Select(Function(k) If(String.IsNullOrEmpty(S(p, k)), Nothing, Encoding.ASCII.GetString(Convert.FromBase64String(S(p, k))))).ToArray()
                Return R(sOp, Executar("UPDATE USUARIO SET DSC_DIGITAL_DEDO1 = @p0, DSC_DIGITAL_DEDO2 = @p1 WHERE COD_USUARIO = @p2",
                                       aDedos(0), aDedos(1), N(p, "iCodUsuario")) > 0)
            Case "LogUltimoAcesso"
                Executar("UPDATE USUARIO SET DAT_ULTIMO_ACESSO = @p0 WHERE COD_USUARIO = @p1", Now, N(p, "iCodUsuario"))
                Return {}
            Case "AlteraSenha"
                Return R(sOp, AlterarSenha(S(p, "sUser"), If(S(p, "sSenhaAntiga"), ""), If(S(p, "sSenhaNova"), ""), iFed))
            Case "AtualizaJogo"
                JogoDoServico(N(p, "iCodJogo"), iFed)
                Executar("UPDATE JOGO SET DAT_DOWNLOAD = @p0, COD_USUARIO_DOWNLOAD = @p1, COD_VERSAO = @p2 WHERE COD_JOGO = @p3",
                         Now, N(p, "iCodusuario"), S(p, "vVersao"), N(p, "iCodJogo"))
                Return {}
            Case "GerarJogo"
                GerarBancoJogo(N(p, "iCodJogo"), iFed)
                Return {}
            Case "RetornaTamanho"
                Return R(sOp, CInt(New FileInfo(ArquivoJogo(N(p, "iCodJogo"), iFed)).Length))
            Case "EnviarArquivos"
                Return R(sOp, Fatia(ArquivoJogo(N(p, "iCodJogo"), iFed), N(p, "iOffset"), iFatia))
            Case "WriteFile"
                GravarArquivo(S(p, "FilePath"), Bytes(p, "Data"), B(p, "Append"))
                Return {}
            Case "ExisteBackup"
                Dim sPasta As String = CaminhoArquivo("Backup")
                Return R(sOp, Directory.Exists(sPasta) AndAlso Directory.GetFiles(sPasta, "Banco_*_" & N(p, "iCodJogo") & "_User_*").Length > 0)
            Case "EnviaEmailBackup"
                Dim iJogo As Long = N(p, "iCodJogo")
                Dim dtU As DataTable = Tabela("u", "SELECT U.NOM_USUARIO, U.NOM_ACESSO, F.DSC_EMAIL_TECNICO FROM USUARIO U" &
                                              " LEFT JOIN FEDERACAO F ON F.COD_FEDERACAO = U.COD_FEDERACAO WHERE U.COD_USUARIO = @p0", N(p, "iCodUsuario"))
                If dtU.Rows.Count = 0 Then Return R(sOp, False)
                Dim sPasta As String = CaminhoArquivo("Backup")
                Email(Convert.ToString(dtU.Rows(0)(2)), "Backup do jogo " & iJogo,
                      "Usuário: " & Convert.ToString(dtU.Rows(0)(0)) & " (" & Convert.ToString(dtU.Rows(0)(1)) & ")" & vbLf & "Motivo: " & S(p, "sMsg") & vbLf &
                      "Arquivos: " & If(Directory.Exists(sPasta), String.Join(", ", Directory.GetFiles(sPasta, "Banco_*_" & iJogo & "_User_*").Select(AddressOf Path.GetFileName)), ""))
                Return R(sOp, True)
            Case "EnviaEmail"
                Dim iJogo As Long = N(p, "iCodJogo")
                Dim dtJ As DataTable = Tabela("j", "SELECT F.DSC_EMAIL_TECNICO, " & DETALHE & DE_JOGO & " AND J.COD_JOGO = @p1", iFed, iJogo)
                If dtJ.Rows.Count = 0 Then Throw New Exception("Jogo inexistente.")
                Dim aPdf = {"Sumulas", "Arquivos"}.Select(AddressOf CaminhoArquivo).Where(AddressOf Directory.Exists).
                    SelectMany(Function(d) Directory.GetFiles(d, "*_" & iJogo & "_*")).Select(AddressOf Path.GetFileName)
                Email(Convert.ToString(dtJ.Rows(0)(0)), "Súmula do jogo " & iJogo, Convert.ToString(dtJ.Rows(0)(1)) & vbLf & "Arquivos: " & String.Join(", ", aPdf))
                Return {}
            Case "AtualizaBanco"
                ' The whole dbIntegracaoCalroLix received, kept as sent.
                Dim sArq As String = CaminhoArquivo("Integracao\Jogo_" & N(p, "iCodJogo") & "_" & Now.ToString("yyyyMMddHHmmss") & ".xml")
                Directory.CreateDirectory(Path.GetDirectoryName(sArq))
                p("Param").Save(sArq)
                Executar("UPDATE JOGO SET DAT_UPLOAD = @p0 WHERE COD_JOGO = @p1", Now, N(p, "iCodJogo"))
                Return {}
            Case "ConsulteQuery"
                Return R(sOp, Tabela("consulta", S(p, "sSql")))
            Case "RetornaTamanhoPath"
                Dim sArq As String = CaminhoArquivo(S(p, "sPath"))
                Return R(sOp, If(File.Exists(sArq), CInt(New FileInfo(sArq).Length), 0))
            Case "DownloadVersao"
                Return R(sOp, Fatia(CaminhoArquivo(S(p, "sFile")), N(p, "iOffset"), iFatia))
        End Select
        Throw New NotSupportedException("Operação não disponível: " & sOp)
    End Function

    Friend Function Grey(ByVal sOp As String, ByVal p As Dictionary(Of String, XElement)) As Object()
        If p.ContainsKey("sId") Then ValidarChave(S(p, "sId"))
        Select Case sOp
            Case "retornaVersao"
                Return R(sOp, CStr(Versoes().Rows(0)(0)))
            Case "DownloadFile"
                Dim sErro As String = ""
                Dim aDados As Byte() = {}
                Try
                    Dim sArq As String = If(B(p, "bBanco"), ArquivoJogo(CLng(S(p, "sCodJogo")), 0),
                                            CaminhoArquivo("CalroLix\CalroLix_" & CStr(Versoes().Rows(0)(0)) & ".zip"))
                    aDados = Fatia(sArq, N(p, "Position"), CInt(N(p, "Count")))
                Catch ex As Exception
                    sErro = ex.Message
                End Try
                Return {"DownloadFileResult", aDados, "Exception", sErro}
            Case "gerarLance"
                Return R(sOp, File.Exists(CaminhoArquivo(S(p, "sFilePath"))))
            Case "RetornaTamanhoArquivo"
                Dim sArq As String = CaminhoArquivo(S(p, "sCaminho"))
                Return R(sOp, If(File.Exists(sArq), CInt(New FileInfo(sArq).Length), 0))
            Case "ReadLog"
                Dim sArq As String = CaminhoArquivo(S(p, "sCaminho"))
                Return R(sOp, If(File.Exists(sArq), File.ReadAllLines(sArq), New String() {}))
            Case "listFiles"
                Dim dt As New DataTable("arquivos")
                dt.Columns.Add("nome", GetType(String))
                dt.Columns.Add("tamanho", GetType(Long))
                dt.Columns.Add("data", GetType(Date))
                Dim sPasta As String = CaminhoArquivo(S(p, "sFolder"))
                If Directory.Exists(sPasta) Then
                    For Each fi As FileInfo In New DirectoryInfo(sPasta).GetFiles("*" & If(S(p, "sExtensao"), ""))
                        dt.Rows.Add(fi.Name, fi.Length, fi.LastWriteTime)
                    Next
                End If
                Return R(sOp, dt)
            Case "WriteFile"
                GravarArquivo(S(p, "FilePath"), Bytes(p, "Data"), B(p, "Append"))
                Return {}
        End Select
        Throw New NotSupportedException("Operação não disponível: " & sOp)
    End Function

    ' ---- data ----

    Private Sub SemNulos(ByVal dt As DataTable, ByVal ParamArray asColunas As String())
        For Each dr As DataRow In dt.Rows
            For Each sCol As String In asColunas
                If IsDBNull(dr(sCol)) Then
                    Dim t As Type = dt.Columns(sCol).DataType
                    dr(sCol) = If(t Is GetType(Boolean), CObj(False), If(t Is GetType(String), CObj(""), Convert.ChangeType(0, t)))
                End If
            Next
        Next
        dt.AcceptChanges()
    End Sub

    ' HISTORICO_VERSAO, newest first: column 0 "a.b.c.d", then num_major/minor/build/revision and ind_suporte.
    ' The setting VersaoServida puts a newer version on top (the one the update zip is named after).
    Friend Function Versoes() As DataTable
        Dim dt As New DataTable("versao")
        dt.Columns.Add("versao", GetType(String))
        For Each sCol As String In {"num_major", "num_minor", "num_build", "num_revision"}
            dt.Columns.Add(sCol, GetType(Integer))
        Next
        dt.Columns.Add("ind_suporte", GetType(Boolean))
        Dim lst As New List(Of Version)
        Dim oSuporte As New Dictionary(Of Version, Boolean)
        For Each dr As DataRow In Tabela("v", "SELECT NUM_MAJOR, NUM_MINOR, NUM_BUILD, NUM_REVISION, IND_SUPORTE FROM HISTORICO_VERSAO").Rows
            Dim v As New Version(CInt(If(IsDBNull(dr(0)), 0, dr(0))), CInt(If(IsDBNull(dr(1)), 0, dr(1))), CInt(If(IsDBNull(dr(2)), 0, dr(2))), CInt(If(IsDBNull(dr(3)), 0, dr(3))))
            If Not oSuporte.ContainsKey(v) Then lst.Add(v)
            oSuporte(v) = IsDBNull(dr(4)) OrElse CBool(dr(4))
        Next
        Dim sServida As String = Cfg("VersaoServida", "")
        If sServida <> "" AndAlso Not oSuporte.ContainsKey(New Version(sServida)) Then
            lst.Add(New Version(sServida))
            oSuporte(New Version(sServida)) = True
        End If
        If lst.Count = 0 Then Throw New Exception("Nenhuma versão cadastrada.")
        For Each v As Version In lst.OrderByDescending(Function(x) x)
            dt.Rows.Add(v.ToString(), v.Major, v.Minor, v.Build, v.Revision, oSuporte(v))
        Next
        dt.AcceptChanges()
        Return dt
    End Function

    ' "OK" when the password was changed; otherwise the reason. Both passwords come as EncryptString, like LogIN's.
    Private Function AlterarSenha(ByVal sUsuario As String, ByVal sAntiga As String, ByVal sNova As String, ByVal iFed As Integer) As String
        If sNova = "" Then Return "A nova senha não pode ser vazia."
        If sNova = sAntiga Then Return "A nova senha deve ser diferente da atual."
        Dim n As Integer = Executar("UPDATE USUARIO SET DSC_SENHA = @p0," &
            " DAT_EXPIRACAO_SENHA = datetime('now', 'localtime', '+' || ifnull(nullif(QTD_DIA_TROCA_SENHA, 0), 90) || ' days')," &
            " DAT_ALTERA_SENHA = datetime('now', 'localtime', '+' || ifnull(nullif(QTD_DIA_TROCA_SENHA, 0), 90) || ' days')" &
            " WHERE lower(trim(NOM_ACESSO)) = lower(trim(@p1)) AND DSC_SENHA = @p2 AND (@p3 = 0 OR COD_FEDERACAO = @p3)", sNova, If(sUsuario, ""), sAntiga, iFed)
        Return If(n > 0, "OK", "Usuário e/ou senha atual incorretos.")
    End Function

    Private Sub JogoDoServico(ByVal iJogo As Long, ByVal iFed As Integer)
        If Tabela("j", "SELECT J.COD_JOGO" & DE_JOGO & " AND J.COD_JOGO = @p1", iFed, iJogo).Rows.Count = 0 Then
            Throw New Exception("Jogo inexistente: " & iJogo)
        End If
    End Sub

    ' Jogo_<cod>.db of the game, made by GerarJogo (or now, when asked for before it).
    Private Function ArquivoJogo(ByVal iJogo As Long, ByVal iFed As Integer) As String
        JogoDoServico(iJogo, iFed)
        Dim sArq As String = Path.Combine(sJogos, "Jogo_" & iJogo & ".db")
        If Not File.Exists(sArq) Then GerarBancoJogo(iJogo, iFed)
        Return sArq
    End Function

    ' Writes Jogo_<cod>.db with the shipped schema and only that game's rows, plus the reference tables.
    Private Sub GerarBancoJogo(ByVal iJogo As Long, ByVal iFed As Integer)
        JogoDoServico(iJogo, iFed)
        Const JOGO As String = "(SELECT COD_JOGO FROM fed.JOGO WHERE COD_JOGO = @p0)"
        Const COMP As String = "(SELECT COD_COMPETICAO FROM fed.JOGO WHERE COD_JOGO = @p0)"
        Const TIMES As String = "(SELECT COD_EQUIPE_A FROM fed.JOGO WHERE COD_JOGO = @p0 UNION SELECT COD_EQUIPE_B FROM fed.JOGO WHERE COD_JOGO = @p0)"
        Const CLUBES As String = "(SELECT COD_FILIADO FROM fed.TIME WHERE COD_TIME IN " & TIMES & ")"
        Const ESCALA As String = "(SELECT COD_ESCALA_ARBITRAGEM FROM fed.ESCALA_ARBITRAGEM WHERE COD_JOGO IN " & JOGO & ")"
        Const OFICIAIS As String = "(SELECT COD_OFICIAL FROM fed.ESCALA_OFICIAL WHERE COD_ESCALA_ARBITRAGEM IN " & ESCALA & ")"
        Const MODAL As String = "(SELECT COD_MODALIDADE_ESPORTIVA FROM fed.COMPETICAO WHERE COD_COMPETICAO IN " & COMP & ")"
        Const ATLETAS As String = "(SELECT COD_ATLETA FROM fed.ATLETA WHERE COD_FILIADO IN " & CLUBES & " UNION SELECT COD_ATLETA FROM fed.ESCALACAO_JOGO WHERE COD_JOGO = @p0)"
        Const PROFS As String = "(SELECT COD_PROFISSIONAL_FILIADO FROM fed.PROFISSIONAL_FILIADO WHERE COD_FILIADO IN " & CLUBES &
            " UNION SELECT COD_PROFISSIONAL_FILIADO FROM fed.ESCALACAO_PROFISSIONAL WHERE COD_JOGO = @p0)"
        Dim oFiltros As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"JOGO", "COD_JOGO = @p0"},
            {"COMPETICAO", "COD_COMPETICAO IN " & COMP},
            {"FASE_COMPETICAO", "COD_COMPETICAO IN " & COMP},
            {"INSCRICAO_COMPETICAO", "COD_COMPETICAO IN " & COMP},
            {"CATEGORIA_COMPETICAO", "COD_CATEGORIA_COMPETICAO IN (SELECT COD_CATEGORIA_COMPETICAO FROM fed.COMPETICAO WHERE COD_COMPETICAO IN " & COMP & ")"},
            {"FEDERACAO", "COD_FEDERACAO IN (SELECT COD_FEDERACAO FROM fed.JOGO WHERE COD_JOGO = @p0)"},
            {"FEDERACAO_R_MODALIDADE", "COD_FEDERACAO IN (SELECT COD_FEDERACAO FROM fed.JOGO WHERE COD_JOGO = @p0)"},
            {"LOCAL_COMPETICAO", "COD_LOCAL_COMPETICAO IN (SELECT COD_LOCAL_COMPETICAO FROM fed.JOGO WHERE COD_JOGO = @p0)"},
            {"TIME", "COD_TIME IN " & TIMES},
            {"FILIADO", "COD_FILIADO IN " & CLUBES},
            {"ATLETA", "COD_ATLETA IN " & ATLETAS},
            {"PUNICAO", "COD_ATLETA IN " & ATLETAS},
            {"PROFISSIONAL_FILIADO", "COD_PROFISSIONAL_FILIADO IN " & PROFS},
            {"ESCALACAO_JOGO", "COD_JOGO = @p0"},
            {"ESCALACAO_PROFISSIONAL", "COD_JOGO = @p0"},
            {"ESCALA_ARBITRAGEM", "COD_JOGO = @p0"},
            {"ESCALA_OFICIAL", "COD_ESCALA_ARBITRAGEM IN " & ESCALA},
            {"OFICIAL", "COD_OFICIAL IN " & OFICIAIS},
            {"FUNDAMENTO", "COD_MODALIDADE_ESPORTIVA IN " & MODAL & " OR (COD_MODALIDADE_ESPORTIVA = 5 AND 7 IN " & MODAL & ")"},
            {"FUNCAO_TECNICA", "COD_MODALIDADE_ESPORTIVA IS NULL OR COD_MODALIDADE_ESPORTIVA IN " & MODAL},
            {"USUARIO", "COD_FEDERACAO IN (SELECT COD_FEDERACAO FROM fed.JOGO WHERE COD_JOGO = @p0) AND (COD_OFICIAL IN " & OFICIAIS & " OR COD_FILIADO IN " & CLUBES &
                " OR COD_PROFISSIONAL_FILIADO IN " & PROFS & " OR COD_ATLETA IN " & ATLETAS & ")"}}
        For Each sTabela As String In asReferencia
            If Not oFiltros.ContainsKey(sTabela) Then oFiltros(sTabela) = "1 = 1"
        Next
        Dim sArq As String = Path.Combine(sJogos, "Jogo_" & iJogo & ".db")
        Dim sTemp As String = sArq & ".tmp"
        If File.Exists(sTemp) Then File.Delete(sTemp)
        Using cn As SQLiteConnection = Conectar(sTemp)
            Script(cn, Path.Combine(sPastaSchema, "schema.sql"))
            Using cmd As New SQLiteCommand("ATTACH DATABASE @p0 AS fed", cn)
                cmd.Parameters.AddWithValue("@p0", sBanco)
                cmd.ExecuteNonQuery()
            End Using
            Dim asFed As List(Of String) = Tabelas(cn, "fed")
            For Each sTabela As String In Tabelas(cn).Where(Function(t) oFiltros.ContainsKey(t) AndAlso asFed.Contains(t))
                Using cmd As New SQLiteCommand("INSERT INTO main.""" & sTabela & """ SELECT * FROM fed.""" & sTabela & """ WHERE " & oFiltros(sTabela), cn)
                    cmd.Parameters.AddWithValue("@p0", iJogo)
                    cmd.ExecuteNonQuery()
                End Using
            Next
            Using cmd As New SQLiteCommand("DETACH DATABASE fed", cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        SQLiteConnection.ClearAllPools()
        If File.Exists(sArq) Then File.Delete(sArq)
        File.Move(sTemp, sArq)
        Console.WriteLine("  gerado " & sArq & " (" & New FileInfo(sArq).Length & " bytes)")
    End Sub

    ' WriteFile: Append = False creates (or empties) the file, Append = True adds the bytes at its end.
    Private Sub GravarArquivo(ByVal sCaminho As String, ByVal aDados As Byte(), ByVal bAcrescentar As Boolean)
        Dim sArq As String = CaminhoArquivo(sCaminho)
        If sArq.TrimEnd(Path.DirectorySeparatorChar) = sArquivos Then Throw New Exception("Caminho inválido.")
        Directory.CreateDirectory(Path.GetDirectoryName(sArq))
        Using fs As New FileStream(sArq, If(bAcrescentar, FileMode.Append, FileMode.Create), FileAccess.Write)
            fs.Write(aDados, 0, aDados.Length)
        End Using
    End Sub

End Module
