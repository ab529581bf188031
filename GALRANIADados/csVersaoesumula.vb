' Saves and loads versao_esumula rows for csVersaoesumulaFields objects through a DBAccess
' instance. Submit walks a list and issues one INSERT, UPDATE or DELETE per record according to
' its Status, writes back the new key on insert, and then marks each record NoChange.
' AtualizaCampos turns query rows back into objects. It checks its caller's first parameter name
' to decide between filling Me (GetDetail by key) and building a new list (GetDetail by where
' clause).
Imports System.Data
Imports System.Data.SQLite
Imports MConfig
Imports System.Collections.Generic
Imports System.Linq

Public Class csVersaoesumula

    Inherits csVersaoesumulaFields

	Private ADados As New DBAccess

	Public Sub Submit()

		Submit(New List(Of csVersaoesumulaFields) From {Me})

	End Sub

	Public Sub Submit(ByVal csFieldsClass As List(Of csVersaoesumulaFields))

		Dim cmd As SQLiteCommand
		Dim auxParam As String = "@"

		For Each csFields As csVersaoesumulaFields In csFieldsClass
			' Unchanged records produce no command at all; every other record gets its own
			' command, executed one at a time.
			If csFields.Status = enumDBStatus.NoChange Then Continue For

			cmd = New SQLiteCommand

			Select Case csFields.Status

				Case enumDBStatus.Add, enumDBStatus.Edit

					With cmd

						If csFields.Status = enumDBStatus.Add Then

							.CommandText = "INSERT INTO versao_esumula(DAT_CTR_INCLUSAO,NUM_VERSAO_ESUMULA,NOM_CTR_ACESSO,DSC_OBSERVACAO,NOM_CTR_PROCESSO,NOM_ARQUIVO_ATUALIZACAO,cod_federacao)VALUES (" & auxParam & "DAT_CTR_INCLUSAO," & auxParam & "NUM_VERSAO_ESUMULA," & auxParam & "NOM_CTR_ACESSO," & auxParam & "DSC_OBSERVACAO," & auxParam & "NOM_CTR_PROCESSO," & auxParam & "NOM_ARQUIVO_ATUALIZACAO," & auxParam & "cod_federacao);SELECT last_insert_rowid();"
							.Parameters.Add(auxParam & "COD_VERSAO_ESUMULA", DbType.Int32)

						Else

							.CommandText = "UPDATE versao_esumula SET DAT_CTR_INCLUSAO = " & auxParam & "DAT_CTR_INCLUSAO,NUM_VERSAO_ESUMULA = " & auxParam & "NUM_VERSAO_ESUMULA,NOM_CTR_ACESSO = " & auxParam & "NOM_CTR_ACESSO,DSC_OBSERVACAO = " & auxParam & "DSC_OBSERVACAO,NOM_CTR_PROCESSO = " & auxParam & "NOM_CTR_PROCESSO,NOM_ARQUIVO_ATUALIZACAO = " & auxParam & "NOM_ARQUIVO_ATUALIZACAO,cod_federacao = " & auxParam & "cod_federacao WHERE COD_VERSAO_ESUMULA = " & auxParam & "COD_VERSAO_ESUMULA"
							.Parameters.Add(auxParam & "COD_VERSAO_ESUMULA", DbType.Int32).Direction = ParameterDirection.Input
							.Parameters(auxParam & "COD_VERSAO_ESUMULA").Value = csFields.PKCODVERSAOESUMULA

						End If

						' Empty sentinels become NULL: Date.MinValue, String.Empty (and, by Visual
						' Basic string comparison, Nothing) and a code of 0. AtualizaCampos maps
						' NULL back to the same sentinels, so such values round-trip.
						.Parameters.Add(auxParam & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(csFields.DATCTRINCLUSAO = DateTime.MinValue, DBNull.Value, csFields.DATCTRINCLUSAO)
						.Parameters.Add(auxParam & "NUM_VERSAO_ESUMULA", DbType.String).Value = IIf(csFields.NUMVERSAOESUMULA = String.Empty, DBNull.Value, csFields.NUMVERSAOESUMULA)
						.Parameters.Add(auxParam & "NOM_CTR_ACESSO", DbType.String).Value = IIf(csFields.NOMCTRACESSO = String.Empty, DBNull.Value, csFields.NOMCTRACESSO)
						.Parameters.Add(auxParam & "DSC_OBSERVACAO", DbType.String).Value = IIf(csFields.DSCOBSERVACAO = String.Empty, DBNull.Value, csFields.DSCOBSERVACAO)
						.Parameters.Add(auxParam & "NOM_CTR_PROCESSO", DbType.String).Value = IIf(csFields.NOMCTRPROCESSO = String.Empty, DBNull.Value, csFields.NOMCTRPROCESSO)
						.Parameters.Add(auxParam & "NOM_ARQUIVO_ATUALIZACAO", DbType.String).Value = IIf(csFields.NOMARQUIVOATUALIZACAO = String.Empty, DBNull.Value, csFields.NOMARQUIVOATUALIZACAO)
						.Parameters.Add(auxParam & "cod_federacao", DbType.Int32).Value = IIf(csFields.codfederacao = 0, DBNull.Value, csFields.codfederacao)

					End With

				Case enumDBStatus.Delete

					With cmd

						.CommandText = "DELETE FROM versao_esumula WHERE COD_VERSAO_ESUMULA = " & auxParam & "COD_VERSAO_ESUMULA"
						.Parameters.Add(auxParam & "COD_VERSAO_ESUMULA", DbType.Int32).Value = csFields.PKCODVERSAOESUMULA

					End With

			End Select

			Dim returnCount As Integer = ADados.ExecuteCommand(cmd, CommandType.Text)

			' For inserts, whatever ExecuteCommand returns becomes the key. The INSERT text ends
			' with SELECT last_insert_rowid(). Status is still Add during this assignment, so the
			' setter leaves it unchanged.
			If csFields.Status = enumDBStatus.Add Then

				csFields.PKCODVERSAOESUMULA = returnCount

			End If

			' If ExecuteCommand throws, the loop stops: earlier records already hold NoChange,
			' while this and later ones keep their Status.
			csFields.Status = enumDBStatus.NoChange

		Next

	End Sub

	Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csVersaoesumulaFields)

		' Frame 1 is the calling method. Only GetDetail(String) names its first parameter sWhere,
		' so a list is built for that overload and Me is filled for GetDetail(Integer). Renaming
		' that parameter changes this behaviour.
		Dim sWhere As Boolean = (If(New StackTrace(True).GetFrame(1).GetMethod.GetParameters()(0).Name = "sWhere", True, False))
		Dim auxObj As csVersaoesumulaFields

		If sWhere Then

			AtualizaCampos = New List(Of csVersaoesumulaFields)

		End If

		For Each dtbRowAtual As DataRow In dtbAtualiza.Rows

			If sWhere Then

				auxObj = New csVersaoesumulaFields

			Else

				' With Me as the target, each row overwrites the previous one, and no rows leaves
				' Me untouched.
				auxObj = Me

			End If

			auxObj.LimpaVar()

			With dtbRowAtual

				auxObj.PKCODVERSAOESUMULA = CInt(If(.Item("COD_VERSAO_ESUMULA") Is System.DBNull.Value, 0, .Item("COD_VERSAO_ESUMULA")))
				auxObj.DATCTRINCLUSAO = CDate(If(.Item("DAT_CTR_INCLUSAO") Is System.DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO")))
				auxObj.NUMVERSAOESUMULA = .Item("NUM_VERSAO_ESUMULA").ToString
				auxObj.NOMCTRACESSO = .Item("NOM_CTR_ACESSO").ToString
				auxObj.DSCOBSERVACAO = .Item("DSC_OBSERVACAO").ToString
				auxObj.NOMCTRPROCESSO = .Item("NOM_CTR_PROCESSO").ToString
				auxObj.NOMARQUIVOATUALIZACAO = .Item("NOM_ARQUIVO_ATUALIZACAO").ToString
				auxObj.codfederacao = CInt(If(.Item("cod_federacao") Is System.DBNull.Value, 0, .Item("cod_federacao")))

				auxObj.Status = enumDBStatus.NoChange

			End With

			If sWhere Then

				AtualizaCampos.Add(auxObj)

			End If

		Next

	End Function

	Public Sub GetDetail(ByVal PKCODVERSAOESUMULA As Integer)

		Dim sSQL As String = "select * from versao_esumula where cod_versao_esumula = " & PKCODVERSAOESUMULA
		Dim dtbDados As New DataTable

		dtbDados = ADados.ConsultarSQL(sSQL)
		AtualizaCampos(dtbDados)

	End Sub

	''' <summary>
	''' NoInlining keeps this method as a real stack frame, so AtualizaCampos can read its parameter
	''' name.
	''' </summary>
	<System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
	Public Function GetDetail(ByVal sWhere As String) As List(Of csVersaoesumulaFields)

		Dim sSQL As String = "select * from versao_esumula"

		' Trim of Nothing or whitespace gives String.Empty, so all rows are read. For example,
		' "cod_federacao = 3" gives "select * from versao_esumula where cod_federacao = 3".
		If Trim(sWhere) <> String.Empty Then

			sSQL = sSQL & " where " & sWhere

		End If

		Dim dtbDados As New DataTable

		dtbDados = ADados.ConsultarSQL(sSQL)

		GetDetail = AtualizaCampos(dtbDados)

		If IsNothing(GetDetail) Then

			GetDetail = New List(Of csVersaoesumulaFields)

		End If

	End Function

End Class
