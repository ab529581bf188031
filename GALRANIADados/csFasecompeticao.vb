''' <summary>
''' Loads and saves rows of the FASE_COMPETICAO table through DBAccess, using the field and status
''' tracking it inherits from csFasecompeticaoFields. GetDetail with a key fills this object from
''' one row, while GetDetail with a WHERE text returns a new object for each matching row. Both go
''' through AtualizaCampos, which tells the two callers apart by reading the calling method's first
''' parameter name from the stack. Submit walks a list of field objects and skips unchanged ones. It
''' runs an INSERT, UPDATE or DELETE according to each object's status, stores the new key after an
''' insert, and then marks the object NoChange.
''' </summary>
Public Class csFasecompeticao
Inherits csFasecompeticaoFields
 ''' <summary>
 ''' Each instance has its own DBAccess, and every query and command this object issues goes through
 ''' it.
 ''' </summary>
 Private ADados As New DBAccess

 Overloads Sub Submit()
  ' Wraps this object in a one-element list so that saving a single record follows the same path
  ' as a batch save.
  Submit((New csFasecompeticaoFields() {Me}).ToList())
 End Sub

 Overloads Sub Submit(ByVal csFieldsClass As List(Of csFasecompeticaoFields))
  Dim cmdUpdate As SQLite.SQLiteCommand
  Dim iholdReturn As Integer
  Dim sPrefix As String = "@"

  For Each objcsFieldsClass In csFieldsClass
   ' An unchanged record costs no database call. A record only reaches the command code after a
   ' setter, LimpaVar, DeleteRecord or the Status setter has moved its status away from NoChange.
   If objcsFieldsClass.Status = MConfig.enumDBStatus.NoChange Then Continue For
   ' A fresh command for each record keeps each record's parameters separate.
   cmdUpdate = New SQLite.SQLiteCommand
   With cmdUpdate
    Select Case objcsFieldsClass.Status
     Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
      If objcsFieldsClass.Status = MConfig.enumDBStatus.Add Then
       .CommandText = "INSERT INTO FASE_COMPETICAO(COD_COMPETICAO,NOM_FASE_COMPETICAO,IND_FASE_GRUPO,IND_ABERTA,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO,NOM_CTR_PROCESSO,NUM_SEQUENCIA,QTD_MIN_ETAPA)VALUES (" & sPrefix & "COD_COMPETICAO," & sPrefix & "NOM_FASE_COMPETICAO," & sPrefix & "IND_FASE_GRUPO," & sPrefix & "IND_ABERTA," & sPrefix & "DAT_CTR_INCLUSAO," & sPrefix & "NOM_CTR_ACESSO," & sPrefix & "NOM_CTR_PROCESSO," & sPrefix & "NUM_SEQUENCIA," & sPrefix & "QTD_MIN_ETAPA);"
       ' The appended SELECT yields the rowid SQLite gave the inserted row. The value
       ' ExecuteCommand returns is later stored as this record's key.
       .CommandText &= "SELECT last_insert_rowid();"
       .Parameters.Add(sPrefix & "COD_FASE_COMPETICAO", DbType.Int32)
      Else
       .CommandText = "UPDATE FASE_COMPETICAO SET COD_COMPETICAO = " & sPrefix & "COD_COMPETICAO,NOM_FASE_COMPETICAO = " & sPrefix & "NOM_FASE_COMPETICAO,IND_FASE_GRUPO = " & sPrefix & "IND_FASE_GRUPO,IND_ABERTA = " & sPrefix & "IND_ABERTA,DAT_CTR_INCLUSAO = " & sPrefix & "DAT_CTR_INCLUSAO,NOM_CTR_ACESSO = " & sPrefix & "NOM_CTR_ACESSO,NOM_CTR_PROCESSO = " & sPrefix & "NOM_CTR_PROCESSO,NUM_SEQUENCIA = " & sPrefix & "NUM_SEQUENCIA,QTD_MIN_ETAPA = " & sPrefix & "QTD_MIN_ETAPA WHERE COD_FASE_COMPETICAO = " & sPrefix & "COD_FASE_COMPETICAO"
       ' The WHERE clause matches on the key property, so it must hold the stored row's key. If
       ' the key has been changed, the statement updates a different row or no row at all.
       .Parameters.Add(sPrefix & "COD_FASE_COMPETICAO", DbType.Int32).Direction = ParameterDirection.Input
       .Parameters(sPrefix & "COD_FASE_COMPETICAO").Value = objcsFieldsClass.PKCODFASECOMPETICAO
      End If

      ' These nine parameters are shared by the INSERT and the UPDATE, and their names must match
      ' the @ placeholders in both statements.
      .Parameters.Add(sPrefix & "COD_COMPETICAO", DbType.Int32).Value = objcsFieldsClass.CODCOMPETICAO
      .Parameters.Add(sPrefix & "NOM_FASE_COMPETICAO", DbType.String).Value = objcsFieldsClass.NOMFASECOMPETICAO
      .Parameters.Add(sPrefix & "IND_FASE_GRUPO", DbType.Boolean).Value = objcsFieldsClass.INDFASEGRUPO
      .Parameters.Add(sPrefix & "IND_ABERTA", DbType.Boolean).Value = objcsFieldsClass.INDABERTA
      ' A record created through LimpaVar and never given a date sends Date.MinValue here.
      .Parameters.Add(sPrefix & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = objcsFieldsClass.DATCTRINCLUSAO
      .Parameters.Add(sPrefix & "NOM_CTR_ACESSO", DbType.String).Value = objcsFieldsClass.NOMCTRACESSO
      .Parameters.Add(sPrefix & "NOM_CTR_PROCESSO", DbType.String).Value = objcsFieldsClass.NOMCTRPROCESSO
      .Parameters.Add(sPrefix & "NUM_SEQUENCIA", DbType.Int32).Value = objcsFieldsClass.NUMSEQUENCIA
      .Parameters.Add(sPrefix & "QTD_MIN_ETAPA", DbType.Int32).Value = objcsFieldsClass.QTDMINETAPA
     Case MConfig.enumDBStatus.Delete
      ' A delete needs only the key, so the other field values are not sent.
      .CommandText = "DELETE FROM FASE_COMPETICAO WHERE COD_FASE_COMPETICAO = " & sPrefix & "COD_FASE_COMPETICAO"
      .Parameters.Add(sPrefix & "COD_FASE_COMPETICAO", DbType.Int32).Value = objcsFieldsClass.PKCODFASECOMPETICAO
    End Select
   End With

   ' Runs the command as plain SQL text. Its integer result is used only when the record was an
   ' insert.
   iholdReturn = ADados.ExecuteCommand(cmdUpdate, CommandType.Text)

   ' This line reads the status to know the row was inserted, so it has to run before the status
   ' is reset below. Setting the key leaves the status at Add, because setters only change
   ' NoChange. For example, if the insert's SELECT yields 15, PKCODFASECOMPETICAO becomes 15.
   If objcsFieldsClass.Status = MConfig.enumDBStatus.Add Then objcsFieldsClass.PKCODFASECOMPETICAO = iholdReturn

   ' Marks the record as saved, so submitting the same list again does nothing for it.
   objcsFieldsClass.Status = MConfig.enumDBStatus.NoChange
  Next
 End Sub

 ''' <summary>
 ''' Copies each DataTable row into a field object. When the caller is GetDetail(sWhere), it creates
 ''' one new object per row and returns them as a list. For any other caller it writes every row
 ''' into this object and returns Nothing, so with several rows the last row wins, and with no rows
 ''' this object keeps its earlier values and status.
 ''' </summary>
 Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csFasecompeticaoFields)
  ' Frame 1 is the direct caller, and list mode depends on that method's first parameter being
  ' named sWhere. Any caller must therefore take at least one parameter, and renaming the sWhere
  ' parameter changes which branch runs.
  Dim bListCall As Boolean = (New StackTrace(True)).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere"
  Dim csDados As csFasecompeticaoFields
  Dim hlpRetorno As List(Of csFasecompeticaoFields)

  If bListCall Then hlpRetorno = New List(Of csFasecompeticaoFields)

  For Each objRow As DataRow In dtbAtualiza.Rows
   If bListCall Then
    csDados = New csFasecompeticaoFields
   Else
    csDados = Me
   End If
   ' LimpaVar sets the status to Add, so the setters below leave it alone instead of moving it to
   ' Edit.
   csDados.LimpaVar()
   With objRow
    ' IIf evaluates both branches and returns Object; a DBNull column becomes 0, an empty string,
    ' False or Date.MinValue depending on the field's type. For example, a row with
    ' COD_FASE_COMPETICAO 7 and a null NUM_SEQUENCIA gives key 7 and NUMSEQUENCIA 0.
    csDados.PKCODFASECOMPETICAO = IIf(.Item("COD_FASE_COMPETICAO") Is DBNull.Value, 0, .Item("COD_FASE_COMPETICAO"))
    csDados.CODCOMPETICAO = IIf(.Item("COD_COMPETICAO") Is DBNull.Value, 0, .Item("COD_COMPETICAO"))
    csDados.NOMFASECOMPETICAO = IIf(.Item("NOM_FASE_COMPETICAO") Is DBNull.Value, String.Empty, .Item("NOM_FASE_COMPETICAO"))
    csDados.INDFASEGRUPO = IIf(.Item("IND_FASE_GRUPO") Is DBNull.Value, False, .Item("IND_FASE_GRUPO"))
    csDados.INDABERTA = IIf(.Item("IND_ABERTA") Is DBNull.Value, False, .Item("IND_ABERTA"))
    csDados.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
    csDados.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
    csDados.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))
    csDados.NUMSEQUENCIA = IIf(.Item("NUM_SEQUENCIA") Is DBNull.Value, 0, .Item("NUM_SEQUENCIA"))
    csDados.QTDMINETAPA = IIf(.Item("QTD_MIN_ETAPA") Is DBNull.Value, 0, .Item("QTD_MIN_ETAPA"))
    ' Marks the loaded values as unchanged, so Submit skips this record until something is
    ' assigned.
    csDados.Status = MConfig.enumDBStatus.NoChange
   End With

   If bListCall Then hlpRetorno.Add(csDados)
  Next

  Return hlpRetorno
 End Function
 ''' <summary>
 ''' Fills this object from the row with the given key. The Integer key is turned into text, so a
 ''' key of 12 ends the query with "= 12". If no row matches, the object is left as it was.
 ''' </summary>
 Public Overloads Sub GetDetail(ByVal PKCODFASECOMPETICAO As Integer)
  Dim strSQL As String

  strSQL = "select * from FASE_COMPETICAO where cod_FASE_COMPETICAO = " & CStr(PKCODFASECOMPETICAO)

  Dim dtbDados As New DataTable
  dtbDados = ADados.ConsultarSQL(strSQL)

  ' The return value is discarded, because this caller's first parameter is not named sWhere and
  ' the row goes into this object.
  AtualizaCampos(dtbDados)
 End Sub
 ''' <summary>
 ''' NoInlining keeps this method as its own stack frame, so the parameter-name check in
 ''' AtualizaCampos finds sWhere as its caller's first parameter.
 ''' </summary>
 <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
 Public Overloads Function GetDetail(ByVal sWhere As String) As List(Of csFasecompeticaoFields)
  Dim strSQL As String

  strSQL = "select * from FASE_COMPETICAO"
  ' sWhere is appended after WHERE as raw SQL text, so it must be a complete condition written
  ' with this table's column names. A blank or whitespace-only value returns every row.
  If Trim(sWhere) <> String.Empty Then strSQL &= " where " & sWhere

  Dim dtbDados As New DataTable
  dtbDados = ADados.ConsultarSQL(strSQL)

  GetDetail = AtualizaCampos(dtbDados)

  ' Makes sure callers receive an empty list instead of Nothing.
  If IsNothing(GetDetail) Then GetDetail = New List(Of csFasecompeticaoFields)

 End Function
End Class

Public Class csFasecompeticaoFields
 Private iStatus As MConfig.enumDBStatus
 Public Property Status() As MConfig.enumDBStatus
  Get
   Return iStatus
  End Get
  Set(ByVal value As MConfig.enumDBStatus)
   iStatus = value
  End Set
 End Property
 Private M_CODFASECOMPETICAO As Integer
 Public Property PKCODFASECOMPETICAO() As Integer
  Get
   Return M_CODFASECOMPETICAO
  End Get
  Set(ByVal value As Integer)
   M_CODFASECOMPETICAO = value
   If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
  End Set
 End Property
 Private M_CODCOMPETICAO As Integer
 Public Property CODCOMPETICAO() As Integer
  Get
   Return M_CODCOMPETICAO
  End Get
  Set(ByVal value As Integer)
   M_CODCOMPETICAO = value
   If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
  End Set
 End Property
 Private M_NOMFASECOMPETICAO As String
 Public Property NOMFASECOMPETICAO() As String
  Get
   Return M_NOMFASECOMPETICAO
  End Get
  Set(ByVal value As String)
   M_NOMFASECOMPETICAO = value
   If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
  End Set
 End Property
 Private M_INDFASEGRUPO As Boolean
 Public Property INDFASEGRUPO() As Boolean
  Get
   Return M_INDFASEGRUPO
  End Get
  Set(ByVal value As Boolean)
   M_INDFASEGRUPO = value
   If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
  End Set
 End Property
 Private M_INDABERTA As Boolean
 Public Property INDABERTA() As Boolean
  Get
   Return M_INDABERTA
  End Get
  Set(ByVal value As Boolean)
   M_INDABERTA = value
   If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
  End Set
 End Property
 Private M_DATCTRINCLUSAO As Date
 Public Property DATCTRINCLUSAO() As Date
  Get
   Return M_DATCTRINCLUSAO
  End Get
  Set(ByVal value As Date)
   M_DATCTRINCLUSAO = value
   If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
  End Set
 End Property
 Private M_NOMCTRACESSO As String
 Public Property NOMCTRACESSO() As String
  Get
   Return M_NOMCTRACESSO
  End Get
  Set(ByVal value As String)
   M_NOMCTRACESSO = value
   If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
  End Set
 End Property
 Private M_NOMCTRPROCESSO As String
 Public Property NOMCTRPROCESSO() As String
  Get
   Return M_NOMCTRPROCESSO
  End Get
  Set(ByVal value As String)
   M_NOMCTRPROCESSO = value
   If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
  End Set
 End Property
 Private M_NUMSEQUENCIA As Integer
 Public Property NUMSEQUENCIA() As Integer
  Get
   Return M_NUMSEQUENCIA
  End Get
  Set(ByVal value As Integer)
   M_NUMSEQUENCIA = value
   If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
  End Set
 End Property
 Private M_QTDMINETAPA As Integer
 Public Property QTDMINETAPA() As Integer
  Get
   Return M_QTDMINETAPA
  End Get
  Set(ByVal value As Integer)
   M_QTDMINETAPA = value
   If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
  End Set
 End Property
 Public Sub LimpaVar()
  M_CODFASECOMPETICAO = 0
  M_CODCOMPETICAO = 0
  M_NOMFASECOMPETICAO = String.Empty
  M_INDFASEGRUPO = False
  M_INDABERTA = False
  M_DATCTRINCLUSAO = Nothing
  M_NOMCTRACESSO = String.Empty
  M_NOMCTRPROCESSO = String.Empty
  M_NUMSEQUENCIA = 0
  M_QTDMINETAPA = 0

  iStatus = MConfig.enumDBStatus.Add
 End Sub

 Public Sub DeleteRecord()
  iStatus = MConfig.enumDBStatus.Delete
 End Sub
End Class
