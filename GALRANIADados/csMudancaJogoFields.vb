''' <summary>
''' Holds one MUDANCA_JOGO row in memory and tracks, through Status, what Submit should do with it.
''' Each column property writes its backing field and, when Status is NoChange, moves it to Edit.
''' Add and Delete are left as they are, so a new record stays an insert and a deleted one stays a
''' delete. LimpaVar and DeleteRecord write the fields directly and set Status to Add or Delete.
''' Loading code must therefore set Status to NoChange last, after all the properties.
''' </summary>
Public Class csMudancaJogoFields
    ''' <summary>
    ''' Setting Status directly bypasses the Edit promotion the column setters perform, so any value
    ''' can be forced.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus
    Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal value As MConfig.enumDBStatus)
            iStatus = value
        End Set
    End Property
    Private M_CODMUDANCAJOGO As Integer
    ''' <summary>
    ''' Row key, 0 after LimpaVar. Submit uses it in the WHERE clause for Edit and Delete, and
    ''' overwrites it with the new rowid after an Add.
    ''' </summary>
    Public Property PKCODMUDANCAJOGO() As Integer
        Get
            Return Me.M_CODMUDANCAJOGO
        End Get
        Set(ByVal Value As Integer)
            Me.M_CODMUDANCAJOGO = Value
            ' Every column setter follows this rule: only NoChange becomes Edit. Assigning the
            ' value already held still counts as a change, because the setter makes no comparison
            ' with the old value.
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Private M_CODJOGO As Integer
    Public Property CODJOGO() As Integer
        Get
            Return Me.M_CODJOGO
        End Get
        Set(ByVal Value As Integer)
            Me.M_CODJOGO = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    ''' <summary>
    ''' Date.MinValue means "no date" here, and Submit writes NULL for it.
    ''' </summary>
    Private M_DATJOGO As Date
    Public Property DATJOGO() As Date
        Get
            Return Me.M_DATJOGO
        End Get
        Set(ByVal Value As Date)
            Me.M_DATJOGO = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Private M_DATJOGOSUGERIDA As Date
    Public Property DATJOGOSUGERIDA() As Date
        Get
            Return Me.M_DATJOGOSUGERIDA
        End Get
        Set(ByVal Value As Date)
            Me.M_DATJOGOSUGERIDA = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Private M_CODLOCALCOMPETICAO As Integer
    Public Property CODLOCALCOMPETICAO() As Integer
        Get
            Return Me.M_CODLOCALCOMPETICAO
        End Get
        Set(ByVal Value As Integer)
            Me.M_CODLOCALCOMPETICAO = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Private M_CODLOCALCOMPETICAOSUGERIDO As Integer
    Public Property CODLOCALCOMPETICAOSUGERIDO() As Integer
        Get
            Return Me.M_CODLOCALCOMPETICAOSUGERIDO
        End Get
        Set(ByVal Value As Integer)
            Me.M_CODLOCALCOMPETICAOSUGERIDO = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    ''' <summary>
    ''' A Boolean cannot express NULL, so False is both the cleared value and a stored False.
    ''' </summary>
    Private M_INDACEITAPROPOSTA As Boolean
    Public Property INDACEITAPROPOSTA() As Boolean
        Get
            Return Me.M_INDACEITAPROPOSTA
        End Get
        Set(ByVal Value As Boolean)
            Me.M_INDACEITAPROPOSTA = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    ''' <summary>
    ''' An empty or Nothing string means "no text", and Submit writes NULL for it.
    ''' </summary>
    Private M_DSCMOTIVORECUSATIME As String
    Public Property DSCMOTIVORECUSATIME() As String
        Get
            Return Me.M_DSCMOTIVORECUSATIME
        End Get
        Set(ByVal Value As String)
            Me.M_DSCMOTIVORECUSATIME = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Private M_INDAPROVAFEDERACAO As Boolean
    Public Property INDAPROVAFEDERACAO() As Boolean
        Get
            Return Me.M_INDAPROVAFEDERACAO
        End Get
        Set(ByVal Value As Boolean)
            Me.M_INDAPROVAFEDERACAO = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Private M_DSCMOTIVORECUSAFEDERACAO As String
    Public Property DSCMOTIVORECUSAFEDERACAO() As String
        Get
            Return Me.M_DSCMOTIVORECUSAFEDERACAO
        End Get
        Set(ByVal Value As String)
            Me.M_DSCMOTIVORECUSAFEDERACAO = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Private M_CODTIMESOLICITANTE As Integer
    Public Property CODTIMESOLICITANTE() As Integer
        Get
            Return Me.M_CODTIMESOLICITANTE
        End Get
        Set(ByVal Value As Integer)
            Me.M_CODTIMESOLICITANTE = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Private M_DATCTRINCLUSAO As Date
    Public Property DATCTRINCLUSAO() As Date
        Get
            Return Me.M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As Date)
            Me.M_DATCTRINCLUSAO = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Private M_NOMCTRACESSO As String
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
    Private M_NOMCTRPROCESSO As String
    Public Property NOMCTRPROCESSO() As String
        Get
            Return Me.M_NOMCTRPROCESSO
        End Get
        Set(ByVal Value As String)
            Me.M_NOMCTRPROCESSO = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Private M_DSCMOTIVOALTERACAO As String
    Public Property DSCMOTIVOALTERACAO() As String
        Get
            Return Me.M_DSCMOTIVOALTERACAO
        End Get
        Set(ByVal Value As String)
            Me.M_DSCMOTIVOALTERACAO = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Private M_indfinalizado As Boolean
    Public Property indfinalizado() As Boolean
        Get
            Return Me.M_indfinalizado
        End Get
        Set(ByVal Value As Boolean)
            Me.M_indfinalizado = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    ''' <summary>
    ''' Resets every backing field without going through the setters, then sets Status to Add. A
    ''' cleared holder submitted as is therefore inserts a row of NULLs and false flags. The date
    ''' fields set to Nothing hold Date.MinValue.
    ''' </summary>
    Public Sub LimpaVar()
        Me.M_CODMUDANCAJOGO = 0
        Me.M_CODJOGO = 0
        Me.M_DATJOGO = Nothing
        Me.M_DATJOGOSUGERIDA = Nothing
        Me.M_CODLOCALCOMPETICAO = 0
        Me.M_CODLOCALCOMPETICAOSUGERIDO = 0
        Me.M_INDACEITAPROPOSTA = False
        Me.M_DSCMOTIVORECUSATIME = String.Empty
        Me.M_INDAPROVAFEDERACAO = False
        Me.M_DSCMOTIVORECUSAFEDERACAO = String.Empty
        Me.M_CODTIMESOLICITANTE = 0
        Me.M_DATCTRINCLUSAO = Nothing
        Me.M_NOMCTRACESSO = String.Empty
        Me.M_NOMCTRPROCESSO = String.Empty
        Me.M_DSCMOTIVOALTERACAO = String.Empty
        Me.M_indfinalizado = False
        Me.iStatus = MConfig.enumDBStatus.Add
    End Sub
    ''' <summary>
    ''' Only marks the holder; the row is removed on the next Submit, which then sets Status to
    ''' NoChange.
    ''' </summary>
    Public Sub DeleteRecord()
        Me.iStatus = MConfig.enumDBStatus.Delete
    End Sub
End Class
