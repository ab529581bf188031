''' <summary>
''' Carries one record's values behind properties, plus a status saying what is pending for it.
''' Every property setter except Status writes its field and, only when the status is NoChange,
''' moves it to Edit. LimpaVar clears the fields to defaults and sets Add, while DeleteRecord sets
''' Delete without clearing anything, so whichever of the two ran last decides the status.
''' </summary>
Public Class csPerfilUsuarioFields
    ''' <summary>
    ''' Starts at the enum's default member until assigned; the setters compare it only against
    ''' NoChange.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus
    Private M_CODPERFILUSUARIO As Integer
    Private M_DATULTIMAALTERACAOSENHA As Date
    Private M_NOMPERFILUSUARIO As String
    Private M_INDATIVO As Boolean
    Private M_INDBLOQUEIO As Boolean
    Private M_DSCMOTIVOBLOQUEIO As String
    Private M_DATBLOQUEIO As Date
    Private M_DATTERMINOBLOQUEIO As Date
    Private M_DATCTRINCLUSAO As Date
    Private M_NOMCTRACESSO As String
    Private M_NOMCTRPROCESSO As String

    ''' <summary>
    ''' Direct assignment bypasses the NoChange-to-Edit rule, so it can put the record back to
    ''' NoChange or into any other state.
    ''' </summary>
    Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal value As MConfig.enumDBStatus)
            iStatus = value
        End Set
    End Property

    Public Property PKCODPERFILUSUARIO() As Integer
        Get
            Return M_CODPERFILUSUARIO
        End Get
        Set(ByVal value As Integer)
            M_CODPERFILUSUARIO = value
            ' Edit is recorded even when the key is set to the value it already had; for example,
            ' a NoChange record with PKCODPERFILUSUARIO 4 becomes Edit after assigning 4 again.
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATULTIMAALTERACAOSENHA() As Date
        Get
            Return M_DATULTIMAALTERACAOSENHA
        End Get
        Set(ByVal value As Date)
            M_DATULTIMAALTERACAOSENHA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMPERFILUSUARIO() As String
        Get
            Return M_NOMPERFILUSUARIO
        End Get
        Set(ByVal value As String)
            M_NOMPERFILUSUARIO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property INDATIVO() As Boolean
        Get
            Return M_INDATIVO
        End Get
        Set(ByVal value As Boolean)
            M_INDATIVO = value
            ' Setting INDATIVO = False on a NoChange record still marks it Edit, since Boolean
            ' values are not compared either.
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property INDBLOQUEIO() As Boolean
        Get
            Return M_INDBLOQUEIO
        End Get
        Set(ByVal value As Boolean)
            M_INDBLOQUEIO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DSCMOTIVOBLOQUEIO() As String
        Get
            Return M_DSCMOTIVOBLOQUEIO
        End Get
        Set(ByVal value As String)
            M_DSCMOTIVOBLOQUEIO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATBLOQUEIO() As Date
        Get
            Return M_DATBLOQUEIO
        End Get
        Set(ByVal value As Date)
            M_DATBLOQUEIO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATTERMINOBLOQUEIO() As Date
        Get
            Return M_DATTERMINOBLOQUEIO
        End Get
        Set(ByVal value As Date)
            M_DATTERMINOBLOQUEIO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATCTRINCLUSAO() As Date
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(ByVal value As Date)
            M_DATCTRINCLUSAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMCTRACESSO() As String
        Get
            Return M_NOMCTRACESSO
        End Get
        Set(ByVal value As String)
            M_NOMCTRACESSO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMCTRPROCESSO() As String
        Get
            Return M_NOMCTRPROCESSO
        End Get
        Set(ByVal value As String)
            M_NOMCTRPROCESSO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Sub LimpaVar()
        M_CODPERFILUSUARIO = Nothing
        ' Through Nothing, the Date fields become Date.MinValue and the Integer key becomes 0.
        M_DATULTIMAALTERACAOSENHA = Nothing
        ' String fields get an empty string, so readers see "" rather than Nothing after a reset.
        M_NOMPERFILUSUARIO = ""
        ' Nothing on a Boolean is False, so after a reset INDATIVO and INDBLOQUEIO both read
        ' False.
        M_INDATIVO = Nothing
        M_INDBLOQUEIO = Nothing
        M_DSCMOTIVOBLOQUEIO = ""
        M_DATBLOQUEIO = Nothing
        M_DATTERMINOBLOQUEIO = Nothing
        M_DATCTRINCLUSAO = Nothing
        M_NOMCTRACESSO = ""
        M_NOMCTRPROCESSO = ""
        ' This is set after all fields and unconditionally, so even a record marked Delete becomes
        ' Add once cleared.
        iStatus = MConfig.enumDBStatus.Add
    End Sub

    Public Sub DeleteRecord()
        ' Leaves every field as it is, and a later setter does not undo Delete, because only
        ' NoChange is promoted.
        iStatus = MConfig.enumDBStatus.Delete
    End Sub


End Class
