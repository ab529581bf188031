''' <summary>
''' Holds one row of text values in matching Casa and Visitante pairs, plus Tempo, Placar and an
''' Integer sort key. Every member except OrdemCronologica is a String, so times and scores arrive
''' already formatted and are never parsed here.
''' </summary>
Public Class LanceALanceVisao
    Private m_Tempo As String

    Public Property Tempo() As String
        Get
            Return m_Tempo
        End Get
        Set(ByVal value As String)
            m_Tempo = value
        End Set
    End Property

    Private m_AcaoEquipeCasa As String

    Public Property AcaoEquipeCasa() As String
        Get
            Return m_AcaoEquipeCasa
        End Get
        Set(ByVal value As String)
            m_AcaoEquipeCasa = value
        End Set
    End Property

    Private m_AcaoEquipeVisitante As String

    Public Property AcaoEquipeVisitante() As String
        Get
            Return m_AcaoEquipeVisitante
        End Get
        Set(ByVal value As String)
            m_AcaoEquipeVisitante = value
        End Set
    End Property

    Private m_ProfissionalEquipeCasa As String

    Public Property ProfissionalEquipeCasa() As String
        Get
            Return m_ProfissionalEquipeCasa
        End Get
        Set(ByVal value As String)
            m_ProfissionalEquipeCasa = value
        End Set
    End Property

    Private m_ProfissionalEquipeVisitante As String

    Public Property ProfissionalEquipeVisitante() As String
        Get
            Return m_ProfissionalEquipeVisitante
        End Get
        Set(ByVal value As String)
            m_ProfissionalEquipeVisitante = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as one String, so nothing here checks it or splits it into parts.
    ''' </summary>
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
    ''' The only numeric member, defaulting to 0; the class neither sorts nor enforces uniqueness,
    ''' so two rows can share a value and ordering is left to the caller.
    ''' </summary>
    Private m_OrdemCronologica As Integer

    Public Property OrdemCronologica() As Integer
        Get
            Return m_OrdemCronologica
        End Get
        Set(ByVal value As Integer)
            m_OrdemCronologica = value
        End Set
    End Property

End Class
