''' <summary>
''' Holds a code, a penalty and a name behind three plain get/set properties with no checks. Values
''' default to 0, 0 and Nothing until set, and each getter returns by assigning to its own property
''' name.
''' </summary>
Public Class clsProfissionaisVolei
    Private Codigo As Integer
    Private Penalidade As Integer
    Private Nome As String

    Public Property codProfissional() As Integer
        Get
            codProfissional = Codigo
        End Get
        Set(ByVal value As Integer)
            Codigo = value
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

    Public Property nomProfissional() As String
        Get
            nomProfissional = Nome
        End Get
        Set(ByVal value As String)
            Nome = value
        End Set
    End Property
End Class
