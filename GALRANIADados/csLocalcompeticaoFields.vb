''' <summary>
''' Holds one venue row in memory together with its pending change in Status. Values are read and
''' written through the properties below, and Status records whether the row is new, edited or
''' marked for deletion.
''' </summary>
Public Class csLocalcompeticaoFields
#Region " Variaveis locais "
    ''' <summary>
    ''' Shared state: every setter reads it, and Status, LimpaVar and DeleteRecord write it. On a
    ''' new instance it holds the enum's zero-valued member until something assigns it. So the
    ''' setters promote to Edit only if that default is NoChange.
    ''' </summary>
    Private iStatus          As MConfig.enumDBStatus
    ''' <summary>
    ''' Backing field for PKCODLOCALCOMPETICAO. It is the one field whose property name adds a PK
    ''' prefix. LimpaVar resets it to 0.
    ''' </summary>
    Private M_CODLOCALCOMPETICAO As Integer
    Private M_CODFEDERACAO As Integer
    Private M_CODFILIADO     As Integer
    ''' <summary>
    ''' Until LimpaVar runs, this and the other String fields are Nothing, not String.Empty. A fresh
    ''' instance's string getters therefore return Nothing, and after LimpaVar they return an empty
    ''' string.
    ''' </summary>
    Private M_NOMCLUBE       As String
    Private M_NOMLOCALCOMPETICAO       As String
    ''' <summary>
    ''' Boolean indicators are False both after construction and after LimpaVar. An unset flag
    ''' cannot be told apart from one explicitly set to False.
    ''' </summary>
    Private M_INDPLACARELETRONICO       As Boolean
    Private M_INDPLACAR24       As Boolean
    ''' <summary>
    ''' Holds Date.MinValue both before any assignment and after LimpaVar. Code that needs to detect
    ''' a missing inclusion date has to compare against Date.MinValue.
    ''' </summary>
    Private M_DATCTRINCLUSAO       As Date
    Private M_DSCACESSOINTERNET       As String
    Private M_NOMCTRACESSO       As String
    Private M_DSCILUMINACAO       As String
    Private M_NOMCTRPROCESSO       As String
    Private M_DSCDIMENSAOQUADRA       As String
    Private M_DSCMARCACAOQUADRA       As String
    Private M_DSCTIPOPISO       As String
    Private M_DSCTIPOTABELA       As String
    Private M_DSCLAUDOBOMBEIRO       As String
    Private M_DSCDISPONIBILIDADE       As String
    Private M_DSCESTACIONAMENTO       As String
    ''' <summary>
    ''' Same default behaviour as the other Boolean flags: False until assigned.
    ''' </summary>
    Private M_INDVESTIARIOVISITANTE       As Boolean
    Private M_INDVESTIARIOOFICIAL       As Boolean
    Private M_DSCENDERECO       As String
    Private M_NOMCIDADE       As String
    Private M_DSCCOMPLEMENTO       As String
    ''' <summary>
    ''' SGLUF and CODCEP are plain strings with no length or format check. Any value, including
    ''' Nothing, is stored exactly as given.
    ''' </summary>
    Private M_SGLUF       As String
    Private M_CODCEP       As String
    Private M_DSCTIPOINSTALACAO       As String
    Private M_DSCTIPOACOMODACAO       As String
    Private M_DSCCAPACIDADEPUBLICO       As String
    Private M_DSCTEXTOPADRAOATA       As String
#End Region

