' Loads and saves historico_capitao rows through the record type this class inherits. GetDetail
' runs a select through DBAccess and passes the DataTable to AtualizaCampos. That method either
' fills this object from the rows or builds a list of new records, depending on which GetDetail
' overload called it. Submit walks a list of records and issues an INSERT, UPDATE or DELETE for
' each according to its Status. It then stores the generated key on inserts and resets each saved
' record to NoChange.
Imports GALRANIA.Dados.MConfig
Imports System.Data.SQLite
Imports System.Data

Public Class csHistoricocapitao
	Inherits csHistoricocapitaoFields

#Region "Variables"
	Private ADados As New DBAccess

#End Region


#Region "Methods"

	Public Sub Submit()
		' Saves just this object by wrapping it in a one-element list.
		Submit(New csHistoricocapitaoFields() {Me}.ToList)
	End Sub

	Public Sub Submit(ByVal csFieldsClass As List(Of csHistoricocapitaoFields))
		Dim iOutPut As Integer
		Dim cmCommand As SQLiteCommand
		Dim sParam As String

		sParam = "@"

		Try
			For Each SyDespesasEVT As csHistoricocapitaoFields In csFieldsClass
				' Records that were loaded and not modified are skipped, so no statement is sent
				' for them.
				If SyDespesasEVT.Status = enumDBStatus.NoChange Then Continue For
				cmCommand = New SQLiteCommand()
				With cmCommand
					Select Case SyDespesasEVT.Status
						Case enumDBStatus.Add, enumDBStatus.Edit
							If SyDespesasEVT.Status = enumDBStatus.Add Then
								.CommandText = "INSERT INTO historico_capitao(COD_ESCALACAO_JOGO,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO,NOM_CTR_PROCESSO)VALUES (" & sParam & "COD_ESCALACAO_JOGO," & sParam & "DAT_CTR_INCLUSAO," & sParam & "NOM_CTR_ACESSO," & sParam & "NOM_CTR_PROCESSO);" 
								' The appended SELECT makes the command's result the rowid SQLite
								' assigned to the inserted row.
								.CommandText &= "SELECT last_insert_rowid();"
								.Parameters.Add(sParam & "COD_HISTORICO_CAPITAO", DbType.Int32)
							Else
								.CommandText = "UPDATE historico_capitao SET COD_ESCALACAO_JOGO = " & sParam & "COD_ESCALACAO_JOGO,DAT_CTR_INCLUSAO = " & sParam & "DAT_CTR_INCLUSAO,NOM_CTR_ACESSO = " & sParam & "NOM_CTR_ACESSO,NOM_CTR_PROCESSO = " & sParam & "NOM_CTR_PROCESSO WHERE COD_HISTORICO_CAPITAO = " & sParam & "COD_HISTORICO_CAPITAO" 
								.Parameters.Add(sParam & "COD_HISTORICO_CAPITAO", DbType.Int32).Direction = ParameterDirection.Input
								.Parameters(sParam & "COD_HISTORICO_CAPITAO").Value = SyDespesasEVT.PKCODHISTORICOCAPITAO
							End If

							.Parameters.Add(sParam & "COD_ESCALACAO_JOGO", DbType.Int32).Value = SyDespesasEVT.CODESCALACAOJOGO 
							.Parameters.Add(sParam & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = SyDespesasEVT.DATCTRINCLUSAO 
							.Parameters.Add(sParam & "NOM_CTR_ACESSO", DbType.String).Value = SyDespesasEVT.NOMCTRACESSO 
							.Parameters.Add(sParam & "NOM_CTR_PROCESSO", DbType.String).Value = SyDespesasEVT.NOMCTRPROCESSO 


						Case enumDBStatus.Delete
							.CommandText = "DELETE FROM historico_capitao WHERE COD_HISTORICO_CAPITAO = " & sParam & "COD_HISTORICO_CAPITAO" 
							.Parameters.Add(sParam & "COD_HISTORICO_CAPITAO", DbType.Int32).Value = SyDespesasEVT.PKCODHISTORICOCAPITAO


					End Select
				End With
				' For an insert, the integer returned here is taken as the new primary key.
				iOutPut = ADados.ExecuteCommand(cmCommand, Data.CommandType.Text)
				If SyDespesasEVT.Status = enumDBStatus.Add Then
					' The key is assigned while Status is still Add, so the setter leaves it at
					' Add. Doing this after the reset below would flag the record as Edit again.
					SyDespesasEVT.PKCODHISTORICOCAPITAO = iOutPut
				End If
				SyDespesasEVT.Status = enumDBStatus.NoChange
			Next
		Finally

		End Try
	End Sub

	Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csHistoricocapitaoFields)
		Dim SyDespesasEVT As csHistoricocapitaoFields
		Dim drRow As DataRow
		Dim bLista As Boolean

		' Inspects the caller's stack frame. When the calling method's first parameter is named
		' sWhere (the list overload of GetDetail), each row becomes a new record in the returned
		' list. Otherwise every row is loaded into this object, so with several rows the last one
		' wins and the function returns Nothing. Renaming that parameter silently switches modes.
		bLista = (New StackTrace(True).GetFrame(1).GetMethod().GetParameters()(0).Name = "sWhere")
		If bLista Then AtualizaCampos = New List(Of csHistoricocapitaoFields)

		For Each drRow In dtbAtualiza.Rows
			If bLista Then
				SyDespesasEVT = New csHistoricocapitaoFields()
			Else
				SyDespesasEVT = Me
			End If

			With SyDespesasEVT
				' LimpaVar sets Status to Add, so the setters below leave it there instead of
				' marking Edit.
				.LimpaVar()
				' NULL columns become 0, an empty string, or the default date Date.MinValue.
				.PKCODHISTORICOCAPITAO = IIf(drRow.Item("COD_HISTORICO_CAPITAO") Is System.DBNull.Value, 0, drRow.Item("COD_HISTORICO_CAPITAO")) 
				.CODESCALACAOJOGO = IIf(drRow.Item("COD_ESCALACAO_JOGO") Is System.DBNull.Value, 0, drRow.Item("COD_ESCALACAO_JOGO")) 
				.DATCTRINCLUSAO = IIf(drRow.Item("DAT_CTR_INCLUSAO") Is System.DBNull.Value, Nothing, drRow.Item("DAT_CTR_INCLUSAO")) 
				.NOMCTRACESSO = IIf(drRow.Item("NOM_CTR_ACESSO") Is System.DBNull.Value, String.Empty, drRow.Item("NOM_CTR_ACESSO")) 
				.NOMCTRPROCESSO = IIf(drRow.Item("NOM_CTR_PROCESSO") Is System.DBNull.Value, String.Empty, drRow.Item("NOM_CTR_PROCESSO")) 
				' Set last so the record starts out unchanged and Submit skips it until a property
				' is assigned.
				.Status = enumDBStatus.NoChange
			End With
			If bLista Then AtualizaCampos.Add(SyDespesasEVT)
		Next drRow
	End Function


	Public Sub GetDetail(ByVal PKCODHISTORICOCAPITAO As Integer)
		' If no row matches, this object keeps its previous values and status.
		Dim sSQL As String = "select * from historico_capitao where cod_historico_capitao = " & PKCODHISTORICOCAPITAO
		Dim dtbAtualiza As New DataTable

		dtbAtualiza = ADados.ConsultarSQL(sSQL)
		AtualizaCampos(dtbAtualiza)

	End Sub

	''' <summary>
	''' NoInlining keeps this method as its own stack frame, which the caller check in
	''' AtualizaCampos relies on.
	''' </summary>
	<System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
	Public Function GetDetail(ByVal sWhere As String) As List(Of csHistoricocapitaoFields)
		Dim sSQL As String = "select * from historico_capitao"
		Dim dtbAtualiza As New DataTable

		' A blank or whitespace-only condition selects every row. Anything else is appended after
		' where exactly as given.
		If Not Trim(sWhere) = String.Empty Then
			sSQL &= " where " & sWhere
		End If

		dtbAtualiza = ADados.ConsultarSQL(sSQL)
		GetDetail = AtualizaCampos(dtbAtualiza)

		' Callers get an empty list rather than Nothing.
		If IsNothing(GetDetail) Then GetDetail = New List(Of csHistoricocapitaoFields)
	End Function
#End Region

End Class
