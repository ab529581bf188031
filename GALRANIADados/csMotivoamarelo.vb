''' <summary>
''' Loads and saves MOTIVO_AMARELO rows. GetDetail with a key fills this object, and GetDetail with
''' a WHERE text returns one new csMotivoamareloFields per row. Submit turns each object's status
''' into an INSERT, UPDATE or DELETE and then marks the object NoChange. Both loaders share
''' AtualizaCampos, which chooses between filling this object and building a list by checking the
''' calling method's first parameter name.
''' </summary>
Public Class csMotivoamarelo
Inherits csMotivoamareloFields
 Private ADados As New DBAccess

 Overloads Sub Submit()
  ' Saves just this object by passing it in a one-element list.
  Submit((New csMotivoamareloFields() {Me}).ToList())
 End Sub

 Overloads Sub Submit(ByVal csFieldsClass As List(Of csMotivoamareloFields))
  Dim cmdUpdate As SQLite.SQLiteCommand
  Dim iholdReturn As Integer
  Dim sPrefix As String = "@"

  For Each objcsFieldsClass In csFieldsClass
   ' Records still at NoChange are skipped without a database call.
   If objcsFieldsClass.Status = MConfig.enumDBStatus.NoChange Then Continue For
   cmdUpdate = New SQLite.SQLiteCommand
   With cmdUpdate
    Select Case objcsFieldsClass.Status
     Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
      If objcsFieldsClass.Status = MConfig.enumDBStatus.Add Then
       .CommandText = "INSERT INTO MOTIVO_AMARELO(DSC_MOTIVO_AMARELO,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO,NOM_CTR_PROCESSO)VALUES (" & sPrefix & "DSC_MOTIVO_AMARELO," & sPrefix & "DAT_CTR_INCLUSAO," & sPrefix & "NOM_CTR_ACESSO," & sPrefix & "NOM_CTR_PROCESSO);"
       ' The second statement returns the rowid of the inserted row, and Submit stores the
       ' command's result as the new key.
       .CommandText &= "SELECT last_insert_rowid();"
       .Parameters.Add(sPrefix & "COD_MOTIVO_AMARELO", DbType.Int32)
      Else
       ' Writes all four non-key columns from the object and finds the row by its key.
       .CommandText = "UPDATE MOTIVO_AMARELO SET DSC_MOTIVO_AMARELO = " & sPrefix & "DSC_MOTIVO_AMARELO,DAT_CTR_INCLUSAO = " & sPrefix & "DAT_CTR_INCLUSAO,NOM_CTR_ACESSO = " & sPrefix & "NOM_CTR_ACESSO,NOM_CTR_PROCESSO = " & sPrefix & "NOM_CTR_PROCESSO WHERE COD_MOTIVO_AMARELO = " & sPrefix & "COD_MOTIVO_AMARELO"
       .Parameters.Add(sPrefix & "COD_MOTIVO_AMARELO", DbType.Int32).Direction = ParameterDirection.Input
       .Parameters(sPrefix & "COD_MOTIVO_AMARELO").Value = objcsFieldsClass.PKCODMOTIVOAMARELO
      End If

      .Parameters.Add(sPrefix & "DSC_MOTIVO_AMARELO", DbType.String).Value = objcsFieldsClass.DSCMOTIVOAMARELO
      .Parameters.Add(sPrefix & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = objcsFieldsClass.DATCTRINCLUSAO
      .Parameters.Add(sPrefix & "NOM_CTR_ACESSO", DbType.String).Value = objcsFieldsClass.NOMCTRACESSO
      .Parameters.Add(sPrefix & "NOM_CTR_PROCESSO", DbType.String).Value = objcsFieldsClass.NOMCTRPROCESSO
     Case MConfig.enumDBStatus.Delete
      ' Only the key is sent for a delete.
      .CommandText = "DELETE FROM MOTIVO_AMARELO WHERE COD_MOTIVO_AMARELO = " & sPrefix & "COD_MOTIVO_AMARELO"
      .Parameters.Add(sPrefix & "COD_MOTIVO_AMARELO", DbType.Int32).Value = objcsFieldsClass.PKCODMOTIVOAMARELO
    End Select
   End With

   iholdReturn = ADados.ExecuteCommand(cmdUpdate, CommandType.Text)

   ' Depends on the status still being Add, so it must come before the reset to NoChange.
   ' Assigning the key does not change the Add status.
   If objcsFieldsClass.Status = MConfig.enumDBStatus.Add Then objcsFieldsClass.PKCODMOTIVOAMARELO = iholdReturn

   objcsFieldsClass.Status = MConfig.enumDBStatus.NoChange
  Next
 End Sub

 Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csMotivoamareloFields)
  ' List mode is chosen only when the direct caller's first parameter is named sWhere, which is
  ' true of GetDetail(sWhere).
  Dim bListCall As Boolean = (New StackTrace(True)).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere"
  Dim csDados As csMotivoamareloFields
  Dim hlpRetorno As List(Of csMotivoamareloFields)

  If bListCall Then hlpRetorno = New List(Of csMotivoamareloFields)

  For Each objRow As DataRow In dtbAtualiza.Rows
   If bListCall Then
    csDados = New csMotivoamareloFields
   Else
    csDados = Me
   End If
   ' Resetting first puts the status at Add, which stops the setters from switching it to Edit
   ' while the fields are copied.
   csDados.LimpaVar()
   With objRow
    csDados.PKCODMOTIVOAMARELO = IIf(.Item("COD_MOTIVO_AMARELO") Is DBNull.Value, 0, .Item("COD_MOTIVO_AMARELO"))
    csDados.DSCMOTIVOAMARELO = IIf(.Item("DSC_MOTIVO_AMARELO") Is DBNull.Value, String.Empty, .Item("DSC_MOTIVO_AMARELO"))
    ' A null date column becomes Date.MinValue, the same value LimpaVar leaves in the field.
    csDados.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
    csDados.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
    csDados.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))
    ' The freshly loaded record is marked unchanged, so Submit ignores it until something is set.
    csDados.Status = MConfig.enumDBStatus.NoChange
   End With

   If bListCall Then hlpRetorno.Add(csDados)
  Next

  Return hlpRetorno
 End Function
 Public Overloads Sub GetDetail(ByVal PKCODMOTIVOAMARELO As Integer)
  Dim strSQL As String

  ' A key of 3 ends the query with "= 3". If no row matches, this object keeps its previous values
  ' and status.
  strSQL = "select * from MOTIVO_AMARELO where cod_MOTIVO_AMARELO = " & CStr(PKCODMOTIVOAMARELO)

  Dim dtbDados As New DataTable
  dtbDados = ADados.ConsultarSQL(strSQL)

  AtualizaCampos(dtbDados)
 End Sub
 ''' <summary>
 ''' NoInlining preserves this method's stack frame for the caller check in AtualizaCampos.
 ''' </summary>
 <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
 Public Overloads Function GetDetail(ByVal sWhere As String) As List(Of csMotivoamareloFields)
  Dim strSQL As String

  strSQL = "select * from MOTIVO_AMARELO"
  ' A blank sWhere reads the whole table; otherwise the text is used as-is as the WHERE condition.
  If Trim(sWhere) <> String.Empty Then strSQL &= " where " & sWhere

  Dim dtbDados As New DataTable
  dtbDados = ADados.ConsultarSQL(strSQL)

  GetDetail = AtualizaCampos(dtbDados)

  ' Callers receive an empty list rather than Nothing.
  If IsNothing(GetDetail) Then GetDetail = New List(Of csMotivoamareloFields)

 End Function
End Class
