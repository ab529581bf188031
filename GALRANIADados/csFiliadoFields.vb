''' <summary>
''' Holds one record's values in private fields, exposes them through properties, and carries a
''' status that tells a save routine whether to insert, update, delete or skip the record. Every
''' data setter stores its value and moves the status to Edit only when it was NoChange. Add and
''' Delete are left alone, so later edits neither turn an insert into an update nor cancel a
''' deletion. LimpaVar resets every field to an empty default and marks the record Add, and
''' DeleteRecord marks it Delete. Because the setters touch the status, code that fills a record
''' from stored data has to set Status to NoChange after all values are assigned, or the record
''' keeps the status LimpaVar gave it.
''' </summary>
Public Class csFiliadoFields

#Region " Declaracoes de Vari醙eis "

    ''' <summary>
    ''' Decides what a save does with this record. It changes only through the Status setter,
    ''' LimpaVar, DeleteRecord and the NoChange-to-Edit step in each data setter. A newly
    ''' constructed instance holds the enum's default value until one of these runs.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus
    ''' <summary>
    ''' Key value. LimpaVar resets it to 0, so 0 is what an unfilled or newly added record carries
    ''' until a key is assigned.
    ''' </summary>
    Private M_CODFILIADO As Int32
    Private M_NOMRAZAOSOCIAL As String
    Private M_CODCPFCNPJ As String
    Private M_DSCENDERECO As String
    Private M_NUMTELEFONE As String
    Private M_NOMPRESIDENTE As String
    Private M_NOMDIRETORBASQUETE As String
    ''' <summary>
    ''' LimpaVar resets dates to DateTime.MinValue, so callers can test for MinValue to tell a date
    ''' that was never filled.
    ''' </summary>
    Private M_DATFILIACAO As DateTime
    ''' <summary>
    ''' LimpaVar resets flags to False, so an unfilled flag cannot be told apart from an explicit
    ''' False.
    ''' </summary>
    Private M_INDAPROVADO As Boolean
    Private M_DATCTRINCLUSAO As DateTime
    Private M_NOMCTRACESSO As String
    Private M_ENDEMAIL As String
    Private M_ENDSITE As String
    Private M_IMGLOGO As String
    Private M_IMGUNIFORME As String
    Private M_IMGBANDEIRA As String
    Private M_INDATIVO As Boolean
    Private M_NOMFANTASIA As String
    Private M_NOMCIDADE As String
    Private M_DSCCOMPLEMENTO As String
    Private M_SGLUF As String
    ''' <summary>
    ''' Held as Int32, so any leading zeros in a value are not kept. LimpaVar resets it to 0.
    ''' </summary>
    Private M_CODCEP As Int32
    Private M_CODFEDERACAO As Int32
    ''' <summary>
    ''' Kept as text beside the numeric code in the next field. The two are set independently, and
    ''' nothing in this class keeps them in step.
    ''' </summary>
    Private M_dsctipofiliado As String
    Private M_CODTIPOFILIADO As Int32
    Private M_INDCONVIDADO As Boolean
#End Region


#Region " Propriedades "



    ''' <summary>
    ''' Unlike the data properties, setting Status has no side effect. A loader or save routine uses
    ''' it to put a record back to NoChange once its values are in place.
    ''' </summary>
    Public Property Status() As MConfig.enumDBStatus
        Get
            Return Me.iStatus
        End Get
        Set(ByVal Value As MConfig.enumDBStatus)
            Me.iStatus = Value
        End Set
    End Property

    ''' <summary>
    ''' The key setter follows the same dirty-marking rule as the other properties, so assigning a
    ''' key to a record in NoChange makes it Edit.
    ''' </summary>
    Public Property PKCODFILIADO() As Int32
        Get
            Return Me.M_CODFILIADO
        End Get
        Set(ByVal Value As Int32)
            Me.M_CODFILIADO = Value
            ' Only NoChange is promoted. After LimpaVar (Add) a setter leaves Add, so the record
            ' still inserts. After DeleteRecord a setter leaves Delete. A record in NoChange
            ' becomes Edit even when the value assigned equals the one it already held, because
            ' old and new values are never compared.
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMRAZAOSOCIAL() As String
        Get
            Return Me.M_NOMRAZAOSOCIAL
        End Get
        Set(ByVal Value As String)
            Me.M_NOMRAZAOSOCIAL = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property CODCPFCNPJ() As String
        Get
            Return Me.M_CODCPFCNPJ
        End Get
        Set(ByVal Value As String)
            Me.M_CODCPFCNPJ = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property DSCENDERECO() As String
        Get
            Return Me.M_DSCENDERECO
        End Get
        Set(ByVal Value As String)
            Me.M_DSCENDERECO = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NUMTELEFONE() As String
        Get
            Return Me.M_NUMTELEFONE
        End Get
        Set(ByVal Value As String)
            Me.M_NUMTELEFONE = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMPRESIDENTE() As String
        Get
            Return Me.M_NOMPRESIDENTE
        End Get
        Set(ByVal Value As String)
            Me.M_NOMPRESIDENTE = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMDIRETORBASQUETE() As String
        Get
            Return Me.M_NOMDIRETORBASQUETE
        End Get
        Set(ByVal Value As String)
            Me.M_NOMDIRETORBASQUETE = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property DATFILIACAO() As DateTime
        Get
            Return Me.M_DATFILIACAO
        End Get
        Set(ByVal Value As DateTime)
            Me.M_DATFILIACAO = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property INDAPROVADO() As Boolean
        Get
            Return Me.M_INDAPROVADO
        End Get
        Set(ByVal Value As Boolean)
            Me.M_INDAPROVADO = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property DATCTRINCLUSAO() As DateTime
        Get
            Return Me.M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As DateTime)
            Me.M_DATCTRINCLUSAO = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMCTRACESSO() As String
        Get
            Return Me.M_NOMCTRACESSO
        End Get
        Set(ByVal Value As String)
            Me.M_NOMCTRACESSO = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property ENDEMAIL() As String
        Get
            Return Me.M_ENDEMAIL
        End Get
        Set(ByVal Value As String)
            Me.M_ENDEMAIL = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property ENDSITE() As String
        Get
            Return Me.M_ENDSITE
        End Get
        Set(ByVal Value As String)
            Me.M_ENDSITE = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' Declared as String, so what is kept here is text, not image bytes, and the setter stores it
    ''' unchanged.
    ''' </summary>
    Public Property IMGLOGO() As String
        Get
            Return Me.M_IMGLOGO
        End Get
        Set(ByVal Value As String)
            Me.M_IMGLOGO = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property IMGUNIFORME() As String
        Get
            Return Me.M_IMGUNIFORME
        End Get
        Set(ByVal Value As String)
            Me.M_IMGUNIFORME = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property IMGBANDEIRA() As String
        Get
            Return Me.M_IMGBANDEIRA
        End Get
        Set(ByVal Value As String)
            Me.M_IMGBANDEIRA = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property INDATIVO() As Boolean
        Get
            Return Me.M_INDATIVO
        End Get
        Set(ByVal Value As Boolean)
            Me.M_INDATIVO = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMFANTASIA() As String
        Get
            Return Me.M_NOMFANTASIA
        End Get
        Set(ByVal Value As String)
            Me.M_NOMFANTASIA = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMCIDADE() As String
        Get
            Return Me.M_NOMCIDADE
        End Get
        Set(ByVal Value As String)
            Me.M_NOMCIDADE = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property DSCCOMPLEMENTO() As String
        Get
            Return Me.M_DSCCOMPLEMENTO
        End Get
        Set(ByVal Value As String)
            Me.M_DSCCOMPLEMENTO = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property SGLUF() As String
        Get
            Return Me.M_SGLUF
        End Get
        Set(ByVal Value As String)
            Me.M_SGLUF = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property CODCEP() As Int32
        Get
            Return Me.M_CODCEP
        End Get
        Set(ByVal Value As Int32)
            Me.M_CODCEP = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property CODFEDERACAO() As Int32
        Get
            Return Me.M_CODFEDERACAO
        End Get
        Set(ByVal Value As Int32)
            Me.M_CODFEDERACAO = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' Property and field keep this lowercase name. Visual Basic is case-insensitive, so callers
    ''' bind to it whatever casing they write.
    ''' </summary>
    Public Property dsctipofiliado() As String
        Get
            Return Me.M_dsctipofiliado
        End Get
        Set(ByVal Value As String)
            Me.M_dsctipofiliado = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    Public Property CODTIPOFILIADO() As Int32
        Get
            Return Me.M_CODTIPOFILIADO
        End Get
        Set(ByVal Value As Int32)
            Me.M_CODTIPOFILIADO = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property INDCONVIDADO() As Boolean
        Get
            Return Me.M_INDCONVIDADO
        End Get
        Set(ByVal Value As Boolean)
            Me.M_INDCONVIDADO = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

#End Region

#Region " Metodos de Classe "

    ''' <summary>
    ''' Puts the object into the state of a new, empty record: strings become String.Empty rather
    ''' than Nothing, numbers 0, flags False, dates DateTime.MinValue, and the status Add. It writes
    ''' the private fields directly, so the setters' status step never runs and the status is set
    ''' explicitly at the end. Calling it on a loaded record discards its values and key and turns
    ''' it into an insert.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODFILIADO = 0
        M_NOMRAZAOSOCIAL = String.Empty
        M_CODCPFCNPJ = String.Empty
        M_DSCENDERECO = String.Empty
        M_NUMTELEFONE = String.Empty
        M_NOMPRESIDENTE = String.Empty
        M_NOMDIRETORBASQUETE = String.Empty
        M_DATFILIACAO = DateTime.MinValue
        M_INDAPROVADO = False
        M_DATCTRINCLUSAO = DateTime.MinValue
        M_NOMCTRACESSO = String.Empty
        M_ENDEMAIL = String.Empty
        M_ENDSITE = String.Empty
        M_IMGLOGO = String.Empty
        M_IMGUNIFORME = String.Empty
        M_IMGBANDEIRA = String.Empty
        M_INDATIVO = False
        M_NOMFANTASIA = String.Empty
        M_NOMCIDADE = String.Empty
        M_DSCCOMPLEMENTO = String.Empty
        M_SGLUF = String.Empty
        M_CODCEP = 0
        M_CODFEDERACAO = 0
        M_dsctipofiliado = String.Empty
        M_CODTIPOFILIADO = 0
        M_INDCONVIDADO = False
        Me.iStatus = MConfig.enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Only the status changes. Field values, including the key, stay as they are, so a save can
    ''' still locate the record by its key. Later property sets do not undo this, because setters
    ''' only promote NoChange.
    ''' </summary>
    Public Sub DeleteRecord()
        Me.iStatus = MConfig.enumDBStatus.Delete
    End Sub

#End Region

End Class
