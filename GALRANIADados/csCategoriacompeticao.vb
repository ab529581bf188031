' Loads rows of the CATEGORIA_COMPETICAO table into field objects and writes their changes back
' through SQLite commands. csCategoriacompeticaoFields holds one row's values plus a status. Its
' property setters turn NoChange into Edit, LimpaVar resets the values to Add, and DeleteRecord
' marks the row as Delete. csCategoriacompeticao fills either itself (GetDetail by key) or a new
' list (GetDetail by where clause) through AtualizaCampos. Submit then builds an INSERT, UPDATE or
' DELETE from each record's status, runs it through DBAccess and sets the status back to NoChange.
Imports GALRANIA.Dados.csAccessoDados
Imports System.Data.SQLite
Public Class csCategoriacompeticao
Inherits csCategoriacompeticaoFields
''' <summary>
''' Data access object used for every query and command; it is created in the constructor, so each
''' instance has its own.
''' </summary>
Private ADados As DBAccess
Public Sub New()
	ADados = New DBAccess
End Sub
''' <summary>
''' Wraps the current instance in a one-element list so that single and batch saves share the same
''' code path.
''' </summary>
Public Sub Submit()
	Dim list(0) As csCategoriacompeticaoFields
	list(0) = Me
	Submit(list.ToList)
