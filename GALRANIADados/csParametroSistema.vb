' Persists and loads rows of the PARAMETRO_SISTEMA table through a change-tracking object model.
' csParametroSistemaFields holds one row's values plus a Status: LimpaVar sets it to Add, any
' property setter turns NoChange into Edit, and DeleteRecord sets Delete. csParametroSistema
' inherits those fields and adds the database work. Submit turns each record's Status into an
' INSERT, UPDATE or DELETE run through its DBAccess instance. The GetDetail overloads query the
' table and pass the rows to AtualizaCampos, and which overload is the caller decides whether the
' rows fill this object or come back as new objects in a list.
Imports System.Data.SQLite

Public Class csParametroSistema
    Inherits csParametroSistemaFields

    ''' <summary>
    ''' Each instance owns its own DBAccess, and every query and command of this class goes through
    ''' it.
    ''' </summary>
    Private ADados As New DBAccess

    Public Sub Submit()
        ' Wraps this object in a one-element array so the single-record case reuses the list
        ' overload; the object's own Status decides what is sent.
        Dim [MyClass]() As csParametroSistemaFields = {Me}
        Submit([MyClass].ToList)
    End Sub

    ''' <summary>
    ''' Processes records in list order, one command per record. NoChange records are skipped, and
    ''' each processed record is set to NoChange afterwards, so submitting the same list again sends
    ''' nothing unless values changed in between.
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csParametroSistemaFields))
        Dim MyCmd As SQLiteCommand
        Dim CmdPrefix As String = "@"
        For Each MyFieldClass As csParametroSistemaFields In csFieldsClass
            If MyFieldClass.Status = MConfig.enumDBStatus.NoChange Then Continue For
            ' Abre Comando para envio para o banco
            MyCmd = New SQLiteCommand
            With MyCmd
                Select Case MyFieldClass.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                    If MyFieldClass.Status = MConfig.enumDBStatus.Add Then
                        ' The statement ends with SELECT last_insert_rowid(), so the same
                        ' execution yields the key SQLite assigned. COD_PARAMETRO_SISTEMA itself
                        ' is not in the column list.
                        .CommandText = "INSERT INTO PARAMETRO_SISTEMA " _
                                       & "(" _
                                          & "NOM_PARAMETRO_SISTEMA," _
                                          & "DSC_PARAMETRO_SISTEMA," _
                                          & "DSC_SISTEMA," _
                                          & "IND_NUMERICO," _
                                          & "IND_LOGICO," _
                                          & "IND_LITERAL," _
                                          & "DAT_CTR_INCLUSAO," _
                                          & "NOM_CTR_ACESSO," _
                                          & "NOM_CTR_PROCESSO" _
                                       & ")" _
                                     & "VALUES " _
                                       & "(" _
                                          & CmdPrefix & "NOM_PARAMETRO_SISTEMA" & "," _
                                          & CmdPrefix & "DSC_PARAMETRO_SISTEMA" & "," _
                                          & CmdPrefix & "DSC_SISTEMA" & "," _
                                          & CmdPrefix & "IND_NUMERICO" & "," _
                                          & CmdPrefix & "IND_LOGICO" & "," _
                                          & CmdPrefix & "IND_LITERAL" & "," _
                                          & CmdPrefix & "DAT_CTR_INCLUSAO" & "," _
                                          & CmdPrefix & "NOM_CTR_ACESSO" & "," _
                                          & CmdPrefix & "NOM_CTR_PROCESSO" _
                                       & ");SELECT last_insert_rowid();"
                        .Parameters.Add(CmdPrefix & "COD_PARAMETRO_SISTEMA", DbType.Int32)
                    Else
                        ' Every column is rewritten from the object's current values, not only the
                        ' changed ones, and the row is matched by COD_PARAMETRO_SISTEMA.
                        .CommandText = "UPDATE PARAMETRO_SISTEMA SET " & "NOM_PARAMETRO_SISTEMA" & " = " & CmdPrefix & "NOM_PARAMETRO_SISTEMA," & "DSC_PARAMETRO_SISTEMA" & " = " & CmdPrefix & "DSC_PARAMETRO_SISTEMA," & "DSC_SISTEMA" & " = " & CmdPrefix & "DSC_SISTEMA," & "IND_NUMERICO" & " = " & CmdPrefix & "IND_NUMERICO," & "IND_LOGICO" & " = " & CmdPrefix & "IND_LOGICO," & "IND_LITERAL" & " = " & CmdPrefix & "IND_LITERAL," & "DAT_CTR_INCLUSAO" & " = " & CmdPrefix & "DAT_CTR_INCLUSAO," & "NOM_CTR_ACESSO" & " = " & CmdPrefix & "NOM_CTR_ACESSO," & "NOM_CTR_PROCESSO" & " = " & CmdPrefix & "NOM_CTR_PROCESSO WHERE COD_PARAMETRO_SISTEMA " & " = " & CmdPrefix & "COD_PARAMETRO_SISTEMA"
                        .Parameters.Add(CmdPrefix & "COD_PARAMETRO_SISTEMA", DbType.Int32).Direction = ParameterDirection.Input
                        .Parameters(CmdPrefix & "COD_PARAMETRO_SISTEMA").Value = MyFieldClass.PKCODPARAMETROSISTEMA
                    End If
                    ' Empty strings are sent as NULL, and AtualizaCampos turns NULL back into an
                    ' empty string, so an empty value survives a save and reload. The number after
                    ' the type is the declared parameter size.
                    .Parameters.Add(CmdPrefix & "NOM_PARAMETRO_SISTEMA", DbType.String, 140).Value = IIf(MyFieldClass.NOMPARAMETROSISTEMA = String.Empty, DBNull.Value, MyFieldClass.NOMPARAMETROSISTEMA)
                    .Parameters.Add(CmdPrefix & "DSC_PARAMETRO_SISTEMA", DbType.String, 1073741823).Value = IIf(MyFieldClass.DSCPARAMETROSISTEMA = String.Empty, DBNull.Value, MyFieldClass.DSCPARAMETROSISTEMA)
                    .Parameters.Add(CmdPrefix & "DSC_SISTEMA", DbType.String, 30).Value = IIf(MyFieldClass.DSCSISTEMA = String.Empty, DBNull.Value, MyFieldClass.DSCSISTEMA)
                    ' The three flags have no NULL mapping, so a cleared record stores False for
                    ' each.
                    .Parameters.Add(CmdPrefix & "IND_NUMERICO", DbType.Boolean).Value = MyFieldClass.INDNUMERICO
                    .Parameters.Add(CmdPrefix & "IND_LOGICO", DbType.Boolean).Value = MyFieldClass.INDLOGICO
                    .Parameters.Add(CmdPrefix & "IND_LITERAL", DbType.Boolean).Value = MyFieldClass.INDLITERAL
                    ' Date.MinValue, the empty date set by LimpaVar, is stored as NULL and read
                    ' back as Date.MinValue.
                    .Parameters.Add(CmdPrefix & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(MyFieldClass.DATCTRINCLUSAO = Date.MinValue, DBNull.Value, MyFieldClass.DATCTRINCLUSAO)
                    .Parameters.Add(CmdPrefix & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(MyFieldClass.NOMCTRACESSO = String.Empty, DBNull.Value, MyFieldClass.NOMCTRACESSO)
                    .Parameters.Add(CmdPrefix & "NOM_CTR_PROCESSO", DbType.String, 80).Value = IIf(MyFieldClass.NOMCTRPROCESSO = String.Empty, DBNull.Value, MyFieldClass.NOMCTRPROCESSO)

                Case MConfig.enumDBStatus.Delete
                    .CommandText = "DELETE FROM PARAMETRO_SISTEMA WHERE COD_PARAMETRO_SISTEMA = " & CmdPrefix & "COD_PARAMETRO_SISTEMA"
                    .Parameters.Add(CmdPrefix & "COD_PARAMETRO_SISTEMA", DbType.Int32).Value = MyFieldClass.PKCODPARAMETROSISTEMA

                End Select
            End With
            ' For Add, the integer returned here becomes the new key; for Edit and Delete it is
            ' not used.
            Dim iNovaChave As Integer = ADados.ExecuteCommand(MyCmd, CommandType.Text)
            If MyFieldClass.Status = MConfig.enumDBStatus.Add Then
                ' Setting the key while Status is Add leaves Status unchanged, because setters
                ' only promote NoChange to Edit; the next line then marks the record as saved.
                MyFieldClass.PKCODPARAMETROSISTEMA = iNovaChave
            End If
            MyFieldClass.Status = MConfig.enumDBStatus.NoChange
        Next
    End Sub

    ''' <summary>
    ''' Maps each DataTable row onto a csParametroSistemaFields object and marks it NoChange. It
    ''' inspects its caller on the stack. When the caller's first parameter is named sWhere, as in
    ''' GetDetail(String), each row becomes a new object in the returned list. Otherwise each row is
    ''' written into this object and Nothing is returned.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csParametroSistemaFields)
        ' se chamada originada de uma consulta, então retorna uma Lista sWhere. caso contrário, atualiza os campos do objeto

        Dim sWhere As Boolean = (New StackTrace(True).GetFrame(1).GetMethod.GetParameters()(0).Name = "sWhere")

        Dim TmpList As List(Of csParametroSistemaFields) = Nothing
        If sWhere Then TmpList = New List(Of csParametroSistemaFields)

        Dim MyFieldClass As csParametroSistemaFields
        For Each DtRow As DataRow In dtbAtualiza.Rows
            If sWhere Then
                MyFieldClass = New csParametroSistemaFields()
            Else
                ' Filling this object, each row overwrites the previous one, so with several rows
                ' the last wins; with no rows the loop never runs and the object keeps its earlier
                ' values and Status.
                MyFieldClass = Me
            End If

            ' LimpaVar sets Status to Add, so the setters below leave it at Add instead of
            ' switching to Edit; the assignment at the end of the block then marks the object
            ' NoChange.
            MyFieldClass.LimpaVar()
            With DtRow
                MyFieldClass.PKCODPARAMETROSISTEMA = IIf(.Item("COD_PARAMETRO_SISTEMA") Is DBNull.Value, 0, .Item("COD_PARAMETRO_SISTEMA"))
                ' Appending an empty string turns a NULL column into an empty string, mirroring
                ' Submit, which sends empty strings as NULL.
                MyFieldClass.NOMPARAMETROSISTEMA = .Item("NOM_PARAMETRO_SISTEMA") & ""
                MyFieldClass.DSCPARAMETROSISTEMA = .Item("DSC_PARAMETRO_SISTEMA") & ""
                MyFieldClass.DSCSISTEMA = .Item("DSC_SISTEMA") & ""
                MyFieldClass.INDNUMERICO = .Item("IND_NUMERICO") & ""
                MyFieldClass.INDLOGICO = .Item("IND_LOGICO") & ""
                MyFieldClass.INDLITERAL = .Item("IND_LITERAL") & ""
                MyFieldClass.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
                MyFieldClass.NOMCTRACESSO = .Item("NOM_CTR_ACESSO") & ""
                MyFieldClass.NOMCTRPROCESSO = .Item("NOM_CTR_PROCESSO") & ""

                MyFieldClass.Status = MConfig.enumDBStatus.NoChange
            End With
            If sWhere Then
                TmpList.Add(MyFieldClass)
            End If
        Next
        Return TmpList
    End Function

    ''' <summary>
    ''' Loads one record by key into this object; because this parameter is not named sWhere,
    ''' AtualizaCampos writes into Me instead of building a list.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODPARAMETROSISTEMA As Integer)
        Dim sSql As String = "select * from parametro_sistema where cod_parametro_sistema = " & PKCODPARAMETROSISTEMA

        Dim dtbGeral As DataTable = New DataTable
        dtbGeral = ADados.ConsultarSQL(sSql)

        AtualizaCampos(dtbGeral)
    End Sub

    ''' <summary>
    ''' NoInlining keeps this method as its own stack frame, which AtualizaCampos needs in order to
    ''' read the sWhere parameter name of its caller. Renaming that parameter changes which path is
    ''' taken.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csParametroSistemaFields)
        Dim sSql As String = "select * from parametro_sistema "
        ' sWhere is appended verbatim after WHERE, and a blank or whitespace-only value returns
        ' every row. Example: "IND_LOGICO = 1" gives select * from parametro_sistema  where
        ' IND_LOGICO = 1.
        If Trim(sWhere) <> String.Empty Then sSql &= " where " & sWhere

        Dim dtbGeral As DataTable = New DataTable
        dtbGeral = ADados.ConsultarSQL(sSql)

        Dim MyClassList As List(Of csParametroSistemaFields) = AtualizaCampos(dtbGeral)
        ' AtualizaCampos returns Nothing only on the fill-this-object path; the check still
        ' guarantees a list, empty when no rows match.
        If IsNothing(MyClassList) Then MyClassList = New List(Of csParametroSistemaFields)
        Return MyClassList
    End Function
