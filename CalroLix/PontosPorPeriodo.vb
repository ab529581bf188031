''' <summary>
''' Shows three strings in labels: the three-argument constructor runs the parameterless one, which
''' calls InitializeComponent, then writes each argument to a label through write-only properties.
''' </summary>
Public Class PontosPorPeriodo

    Public WriteOnly Property _lblPeriodoCodigo() As String
        Set(ByVal value As String)
            lblPeriodo.Text = value
        End Set
    End Property

    Public WriteOnly Property _lblPontoCasaCodigo() As String
        Set(ByVal value As String)
            lblPontoCasa.Text = value
        End Set
    End Property

    Public WriteOnly Property _lblPontoVisitanteCodigo() As String
        Set(ByVal value As String)
            lblPontoVisitante.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Neither constructor touches this; the Periodo text only reaches lblPeriodo, so this stays 0
    ''' until set directly.
    ''' </summary>
    Private m__Periodo As Integer
    
    Public Property _Periodo() As Integer
        Get
            Return m__Periodo
        End Get
        Set(ByVal value As Integer)
            m__Periodo = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal Periodo As String, ByVal PontosCasa As String, ByVal PontosVisitante As String)

        Me.New()

        _lblPeriodoCodigo = Periodo
        _lblPontoCasaCodigo = PontosCasa
        _lblPontoVisitanteCodigo = PontosVisitante

    End Sub

End Class
