''' <summary>
''' Holds one competition record's column values behind properties and keeps a single status flag
''' that says what a save should do with the record. Every property setter stores its value and then
''' moves the flag from NoChange to Edit, leaving Add, Edit and Delete as they were. The Status
''' property writes the flag directly with no rule applied. LimpaVar resets every field to its empty
''' value and sets the flag to Add, and DeleteRecord sets it to Delete. As a result, filling a
''' freshly cleared object keeps it Add, while an object whose Status was set to NoChange after
''' loading becomes Edit on its first change.
''' </summary>
Public Class csCompeticaoFields
    ''' <summary>
    ''' Save action for the record. It holds the enum's default value until LimpaVar, DeleteRecord
    ''' or the Status property writes it, and the setters change it only when it equals NoChange.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus
    ''' <summary>
    ''' Key value, written through PKCODCOMPETICAO. That setter marks the record Edit like any other
    ''' column, even though it is the key.
    ''' </summary>
    Private M_CODCOMPETICAO As Integer
    Private M_CODFEDERACAO As Integer
    Private M_NOMCOMPETICAO As String
    Private M_DSCABRANGENCIA As String
    ''' <summary>
    ''' Boolean fields have no empty state: LimpaVar writes Nothing, which is False, so a cleared
    ''' flag and an explicit False look the same.
    ''' </summary>
    Private M_INDMASCULINO As Boolean
    ''' <summary>
    ''' Date fields cleared by LimpaVar hold Date.MinValue, because Nothing for a Date is
    ''' Date.MinValue. That is the value to compare against to tell an unset date.
    ''' </summary>
    Private M_DATINICIO As Date
    Private M_DATTERMINO As Date
    Private M_DATCTRINCLUSAO As Date
    Private M_NOMCTRACESSO As String
    Private M_CODCATEGORIACOMPETICAO As Integer
    Private M_NOMCTRPROCESSO As String
    Private M_NOMARQUIVOCLASSIFICACAO As String
    Private M_CODFORMADISPUTA As Integer
    ''' <summary>
    ''' Quantity fields accept any Integer, including zero and negatives, and nothing in this class
    ''' checks a range.
    ''' </summary>
    Private M_QTDTEMPOPERIODO As Integer
    Private M_QTDTEMPOPRORROGACAO As Integer
    Private M_INDACEITACONVIDADO As Boolean
    Private M_INDCLASSIFICACAO As Boolean
    Private M_QTDPERIODOS As Integer
    Private M_CODMODALIDADEESPORTIVA As Integer
    Private M_NOMABREVIADO As String
    Private M_QTDPRORROGACAO As Integer
    Private M_QTDPONTOSET As Integer
    Private M_QTDPONTOSETDESEMPATE As Integer
    Private M_CODEXTERNO As Integer
    Private M_CODDIVISAOCAMPEONATO As Integer
    Private M_INDSITE As Boolean
    Private M_QTDSUBSTITUICAO As Integer
    Private M_INDACEITATIMEINCOMPLETO As Boolean

    Public Property Status() As MConfig.enumDBStatus
        Get
            Return (iStatus)
        End Get
        Set(ByVal Value As MConfig.enumDBStatus)
            ' Writes the flag as given, with no transition rule. This is the only way to move an
            ' object back to NoChange, or out of Add or Delete, because the other setters never do
            ' that.
            iStatus = Value
        End Set
    End Property

    Public Property PKCODCOMPETICAO() As Integer
        Get
            Return M_CODCOMPETICAO
        End Get
        Set(ByVal Value As Integer)
            M_CODCOMPETICAO = Value
            ' Only NoChange becomes Edit; a new record (Add) or one marked Delete keeps its state.
            ' The new value is not compared with the old one, so assigning 5 over an existing 5
            ' still turns NoChange into Edit.
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODFEDERACAO() As Integer
        Get
            Return M_CODFEDERACAO
        End Get
        Set(ByVal Value As Integer)
            M_CODFEDERACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMCOMPETICAO() As String
        Get
            Return M_NOMCOMPETICAO
        End Get
        Set(ByVal Value As String)
            ' Strings are stored as given, including Nothing; only LimpaVar normalises them to
            ' String.Empty.
            M_NOMCOMPETICAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DSCABRANGENCIA() As String
        Get
            Return M_DSCABRANGENCIA
        End Get
        Set(ByVal Value As String)
            M_DSCABRANGENCIA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property INDMASCULINO() As Boolean
        Get
            Return M_INDMASCULINO
        End Get
        Set(ByVal Value As Boolean)
            M_INDMASCULINO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATINICIO() As Date
        Get
            Return M_DATINICIO
        End Get
        Set(ByVal Value As Date)
            M_DATINICIO = Value
            ' No check ties DATINICIO to DATTERMINO, so each date is stored independently of the
            ' other.
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATTERMINO() As Date
        Get
            Return M_DATTERMINO
        End Get
        Set(ByVal Value As Date)
            M_DATTERMINO = Value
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

    Public Property CODCATEGORIACOMPETICAO() As Integer
        Get
            Return M_CODCATEGORIACOMPETICAO
        End Get
        Set(ByVal Value As Integer)
            M_CODCATEGORIACOMPETICAO = Value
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

    Public Property NOMARQUIVOCLASSIFICACAO() As String
        Get
            Return M_NOMARQUIVOCLASSIFICACAO
        End Get
        Set(ByVal Value As String)
            M_NOMARQUIVOCLASSIFICACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODFORMADISPUTA() As Integer
        Get
            Return M_CODFORMADISPUTA
        End Get
        Set(ByVal Value As Integer)
            M_CODFORMADISPUTA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property QTDTEMPOPERIODO() As Integer
        Get
            Return M_QTDTEMPOPERIODO
        End Get
        Set(ByVal Value As Integer)
            M_QTDTEMPOPERIODO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property QTDTEMPOPRORROGACAO() As Integer
        Get
            Return M_QTDTEMPOPRORROGACAO
        End Get
        Set(ByVal Value As Integer)
            M_QTDTEMPOPRORROGACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property INDACEITACONVIDADO() As Boolean
        Get
            Return M_INDACEITACONVIDADO
        End Get
        Set(ByVal Value As Boolean)
            M_INDACEITACONVIDADO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property INDCLASSIFICACAO() As Boolean
        Get
            Return M_INDCLASSIFICACAO
        End Get
        Set(ByVal Value As Boolean)
            M_INDCLASSIFICACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property QTDPERIODOS() As Integer
        Get
            Return M_QTDPERIODOS
        End Get
        Set(ByVal Value As Integer)
            M_QTDPERIODOS = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODMODALIDADEESPORTIVA() As Integer
        Get
            Return M_CODMODALIDADEESPORTIVA
        End Get
        Set(ByVal Value As Integer)
            M_CODMODALIDADEESPORTIVA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMABREVIADO() As String
        Get
            Return M_NOMABREVIADO
        End Get
        Set(ByVal Value As String)
            M_NOMABREVIADO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property QTDPRORROGACAO() As Integer
        Get
            Return M_QTDPRORROGACAO
        End Get
        Set(ByVal Value As Integer)
            M_QTDPRORROGACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property QTDPONTOSET() As Integer
        Get
            Return M_QTDPONTOSET
        End Get
        Set(ByVal Value As Integer)
            M_QTDPONTOSET = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property QTDPONTOSETDESEMPATE() As Integer
        Get
            Return M_QTDPONTOSETDESEMPATE
        End Get
        Set(ByVal Value As Integer)
            M_QTDPONTOSETDESEMPATE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODEXTERNO() As Integer
        Get
            Return M_CODEXTERNO
        End Get
        Set(ByVal Value As Integer)
            M_CODEXTERNO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODDIVISAOCAMPEONATO() As Integer
        Get
            Return M_CODDIVISAOCAMPEONATO
        End Get
        Set(ByVal Value As Integer)
            M_CODDIVISAOCAMPEONATO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property INDSITE() As Boolean
        Get
            Return M_INDSITE
        End Get
        Set(ByVal Value As Boolean)
            M_INDSITE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property QTDSUBSTITUICAO() As Integer
        Get
            Return M_QTDSUBSTITUICAO
        End Get
        Set(ByVal Value As Integer)
            M_QTDSUBSTITUICAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property INDACEITATIMEINCOMPLETO() As Boolean
        Get
            Return M_INDACEITATIMEINCOMPLETO
        End Get
        Set(ByVal Value As Boolean)
            M_INDACEITATIMEINCOMPLETO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    ''' <summary>
    ''' Prepares the object to be a new record. Integers become 0, booleans False, dates
    ''' Date.MinValue and strings String.Empty, and the flag becomes Add.
    ''' </summary>
    Public Sub LimpaVar()
        ' The fields are assigned directly instead of through the setters, so these resets never
        ' pass through the NoChange-to-Edit rule.
        M_CODCOMPETICAO = Nothing
        M_CODFEDERACAO = Nothing
        ' Strings get String.Empty rather than Nothing, so a getter called after a reset returns
        ' an empty string, not a null reference.
        M_NOMCOMPETICAO = String.Empty
        M_DSCABRANGENCIA = String.Empty
        M_INDMASCULINO = Nothing
        M_DATINICIO = Nothing
        M_DATTERMINO = Nothing
        M_DATCTRINCLUSAO = Nothing
        M_NOMCTRACESSO = String.Empty
        M_CODCATEGORIACOMPETICAO = Nothing
        M_NOMCTRPROCESSO = String.Empty
        M_NOMARQUIVOCLASSIFICACAO = String.Empty
        M_CODFORMADISPUTA = Nothing
        M_QTDTEMPOPERIODO = Nothing
        M_QTDTEMPOPRORROGACAO = Nothing
        M_INDACEITACONVIDADO = Nothing
        M_INDCLASSIFICACAO = Nothing
        M_QTDPERIODOS = Nothing
        M_CODMODALIDADEESPORTIVA = Nothing
        M_NOMABREVIADO = String.Empty
        M_QTDPRORROGACAO = Nothing
        M_QTDPONTOSET = Nothing
        M_QTDPONTOSETDESEMPATE = Nothing
        M_CODEXTERNO = Nothing
        M_CODDIVISAOCAMPEONATO = Nothing
        M_INDSITE = Nothing
        M_QTDSUBSTITUICAO = Nothing
        M_INDACEITATIMEINCOMPLETO = Nothing
        ' Written last and straight to iStatus, so the object ends in Add whatever state it was in
        ' before, including Delete.
        iStatus = MConfig.enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Only flags the record and removes no data. Later setter calls leave the Delete state in
    ''' place, because they act only on NoChange; moving back needs the Status property or LimpaVar.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub

End Class
