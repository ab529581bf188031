''' <summary>
''' Holds one PERMISSAO_ACESSO row in memory together with a status that tells
''' csPermissaoAcesso.Submit what to do with it. Every property setter flags the object as Edit when
''' it was NoChange, LimpaVar resets all values and marks it Add, and DeleteRecord marks it Delete.
''' Because a setter never overrides Add or Delete, the loader and Submit can assign values after
''' choosing a status and then set NoChange explicitly to mark the object as matching the database.
''' </summary>
Public Class csPermissaoAcessoFields

    ''' <summary>
    ''' Drives Submit: NoChange is skipped, Add inserts, Edit updates and Delete removes.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus

    Private M_CODPERMISSAOACESSO As Integer
    ''' <summary>
    ''' Dates left as Nothing equal Date.MinValue, which Submit writes as NULL and the loader uses
    ''' for NULL.
    ''' </summary>
    Private M_DATULTIMOACESSO As Date
    Private M_CODUSUARIO As Integer
    Private M_CODROTINASISTEMA As Integer
    Private M_INDINCLUSAO As Boolean
    Private M_INDALTERACAO As Boolean
    Private M_INDEXCLUSAO As Boolean
    Private M_INDPERMISSAOPERFIL As Boolean
    Private M_DATCTRINCLUSAO As Date
    ''' <summary>
    ''' Strings are Nothing until LimpaVar sets them to String.Empty; both compare equal to
    ''' String.Empty in Submit, so both are saved as NULL.
    ''' </summary>
    Private M_NOMCTRACESSO As String
    Private M_NOMCTRPROCESSO As String

    Public Property Status As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal Value As MConfig.enumDBStatus)
            iStatus = Value
        End Set
    End Property

    ''' <summary>
    ''' Changing the key also counts as an edit, so an update built afterwards targets the row with
    ''' the new key.
    ''' </summary>
    Public Property PKCODPERMISSAOACESSO() As Integer
        Get
            Return M_CODPERMISSAOACESSO
        End Get
        Set(ByVal Value As Integer)
            M_CODPERMISSAOACESSO = Value
            ' Every setter follows the same rule: only NoChange moves to Edit, while Add and
            ' Delete are kept, so editing a new or deleted record does not change the action
            ' Submit will take.
            If (iStatus = MConfig.enumDBStatus.NoChange) Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property


    Public Property DATULTIMOACESSO() As Date
        Get
            Return M_DATULTIMOACESSO
        End Get
        Set(ByVal Value As Date)
            M_DATULTIMOACESSO = Value
            If (iStatus = MConfig.enumDBStatus.NoChange) Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODUSUARIO() As Integer
        Get
            Return M_CODUSUARIO
        End Get
        Set(ByVal Value As Integer)
            M_CODUSUARIO = Value
            If (iStatus = MConfig.enumDBStatus.NoChange) Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODROTINASISTEMA() As Integer
        Get
            Return M_CODROTINASISTEMA
        End Get
        Set(ByVal Value As Integer)
            M_CODROTINASISTEMA = Value
            If (iStatus = MConfig.enumDBStatus.NoChange) Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property INDINCLUSAO() As Boolean
        Get
            Return M_INDINCLUSAO
        End Get
        Set(ByVal Value As Boolean)
            M_INDINCLUSAO = Value
            If (iStatus = MConfig.enumDBStatus.NoChange) Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property INDALTERACAO() As Boolean
        Get
            Return M_INDALTERACAO
        End Get
        Set(ByVal Value As Boolean)
            M_INDALTERACAO = Value
            If (iStatus = MConfig.enumDBStatus.NoChange) Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property INDEXCLUSAO() As Boolean
        Get
            Return M_INDEXCLUSAO
        End Get
        Set(ByVal Value As Boolean)
            M_INDEXCLUSAO = Value
            If (iStatus = MConfig.enumDBStatus.NoChange) Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property INDPERMISSAOPERFIL() As Boolean
        Get
            Return M_INDPERMISSAOPERFIL
        End Get
        Set(ByVal Value As Boolean)
            M_INDPERMISSAOPERFIL = Value
            If (iStatus = MConfig.enumDBStatus.NoChange) Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATCTRINCLUSAO() As Date
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As Date)
            M_DATCTRINCLUSAO = Value
            If (iStatus = MConfig.enumDBStatus.NoChange) Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMCTRACESSO() As String
        Get
            Return M_NOMCTRACESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRACESSO = Value
            If (iStatus = MConfig.enumDBStatus.NoChange) Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMCTRPROCESSO() As String
        Get
            Return M_NOMCTRPROCESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRPROCESSO = Value
            If (iStatus = MConfig.enumDBStatus.NoChange) Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property


    ''' <summary>
    ''' Writes the backing fields directly rather than through the properties, so the reset does not
    ''' trigger the Edit rule before the status is set to Add.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODPERMISSAOACESSO = 0
        M_DATULTIMOACESSO = Nothing
        M_CODUSUARIO = 0
        M_CODROTINASISTEMA = 0
        M_INDINCLUSAO = False
        M_INDALTERACAO = False
        M_INDEXCLUSAO = False
        M_INDPERMISSAOPERFIL = False
        M_DATCTRINCLUSAO = Nothing
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        iStatus = MConfig.enumDBStatus.Add

    End Sub


    ''' <summary>
    ''' Only changes the status; the row is removed when Submit runs, and later property changes
    ''' keep it marked Delete.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub


    Public Sub New()
    End Sub

End Class
