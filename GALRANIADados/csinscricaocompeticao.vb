' Reads and writes INSCRICAO_COMPETICAO rows through DBAccess, using the record type this class
' inherits. GetDetail either loads one row by key into this object or returns a list of records
' for a where condition. Both overloads go through AtualizaCampos, which picks its mode by
' checking which overload called it. Submit sends one statement per changed record according to
' its Status and converts zero and empty values to NULL. It then copies the generated key back on
' inserts and marks each saved record NoChange.
Imports GALRANIA.Dados.MConfig
Imports System.Data.SQLite
Imports System.Data

Public Class csInscricaoCompeticao
	Inherits csInscricaoCompeticaoFields

#Region "Variables"
	Private ADados As New DBAccess

#End Region


#Region "Methods"

	Public Sub Submit()
		' Saves just this object as a one-element list.
		Submit(New csInscricaoCompeticaoFields() {Me}.ToList)
	End Sub

	Public Sub Submit(ByVal csFieldsClass As List(Of csInscricaoCompeticaoFields))
		Dim cmCommand As SQLiteCommand = Nothing
		Dim sParam As String

		sParam = "@"

		Try
			For Each csInscricao As csInscricaoCompeticaoFields In csFieldsClass
				' Unmodified records produce no statement.
				If csInscricao.Status = enumDBStatus.NoChange Then Continue For
				cmCommand = New SQLiteCommand()
				With cmCommand

					Select Case csInscricao.Status
						Case enumDBStatus.Add, enumDBStatus.Edit
							If csInscricao.Status = enumDBStatus.Add Then
								' The trailing SELECT last_insert_rowid() makes the command's
								' result the rowid assigned to the new row.
								.CommandText = "INSERT INTO INSCRICAO_COMPETICAO (COD_COMPETICAO,DAT_CTR_INCLUSAO,COD_TIME,NOM_CTR_ACESSO,NOM_CTR_PROCESSO,NUM_RANKING,QTD_PONTUACAO)VALUES (" & sParam & "COD_COMPETICAO," & sParam & "DAT_CTR_INCLUSAO," & sParam & "COD_TIME," & sParam & "NOM_CTR_ACESSO," & sParam & "NOM_CTR_PROCESSO," & sParam & "NUM_RANKING," & sParam & "QTD_PONTUACAO);SELECT last_insert_rowid();"
								.Parameters.Add(sParam & "COD_INSCRICAO_COMPETICAO", DbType.Int32)
							Else
								.CommandText = "UPDATE INSCRICAO_COMPETICAO SET COD_COMPETICAO = " & sParam & "COD_COMPETICAO,DAT_CTR_INCLUSAO = " & sParam & "DAT_CTR_INCLUSAO,COD_TIME = " & sParam & "COD_TIME,NOM_CTR_ACESSO = " & sParam & "NOM_CTR_ACESSO,NOM_CTR_PROCESSO = " & sParam & "NOM_CTR_PROCESSO,NUM_RANKING = " & sParam & "NUM_RANKING,QTD_PONTUACAO = " & sParam & "QTD_PONTUACAO WHERE COD_INSCRICAO_COMPETICAO  = " & sParam & "COD_INSCRICAO_COMPETICAO" 
								.Parameters.Add(sParam & "COD_INSCRICAO_COMPETICAO", DbType.Int32).Direction = ParameterDirection.Input
								.Parameters(sParam & "COD_INSCRICAO_COMPETICAO").Value = csInscricao.PKCODINSCRICAOCOMPETICAO
							End If

							' Zero, an empty string and Date.MinValue are sent as NULL. For
							' example, a record with NUMRANKING 0 stores NULL, and reading it back
							' through AtualizaCampos gives 0 again.
							.Parameters.Add(sParam & "COD_COMPETICAO", DbType.Int32).Value = IIf(csInscricao.CODCOMPETICAO = 0, System.DBNull.Value, csInscricao.CODCOMPETICAO)
							.Parameters.Add(sParam & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(csInscricao.DATCTRINCLUSAO = Date.MinValue, System.DBNull.Value, csInscricao.DATCTRINCLUSAO)
							.Parameters.Add(sParam & "COD_TIME", DbType.Int32).Value = IIf(csInscricao.CODTIME = 0, System.DBNull.Value, csInscricao.CODTIME)
							' In Visual Basic, comparing Nothing with String.Empty is true, so an
							' unset name is also written as NULL. The parameter is declared with
							' size 80.
							.Parameters.Add(sParam & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(csInscricao.NOMCTRACESSO = String.Empty, System.DBNull.Value, csInscricao.NOMCTRACESSO)
							.Parameters.Add(sParam & "NOM_CTR_PROCESSO", DbType.String, 80).Value = IIf(csInscricao.NOMCTRPROCESSO = String.Empty, System.DBNull.Value, csInscricao.NOMCTRPROCESSO)
							.Parameters.Add(sParam & "NUM_RANKING", DbType.Int32).Value = IIf(csInscricao.NUMRANKING = 0, System.DBNull.Value, csInscricao.NUMRANKING)
							.Parameters.Add(sParam & "QTD_PONTUACAO", DbType.Int32).Value = IIf(csInscricao.QTDPONTUACAO = 0, System.DBNull.Value, csInscricao.QTDPONTUACAO)


						Case enumDBStatus.Delete
							.CommandText = "DELETE FROM INSCRICAO_COMPETICAO WHERE COD_INSCRICAO_COMPETICAO = " & sParam & "COD_INSCRICAO_COMPETICAO" 
							.Parameters.Add(sParam & "COD_INSCRICAO_COMPETICAO", DbType.Int32).Value = csInscricao.PKCODINSCRICAOCOMPETICAO


					End Select
				End With

				' For inserts, the returned integer is taken as the new primary key.
				Dim iNovaChave As Integer = ADados.ExecuteCommand(cmCommand, Data.CommandType.Text)

				' Stored while Status is still Add, so the setter does not flag the record as
				' Edit.
				If csInscricao.Status = enumDBStatus.Add Then csInscricao.PKCODINSCRICAOCOMPETICAO = iNovaChave

				' Records are reset one by one. If a later statement throws, the records already
				' saved are NoChange and the rest keep their original status.
				csInscricao.Status = enumDBStatus.NoChange

				' Each command is released inside the loop and the variable cleared, so the
				' Finally block disposes only a command left over when an exception interrupts an
				' iteration.
				cmCommand.Dispose()
				cmCommand = Nothing
			Next
		Finally
			If cmCommand IsNot Nothing Then cmCommand.Dispose()

		End Try
	End Sub

	Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csInscricaoCompeticaoFields)
		Dim csInscricao As csInscricaoCompeticaoFields
		Dim drRow As DataRow
		Dim bLista As Boolean

		' Uses list mode only when the immediate caller's first parameter is named sWhere, as in
		' the list overload of GetDetail. Any other caller gets this object filled from the rows,
		' with the last row winning, and a Nothing result.
		bLista = (New StackTrace(True).GetFrame(1).GetMethod().GetParameters()(0).Name = "sWhere")
		If bLista Then AtualizaCampos = New List(Of csInscricaoCompeticaoFields)

		For Each drRow In dtbAtualiza.Rows
			If bLista Then
				csInscricao = New csInscricaoCompeticaoFields()
			Else
				csInscricao = Me
			End If

			With csInscricao
				' Status becomes Add here, so the setters below do not switch it to Edit.
				.LimpaVar()

				.PKCODINSCRICAOCOMPETICAO = IIf(drRow.Item("COD_INSCRICAO_COMPETICAO") Is System.DBNull.Value, 0, drRow.Item("COD_INSCRICAO_COMPETICAO"))
				.CODCOMPETICAO = IIf(drRow.Item("COD_COMPETICAO") Is System.DBNull.Value, 0, drRow.Item("COD_COMPETICAO"))
				.DATCTRINCLUSAO = IIf(drRow.Item("DAT_CTR_INCLUSAO") Is System.DBNull.Value, Nothing, drRow.Item("DAT_CTR_INCLUSAO")) 
				.CODTIME = IIf(drRow.Item("COD_TIME") Is System.DBNull.Value, 0, drRow.Item("COD_TIME"))
				' Concatenating with an empty string turns a NULL (DBNull) value into an empty
				' string before the conversion.
				.NOMCTRACESSO = CStr(drRow.Item("NOM_CTR_ACESSO") & "")
				.NOMCTRPROCESSO = CStr(drRow.Item("NOM_CTR_PROCESSO") & "")
				.NUMRANKING = IIf(drRow.Item("NUM_RANKING") Is System.DBNull.Value, 0, drRow.Item("NUM_RANKING"))
				.QTDPONTUACAO = IIf(drRow.Item("QTD_PONTUACAO") Is System.DBNull.Value, 0, drRow.Item("QTD_PONTUACAO"))
				' Set last, because LimpaVar left the status at Add.
				.Status = enumDBStatus.NoChange
			End With

			If bLista Then AtualizaCampos.Add(csInscricao)
		Next drRow
	End Function


	Public Sub GetDetail(ByVal PKCODINSCRICAOCOMPETICAO As Integer)
		' The key is an Integer, so the query text contains only a number. If no row matches, this
		' object keeps its current values.
		Dim sSQL As String = "select * from inscricao_competicao where cod_inscricao_competicao = " & PKCODINSCRICAOCOMPETICAO
		Dim dtbAtualiza As New DataTable

		dtbAtualiza = ADados.ConsultarSQL(sSQL)
		AtualizaCampos(dtbAtualiza)

	End Sub

	''' <summary>
	''' NoInlining keeps this method as a separate frame so AtualizaCampos can recognise it as its
	''' caller.
	''' </summary>
	<System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
	Public Function GetDetail(ByVal sWhere As String) As List(Of csInscricaoCompeticaoFields)
		Dim sSQL As String = "select * from inscricao_competicao "
		Dim dtbAtualiza As New DataTable

		' An empty or blank condition returns every row; otherwise the text is appended after
		' where as given.
		If Not Trim(sWhere) = String.Empty Then
			sSQL &= " where " & sWhere
		End If

		dtbAtualiza = ADados.ConsultarSQL(sSQL)
		GetDetail = AtualizaCampos(dtbAtualiza)

		If IsNothing(GetDetail) Then GetDetail = New List(Of csInscricaoCompeticaoFields)
	End Function
#End Region

End Class
