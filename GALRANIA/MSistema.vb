' Holds the application's shared helpers: deciding whether a user or routine is monitored, reading
' and seeding system parameters, resolving a user's permission on a screen, and sending e-mail.
' Every database function goes through the one shared DBAccess instance with SQL text it builds
' itself. Routine names and parameter values pass through the shared Security instance, so they
' are stored and compared in encrypted form. GetPAcesso and GetParSys also write: the first time a
' missing routine or parameter is asked for, they register it with a default. The mail functions
' do not touch the database, and each one reports any failure as False instead of throwing.
Imports GALRANIA.Dados
Imports System.Net.Mail
Imports GALRANIA.Message
Public Module MSistema

    ''' <summary>
    ''' Single data-access object shared by every query and command in the module.
    ''' </summary>
    Private ADados As New GALRANIA.Dados.DBAccess
    ''' <summary>
    ''' Shared encryptor. Lookups compare EncryptString of a value with what is stored, so they only
    ''' match when the same input always yields the same encrypted text.
    ''' </summary>
    Private cEnc As New Security

    ''' <summary>
    ''' Runs once, before the module is first used, and registers SqlGetDate with SQLite. The insert
    ''' statements below call getdate(), which SQLite does not provide on its own, so that call
    ''' relies on a function registered here.
    ''' </summary>
    Sub New()
        System.Data.SQLite.SQLiteFunction.RegisterFunction(GetType(SqlGetDate))
    End Sub

    Public Enum iTypeOfLog As Short
        Usuario = 0
        Rotina = 1
    End Enum

    ''' <summary>
    ''' Processamento and C_Incluir share the value 14, so a caller cannot tell an insert-only
    ''' registration screen from a processing screen by value.
    ''' </summary>
    Public Enum iPermissao As Short
        AdminOfSystem = 54
        NotLoggedIn = 0
        Negado = 78
        Consulta = 4
        Processamento = 14
        PermissaoInterna = 9
        Cadastro = 10
        C_Listar = 11
        C_Alterar = 12
        C_Excluir = 13
        C_Incluir = 14
        C_AlterarExcluir = 15
        C_AlterarIncluir = 16
        C_ExcluirIncluir = 17
        C_AlterarIncluirExcluir = 18
    End Enum

    ''' <summary>
    ''' Member names matter: GetPAcesso builds a column name from Tipo.ToString(). Renaming a member
    ''' changes which rotina_sistema column it sets.
    ''' </summary>
    Public Enum iTipoAcesso As Short
        Consulta = 10
        Processamento = 11
        Cadastro = 12
        PermissaoInterna = 5
    End Enum

    ''' <summary>
    ''' Returns True when the user, or the routine, has its monitoring flag set to 1. Otherwise,
    ''' including when no row exists, it returns False.
    ''' </summary>
    Public Function GenerateLog(ByVal sName As String, ByVal Tipo As iTypeOfLog) As Boolean

        Dim tbDados As DataTable
        Dim Sql As String = Nothing

        If Tipo = iTypeOfLog.Usuario Then
            ' LIKE is used with only quotes escaped, so % or _ in the name act as wildcards and
            ' can match several users.
            Sql = "Select Ind_Monitora_Acesso From Usuario Where Nom_Acesso like '" & Replace(sName, "'", "''") & "' And Ind_Monitora_Acesso = 1"
        ElseIf Tipo = iTypeOfLog.Rotina Then
            ' Routine names are stored encrypted in upper case, so the name is upper-cased before
            ' encrypting to match regardless of the caller's casing.
            Sql = "Select Ind_Monitora_Transacao From Rotina_Sistema Where Nom_Rotina_Sistema = '" & cEnc.EncryptString(UCase(sName)) & "' And Ind_Monitora_Transacao = 1"
        End If

        tbDados = ADados.ConsultarSQL(Sql)

        Return tbDados.Rows.Count > 0

    End Function


    ''' <summary>
    ''' Looks up a parameter by name and module and returns the decrypted value. If it is missing,
    ''' it stores sDefault and returns it, so the next call finds the stored row.
    ''' </summary>
    Public Function GetParSys(ByVal sParName As String, ByVal IPADDR As String, Optional ByVal sModulo As String = "GERAL", Optional ByVal sDefault As String = "") As String

        Dim tbPSys As DataTable
        Dim Sql As String

        Sql = "Select DSC_PARAMETRO_SISTEMA From PARAMETRO_SISTEMA " & _
                "WHERE NOM_PARAMETRO_SISTEMA = '" & Replace(sParName, "'", "''") & "' " & _
                "And DSC_SISTEMA = '" & Replace(sModulo, "'", "''") & "'"

        tbPSys = ADados.ConsultarSQL(Sql)

        If tbPSys.Rows.Count > 0 Then
            Return cEnc.DecryptString(tbPSys.Rows(0).Item("DSC_PARAMETRO_SISTEMA"))
        Else
            ' Classifies the default on insert. For "30", IsNumeric is True, so IND_NUMERICO=1 and
            ' IND_LITERAL=0. For "abc" or an empty default, IND_NUMERICO=0 and IND_LITERAL=1.
            ' IND_LOGICO is always 0.
            Sql = "INSERT INTO PARAMETRO_SISTEMA " & _
              "(NOM_PARAMETRO_SISTEMA,DSC_SISTEMA,DSC_PARAMETRO_SISTEMA,IND_NUMERICO,IND_LOGICO,IND_LITERAL) " & _
              "VALUES " & _
              "('" & Replace(sParName, "'", "''") & "','" & Replace(sModulo, "'", "''") & "','" & cEnc.EncryptString(sDefault) & "'," & IIf(IsNumeric(sDefault), "1", "0") & _
              ",0," & IIf(Not IsNumeric(sDefault), "1", "0") & ")"

            ADados.ExecuteCommand(New System.Data.SQLite.SQLiteCommand(Sql), CommandType.Text)

            ' Returns the plain default, not the encrypted text that was stored.
            Return sDefault
        End If

    End Function

    ''' <summary>Retorna o tipo de acesso do usuário para a tela</summary>
    ''' <param name="PkCodUsuario" type="int">Código do Usuário.</param>
    ''' <param name="sNomRotina" type="string">Nome do Formulário/Rotina a ser verificado.</param>
    ''' <returns>iPermissao</returns>
    Public Function GetPAcesso(ByVal PkCodUsuario As Integer, ByVal sNomRotina As String, ByVal sDscRotina As String, ByVal PkCodUnidade As Integer, ByVal Tipo As iTipoAcesso) As iPermissao

        ' A code of 0, or (below) a code with no Usuario row, both yield NotLoggedIn without
        ' touching rotina_sistema.
        If PkCodUsuario = 0 Then Return iPermissao.NotLoggedIn

        Dim tbRotina As DataTable
        Dim tbSysRotina As DataTable
        Dim Sql As String

        Sql = "Select Nom_Acesso,Ind_Administrador From Usuario Where Cod_Usuario = " & PkCodUsuario

        tbSysRotina = ADados.ConsultarSQL(Sql)

        If tbSysRotina.Rows.Count = 0 Then Return iPermissao.NotLoggedIn

        ' Administrators always get AdminOfSystem, whatever permissao_acesso holds. The only side
        ' effect is registering the routine if it is unknown.
        If tbSysRotina.Rows(0).Item("Ind_Administrador") Then

            Sql = "select cod_rotina_sistema from rotina_sistema " & _
                  "where nom_rotina_sistema = '" & cEnc.EncryptString(UCase(sNomRotina)) & "'"

            ' Auto-registers a screen the first time it is checked. Only the ind_ flag matching
            ' Tipo is set to 1, and it is never blocked.
            If ADados.ConsultarSQL(Sql).Rows.Count = 0 Then
                Sql = "insert into rotina_sistema(nom_rotina_sistema, ind_bloqueado, ind_processamento, ind_consulta, ind_cadastro, ind_permissao_interna, dsc_rotina, ind_manutencao, ind_monitora_transacao, dat_ctr_inclusao, nom_ctr_acesso, nom_ctr_processo)  " & _
                    "values ('" & cEnc.EncryptString(UCase(sNomRotina)) & "',0" & _
                    " ," & IIf(Tipo = iTipoAcesso.Processamento, 1, 0) & _
                    " ," & IIf(Tipo = iTipoAcesso.Consulta, 1, 0) & _
                    " ," & IIf(Tipo = iTipoAcesso.Cadastro, 1, 0) & _
                    " ," & IIf(Tipo = iTipoAcesso.PermissaoInterna, 1, 0) & _
                    ",'" & Replace(sDscRotina, "'", "''") & "', 0, 0, getdate(), 'Sys:Admin', 'GetPAcesso')"

                ADados.ExecuteCommand(New System.Data.SQLite.SQLiteCommand(Sql), CommandType.Text)
            End If

            Return iPermissao.AdminOfSystem
        Else
            ' Non-admins need a permissao_acesso row joined to the routine, matched by user code
            ' and encrypted upper-case routine name. Only the first row is used.
            Sql = "select rs.cod_rotina_sistema, rs.nom_rotina_sistema, rs.dsc_rotina, pa.dat_ultimo_acesso, " & _
                    "rs.ind_bloqueado, pa.ind_inclusao, " & _
                    " pa.ind_alteracao, pa.ind_exclusao, rs.ind_processamento, rs.ind_consulta, rs.ind_cadastro, rs.ind_permissao_interna " & _
                  " from permissao_acesso pa " & _
                    " inner join rotina_sistema rs on pa.cod_rotina_sistema = rs.cod_rotina_sistema " & _
                  " where pa.cod_usuario = " & PkCodUsuario & " and rs.nom_rotina_sistema = '" & cEnc.EncryptString(UCase(sNomRotina)) & "'"

            tbRotina = ADados.ConsultarSQL(Sql)

            If tbRotina.Rows.Count > 0 Then
                Dim drRotina As DataRow
                drRotina = tbRotina.Rows(0)

                ' Registration screens map the three per-user flags (inclusion, change, deletion)
                ' to a permission, and all eight combinations are covered. For example, inclusion
                ' and change without deletion gives C_AlterarIncluir, while inclusion alone gives
                ' Processamento.
                If drRotina.Item("Ind_Cadastro") Then
                    If CType(drRotina.Item("Ind_Inclusao"), Boolean) And _
                        CType(drRotina.Item("Ind_Alteracao"), Boolean) And _
                        CType(drRotina.Item("Ind_Exclusao"), Boolean) Then
                        GetPAcesso = iPermissao.C_AlterarIncluirExcluir
                    ElseIf CType(drRotina.Item("Ind_Inclusao"), Boolean) And _
                        CType(drRotina.Item("Ind_Alteracao"), Boolean) And _
                        Not CType(drRotina.Item("Ind_Exclusao"), Boolean) Then
                        GetPAcesso = iPermissao.C_AlterarIncluir
                    ElseIf CType(drRotina.Item("Ind_Inclusao"), Boolean) And _
                        Not CType(drRotina.Item("Ind_Alteracao"), Boolean) And _
                        Not CType(drRotina.Item("Ind_Exclusao"), Boolean) Then
                        GetPAcesso = iPermissao.Processamento
                    ElseIf Not CType(drRotina.Item("Ind_Inclusao"), Boolean) And _
                        Not CType(drRotina.Item("Ind_Alteracao"), Boolean) And _
                        Not CType(drRotina.Item("Ind_Exclusao"), Boolean) Then
                        GetPAcesso = iPermissao.C_Listar
                    ElseIf Not CType(drRotina.Item("Ind_Inclusao"), Boolean) And _
                        Not CType(drRotina.Item("Ind_Alteracao"), Boolean) And _
                        CType(drRotina.Item("Ind_Exclusao"), Boolean) Then
                        GetPAcesso = iPermissao.C_Excluir
                    ElseIf Not CType(drRotina.Item("Ind_Inclusao"), Boolean) And _
                        CType(drRotina.Item("Ind_Alteracao"), Boolean) And _
                        drRotina.Item("Ind_Exclusao") = True Then
                        GetPAcesso = iPermissao.C_AlterarExcluir
                    ElseIf Not CType(drRotina.Item("Ind_Inclusao"), Boolean) And _
                        CType(drRotina.Item("Ind_Alteracao"), Boolean) And _
                        Not CType(drRotina.Item("Ind_Exclusao"), Boolean) Then
                        GetPAcesso = iPermissao.C_Alterar
                    ElseIf CType(drRotina.Item("Ind_Inclusao"), Boolean) And _
                        Not CType(drRotina.Item("Ind_Alteracao"), Boolean) And _
                        CType(drRotina.Item("Ind_Exclusao"), Boolean) Then
                        GetPAcesso = iPermissao.C_ExcluirIncluir
                    End If
                Else

                    ' Other screens use routine-level flags in priority order: blocked, then
                    ' processing, then query, then internal. If none is set, the result keeps its
                    ' default 0, which is NotLoggedIn.
                    If drRotina.Item("ind_bloqueado") Then
                        GetPAcesso = iPermissao.Negado
                    ElseIf drRotina.Item("ind_processamento") Then
                        GetPAcesso = iPermissao.Processamento
                    ElseIf drRotina.Item("ind_consulta") Then
                        GetPAcesso = iPermissao.Consulta
                    ElseIf drRotina.Item("ind_permissao_interna") Then
                        GetPAcesso = iPermissao.PermissaoInterna
                    End If

                End If

                'Em caso de problemas com o sistema. Para o caso de ter mudado a ação via interface...
                If CType(drRotina.Item("ind_processamento"), Boolean) And Tipo <> iTipoAcesso.Processamento Or _
                    CType(drRotina.Item("ind_consulta"), Boolean) And Tipo <> iTipoAcesso.Consulta Or _
                    CType(drRotina.Item("ind_permissao_interna"), Boolean) And Tipo <> iTipoAcesso.PermissaoInterna Or _
                    CType(drRotina.Item("ind_cadastro"), Boolean) And Tipo <> iTipoAcesso.Cadastro Then

                    ' Realigns the stored routine type with the Tipo the caller passed. Only the
                    ' first mismatching flag, checked in the order processing, query, internal,
                    ' registration, is cleared. The permission already chosen came from the old
                    ' flags, so the change shows from the next call on.
                    Sql = "update rotina_sistema set "
                    If CType(drRotina.Item("ind_processamento"), Boolean) And Tipo <> iTipoAcesso.Processamento Then
                        Sql += " ind_processamento = 0 "
                    ElseIf CType(drRotina.Item("ind_consulta"), Boolean) And Tipo <> iTipoAcesso.Consulta Then
                        Sql += " ind_consulta = 0 "
                    ElseIf CType(drRotina.Item("ind_permissao_interna"), Boolean) And Tipo <> iTipoAcesso.PermissaoInterna Then
                        Sql += " ind_permissao_interna = 0 "
                    ElseIf CType(drRotina.Item("ind_cadastro"), Boolean) And Tipo <> iTipoAcesso.Cadastro Then
                        Sql += " ind_cadastro = 0 "
                    End If
                    ' Builds the column from the enum name. Processamento becomes
                    ' ind_Processamento and PermissaoInterna becomes ind_Permissao_Interna. For a
                    ' stored query routine checked as Processamento, the statement reads "set
                    ' ind_consulta = 0 , ind_Processamento = 1 where cod_rotina_sistema = N".
                    Sql &= ", ind_" & Replace(Tipo.ToString(), "Interna", "_Interna") & " = 1 where cod_rotina_sistema = " & drRotina.Item("cod_rotina_sistema")

                    ADados.ExecuteCommand(New System.Data.SQLite.SQLiteCommand(Sql), CommandType.Text)
                End If

                drRotina = Nothing
            Else

                ' Without a permission row, the routine is still registered if unknown, so it
                ' becomes available for granting. The user is denied.
                Sql = "select cod_rotina_sistema from rotina_sistema " & _
                        "where nom_rotina_sistema = '" & cEnc.EncryptString(UCase(sNomRotina)) & "'"

                If ADados.ConsultarSQL(Sql).Rows.Count = 0 Then
                    Sql = "insert into rotina_sistema(nom_rotina_sistema, ind_bloqueado, ind_processamento, ind_consulta, ind_cadastro, ind_permissao_interna, dsc_rotina, ind_manutencao, ind_monitora_transacao, dat_ctr_inclusao, nom_ctr_acesso, nom_ctr_processo)  " & _
                        "values ('" & cEnc.EncryptString(UCase(sNomRotina)) & "',0" & _
                        " ," & IIf(Tipo = iTipoAcesso.Processamento, 1, 0) & _
                        " ," & IIf(Tipo = iTipoAcesso.Consulta, 1, 0) & _
                        " ," & IIf(Tipo = iTipoAcesso.Cadastro, 1, 0) & _
                        " ," & IIf(Tipo = iTipoAcesso.PermissaoInterna, 1, 0) & _
                        ",'" & Replace(sDscRotina, "'", "''") & "', 0, 0, getdate(), 'Sys:Admin', 'GetPAcesso')"

                    ADados.ExecuteCommand(New System.Data.SQLite.SQLiteCommand(Sql), CommandType.Text)
                End If

                Return iPermissao.Negado
            End If

        End If


    End Function

    Public Function SendMail(ByVal Servidor As String, ByVal De As String, ByVal Para As String, ByVal CC As String, ByVal CCO As String, ByVal Assunto As String, ByVal Texto As String) As Boolean

        ' Servidor is "host" or "host:port"; failures answer False like SendMail_CDO.
        Try
            ' MailAddressCollection takes comma-separated addresses, so semicolon-separated lists
            ' are converted first. The body is always sent as HTML.
            Using oMail As New MailMessage(De, Para.Replace(";", ","), Assunto, Texto)
                oMail.IsBodyHtml = True
                If CC <> "" Then oMail.CC.Add(CC.Replace(";", ","))
                If CCO <> "" Then oMail.Bcc.Add(CCO.Replace(";", ","))
                ' For "smtp.local:587", the client uses host smtp.local and port 587. Without a
                ' colon it uses port 25. A non-numeric port makes CInt throw, which ends in False.
                Dim sServidor() As String = Servidor.Split(":"c)
                Using oSmtp As New SmtpClient(sServidor(0), If(sServidor.Length > 1, CInt(sServidor(1)), 25))
                    oSmtp.Send(oMail)
                End Using
            End Using
            Return True
        Catch ex As Exception
            ' Any failure, including a malformed address or a refused connection, becomes False
            ' with the exception discarded.
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Sends through a late-bound COM message object created by ProgID. If that component is not
    ''' registered, CreateObject throws and the function returns False. The configuration fields are
    ''' committed with Fields.Update before the addresses and body are set. Unlike SendMail, the
    ''' address lists are passed through unchanged.
    ''' </summary>
    Public Function SendMail_CDO(ByVal Servidor As String, ByVal De As String, ByVal Para As String, ByVal CC As String, ByVal CCO As String, ByVal Assunto As String, ByVal Texto As String) As Boolean

        Dim olMail
        ' Everything, from object creation to Send, runs inside the Try, so the caller only ever
        ' sees True or False.
        Try
