''' <summary>
''' Holds one row with an optional TimeSpan, an Integer Periodo, a Placar String, and five optional
''' Integer slots, Jogador1 to Jogador5. Nullable members use Nothing for absent data, while Periodo
''' falls back to 0; no member is derived from another.
''' </summary>
Public Class PedidoTempoVisao

    ''' <summary>
    ''' Nothing means no value, distinct from TimeSpan.Zero; reading Value while it is empty throws
    ''' InvalidOperationException.
    ''' </summary>
    Private m_Tempo As Nullable(Of TimeSpan)

    Public Property Tempo() As Nullable(Of TimeSpan)
        Get
            Return m_Tempo
        End Get
        Set(ByVal value As Nullable(Of TimeSpan))
            m_Tempo = value
        End Set
    End Property

    Private m_Periodo As Integer

    Public Property Periodo() As Integer
        Get
            Return m_Periodo
        End Get
        Set(ByVal value As Integer)
            m_Periodo = value
        End Set
    End Property

    Private m_Placar As String

    Public Property Placar() As String
        Get
            Return m_Placar
        End Get
        Set(ByVal value As String)
            m_Placar = value
        End Set
    End Property

    ''' <summary>
    ''' Exactly five fixed slots, with no check for duplicates or order, so the same number may
    ''' appear twice and gaps are allowed (e.g. Jogador2 Nothing with Jogador3 set).
    ''' </summary>
    Private m_Jogador1 As Nullable(Of Integer)

    Public Property Jogador1() As Nullable(Of Integer)
        Get
            Return m_Jogador1
        End Get
        Set(ByVal value As Nullable(Of Integer))
            m_Jogador1 = value
        End Set
    End Property

    Private m_Jogador2 As Nullable(Of Integer)

    Public Property Jogador2() As Nullable(Of Integer)
        Get
            Return m_Jogador2
        End Get
        Set(ByVal value As Nullable(Of Integer))
            m_Jogador2 = value
        End Set
    End Property

    Private m_Jogador3 As Nullable(Of Integer)

    Public Property Jogador3() As Nullable(Of Integer)
        Get
            Return m_Jogador3
        End Get
        Set(ByVal value As Nullable(Of Integer))
            m_Jogador3 = value
        End Set
    End Property

    Private m_Jogador4 As Nullable(Of Integer)

    Public Property Jogador4() As Nullable(Of Integer)
        Get
            Return m_Jogador4
        End Get
        Set(ByVal value As Nullable(Of Integer))
            m_Jogador4 = value
        End Set
    End Property

    Private m_Jogador5 As Nullable(Of Integer)

    Public Property Jogador5() As Nullable(Of Integer)
        Get
            Return m_Jogador5
        End Get
        Set(ByVal value As Nullable(Of Integer))
            m_Jogador5 = value
        End Set
    End Property


End Class
