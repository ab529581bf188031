' Maps rows of the ESCALA_ARBITRAGEM table to objects that track their own pending change, and
' writes those changes back with SQLite commands. csEscalaArbitragemFields holds the column values
' and a status: its setters move NoChange to Edit, LimpaVar sets Add and DeleteRecord sets Delete.
' csEscalaArbitragem inherits it and adds the database calls. Reading goes through GetDetail, then
' ConsultarSQL, then AtualizaCampos, which leaves each loaded object at NoChange; Submit turns
' each pending status into one INSERT, UPDATE or DELETE and then resets it. Zero numbers,
' DateTime.MinValue and empty strings stand for NULL in both directions.
Imports DBAccess
Imports System.Diagnostics
Imports System.Reflection
Imports System.Data.SQLite

Public Class csEscalaArbitragem
	Inherits csEscalaArbitragemFields
	
	Private ADados As New DBAccess
	
	Public Sub Submit()
		' Wraps this object in a one-item list so the single and batch forms share the same
		' command building.
		Submit(New csEscalaArbitragemFields() {Me}.ToList())
	End Sub
	
	
	''' <summary>
	''' Items run in list order, one command each; NoChange items are skipped, so a second Submit of
	''' the same list writes nothing.
	''' </summary>
	Public Sub Submit(csFieldsClass As List(Of csEscalaArbitragemFields))
		Dim Command As SQLiteCommand
		Dim CommandMarker As String = "@"
	
		For Each item As csEscalaArbitragemFields in csFieldsClass
			If item.Status = MConfig.enumDBStatus.NoChange Then Continue For
		
			Command = new SQLiteCommand
			With Command
				Select Case item.Status
					' Add and Edit differ only in the SQL text and the key parameter; the four
					' column parameters below serve both.
					Case MConfig.enumDBStatus.Add,MConfig.enumDBStatus.Edit
						If item.Status = MConfig.enumDBStatus.Add Then
							' The INSERT leaves the key out and ends with SELECT
							' last_insert_rowid(); the integer ExecuteCommand returns is stored as
							' the new key below.
							.CommandText = "INSERT INTO ESCALA_ARBITRAGEM (COD_JOGO,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO,NOM_CTR_PROCESSO)" & _
											"VALUES (" & CommandMarker & "COD_JOGO," & _
											CommandMarker & "DAT_CTR_INCLUSAO," & _
											CommandMarker & "NOM_CTR_ACESSO," & _
											CommandMarker & "NOM_CTR_PROCESSO);SELECT last_insert_rowid();"
											
							.Parameters.Add(CommandMarker & "COD_ESCALA_ARBITRAGEM", DbType.Int32)
						Else
							.CommandText = "UPDATE ESCALA_ARBITRAGEM SET " & _
											"COD_JOGO = " & CommandMarker & "COD_JOGO," & _
											"DAT_CTR_INCLUSAO = " & CommandMarker & "DAT_CTR_INCLUSAO," & _
											"NOM_CTR_ACESSO = " & CommandMarker & "NOM_CTR_ACESSO," & _
											"NOM_CTR_PROCESSO = " & CommandMarker & "NOM_CTR_PROCESSO " & _
											"WHERE COD_ESCALA_ARBITRAGEM  = " & CommandMarker & "COD_ESCALA_ARBITRAGEM"
											
										.Parameters.Add(CommandMarker & "COD_ESCALA_ARBITRAGEM", DbType.Int32).Direction = ParameterDirection.Input
											.Parameters(CommandMarker & "COD_ESCALA_ARBITRAGEM").Value = item.PKCODESCALAARBITRAGEM
									End If
									' Defaults go out as NULL: CODJOGO 0, a date equal to
									' DateTime.MinValue or an empty name is sent as DBNull,
									' mirroring how AtualizaCampos reads NULL back into those
									' defaults.
									.Parameters.Add(CommandMarker & "COD_JOGO", DbType.Int32).Value = IIf(item.CODJOGO=0,DBNull.Value,item.CODJOGO)
											.Parameters.Add(CommandMarker & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(item.DATCTRINCLUSAO=DateTime.MinValue,DBNull.Value,item.DATCTRINCLUSAO)
											.Parameters.Add(CommandMarker & "NOM_CTR_ACESSO", DbType.String,80).Value = IIf(item.NOMCTRACESSO=string.Empty,DBNull.Value,item.NOMCTRACESSO)
											.Parameters.Add(CommandMarker & "NOM_CTR_PROCESSO", DbType.String,40).Value = IIf(item.NOMCTRPROCESSO=string.Empty,DBNull.Value,item.NOMCTRPROCESSO)
									   
									   
							Case MConfig.enumDBStatus.Delete
								.CommandText = "DELETE FROM ESCALA_ARBITRAGEM WHERE COD_ESCALA_ARBITRAGEM = " & CommandMarker & "COD_ESCALA_ARBITRAGEM"
											.Parameters.Add(CommandMarker & "COD_ESCALA_ARBITRAGEM", DbType.Int32).Value = item.PKCODESCALAARBITRAGEM
							End Select
						End With
						
						' command process
						Dim iNovaChave As Integer = ADados.ExecuteCommand(Command, CommandType.Text)
						
						' The key is set while Status is still Add, so the setter leaves the
						' status alone before the next line marks the item saved.
						If item.Status = MConfig.enumDBStatus.Add Then 
							item.PKCODESCALAARBITRAGEM = iNovaChave
						End If
						
						item.Status = MConfig.enumDBStatus.NoChange
					Next
		End Sub
		 
		Private Function AtualizaCampos(dtbAtualiza As DataTable) As List(Of csEscalaArbitragemFields)
			' Picks the mode from the calling method: if its first parameter is named sWhere (the
			' list form of GetDetail), a new object is built per row and returned in a list;
			' otherwise each row is copied into Me and the function returns Nothing.
			Dim IsList As Boolean = (New StackTrace(True).GetFrame(1).GetMethod.GetParameters()(0).Name = "sWhere")
	
			If IsList Then AtualizaCampos = new List(Of csEscalaArbitragemFields)
			
			Dim ClassFields As csEscalaArbitragemFields
			Dim Row As DataRow
			For Each Row In dtbAtualiza.Rows
				If IsList Then
					ClassFields = new csEscalaArbitragemFields
				Else
					' In single mode each row overwrites Me, so Me ends with the last row, and
					' with no rows Me is unchanged.
					ClassFields = Me
				End If
				
				' LimpaVar sets Add and the setters only move NoChange to Edit, so Status stays
				' Add until it is set to NoChange after the copy.
				ClassFields.LimpaVar()
				
				with Row
				ClassFields.PKCODESCALAARBITRAGEM=iif( IsDBNull(.Item("COD_ESCALA_ARBITRAGEM")),0,.Item("COD_ESCALA_ARBITRAGEM"))
				ClassFields.CODJOGO=iif( IsDBNull(.Item("COD_JOGO")),0,.Item("COD_JOGO"))
				ClassFields.DATCTRINCLUSAO=iif( IsDBNull(.Item("DAT_CTR_INCLUSAO")),DateTime.MinValue,.Item("DAT_CTR_INCLUSAO"))
				' Concatenating with an empty string turns a NULL column into an empty string.
				ClassFields.NOMCTRACESSO=.Item("NOM_CTR_ACESSO") & ""
				ClassFields.NOMCTRPROCESSO=.Item("NOM_CTR_PROCESSO") & ""
			 
				End With
				ClassFields.Status = MConfig.enumDBStatus.NoChange
				
				If IsList Then AtualizaCampos.Add(ClassFields)
			Next
		End Function
			
		Public Sub GetDetail(PKCODESCALAARBITRAGEM As Integer)
			Dim sSQL As String = "select * from escala_arbitragem where cod_escala_arbitragem = " & PKCODESCALAARBITRAGEM
			Dim dtbAtualiza As New DataTable
			dtbAtualiza = ADados.ConsultarSQL(sSQL)
			
			AtualizaCampos(dtbAtualiza)
		End Sub
		 
		''' <summary>
		''' NoInlining keeps this method as its own stack frame, which AtualizaCampos inspects to
		''' detect list mode.
		''' </summary>
		<System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
		Public Function GetDetail(Optional ByVal sWhere As String = "") As List(Of csEscalaArbitragemFields)
			Dim sSQL As String = "select * from escala_arbitragem "
			
			' A blank or whitespace filter loads every row; otherwise the text follows WHERE as
			' given, e.g. "COD_JOGO = 5".
			If Trim(sWhere) <> String.Empty Then sSQL &= " where " & sWhere
			
			Dim dtbAtualiza As New DataTable
			dtbAtualiza = ADados.ConsultarSQL(sSQL)
			
			GetDetail = AtualizaCampos(dtbAtualiza)
			' Callers always get a list, empty when no rows match.
			If IsNothing(GetDetail) Then GetDetail = new List(Of csEscalaArbitragemFields)
		End Function
		 
End Class

Public Class csEscalaArbitragemFields
  
	Private iStatus As MConfig.enumDBStatus
	 
	Private M_CODESCALAARBITRAGEM As Integer 
	Private M_CODJOGO As Integer 
	Private M_DATCTRINCLUSAO As Date 
	Private M_NOMCTRACESSO As String 
	Private M_NOMCTRPROCESSO As String 
       
	Public Property Status As MConfig.enumDBStatus
		Get
			Status = iStatus
		End Get
		Set(Value as MConfig.enumDBStatus)
			iStatus = Value
		End Set
	End Property
   
   
	Public Property PKCODESCALAARBITRAGEM As Integer 
		Get
			PKCODESCALAARBITRAGEM = M_CODESCALAARBITRAGEM
		End Get
		Set(Value as Integer )
		   M_CODESCALAARBITRAGEM = Value
		   ' Only NoChange moves to Edit, so an Add or Delete status survives field changes.
		   If iStatus = MConfig.enumDBStatus.NoChange then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property
   
	Public Property CODJOGO As Integer 
		Get
			CODJOGO = M_CODJOGO
		End Get
		Set(Value as Integer )
		   M_CODJOGO = Value
		   If iStatus = MConfig.enumDBStatus.NoChange then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property
   
	Public Property DATCTRINCLUSAO As Date 
		Get
			DATCTRINCLUSAO = M_DATCTRINCLUSAO
		End Get
		Set(Value as Date )
		   M_DATCTRINCLUSAO = Value
		   If iStatus = MConfig.enumDBStatus.NoChange then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property
   
	Public Property NOMCTRACESSO As String 
		Get
			NOMCTRACESSO = M_NOMCTRACESSO
		End Get
		Set(Value as String )
		   M_NOMCTRACESSO = Value
		   If iStatus = MConfig.enumDBStatus.NoChange then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property
   
	Public Property NOMCTRPROCESSO As String 
		Get
			NOMCTRPROCESSO = M_NOMCTRPROCESSO
		End Get
		Set(Value as String )
		   M_NOMCTRPROCESSO = Value
		   If iStatus = MConfig.enumDBStatus.NoChange then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property
   
 
  
  ''' <summary>
  ''' Resets each value to the default Submit sends as NULL and marks the object Add, so the next
  ''' Submit inserts it.
  ''' </summary>
  Public Sub LimpaVar()
  
	M_CODESCALAARBITRAGEM = 0
	M_CODJOGO = 0
	M_DATCTRINCLUSAO = DateTime.MinValue
	M_NOMCTRACESSO = String.Empty
	M_NOMCTRPROCESSO = String.Empty
 
	iStatus = MConfig.enumDBStatus.Add
	
  End Sub
  
	''' <summary>
	''' Only sets the status; the row is deleted by key when Submit runs.
	''' </summary>
	Public Sub DeleteRecord()
		iStatus = MConfig.enumDBStatus.Delete
	End Sub
  
End Class
