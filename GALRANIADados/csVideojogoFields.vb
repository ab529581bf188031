''' <summary>
''' Holds one video_jogo row in memory and records in Status what Submit must do with it. Each
''' property setter promotes NoChange to Edit but leaves Add and Delete alone. A record loaded as
''' NoChange therefore becomes Edit on its first change, while new or deleted records keep their
''' state. A freshly constructed instance starts at NoChange (enum value 0), so setting a field
''' makes it Edit, not Add; call LimpaVar first when the record is meant for INSERT.
''' </summary>
Public Class csVideojogoFields
    Private iStatus As MConfig.enumDBStatus
    Private M_CODVIDEOJOGO As Integer
    Private M_DSCCAMINHOVIDEO As String
    Private M_DATCTRINCLUSAO As Date
    Private M_NOMCTRACESSO As String
    Private M_NOMCTRPROCESSO As String
    Private M_QTDTEMPOSINCRONIA As Integer
    Private M_CODJOGO As Integer
    Private M_QTDTEMPOJOGO As Integer
    Private M_NUMETAPA As Integer
    Private M_DATTEMPOCORRIDO As Date

    ''' <summary>
    ''' A plain setter with no transition rules, which lets AtualizaCampos and Submit force NoChange
    ''' directly.
    ''' </summary>
    Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal value As MConfig.enumDBStatus)
            iStatus = value
        End Set
    End Property

    Public Property PKCODVIDEOJOGO() As Integer
        Get
            Return M_CODVIDEOJOGO
        End Get

        Set(ByVal Value As Integer)
            M_CODVIDEOJOGO = Value
            ' Only NoChange changes: after DeleteRecord, assigning a field still leaves Delete,
            ' and new records stay Add.
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property DSCCAMINHOVIDEO() As String
        Get
            Return M_DSCCAMINHOVIDEO
        End Get

        Set(ByVal Value As String)
            M_DSCCAMINHOVIDEO = Value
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
    Public Property NOMCTRACESSO() As String
        Get
            Return M_NOMCTRACESSO
        End Get

        Set(ByVal Value As String)
            M_NOMCTRACESSO = Value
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
    Public Property QTDTEMPOSINCRONIA() As Integer
        Get
            Return M_QTDTEMPOSINCRONIA
        End Get

        Set(ByVal Value As Integer)
            M_QTDTEMPOSINCRONIA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property CODJOGO() As Integer
        Get
            Return M_CODJOGO
        End Get

        Set(ByVal Value As Integer)
            M_CODJOGO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property QTDTEMPOJOGO() As Integer
        Get
            Return M_QTDTEMPOJOGO
        End Get

        Set(ByVal Value As Integer)
            M_QTDTEMPOJOGO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property NUMETAPA() As Integer
        Get
            Return M_NUMETAPA
        End Get

        Set(ByVal Value As Integer)
            M_NUMETAPA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property DATTEMPOCORRIDO() As Date
        Get
            Return M_DATTEMPOCORRIDO
        End Get

        Set(ByVal Value As Date)
            M_DATTEMPOCORRIDO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Sub LimpaVar()
        ' Writes the backing fields directly, so clearing them does not trigger the setters' Edit
        ' promotion.
        M_CODVIDEOJOGO = 0
        M_DSCCAMINHOVIDEO = String.Empty
        M_DATCTRINCLUSAO = Nothing
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        M_QTDTEMPOSINCRONIA = 0
        M_CODJOGO = 0
        M_QTDTEMPOJOGO = 0
        M_NUMETAPA = 0
        M_DATTEMPOCORRIDO = Nothing
        ' Marks the cleared record as new. A loader that reuses this must set NoChange afterwards,
        ' as AtualizaCampos does.
        iStatus = MConfig.enumDBStatus.Add
    End Sub

    Public Sub DeleteRecord()
        ' Submit then binds only PKCODVIDEOJOGO, so the key must already be set.
        iStatus = MConfig.enumDBStatus.Delete
    End Sub

End Class
