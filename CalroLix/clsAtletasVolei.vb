''' <summary>
''' Record of one athlete: code, shirt number, penalty, name, position and three flags (starter,
''' libero, captain), each behind a plain get and set with no validation. Until assigned, the
''' integers read 0, the flags False and the name Nothing. Each getter returns by assigning to its
''' own property name, VB's implicit return variable. The flags are independent, so nothing here
''' stops one athlete from being both libero and captain, or several athletes from being marked
''' captain; any such rule belongs to the calling code.
''' </summary>
Public Class clsAtletasVolei
    Private Codigo As Integer
    Private Numero As Integer
    Private Penalidade As Integer
    Private Nome As String
    Private Titular As Boolean
    Private Libero As Boolean
    Private Posicao As Integer
    Private Capitao As Boolean

    Public Property codAtleta() As Integer
        Get
            codAtleta = Codigo
        End Get
        Set(ByVal value As Integer)
            Codigo = value
        End Set
    End Property

    Public Property numAtleta() As Integer
        Get
            numAtleta = Numero
        End Get
        Set(ByVal value As Integer)
            Numero = value
        End Set
    End Property

    Public Property iPenalidade() As Integer
        Get
            iPenalidade = Penalidade
        End Get
        Set(ByVal value As Integer)
            Penalidade = value
        End Set
    End Property

    Public Property nomAtleta() As String
        Get
            nomAtleta = Nome
        End Get
        Set(ByVal value As String)
            Nome = value
        End Set
    End Property

    Public Property bTitular() As Boolean
        Get
            bTitular = Titular
        End Get
        Set(ByVal value As Boolean)
            Titular = value
        End Set
    End Property

    Public Property bLibero() As Boolean
        Get
            bLibero = Libero
        End Get
        Set(ByVal value As Boolean)
            Libero = value
        End Set
    End Property

    Public Property bCapitao() As Boolean
        Get
            bCapitao = Capitao
        End Get
        Set(ByVal value As Boolean)
            Capitao = value
        End Set
    End Property

    Public Property numPosicao() As Integer
        Get
            numPosicao = Posicao
        End Get
        Set(ByVal value As Integer)
            Posicao = value
        End Set
    End Property
End Class
