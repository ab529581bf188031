' Reads and writes rows of the SQLite ATLETA table, mapping each column to a property inherited
' from csAtletaFields. Submit turns each record's Status into an INSERT, UPDATE or DELETE, runs it
' through a DBAccess instance, copies the generated key into newly added records and resets their
' status to NoChange. GetDetail runs a SELECT through the same DBAccess and hands the DataTable to
' AtualizaCampos. AtualizaCampos either fills this instance (lookup by key) or builds a list of
' new records (lookup by filter), choosing between the two by inspecting the calling method's
' parameter name. Column names in the SQL text, the parameter names and the row lookups must all
' be kept in step when a column is added or renamed.
Imports System.Data
Imports System.Data.SQLite
''' <summary>
''' Adds persistence to the field holder it inherits, so one object can both carry an athlete's data
''' and save or reload it.
''' </summary>
Public Class csAtleta
	Inherits csAtletaFields
	''' <summary>
	''' Each csAtleta owns its own DBAccess, and every query and command issued by this class goes
	''' through it.
	''' </summary>
	Dim ADados As New DBAccess
	''' <summary>
	''' Saves this object alone by wrapping it in a one-element list, so it follows exactly the same
	''' status rules as a batch.
	''' </summary>
	Public Sub Submit()
		Submit(New List(Of csAtletaFields) From {Me})
	End Sub
	''' <summary>
	''' Processes the records one by one, issuing one command per record, so earlier records are
	''' already written if a later command throws. After a successful pass every record's Status is
	''' NoChange, so submitting the same objects again issues UPDATEs for them.
	''' </summary>
	Public Sub Submit(ByVal csFieldsClass As List(Of csAtletaFields))
		' The same "@" prefix is used both in the SQL placeholders and in the parameter names, so
		' both sides must change together.
		Dim sPar As String = "@"
		Dim cmdUpdate As SQLiteCommand
		For Each clLista As csAtletaFields In csFieldsClass
			' A fresh command per record keeps parameters from the previous record from piling up
			' in the collection, where a second parameter with the same name would clash.
			cmdUpdate = New SQLiteCommand
			With cmdUpdate
				' Add and NoChange share one branch because both send the full set of column
				' values; only the statement text differs.
				Select Case clLista.Status
					Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.NoChange
						' This is the NoChange path: an unchanged record is still written back
						' with an UPDATE of every column, keyed on PKCODATLETA.
						If Not clLista.Status = MConfig.enumDBStatus.Add Then
							.CommandText = "UPDATE ATLETA SET " & _
								"COD_REGISTRO_FMB = " & sPar & "COD_REGISTRO_FMB," & _
								"COD_REGISTRO_CBB = " & sPar & "COD_REGISTRO_CBB," & _
								"DAT_INICIO_INSCRICAO = " & sPar & "DAT_INICIO_INSCRICAO," & _
								"DAT_TERMINO_INSCRICAO = " & sPar & "DAT_TERMINO_INSCRICAO," & _
								"IND_APROVADO = " & sPar & "IND_APROVADO," & _
								"NOM_ATLETA = " & sPar & "NOM_ATLETA," & _
								"NOM_APELIDO_ATLETA = " & sPar & "NOM_APELIDO_ATLETA," & _
								"DAT_NASCIMENTO = " & sPar & "DAT_NASCIMENTO," & _
								"IND_MASCULINO_FEMININO = " & sPar & "IND_MASCULINO_FEMININO," & _
								"COD_FILIADO = " & sPar & "COD_FILIADO," & _
								"NUM_REGISTRO_GERAL = " & sPar & "NUM_REGISTRO_GERAL," & _
								"NUM_CPF = " & sPar & "NUM_CPF," & _
								"NUM_CERTIDAO_NASCIMENTO = " & sPar & "NUM_CERTIDAO_NASCIMENTO," & _
								"DSC_ENDERECO = " & sPar & "DSC_ENDERECO," & _
								"NOM_PAI = " & sPar & "NOM_PAI," & _
								"NOM_MAE = " & sPar & "NOM_MAE," & _
								"NUM_TELEFONE = " & sPar & "NUM_TELEFONE," & _
								"DSC_EMAIL = " & sPar & "DSC_EMAIL," & _
								"DAT_CTR_INCLUSAO = " & sPar & "DAT_CTR_INCLUSAO," & _
								"NOM_CTR_ACESSO = " & sPar & "NOM_CTR_ACESSO," & _
								"ESTADO_CIVIL = " & sPar & "ESTADO_CIVIL," & _
								"ALTURA_ATLETA = " & sPar & "ALTURA_ATLETA," & _
								"PESO_ATLETA = " & sPar & "PESO_ATLETA," & _
								"ESCOLARIDADE_ATLETA = " & sPar & "ESCOLARIDADE_ATLETA," & _
								"NUM_CELULAR = " & sPar & "NUM_CELULAR," & _
								"IND_REVALIDACAO = " & sPar & "IND_REVALIDACAO," & _
								"IMG_FOTO = " & sPar & "IMG_FOTO," & _
								"DAT_REVALIDACAO = " & sPar & "DAT_REVALIDACAO," & _
								"DSC_ENDERECO_PAI = " & sPar & "DSC_ENDERECO_PAI," & _
								"DSC_ENDERECO_MAE = " & sPar & "DSC_ENDERECO_MAE," & _
								"NUM_CPF_PAI = " & sPar & "NUM_CPF_PAI," & _
								"NUM_CPF_MAE = " & sPar & "NUM_CPF_MAE," & _
								"DSC_EMAIL_PAI = " & sPar & "DSC_EMAIL_PAI," & _
								"DSC_EMAIL_MAE = " & sPar & "DSC_EMAIL_MAE," & _
								"NUM_TELEFONE_PAI = " & sPar & "NUM_TELEFONE_PAI," & _
								"NUM_TELEFONE_MAE = " & sPar & "NUM_TELEFONE_MAE," & _
								"PERIODO_INSCRICAO = " & sPar & "PERIODO_INSCRICAO," & _
								"IND_ATIVO = " & sPar & "IND_ATIVO," & _
								"DSC_MOTIVO_INATIVO = " & sPar & "DSC_MOTIVO_INATIVO," & _
								"NUM_CAMISA = " & sPar & "NUM_CAMISA," & _
								"IND_SUSPENSO = " & sPar & "IND_SUSPENSO," & _
								"DSC_NATURALIDADE = " & sPar & "DSC_NATURALIDADE," & _
								"ENVERGADURA_ATLETA = " & sPar & "ENVERGADURA_ATLETA," & _
								"COD_EXTERNO = " & sPar & "COD_EXTERNO," & _
								"IND_PROFISSIONAL = " & sPar & "IND_PROFISSIONAL," & _
								"ARQ_CERTIDAO_NASCIMENTO = " & sPar & "ARQ_CERTIDAO_NASCIMENTO," & _
								"ARQ_IDENTIDADE = " & sPar & "ARQ_IDENTIDADE," & _
								"ARQ_ATESTADO_MEDICO = " & sPar & "ARQ_ATESTADO_MEDICO," & _
								"ARQ_ALISTAMENTO_MILITAR = " & sPar & "ARQ_ALISTAMENTO_MILITAR" & _
								" WHERE COD_ATLETA = " & sPar & "COD_ATLETA"
							' The key parameter is set here because only the UPDATE has a WHERE
							' placeholder for it; the INSERT lets SQLite assign the key.
							.Parameters.Add(sPar & "COD_ATLETA", DbType.Int32).Direction = ParameterDirection.Input
							.Parameters(sPar & "COD_ATLETA").Value = clLista.PKCODATLETA
						Else
							' Lists every ATLETA column except COD_ATLETA, so the database
							' supplies the key for the new row.
							.CommandText = "INSERT INTO ATLETA(" & _
								"COD_REGISTRO_FMB," & _
								"COD_REGISTRO_CBB," & _
								"DAT_INICIO_INSCRICAO," & _
								"DAT_TERMINO_INSCRICAO," & _
								"IND_APROVADO," & _
								"NOM_ATLETA," & _
								"NOM_APELIDO_ATLETA," & _
								"DAT_NASCIMENTO," & _
								"IND_MASCULINO_FEMININO," & _
								"COD_FILIADO," & _
								"NUM_REGISTRO_GERAL," & _
								"NUM_CPF," & _
								"NUM_CERTIDAO_NASCIMENTO," & _
								"DSC_ENDERECO," & _
								"NOM_PAI," & _
								"NOM_MAE," & _
								"NUM_TELEFONE," & _
								"DSC_EMAIL," & _
								"DAT_CTR_INCLUSAO," & _
								"NOM_CTR_ACESSO," & _
								"ESTADO_CIVIL," & _
								"ALTURA_ATLETA," & _
								"PESO_ATLETA," & _
								"ESCOLARIDADE_ATLETA," & _
								"NUM_CELULAR," & _
								"IND_REVALIDACAO," & _
								"IMG_FOTO," & _
								"DAT_REVALIDACAO," & _
								"DSC_ENDERECO_PAI," & _
								"DSC_ENDERECO_MAE," & _
								"NUM_CPF_PAI," & _
								"NUM_CPF_MAE," & _
								"DSC_EMAIL_PAI," & _
								"DSC_EMAIL_MAE," & _
								"NUM_TELEFONE_PAI," & _
								"NUM_TELEFONE_MAE," & _
								"PERIODO_INSCRICAO," & _
								"IND_ATIVO," & _
								"DSC_MOTIVO_INATIVO," & _
								"NUM_CAMISA," & _
								"IND_SUSPENSO," & _
								"DSC_NATURALIDADE," & _
								"ENVERGADURA_ATLETA," & _
								"COD_EXTERNO," & _
								"IND_PROFISSIONAL," & _
								"ARQ_CERTIDAO_NASCIMENTO," & _
								"ARQ_IDENTIDADE," & _
								"ARQ_ATESTADO_MEDICO," & _
								"ARQ_ALISTAMENTO_MILITAR" & _
								")VALUES (" & _
								sPar & "COD_REGISTRO_FMB," & _
								sPar & "COD_REGISTRO_CBB," & _
								sPar & "DAT_INICIO_INSCRICAO," & _
								sPar & "DAT_TERMINO_INSCRICAO," & _
								sPar & "IND_APROVADO," & _
								sPar & "NOM_ATLETA," & _
								sPar & "NOM_APELIDO_ATLETA," & _
								sPar & "DAT_NASCIMENTO," & _
								sPar & "IND_MASCULINO_FEMININO," & _
								sPar & "COD_FILIADO," & _
								sPar & "NUM_REGISTRO_GERAL," & _
								sPar & "NUM_CPF," & _
								sPar & "NUM_CERTIDAO_NASCIMENTO," & _
								sPar & "DSC_ENDERECO," & _
								sPar & "NOM_PAI," & _
								sPar & "NOM_MAE," & _
								sPar & "NUM_TELEFONE," & _
								sPar & "DSC_EMAIL," & _
								sPar & "DAT_CTR_INCLUSAO," & _
								sPar & "NOM_CTR_ACESSO," & _
								sPar & "ESTADO_CIVIL," & _
								sPar & "ALTURA_ATLETA," & _
								sPar & "PESO_ATLETA," & _
								sPar & "ESCOLARIDADE_ATLETA," & _
								sPar & "NUM_CELULAR," & _
								sPar & "IND_REVALIDACAO," & _
								sPar & "IMG_FOTO," & _
								sPar & "DAT_REVALIDACAO," & _
								sPar & "DSC_ENDERECO_PAI," & _
								sPar & "DSC_ENDERECO_MAE," & _
								sPar & "NUM_CPF_PAI," & _
								sPar & "NUM_CPF_MAE," & _
								sPar & "DSC_EMAIL_PAI," & _
								sPar & "DSC_EMAIL_MAE," & _
								sPar & "NUM_TELEFONE_PAI," & _
								sPar & "NUM_TELEFONE_MAE," & _
								sPar & "PERIODO_INSCRICAO," & _
								sPar & "IND_ATIVO," & _
								sPar & "DSC_MOTIVO_INATIVO," & _
								sPar & "NUM_CAMISA," & _
								sPar & "IND_SUSPENSO," & _
								sPar & "DSC_NATURALIDADE," & _
								sPar & "ENVERGADURA_ATLETA," & _
								sPar & "COD_EXTERNO," & _
								sPar & "IND_PROFISSIONAL," & _
								sPar & "ARQ_CERTIDAO_NASCIMENTO," & _
								sPar & "ARQ_IDENTIDADE," & _
								sPar & "ARQ_ATESTADO_MEDICO," & _
								sPar & "ARQ_ALISTAMENTO_MILITAR" & _
								");"
							' Appending this SELECT makes the batch return the row id SQLite just
							' assigned; Submit stores whatever ExecuteCommand returns as the new
							' key, so this line and the assignment after execution depend on each
							' other.
							.CommandText += "SELECT last_insert_rowid();"
							.Parameters.Add(sPar & "COD_ATLETA", DbType.Int32)
						End If
						' These parameters serve both the INSERT and the UPDATE. SQLite binds them
						' by name, so their order need not follow the SQL, but each name must
						' match a placeholder exactly. On an UPDATE every column is overwritten
						' with the object's current values, so a record should be fully loaded
						' before it is changed and saved.
						.Parameters.Add(sPar & "COD_REGISTRO_FMB", DbType.Int32).Value = clLista.CODREGISTROFMB
						.Parameters.Add(sPar & "COD_REGISTRO_CBB", DbType.String).Value = clLista.CODREGISTROCBB
						.Parameters.Add(sPar & "DAT_INICIO_INSCRICAO", DbType.DateTime).Value = clLista.DATINICIOINSCRICAO
						.Parameters.Add(sPar & "DAT_TERMINO_INSCRICAO", DbType.DateTime).Value = clLista.DATTERMINOINSCRICAO
						.Parameters.Add(sPar & "IND_APROVADO", DbType.Boolean).Value = clLista.INDAPROVADO
						.Parameters.Add(sPar & "NOM_ATLETA", DbType.String).Value = clLista.NOMATLETA
						.Parameters.Add(sPar & "NOM_APELIDO_ATLETA", DbType.String).Value = clLista.NOMAPELIDOATLETA
						.Parameters.Add(sPar & "DAT_NASCIMENTO", DbType.DateTime).Value = clLista.DATNASCIMENTO
						.Parameters.Add(sPar & "IND_MASCULINO_FEMININO", DbType.Boolean).Value = clLista.INDMASCULINOFEMININO
						.Parameters.Add(sPar & "COD_FILIADO", DbType.Int32).Value = clLista.CODFILIADO
						.Parameters.Add(sPar & "NUM_REGISTRO_GERAL", DbType.String).Value = clLista.NUMREGISTROGERAL
						.Parameters.Add(sPar & "NUM_CPF", DbType.String).Value = clLista.NUMCPF
						.Parameters.Add(sPar & "NUM_CERTIDAO_NASCIMENTO", DbType.String).Value = clLista.NUMCERTIDAONASCIMENTO
						.Parameters.Add(sPar & "DSC_ENDERECO", DbType.String).Value = clLista.DSCENDERECO
						.Parameters.Add(sPar & "NOM_PAI", DbType.String).Value = clLista.NOMPAI
						.Parameters.Add(sPar & "NOM_MAE", DbType.String).Value = clLista.NOMMAE
						.Parameters.Add(sPar & "NUM_TELEFONE", DbType.String).Value = clLista.NUMTELEFONE
						.Parameters.Add(sPar & "DSC_EMAIL", DbType.String).Value = clLista.DSCEMAIL
						.Parameters.Add(sPar & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = clLista.DATCTRINCLUSAO
						.Parameters.Add(sPar & "NOM_CTR_ACESSO", DbType.String).Value = clLista.NOMCTRACESSO
						.Parameters.Add(sPar & "ESTADO_CIVIL", DbType.String).Value = clLista.ESTADOCIVIL
						.Parameters.Add(sPar & "ALTURA_ATLETA", DbType.Decimal).Value = clLista.ALTURAATLETA
						.Parameters.Add(sPar & "PESO_ATLETA", DbType.Int32).Value = clLista.PESOATLETA
						.Parameters.Add(sPar & "ESCOLARIDADE_ATLETA", DbType.String).Value = clLista.ESCOLARIDADEATLETA
						.Parameters.Add(sPar & "NUM_CELULAR", DbType.String).Value = clLista.NUMCELULAR
						.Parameters.Add(sPar & "IND_REVALIDACAO", DbType.Boolean).Value = clLista.INDREVALIDACAO
						.Parameters.Add(sPar & "IMG_FOTO", DbType.String).Value = clLista.IMGFOTO
						.Parameters.Add(sPar & "DAT_REVALIDACAO", DbType.DateTime).Value = clLista.DATREVALIDACAO
						.Parameters.Add(sPar & "DSC_ENDERECO_PAI", DbType.String).Value = clLista.DSCENDERECOPAI
						.Parameters.Add(sPar & "DSC_ENDERECO_MAE", DbType.String).Value = clLista.DSCENDERECOMAE
						.Parameters.Add(sPar & "NUM_CPF_PAI", DbType.String).Value = clLista.NUMCPFPAI
						.Parameters.Add(sPar & "NUM_CPF_MAE", DbType.String).Value = clLista.NUMCPFMAE
						.Parameters.Add(sPar & "DSC_EMAIL_PAI", DbType.String).Value = clLista.DSCEMAILPAI
						.Parameters.Add(sPar & "DSC_EMAIL_MAE", DbType.String).Value = clLista.DSCEMAILMAE
						.Parameters.Add(sPar & "NUM_TELEFONE_PAI", DbType.String).Value = clLista.NUMTELEFONEPAI
						.Parameters.Add(sPar & "NUM_TELEFONE_MAE", DbType.String).Value = clLista.NUMTELEFONEMAE
						.Parameters.Add(sPar & "PERIODO_INSCRICAO", DbType.Int32).Value = clLista.PERIODOINSCRICAO
						.Parameters.Add(sPar & "IND_ATIVO", DbType.Boolean).Value = clLista.INDATIVO
						.Parameters.Add(sPar & "DSC_MOTIVO_INATIVO", DbType.String).Value = clLista.DSCMOTIVOINATIVO
						.Parameters.Add(sPar & "NUM_CAMISA", DbType.Int32).Value = clLista.NUMCAMISA
						.Parameters.Add(sPar & "IND_SUSPENSO", DbType.Boolean).Value = clLista.INDSUSPENSO
						.Parameters.Add(sPar & "DSC_NATURALIDADE", DbType.String).Value = clLista.DSCNATURALIDADE
						.Parameters.Add(sPar & "ENVERGADURA_ATLETA", DbType.Decimal).Value = clLista.ENVERGADURAATLETA
						.Parameters.Add(sPar & "COD_EXTERNO", DbType.Int32).Value = clLista.CODEXTERNO
						.Parameters.Add(sPar & "IND_PROFISSIONAL", DbType.Boolean).Value = clLista.INDPROFISSIONAL
						.Parameters.Add(sPar & "ARQ_CERTIDAO_NASCIMENTO", DbType.String).Value = clLista.ARQCERTIDAONASCIMENTO
						.Parameters.Add(sPar & "ARQ_IDENTIDADE", DbType.String).Value = clLista.ARQIDENTIDADE
						.Parameters.Add(sPar & "ARQ_ATESTADO_MEDICO", DbType.String).Value = clLista.ARQATESTADOMEDICO
						.Parameters.Add(sPar & "ARQ_ALISTAMENTO_MILITAR", DbType.String).Value = clLista.ARQALISTAMENTOMILITAR
					' A delete needs only the key; none of the other field values are sent.
					Case MConfig.enumDBStatus.Delete
						.CommandText = "DELETE FROM ATLETA WHERE COD_ATLETA = " & sPar & "COD_ATLETA"
						.Parameters.Add(sPar & "COD_ATLETA", DbType.Int32).Value = clLista.PKCODATLETA
				End Select
			End With
			' The command is executed for every record whatever branch was taken, and its integer
			' result is only used below for added records.
			Dim iRet As Integer = ADados.ExecuteCommand(cmdUpdate, CommandType.Text)
			With clLista
				' The Add check must run before Status is reset on the next line. For example, an
				' added record whose command returns 57 gets PKCODATLETA = 57, and a later Submit
				' then runs UPDATE ... WHERE COD_ATLETA = 57.
				If .Status = MConfig.enumDBStatus.Add Then
					.PKCODATLETA = iRet
				End If
				' Deleted records are also reset to NoChange, so the object no longer remembers
				' that its row was removed.
				.Status = MConfig.enumDBStatus.NoChange
			End With
		Next
	End Sub
	''' <summary>
	''' Copies DataTable rows into csAtletaFields objects, turning each DBNull into 0, String.Empty,
	''' False or DateTime.MinValue according to the property type. The result is a list only when
	''' the caller is the filter overload of GetDetail; otherwise it returns Nothing and the data
	''' lands in Me.
	''' </summary>
	Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csAtletaFields)
		Dim lista As List(Of csAtletaFields)
		' bStatic is decided from the immediate caller's first parameter name: GetFrame(1) is the
		' method that called this one, and only GetDetail(sWhere) has a first parameter named
		' "sWhere". Renaming that parameter, or calling this function from a method with no
		' parameters, changes or breaks the mode selection.
		Dim bStatic As Boolean
		'chechar se existe "sWhere"
		bStatic = New System.Diagnostics.StackTrace(True).GetFrame(1).GetMethod().GetParameters()(0).Name = "sWhere"
		' The list exists only in list mode; in single-object mode lista stays Nothing and that is
		' what the function returns.
		If bStatic Then
			lista = New List(Of csAtletaFields)
		End If
		' With no rows the loop does nothing: in single-object mode Me keeps all its previous
		' values and status, and in list mode an empty list is returned.
		For Each dtbRow As DataRow In dtbAtualiza.Rows
			Dim clResult As csAtletaFields
			If bStatic Then
				clResult = New csAtletaFields
			Else
				' In single-object mode every row is written into this same instance, so with
				' several rows only the last one remains.
				clResult = Me
			End If
			' LimpaVar is called on the target before any column is copied into it.
			clResult.LimpaVar()
			With dtbRow
				' IIf evaluates both branches before choosing, which works here because both are
				' plain column reads. A NULL COD_ATLETA becomes 0 and any other value goes through
				' CInt.
				clResult.PKCODATLETA = CInt(IIf(dtbRow("COD_ATLETA") Is DBNull.Value, 0, dtbRow("COD_ATLETA")))
				clResult.CODREGISTROFMB = CInt(IIf(dtbRow("COD_REGISTRO_FMB") Is DBNull.Value, 0, dtbRow("COD_REGISTRO_FMB")))
				clResult.CODREGISTROCBB = CStr(IIf(dtbRow("COD_REGISTRO_CBB") Is DBNull.Value, String.Empty, dtbRow("COD_REGISTRO_CBB")))
				' NULL dates are held as DateTime.MinValue. Because Submit writes every column on
				' UPDATE, loading a row with a NULL date and saving it stores DateTime.MinValue in
				' that column instead of NULL.
				clResult.DATINICIOINSCRICAO = CDate(IIf(dtbRow("DAT_INICIO_INSCRICAO") Is DBNull.Value, DateTime.MinValue, dtbRow("DAT_INICIO_INSCRICAO")))
				clResult.DATTERMINOINSCRICAO = CDate(IIf(dtbRow("DAT_TERMINO_INSCRICAO") Is DBNull.Value, DateTime.MinValue, dtbRow("DAT_TERMINO_INSCRICAO")))
				clResult.INDAPROVADO = CBool(IIf(dtbRow("IND_APROVADO") Is DBNull.Value, False, dtbRow("IND_APROVADO")))
				clResult.NOMATLETA = CStr(IIf(dtbRow("NOM_ATLETA") Is DBNull.Value, String.Empty, dtbRow("NOM_ATLETA")))
				clResult.NOMAPELIDOATLETA = CStr(IIf(dtbRow("NOM_APELIDO_ATLETA") Is DBNull.Value, String.Empty, dtbRow("NOM_APELIDO_ATLETA")))
				clResult.DATNASCIMENTO = CDate(IIf(dtbRow("DAT_NASCIMENTO") Is DBNull.Value, DateTime.MinValue, dtbRow("DAT_NASCIMENTO")))
				clResult.INDMASCULINOFEMININO = CBool(IIf(dtbRow("IND_MASCULINO_FEMININO") Is DBNull.Value, False, dtbRow("IND_MASCULINO_FEMININO")))
				clResult.CODFILIADO = CInt(IIf(dtbRow("COD_FILIADO") Is DBNull.Value, 0, dtbRow("COD_FILIADO")))
				clResult.NUMREGISTROGERAL = CStr(IIf(dtbRow("NUM_REGISTRO_GERAL") Is DBNull.Value, String.Empty, dtbRow("NUM_REGISTRO_GERAL")))
				clResult.NUMCPF = CStr(IIf(dtbRow("NUM_CPF") Is DBNull.Value, String.Empty, dtbRow("NUM_CPF")))
				clResult.NUMCERTIDAONASCIMENTO = CStr(IIf(dtbRow("NUM_CERTIDAO_NASCIMENTO") Is DBNull.Value, String.Empty, dtbRow("NUM_CERTIDAO_NASCIMENTO")))
				clResult.DSCENDERECO = CStr(IIf(dtbRow("DSC_ENDERECO") Is DBNull.Value, String.Empty, dtbRow("DSC_ENDERECO")))
				clResult.NOMPAI = CStr(IIf(dtbRow("NOM_PAI") Is DBNull.Value, String.Empty, dtbRow("NOM_PAI")))
				clResult.NOMMAE = CStr(IIf(dtbRow("NOM_MAE") Is DBNull.Value, String.Empty, dtbRow("NOM_MAE")))
				clResult.NUMTELEFONE = CStr(IIf(dtbRow("NUM_TELEFONE") Is DBNull.Value, String.Empty, dtbRow("NUM_TELEFONE")))
				clResult.DSCEMAIL = CStr(IIf(dtbRow("DSC_EMAIL") Is DBNull.Value, String.Empty, dtbRow("DSC_EMAIL")))
				clResult.DATCTRINCLUSAO = CDate(IIf(dtbRow("DAT_CTR_INCLUSAO") Is DBNull.Value, DateTime.MinValue, dtbRow("DAT_CTR_INCLUSAO")))
				clResult.NOMCTRACESSO = CStr(IIf(dtbRow("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, dtbRow("NOM_CTR_ACESSO")))
				clResult.ESTADOCIVIL = CStr(IIf(dtbRow("ESTADO_CIVIL") Is DBNull.Value, String.Empty, dtbRow("ESTADO_CIVIL")))
				' Decimal columns use 0 for NULL and convert with CDec, matching the
				' DbType.Decimal parameters used by Submit.
				clResult.ALTURAATLETA = CDec(IIf(dtbRow("ALTURA_ATLETA") Is DBNull.Value, 0, dtbRow("ALTURA_ATLETA")))
				clResult.PESOATLETA = CInt(IIf(dtbRow("PESO_ATLETA") Is DBNull.Value, 0, dtbRow("PESO_ATLETA")))
				clResult.ESCOLARIDADEATLETA = CStr(IIf(dtbRow("ESCOLARIDADE_ATLETA") Is DBNull.Value, String.Empty, dtbRow("ESCOLARIDADE_ATLETA")))
				clResult.NUMCELULAR = CStr(IIf(dtbRow("NUM_CELULAR") Is DBNull.Value, String.Empty, dtbRow("NUM_CELULAR")))
				clResult.INDREVALIDACAO = CBool(IIf(dtbRow("IND_REVALIDACAO") Is DBNull.Value, False, dtbRow("IND_REVALIDACAO")))
				clResult.IMGFOTO = CStr(IIf(dtbRow("IMG_FOTO") Is DBNull.Value, String.Empty, dtbRow("IMG_FOTO")))
				clResult.DATREVALIDACAO = CDate(IIf(dtbRow("DAT_REVALIDACAO") Is DBNull.Value, DateTime.MinValue, dtbRow("DAT_REVALIDACAO")))
				clResult.DSCENDERECOPAI = CStr(IIf(dtbRow("DSC_ENDERECO_PAI") Is DBNull.Value, String.Empty, dtbRow("DSC_ENDERECO_PAI")))
				clResult.DSCENDERECOMAE = CStr(IIf(dtbRow("DSC_ENDERECO_MAE") Is DBNull.Value, String.Empty, dtbRow("DSC_ENDERECO_MAE")))
				clResult.NUMCPFPAI = CStr(IIf(dtbRow("NUM_CPF_PAI") Is DBNull.Value, String.Empty, dtbRow("NUM_CPF_PAI")))
				clResult.NUMCPFMAE = CStr(IIf(dtbRow("NUM_CPF_MAE") Is DBNull.Value, String.Empty, dtbRow("NUM_CPF_MAE")))
				clResult.DSCEMAILPAI = CStr(IIf(dtbRow("DSC_EMAIL_PAI") Is DBNull.Value, String.Empty, dtbRow("DSC_EMAIL_PAI")))
				clResult.DSCEMAILMAE = CStr(IIf(dtbRow("DSC_EMAIL_MAE") Is DBNull.Value, String.Empty, dtbRow("DSC_EMAIL_MAE")))
				clResult.NUMTELEFONEPAI = CStr(IIf(dtbRow("NUM_TELEFONE_PAI") Is DBNull.Value, String.Empty, dtbRow("NUM_TELEFONE_PAI")))
				clResult.NUMTELEFONEMAE = CStr(IIf(dtbRow("NUM_TELEFONE_MAE") Is DBNull.Value, String.Empty, dtbRow("NUM_TELEFONE_MAE")))
				clResult.PERIODOINSCRICAO = CInt(IIf(dtbRow("PERIODO_INSCRICAO") Is DBNull.Value, 0, dtbRow("PERIODO_INSCRICAO")))
				clResult.INDATIVO = CBool(IIf(dtbRow("IND_ATIVO") Is DBNull.Value, False, dtbRow("IND_ATIVO")))
				clResult.DSCMOTIVOINATIVO = CStr(IIf(dtbRow("DSC_MOTIVO_INATIVO") Is DBNull.Value, String.Empty, dtbRow("DSC_MOTIVO_INATIVO")))
				clResult.NUMCAMISA = CInt(IIf(dtbRow("NUM_CAMISA") Is DBNull.Value, 0, dtbRow("NUM_CAMISA")))
				clResult.INDSUSPENSO = CBool(IIf(dtbRow("IND_SUSPENSO") Is DBNull.Value, False, dtbRow("IND_SUSPENSO")))
				clResult.DSCNATURALIDADE = CStr(IIf(dtbRow("DSC_NATURALIDADE") Is DBNull.Value, String.Empty, dtbRow("DSC_NATURALIDADE")))
				clResult.ENVERGADURAATLETA = CDec(IIf(dtbRow("ENVERGADURA_ATLETA") Is DBNull.Value, 0, dtbRow("ENVERGADURA_ATLETA")))
				clResult.CODEXTERNO = CInt(IIf(dtbRow("COD_EXTERNO") Is DBNull.Value, 0, dtbRow("COD_EXTERNO")))
				clResult.INDPROFISSIONAL = CBool(IIf(dtbRow("IND_PROFISSIONAL") Is DBNull.Value, False, dtbRow("IND_PROFISSIONAL")))
				clResult.ARQCERTIDAONASCIMENTO = CStr(IIf(dtbRow("ARQ_CERTIDAO_NASCIMENTO") Is DBNull.Value, String.Empty, dtbRow("ARQ_CERTIDAO_NASCIMENTO")))
				clResult.ARQIDENTIDADE = CStr(IIf(dtbRow("ARQ_IDENTIDADE") Is DBNull.Value, String.Empty, dtbRow("ARQ_IDENTIDADE")))
				clResult.ARQATESTADOMEDICO = CStr(IIf(dtbRow("ARQ_ATESTADO_MEDICO") Is DBNull.Value, String.Empty, dtbRow("ARQ_ATESTADO_MEDICO")))
				clResult.ARQALISTAMENTOMILITAR = CStr(IIf(dtbRow("ARQ_ALISTAMENTO_MILITAR") Is DBNull.Value, String.Empty, dtbRow("ARQ_ALISTAMENTO_MILITAR")))
				' Freshly loaded records are marked NoChange, so a following Submit sends them as
				' UPDATEs rather than INSERTs.
				clResult.Status = MConfig.enumDBStatus.NoChange
			End With
			' Only in list mode is each new object collected; in single-object mode the data
			' already lives in Me.
			If bStatic Then
				lista.Add(clResult)
			End If
		Next
		' In single-object mode this returns Nothing, because lista was never created.
		AtualizaCampos = lista
	End Function
	''' <summary>
	''' Loads one athlete by key into this instance; the returned list is ignored because in this
	''' mode AtualizaCampos fills Me instead.
	''' </summary>
	Public Sub GetDetail(ByVal PKCODATLETA As Integer)
		' The integer key is concatenated into the SQL text, so for example key 12 produces
		' "select * from ATLETA where cod_ATLETA = 12".
		Dim strSQL As String = "select * from ATLETA where cod_ATLETA = " & PKCODATLETA
		Dim dtbResult As New DataTable
		dtbResult = ADados.ConsultarSQL(strSQL)
		' If no row matches, this object keeps whatever data it already held, so callers cannot
		' tell a missing key from a found one by its fields alone.
		AtualizaCampos(dtbResult)
	End Sub
	''' <summary>
	''' NoInlining keeps this method as its own stack frame, which AtualizaCampos needs so that it
	''' sees the "sWhere" parameter name and returns a new list.
	''' </summary>
	<System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
	Public Function GetDetail(Optional ByVal sWhere As String = "") As List(Of csAtletaFields)
		Dim sqlFrom As String = "select * from ATLETA"
		' sWhere is appended verbatim as the WHERE clause, so "IND_ATIVO = 1" gives "select * from
		' ATLETA where IND_ATIVO = 1". A blank or whitespace-only filter returns every row.
		If Trim(sWhere) <> String.Empty Then
			sqlFrom &= " where " & sWhere
		End If
		Dim dtbResult As New DataTable
		dtbResult = ADados.ConsultarSQL(sqlFrom)
		' Assigning to the function name sets the return value without leaving, so the check below
		' can still replace it.
		GetDetail = AtualizaCampos(dtbResult)
		' Guarantees that callers always receive a list, never Nothing, even if AtualizaCampos
		' returned Nothing.
		If IsNothing(GetDetail) Then
			GetDetail = New List(Of csAtletaFields)
		End If
	End Function
End Class
