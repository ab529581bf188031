''' <summary>
''' Holds the column values of one record together with a change status. Each property setter stores
''' its value and, if the status is NoChange, moves it to Edit, so any assignment after a load marks
''' the record as changed; Add and Delete are left as they are. LimpaVar resets every field to an
''' empty default and marks the record Add, and DeleteRecord marks it Delete. The Status setter is
''' the only way shown here to put a record back to NoChange.
''' </summary>
Public Class csDinamicasistemaFields
 ''' <summary>
 ''' Stays at the enum's zero value until LimpaVar, DeleteRecord, a field setter or the Status
 ''' setter assigns it.
 ''' </summary>
 Private iStatus As MConfig.enumDBStatus
 ''' <summary>
 ''' Writing Status directly skips the NoChange-to-Edit rule, which lets a loader mark just-read
 ''' values as unchanged after filling them.
 ''' </summary>
 Public Property Status() As MConfig.enumDBStatus
  Get
   Return iStatus
  End Get
  Set(ByVal value As MConfig.enumDBStatus)
   iStatus = value
  End Set
 End Property
 Private M_CODDINAMICASISTEMA As Integer
 Public Property PKCODDINAMICASISTEMA() As Integer
  Get
   Return M_CODDINAMICASISTEMA
  End Get
  Set(ByVal value As Integer)
   M_CODDINAMICASISTEMA = value
   ' Only a NoChange record becomes Edit. A record marked Add stays Add, and one marked Delete
   ' stays Delete, so setting a field does not cancel a pending delete. Assigning the same value
   ' still counts as an edit because nothing compares the old and new values. Every setter below
   ' follows this same rule.
   If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
  End Set
 End Property
 Private M_CODFEDERACAO As Integer
 Public Property CODFEDERACAO() As Integer
  Get
   Return M_CODFEDERACAO
  End Get
  Set(ByVal value As Integer)
   M_CODFEDERACAO = value
   If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
  End Set
 End Property
 Private M_CODCONFEDERACAO As Integer
 Public Property CODCONFEDERACAO() As Integer
  Get
   Return M_CODCONFEDERACAO
  End Get
  Set(ByVal value As Integer)
   M_CODCONFEDERACAO = value
   If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
  End Set
 End Property
 Private M_DSCTITULOSUMULA As String
 Public Property DSCTITULOSUMULA() As String
  Get
   Return M_DSCTITULOSUMULA
  End Get
  Set(ByVal value As String)
   M_DSCTITULOSUMULA = value
   If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
  End Set
 End Property
 Private M_DSCTITULOEMAIL As String
 Public Property DSCTITULOEMAIL() As String
  Get
   Return M_DSCTITULOEMAIL
  End Get
  Set(ByVal value As String)
   M_DSCTITULOEMAIL = value
   If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
  End Set
 End Property
 Private M_IMGLOGOSUMULA As String
 Public Property IMGLOGOSUMULA() As String
  Get
   Return M_IMGLOGOSUMULA
  End Get
  Set(ByVal value As String)
   M_IMGLOGOSUMULA = value
   If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
  End Set
 End Property
 Private M_INDCOMPROMISSO As Boolean
 Public Property INDCOMPROMISSO() As Boolean
  Get
   Return M_INDCOMPROMISSO
  End Get
  Set(ByVal value As Boolean)
   M_INDCOMPROMISSO = value
   If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
  End Set
 End Property
 Private M_INDLIGA As Boolean
 Public Property INDLIGA() As Boolean
  Get
   Return M_INDLIGA
  End Get
  Set(ByVal value As Boolean)
   M_INDLIGA = value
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
 Private M_IMGLOGOEMAIL As String
 Public Property IMGLOGOEMAIL() As String
  Get
   Return M_IMGLOGOEMAIL
  End Get
  Set(ByVal value As String)
   M_IMGLOGOEMAIL = value
   If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
  End Set
 End Property
 ''' <summary>
 ''' Declared as Object, so any value can be stored here, including Nothing. LimpaVar resets it to
 ''' Nothing rather than to an empty string.
 ''' </summary>
 Private M_IMGLOGOSUMULAAPP As Object
 Public Property IMGLOGOSUMULAAPP() As Object
  Get
   Return M_IMGLOGOSUMULAAPP
  End Get
  Set(ByVal value As Object)
   M_IMGLOGOSUMULAAPP = value
   If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
  End Set
 End Property
 ''' <summary>
 ''' Writes the private fields directly instead of going through the properties, so the reset itself
 ''' leaves the status alone. The status is then set to Add so the object reads as a new record.
 ''' </summary>
 Public Sub LimpaVar()
  M_CODDINAMICASISTEMA = 0
  M_CODFEDERACAO = 0
  M_CODCONFEDERACAO = 0
  M_DSCTITULOSUMULA = String.Empty
  M_DSCTITULOEMAIL = String.Empty
  M_IMGLOGOSUMULA = String.Empty
  M_INDCOMPROMISSO = False
  M_INDLIGA = False
  ' Nothing for a Date is Date.MinValue, the same value the loaders in this document use for a
  ' null date column.
  M_DATCTRINCLUSAO = Nothing
  M_NOMCTRACESSO = String.Empty
  M_NOMCTRPROCESSO = String.Empty
  M_IMGLOGOEMAIL = String.Empty
  M_IMGLOGOSUMULAAPP = Nothing

  iStatus = MConfig.enumDBStatus.Add
 End Sub

 ''' <summary>
 ''' Changes only the status and keeps every field value, so the key is still there for a delete by
 ''' key.
 ''' </summary>
 Public Sub DeleteRecord()
  iStatus = MConfig.enumDBStatus.Delete
 End Sub
End Class
