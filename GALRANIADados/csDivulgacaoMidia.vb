' Loads DIVULGACAO_MIDIA rows into objects and writes their pending changes back through SQLite
' commands. csDivulgacaoMidiaFields holds one row plus a status flag. Its setters move that flag
' from NoChange to Edit, LimpaVar sets it to Add and DeleteRecord sets it to Delete.
' csDivulgacaoMidia runs GetDetail queries through DBAccess.ConsultarSQL and passes the rows to
' AtualizaCampos, which fills either the instance itself or a new list, depending on which
' GetDetail called it. Submit turns each pending object into an INSERT, UPDATE or DELETE, stores
' the new key after an insert and resets the status to NoChange.
Imports System.Data.SQLite
Imports GALRANIA.DBAccess

''' <summary>
''' Adds the database reads and writes to the inherited field holder, so one instance can act as a
''' single record or as the entry point for loading and saving lists.
''' </summary>
Public Class csDivulgacaoMidia
    Inherits csDivulgacaoMidiaFields

    ''' <summary>
    ''' Every query and command of this instance goes through this helper.
    ''' </summary>
    Private ADados As New DBAccess

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Wraps this instance in a one-element list so that single and batch saves share one path.
    ''' </summary>
    Public Sub Submit()
        Dim arrData() As csDivulgacaoMidiaFields = {Me}
        Submit(arrData.ToList)
    End Sub

    ''' <summary>
    ''' Items run in list order, each executed as soon as its command is built. If one throws, the
    ''' items before it are already sent and reset to NoChange, while it and the rest keep their
    ''' status.
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csDivulgacaoMidiaFields))
        Dim cmdCommand As SQLiteCommand
        Dim Param As String = "@"
        For Each csTableClass As csDivulgacaoMidiaFields In csFieldsClass
            If csTableClass.Status = MConfig.enumDBStatus.NoChange Then Continue For
            cmdCommand = New SQLiteCommand
            With cmdCommand
                ' Only Add, Edit and Delete set CommandText and parameters here. Any other
                ' status (NoChange) is skipped at the top of the loop.
                Select Case csTableClass.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        'StatusAdd/Edit
                        If csTableClass.Status = MConfig.enumDBStatus.Add Then
                            .CommandText = "INSERT INTO DIVULGACAO_MIDIA (COD_PROFISSIONAL_MIDIA,COD_COMPETICAO,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO,NOM_CTR_PROCESSO)VALUES " &
                                           "(" & Param & "COD_PROFISSIONAL_MIDIA," & Param & "COD_COMPETICAO," & Param & "DAT_CTR_INCLUSAO," & Param & "NOM_CTR_ACESSO," & Param & "NOM_CTR_PROCESSO);SELECT last_insert_rowid();"
                            ' The INSERT text does not use this parameter. The new key for
                            ' records with status Add is the last_insert_rowid() that
                            ' ExecuteCommand returns.
                            .Parameters.Add(Param & "COD_DIVULGACAO_MIDIA", DbType.Int32)
                        Else
                            ' The WHERE clause uses the current key. Because the key setter also
                            ' flips NoChange to Edit, changing a loaded key from 5 to 7 updates
                            ' row 7 and leaves row 5 alone.
                            .CommandText = "UPDATE DIVULGACAO_MIDIA SET COD_PROFISSIONAL_MIDIA = " & Param & "COD_PROFISSIONAL_MIDIA,COD_COMPETICAO = " & Param & "COD_COMPETICAO," &
                                           "DAT_CTR_INCLUSAO = " & Param & "DAT_CTR_INCLUSAO,NOM_CTR_ACESSO = " & Param & "NOM_CTR_ACESSO,NOM_CTR_PROCESSO = " & Param & "NOM_CTR_PROCESSO " &
                                           "WHERE COD_DIVULGACAO_MIDIA  = " & Param & "COD_DIVULGACAO_MIDIA"
                            .Parameters.Add(Param & "COD_DIVULGACAO_MIDIA", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters.Item(Param & "COD_DIVULGACAO_MIDIA").Value = csTableClass.PKCODDIVULGACAOMIDIA
                        End If
                        ' A code of 0 is stored as NULL, and AtualizaCampos reads NULL back as 0,
                        ' so 0 means no value in both directions.
                        .Parameters.Add(Param & "COD_PROFISSIONAL_MIDIA", DbType.Int32).Value = IIf(csTableClass.CODPROFISSIONALMIDIA = 0, DBNull.Value, csTableClass.CODPROFISSIONALMIDIA)
                        .Parameters.Add(Param & "COD_COMPETICAO", DbType.Int32).Value = IIf(csTableClass.CODCOMPETICAO = 0, DBNull.Value, csTableClass.CODCOMPETICAO)
                        ' Comparing a Date with Nothing compares it with Date.MinValue, the value
                        ' AtualizaCampos uses for NULL, so such a date goes back as NULL.
                        .Parameters.Add(Param & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(csTableClass.DATCTRINCLUSAO = Nothing, DBNull.Value, csTableClass.DATCTRINCLUSAO)
                        ' VB string equality treats Nothing as equal to String.Empty, so both
                        ' become NULL.
                        .Parameters.Add(Param & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(csTableClass.NOMCTRACESSO = String.Empty, DBNull.Value, csTableClass.NOMCTRACESSO)
                        .Parameters.Add(Param & "NOM_CTR_PROCESSO", DbType.String, 40).Value = IIf(csTableClass.NOMCTRPROCESSO = String.Empty, DBNull.Value, csTableClass.NOMCTRPROCESSO)
                    Case MConfig.enumDBStatus.Delete
                        .CommandText = "DELETE FROM DIVULGACAO_MIDIA WHERE COD_DIVULGACAO_MIDIA = " & Param & "COD_DIVULGACAO_MIDIA"
                        .Parameters.Add(Param & "COD_DIVULGACAO_MIDIA", DbType.Int32).Value = csTableClass.PKCODDIVULGACAOMIDIA
                End Select
            End With
            ' The command is disposed whether ExecuteCommand returns or throws. On an exception
            ' the status lines below are skipped and the loop ends.
            Try
                Dim iNovaChave As Integer = ADados.ExecuteCommand(cmdCommand, CommandType.Text)
                ' Only an insert uses the returned value, the last_insert_rowid(). The key setter
                ' leaves status Add unchanged here.
                If csTableClass.Status = MConfig.enumDBStatus.Add Then
                    csTableClass.PKCODDIVULGACAOMIDIA = iNovaChave
                End If
                ' This reset is what keeps a second Submit from repeating the same statement.
                csTableClass.Status = MConfig.enumDBStatus.NoChange
            Finally
                cmdCommand.Dispose()
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Returns Nothing and fills Me when called from GetDetail(Integer). Returns one new object per
    ''' row when called from GetDetail(sWhere).
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csDivulgacaoMidiaFields)
        Dim ObjClass As csDivulgacaoMidiaFields
        Dim Rows As DataRow
        ' Frame 1 is the calling method, and its first parameter name picks the mode. A caller
        ' must therefore take at least one parameter, and renaming sWhere changes the result.
        Dim bIsList As Boolean = (New System.Diagnostics.StackTrace(True)).GetFrame(1).GetMethod.GetParameters()(0).Name = "sWhere"
        Dim ListObjClass As List(Of csDivulgacaoMidiaFields) = Nothing
        If (bIsList) Then
            ListObjClass = New List(Of csDivulgacaoMidiaFields)
        End If
        ' In single mode each row overwrites Me, so the last row wins. With no rows, Me keeps its
        ' old values and status.
        For Each Rows In dtbAtualiza.Rows
            If (bIsList) Then
                ObjClass = New csDivulgacaoMidiaFields
            Else
                ObjClass = Me
            End If
            ' LimpaVar sets status Add, so the setters below do not flip it to Edit.
            ObjClass.LimpaVar()
            With Rows
                ObjClass.PKCODDIVULGACAOMIDIA = IIf(.Item("COD_DIVULGACAO_MIDIA") Is DBNull.Value, 0, .Item("COD_DIVULGACAO_MIDIA"))
                ObjClass.CODPROFISSIONALMIDIA = IIf(.Item("COD_PROFISSIONAL_MIDIA") Is DBNull.Value, 0, .Item("COD_PROFISSIONAL_MIDIA"))
                ObjClass.CODCOMPETICAO = IIf(.Item("COD_COMPETICAO") Is DBNull.Value, 0, .Item("COD_COMPETICAO"))
                ObjClass.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
                ObjClass.NOMCTRACESSO = .Item("NOM_CTR_ACESSO") & ""
                ObjClass.NOMCTRPROCESSO = .Item("NOM_CTR_PROCESSO") & ""
                ' Without this, the loaded object would stay Add and the next Submit would insert
                ' it as a new row.
                ObjClass.Status = MConfig.enumDBStatus.NoChange
            End With
            If (bIsList) Then
                ListObjClass.Add(ObjClass)
            End If
        Next
        Return ListObjClass
    End Function

    ''' <summary>
    ''' The key is an Integer, so the concatenated SQL holds only digits. If no row matches, the
    ''' instance stays unchanged.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODDIVULGACAOMIDIA As Integer)
        Dim sSQL As String = "select * from divulgacao_midia where cod_divulgacao_midia = " & PKCODDIVULGACAOMIDIA
        Dim dtbSelect As New DataTable
        dtbSelect = ADados.ConsultarSQL(sSQL)
        Call AtualizaCampos(dtbSelect)
    End Sub

    ''' <summary>
    ''' NoInlining keeps this method as its own stack frame. Otherwise the check in AtualizaCampos
    ''' would inspect this method's caller instead.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csDivulgacaoMidiaFields)
        Dim sSQL As String = "select * from divulgacao_midia "
        ' sWhere is appended as raw SQL, so the caller supplies the complete condition. A blank
        ' value returns every row.
        If Trim(sWhere) <> String.Empty Then
            sSQL = sSQL & " where " & sWhere
        End If
        Dim dtbSelect As New DataTable
        dtbSelect = ADados.ConsultarSQL(sSQL)
        Dim csListDocumento As List(Of csDivulgacaoMidiaFields) = AtualizaCampos(dtbSelect)
        ' Callers always receive a list, never Nothing.
        If IsNothing(csListDocumento) Then
            csListDocumento = New List(Of csDivulgacaoMidiaFields)
        End If
        Return csListDocumento
    End Function

End Class

''' <summary>
''' Holds one row and its pending change, without any database work of its own.
''' </summary>
Public Class csDivulgacaoMidiaFields

    Private iStatus As MConfig.enumDBStatus

    Private M_CODDIVULGACAOMIDIA As Integer
    Private M_CODPROFISSIONALMIDIA As Integer
    Private M_CODCOMPETICAO As Integer
    Private M_DATCTRINCLUSAO As Date
    Private M_NOMCTRACESSO As String
    Private M_NOMCTRPROCESSO As String


    Public Property Status As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(value As MConfig.enumDBStatus)
            iStatus = value
        End Set
    End Property

    Public Property PKCODDIVULGACAOMIDIA() As Integer
        Get
            Return M_CODDIVULGACAOMIDIA
        End Get
        Set(value As Integer)
            M_CODDIVULGACAOMIDIA = value
            ' In every setter, only a NoChange record becomes Edit. Add and Delete survive later
            ' assignments, so a record marked for deletion stays marked.
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property CODPROFISSIONALMIDIA() As Integer
        Get
            Return M_CODPROFISSIONALMIDIA
        End Get
        Set(value As Integer)
            M_CODPROFISSIONALMIDIA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property CODCOMPETICAO() As Integer
        Get
            Return M_CODCOMPETICAO
        End Get
        Set(value As Integer)
            M_CODCOMPETICAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property DATCTRINCLUSAO() As Date
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(value As Date)
            M_DATCTRINCLUSAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMCTRACESSO() As String
        Get
            Return M_NOMCTRACESSO
        End Get
        Set(value As String)
            M_NOMCTRACESSO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMCTRPROCESSO() As String
        Get
            Return M_NOMCTRPROCESSO
        End Get
        Set(value As String)
            M_NOMCTRPROCESSO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    ''' <summary>
    ''' Nothing makes the integers 0 and the date Date.MinValue, the values Submit writes as NULL.
    ''' Status Add makes the next Submit insert.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODDIVULGACAOMIDIA = Nothing
        M_CODPROFISSIONALMIDIA = Nothing
        M_CODCOMPETICAO = Nothing
        M_DATCTRINCLUSAO = Nothing
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        iStatus = MConfig.enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' The next Submit deletes the row with the current key. The fields are kept.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub
End Class
