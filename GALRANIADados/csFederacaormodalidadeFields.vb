''' <summary>
''' Holds one FEDERACAO_R_MODALIDADE row's values together with a Status that
''' csFederacaormodalidade.Submit reads to decide whether to insert, update, delete or skip the
''' object. Each property setter stores its value and moves Status from NoChange to Edit. LimpaVar
''' clears every value and marks the object Add, and DeleteRecord marks it Delete. The persistence
''' class reads Status to pick a command and sets it back to NoChange afterwards.
''' </summary>
Public Class csFederacaormodalidadeFields
    ''' <summary>
    ''' Until LimpaVar runs or Status is assigned, this holds the enum's zero value, and the string
    ''' fields are Nothing.
    ''' </summary>
    Dim iStatus As MConfig.enumDBStatus

    Dim M_CODFEDERACAORMODALIDADE As Integer
    Dim M_CODFEDERACAO As Integer
    Dim M_CODMODALIDADEESPORTIVA As Integer
    Dim M_DATCTRINCLUSAO As Date
    Dim M_NOMCTRPROCESSO As String
    Dim M_NOMCTRACESSO As String
    Dim M_QTDMAXJOGADORES As Integer

    Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal value As MConfig.enumDBStatus)
            iStatus = value
        End Set
    End Property

    Public Property PKCODFEDERACAORMODALIDADE() As Integer
        Get
            Return M_CODFEDERACAORMODALIDADE
        End Get
        Set(ByVal Value As Integer)
            M_CODFEDERACAORMODALIDADE = Value
            ' Only NoChange becomes Edit, so an Add object stays Add while its fields are filled
            ' and a Delete object stays Delete. For example, after LimpaVar, setting CODFEDERACAO
            ' = 5 leaves Status = Add.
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

    Public Property CODMODALIDADEESPORTIVA() As Integer
        Get
            Return M_CODMODALIDADEESPORTIVA
        End Get
        Set(ByVal Value As Integer)
            M_CODMODALIDADEESPORTIVA = Value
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

    Public Property NOMCTRPROCESSO() As String
        Get
            Return M_NOMCTRPROCESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRPROCESSO = Value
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

    Public Property QTDMAXJOGADORES() As Integer
        Get
            Return M_QTDMAXJOGADORES
        End Get
        Set(ByVal Value As Integer)
            M_QTDMAXJOGADORES = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Sub LimpaVar()
        M_CODFEDERACAORMODALIDADE = 0
        M_CODFEDERACAO = 0
        M_CODMODALIDADEESPORTIVA = 0
        ' This literal is 01/01/0001 00:00, i.e. Date.MinValue, the same value that loading a NULL
        ' date produces.
        M_DATCTRINCLUSAO = #12:00:00 AM#
        M_NOMCTRPROCESSO = String.Empty
        M_NOMCTRACESSO = String.Empty
        M_QTDMAXJOGADORES = 0
        ' A cleared object counts as new, so the next Submit inserts it unless Status is changed
        ' first.
        iStatus = MConfig.enumDBStatus.Add
    End Sub
    Public Sub DeleteRecord()
        ' Submit then needs only the key. Later property assignments cannot undo this, because
        ' setters change only a NoChange status.
        iStatus = MConfig.enumDBStatus.Delete
    End Sub
End Class
