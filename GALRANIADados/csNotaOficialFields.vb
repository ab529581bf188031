''' <summary>
''' Holds one official-note record's column values in private fields and uses Status to record what
''' a later save should do with them. Every property setter stores its value and moves Status from
''' NoChange to Edit only, so an object already marked Add or Delete keeps that mark. LimpaVar
''' resets strings to String.Empty and numbers and dates to their defaults, then marks the object
''' Add. DeleteRecord marks it Delete. Code that fills an object from the database must set Status
''' back to NoChange afterwards, or the object counts as a new record.
''' </summary>
Public Class csNotaOficialFields
    Private iStatus As MConfig.enumDBStatus
    Private M_CODNOTAOFICIAL As Integer
    Private M_DATNOTAOFICIAL As Date
    Private M_NUMNOTAOFICIAL As String
    Private M_DSCNOTAOFICIAL As String
    Private M_NOMARQUIVO As String
    Private M_DATCTRINCLUSAO As Date
    Private M_CODFEDERACAO As Integer
    Private M_NOMCTRACESSO As String
    Private M_NOMCTRPROCESSO As String

    Public Sub New()
        MyBase.New()
    End Sub

    Public Property Status() As MConfig.enumDBStatus
        Get
            Status = iStatus
        End Get
        Set(ByVal Value As MConfig.enumDBStatus)
            iStatus = Value
        End Set
    End Property

    Public Property PKCODNOTAOFICIAL() As Integer
        Get
            PKCODNOTAOFICIAL = M_CODNOTAOFICIAL
        End Get
        Set(ByVal Value As Integer)
            M_CODNOTAOFICIAL = Value
            If Me.Status = MConfig.enumDBStatus.NoChange Then
                Me.Status = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property DATNOTAOFICIAL() As Date
        Get
            DATNOTAOFICIAL = M_DATNOTAOFICIAL
        End Get
        Set(ByVal Value As Date)
            M_DATNOTAOFICIAL = Value
            If Me.Status = MConfig.enumDBStatus.NoChange Then
                Me.Status = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NUMNOTAOFICIAL() As String
        Get
            NUMNOTAOFICIAL = M_NUMNOTAOFICIAL
        End Get
        Set(ByVal Value As String)
            M_NUMNOTAOFICIAL = Value
            If Me.Status = MConfig.enumDBStatus.NoChange Then
                Me.Status = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property DSCNOTAOFICIAL() As String
        Get
            DSCNOTAOFICIAL = M_DSCNOTAOFICIAL
        End Get
        Set(ByVal Value As String)
            M_DSCNOTAOFICIAL = Value
            If Me.Status = MConfig.enumDBStatus.NoChange Then
                Me.Status = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMARQUIVO() As String
        Get
            NOMARQUIVO = M_NOMARQUIVO
        End Get
        Set(ByVal Value As String)
            M_NOMARQUIVO = Value
            If Me.Status = MConfig.enumDBStatus.NoChange Then
                Me.Status = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property DATCTRINCLUSAO() As Date
        Get
            DATCTRINCLUSAO = M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As Date)
            M_DATCTRINCLUSAO = Value
            If Me.Status = MConfig.enumDBStatus.NoChange Then
                Me.Status = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property CODFEDERACAO() As Integer
        Get
            CODFEDERACAO = M_CODFEDERACAO
        End Get
        Set(ByVal Value As Integer)
            M_CODFEDERACAO = Value
            If Me.Status = MConfig.enumDBStatus.NoChange Then
                Me.Status = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMCTRACESSO() As String
        Get
            NOMCTRACESSO = M_NOMCTRACESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRACESSO = Value
            If Me.Status = MConfig.enumDBStatus.NoChange Then
                Me.Status = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMCTRPROCESSO() As String
        Get
            NOMCTRPROCESSO = M_NOMCTRPROCESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRPROCESSO = Value
            If Me.Status = MConfig.enumDBStatus.NoChange Then
                Me.Status = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Sub LimpaVar()
        M_CODNOTAOFICIAL = Nothing
        M_DATNOTAOFICIAL = Nothing
        M_NUMNOTAOFICIAL = String.Empty
        M_DSCNOTAOFICIAL = String.Empty
        M_NOMARQUIVO = String.Empty
        M_DATCTRINCLUSAO = Nothing
        M_CODFEDERACAO = Nothing
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        Me.Status = MConfig.enumDBStatus.Add
    End Sub

    Public Sub DeleteRecord()
        Me.Status = MConfig.enumDBStatus.Delete
    End Sub

End Class