#Region " Properties "

    ''' <summary>
    ''' This setter writes the value directly and skips the Edit promotion that the field setters
    ''' use. Callers can set any state here, including back to NoChange.
    ''' </summary>
    Public Property Status() As MConfig.enumDBStatus
        Get
            ' Returns the raw state with nothing derived. The value reflects the last of these: a
            ' direct assignment, LimpaVar, DeleteRecord, or a setter's NoChange-to-Edit promotion.
            Return iStatus
        End Get
        Set(ByVal Value As MConfig.enumDBStatus)
            ' Example: a caller sets Status = NoChange, then NOMCLUBE = "X", and the record
            ' becomes Edit. Setting Status = NoChange again afterwards drops that pending change
            ' without restoring the old club name.
            iStatus = Value
        End Set
    End Property

    ''' <summary>
    ''' The key is treated like any other field. Assigning it on a NoChange record marks the record
    ''' Edit, the same as changing a descriptive value.
    ''' </summary>
    Public Property PKCODLOCALCOMPETICAO() As Integer
        Get
            ' Getters only return the stored value. Reading a property never changes Status, so
            ' inspecting a record cannot mark it as edited.
            Return M_CODLOCALCOMPETICAO
        End Get
        Set(ByVal Value As Integer)
            ' The value is stored before the status check, so the assignment takes effect whatever
            ' the status. A record in Delete takes the new key but stays in Delete.
            M_CODLOCALCOMPETICAO = Value
            ' Every setter in this class follows the same rule: only NoChange is promoted to Edit.
            ' A record in Add or Delete keeps that status. So filling in a new record keeps it
            ' new, and changing a record marked for deletion does not turn it into an update.
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property CODFEDERACAO() As Integer
        Get
            Return M_CODFEDERACAO
        End Get
        Set(ByVal Value As Integer)
            M_CODFEDERACAO = Value
            ' The new value is not compared with the current one. With Status NoChange and
            ' CODFEDERACAO already 5, assigning 5 again still moves the record to Edit.
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property CODFILIADO() As Integer
        Get
            Return M_CODFILIADO
        End Get
        Set(ByVal Value As Integer)
            M_CODFILIADO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property NOMCLUBE() As String
        Get
            Return M_NOMCLUBE
        End Get
        Set(ByVal Value As String)
            ' Nothing is accepted and stored as is, and the record is still promoted. A later
            ' getter call then returns Nothing rather than an empty string.
            M_NOMCLUBE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property NOMLOCALCOMPETICAO() As String
        Get
            Return M_NOMLOCALCOMPETICAO
        End Get
        Set(ByVal Value As String)
            M_NOMLOCALCOMPETICAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property INDPLACARELETRONICO() As Boolean
        Get
            Return M_INDPLACARELETRONICO
        End Get
        Set(ByVal Value As Boolean)
            M_INDPLACARELETRONICO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property INDPLACAR24() As Boolean
        Get
            Return M_INDPLACAR24
        End Get
        Set(ByVal Value As Boolean)
            M_INDPLACAR24 = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property DATCTRINCLUSAO() As Date
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As Date)
            ' Assigning Date.MinValue counts as a change like any other value. Clearing the date
            ' by hand on a NoChange record therefore marks it Edit.
            M_DATCTRINCLUSAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property DSCACESSOINTERNET() As String
        Get
            Return M_DSCACESSOINTERNET
        End Get
        Set(ByVal Value As String)
            M_DSCACESSOINTERNET = Value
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
    Public Property DSCILUMINACAO() As String
        Get
            Return M_DSCILUMINACAO
        End Get
        Set(ByVal Value As String)
            M_DSCILUMINACAO = Value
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
    Public Property DSCDIMENSAOQUADRA() As String
        Get
            Return M_DSCDIMENSAOQUADRA
        End Get
        Set(ByVal Value As String)
            M_DSCDIMENSAOQUADRA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property DSCMARCACAOQUADRA() As String
        Get
            Return M_DSCMARCACAOQUADRA
        End Get
        Set(ByVal Value As String)
            M_DSCMARCACAOQUADRA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property DSCTIPOPISO() As String
        Get
            Return M_DSCTIPOPISO
        End Get
        Set(ByVal Value As String)
            M_DSCTIPOPISO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property DSCTIPOTABELA() As String
        Get
            Return M_DSCTIPOTABELA
        End Get
        Set(ByVal Value As String)
            M_DSCTIPOTABELA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property DSCLAUDOBOMBEIRO() As String
        Get
            Return M_DSCLAUDOBOMBEIRO
        End Get
        Set(ByVal Value As String)
            M_DSCLAUDOBOMBEIRO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property DSCDISPONIBILIDADE() As String
        Get
            Return M_DSCDISPONIBILIDADE
        End Get
        Set(ByVal Value As String)
            M_DSCDISPONIBILIDADE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property DSCESTACIONAMENTO() As String
        Get
            Return M_DSCESTACIONAMENTO
        End Get
        Set(ByVal Value As String)
            M_DSCESTACIONAMENTO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property INDVESTIARIOVISITANTE() As Boolean
        Get
            Return M_INDVESTIARIOVISITANTE
        End Get
        Set(ByVal Value As Boolean)
            M_INDVESTIARIOVISITANTE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property INDVESTIARIOOFICIAL() As Boolean
        Get
            Return M_INDVESTIARIOOFICIAL
        End Get
        Set(ByVal Value As Boolean)
            M_INDVESTIARIOOFICIAL = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property DSCENDERECO() As String
        Get
            Return M_DSCENDERECO
        End Get
        Set(ByVal Value As String)
            M_DSCENDERECO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property NOMCIDADE() As String
        Get
            Return M_NOMCIDADE
        End Get
        Set(ByVal Value As String)
            M_NOMCIDADE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property DSCCOMPLEMENTO() As String
        Get
            Return M_DSCCOMPLEMENTO
        End Get
        Set(ByVal Value As String)
            M_DSCCOMPLEMENTO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property SGLUF() As String
        Get
            Return M_SGLUF
        End Get
        Set(ByVal Value As String)
            M_SGLUF = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property CODCEP() As String
        Get
            Return M_CODCEP
        End Get
        Set(ByVal Value As String)
            M_CODCEP = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property DSCTIPOINSTALACAO() As String
        Get
            Return M_DSCTIPOINSTALACAO
        End Get
        Set(ByVal Value As String)
            M_DSCTIPOINSTALACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property DSCTIPOACOMODACAO() As String
        Get
            Return M_DSCTIPOACOMODACAO
        End Get
        Set(ByVal Value As String)
            M_DSCTIPOACOMODACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property DSCCAPACIDADEPUBLICO() As String
        Get
            Return M_DSCCAPACIDADEPUBLICO
        End Get
        Set(ByVal Value As String)
            M_DSCCAPACIDADEPUBLICO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property DSCTEXTOPADRAOATA() As String
        Get
            Return M_DSCTEXTOPADRAOATA
        End Get
        Set(ByVal Value As String)
            M_DSCTEXTOPADRAOATA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

