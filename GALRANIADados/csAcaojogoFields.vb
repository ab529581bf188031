' Holds one record's column values in memory and tracks what should happen to the record through a
' status flag. Each property setter stores its value and, when the status is NoChange, moves it to
' Edit; other statuses are left as they are. LimpaVar resets every value and marks the object as
' Add, and DeleteRecord marks it as Delete. Callers read Status afterwards to choose between
' insert, update, delete or nothing, and setting Status directly overrides any automatic change.
Imports System.Data.SQLite
Public Class csAcaojogoFields
    ''' <summary>
    ''' Starts at the enum's default value until Status, LimpaVar or DeleteRecord assigns it, so a
    ''' new object is not set to NoChange automatically.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus
    Private M_CODACAOJOGO As Integer
    Private M_CODFUNDAMENTO As Integer
    Private M_CODJOGO As Integer
    Private M_NUMETAPA As Integer
    Private M_DATCTRINCLUSAO As DateTime
    Private M_NOMCTRACESSO As String
    Private M_NOMCTRPROCESSO As String
    Private M_NUMSEQUENCIA As Integer
    Private M_CODPROFISSIONALFILIADO As Integer
    Private M_QTDTEMPOJOGO As Integer
    Private M_CODATLETA As Integer
    Private M_DATTEMPOCORRIDO As DateTime
    Private M_QTDTEMPOSINCRONIA As Integer
    Private M_CODVIDEOJOGO As Integer
    Private M_CODATLETASAQUE As Integer
    Private M_QTDPLACAREQUIPEA As Integer
    Private M_QTDPLACAREQUIPEB As Integer
    Private M_CODTIME As Integer
    Private M_DSCMOTIVO As String

    ''' <summary>
    ''' Leaves every field at its type default, so the String fields stay Nothing here, unlike after
    ''' LimpaVar.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' The setter has no checks, so assigning NoChange after loading values clears the Edit mark
    ''' that the property setters raised.
    ''' </summary>
    Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal Value As MConfig.enumDBStatus)
            iStatus = Value
        End Set
    End Property

    ''' <summary>
    ''' Like every setter below, this one does not compare old and new values, so assigning the
    ''' current value again still turns NoChange into Edit.
    ''' </summary>
    Public Property PKCODACAOJOGO() As Integer
        Get
            Return M_CODACAOJOGO
        End Get
        Set(ByVal Value As Integer)
            M_CODACAOJOGO = Value
            ' Only NoChange is promoted. Example: a record loaded with NoChange that gets CODJOGO
            ' = 5 becomes Edit; after LimpaVar (Add) or DeleteRecord (Delete), setting CODTIME = 3
            ' keeps Add or Delete.
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODFUNDAMENTO() As Integer
        Get
            Return M_CODFUNDAMENTO
        End Get
        Set(ByVal Value As Integer)
            M_CODFUNDAMENTO = Value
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

    Public Property NUMETAPA() As Integer
        Get
            Return M_NUMETAPA
        End Get
        Set(ByVal Value As Integer)
            M_NUMETAPA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    ''' <summary>
    ''' A DateTime cannot be Nothing, so a cleared or unset value reads as DateTime.MinValue rather
    ''' than as an empty value.
    ''' </summary>
    Public Property DATCTRINCLUSAO() As DateTime
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As DateTime)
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

    Public Property NUMSEQUENCIA() As Integer
        Get
            Return M_NUMSEQUENCIA
        End Get
        Set(ByVal Value As Integer)
            M_NUMSEQUENCIA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODPROFISSIONALFILIADO() As Integer
        Get
            Return M_CODPROFISSIONALFILIADO
        End Get
        Set(ByVal Value As Integer)
            M_CODPROFISSIONALFILIADO = Value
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

    Public Property CODATLETA() As Integer
        Get
            Return M_CODATLETA
        End Get
        Set(ByVal Value As Integer)
            M_CODATLETA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    ''' <summary>
    ''' Like DATCTRINCLUSAO, this reads as DateTime.MinValue until it is assigned.
    ''' </summary>
    Public Property DATTEMPOCORRIDO() As DateTime
        Get
            Return M_DATTEMPOCORRIDO
        End Get
        Set(ByVal Value As DateTime)
            M_DATTEMPOCORRIDO = Value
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

    Public Property CODVIDEOJOGO() As Integer
        Get
            Return M_CODVIDEOJOGO
        End Get
        Set(ByVal Value As Integer)
            M_CODVIDEOJOGO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODATLETASAQUE() As Integer
        Get
            Return M_CODATLETASAQUE
        End Get
        Set(ByVal Value As Integer)
            M_CODATLETASAQUE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property QTDPLACAREQUIPEA() As Integer
        Get
            Return M_QTDPLACAREQUIPEA
        End Get
        Set(ByVal Value As Integer)
            M_QTDPLACAREQUIPEA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property QTDPLACAREQUIPEB() As Integer
        Get
            Return M_QTDPLACAREQUIPEB
        End Get
        Set(ByVal Value As Integer)
            M_QTDPLACAREQUIPEB = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODTIME() As Integer
        Get
            Return M_CODTIME
        End Get
        Set(ByVal Value As Integer)
            M_CODTIME = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DSCMOTIVO() As String
        Get
            Return M_DSCMOTIVO
        End Get
        Set(ByVal Value As String)
            M_DSCMOTIVO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    ''' <summary>
    ''' Writes the fields directly and not through the properties, so clearing does not go through
    ''' the NoChange-to-Edit rule. The final status is always Add, whatever it was before.
    ''' </summary>
    Public Sub LimpaVar()
        ' Assigning Nothing to an Integer field stores 0.
        M_CODACAOJOGO = Nothing
        M_CODFUNDAMENTO = Nothing
        M_CODJOGO = Nothing
        M_NUMETAPA = Nothing
        ' Assigning Nothing to a DateTime field stores DateTime.MinValue.
        M_DATCTRINCLUSAO = Nothing
        ' The text fields become String.Empty instead of Nothing, so after this call they differ
        ' from a newly constructed object.
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        M_NUMSEQUENCIA = Nothing
        M_CODPROFISSIONALFILIADO = Nothing
        M_QTDTEMPOJOGO = Nothing
        M_CODATLETA = Nothing
        M_DATTEMPOCORRIDO = Nothing
        M_QTDTEMPOSINCRONIA = Nothing
        M_CODVIDEOJOGO = Nothing
        M_CODATLETASAQUE = Nothing
        M_QTDPLACAREQUIPEA = Nothing
        M_QTDPLACAREQUIPEB = Nothing
        M_CODTIME = Nothing
        M_DSCMOTIVO = String.Empty
        ' This runs last, so a cleared object is treated as a new record even if it held a loaded
        ' one before.
        iStatus = MConfig.enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Changes only the status. The field values stay as they are, and later property sets keep
    ''' Delete because only NoChange is promoted to Edit.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub

End Class
