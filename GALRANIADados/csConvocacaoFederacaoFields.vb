''' <summary>
''' Holds one convocation row's values with a status flag that says what a save should do. Setters
''' store the value and turn NoChange into Edit, while Status writes the flag directly. LimpaVar
''' clears everything to 0, Date.MinValue or String.Empty and sets Add, and DeleteRecord sets
''' Delete. Submit in csConvocacaoFederacao reads the flag to choose INSERT, UPDATE or DELETE and
''' then resets it to NoChange. AtualizaCampos fills objects through these setters right after
''' LimpaVar.
''' </summary>
Public Class csConvocacaoFederacaoFields
    ''' <summary>
    ''' Holds the enum's default until it is set. Submit acts only on Add, Edit and Delete and skips
    ''' every other value.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus
    ''' <summary>
    ''' Receives the SQLite rowid when an Add is submitted; until then a cleared record carries 0.
    ''' </summary>
    Private M_CODCONVOCACAOFEDERACAO As Integer
    ''' <summary>
    ''' A value of 0 here is written to the database as NULL by Submit.
    ''' </summary>
    Private M_CODSELECAO As Integer
    Private M_DATCTRINCLUSAO As Date
    Private M_NOMCOMPETICAO As String
    Private M_NOMCTRACESSO As String
    Private M_DSCLOCALCOMPETICAO As String
    Private M_NOMCTRPROCESSO As String
    Private M_DATINICIO As Date
    Private M_DATFIM As Date
    Private M_DATEFETIVACAO As Date

    Public Property Status() As MConfig.enumDBStatus
        Get
            Return (iStatus)
        End Get
        Set(ByVal Value As MConfig.enumDBStatus)
            iStatus = Value
        End Set
    End Property

    Public Property PKCODCONVOCACAOFEDERACAO() As Integer
        Get
            Return M_CODCONVOCACAOFEDERACAO
        End Get
        Set(ByVal Value As Integer)
            M_CODCONVOCACAOFEDERACAO = Value
            ' Setting the key keeps an Add record as Add. That is what lets Submit store the new
            ' rowid without the record turning into Edit.
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODSELECAO() As Integer
        Get
            Return M_CODSELECAO
        End Get
        Set(ByVal Value As Integer)
            M_CODSELECAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATCTRINCLUSAO() As Date
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As Date)
            M_DATCTRINCLUSAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMCOMPETICAO() As String
        Get
            Return M_NOMCOMPETICAO
        End Get
        Set(ByVal Value As String)
            M_NOMCOMPETICAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMCTRACESSO() As String
        Get
            Return M_NOMCTRACESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRACESSO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DSCLOCALCOMPETICAO() As String
        Get
            Return M_DSCLOCALCOMPETICAO
        End Get
        Set(ByVal Value As String)
            M_DSCLOCALCOMPETICAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMCTRPROCESSO() As String
        Get
            Return M_NOMCTRPROCESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRPROCESSO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATINICIO() As Date
        Get
            Return M_DATINICIO
        End Get
        Set(ByVal Value As Date)
            M_DATINICIO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATFIM() As Date
        Get
            Return M_DATFIM
        End Get
        Set(ByVal Value As Date)
            M_DATFIM = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATEFETIVACAO() As Date
        Get
            Return M_DATEFETIVACAO
        End Get
        Set(ByVal Value As Date)
            M_DATEFETIVACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    ''' <summary>
    ''' Clears the object for a new record. The strings become String.Empty, which Submit writes as
    ''' NULL, and the status becomes Add, so the next Submit inserts it.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODCONVOCACAOFEDERACAO = Nothing
        M_CODSELECAO = Nothing
        M_DATCTRINCLUSAO = Nothing
        M_NOMCOMPETICAO = String.Empty
        M_NOMCTRACESSO = String.Empty
        M_DSCLOCALCOMPETICAO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        M_DATINICIO = Nothing
        M_DATFIM = Nothing
        M_DATEFETIVACAO = Nothing
        iStatus = MConfig.enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Submit then deletes the row matching PKCODCONVOCACAOFEDERACAO, so the key must hold the
    ''' stored row's value.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub

End Class
