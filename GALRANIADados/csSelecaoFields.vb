''' <summary>
''' Holds the column values of one SELECAO row together with a Status that decides what
''' csSelecao.Submit does with it. LimpaVar blanks the fields and sets Status to Add. Each property
''' setter moves Status from NoChange to Edit but leaves Add and Delete as they are, and
''' DeleteRecord marks the object Delete. csSelecao.AtualizaCampos sets Status to NoChange after
''' loading, and Submit resets it to NoChange after writing.
''' </summary>
Public Class csSelecaoFields

    ''' <summary>
    ''' Changed only through the Status property, LimpaVar, DeleteRecord and the setters'
    ''' NoChange-to-Edit rule.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus

    ''' <summary>
    ''' Backing fields for the SELECAO columns; an empty string, Date.MinValue or 0 here is written
    ''' to the database as NULL.
    ''' </summary>
    Private M_CODSELECAO As Integer
    Private M_NOMSELECAO As String
    Private M_DATCTRINCLUSAO As Date
    Private M_INDMASCULINOFEMININO As Boolean
    Private M_CODCATEGORIACOMPETICAO As Integer
    Private M_NOMCTRACESSO As String
    Private M_NOMCTRPROCESSO As String
    Private M_VLRRITA As Integer
    Private M_CODFEDERACAO As Integer

    Public Property Status() As MConfig.enumDBStatus
        Get
            Status = iStatus
        End Get
        Set(ByVal value As MConfig.enumDBStatus)
            iStatus = value
        End Set
    End Property

    Public Property PKCODSELECAO() As Integer
        Get
            PKCODSELECAO = M_CODSELECAO
        End Get
        Set(ByVal value As Integer)
            M_CODSELECAO = value
            ' Only NoChange is promoted to Edit. An Add stays Add so a new row is still inserted,
            ' and a Delete is not undone by a later assignment. Assigning a value equal to the
            ' current one still counts as an edit.
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMSELECAO() As String
        Get
            NOMSELECAO = M_NOMSELECAO
        End Get
        Set(ByVal value As String)
            M_NOMSELECAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATCTRINCLUSAO() As Date
        Get
            DATCTRINCLUSAO = M_DATCTRINCLUSAO
        End Get
        Set(ByVal value As Date)
            M_DATCTRINCLUSAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property INDMASCULINOFEMININO() As Boolean
        Get
            INDMASCULINOFEMININO = M_INDMASCULINOFEMININO
        End Get
        Set(ByVal value As Boolean)
            M_INDMASCULINOFEMININO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODCATEGORIACOMPETICAO() As Integer
        Get
            CODCATEGORIACOMPETICAO = M_CODCATEGORIACOMPETICAO
        End Get
        Set(ByVal value As Integer)
            M_CODCATEGORIACOMPETICAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMCTRACESSO() As String
        Get
            NOMCTRACESSO = M_NOMCTRACESSO
        End Get
        Set(ByVal value As String)
            M_NOMCTRACESSO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMCTRPROCESSO() As String
        Get
            NOMCTRPROCESSO = M_NOMCTRPROCESSO
        End Get
        Set(ByVal value As String)
            M_NOMCTRPROCESSO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property VLRRITA() As Integer
        Get
            VLRRITA = M_VLRRITA
        End Get
        Set(ByVal value As Integer)
            M_VLRRITA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODFEDERACAO() As Integer
        Get
            CODFEDERACAO = M_CODFEDERACAO
        End Get
        Set(ByVal value As Integer)
            M_CODFEDERACAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    ''' <summary>
    ''' Writes the backing fields directly, so the reset does not go through the setters. It then
    ''' sets Status to Add, so the object is treated as a new row until its status changes.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODSELECAO = 0
        M_NOMSELECAO = String.Empty
        M_DATCTRINCLUSAO = Date.MinValue
        M_INDMASCULINOFEMININO = False
        M_CODCATEGORIACOMPETICAO = 0
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        M_VLRRITA = 0
        M_CODFEDERACAO = 0
        iStatus = MConfig.enumDBStatus.Add

    End Sub

    ''' <summary>
    ''' Only the status changes here; the row is removed when Submit runs, using the PKCODSELECAO
    ''' current at that moment.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub
End Class
