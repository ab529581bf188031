' Reads and writes rows of the SQLite table bordero through a shared DBAccess object, using
' csBorderoFields as the in-memory record. Each record carries a status flag. Property setters
' move it from NoChange to Edit, LimpaVar sets it to Add, and DeleteRecord sets it to Delete.
' Submit reads that flag to choose INSERT, UPDATE, DELETE or nothing, runs the command, stores the
' new key after an insert and resets the flag to NoChange. Both GetDetail overloads pass query
' results to AtualizaCampos. It decides whether to fill this instance or build a new list by
' looking at the name of its caller's first parameter.
Imports System.Data.SQLite
''' <summary>
''' Objetivo: Classe que manipula a tabela BORDERO
''' Criação: 14/04/2013 
''' </summary>
''' <remarks></remarks>
Public Class csBordero
	Inherits csBorderoFields

	''' <summary>
	''' Single data-access object owned by this instance; every query and command in this class goes
	''' through it.
	''' </summary>
	Private ADados As New DBAccess

	''' <summary>
	''' Objetivo: Excluir, Incluir ou Alterar 
	''' Criação: 14/04/2013
	''' </summary>
	''' <remarks></remarks>
	Public Sub Submit()
		' Wraps this instance in a one-item list so single and batch saves share one path; the
		' status and key of Me are updated in place by the loop.
		Submit(New List(Of csBorderoFields) From {Me})
	End Sub

	''' <summary>
	''' Objetivo: Excluir, Incluir ou Alterar 
	''' Criação: 14/04/2013
	''' </summary>
	''' <remarks></remarks>
	Public Sub Submit(ByVal csFieldsClass As List(Of csBorderoFields))
		' A new command is created for each record, so parameters from one record never carry over
		' to the next.
		Dim cmdCommand As SQLiteCommand
		' The same prefix is used in the SQL placeholders and in the parameter names; the two must
		' match for name binding to work.
		Dim prefixo As String = "@"

		For Each fld As csBorderoFields In csFieldsClass
			' Records loaded by AtualizaCampos and left untouched are still NoChange, so they
			' cause no database call.
			If fld.Status = MConfig.enumDBStatus.NoChange Then Continue For
			cmdCommand = New SQLiteCommand
			With cmdCommand
				Select Case fld.Status
					' Add and Edit differ only in the SQL text; both fall through to the same
					' parameter binding below the inner If.
					Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
						If fld.Status = MConfig.enumDBStatus.Add Then
							' Inserts 24 columns and leaves COD_BORDERO out, so the database
							' assigns the key; every placeholder here needs a parameter of the
							' same name added below.
							.CommandText = "INSERT INTO bordero(" _
														& "QTD_CADEIRA" _
														& ",QTD_CADEIRA_MEIA" _
														& ",QTD_ARQUIBANCADA" _
														& ",QTD_ARQUIBANCADA_MEIA" _
														& ",QTD_VENDA_ANTECIPADA" _
														& ",QTD_SOCIOS" _
														& ",QTD_OUTROS" _
														& ",VLR_CADEIRA" _
														& ",VLR_CADEIRA_MEIA" _
														& ",VLR_ARQUIBANCADA" _
														& ",VLR_ARQUIBANCADA_MEIA" _
														& ",VLR_VENDA_ANTECIPADA" _
														& ",VLR_SOCIOS" _
														& ",VLR_OUTROS" _
														& ",VLR_TOTAL_BRUTO" _
														& ",QTD_CONVIDADOS" _
														& ",QTD_CREDENCIADOS" _
														& ",QTD_IMPRENSA" _
														& ",COD_JOGO" _
														& ",DAT_CTR_INCLUSAO" _
														& ",NOM_CTR_ACESSO" _
														& ",NOM_CTR_PROCESSO" _
														& ",COD_PROFISSIONAL_FILIADO" _
														& ",COD_OFICIAL" _
											& ")VALUES (" _
														& prefixo & "QTD_CADEIRA" _
														& "," & prefixo & "QTD_CADEIRA_MEIA" _
														& "," & prefixo & "QTD_ARQUIBANCADA" _
														& "," & prefixo & "QTD_ARQUIBANCADA_MEIA" _
														& "," & prefixo & "QTD_VENDA_ANTECIPADA" _
														& "," & prefixo & "QTD_SOCIOS" _
														& "," & prefixo & "QTD_OUTROS" _
														& "," & prefixo & "VLR_CADEIRA" _
														& "," & prefixo & "VLR_CADEIRA_MEIA" _
														& "," & prefixo & "VLR_ARQUIBANCADA" _
														& "," & prefixo & "VLR_ARQUIBANCADA_MEIA" _
														& "," & prefixo & "VLR_VENDA_ANTECIPADA" _
														& "," & prefixo & "VLR_SOCIOS" _
														& "," & prefixo & "VLR_OUTROS" _
														& "," & prefixo & "VLR_TOTAL_BRUTO" _
														& "," & prefixo & "QTD_CONVIDADOS" _
														& "," & prefixo & "QTD_CREDENCIADOS" _
														& "," & prefixo & "QTD_IMPRENSA" _
														& "," & prefixo & "COD_JOGO" _
														& "," & prefixo & "DAT_CTR_INCLUSAO" _
														& "," & prefixo & "NOM_CTR_ACESSO" _
														& "," & prefixo & "NOM_CTR_PROCESSO" _
														& "," & prefixo & "COD_PROFISSIONAL_FILIADO" _
														& "," & prefixo & "COD_OFICIAL" _
											& ");"
							.CommandText &= "SELECT last_insert_rowid();"
							.Parameters.Add(prefixo & "COD_BORDERO", DbType.Int32)
						Else
							' Rewrites all 24 columns on every edit, not just the ones whose
							' setters were called, so the whole in-memory record must hold current
							' values.
							.CommandText = "UPDATE bordero SET" _
															& " QTD_CADEIRA = " & prefixo & "QTD_CADEIRA" _
															& ",QTD_CADEIRA_MEIA = " & prefixo & "QTD_CADEIRA_MEIA" _
															& ",QTD_ARQUIBANCADA = " & prefixo & "QTD_ARQUIBANCADA" _
															& ",QTD_ARQUIBANCADA_MEIA = " & prefixo & "QTD_ARQUIBANCADA_MEIA" _
															& ",QTD_VENDA_ANTECIPADA = " & prefixo & "QTD_VENDA_ANTECIPADA" _
															& ",QTD_SOCIOS = " & prefixo & "QTD_SOCIOS" _
															& ",QTD_OUTROS = " & prefixo & "QTD_OUTROS" _
															& ",VLR_CADEIRA = " & prefixo & "VLR_CADEIRA" _
															& ",VLR_CADEIRA_MEIA = " & prefixo & "VLR_CADEIRA_MEIA" _
															& ",VLR_ARQUIBANCADA = " & prefixo & "VLR_ARQUIBANCADA" _
															& ",VLR_ARQUIBANCADA_MEIA = " & prefixo & "VLR_ARQUIBANCADA_MEIA" _
															& ",VLR_VENDA_ANTECIPADA = " & prefixo & "VLR_VENDA_ANTECIPADA" _
															& ",VLR_SOCIOS = " & prefixo & "VLR_SOCIOS" _
															& ",VLR_OUTROS = " & prefixo & "VLR_OUTROS" _
															& ",VLR_TOTAL_BRUTO = " & prefixo & "VLR_TOTAL_BRUTO" _
															& ",QTD_CONVIDADOS = " & prefixo & "QTD_CONVIDADOS" _
															& ",QTD_CREDENCIADOS = " & prefixo & "QTD_CREDENCIADOS" _
															& ",QTD_IMPRENSA = " & prefixo & "QTD_IMPRENSA" _
															& ",COD_JOGO = " & prefixo & "COD_JOGO" _
															& ",DAT_CTR_INCLUSAO = " & prefixo & "DAT_CTR_INCLUSAO" _
															& ",NOM_CTR_ACESSO = " & prefixo & "NOM_CTR_ACESSO" _
															& ",NOM_CTR_PROCESSO = " & prefixo & "NOM_CTR_PROCESSO" _
															& ",COD_PROFISSIONAL_FILIADO = " & prefixo & "COD_PROFISSIONAL_FILIADO" _
															& ",COD_OFICIAL = " & prefixo & "COD_OFICIAL" _
															& " WHERE" _
															& " COD_BORDERO = " & prefixo & "COD_BORDERO"
							' The key comes from PKCODBORDERO; if it holds a value with no
							' matching row, for example 0 on a record never loaded, the UPDATE
							' changes nothing and raises no error here.
							.Parameters.Add(prefixo & "COD_BORDERO", DbType.Int32).Direction = ParameterDirection.Input
							.Parameters(prefixo & "COD_BORDERO").Value = fld.PKCODBORDERO
						End If
						' Shared binding for Add and Edit, with types matching the fields: Int32
						' for quantities and codes, Decimal for values, DateTime and String for
						' the control columns.
						.Parameters.Add(prefixo & "QTD_CADEIRA", DbType.Int32).Value = fld.QTDCADEIRA
						.Parameters.Add(prefixo & "QTD_CADEIRA_MEIA", DbType.Int32).Value = fld.QTDCADEIRAMEIA
						.Parameters.Add(prefixo & "QTD_ARQUIBANCADA", DbType.Int32).Value = fld.QTDARQUIBANCADA
						.Parameters.Add(prefixo & "QTD_ARQUIBANCADA_MEIA", DbType.Int32).Value = fld.QTDARQUIBANCADAMEIA
						.Parameters.Add(prefixo & "QTD_VENDA_ANTECIPADA", DbType.Int32).Value = fld.QTDVENDAANTECIPADA
						.Parameters.Add(prefixo & "QTD_SOCIOS", DbType.Int32).Value = fld.QTDSOCIOS
						.Parameters.Add(prefixo & "QTD_OUTROS", DbType.Int32).Value = fld.QTDOUTROS
						.Parameters.Add(prefixo & "VLR_CADEIRA", DbType.Decimal).Value = fld.VLRCADEIRA
						.Parameters.Add(prefixo & "VLR_CADEIRA_MEIA", DbType.Decimal).Value = fld.VLRCADEIRAMEIA
						.Parameters.Add(prefixo & "VLR_ARQUIBANCADA", DbType.Decimal).Value = fld.VLRARQUIBANCADA
						.Parameters.Add(prefixo & "VLR_ARQUIBANCADA_MEIA", DbType.Decimal).Value = fld.VLRARQUIBANCADAMEIA
						.Parameters.Add(prefixo & "VLR_VENDA_ANTECIPADA", DbType.Decimal).Value = fld.VLRVENDAANTECIPADA
						.Parameters.Add(prefixo & "VLR_SOCIOS", DbType.Decimal).Value = fld.VLRSOCIOS
						.Parameters.Add(prefixo & "VLR_OUTROS", DbType.Decimal).Value = fld.VLROUTROS
						.Parameters.Add(prefixo & "VLR_TOTAL_BRUTO", DbType.Decimal).Value = fld.VLRTOTALBRUTO
						.Parameters.Add(prefixo & "QTD_CONVIDADOS", DbType.Int32).Value = fld.QTDCONVIDADOS
						.Parameters.Add(prefixo & "QTD_CREDENCIADOS", DbType.Int32).Value = fld.QTDCREDENCIADOS
						.Parameters.Add(prefixo & "QTD_IMPRENSA", DbType.Int32).Value = fld.QTDIMPRENSA
						.Parameters.Add(prefixo & "COD_JOGO", DbType.Int32).Value = fld.CODJOGO
						' A date never set holds Date.MinValue, which is what LimpaVar leaves, and
						' that value is written as is.
						.Parameters.Add(prefixo & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = fld.DATCTRINCLUSAO
						.Parameters.Add(prefixo & "NOM_CTR_ACESSO", DbType.String).Value = fld.NOMCTRACESSO
						.Parameters.Add(prefixo & "NOM_CTR_PROCESSO", DbType.String).Value = fld.NOMCTRPROCESSO
						.Parameters.Add(prefixo & "COD_PROFISSIONAL_FILIADO", DbType.Int32).Value = fld.CODPROFISSIONALFILIADO
						.Parameters.Add(prefixo & "COD_OFICIAL", DbType.Int32).Value = fld.CODOFICIAL
					' Delete uses only the key; the other fields of the record are ignored.
					Case MConfig.enumDBStatus.Delete
						.CommandText = "DELETE FROM bordero WHERE COD_BORDERO = " & prefixo & "COD_BORDERO"
						.Parameters.Add(prefixo & "COD_BORDERO", DbType.Int32).Value = fld.PKCODBORDERO
				End Select
			End With

			'Efetua a exclusão ou grava e retorna o ID quando INSERT
			Dim lngPK As Integer
			' Each record gets its own ExecuteCommand call. If one throws, the loop stops: earlier
			' records have already been reset to NoChange, while the failing record and later ones
			' keep their status, so a second Submit retries only those.
			lngPK = ADados.ExecuteCommand(cmdCommand, CommandType.Text)
			' For an Add the status is still Add at this point, so the PKCODBORDERO setter does
			' not flip it to Edit. Example: the insert returns 42, the key becomes 42, and the
			' next line sets NoChange.
			If fld.Status = MConfig.enumDBStatus.Add Then fld.PKCODBORDERO = lngPK
			' Also applies after a Delete, so the object keeps its old values but a later Submit
			' does nothing unless it is changed again.
			fld.Status = MConfig.enumDBStatus.NoChange
		Next
	End Sub

	''' <summary>
	''' Copies every row of the table into csBorderoFields objects, either into this instance or
	''' into a new list, and marks each as NoChange.
	''' </summary>
	Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csBorderoFields)

		' Checks the name of the first parameter of the calling method (frame 1). Only
		' GetDetail(sWhere) gets list mode; GetDetail(PKCODBORDERO) fills Me. Renaming that
		' parameter or letting the method be inlined would switch the mode, and a caller with no
		' parameters makes GetParameters(0) throw.
		Dim bolPesquisa As Boolean = (New StackTrace(True).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere")
		Dim objReturn As List(Of csBorderoFields)
		' In fill-Me mode the list is never created, so the function returns Nothing.
		If bolPesquisa Then objReturn = New List(Of csBorderoFields)

		Dim drLinha As DataRow
		For Each drLinha In dtbAtualiza.Rows
			Dim fld As csBorderoFields
			' In fill-Me mode each row overwrites this instance, so with several rows the last one
			' wins. With zero rows Me is not touched and keeps its earlier values and status.
			If bolPesquisa Then fld = New csBorderoFields Else fld = Me
			' Clearing first sets the status to Add, so the setters below do not flip it to Edit;
			' the final status is set explicitly at the end.
			fld.LimpaVar()
			With drLinha
				' DBNull becomes 0 (or Date.MinValue / String.Empty below). IIf returns Object,
				' and the assignment converts it implicitly to the property type.
				fld.PKCODBORDERO = IIf(.Item("COD_BORDERO") Is DBNull.Value, 0, .Item("COD_BORDERO"))
				fld.QTDCADEIRA = IIf(.Item("QTD_CADEIRA") Is DBNull.Value, 0, .Item("QTD_CADEIRA"))
				fld.QTDCADEIRAMEIA = IIf(.Item("QTD_CADEIRA_MEIA") Is DBNull.Value, 0, .Item("QTD_CADEIRA_MEIA"))
				fld.QTDARQUIBANCADA = IIf(.Item("QTD_ARQUIBANCADA") Is DBNull.Value, 0, .Item("QTD_ARQUIBANCADA"))
				fld.QTDARQUIBANCADAMEIA = IIf(.Item("QTD_ARQUIBANCADA_MEIA") Is DBNull.Value, 0, .Item("QTD_ARQUIBANCADA_MEIA"))
				fld.QTDVENDAANTECIPADA = IIf(.Item("QTD_VENDA_ANTECIPADA") Is DBNull.Value, 0, .Item("QTD_VENDA_ANTECIPADA"))
				fld.QTDSOCIOS = IIf(.Item("QTD_SOCIOS") Is DBNull.Value, 0, .Item("QTD_SOCIOS"))
				fld.QTDOUTROS = IIf(.Item("QTD_OUTROS") Is DBNull.Value, 0, .Item("QTD_OUTROS"))
				fld.VLRCADEIRA = IIf(.Item("VLR_CADEIRA") Is DBNull.Value, 0, .Item("VLR_CADEIRA"))
				fld.VLRCADEIRAMEIA = IIf(.Item("VLR_CADEIRA_MEIA") Is DBNull.Value, 0, .Item("VLR_CADEIRA_MEIA"))
				fld.VLRARQUIBANCADA = IIf(.Item("VLR_ARQUIBANCADA") Is DBNull.Value, 0, .Item("VLR_ARQUIBANCADA"))
				fld.VLRARQUIBANCADAMEIA = IIf(.Item("VLR_ARQUIBANCADA_MEIA") Is DBNull.Value, 0, .Item("VLR_ARQUIBANCADA_MEIA"))
				fld.VLRVENDAANTECIPADA = IIf(.Item("VLR_VENDA_ANTECIPADA") Is DBNull.Value, 0, .Item("VLR_VENDA_ANTECIPADA"))
				fld.VLRSOCIOS = IIf(.Item("VLR_SOCIOS") Is DBNull.Value, 0, .Item("VLR_SOCIOS"))
				fld.VLROUTROS = IIf(.Item("VLR_OUTROS") Is DBNull.Value, 0, .Item("VLR_OUTROS"))
				fld.VLRTOTALBRUTO = IIf(.Item("VLR_TOTAL_BRUTO") Is DBNull.Value, 0, .Item("VLR_TOTAL_BRUTO"))
				fld.QTDCONVIDADOS = IIf(.Item("QTD_CONVIDADOS") Is DBNull.Value, 0, .Item("QTD_CONVIDADOS"))
				fld.QTDCREDENCIADOS = IIf(.Item("QTD_CREDENCIADOS") Is DBNull.Value, 0, .Item("QTD_CREDENCIADOS"))
				fld.QTDIMPRENSA = IIf(.Item("QTD_IMPRENSA") Is DBNull.Value, 0, .Item("QTD_IMPRENSA"))
				fld.CODJOGO = IIf(.Item("COD_JOGO") Is DBNull.Value, 0, .Item("COD_JOGO"))
				' A null date maps to Date.MinValue, the same value LimpaVar leaves, so unset and
				' null dates look alike.
				fld.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
				fld.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
				fld.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))
				fld.CODPROFISSIONALFILIADO = IIf(.Item("COD_PROFISSIONAL_FILIADO") Is DBNull.Value, 0, .Item("COD_PROFISSIONAL_FILIADO"))
				fld.CODOFICIAL = IIf(.Item("COD_OFICIAL") Is DBNull.Value, 0, .Item("COD_OFICIAL"))
				' Marks the record as freshly loaded; Submit skips it until a setter changes a
				' value.
				fld.Status = MConfig.enumDBStatus.NoChange
			End With
			' Only list mode collects rows; in fill-Me mode the single instance is the result.
			If bolPesquisa Then objReturn.Add(fld)

		Next

		' Returns Nothing in fill-Me mode, which GetDetail(PKCODBORDERO) ignores.
		Return objReturn
	End Function

	''' <summary>
	''' Objetivo: Retornar uma lista a partir de uma consulta SQL pela chave primária
	''' Criação: 14/04/2013
	''' </summary>
	''' <remarks></remarks>
	Public Sub GetDetail(ByVal PKCODBORDERO As Integer)
		' The key is an Integer, so the text is a plain number. For example, 15 gives "select *
		' from bordero where cod_bordero = 15".
		Dim sConsultaBordero As String = "select * from bordero where cod_bordero = " & PKCODBORDERO
		Dim tabDB As New DataTable
		tabDB = ADados.ConsultarSQL(sConsultaBordero)

		' The return value is discarded because this call runs in fill-Me mode; the row lands in
		' this instance.
		AtualizaCampos(tabDB)
	End Sub

	''' <summary>
	''' Objetivo: Retornar uma lista a partir de uma consulta SQL pelo Where
	''' Criação: 14/04/2013
	''' </summary>
	''' <remarks></remarks>
	<System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
	Public Function GetDetail(ByVal sWhere As String) As List(Of csBorderoFields)
		' Requires no inlining because AtualizaCampos identifies this method by its parameter name
		' sWhere on the stack.
		Dim ListBordero As List(Of csBorderoFields)
		Dim sConsultaBordero As String = "select * from bordero"
		' A blank or whitespace-only filter returns the whole table. Otherwise the text is
		' appended verbatim after "where", so it must be a valid SQL condition such as "cod_jogo =
		' 3".
		If Trim(sWhere) <> String.Empty Then sConsultaBordero &= " where " & sWhere
		Dim tabDB As New DataTable
		tabDB = ADados.ConsultarSQL(sConsultaBordero)

		ListBordero = AtualizaCampos(tabDB)
		' Guarantees callers never get Nothing; an empty result table already yields an empty list
		' in list mode.
		If IsNothing(ListBordero) Then ListBordero = New List(Of csBorderoFields)
		Return ListBordero
	End Function

End Class

''' <summary>
''' Objetivo: Variáveis da classe BORDERO
''' Criação: 14/04/2013 
''' </summary>
''' <remarks></remarks>
Public Class csBorderoFields