End Class

Public Class csParametroSistemaFields
    Private iStatus As MConfig.enumDBStatus
    Private M_CODPARAMETROSISTEMA As Integer
    Private M_NOMPARAMETROSISTEMA As String
    Private M_DSCPARAMETROSISTEMA As String
    Private M_DSCSISTEMA As String
    Private M_INDNUMERICO As Boolean
    Private M_INDLOGICO As Boolean
    Private M_INDLITERAL As Boolean
    Private M_DATCTRINCLUSAO As Date
    Private M_NOMCTRACESSO As String
    Private M_NOMCTRPROCESSO As String

    ' Reflete o status do registro no Banco de Dados
    Public Property Status() As MConfig.enumDBStatus
        Get
            Status = iStatus
        End Get
        Set(ByVal Value As MConfig.enumDBStatus)
            iStatus = Value
        End Set
    End Property


    ''' <summary>
    ''' Like every data setter in this class, assigning here promotes a NoChange record to Edit but
    ''' leaves Add and Delete as they are, so a record marked for deletion stays deleted even if
    ''' values change afterwards.
    ''' </summary>
    Public Property PKCODPARAMETROSISTEMA() As Integer
        Get
            PKCODPARAMETROSISTEMA = M_CODPARAMETROSISTEMA
        End Get
        Set(ByVal Value As Integer)
            M_CODPARAMETROSISTEMA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Property NOMPARAMETROSISTEMA() As String
        Get
            NOMPARAMETROSISTEMA = M_NOMPARAMETROSISTEMA
        End Get
        Set(ByVal Value As String)
            M_NOMPARAMETROSISTEMA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Property DSCPARAMETROSISTEMA() As String
        Get
            DSCPARAMETROSISTEMA = M_DSCPARAMETROSISTEMA
        End Get
        Set(ByVal Value As String)
            M_DSCPARAMETROSISTEMA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Property DSCSISTEMA() As String
        Get
            DSCSISTEMA = M_DSCSISTEMA
        End Get
        Set(ByVal Value As String)
            M_DSCSISTEMA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Property INDNUMERICO() As Boolean
        Get
            INDNUMERICO = M_INDNUMERICO
        End Get
        Set(ByVal Value As Boolean)
            M_INDNUMERICO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Property INDLOGICO() As Boolean
        Get
            INDLOGICO = M_INDLOGICO
        End Get
        Set(ByVal Value As Boolean)
            M_INDLOGICO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Property INDLITERAL() As Boolean
        Get
            INDLITERAL = M_INDLITERAL
        End Get
        Set(ByVal Value As Boolean)
            M_INDLITERAL = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Property DATCTRINCLUSAO() As Date
        Get
            DATCTRINCLUSAO = M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As Date)
            M_DATCTRINCLUSAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Property NOMCTRACESSO() As String
        Get
            NOMCTRACESSO = M_NOMCTRACESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRACESSO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Property NOMCTRPROCESSO() As String
        Get
            NOMCTRPROCESSO = M_NOMCTRPROCESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRPROCESSO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property


    ''' <summary>
    ''' Resets every value to its empty form (0, empty string, False, Date.MinValue) and sets Status
    ''' to Add, so a following Submit inserts a new row. It writes the private fields directly, so
    ''' the setters' Edit promotion never runs.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODPARAMETROSISTEMA = 0
        M_NOMPARAMETROSISTEMA = String.Empty
        M_DSCPARAMETROSISTEMA = String.Empty
        M_DSCSISTEMA = String.Empty
        M_INDNUMERICO = False
        M_INDLOGICO = False
        M_INDLITERAL = False
        M_DATCTRINCLUSAO = Date.MinValue
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        iStatus = MConfig.enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Only marks the record; the row is removed on the next Submit, which then sets Status back to
    ''' NoChange.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub
End Class
