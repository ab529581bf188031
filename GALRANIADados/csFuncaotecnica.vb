' Loads and saves rows of the FUNCAO_TECNICA table through DBAccess, with csFuncaotecnicaFields
' holding the row values and a change status and csFuncaotecnica adding the database work on top.
' Submit walks a list of field objects and turns each status into an INSERT, UPDATE or DELETE,
' stores the returned value as the key after an insert, and resets each written object to
' NoChange. GetDetail runs a SELECT and hands the table to AtualizaCampos, which either fills this
' object itself (key lookup) or builds a new list (filter lookup), choosing by the caller's first
' parameter name on the stack. Loaded objects come back in NoChange, so only later property
' assignments make them Edit.
Imports GALRANIA
Imports System.Data.SQLite
Public Class csFuncaotecnica
    Inherits csFuncaotecnicaFields
    ''' <summary>
    ''' Each instance creates its own DBAccess, used by both Submit and GetDetail.
    ''' </summary>
    Private ADados As New DBAccess


    ''' <summary>
    ''' Wraps this object in a one-element list so the single-object path reuses the list overload;
    ''' afterwards this object is NoChange and, if it was Add, its key holds the value returned for
    ''' the insert.
    ''' </summary>
    Public Sub Submit()
        Dim alist(0) As csFuncaotecnicaFields
        alist(0) = Me
        Submit(alist.ToList)
    End Sub
    ''' <summary>
    ''' Objects are written one command at a time in list order with no transaction in this method,
    ''' so if a command fails part way, earlier objects are already written and already reset to
    ''' NoChange.
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csFuncaotecnicaFields))
        Dim cmdinsert As SQLiteCommand
        Dim ParNome As String = "@"
        For Each oclass As csFuncaotecnicaFields In csFieldsClass
            If oclass.Status = MConfig.enumDBStatus.NoChange Then Continue For
            cmdinsert = New SQLiteCommand
            With cmdinsert
                Select Case oclass.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        If oclass.Status = MConfig.enumDBStatus.Add Then
                            .CommandText = "INSERT INTO FUNCAO_TECNICA(NOM_FUNCAO_TECNICA,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO,NOM_CTR_PROCESSO,COD_MODALIDADE_ESPORTIVA,IND_EXIBE_SUMULA,COD_FEDERACAO,COD_CONFEDERACAO,IND_TECNICO)VALUES (" & ParNome & "NOM_FUNCAO_TECNICA," & ParNome & "DAT_CTR_INCLUSAO," & ParNome & "NOM_CTR_ACESSO," & ParNome & "NOM_CTR_PROCESSO," & ParNome & "COD_MODALIDADE_ESPORTIVA," & ParNome & "IND_EXIBE_SUMULA," & ParNome & "COD_FEDERACAO," & ParNome & "COD_CONFEDERACAO," & ParNome & "IND_TECNICO);"
                            ' In SQLite, last_insert_rowid() gives the rowid of the row the
                            ' preceding INSERT created, so this command text ends by selecting the
                            ' new key.
                            .CommandText += "SELECT last_insert_rowid();"
                            .Parameters.Add(ParNome & "COD_FUNCAO_TECNICA", DbType.Int32)
                        Else
                            ' The key appears only in the WHERE clause; every other column is
                            ' rewritten from the object, so fields untouched since a load write
                            ' back their loaded values, e.g. a NULL COD_FEDERACAO loaded as 0 is
                            ' saved as 0.
                            .CommandText = "UPDATE FUNCAO_TECNICA SET NOM_FUNCAO_TECNICA = " & ParNome & "NOM_FUNCAO_TECNICA,DAT_CTR_INCLUSAO = " & ParNome & "DAT_CTR_INCLUSAO,NOM_CTR_ACESSO = " & ParNome & "NOM_CTR_ACESSO,NOM_CTR_PROCESSO = " & ParNome & "NOM_CTR_PROCESSO,COD_MODALIDADE_ESPORTIVA = " & ParNome & "COD_MODALIDADE_ESPORTIVA,IND_EXIBE_SUMULA = " & ParNome & "IND_EXIBE_SUMULA,COD_FEDERACAO = " & ParNome & "COD_FEDERACAO,COD_CONFEDERACAO = " & ParNome & "COD_CONFEDERACAO,IND_TECNICO = " & ParNome & "IND_TECNICO WHERE COD_FUNCAO_TECNICA = " & ParNome & "COD_FUNCAO_TECNICA"
                            .Parameters.Add(ParNome & "COD_FUNCAO_TECNICA", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(ParNome & "COD_FUNCAO_TECNICA").Value = oclass.PKCODFUNCAOTECNICA
                        End If
                        .Parameters.Add(ParNome & "NOM_FUNCAO_TECNICA", DbType.String).Value = oclass.NOMFUNCAOTECNICA
                        .Parameters.Add(ParNome & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = oclass.DATCTRINCLUSAO
                        .Parameters.Add(ParNome & "NOM_CTR_ACESSO", DbType.String).Value = oclass.NOMCTRACESSO
                        .Parameters.Add(ParNome & "NOM_CTR_PROCESSO", DbType.String).Value = oclass.NOMCTRPROCESSO
                        .Parameters.Add(ParNome & "COD_MODALIDADE_ESPORTIVA", DbType.Int32).Value = oclass.CODMODALIDADEESPORTIVA
                        .Parameters.Add(ParNome & "IND_EXIBE_SUMULA", DbType.Boolean).Value = oclass.INDEXIBESUMULA
                        .Parameters.Add(ParNome & "COD_FEDERACAO", DbType.Int32).Value = oclass.CODFEDERACAO
                        .Parameters.Add(ParNome & "COD_CONFEDERACAO", DbType.Int32).Value = oclass.CODCONFEDERACAO
                        .Parameters.Add(ParNome & "IND_TECNICO", DbType.Boolean).Value = oclass.INDTECNICO
                    Case MConfig.enumDBStatus.Delete
                        ' Delete binds only the key; the other field values are ignored.
                        .CommandText = "DELETE FROM FUNCAO_TECNICA WHERE COD_FUNCAO_TECNICA = " & ParNome & "COD_FUNCAO_TECNICA"
                        .Parameters.Add(ParNome & "COD_FUNCAO_TECNICA", DbType.Int32).Value = oclass.PKCODFUNCAOTECNICA
                End Select
            End With
            Dim iRet As Integer = ADados.ExecuteCommand(cmdinsert, CommandType.Text)
            ' The key is assigned while the status is still Add; if it were set after the reset to
            ' NoChange, the setter would promote the object to Edit and the next Submit would
            ' issue a needless UPDATE.
            If oclass.Status = MConfig.enumDBStatus.Add Then
                oclass.PKCODFUNCAOTECNICA = iRet
            End If
            oclass.Status = MConfig.enumDBStatus.NoChange
        Next

    End Sub

    ''' <summary>
    ''' Maps each DataRow to a csFuncaotecnicaFields. GetFrame(1) is the calling method: when its
    ''' first parameter is named sWhere (the filter overload of GetDetail), every row becomes a new
    ''' object collected in a list; from any other caller, such as the key overload, rows are loaded
    ''' into Me and the function returns Nothing because the list is never created. Renaming that
    ''' parameter changes the mode.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csFuncaotecnicaFields)
        Dim AllRows As Boolean = New StackTrace(True).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere"
        Dim acsargList As List(Of csFuncaotecnicaFields)
        If AllRows Then
            acsargList = New List(Of csFuncaotecnicaFields)
        End If
        Dim csClass As csFuncaotecnicaFields
        For Each dr As DataRow In dtbAtualiza.Rows
            If AllRows Then
                csClass = New csFuncaotecnicaFields
            Else
                ' In this mode several rows overwrite the same object in turn, so the last row
                ' wins; with no rows the loop never runs and Me keeps its previous values and
                ' status.
                csClass = Me
            End If
            ' LimpaVar sets Add before the fields are filled, so the setters below do not promote
            ' the status to Edit; it is forced to NoChange at the end of the row.
            csClass.LimpaVar()
            With dr
                ' IIf evaluates both branches and returns Object, so each column maps DBNull to a
                ' default (0, String.Empty, Date.MinValue or False) and is converted on
                ' assignment; a NULL COD_FUNCAO_TECNICA, for example, loads as key 0.
                csClass.PKCODFUNCAOTECNICA = IIf(.Item("COD_FUNCAO_TECNICA") Is DBNull.Value, 0, .Item("COD_FUNCAO_TECNICA"))
                csClass.NOMFUNCAOTECNICA = IIf(.Item("NOM_FUNCAO_TECNICA") Is DBNull.Value, String.Empty, .Item("NOM_FUNCAO_TECNICA"))
                csClass.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
                csClass.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
                csClass.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))
                csClass.CODMODALIDADEESPORTIVA = IIf(.Item("COD_MODALIDADE_ESPORTIVA") Is DBNull.Value, 0, .Item("COD_MODALIDADE_ESPORTIVA"))
                csClass.INDEXIBESUMULA = IIf(.Item("IND_EXIBE_SUMULA") Is DBNull.Value, False, .Item("IND_EXIBE_SUMULA"))
                csClass.CODFEDERACAO = IIf(.Item("COD_FEDERACAO") Is DBNull.Value, 0, .Item("COD_FEDERACAO"))
                csClass.CODCONFEDERACAO = IIf(.Item("COD_CONFEDERACAO") Is DBNull.Value, 0, .Item("COD_CONFEDERACAO"))
                csClass.INDTECNICO = IIf(.Item("IND_TECNICO") Is DBNull.Value, False, .Item("IND_TECNICO"))

                csClass.Status = MConfig.enumDBStatus.NoChange
            End With
            If AllRows Then
                acsargList.Add(csClass)
            End If
        Next
        Return acsargList
    End Function
    ''' <summary>
    ''' The key is an Integer, so CStr puts only digits into the SQL, e.g. 7 gives where
    ''' cod_FUNCAO_TECNICA = 7; the result lands in this object's own fields rather than a returned
    ''' value.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODFUNCAOTECNICA As Integer)
        Dim sSql As String = "select * from FUNCAO_TECNICA" & " where cod_FUNCAO_TECNICA = " & CStr(PKCODFUNCAOTECNICA)
        Dim dtb As New DataTable
        dtb = ADados.ConsultarSQL(sSql)
        AtualizaCampos(dtb)
    End Sub
    ''' <summary>
    ''' NoInlining keeps this method as its own stack frame, which AtualizaCampos relies on when it
    ''' reads the caller's parameter name to choose list mode.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(Optional ByVal sWhere As String = "") As List(Of csFuncaotecnicaFields)
        Dim sSql As String = "select * from FUNCAO_TECNICA"
        ' A blank or whitespace-only filter selects the whole table; otherwise sWhere is appended
        ' verbatim after where.
        If Trim(sWhere) <> String.Empty Then
            sSql += " where " & sWhere
        End If
        Dim dtb As New DataTable
        dtb = ADados.ConsultarSQL(sSql)
        Dim alist As List(Of csFuncaotecnicaFields) = AtualizaCampos(dtb)
        ' Ensures callers always receive a list, empty when no rows match, rather than Nothing.
        If IsNothing(alist) Then
            alist = New List(Of csFuncaotecnicaFields)
        End If
        Return alist
    End Function


End Class
''' <summary>
''' Classe para tabela: FUNCAO_TECNICA
''' </summary>
Public Class csFuncaotecnicaFields
    ''' <summary>
    ''' Setters promote NoChange to Edit and leave Add and Delete unchanged, while Status itself can
    ''' be assigned freely; Submit and AtualizaCampos both depend on this split.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus
#Region "PROPRIEDADES"
    Private M_CODFUNCAOTECNICA As Integer
    Private M_NOMFUNCAOTECNICA As String
    Private M_DATCTRINCLUSAO As Date
    Private M_NOMCTRACESSO As String
    Private M_NOMCTRPROCESSO As String
    Private M_CODMODALIDADEESPORTIVA As Integer
    Private M_INDEXIBESUMULA As Boolean
    Private M_CODFEDERACAO As Integer
    Private M_CODCONFEDERACAO As Integer
    Private M_INDTECNICO As Boolean
#End Region

#Region "PROPRIEDADES PUBLICAS"
    ''' <summary>
    ''' Status do objeto para atualização do Banco de Dados
    ''' </summary>
    ''' <value>enumDBStatus</value>
    ''' <returns>Integer</returns>
    Public Property Status() As MConfig.enumDBStatus
        Get
            Return Me.iStatus
        End Get
        Set(ByVal value As MConfig.enumDBStatus)
            Me.iStatus = value
        End Set
    End Property

    Public Property PKCODFUNCAOTECNICA() As Integer
        Get
            Return M_CODFUNCAOTECNICA
        End Get
        Set(ByVal value As Integer)
            M_CODFUNCAOTECNICA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMFUNCAOTECNICA() As String
        Get
            Return M_NOMFUNCAOTECNICA
        End Get
        Set(ByVal value As String)
            M_NOMFUNCAOTECNICA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property DATCTRINCLUSAO() As Date
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(ByVal value As Date)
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
        Set(ByVal value As String)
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
        Set(ByVal value As String)
            M_NOMCTRPROCESSO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property CODMODALIDADEESPORTIVA() As Integer
        Get
            Return M_CODMODALIDADEESPORTIVA
        End Get
        Set(ByVal value As Integer)
            M_CODMODALIDADEESPORTIVA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property INDEXIBESUMULA() As Boolean
        Get
            Return M_INDEXIBESUMULA
        End Get
        Set(ByVal value As Boolean)
            M_INDEXIBESUMULA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property CODFEDERACAO() As Integer
        Get
            Return M_CODFEDERACAO
        End Get
        Set(ByVal value As Integer)
            M_CODFEDERACAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property CODCONFEDERACAO() As Integer
        Get
            Return M_CODCONFEDERACAO
        End Get
        Set(ByVal value As Integer)
            M_CODCONFEDERACAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property INDTECNICO() As Boolean
        Get
            Return M_INDTECNICO
        End Get
        Set(ByVal value As Boolean)
            M_INDTECNICO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

#End Region

#Region "METODOS"
    ''' <summary>
    ''' Because the status becomes Add, a Submit after LimpaVar inserts a new row instead of
    ''' updating the old key.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODFUNCAOTECNICA = Nothing
        M_NOMFUNCAOTECNICA = String.Empty
        M_DATCTRINCLUSAO = Nothing
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        M_CODMODALIDADEESPORTIVA = Nothing
        M_INDEXIBESUMULA = Nothing
        M_CODFEDERACAO = Nothing
        M_CODCONFEDERACAO = Nothing
        M_INDTECNICO = Nothing
        iStatus = MConfig.enumDBStatus.Add
    End Sub
    ''' <summary>
    ''' On the next Submit this issues a DELETE keyed on PKCODFUNCAOTECNICA; all other fields are
    ''' ignored.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub
#End Region
End Class
