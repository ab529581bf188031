' Persists and loads rows of the SQLite USUARIO table for a record type whose fields come from
' csUsuarioFields. Submit walks a list of records and, according to each record's Status, sends a
' parameterized INSERT, UPDATE or DELETE through this instance's DBAccess object, then marks the
' record NoChange and, for inserts, stores the new key. Both GetDetail overloads run a SELECT and
' pass the DataTable to AtualizaCampos, which either fills this instance or builds a list of new
' records, depending on which overload called it. Loaded records come back with Status NoChange,
' so Submit writes them only after their Status is changed.
Imports System.Data.SQLite
Imports GALRANIA.Dados.MConfig
Imports DBAccess

Public Class csUsuario
     Inherits csUsuarioFields

    ''' <summary>
    ''' Database gateway created once per instance in the constructor and used by Submit and both
    ''' GetDetail overloads for every command and query.
    ''' </summary>
    Private ADados As DBAccess
     Public Sub New()
		ADados = New DBAccess()
	End Sub
    

	Public Sub Submit()
		' Wraps this instance in a one-element list so that saving a single record follows the
		' same path as saving a batch.
		Submit((New csUsuarioFields() {Me}).ToList())
	End Sub
    ''' <summary>
    ''' Each record is sent as its own command, with no transaction across the list. If
    ''' ExecuteCommand throws, the loop stops. Records already processed have been written and reset
    ''' to NoChange, while the failing record and the ones after it keep their Status, so calling
    ''' Submit again on the same list retries only those.
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csUsuarioFields))
        Dim CMD As SQLiteCommand
		' Named-parameter marker. Every placeholder in the SQL text and every parameter name below
		' are built from it, so the two must keep matching exactly.
		Dim sPrefix As String = "@"
        For Each C In csFieldsClass
            ' Unchanged records are skipped without any database call.
            If C.Status = enumDBStatus.NoChange Then Continue For
            ' A fresh command per record keeps one record's parameters from carrying over into the
            ' next record's statement.
            CMD = New SQLiteCommand()
            ' Receives the integer returned by ExecuteCommand. Only the Add case uses it, as the
            ' new primary key.
            Dim iLast As Integer
            With CMD
                Select Case C.Status
                    Case enumDBStatus.Add, enumDBStatus.Edit
                        ' Add and Edit share the parameter binding that follows. Only the SQL text
                        ' and the key handling differ between them.
                        If C.Status = enumDBStatus.Add Then
                            .CommandText = "INSERT INTO USUARIO(NOM_USUARIO,DSC_SENHA,NOM_ACESSO,DSC_MOTIVO_BLOQUEIO,END_EMAIL,DAT_EXPIRACAO_SENHA,DAT_ALTERA_SENHA,IND_BLOQUEIO,IND_ADMINISTRADOR,DAT_ULTIMO_ACESSO,DAT_BLOQUEIO,DAT_TERMINO_BLOQUEIO,IND_MONITORA_ACESSO,QTD_DIA_TROCA_SENHA,IND_CONSULTA_GLOBAL,IND_LIBERA_BLOQUEIO,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO,NOM_CTR_PROCESSO,NOM_IMPRESSORA_PADRAO,COD_FILIADO,COD_PERFIL_USUARIO,COD_FEDERACAO,DSC_TIPO_USUARIO,COD_ATLETA,COD_PROFISSIONAL_FILIADO,COD_OFICIAL,DSC_DIGITAL_DEDO1,DSC_DIGITAL_DEDO2,ind_financeiro,DAT_ULTIMO_ACESSO_APLICATIVO,NOM_ARQUIVO_AVATAR,IND_PARTICIPA_ATA,COD_LIGA_ESPORTIVA)" & _
							"VALUES (" & sPrefix & "NOM_USUARIO," & sPrefix & "DSC_SENHA," & sPrefix & "NOM_ACESSO," & sPrefix & "DSC_MOTIVO_BLOQUEIO," & sPrefix & "END_EMAIL," & sPrefix & "DAT_EXPIRACAO_SENHA," & sPrefix & "DAT_ALTERA_SENHA," & sPrefix & "IND_BLOQUEIO," & sPrefix & "IND_ADMINISTRADOR," & sPrefix & "DAT_ULTIMO_ACESSO," & sPrefix & "DAT_BLOQUEIO," & sPrefix & "DAT_TERMINO_BLOQUEIO," & sPrefix & "IND_MONITORA_ACESSO," & sPrefix & "QTD_DIA_TROCA_SENHA," & sPrefix & "IND_CONSULTA_GLOBAL," & sPrefix & "IND_LIBERA_BLOQUEIO," & sPrefix & "DAT_CTR_INCLUSAO," & sPrefix & "NOM_CTR_ACESSO," & sPrefix & "NOM_CTR_PROCESSO," & sPrefix & "NOM_IMPRESSORA_PADRAO," & sPrefix & "COD_FILIADO," & sPrefix & "COD_PERFIL_USUARIO," & sPrefix & "COD_FEDERACAO," & sPrefix & "DSC_TIPO_USUARIO," & sPrefix & "COD_ATLETA," & sPrefix & "COD_PROFISSIONAL_FILIADO," & sPrefix & "COD_OFICIAL," & sPrefix & "DSC_DIGITAL_DEDO1," & sPrefix & "DSC_DIGITAL_DEDO2," & sPrefix & "ind_financeiro," & sPrefix & "DAT_ULTIMO_ACESSO_APLICATIVO," & sPrefix & "NOM_ARQUIVO_AVATAR," & sPrefix & "IND_PARTICIPA_ATA," & sPrefix & "COD_LIGA_ESPORTIVA);"
                            ' The SELECT last_insert_rowid() appended to the batch returns the row
                            ' id SQLite assigned to the inserted row. That value comes back as
                            ' iLast and becomes the record's key.
                            .CommandText &= "SELECT last_insert_rowid();"
                            .Parameters.Add(sPrefix & "COD_USUARIO", System.Data.DbType.Int32)
                        Else
                            ' The UPDATE sets every column from the record, not just the changed
                            ' ones, so any field left at its default overwrites the stored value.
                            .CommandText = "UPDATE USUARIO SET " & _
                                            "NOM_USUARIO = " & sPrefix & "NOM_USUARIO," & _
			                                "DSC_SENHA = " & sPrefix & "DSC_SENHA," & _
			                                "NOM_ACESSO = " & sPrefix & "NOM_ACESSO," & _
			                                "DSC_MOTIVO_BLOQUEIO = " & sPrefix & "DSC_MOTIVO_BLOQUEIO," & _
			                                "END_EMAIL = " & sPrefix & "END_EMAIL," & _
			                                "DAT_EXPIRACAO_SENHA = " & sPrefix & "DAT_EXPIRACAO_SENHA," & _
			                                "DAT_ALTERA_SENHA = " & sPrefix & "DAT_ALTERA_SENHA," & _
			                                "IND_BLOQUEIO = " & sPrefix & "IND_BLOQUEIO," & _
			                                "IND_ADMINISTRADOR = " & sPrefix & "IND_ADMINISTRADOR," & _
			                                "DAT_ULTIMO_ACESSO = " & sPrefix & "DAT_ULTIMO_ACESSO," & _
			                                "DAT_BLOQUEIO = " & sPrefix & "DAT_BLOQUEIO," & _
			                                "DAT_TERMINO_BLOQUEIO = " & sPrefix & "DAT_TERMINO_BLOQUEIO," & _
			                                "IND_MONITORA_ACESSO = " & sPrefix & "IND_MONITORA_ACESSO," & _
			                                "QTD_DIA_TROCA_SENHA = " & sPrefix & "QTD_DIA_TROCA_SENHA," & _
			                                "IND_CONSULTA_GLOBAL = " & sPrefix & "IND_CONSULTA_GLOBAL," & _
			                                "IND_LIBERA_BLOQUEIO = " & sPrefix & "IND_LIBERA_BLOQUEIO," & _
			                                "DAT_CTR_INCLUSAO = " & sPrefix & "DAT_CTR_INCLUSAO," & _
			                                "NOM_CTR_ACESSO = " & sPrefix & "NOM_CTR_ACESSO," & _
			                                "NOM_CTR_PROCESSO = " & sPrefix & "NOM_CTR_PROCESSO," & _
			                                "NOM_IMPRESSORA_PADRAO = " & sPrefix & "NOM_IMPRESSORA_PADRAO," & _
			                                "COD_FILIADO = " & sPrefix & "COD_FILIADO," & _
			                                "COD_PERFIL_USUARIO = " & sPrefix & "COD_PERFIL_USUARIO," & _
			                                "COD_FEDERACAO = " & sPrefix & "COD_FEDERACAO," & _
			                                "DSC_TIPO_USUARIO = " & sPrefix & "DSC_TIPO_USUARIO," & _
			                                "COD_ATLETA = " & sPrefix & "COD_ATLETA," & _
			                                "COD_PROFISSIONAL_FILIADO = " & sPrefix & "COD_PROFISSIONAL_FILIADO," & _
			                                "COD_OFICIAL = " & sPrefix & "COD_OFICIAL," & _
			                                "DSC_DIGITAL_DEDO1 = " & sPrefix & "DSC_DIGITAL_DEDO1," & _
			                                "DSC_DIGITAL_DEDO2 = " & sPrefix & "DSC_DIGITAL_DEDO2," & _
			                                "ind_financeiro = " & sPrefix & "ind_financeiro," & _
			                                "DAT_ULTIMO_ACESSO_APLICATIVO = " & sPrefix & "DAT_ULTIMO_ACESSO_APLICATIVO," & _
			                                "NOM_ARQUIVO_AVATAR = " & sPrefix & "NOM_ARQUIVO_AVATAR," & _
			                                "IND_PARTICIPA_ATA = " & sPrefix & "IND_PARTICIPA_ATA," & _
			                                "COD_LIGA_ESPORTIVA = " & sPrefix & "COD_LIGA_ESPORTIVA WHERE COD_USUARIO = " & _
			                                sPrefix & "COD_USUARIO"
							' For updates, the key selects the row in the WHERE clause and is
							' bound from PKCODUSUARIO.
							.Parameters.Add(sPrefix & "COD_USUARIO", System.Data.DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(sPrefix & "COD_USUARIO").Value = C.PKCODUSUARIO
                        End If
                        ' The shared field bindings serve both the INSERT and the UPDATE text.
                        ' Adding a column means editing both SQL strings and adding one binding
                        ' here, with a matching name and DbType.
                        .Parameters.Add(sPrefix & "NOM_USUARIO", System.Data.DbType.String).Value = C.NOMUSUARIO
										.Parameters.Add(sPrefix & "DSC_SENHA", System.Data.DbType.String).Value = C.DSCSENHA
										.Parameters.Add(sPrefix & "NOM_ACESSO", System.Data.DbType.String).Value = C.NOMACESSO
										.Parameters.Add(sPrefix & "DSC_MOTIVO_BLOQUEIO", System.Data.DbType.String).Value = C.DSCMOTIVOBLOQUEIO
										.Parameters.Add(sPrefix & "END_EMAIL", System.Data.DbType.String).Value = C.ENDEMAIL
										.Parameters.Add(sPrefix & "DAT_EXPIRACAO_SENHA", System.Data.DbType.DateTime).Value = C.DATEXPIRACAOSENHA
										.Parameters.Add(sPrefix & "DAT_ALTERA_SENHA", System.Data.DbType.DateTime).Value = C.DATALTERASENHA
										.Parameters.Add(sPrefix & "IND_BLOQUEIO", System.Data.DbType.Boolean).Value = C.INDBLOQUEIO
										.Parameters.Add(sPrefix & "IND_ADMINISTRADOR", System.Data.DbType.Boolean).Value = C.INDADMINISTRADOR
										.Parameters.Add(sPrefix & "DAT_ULTIMO_ACESSO", System.Data.DbType.DateTime).Value = C.DATULTIMOACESSO
										.Parameters.Add(sPrefix & "DAT_BLOQUEIO", System.Data.DbType.DateTime).Value = C.DATBLOQUEIO
										.Parameters.Add(sPrefix & "DAT_TERMINO_BLOQUEIO", System.Data.DbType.DateTime).Value = C.DATTERMINOBLOQUEIO
										.Parameters.Add(sPrefix & "IND_MONITORA_ACESSO", System.Data.DbType.Boolean).Value = C.INDMONITORAACESSO
										.Parameters.Add(sPrefix & "QTD_DIA_TROCA_SENHA", System.Data.DbType.Int32).Value = C.QTDDIATROCASENHA
										.Parameters.Add(sPrefix & "IND_CONSULTA_GLOBAL", System.Data.DbType.Boolean).Value = C.INDCONSULTAGLOBAL
										.Parameters.Add(sPrefix & "IND_LIBERA_BLOQUEIO", System.Data.DbType.Boolean).Value = C.INDLIBERABLOQUEIO
										.Parameters.Add(sPrefix & "DAT_CTR_INCLUSAO", System.Data.DbType.DateTime).Value = C.DATCTRINCLUSAO
										.Parameters.Add(sPrefix & "NOM_CTR_ACESSO", System.Data.DbType.String).Value = C.NOMCTRACESSO
										.Parameters.Add(sPrefix & "NOM_CTR_PROCESSO", System.Data.DbType.String).Value = C.NOMCTRPROCESSO
										.Parameters.Add(sPrefix & "NOM_IMPRESSORA_PADRAO", System.Data.DbType.String).Value = C.NOMIMPRESSORAPADRAO
										.Parameters.Add(sPrefix & "COD_FILIADO", System.Data.DbType.Int32).Value = C.CODFILIADO
										.Parameters.Add(sPrefix & "COD_PERFIL_USUARIO", System.Data.DbType.Int32).Value = C.CODPERFILUSUARIO
										.Parameters.Add(sPrefix & "COD_FEDERACAO", System.Data.DbType.Int32).Value = C.CODFEDERACAO
										.Parameters.Add(sPrefix & "DSC_TIPO_USUARIO", System.Data.DbType.String).Value = C.DSCTIPOUSUARIO
										.Parameters.Add(sPrefix & "COD_ATLETA", System.Data.DbType.Int32).Value = C.CODATLETA
										.Parameters.Add(sPrefix & "COD_PROFISSIONAL_FILIADO", System.Data.DbType.Int32).Value = C.CODPROFISSIONALFILIADO
										.Parameters.Add(sPrefix & "COD_OFICIAL", System.Data.DbType.Int32).Value = C.CODOFICIAL
										.Parameters.Add(sPrefix & "DSC_DIGITAL_DEDO1", System.Data.DbType.String).Value = C.DSCDIGITALDEDO1
										.Parameters.Add(sPrefix & "DSC_DIGITAL_DEDO2", System.Data.DbType.String).Value = C.DSCDIGITALDEDO2
										.Parameters.Add(sPrefix & "ind_financeiro", System.Data.DbType.Boolean).Value = C.indfinanceiro
										.Parameters.Add(sPrefix & "DAT_ULTIMO_ACESSO_APLICATIVO", System.Data.DbType.DateTime).Value = C.DATULTIMOACESSOAPLICATIVO
										.Parameters.Add(sPrefix & "NOM_ARQUIVO_AVATAR", System.Data.DbType.String).Value = C.NOMARQUIVOAVATAR
										.Parameters.Add(sPrefix & "IND_PARTICIPA_ATA", System.Data.DbType.Boolean).Value = C.INDPARTICIPAATA
										.Parameters.Add(sPrefix & "COD_LIGA_ESPORTIVA", System.Data.DbType.Int32).Value = C.CODLIGAESPORTIVA

                    ' A delete binds only the key. The other fields of the record are ignored.
                    Case enumDBStatus.Delete
                        .CommandText =
                            "DELETE FROM USUARIO WHERE COD_USUARIO = " & sPrefix & "COD_USUARIO"
                            .Parameters.Add(sPrefix & "COD_USUARIO", System.Data.DbType.Int32).Value = C.PKCODUSUARIO
                End Select
            End With

            ' Runs the statement, then for adds copies the returned row id into the key. Every
            ' processed record ends as NoChange, so a second Submit on the same list sends nothing
            ' for it.
            iLast = ADados.ExecuteCommand(CMD, CommandType.Text)
            If C.Status = enumDBStatus.Add Then C.PKCODUSUARIO = iLast
            C.Status = enumDBStatus.NoChange
        Next
    End Sub
    
          ''' <summary>
          ''' Maps DataTable rows onto records, replacing each DBNull with a type default. Depending
          ''' on the caller, it either returns a new list or writes into this instance and returns
          ''' Nothing.
          ''' </summary>
          Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csUsuarioFields)
        ' Decides the mode by looking at the calling method's first parameter name. For
        ' GetDetail("COD_PERFIL_USUARIO = 2"), frame 1 is the overload whose parameter is sWhere,
        ' so the result is True and a list is built. For GetDetail(7), the parameter is
        ' PKCODUSUARIO, so the result is False and the rows are written into Me. Renaming sWhere
        ' silently switches the overload to in-place mode.
        Dim bIsList = (New StackTrace(True)).GetFrame(1).GetMethod.GetParameters()(0).Name = "sWhere"
        Dim oRet As List(Of csUsuarioFields)
        If bIsList Then oRet = New List(Of csUsuarioFields)
        Dim c As csUsuarioFields, x As DataRow
        For Each x In dtbAtualiza.Rows
            If bIsList Then
                c = New csUsuarioFields
            Else
        		' In single-record mode, each row overwrites the same instance, so when several
        		' rows match, the last row's values are the ones kept. With an empty table, Me is
        		' left untouched, because LimpaVar is never reached.
        		c = Me
			End If
            ' The target is reset before the columns are copied in.
            c.LimpaVar() 
            With x
							' Each column is read by name, so the DataTable must contain every
							' column listed here, which the SELECT * queries supply. Null defaults
							' are 0 for codes and counts, String.Empty for text, False for flags,
							' and New DateTime() for dates, which is DateTime.MinValue. A stored
							' null therefore reads back the same as a real zero, empty string or
							' false.
							c.PKCODUSUARIO = IIf(.Item("COD_USUARIO") Is DBNull.Value, 0, .Item("COD_USUARIO"))
							c.NOMUSUARIO = IIf(.Item("NOM_USUARIO") Is DBNull.Value, String.Empty, .Item("NOM_USUARIO"))
							c.DSCSENHA = IIf(.Item("DSC_SENHA") Is DBNull.Value, String.Empty, .Item("DSC_SENHA"))
							c.NOMACESSO = IIf(.Item("NOM_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_ACESSO"))
							c.DSCMOTIVOBLOQUEIO = IIf(.Item("DSC_MOTIVO_BLOQUEIO") Is DBNull.Value, String.Empty, .Item("DSC_MOTIVO_BLOQUEIO"))
							c.ENDEMAIL = IIf(.Item("END_EMAIL") Is DBNull.Value, String.Empty, .Item("END_EMAIL"))
							c.DATEXPIRACAOSENHA = IIf(.Item("DAT_EXPIRACAO_SENHA") Is DBNull.Value, New DateTime(), .Item("DAT_EXPIRACAO_SENHA"))
							c.DATALTERASENHA = IIf(.Item("DAT_ALTERA_SENHA") Is DBNull.Value, New DateTime(), .Item("DAT_ALTERA_SENHA"))
							c.INDBLOQUEIO = IIf(.Item("IND_BLOQUEIO") Is DBNull.Value, False, .Item("IND_BLOQUEIO"))
							c.INDADMINISTRADOR = IIf(.Item("IND_ADMINISTRADOR") Is DBNull.Value, False, .Item("IND_ADMINISTRADOR"))
							c.DATULTIMOACESSO = IIf(.Item("DAT_ULTIMO_ACESSO") Is DBNull.Value, New DateTime(), .Item("DAT_ULTIMO_ACESSO"))
							c.DATBLOQUEIO = IIf(.Item("DAT_BLOQUEIO") Is DBNull.Value, New DateTime(), .Item("DAT_BLOQUEIO"))
							c.DATTERMINOBLOQUEIO = IIf(.Item("DAT_TERMINO_BLOQUEIO") Is DBNull.Value, New DateTime(), .Item("DAT_TERMINO_BLOQUEIO"))
							c.INDMONITORAACESSO = IIf(.Item("IND_MONITORA_ACESSO") Is DBNull.Value, False, .Item("IND_MONITORA_ACESSO"))
							c.QTDDIATROCASENHA = IIf(.Item("QTD_DIA_TROCA_SENHA") Is DBNull.Value, 0, .Item("QTD_DIA_TROCA_SENHA"))
							c.INDCONSULTAGLOBAL = IIf(.Item("IND_CONSULTA_GLOBAL") Is DBNull.Value, False, .Item("IND_CONSULTA_GLOBAL"))
							c.INDLIBERABLOQUEIO = IIf(.Item("IND_LIBERA_BLOQUEIO") Is DBNull.Value, False, .Item("IND_LIBERA_BLOQUEIO"))
							c.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, New DateTime(), .Item("DAT_CTR_INCLUSAO"))
							c.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
							c.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))
							c.NOMIMPRESSORAPADRAO = IIf(.Item("NOM_IMPRESSORA_PADRAO") Is DBNull.Value, String.Empty, .Item("NOM_IMPRESSORA_PADRAO"))
							c.CODFILIADO = IIf(.Item("COD_FILIADO") Is DBNull.Value, 0, .Item("COD_FILIADO"))
							c.CODPERFILUSUARIO = IIf(.Item("COD_PERFIL_USUARIO") Is DBNull.Value, 0, .Item("COD_PERFIL_USUARIO"))
							c.CODFEDERACAO = IIf(.Item("COD_FEDERACAO") Is DBNull.Value, 0, .Item("COD_FEDERACAO"))
							c.DSCTIPOUSUARIO = IIf(.Item("DSC_TIPO_USUARIO") Is DBNull.Value, String.Empty, .Item("DSC_TIPO_USUARIO"))
							c.CODATLETA = IIf(.Item("COD_ATLETA") Is DBNull.Value, 0, .Item("COD_ATLETA"))
							c.CODPROFISSIONALFILIADO = IIf(.Item("COD_PROFISSIONAL_FILIADO") Is DBNull.Value, 0, .Item("COD_PROFISSIONAL_FILIADO"))
							c.CODOFICIAL = IIf(.Item("COD_OFICIAL") Is DBNull.Value, 0, .Item("COD_OFICIAL"))
							c.DSCDIGITALDEDO1 = IIf(.Item("DSC_DIGITAL_DEDO1") Is DBNull.Value, String.Empty, .Item("DSC_DIGITAL_DEDO1"))
							c.DSCDIGITALDEDO2 = IIf(.Item("DSC_DIGITAL_DEDO2") Is DBNull.Value, String.Empty, .Item("DSC_DIGITAL_DEDO2"))
							c.indfinanceiro = IIf(.Item("ind_financeiro") Is DBNull.Value, False, .Item("ind_financeiro"))
							c.DATULTIMOACESSOAPLICATIVO = IIf(.Item("DAT_ULTIMO_ACESSO_APLICATIVO") Is DBNull.Value, New DateTime(), .Item("DAT_ULTIMO_ACESSO_APLICATIVO"))
							c.NOMARQUIVOAVATAR = IIf(.Item("NOM_ARQUIVO_AVATAR") Is DBNull.Value, String.Empty, .Item("NOM_ARQUIVO_AVATAR"))
							c.INDPARTICIPAATA = IIf(.Item("IND_PARTICIPA_ATA") Is DBNull.Value, False, .Item("IND_PARTICIPA_ATA"))
							c.CODLIGAESPORTIVA = IIf(.Item("COD_LIGA_ESPORTIVA") Is DBNull.Value, 0, .Item("COD_LIGA_ESPORTIVA"))
							' Marks the freshly loaded record as matching the database, so Submit
							' skips it until a caller changes its Status.
							c.Status = enumDBStatus.NoChange
            End With
            If bIsList Then oRet.Add(c)
        Next
        ' Returns Nothing in single-record mode, because oRet is only created when bIsList is
        ' True.
        Return oRet
    End Function

          ''' <summary>
          ''' Loads the row with the given key into this instance. The key is an Integer, so only
          ''' digits are concatenated into the SQL. If no row matches, the current field values and
          ''' Status stay as they were.
          ''' </summary>
          Public Sub GetDetail(ByVal PKCODUSUARIO As Integer)
        Dim sSQL = "select * from USUARIO where cod_USUARIO = " & PKCODUSUARIO
        Dim dt As New DataTable
        dt = ADados.ConsultarSQL(sSQL)
        AtualizaCampos(dt)
    End Sub

    ''' <summary>
    ''' NoInlining keeps this overload as its own stack frame, which the parameter-name check in
    ''' AtualizaCampos depends on to recognise list mode.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csUsuarioFields)
        Dim sSQL = "select * from USUARIO"
        ' The condition is appended verbatim after WHERE. An empty or whitespace-only sWhere
        ' returns every row of USUARIO.
        If Trim(sWhere) <> String.Empty Then sSQL &= " where " & sWhere
        Dim dt As New DataTable
        dt = ADados.ConsultarSQL(sSQL)
        Dim oRet = AtualizaCampos(dt)
        ' Guarantees callers a list. With no matching rows, it is empty rather than Nothing.
        If IsNothing(oRet) Then oRet = New List(Of csUsuarioFields)
        Return oRet
    End Function

End Class