End Sub
Public Sub Submit(csFieldsClass As List(Of csCategoriacompeticaoFields))
	Dim param As String = "@"
	For Each item As csCategoriacompeticaoFields In csFieldsClass
		' Unchanged records build and run no command at all.
		If item.Status = MConfig.enumDBStatus.NoChange Then Continue For
		Using Comm As New SQLiteCommand
		With Comm
			Select Case item.Status
				Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
					If item.Status = MConfig.enumDBStatus.Add Then
						.CommandText = "INSERT INTO CATEGORIA_COMPETICAO(DSC_CATEGORIA_COMPETICAO,QTD_IDADE_INICIO,DAT_CTR_INCLUSAO,QTD_IDADE_FIM,NOM_CTR_ACESSO,NOM_CTR_PROCESSO,cod_federacao,COD_MODALIDADE_ESPORTIVA)VALUES (" _
							& param & "DSC_CATEGORIA_COMPETICAO," _
							& param & "QTD_IDADE_INICIO," _
							& param & "DAT_CTR_INCLUSAO," _
							& param & "QTD_IDADE_FIM," _
							& param & "NOM_CTR_ACESSO," _
							& param & "NOM_CTR_PROCESSO," _
							& param & "cod_federacao," _
							& param & "COD_MODALIDADE_ESPORTIVA);"
						.CommandText &= "SELECT last_insert_rowid();"
						.Parameters.Add(param & "COD_CATEGORIA_COMPETICAO", DbType.Int32)
					Else
						.CommandText = "UPDATE CATEGORIA_COMPETICAO SET " _
							& "DSC_CATEGORIA_COMPETICAO = " & param & "DSC_CATEGORIA_COMPETICAO," _
							& "QTD_IDADE_INICIO = " & param & "QTD_IDADE_INICIO," _
							& "DAT_CTR_INCLUSAO = " & param & "DAT_CTR_INCLUSAO," _
							& "QTD_IDADE_FIM = " & param & "QTD_IDADE_FIM," _
							& "NOM_CTR_ACESSO = " & param & "NOM_CTR_ACESSO," _
							& "NOM_CTR_PROCESSO = " & param & "NOM_CTR_PROCESSO," _
							& "cod_federacao = " & param & "cod_federacao," _
							& "COD_MODALIDADE_ESPORTIVA = " & param & "COD_MODALIDADE_ESPORTIVA" _
							& " WHERE COD_CATEGORIA_COMPETICAO = " & param & "COD_CATEGORIA_COMPETICAO"
						.Parameters.Add(param & "COD_CATEGORIA_COMPETICAO", DbType.Int32).Direction = ParameterDirection.Input
						' Update binds the record's own key to the WHERE clause, so changing
						' PKCODCATEGORIACOMPETICAO before Submit updates whichever row has that
						' new key.
						.Parameters(param & "COD_CATEGORIA_COMPETICAO").Value = item.PKCODCATEGORIACOMPETICAO
					End If
					' Insert and update share these eight value parameters; each name must match a
					' placeholder built above with the same param prefix.
					With .Parameters
						.Add(param & "DSC_CATEGORIA_COMPETICAO", DbType.String).Value = item.DSCCATEGORIACOMPETICAO
						.Add(param & "QTD_IDADE_INICIO", DbType.Int32).Value = item.QTDIDADEINICIO
						.Add(param & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = item.DATCTRINCLUSAO
						.Add(param & "QTD_IDADE_FIM", DbType.Int32).Value = item.QTDIDADEFIM
						.Add(param & "NOM_CTR_ACESSO", DbType.String).Value = item.NOMCTRACESSO
						.Add(param & "NOM_CTR_PROCESSO", DbType.String).Value = item.NOMCTRPROCESSO
						.Add(param & "cod_federacao", DbType.Int32).Value = item.codfederacao
						.Add(param & "COD_MODALIDADE_ESPORTIVA", DbType.Int32).Value = item.CODMODALIDADEESPORTIVA
					End With
				Case MConfig.enumDBStatus.Delete
					.CommandText = "DELETE FROM CATEGORIA_COMPETICAO" _
						& " WHERE COD_CATEGORIA_COMPETICAO = " & param & "COD_CATEGORIA_COMPETICAO"
					' Delete needs only the key; the other fields are ignored.
					.Parameters.Add(param & "COD_CATEGORIA_COMPETICAO", DbType.Int32).Value = item.PKCODCATEGORIACOMPETICAO
			End Select
		End With
		Dim ret As Integer = ADados.ExecuteCommand(Comm, CommandType.Text)
		' Status is still Add here, so the key setter leaves it as Add instead of turning it into
		' Edit; the next line then clears it.
		If item.Status = MConfig.enumDBStatus.Add Then item.PKCODCATEGORIACOMPETICAO = ret
		' After execution the record is NoChange, so calling Submit again does nothing until a
		' property is set.
		item.Status = MConfig.enumDBStatus.NoChange
		End Using
	Next

End Sub

''' <summary>
''' Copies DataTable rows into records. When called from GetDetail(sWhere) it creates one new object
''' per row and returns them as a list. Otherwise it fills Me and returns Nothing; with several
''' rows, Me ends up holding the last row. With zero rows Me is left exactly as it was.
''' </summary>
Private Function AtualizaCampos(dtbAtualiza As DataTable) As List(Of csCategoriacompeticaoFields)
	Dim recCategoriacompeticao As csCategoriacompeticaoFields
	Dim ret As List(Of csCategoriacompeticaoFields) = Nothing
	' Frame 1 is the direct caller, and list mode is chosen only when that caller's first
	' parameter is named sWhere. Renaming that parameter, or letting the caller be inlined,
	' silently switches back to filling Me.
	Dim IsList As Boolean = New StackTrace(True).GetFrame(1).GetMethod().GetParameters()(0).Name = "sWhere"
    
	If IsList Then ret = New List(Of csCategoriacompeticaoFields)
	Dim dbRow As DataRow
	For Each dbRow In dtbAtualiza.Rows
		If IsList Then
			recCategoriacompeticao = New csCategoriacompeticaoFields
		Else
			recCategoriacompeticao = Me
		End If
        
		' LimpaVar sets the status to Add, and the setters below leave Add unchanged, so the
		' explicit NoChange further down is what marks a loaded row as clean.
		Call recCategoriacompeticao.LimpaVar()
		With dbRow
			' DBNull values become the same defaults LimpaVar uses: 0, String.Empty or
			' DateTime.MinValue.
			recCategoriacompeticao.PKCODCATEGORIACOMPETICAO= Iif(.Item("COD_CATEGORIA_COMPETICAO") Is DBNull.Value , 0,.Item("COD_CATEGORIA_COMPETICAO"))
			recCategoriacompeticao.DSCCATEGORIACOMPETICAO= Iif(.Item("DSC_CATEGORIA_COMPETICAO") Is DBNull.Value , String.Empty,.Item("DSC_CATEGORIA_COMPETICAO"))
			recCategoriacompeticao.QTDIDADEINICIO= Iif(.Item("QTD_IDADE_INICIO") Is DBNull.Value , 0,.Item("QTD_IDADE_INICIO"))
			recCategoriacompeticao.DATCTRINCLUSAO= Iif(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value , DateTime.MinValue,.Item("DAT_CTR_INCLUSAO"))
			recCategoriacompeticao.QTDIDADEFIM= Iif(.Item("QTD_IDADE_FIM") Is DBNull.Value , 0,.Item("QTD_IDADE_FIM"))
			recCategoriacompeticao.NOMCTRACESSO= Iif(.Item("NOM_CTR_ACESSO") Is DBNull.Value , String.Empty,.Item("NOM_CTR_ACESSO"))
			recCategoriacompeticao.NOMCTRPROCESSO= Iif(.Item("NOM_CTR_PROCESSO") Is DBNull.Value , String.Empty,.Item("NOM_CTR_PROCESSO"))
			recCategoriacompeticao.codfederacao= Iif(.Item("cod_federacao") Is DBNull.Value , 0,.Item("cod_federacao"))
			recCategoriacompeticao.CODMODALIDADEESPORTIVA= Iif(.Item("COD_MODALIDADE_ESPORTIVA") Is DBNull.Value , 0,.Item("COD_MODALIDADE_ESPORTIVA"))

			recCategoriacompeticao.Status = MConfig.enumDBStatus.NoChange
		End With
		If IsList Then ret.Add(recCategoriacompeticao)
	Next
	Return ret
End Function

Public Sub GetDetail(PKCODCATEGORIACOMPETICAO As Integer)
	' The integer is concatenated into the SQL text; for example, 5 gives "... where
	' cod_CATEGORIA_COMPETICAO = 5".
	Dim sSql As String = "select * from CATEGORIA_COMPETICAO where cod_CATEGORIA_COMPETICAO = " & PKCODCATEGORIACOMPETICAO
    
	Dim dtb As New DataTable
	dtb = ADados.ConsultarSQL(sSql)
	AtualizaCampos(dtb)
End Sub
''' <summary>
''' NoInlining keeps this method as its own stack frame, which the caller check in AtualizaCampos
''' depends on.
''' </summary>
<System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
Public Function GetDetail(sWhere As String) As List(Of csCategoriacompeticaoFields)
	Dim sSql As String = "select * from CATEGORIA_COMPETICAO"
	' An empty or whitespace-only sWhere returns every row; any other text is appended as-is after
	' "where".
	If Trim(sWhere) <> String.Empty Then sSql &= " where " & sWhere
	Dim dtb As New DataTable
	dtb = ADados.ConsultarSQL(sSql)
	Dim ret As List(Of csCategoriacompeticaoFields) = AtualizaCampos(dtb)
	' Guarantees callers always receive a list, even an empty one.
	If IsNothing(ret) Then ret = New List(Of csCategoriacompeticaoFields)
	Return ret
End Function

End Class

Public Class csCategoriacompeticaoFields
Private iStatus As MConfig.enumDBStatus
Private M_CODCATEGORIACOMPETICAO As Integer
Private M_DSCCATEGORIACOMPETICAO As String
Private M_QTDIDADEINICIO As Integer
Private M_DATCTRINCLUSAO As DateTime
Private M_QTDIDADEFIM As Integer
Private M_NOMCTRACESSO As String
Private M_NOMCTRPROCESSO As String
Private M_codfederacao As Integer
Private M_CODMODALIDADEESPORTIVA As Integer

Public Property Status As MConfig.enumDBStatus
	Get
		Return iStatus
	End Get
	Set(value As MConfig.enumDBStatus)
		iStatus = value
	End Set
End Property

Public Property PKCODCATEGORIACOMPETICAO As integer
	Get
		Return M_CODCATEGORIACOMPETICAO
	End Get
	Set (value as integer)
		M_CODCATEGORIACOMPETICAO = value
		' Only NoChange is promoted to Edit; a record that is Add or Delete keeps that status when
		' its values change.
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	End Set
End Property
Public Property DSCCATEGORIACOMPETICAO As string
	Get
		Return M_DSCCATEGORIACOMPETICAO
	End Get
	Set (value as string)
		M_DSCCATEGORIACOMPETICAO = value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	End Set
End Property
Public Property QTDIDADEINICIO As integer
	Get
		Return M_QTDIDADEINICIO
	End Get
	Set (value as integer)
		M_QTDIDADEINICIO = value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	End Set
End Property
Public Property DATCTRINCLUSAO As datetime
	Get
		Return M_DATCTRINCLUSAO
	End Get
	Set (value as datetime)
		M_DATCTRINCLUSAO = value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	End Set
End Property
Public Property QTDIDADEFIM As integer
	Get
		Return M_QTDIDADEFIM
	End Get
	Set (value as integer)
		M_QTDIDADEFIM = value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	End Set
End Property
Public Property NOMCTRACESSO As string
	Get
		Return M_NOMCTRACESSO
	End Get
	Set (value as string)
		M_NOMCTRACESSO = value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	End Set
End Property
Public Property NOMCTRPROCESSO As string
	Get
		Return M_NOMCTRPROCESSO
	End Get
	Set (value as string)
		M_NOMCTRPROCESSO = value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	End Set
End Property
Public Property codfederacao As integer
	Get
		Return M_codfederacao
	End Get
	Set (value as integer)
		M_codfederacao = value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	End Set
End Property
Public Property CODMODALIDADEESPORTIVA As integer
	Get
		Return M_CODMODALIDADEESPORTIVA
	End Get
	Set (value as integer)
		M_CODMODALIDADEESPORTIVA = value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	End Set
End Property
''' <summary>
''' Writes the backing fields directly so the per-property status logic is bypassed, then sets Add
''' so the next Submit inserts this record.
''' </summary>
Public Sub LimpaVar()
	M_CODCATEGORIACOMPETICAO = 0
	M_DSCCATEGORIACOMPETICAO = String.Empty
	M_QTDIDADEINICIO = 0
	M_DATCTRINCLUSAO = DateTime.MinValue
	M_QTDIDADEFIM = 0
	M_NOMCTRACESSO = String.Empty
	M_NOMCTRPROCESSO = String.Empty
	M_codfederacao = 0
	M_CODMODALIDADEESPORTIVA = 0
	iStatus = MConfig.enumDBStatus.Add
End Sub
''' <summary>
''' The next Submit issues a DELETE using PKCODCATEGORIACOMPETICAO, and then sets the record back to
''' NoChange.
''' </summary>
Public Sub DeleteRecord()
	iStatus = MConfig.enumDBStatus.Delete
End Sub
End Class
