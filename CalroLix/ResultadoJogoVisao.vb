''' <summary>
''' Holds the outcome of one match for display: each team's name, each team's score and the winning
''' team's name. It is a plain data holder with no logic, so every value is whatever a caller
''' assigns. Nothing here computes the winner from the scores. A caller that sets the scores must
''' therefore set NmEquipeVencedora to match them. A new instance starts with both scores at zero
''' and all three names Nothing.
''' </summary>
Public Class ResultadoJogoVisao
    Private m_NrPlacarEquipeCasa As Integer
    Private m_NrPlacarEquipeVisitante As Integer
    Private m_NmEquipeVencedora As String
    Private m_NmEquipeCasa As String
    Private m_NmEquipeVisitante As String


    Public Property NrPlacarEquipeCasa() As Integer
        Get
            Return m_NrPlacarEquipeCasa
        End Get
        Set(ByVal value As Integer)
            m_NrPlacarEquipeCasa = value
        End Set
    End Property

    Public Property NrPlacarEquipeVisitante() As Integer
        Get
            Return m_NrPlacarEquipeVisitante
        End Get
        Set(ByVal value As Integer)
            m_NrPlacarEquipeVisitante = value
        End Set
    End Property

    Public Property NmEquipeVencedora() As String
        Get
            Return m_NmEquipeVencedora
        End Get
        Set(ByVal value As String)
            m_NmEquipeVencedora = value
        End Set
    End Property

    Public Property NmEquipeCasa() As String
        Get
            Return m_NmEquipeCasa
        End Get
        Set(ByVal value As String)
            m_NmEquipeCasa = value
        End Set
    End Property

    Public Property NmEquipeVisitante() As String
        Get
            Return m_NmEquipeVisitante
        End Get
        Set(ByVal value As String)
            m_NmEquipeVisitante = value
        End Set
    End Property
End Class