#Region "Variáveis da classe"
	''' <summary>
	''' Status read by Submit to decide which command to run; changed by the setters, LimpaVar,
	''' DeleteRecord, AtualizaCampos and Submit itself.
	''' </summary>
	Private iStatus As MConfig.enumDBStatus
	Private M_CODBORDERO As Integer
	Private M_QTDCADEIRA As Integer
	Private M_QTDCADEIRAMEIA As Integer
	Private M_QTDARQUIBANCADA As Integer
	Private M_QTDARQUIBANCADAMEIA As Integer
	Private M_QTDVENDAANTECIPADA As Integer
	Private M_QTDSOCIOS As Integer
	Private M_QTDOUTROS As Integer
	Private M_VLRCADEIRA As Decimal
	Private M_VLRCADEIRAMEIA As Decimal
	Private M_VLRARQUIBANCADA As Decimal
	Private M_VLRARQUIBANCADAMEIA As Decimal
	Private M_VLRVENDAANTECIPADA As Decimal
	Private M_VLRSOCIOS As Decimal
	Private M_VLROUTROS As Decimal
	Private M_VLRTOTALBRUTO As Decimal
	Private M_QTDCONVIDADOS As Integer
	Private M_QTDCREDENCIADOS As Integer
	Private M_QTDIMPRENSA As Integer
	Private M_CODJOGO As Integer
	Private M_DATCTRINCLUSAO As Date
	Private M_NOMCTRACESSO As String
	Private M_NOMCTRPROCESSO As String
	Private M_CODPROFISSIONALFILIADO As Integer
	Private M_CODOFICIAL As Integer