#End Region

#Region " Limpa Variaveis "
    ''' <summary>
    ''' Resets the record so it describes a new row. Fields are written directly rather than through
    ''' the properties, so the per-field Edit promotion never runs; the status is set once at the
    ''' end.
    ''' </summary>
    Public Sub LimpaVar()
        ' For value-type fields, Nothing gives the type's default: 0 for Integer, False for
        ' Boolean and Date.MinValue for Date. String fields get String.Empty instead of Nothing.
        M_CODLOCALCOMPETICAO = Nothing
        ' Each reset value is what the matching getter returns afterwards. For example,
        ' CODFEDERACAO reads 0 here, not Nothing, because the field is an Integer.
        M_CODFEDERACAO = Nothing
        M_CODFILIADO = Nothing
        ' String.Empty is used here. After LimpaVar, NOMCLUBE returns an empty string, where a
        ' never-cleared instance returns Nothing.
        M_NOMCLUBE = String.Empty
        M_NOMLOCALCOMPETICAO = String.Empty
        ' Nothing converts to False, which is the same value a never-set flag already has.
        M_INDPLACARELETRONICO = Nothing
        M_INDPLACAR24 = Nothing
        ' Nothing converts to Date.MinValue, midnight on 1 January of year 1. That is the same
        ' value AtualizaCampos-style loaders use for a NULL date.
        M_DATCTRINCLUSAO = Nothing
        M_DSCACESSOINTERNET = String.Empty
        M_NOMCTRACESSO = String.Empty
        M_DSCILUMINACAO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        M_DSCDIMENSAOQUADRA = String.Empty
        M_DSCMARCACAOQUADRA = String.Empty
        M_DSCTIPOPISO = String.Empty
        M_DSCTIPOTABELA = String.Empty
        M_DSCLAUDOBOMBEIRO = String.Empty
        M_DSCDISPONIBILIDADE = String.Empty
        M_DSCESTACIONAMENTO = String.Empty
        ' Both locker-room flags go back to False, matching their state on a new instance.
        M_INDVESTIARIOVISITANTE = Nothing
        M_INDVESTIARIOOFICIAL = Nothing
        M_DSCENDERECO = String.Empty
        M_NOMCIDADE = String.Empty
        M_DSCCOMPLEMENTO = String.Empty
        M_SGLUF = String.Empty
        ' Cleared to an empty string like the other address parts, so an unfilled record has no
        ' postal code text rather than Nothing.
        M_CODCEP = String.Empty
        M_DSCTIPOINSTALACAO = String.Empty
        M_DSCTIPOACOMODACAO = String.Empty
        M_DSCCAPACIDADEPUBLICO = String.Empty
        ' This is the last reset. A field added to the class must also be reset in this list;
        ' otherwise a reused record keeps that field's old value while being marked Add.
        M_DSCTEXTOPADRAOATA = String.Empty

        ' After clearing, the record counts as new. Setter calls made afterwards keep it in Add,
        ' because they only promote NoChange.
        iStatus = MConfig.enumDBStatus.Add
    End Sub


#End Region

    ''' <summary>
    ''' Only changes Status and does not touch any stored data. The setters never undo this mark;
    ''' only assigning Status or calling LimpaVar does.
    ''' </summary>
    Public Sub DeleteRecord()
        ' Applies from any state. A record in Add becomes Delete with its values kept, and later
        ' setter calls will not move it back to Add or Edit.
        iStatus = MConfig.enumDBStatus.Delete
    End Sub



End Class