10:         olMail = CreateObject("CDO.Message")
20:         olMail.Configuration.Fields("http://schemas.microsoft.com/cdo/configuration/sendusing").Value = "2"
30:         olMail.Configuration.Fields("http://schemas.microsoft.com/cdo/configuration/smtpserver").Value = Servidor
40:         olMail.Configuration.Fields("http://schemas.microsoft.com/cdo/configuration/smtpauthenticate").Value = "0"
50:         olMail.Configuration.Fields.Update()
60:         olMail.To = Para
70:         olMail.From = De
80:         olMail.Cc = CC
90:         olMail.BCC = CCO
100:        olMail.Subject = Assunto
110:        olMail.HTMLBody = Texto
120:        olMail.Send()
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Same as the previous overload, but also attaches the one file at sArquivo by path. A missing
    ''' file makes AddAttachment throw, and no mail is sent.
    ''' </summary>
    Public Function SendMail_CDO(ByVal Servidor As String, ByVal De As String, ByVal Para As String, ByVal CC As String, ByVal CCO As String, ByVal Assunto As String, ByVal Texto As String, ByVal sArquivo As String) As Boolean


        Dim olMail
        Try
10:         olMail = CreateObject("CDO.Message")

20:         olMail.Configuration.Fields("http://schemas.microsoft.com/cdo/configuration/sendusing").Value = "2"
30:         olMail.Configuration.Fields("http://schemas.microsoft.com/cdo/configuration/smtpserver").Value = Servidor
40:         olMail.Configuration.Fields("http://schemas.microsoft.com/cdo/configuration/smtpauthenticate").Value = "0"

