' Reads and writes rows of the SUBSTITUICAO table in SQLite through DBAccess. csSubstituicaoFields
' holds one row's values plus a change status, and csSubstituicao inherits it and adds the
' database operations. Every property setter on the fields class turns a NoChange status into
' Edit, LimpaVar resets everything and marks the row Add, and DeleteRecord marks it Delete. Submit
' reads that status to choose INSERT, UPDATE or DELETE for each object, then resets the status to
' NoChange. The two GetDetail overloads query the table and hand the rows to AtualizaCampos, which
' uses the caller's parameter name to decide whether to fill this instance or build a new list.
Imports System.Data.SQLite
Public Class csSubstituicao
    Inherits csSubstituicaoFields
    ''' <summary>
    ''' One DBAccess instance per object serves both the queries in GetDetail and the commands in
    ''' Submit.
    ''' </summary>
    Dim ADados As New DBAccess
    Public Sub Submit()
        ' Wraps this instance in a one-element list so the list overload does the work. This is
        ' possible because the class inherits csSubstituicaoFields, and a key produced by an
        ' insert is written back onto this same object.
        Submit((New csSubstituicaoFields() {Me}).ToList())
    End Sub
    ''' <summary>
    ''' Each object gets its own command and its own ExecuteCommand call. If one object throws,
    ''' earlier objects are already submitted and set to NoChange, while the failing one and later
    ''' ones keep their status.
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csSubstituicaoFields))
        Dim pre As String = "@"
        Dim cmd As SQLiteCommand
        For Each Detail As csSubstituicaoFields In csFieldsClass
            ' Objects loaded by AtualizaCampos and not touched since are skipped without any
            ' database call.
            If Detail.Status = MConfig.enumDBStatus.NoChange Then Continue For
            cmd = New SQLiteCommand()
            With cmd
                Select Case Detail.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        ' Add and Edit share the twelve column parameters added after this If;
                        ' only the statement text and the key parameter differ.
                        If Detail.Status = MConfig.enumDBStatus.Add Then
                            .CommandText = "INSERT INTO " & _
                                            "SUBSTITUICAO(" & _
                                            "COD_JOGO" & _
                                            ",COD_ATLETA_ENTRADA" & _
                                            ",COD_ATLETA_SAIDA" & _
                                            ",NUM_ETAPA" & _
                                            ",QTD_TEMPO_JOGADO" & _
                                            ",DAT_CTR_INCLUSAO" & _
                                            ",NOM_CTR_ACESSO" & _
                                            ",NOM_CTR_PROCESSO" & _
                                            ",DAT_TEMPO_JOGO" & _
                                            ",DAT_TEMPO_CORRIDO" & _
                                            ",QTD_PONTO_A" & _
                                            ",QTD_PONTO_B" & _
                                            ")" & _
                                            "VALUES (" & _
                                            pre & "COD_JOGO," & _
                                            pre & "COD_ATLETA_ENTRADA," & _
                                            pre & "COD_ATLETA_SAIDA," & _
                                            pre & "NUM_ETAPA," & _
                                            pre & "QTD_TEMPO_JOGADO," & _
                                            pre & "DAT_CTR_INCLUSAO," & _
                                            pre & "NOM_CTR_ACESSO," & _
                                            pre & "NOM_CTR_PROCESSO," & _
                                            pre & "DAT_TEMPO_JOGO," & _
                                            pre & "DAT_TEMPO_CORRIDO," & _
                                            pre & "QTD_PONTO_A," & _
                                            pre & "QTD_PONTO_B" & _
                                            ");"
                            ' The appended SELECT returns the rowid SQLite just assigned, and the
                            ' value ExecuteCommand returns is stored as the object's new key after
                            ' execution.
                            .CommandText &= "SELECT last_insert_rowid();"
                            ' The key parameter is added without a value, and the INSERT text does
                            ' not reference it; the row's key comes from last_insert_rowid
                            ' instead.
                            .Parameters.Add(pre & "COD_SUBSTITUICAO", DbType.Int32)
                        Else
                            ' Rewrites every column, not only the changed ones, on the row
                            ' matching the stored key.
                            .CommandText = "UPDATE " & _
                                            "SUBSTITUICAO SET " & _
                                            "COD_JOGO = " & pre & "COD_JOGO" & _
                                            ",COD_ATLETA_ENTRADA = " & pre & "COD_ATLETA_ENTRADA" & _
                                            ",COD_ATLETA_SAIDA = " & pre & "COD_ATLETA_SAIDA" & _
                                            ",NUM_ETAPA = " & pre & "NUM_ETAPA" & _
                                            ",QTD_TEMPO_JOGADO = " & pre & "QTD_TEMPO_JOGADO" & _
                                            ",DAT_CTR_INCLUSAO = " & pre & "DAT_CTR_INCLUSAO" & _
                                            ",NOM_CTR_ACESSO = " & pre & "NOM_CTR_ACESSO" & _
                                            ",NOM_CTR_PROCESSO = " & pre & "NOM_CTR_PROCESSO" & _
                                            ",DAT_TEMPO_JOGO = " & pre & "DAT_TEMPO_JOGO" & _
                                            ",DAT_TEMPO_CORRIDO = " & pre & "DAT_TEMPO_CORRIDO" & _
                                            ",QTD_PONTO_A = " & pre & "QTD_PONTO_A" & _
                                            ",QTD_PONTO_B = " & pre & "QTD_PONTO_B" & _
                                           " WHERE " & _
                                            "COD_SUBSTITUICAO = " & pre & "COD_SUBSTITUICAO"
                            ' The key is bound with Input direction and given its value on the
                            ' next line; it selects the row to update.
                            .Parameters.Add(pre & "COD_SUBSTITUICAO", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(pre & "COD_SUBSTITUICAO").Value = Detail.PKCODSUBSTITUICAO
                        End If

                        ' Column values are bound as typed parameters rather than spliced into the
                        ' SQL text, so text containing quotes needs no escaping.
                        .Parameters.Add(pre & "COD_JOGO", DbType.Int32).Value = Detail.CODJOGO
                        .Parameters.Add(pre & "COD_ATLETA_ENTRADA", DbType.Int32).Value = Detail.CODATLETAENTRADA
                        .Parameters.Add(pre & "COD_ATLETA_SAIDA", DbType.Int32).Value = Detail.CODATLETASAIDA
                        .Parameters.Add(pre & "NUM_ETAPA", DbType.Int32).Value = Detail.NUMETAPA
                        .Parameters.Add(pre & "QTD_TEMPO_JOGADO", DbType.Int32).Value = Detail.QTDTEMPOJOGADO
                        ' A date read from a null column holds the default Date value, and that
                        ' value is written back here rather than a null.
                        .Parameters.Add(pre & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = Detail.DATCTRINCLUSAO
                        .Parameters.Add(pre & "NOM_CTR_ACESSO", DbType.String).Value = Detail.NOMCTRACESSO
                        .Parameters.Add(pre & "NOM_CTR_PROCESSO", DbType.String).Value = Detail.NOMCTRPROCESSO
                        .Parameters.Add(pre & "DAT_TEMPO_JOGO", DbType.DateTime).Value = Detail.DATTEMPOJOGO
                        .Parameters.Add(pre & "DAT_TEMPO_CORRIDO", DbType.DateTime).Value = Detail.DATTEMPOCORRIDO
                        .Parameters.Add(pre & "QTD_PONTO_A", DbType.Int32).Value = Detail.QTDPONTOA
                        .Parameters.Add(pre & "QTD_PONTO_B", DbType.Int32).Value = Detail.QTDPONTOB

                    ' Delete needs only the key; the other field values are ignored.
                    Case MConfig.enumDBStatus.Delete
                        .CommandText = "DELETE FROM SUBSTITUICAO WHERE " & _
                                        "COD_SUBSTITUICAO = " & pre & "COD_SUBSTITUICAO"
                        .Parameters.Add(pre & "COD_SUBSTITUICAO", DbType.Int32).Value = Detail.PKCODSUBSTITUICAO

                End Select
            End With
            Dim newPK = ADados.ExecuteCommand(cmd, CommandType.Text)
            ' Status is still Add at this point because nothing since the Select changed it. Only
            ' an inserted object takes the returned value as its key, and that setter leaves Add
            ' unchanged.
            If Detail.Status = MConfig.enumDBStatus.Add Then
                Detail.PKCODSUBSTITUICAO = newPK
            End If

            ' The reset comes after the key assignment, which leaves status at Add. It marks the
            ' object as matching the database, so a second Submit skips it; a deleted object also
            ' ends up NoChange.
            Detail.Status = MConfig.enumDBStatus.NoChange
        Next
    End Sub
    ''' <summary>
    ''' Maps rows of a SUBSTITUICAO query onto field objects, choosing the mode from the name of the
    ''' calling method's first parameter. The list GetDetail, whose parameter is sWhere, gets a new
    ''' object per row in a new list. Any other caller, such as GetDetail(Int32), gets the row
    ''' copied into this instance and a return value of Nothing.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csSubstituicaoFields)
        Dim bRetLista As Boolean
        ' Frame 0 is this method and frame 1 its direct caller; the caller must take at least one
        ' parameter or GetParameters(0) throws.
        Dim f As New StackTrace(True)
        Dim nomecall As String = f.GetFrame(1).GetMethod.GetParameters(0).Name
        bRetLista = (nomecall = "sWhere")
        If bRetLista Then
            ' In list mode the list exists even when no rows come back, so an empty result gives
            ' an empty list.
            AtualizaCampos = New List(Of csSubstituicaoFields)
        End If

        For Each drw As DataRow In dtbAtualiza.Rows
            Dim Detail As csSubstituicaoFields
            If bRetLista Then
                Detail = New csSubstituicaoFields
            Else
                ' In instance mode each row overwrites the previous one, so with several rows this
                ' object ends with the last row's values; with no rows it is left untouched.
                Detail = Me
            End If

            ' LimpaVar sets status to Add, which the setters below leave alone because they only
            ' change NoChange to Edit.
            Detail.LimpaVar()

            With drw
                ' IIf evaluates both arguments, and its Object result is converted to the property
                ' type on assignment; null integer columns become 0.
                Detail.PKCODSUBSTITUICAO = IIf(.Item("COD_SUBSTITUICAO") Is DBNull.Value, 0, .Item("COD_SUBSTITUICAO"))
                Detail.CODJOGO = IIf(.Item("COD_JOGO") Is DBNull.Value, 0, .Item("COD_JOGO"))
                Detail.CODATLETAENTRADA = IIf(.Item("COD_ATLETA_ENTRADA") Is DBNull.Value, 0, .Item("COD_ATLETA_ENTRADA"))
                Detail.CODATLETASAIDA = IIf(.Item("COD_ATLETA_SAIDA") Is DBNull.Value, 0, .Item("COD_ATLETA_SAIDA"))
                Detail.NUMETAPA = IIf(.Item("NUM_ETAPA") Is DBNull.Value, 0, .Item("NUM_ETAPA"))
                Detail.QTDTEMPOJOGADO = IIf(.Item("QTD_TEMPO_JOGADO") Is DBNull.Value, 0, .Item("QTD_TEMPO_JOGADO"))
                ' A null date becomes the default Date value (midnight, 1/1/0001), since
                ' CDate(Nothing) yields Date's default.
                Detail.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, CDate(Nothing), .Item("DAT_CTR_INCLUSAO"))
                ' Null text columns become String.Empty rather than Nothing.
                Detail.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
                Detail.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))
                Detail.DATTEMPOJOGO = IIf(.Item("DAT_TEMPO_JOGO") Is DBNull.Value, CDate(Nothing), .Item("DAT_TEMPO_JOGO"))
                Detail.DATTEMPOCORRIDO = IIf(.Item("DAT_TEMPO_CORRIDO") Is DBNull.Value, CDate(Nothing), .Item("DAT_TEMPO_CORRIDO"))
                Detail.QTDPONTOA = IIf(.Item("QTD_PONTO_A") Is DBNull.Value, 0, .Item("QTD_PONTO_A"))
                Detail.QTDPONTOB = IIf(.Item("QTD_PONTO_B") Is DBNull.Value, 0, .Item("QTD_PONTO_B"))
                ' Set after all assignments so the object reads as unchanged even though the
                ' setters have run.
                Detail.Status = MConfig.enumDBStatus.NoChange
            End With
            If bRetLista Then
                AtualizaCampos.Add(Detail)
            End If
        Next
    End Function
    ''' <summary>
    ''' Loads one row by key into this instance; because the parameter is not named sWhere,
    ''' AtualizaCampos fills Me. If no row matches, the current values and status stay as they were.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODSUBSTITUICAO As Int32)
        ' The Int32 key is formatted straight into the SQL text, e.g. key 42 gives "select * from
        ' SUBSTITUICAO where cod_SUBSTITUICAO = 42".
        Dim str As String = "select * from SUBSTITUICAO where cod_SUBSTITUICAO = " & PKCODSUBSTITUICAO
        Dim dtbRecordSet As New DataTable
        dtbRecordSet = ADados.ConsultarSQL(str)
        AtualizaCampos(dtbRecordSet)
    End Sub
    ''' <summary>
    ''' NoInlining keeps this method as its own stack frame, so AtualizaCampos sees the sWhere
    ''' parameter name and returns a list.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(Optional ByVal sWhere As String = "") As List(Of csSubstituicaoFields)
        Dim str As String = "select * from SUBSTITUICAO"
        ' An empty or whitespace-only filter returns the whole table. Otherwise the text is
        ' appended as-is after " where ", e.g. "COD_JOGO = 7" gives "select * from SUBSTITUICAO
        ' where COD_JOGO = 7".
        If Trim(sWhere) <> String.Empty Then
            str &= " where " & sWhere
        End If
        Dim dtbRecordSet As New DataTable
        dtbRecordSet = ADados.ConsultarSQL(str)
        GetDetail = AtualizaCampos(dtbRecordSet)

        ' Ensures callers receive a list, never Nothing.
        If IsNothing(GetDetail) Then
            GetDetail = New List(Of csSubstituicaoFields)
        End If
    End Function
End Class

''' <summary>
''' Holds one SUBSTITUICAO row's column values and, in iStatus, the pending database action that
''' Submit reads.
''' </summary>
Public Class csSubstituicaoFields
    Private iStatus As MConfig.enumDBStatus
    Private M_CODSUBSTITUICAO As Int32
    Private M_CODJOGO As Int32
    Private M_CODATLETAENTRADA As Int32
    Private M_CODATLETASAIDA As Int32
    Private M_NUMETAPA As Int32
    Private M_QTDTEMPOJOGADO As Int32
    Private M_DATCTRINCLUSAO As DateTime
    Private M_NOMCTRACESSO As String
    Private M_NOMCTRPROCESSO As String
    Private M_DATTEMPOJOGO As DateTime
    Private M_DATTEMPOCORRIDO As DateTime
    Private M_QTDPONTOA As Int32
    Private M_QTDPONTOB As Int32
    Public Property Status() As MConfig.enumDBStatus
        Get
            Status = iStatus
        End Get
        Set(ByVal Value As MConfig.enumDBStatus)
            iStatus = Value
        End Set
    End Property
    Public Property PKCODSUBSTITUICAO() As Int32
        Get
            PKCODSUBSTITUICAO = M_CODSUBSTITUICAO
        End Get
        Set(ByVal Value As Int32)
            M_CODSUBSTITUICAO = Value
            ' Every setter follows the same rule: NoChange becomes Edit, while Add, Edit and
            ' Delete are kept. Editing a new row therefore still inserts it, and editing a row
            ' marked for deletion still deletes it.
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property CODJOGO() As Int32
        Get
            CODJOGO = M_CODJOGO
        End Get
        Set(ByVal Value As Int32)
            M_CODJOGO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property CODATLETAENTRADA() As Int32
        Get
            CODATLETAENTRADA = M_CODATLETAENTRADA
        End Get
        Set(ByVal Value As Int32)
            M_CODATLETAENTRADA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property CODATLETASAIDA() As Int32
        Get
            CODATLETASAIDA = M_CODATLETASAIDA
        End Get
        Set(ByVal Value As Int32)
            M_CODATLETASAIDA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property NUMETAPA() As Int32
        Get
            NUMETAPA = M_NUMETAPA
        End Get
        Set(ByVal Value As Int32)
            M_NUMETAPA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property QTDTEMPOJOGADO() As Int32
        Get
            QTDTEMPOJOGADO = M_QTDTEMPOJOGADO
        End Get
        Set(ByVal Value As Int32)
            M_QTDTEMPOJOGADO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property DATCTRINCLUSAO() As DateTime
        Get
            DATCTRINCLUSAO = M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As DateTime)
            M_DATCTRINCLUSAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property NOMCTRACESSO() As String
        Get
            NOMCTRACESSO = M_NOMCTRACESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRACESSO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property NOMCTRPROCESSO() As String
        Get
            NOMCTRPROCESSO = M_NOMCTRPROCESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRPROCESSO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property DATTEMPOJOGO() As DateTime
        Get
            DATTEMPOJOGO = M_DATTEMPOJOGO
        End Get
        Set(ByVal Value As DateTime)
            M_DATTEMPOJOGO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property DATTEMPOCORRIDO() As DateTime
        Get
            DATTEMPOCORRIDO = M_DATTEMPOCORRIDO
        End Get
        Set(ByVal Value As DateTime)
            M_DATTEMPOCORRIDO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property QTDPONTOA() As Int32
        Get
            QTDPONTOA = M_QTDPONTOA
        End Get
        Set(ByVal Value As Int32)
            M_QTDPONTOA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property QTDPONTOB() As Int32
        Get
            QTDPONTOB = M_QTDPONTOB
        End Get
        Set(ByVal Value As Int32)
            M_QTDPONTOB = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    ''' <summary>
    ''' Clears all fields to defaults (0, the default Date, empty strings) and marks the object Add,
    ''' so the next Submit inserts it. It writes the private fields directly, so only the final line
    ''' sets the status.
    ''' </summary>
    Public Sub LimpaVar()
        Me.M_CODSUBSTITUICAO = Nothing
        Me.M_CODJOGO = Nothing
        Me.M_CODATLETAENTRADA = Nothing
        Me.M_CODATLETASAIDA = Nothing
        Me.M_NUMETAPA = Nothing
        Me.M_QTDTEMPOJOGADO = Nothing
        Me.M_DATCTRINCLUSAO = Nothing
        Me.M_NOMCTRACESSO = String.Empty
        Me.M_NOMCTRPROCESSO = String.Empty
        Me.M_DATTEMPOJOGO = Nothing
        Me.M_DATTEMPOCORRIDO = Nothing
        Me.M_QTDPONTOA = Nothing
        Me.M_QTDPONTOB = Nothing
        Me.iStatus = MConfig.enumDBStatus.Add
    End Sub
    ''' <summary>
    ''' Marks the object so the next Submit issues a DELETE by its current key; field values are
    ''' kept.
    ''' </summary>
    Public Sub DeleteRecord()
        Me.iStatus = MConfig.enumDBStatus.Delete
    End Sub
End Class
