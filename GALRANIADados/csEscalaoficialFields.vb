''' <summary>
''' Holds one row's values for an official-scale record, plus a Status flag that tells a saver
''' whether to insert, update, delete or skip it. Each property setter writes its backing field and
''' moves Status to Edit, but only when Status is NoChange, so Add and Delete marks survive later
''' edits. LimpaVar resets the fields through the backing fields, which skips that rule, and then
''' marks the object as Add. DeleteRecord marks it as Delete. Status can be assigned directly, which
''' is how a loader resets the flag after filling the properties.
''' </summary>
Public Class csEscalaoficialFields
    Private iStatus As MConfig.enumDBStatus
    ''' <summary>
    ''' Assigning Status touches no other field, so it is the way to clear the Edit mark that the
    ''' property setters raise.
    ''' </summary>
    Public Property Status() As MConfig.enumDBStatus
        Get
            Return Me.iStatus
        End Get
        Set(ByVal value As MConfig.enumDBStatus)
            Me.iStatus = value
        End Set
    End Property
    Private M_CODESCALAOFICIAL As Integer
    Public Property PKCODESCALAOFICIAL() As Integer
        Get
            Return Me.M_CODESCALAOFICIAL
        End Get
        Set(ByVal value As Integer)
            Me.M_CODESCALAOFICIAL = value
            ' Only NoChange is promoted, so a record already flagged Add stays Add when its key is
            ' set, and a Delete flag is not undone by a later edit.
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Private M_CODOFICIAL As Integer
    Public Property CODOFICIAL() As Integer
        Get
            Return Me.M_CODOFICIAL
        End Get
        Set(ByVal value As Integer)
            Me.M_CODOFICIAL = value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Private M_CODESCALAARBITRAGEM As Integer
    Public Property CODESCALAARBITRAGEM() As Integer
        Get
            Return Me.M_CODESCALAARBITRAGEM
        End Get
        Set(ByVal value As Integer)
            Me.M_CODESCALAARBITRAGEM = value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Private M_CODFUNCAOOFICIAL As Integer
    Public Property CODFUNCAOOFICIAL() As Integer
        Get
            Return Me.M_CODFUNCAOOFICIAL
        End Get
        Set(ByVal value As Integer)
            Me.M_CODFUNCAOOFICIAL = value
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
        Set(ByVal value As Date)
            Me.M_DATCTRINCLUSAO = value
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
        Set(ByVal value As String)
            Me.M_NOMCTRACESSO = value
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
        Set(ByVal value As String)
            Me.M_NOMCTRPROCESSO = value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Private M_indpresente As Boolean
    Public Property indpresente() As Boolean
        Get
            Return Me.M_indpresente
        End Get
        Set(ByVal value As Boolean)
            Me.M_indpresente = value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    ''' <summary>
    ''' Writes straight to the backing fields so the Edit promotion never runs. The date becomes the
    ''' default Date value because Nothing assigned to a Date yields it, and the strings become
    ''' empty rather than Nothing. The last line marks the cleared object as Add.
    ''' </summary>
    Public Sub LimpaVar()
        Me.M_CODESCALAOFICIAL = 0
        Me.M_CODOFICIAL = 0
        Me.M_CODESCALAARBITRAGEM = 0
        Me.M_CODFUNCAOOFICIAL = 0
        Me.M_DATCTRINCLUSAO = Nothing
        Me.M_NOMCTRACESSO = String.Empty
        Me.M_NOMCTRPROCESSO = String.Empty
        Me.M_indpresente = False
        Me.iStatus = MConfig.enumDBStatus.Add
    End Sub
    Public Sub DeleteRecord()
        Me.iStatus = MConfig.enumDBStatus.Delete
    End Sub
End Class
