''' <summary>
''' Holds P1 to P4, PE and T separately for the home (Casa) and visiting (Visitante) teams. Nothing
''' here ties T to the period fields, so each one must be set on its own. For example, setting P1 to
''' 20 leaves T unchanged. All fields start at 0 and have no range check, so negative values are
''' stored as given.
''' </summary>
Public Class PontuacaoPorPeriodoVisao
    ''' <summary>
    ''' Home-team backing fields, one per property below. Each is read and written only by its
    ''' matching property, so no other member of the class changes them.
    ''' </summary>
    Private m_EquipeCasaP1 As Integer
    Private m_EquipeCasaP2 As Integer
    Private m_EquipeCasaP3 As Integer
    Private m_EquipeCasaP4 As Integer
    Private m_EquipeCasaPE As Integer
    Private m_EquipeCasaT As Integer
    ''' <summary>
    ''' The visiting-team fields mirror the home-team set one for one. Nothing links a home value to
    ''' its visiting counterpart, so updating one team leaves the other as it was.
    ''' </summary>
    Private m_EquipeVisitanteP1 As Integer
    Private m_EquipeVisitanteP2 As Integer
    Private m_EquipeVisitanteP3 As Integer
    Private m_EquipeVisitanteP4 As Integer
    Private m_EquipeVisitantePE As Integer
    Private m_EquipeVisitanteT As Integer

    ''' <summary>
    ''' The getter and setter pass the value straight through, with no conversion or change event,
    ''' so the last assignment wins: assigning 20 and then 25 leaves 25.
    ''' </summary>
    Public Property EquipeCasaP1() As Integer
        Get
            Return m_EquipeCasaP1
        End Get
        Set(ByVal value As Integer)
            m_EquipeCasaP1 = value
        End Set
    End Property

    Public Property EquipeCasaP2() As Integer
        Get
            Return m_EquipeCasaP2
        End Get
        Set(ByVal value As Integer)
            m_EquipeCasaP2 = value
        End Set
    End Property

    Public Property EquipeCasaP3() As Integer
        Get
            Return m_EquipeCasaP3
        End Get
        Set(ByVal value As Integer)
            m_EquipeCasaP3 = value
        End Set
    End Property

    Public Property EquipeCasaP4() As Integer
        Get
            Return m_EquipeCasaP4
        End Get
        Set(ByVal value As Integer)
            m_EquipeCasaP4 = value
        End Set
    End Property

    ''' <summary>
    ''' PE is kept beside P1 to P4 but is not added into any of them.
    ''' </summary>
    Public Property EquipeCasaPE() As Integer
        Get
            Return m_EquipeCasaPE
        End Get
        Set(ByVal value As Integer)
            m_EquipeCasaPE = value
        End Set
    End Property

    ''' <summary>
    ''' Reading T returns only what was last assigned to it, never a computed sum. With P1 to P4 at
    ''' 20 each and T never set, T still reads 0.
    ''' </summary>
    Public Property EquipeCasaT() As Integer
        Get
            Return m_EquipeCasaT
        End Get
        Set(ByVal value As Integer)
            m_EquipeCasaT = value
        End Set
    End Property

    ''' <summary>
    ''' Visiting-team properties follow the same pass-through pattern as the home-team ones.
    ''' </summary>
    Public Property EquipeVisitanteP1() As Integer
        Get
            Return m_EquipeVisitanteP1
        End Get
        Set(ByVal value As Integer)
            m_EquipeVisitanteP1 = value
        End Set
    End Property

    Public Property EquipeVisitanteP2() As Integer
        Get
            Return m_EquipeVisitanteP2
        End Get
        Set(ByVal value As Integer)
            m_EquipeVisitanteP2 = value
        End Set
    End Property

    Public Property EquipeVisitanteP3() As Integer
        Get
            Return m_EquipeVisitanteP3
        End Get
        Set(ByVal value As Integer)
            m_EquipeVisitanteP3 = value
        End Set
    End Property

    Public Property EquipeVisitanteP4() As Integer
        Get
            Return m_EquipeVisitanteP4
        End Get
        Set(ByVal value As Integer)
            m_EquipeVisitanteP4 = value
        End Set
    End Property


    Public Property EquipeVisitantePE() As Integer
        Get
            Return m_EquipeVisitantePE
        End Get
        Set(ByVal value As Integer)
            m_EquipeVisitantePE = value
        End Set
    End Property


    ''' <summary>
    ''' As with the home team, the visiting total is set by the caller and is not derived here.
    ''' </summary>
    Public Property EquipeVisitanteT() As Integer
        Get
            Return m_EquipeVisitanteT
        End Get
        Set(ByVal value As Integer)
            m_EquipeVisitanteT = value
        End Set
    End Property
End Class
