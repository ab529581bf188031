' Reads and writes rows of the DEPARTAMENTO table in SQLite through a DBAccess helper.
' csDepartamentoFields holds the column values plus a change status that its property setters,
' LimpaVar and DeleteRecord maintain. csDepartamento inherits it, so one instance is both a record
' and its gateway. Submit turns each record's status into an INSERT, UPDATE or DELETE and then
' resets it to NoChange. The GetDetail overloads run a SELECT and pass the DataTable to
' AtualizaCampos, which loads either the current instance or a new list, depending on which
' overload called it.
Imports GALRANIA.Dados.MConfig
Imports System.Data.SQLite
Imports DBAccess


''' <summary>
''' Classe de persistência nova do projeto
''' </summary>
''' <remarks></remarks>
Public Class csDepartamento
    Inherits csDepartamentoFields

    ''' <summary>
    ''' Each instance owns its own DBAccess helper, which Submit uses for writes and both GetDetail
    ''' overloads use for reads.
    ''' </summary>
    Private ADados As New DBAccess()


    Public Sub New()

    End Sub

    ''' <summary>
    ''' Saves only the current instance by wrapping it in a one-element list, so its key and status
    ''' are updated in place just as for a list item.
    ''' </summary>
    Public Sub Submit()
        Dim oFields() As csDepartamentoFields = {Me}

        Submit(oFields.ToList)
    End Sub


    ''' <summary>
    ''' Handles records in list order, one command per record; records already at NoChange are
    ''' skipped, so a second call right after a first issues no commands.
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csDepartamentoFields))
        ' Prefix shared by every parameter name, so the names inside the SQL text and those given
        ' to Parameters.Add are built alike.
        Dim sprmt As String = "@"
        For Each csFields As csDepartamentoFields In csFieldsClass
            If csFields.Status = enumDBStatus.NoChange Then Continue For
            Dim sCmd As New SQLiteCommand

            With sCmd
                Select Case csFields.Status
                    Case enumDBStatus.Add, enumDBStatus.Edit
                        ' The INSERT leaves out COD_DEPARTAMENTO so the database assigns it, and
                        ' the trailing SELECT last_insert_rowid() makes the command yield that new
                        ' key.
                        If csFields.Status = enumDBStatus.Add Then

                            .CommandText = "INSERT INTO DEPARTAMENTO " & _
                                           "(NOM_DEPARTAMENTO,DSC_EMAIL,COD_FEDERACAO,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO,NOM_CTR_PROCESSO)" & _
                                           "VALUES (" & sprmt & "NOM_DEPARTAMENTO," & sprmt & "DSC_EMAIL," & sprmt & "COD_FEDERACAO," & sprmt & "DAT_CTR_INCLUSAO," & sprmt & "NOM_CTR_ACESSO," & sprmt & "NOM_CTR_PROCESSO);SELECT last_insert_rowid();"
                            .Parameters.Add(sprmt & "COD_DEPARTAMENTO", DbType.Int32)

                        Else
                            ' Edit rewrites every column, not just the changed ones, and matches
                            ' the row by the key currently held in PKCODDEPARTAMENTO.
                            .CommandText = "UPDATE DEPARTAMENTO SET " & _
                                           "NOM_DEPARTAMENTO = " & sprmt & "NOM_DEPARTAMENTO," & _
"DSC_EMAIL = " & sprmt & "DSC_EMAIL," & _
"COD_FEDERACAO = " & sprmt & "COD_FEDERACAO," & _
"DAT_CTR_INCLUSAO = " & sprmt & "DAT_CTR_INCLUSAO," & _
"NOM_CTR_ACESSO = " & sprmt & "NOM_CTR_ACESSO," & _
"NOM_CTR_PROCESSO = " & sprmt & "NOM_CTR_PROCESSO WHERE COD_DEPARTAMENTO  = " & sprmt & "COD_DEPARTAMENTO"
                            .Parameters.Add(sprmt & "COD_DEPARTAMENTO", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters.Item(sprmt & "COD_DEPARTAMENTO").Value = csFields.PKCODDEPARTAMENTO

                        End If

                        ' Empty strings, zero integers and an unset date are sent as NULL; for
                        ' example CODFEDERACAO = 0 writes NULL, and AtualizaCampos reads that NULL
                        ' back as 0, so these defaults survive a save and reload.
                        .Parameters.Add(sprmt & "NOM_DEPARTAMENTO", DbType.String, 50).Value = IIf(csFields.NOMDEPARTAMENTO = String.Empty, DBNull.Value, csFields.NOMDEPARTAMENTO)
                        .Parameters.Add(sprmt & "DSC_EMAIL", DbType.String, 200).Value = IIf(csFields.DSCEMAIL = String.Empty, DBNull.Value, csFields.DSCEMAIL)
                        .Parameters.Add(sprmt & "COD_FEDERACAO", DbType.Int32).Value = IIf(csFields.CODFEDERACAO = 0, DBNull.Value, csFields.CODFEDERACAO)
                        .Parameters.Add(sprmt & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(csFields.DATCTRINCLUSAO = Nothing, DBNull.Value, csFields.DATCTRINCLUSAO)
                        .Parameters.Add(sprmt & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(csFields.NOMCTRACESSO = String.Empty, DBNull.Value, csFields.NOMCTRACESSO)
                        .Parameters.Add(sprmt & "NOM_CTR_PROCESSO", DbType.String, 40).Value = IIf(csFields.NOMCTRPROCESSO = String.Empty, DBNull.Value, csFields.NOMCTRPROCESSO)


                    ' Delete binds only the key; the object itself stays in memory and ends up at
                    ' NoChange like the others.
                    Case enumDBStatus.Delete
                        .CommandText = "DELETE FROM DEPARTAMENTO WHERE COD_DEPARTAMENTO = " & sprmt & "COD_DEPARTAMENTO"
                        .Parameters.Add(sprmt & "COD_DEPARTAMENTO", DbType.Int32).Value = csFields.PKCODDEPARTAMENTO

                End Select
            End With

            ' The returned integer is used only for inserts, where it is the value of the trailing
            ' SELECT.
            Dim iNovaChave As Integer = ADados.ExecuteCommand(sCmd, CommandType.Text)

            If csFields.Status = enumDBStatus.Add Then
                ' The key is assigned while the status is still Add, so the setter does not change
                ' it; if the reset below came first, this assignment would turn NoChange into
                ' Edit.
                csFields.PKCODDEPARTAMENTO = iNovaChave
            End If

            ' If ExecuteCommand throws, this line is not reached, and this record and the
            ' remaining ones keep their pending statuses.
            csFields.Status = enumDBStatus.NoChange
        Next

    End Sub

    ''' <summary>
    ''' Copies each DataRow into a csDepartamentoFields. Frame 1 of the stack trace is the calling
    ''' method: if that method's first parameter is named sWhere, it builds new objects into a list;
    ''' otherwise it loads the rows into Me and returns Nothing.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csDepartamentoFields)
        ' The mode depends on the string overload keeping its NoInlining attribute and its
        ' parameter name sWhere; renaming that parameter switches the method into single-record
        ' mode.
        Dim sWhere As Boolean = (New StackTrace(True)).GetFrame(1).GetMethod.GetParameters()(0).Name = "sWhere"

        Dim oFields As List(Of csDepartamentoFields)
        If sWhere Then oFields = New List(Of csDepartamentoFields)
        Dim oObj As csDepartamentoFields

        For Each dr As DataRow In dtbAtualiza.Rows
            If sWhere Then
                oObj = New csDepartamentoFields
            Else
                ' In single-record mode every row overwrites Me, so with several rows the last one
                ' wins, and with no rows Me is left unchanged.
                oObj = Me
            End If
            ' LimpaVar sets the status to Add, so the setters below do not mark the record as
            ' Edit; the explicit NoChange at the end marks it as freshly loaded.
            oObj.LimpaVar()
            With dr
                ' A NULL number becomes 0 and a NULL date becomes Date.MinValue, the same value as
                ' the Nothing that LimpaVar uses, so Submit writes them back as NULL.
                oObj.PKCODDEPARTAMENTO = IIf(.Item("COD_DEPARTAMENTO") Is DBNull.Value, 0, .Item("COD_DEPARTAMENTO"))
                ' Concatenating with "" turns a DBNull into an empty string.
                oObj.NOMDEPARTAMENTO = .Item("NOM_DEPARTAMENTO") & ""
                oObj.DSCEMAIL = .Item("DSC_EMAIL") & ""
                oObj.CODFEDERACAO = IIf(.Item("COD_FEDERACAO") Is DBNull.Value, 0, .Item("COD_FEDERACAO"))
                oObj.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
                oObj.NOMCTRACESSO = .Item("NOM_CTR_ACESSO") & ""
                oObj.NOMCTRPROCESSO = .Item("NOM_CTR_PROCESSO") & ""
                oObj.Status = enumDBStatus.NoChange
            End With
            If sWhere Then
                oFields.Add(oObj)
            End If
        Next
        ' Returns Nothing in single-record mode, because oFields is created only when sWhere is
        ' true.
        Return oFields

    End Function

    ''' <summary>
    ''' Loads the row whose COD_DEPARTAMENTO equals the key into this instance; the Integer is
    ''' placed into the SQL text as digits.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODDEPARTAMENTO As Integer)
        Dim sqlSelect As String = "select * from departamento where " & _
                                  "cod_departamento = " & PKCODDEPARTAMENTO
        Dim dtbRetorno As New DataTable

        dtbRetorno = ADados.ConsultarSQL(sqlSelect)
        ' The return value is ignored; here AtualizaCampos writes into Me.
        AtualizaCampos(dtbRetorno)

    End Sub

    ''' <summary>
    ''' NoInlining keeps this method as a real stack frame, so AtualizaCampos finds it as its caller
    ''' and sees the parameter name sWhere.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csDepartamentoFields)
        Dim sqlSelect As String = "select * from departamento "
        ' sWhere is appended word for word after WHERE, so it has to be a complete SQL condition;
        ' a blank or whitespace-only value returns every row.
        If Trim(sWhere) <> String.Empty Then sqlSelect = sqlSelect & " where " & sWhere
        Dim dtbRetorno As New DataTable

        dtbRetorno = ADados.ConsultarSQL(sqlSelect)
        GetDetail = AtualizaCampos(dtbRetorno)
        ' Makes sure callers always receive a list, which is empty when no row matches.
        If IsNothing(GetDetail) Then GetDetail = New List(Of csDepartamentoFields)
    End Function


End Class

''' <summary>
''' Holds one DEPARTAMENTO row and its change status: LimpaVar sets Add, DeleteRecord sets Delete,
''' any setter turns NoChange into Edit, and Submit resets the status to NoChange.
''' </summary>
Public Class csDepartamentoFields
    '// Variável de controle de alterações //
    Private iStatus As enumDBStatus

    ' // Local variable(s) to hold property value(s)
    Private M_CODDEPARTAMENTO As Integer    ' // Local copy of property

    ' // Local variable(s) to hold property value(s)
    Private M_NOMDEPARTAMENTO As String    ' // Local copy of property

    ' // Local variable(s) to hold property value(s)
    Private M_DSCEMAIL As String    ' // Local copy of property

    ' // Local variable(s) to hold property value(s)
    Private M_CODFEDERACAO As Integer    ' // Local copy of property

    ' // Local variable(s) to hold property value(s)
    Private M_DATCTRINCLUSAO As Date    ' // Local copy of property

    ' // Local variable(s) to hold property value(s)
    Private M_NOMCTRACESSO As String    ' // Local copy of property

    ' // Local variable(s) to hold property value(s)
    Private M_NOMCTRPROCESSO As String    ' // Local copy of property

    ''
    ' // Usado para controle de alterações nos campos da classe
    ''
    Public Property Status() As enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal Value As enumDBStatus)
            iStatus = Value
        End Set
    End Property


    Public Property PKCODDEPARTAMENTO() As Integer
        Get
            PKCODDEPARTAMENTO = M_CODDEPARTAMENTO
        End Get
        Set(ByVal Value As Integer)
            M_CODDEPARTAMENTO = Value
            ' Only NoChange is promoted, so later edits leave a pending Add or Delete in place.
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit

        End Set
    End Property

    Public Property NOMDEPARTAMENTO() As String
        Get
            NOMDEPARTAMENTO = M_NOMDEPARTAMENTO
        End Get
        Set(ByVal Value As String)
            M_NOMDEPARTAMENTO = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit

        End Set
    End Property

    Public Property DSCEMAIL() As String
        Get
            DSCEMAIL = M_DSCEMAIL
        End Get
        Set(ByVal Value As String)
            M_DSCEMAIL = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit

        End Set
    End Property

    Public Property CODFEDERACAO() As Integer
        Get
            CODFEDERACAO = M_CODFEDERACAO
        End Get
        Set(ByVal Value As Integer)
            M_CODFEDERACAO = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit

        End Set
    End Property

    Public Property DATCTRINCLUSAO() As Date
        Get
            DATCTRINCLUSAO = M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As Date)
            M_DATCTRINCLUSAO = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit

        End Set
    End Property

    Public Property NOMCTRACESSO() As String
        Get
            NOMCTRACESSO = M_NOMCTRACESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRACESSO = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit

        End Set
    End Property

    Public Property NOMCTRPROCESSO() As String
        Get
            NOMCTRPROCESSO = M_NOMCTRPROCESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRPROCESSO = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit

        End Set
    End Property

    ''' <summary>
    ''' Clears every field to empty, zero or Nothing and marks the record Add, so the next Submit
    ''' inserts it as a new row.
    ''' </summary>
    Public Sub LimpaVar()
        ''
        ' // Inicializa as variáveis
        ''
        M_CODDEPARTAMENTO = 0
        M_NOMDEPARTAMENTO = String.Empty
        M_DSCEMAIL = String.Empty
        M_CODFEDERACAO = 0
        M_DATCTRINCLUSAO = Nothing
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        iStatus = enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Only marks the record; the DELETE runs on the next Submit using the current
    ''' PKCODDEPARTAMENTO, and later setters do not undo the mark.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = enumDBStatus.Delete
    End Sub


End Class
