' Loads rows of the ESCALACAO_JOGO table into csEscalacaojogoFields objects and writes their
' pending changes back with SQLite commands. Reading goes through GetDetail, then ConsultarSQL,
' then AtualizaCampos, which either fills this object or builds a list depending on which
' GetDetail overload called it, and leaves each result at NoChange. Submit turns each item's Add,
' Edit or Delete status into one INSERT, UPDATE or DELETE, stores the new key after an insert and
' resets the status to NoChange. NULL columns are read as 0, False, DateTime.MinValue or an empty
' string, but values are written back exactly as held, so those defaults are stored rather than
' NULL.
Imports DBAccess
Imports System.Diagnostics
Imports System.Reflection
Imports System.Data.SQLite

Public Class csEscalacaojogo
	Inherits csEscalacaojogoFields
	
	Private ADados As New DBAccess
	
	Public Sub Submit()
		' Wraps this object in a one-item list so a single save uses the same path as a batch.
		Submit(New csEscalacaojogoFields() {Me}.ToList())
	End Sub
	
	
	''' <summary>
	''' Each item gets its own command and its own ExecuteCommand call, in list order; items already
	''' at NoChange are skipped, so resubmitting a saved list does nothing.
	''' </summary>
	Public Sub Submit(csFieldsClass As List(Of csEscalacaojogoFields))
		Dim Command As SQLiteCommand
		Dim CommandMarker As String = "@"
	
		For Each item As csEscalacaojogoFields in csFieldsClass
			If item.Status = MConfig.enumDBStatus.NoChange Then Continue For
		
			Command = new SQLiteCommand
			With Command
				Select Case item.Status
					' Add and Edit share the eighteen column parameters added after the If; only
					' the SQL text and the key parameter differ.
					Case MConfig.enumDBStatus.Add,MConfig.enumDBStatus.Edit
						If item.Status = MConfig.enumDBStatus.Add Then
							' The column list and the VALUES list must stay in the same order and
							' count; the key column is left for the database to assign.
							.CommandText = "INSERT INTO ESCALACAO_JOGO(COD_JOGO,COD_ATLETA,NUM_CAMISA,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO,NOM_CTR_PROCESSO,COD_TIME,QTD_PONTUACAO,QTD_FALTA,IND_TITULAR,IND_CAPITAO,QTD_TEMPO_JOGADO,IND_DESQUALIFICADO,IND_TITULAR_ENTRADA,IND_RELATORIO,IND_LIBERO,IND_DESQUALIFICADO_SET,IND_SEM_CONDICAO)" & _
											"VALUES (" & CommandMarker & "COD_JOGO," & _
											CommandMarker & "COD_ATLETA," & _
											CommandMarker & "NUM_CAMISA," & _
											CommandMarker & "DAT_CTR_INCLUSAO," & _
											CommandMarker & "NOM_CTR_ACESSO," & _
											CommandMarker & "NOM_CTR_PROCESSO," & _
											CommandMarker & "COD_TIME," & _
											CommandMarker & "QTD_PONTUACAO," & _
											CommandMarker & "QTD_FALTA," & _
											CommandMarker & "IND_TITULAR," & _
											CommandMarker & "IND_CAPITAO," & _
											CommandMarker & "QTD_TEMPO_JOGADO," & _
											CommandMarker & "IND_DESQUALIFICADO," & _
											CommandMarker & "IND_TITULAR_ENTRADA," & _
											CommandMarker & "IND_RELATORIO," & _
											CommandMarker & "IND_LIBERO," & _
											CommandMarker & "IND_DESQUALIFICADO_SET," & _
											CommandMarker & "IND_SEM_CONDICAO);"
											
											' Appended so the command also yields the key the
											' insert just created, which ExecuteCommand's integer
											' result carries back for storage below.
											.CommandText &= "SELECT last_insert_rowid();"
											
							.Parameters.Add(CommandMarker & "COD_ESCALACAO_JOGO", DbType.Int32)
						Else
							' The key parameter is added only in this branch because only UPDATE
							' filters on it; the column parameters follow for both branches.
							.CommandText = "UPDATE ESCALACAO_JOGO SET " & _
											"COD_JOGO = " & CommandMarker & "COD_JOGO," & _
											"COD_ATLETA = " & CommandMarker & "COD_ATLETA," & _
											"NUM_CAMISA = " & CommandMarker & "NUM_CAMISA," & _
											"DAT_CTR_INCLUSAO = " & CommandMarker & "DAT_CTR_INCLUSAO," & _
											"NOM_CTR_ACESSO = " & CommandMarker & "NOM_CTR_ACESSO," & _
											"NOM_CTR_PROCESSO = " & CommandMarker & "NOM_CTR_PROCESSO," & _
											"COD_TIME = " & CommandMarker & "COD_TIME," & _
											"QTD_PONTUACAO = " & CommandMarker & "QTD_PONTUACAO," & _
											"QTD_FALTA = " & CommandMarker & "QTD_FALTA," & _
											"IND_TITULAR = " & CommandMarker & "IND_TITULAR," & _
											"IND_CAPITAO = " & CommandMarker & "IND_CAPITAO," & _
											"QTD_TEMPO_JOGADO = " & CommandMarker & "QTD_TEMPO_JOGADO," & _
											"IND_DESQUALIFICADO = " & CommandMarker & "IND_DESQUALIFICADO," & _
											"IND_TITULAR_ENTRADA = " & CommandMarker & "IND_TITULAR_ENTRADA," & _
											"IND_RELATORIO = " & CommandMarker & "IND_RELATORIO," & _
											"IND_LIBERO = " & CommandMarker & "IND_LIBERO," & _
											"IND_DESQUALIFICADO_SET = " & CommandMarker & "IND_DESQUALIFICADO_SET," & _
											"IND_SEM_CONDICAO = " & CommandMarker & "IND_SEM_CONDICAO " & _
											"WHERE COD_ESCALACAO_JOGO = " & CommandMarker & "COD_ESCALACAO_JOGO"
											
										.Parameters.Add(CommandMarker & "COD_ESCALACAO_JOGO", DbType.Int32).Direction = ParameterDirection.Input
											.Parameters(CommandMarker & "COD_ESCALACAO_JOGO").Value = item.PKCODESCALACAOJOGO
									End If
									' Unlike the ESCALA_ARBITRAGEM mapping, no default is turned
									' into NULL here: a CODJOGO of 0 is written as 0 and a
									' DateTime.MinValue date is written as that date. A row read
									' with NULL in COD_TIME is therefore saved back with 0 after
									' an Edit.
									.Parameters.Add(CommandMarker & "COD_JOGO", DbType.Int32).Value = item.CODJOGO
											.Parameters.Add(CommandMarker & "COD_ATLETA", DbType.Int32).Value = item.CODATLETA
											.Parameters.Add(CommandMarker & "NUM_CAMISA", DbType.Int32).Value = item.NUMCAMISA
											.Parameters.Add(CommandMarker & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = item.DATCTRINCLUSAO
											.Parameters.Add(CommandMarker & "NOM_CTR_ACESSO", DbType.String).Value = item.NOMCTRACESSO
											.Parameters.Add(CommandMarker & "NOM_CTR_PROCESSO", DbType.String).Value = item.NOMCTRPROCESSO
											.Parameters.Add(CommandMarker & "COD_TIME", DbType.Int32).Value = item.CODTIME
											.Parameters.Add(CommandMarker & "QTD_PONTUACAO", DbType.Int32).Value = item.QTDPONTUACAO
											.Parameters.Add(CommandMarker & "QTD_FALTA", DbType.Int32).Value = item.QTDFALTA
											.Parameters.Add(CommandMarker & "IND_TITULAR", DbType.Boolean).Value = item.INDTITULAR
											.Parameters.Add(CommandMarker & "IND_CAPITAO", DbType.Boolean).Value = item.INDCAPITAO
											.Parameters.Add(CommandMarker & "QTD_TEMPO_JOGADO", DbType.Int32).Value = item.QTDTEMPOJOGADO
											.Parameters.Add(CommandMarker & "IND_DESQUALIFICADO", DbType.Boolean).Value = item.INDDESQUALIFICADO
											.Parameters.Add(CommandMarker & "IND_TITULAR_ENTRADA", DbType.Boolean).Value = item.INDTITULARENTRADA
											.Parameters.Add(CommandMarker & "IND_RELATORIO", DbType.Boolean).Value = item.INDRELATORIO
											.Parameters.Add(CommandMarker & "IND_LIBERO", DbType.Boolean).Value = item.INDLIBERO
											.Parameters.Add(CommandMarker & "IND_DESQUALIFICADO_SET", DbType.Boolean).Value = item.INDDESQUALIFICADOSET
											.Parameters.Add(CommandMarker & "IND_SEM_CONDICAO", DbType.Boolean).Value = item.INDSEMCONDICAO
									   
									   
							' Delete binds only the key, so the item's other values are ignored;
							' afterwards the item is still set to NoChange.
							Case MConfig.enumDBStatus.Delete
								.CommandText = "DELETE FROM ESCALACAO_JOGO WHERE COD_ESCALACAO_JOGO = " & CommandMarker & "COD_ESCALACAO_JOGO"
											.Parameters.Add(CommandMarker & "COD_ESCALACAO_JOGO", DbType.Int32).Value = item.PKCODESCALACAOJOGO
							End Select
						End With
						
						' command process
						Dim LastKey As Integer = ADados.ExecuteCommand(Command, CommandType.Text)
						
						' Assigned while Status is still Add, so the setter cannot change the
						' status before it is reset to NoChange.
						If item.Status = MConfig.enumDBStatus.Add Then item.PKCODESCALACAOJOGO = LastKey
						
						item.Status = MConfig.enumDBStatus.NoChange
					Next
		End Sub
		 
		Private Function AtualizaCampos(dtbAtualiza As DataTable) As List(Of csEscalacaojogoFields)
			' Decides the mode from the calling method's first parameter name: "sWhere" means the
			' list overload called, so one new object per row is returned in a list; any other
			' caller gets each row copied into Me and a Nothing result.
			Dim IsList As Boolean = (New StackTrace(True).GetFrame(1).GetMethod.GetParameters()(0).Name = "sWhere")
	
			If IsList Then AtualizaCampos = new List(Of csEscalacaojogoFields)
			
			Dim ClassFields As csEscalacaojogoFields
			Dim Row As DataRow
			For Each Row In dtbAtualiza.Rows
				If IsList Then
					ClassFields = new csEscalacaojogoFields
				Else
					' Every row overwrites Me, so if the query returns several rows Me keeps the
					' last, and with none Me is left untouched.
					ClassFields = Me
				End If
				
				' Clears old values and sets Add; the setters below only move NoChange to Edit, so
				' Status stays Add until reset after the copy.
				ClassFields.LimpaVar()
				
				with Row
				' Each NULL column becomes the type's default, e.g. NULL in IND_LIBERO gives False
				' and NULL in NUM_CAMISA gives 0.
				ClassFields.PKCODESCALACAOJOGO=iif( IsDBNull(.Item("COD_ESCALACAO_JOGO")),0,.Item("COD_ESCALACAO_JOGO"))
				ClassFields.CODJOGO=iif( IsDBNull(.Item("COD_JOGO")),0,.Item("COD_JOGO"))
				ClassFields.CODATLETA=iif( IsDBNull(.Item("COD_ATLETA")),0,.Item("COD_ATLETA"))
				ClassFields.NUMCAMISA=iif( IsDBNull(.Item("NUM_CAMISA")),0,.Item("NUM_CAMISA"))
				ClassFields.DATCTRINCLUSAO=iif( IsDBNull(.Item("DAT_CTR_INCLUSAO")),DateTime.MinValue,.Item("DAT_CTR_INCLUSAO"))
				ClassFields.NOMCTRACESSO=iif( IsDBNull(.Item("NOM_CTR_ACESSO")),string.Empty,.Item("NOM_CTR_ACESSO"))
				ClassFields.NOMCTRPROCESSO=iif( IsDBNull(.Item("NOM_CTR_PROCESSO")),string.Empty,.Item("NOM_CTR_PROCESSO"))
				ClassFields.CODTIME=iif( IsDBNull(.Item("COD_TIME")),0,.Item("COD_TIME"))
				ClassFields.QTDPONTUACAO=iif( IsDBNull(.Item("QTD_PONTUACAO")),0,.Item("QTD_PONTUACAO"))
				ClassFields.QTDFALTA=iif( IsDBNull(.Item("QTD_FALTA")),0,.Item("QTD_FALTA"))
				ClassFields.INDTITULAR=iif( IsDBNull(.Item("IND_TITULAR")),false,.Item("IND_TITULAR"))
				ClassFields.INDCAPITAO=iif( IsDBNull(.Item("IND_CAPITAO")),false,.Item("IND_CAPITAO"))
				ClassFields.QTDTEMPOJOGADO=iif( IsDBNull(.Item("QTD_TEMPO_JOGADO")),0,.Item("QTD_TEMPO_JOGADO"))
				ClassFields.INDDESQUALIFICADO=iif( IsDBNull(.Item("IND_DESQUALIFICADO")),false,.Item("IND_DESQUALIFICADO"))
				ClassFields.INDTITULARENTRADA=iif( IsDBNull(.Item("IND_TITULAR_ENTRADA")),false,.Item("IND_TITULAR_ENTRADA"))
				ClassFields.INDRELATORIO=iif( IsDBNull(.Item("IND_RELATORIO")),false,.Item("IND_RELATORIO"))
				ClassFields.INDLIBERO=iif( IsDBNull(.Item("IND_LIBERO")),false,.Item("IND_LIBERO"))
				ClassFields.INDDESQUALIFICADOSET=iif( IsDBNull(.Item("IND_DESQUALIFICADO_SET")),false,.Item("IND_DESQUALIFICADO_SET"))
				ClassFields.INDSEMCONDICAO=iif( IsDBNull(.Item("IND_SEM_CONDICAO")),false,.Item("IND_SEM_CONDICAO"))
			 
				End With
				' Marks the object as matching the database so a Submit without further edits
				' skips it.
				ClassFields.Status = MConfig.enumDBStatus.NoChange
				
				If IsList Then AtualizaCampos.Add(ClassFields)
			Next
		End Function
			
		Public Sub GetDetail(PKCODESCALACAOJOGO As Integer)
			' The integer key is concatenated into the query text; a key with no row leaves Me as
			' it was.
			Dim sSQL As String = "select * from ESCALACAO_JOGO where cod_ESCALACAO_JOGO = " & PKCODESCALACAOJOGO
			Dim dtbAtualiza As New DataTable
			dtbAtualiza = ADados.ConsultarSQL(sSQL)
			
			AtualizaCampos(dtbAtualiza)
		End Sub
		 
		''' <summary>
		''' NoInlining keeps this method as a separate stack frame so AtualizaCampos can see the
		''' sWhere parameter name.
		''' </summary>
		<System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
		Public Function GetDetail(Optional ByVal sWhere As String = "") As List(Of csEscalacaojogoFields)
			Dim sSQL As String = "select * from ESCALACAO_JOGO"
			
			' Blank or whitespace-only filters load all rows; other text is placed after WHERE
			' unchanged, e.g. "COD_TIME = 3 AND IND_TITULAR = 1".
			If Trim(sWhere) <> String.Empty Then sSQL &= " where " & sWhere
			
			Dim dtbAtualiza As New DataTable
			dtbAtualiza = ADados.ConsultarSQL(sSQL)
			
			GetDetail = AtualizaCampos(dtbAtualiza)
			' Ensures the caller receives a list, empty when nothing matches.
			If IsNothing(GetDetail) Then GetDetail = new List(Of csEscalacaojogoFields)
		End Function
		 
End Class