50:         olMail.Configuration.Fields.Update()
60:         olMail.To = Para
70:         olMail.From = De
80:         olMail.Cc = CC
90:         olMail.BCC = CCO
100:        olMail.Subject = Assunto
110:        olMail.HTMLBody = Texto

120:        olMail.AddAttachment(sArquivo)

            olMail.Send()
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Attaches every path in sArquivos before sending. An empty array sends with no attachments,
    ''' and the first path that fails stops the whole send.
    ''' </summary>
    Public Function SendMail_CDO(ByVal Servidor As String, ByVal De As String, ByVal Para As String, ByVal CC As String, ByVal CCO As String, ByVal Assunto As String, ByVal Texto As String, ByVal sArquivos() As String) As Boolean

        Dim olMail
        Dim sArquivo As String

        Try
10:         olMail = CreateObject("CDO.Message")
20:         olMail.Configuration.Fields("http://schemas.microsoft.com/cdo/configuration/sendusing").Value = "2"
30:         olMail.Configuration.Fields("http://schemas.microsoft.com/cdo/configuration/smtpserver").Value = Servidor
40:         olMail.Configuration.Fields("http://schemas.microsoft.com/cdo/configuration/smtpauthenticate").Value = "0"
50:         olMail.Configuration.Fields.Update()
60:         olMail.To = Para
70:         olMail.From = De
80:         olMail.Cc = CC
90:         olMail.BCC = CCO
100:        olMail.Subject = Assunto
110:        olMail.HTMLBody = Texto

            ' Attachments are added in array order. A Nothing array throws here and is reported as
            ' False.
            For Each sArquivo In sArquivos
120:            olMail.AddAttachment(sArquivo)
            Next

130:        olMail.Send()
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

End Module