#End Region

	''' <summary>
	''' Objetivo: Informa o Status do registro de acordo com a ENUM enumDBStatus 
	''' Criação: 14/04/2013
	''' </summary>
	''' <value>enumDBStatus</value>
	''' <returns>Retorna o numero do Status do Registro</returns>
	''' <remarks></remarks>
	Public Property Status() As MConfig.enumDBStatus
		Get
			Return iStatus
		End Get
		Set(ByVal value As MConfig.enumDBStatus)
			iStatus = value
		End Set
	End Property

#Region "Propriedades da classe"
	''' <summary>
	''' Like every property below, the setter stores the value and changes the status only when it
	''' is NoChange. Add and Delete are kept, so after DeleteRecord a setter call still leaves the
	''' record marked for deletion.
	''' </summary>
	Public Property PKCODBORDERO() As Integer
		Get
			Return M_CODBORDERO
		End Get
		Set(ByVal Value As Integer)
			M_CODBORDERO = Value
			' Changing the key on a loaded record makes Submit run the UPDATE against the new key,
			' not the row it was loaded from.
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property QTDCADEIRA() As Integer
		Get
			Return M_QTDCADEIRA
		End Get
		Set(ByVal Value As Integer)
			M_QTDCADEIRA = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property QTDCADEIRAMEIA() As Integer
		Get
			Return M_QTDCADEIRAMEIA
		End Get
		Set(ByVal Value As Integer)
			M_QTDCADEIRAMEIA = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property QTDARQUIBANCADA() As Integer
		Get
			Return M_QTDARQUIBANCADA
		End Get
		Set(ByVal Value As Integer)
			M_QTDARQUIBANCADA = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property QTDARQUIBANCADAMEIA() As Integer
		Get
			Return M_QTDARQUIBANCADAMEIA
		End Get
		Set(ByVal Value As Integer)
			M_QTDARQUIBANCADAMEIA = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property QTDVENDAANTECIPADA() As Integer
		Get
			Return M_QTDVENDAANTECIPADA
		End Get
		Set(ByVal Value As Integer)
			M_QTDVENDAANTECIPADA = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property QTDSOCIOS() As Integer
		Get
			Return M_QTDSOCIOS
		End Get
		Set(ByVal Value As Integer)
			M_QTDSOCIOS = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property QTDOUTROS() As Integer
		Get
			Return M_QTDOUTROS
		End Get
		Set(ByVal Value As Integer)
			M_QTDOUTROS = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	''' <summary>
	''' Monetary values are held as Decimal and bound as DbType.Decimal by Submit.
	''' </summary>
	Public Property VLRCADEIRA() As Decimal
		Get
			Return M_VLRCADEIRA
		End Get
		Set(ByVal Value As Decimal)
			M_VLRCADEIRA = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property VLRCADEIRAMEIA() As Decimal
		Get
			Return M_VLRCADEIRAMEIA
		End Get
		Set(ByVal Value As Decimal)
			M_VLRCADEIRAMEIA = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property VLRARQUIBANCADA() As Decimal
		Get
			Return M_VLRARQUIBANCADA
		End Get
		Set(ByVal Value As Decimal)
			M_VLRARQUIBANCADA = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property VLRARQUIBANCADAMEIA() As Decimal
		Get
			Return M_VLRARQUIBANCADAMEIA
		End Get
		Set(ByVal Value As Decimal)
			M_VLRARQUIBANCADAMEIA = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property VLRVENDAANTECIPADA() As Decimal
		Get
			Return M_VLRVENDAANTECIPADA
		End Get
		Set(ByVal Value As Decimal)
			M_VLRVENDAANTECIPADA = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property VLRSOCIOS() As Decimal
		Get
			Return M_VLRSOCIOS
		End Get
		Set(ByVal Value As Decimal)
			M_VLRSOCIOS = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property VLROUTROS() As Decimal
		Get
			Return M_VLROUTROS
		End Get
		Set(ByVal Value As Decimal)
			M_VLROUTROS = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	''' <summary>
	''' Stored as given; nothing in this class derives it from the other VLR fields, so callers must
	''' keep it consistent themselves.
	''' </summary>
	Public Property VLRTOTALBRUTO() As Decimal
		Get
			Return M_VLRTOTALBRUTO
		End Get
		Set(ByVal Value As Decimal)
			M_VLRTOTALBRUTO = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property QTDCONVIDADOS() As Integer
		Get
			Return M_QTDCONVIDADOS
		End Get
		Set(ByVal Value As Integer)
			M_QTDCONVIDADOS = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property QTDCREDENCIADOS() As Integer
		Get
			Return M_QTDCREDENCIADOS
		End Get
		Set(ByVal Value As Integer)
			M_QTDCREDENCIADOS = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property QTDIMPRENSA() As Integer
		Get
			Return M_QTDIMPRENSA
		End Get
		Set(ByVal Value As Integer)
			M_QTDIMPRENSA = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property CODJOGO() As Integer
		Get
			Return M_CODJOGO
		End Get
		Set(ByVal Value As Integer)
			M_CODJOGO = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	''' <summary>
	''' Not filled automatically by this class; Submit writes whatever value is held, including
	''' Date.MinValue.
	''' </summary>
	Public Property DATCTRINCLUSAO() As Date
		Get
			Return M_DATCTRINCLUSAO
		End Get
		Set(ByVal Value As Date)
			M_DATCTRINCLUSAO = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	''' <summary>
	''' Holds String.Empty after LimpaVar or a null column; a new instance that never ran LimpaVar
	''' holds Nothing.
	''' </summary>
	Public Property NOMCTRACESSO() As String
		Get
			Return M_NOMCTRACESSO
		End Get
		Set(ByVal Value As String)
			M_NOMCTRACESSO = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property NOMCTRPROCESSO() As String
		Get
			Return M_NOMCTRPROCESSO
		End Get
		Set(ByVal Value As String)
			M_NOMCTRPROCESSO = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property CODPROFISSIONALFILIADO() As Integer
		Get
			Return M_CODPROFISSIONALFILIADO
		End Get
		Set(ByVal Value As Integer)
			M_CODPROFISSIONALFILIADO = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property CODOFICIAL() As Integer
		Get
			Return M_CODOFICIAL
		End Get
		Set(ByVal Value As Integer)
			M_CODOFICIAL = Value
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

#End Region

	''' <summary>
	''' Objetivo: Limpar todas as variáveis campos da tabela BORDERO
	''' Criação: 14/04/2013
	''' </summary>
	''' <remarks></remarks>
	Public Sub LimpaVar()
		' Writes the backing fields directly, not the properties, so no setter touches the status
		' before it is forced to Add below.
		M_CODBORDERO = 0
		M_QTDCADEIRA = 0
		M_QTDCADEIRAMEIA = 0
		M_QTDARQUIBANCADA = 0
		M_QTDARQUIBANCADAMEIA = 0
		M_QTDVENDAANTECIPADA = 0
		M_QTDSOCIOS = 0
		M_QTDOUTROS = 0
		M_VLRCADEIRA = 0
		M_VLRCADEIRAMEIA = 0
		M_VLRARQUIBANCADA = 0
		M_VLRARQUIBANCADAMEIA = 0
		M_VLRVENDAANTECIPADA = 0
		M_VLRSOCIOS = 0
		M_VLROUTROS = 0
		M_VLRTOTALBRUTO = 0
		M_QTDCONVIDADOS = 0
		M_QTDCREDENCIADOS = 0
		M_QTDIMPRENSA = 0
		M_CODJOGO = 0
		' Nothing for a Date is its default, Date.MinValue.
		M_DATCTRINCLUSAO = Nothing
		M_NOMCTRACESSO = String.Empty
		M_NOMCTRPROCESSO = String.Empty
		M_CODPROFISSIONALFILIADO = 0
		M_CODOFICIAL = 0
		'Define Status
		iStatus = MConfig.enumDBStatus.Add
	End Sub

	''' <summary>
	''' Objetivo: Excluir o registro dessa instância da classe
	''' Criação: 14/04/2013
	''' </summary>
	''' <remarks></remarks>
	Public Sub DeleteRecord()
		'Informa ao método submit que o registro será excluido
		iStatus = MConfig.enumDBStatus.Delete
	End Sub

End Class
