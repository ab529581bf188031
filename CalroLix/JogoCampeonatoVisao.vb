''' <summary>
''' Carries one record's header values for display: names and texts as Strings, two TimeSpan times,
''' a flag, and byte arrays. The name Strings from ArbitroPrincipal to Operador24, plus
''' Representante, each sit next to a Byte() named with an Assinatura prefix, while the two
''' Assinatura arrays at the end have no String partner. The only computed member,
''' TxInicioTerminoJogo, reads HrInicio and HrTermino on every call, so it always reflects their
''' current values.
''' </summary>
Public Class JogoCampeonatoVisao

    ''' <summary>
    ''' Plain Integer with no check, so 0 or negative values are stored as given, and 0 is also the
    ''' unset value.
    ''' </summary>
    Private m_NrJogo As Integer

    Public Property NrJogo() As Integer
        Get
            Return m_NrJogo
        End Get
        Set(ByVal value As Integer)
            m_NrJogo = value
        End Set
    End Property

    Private m_NmCampeonato As String

    Public Property NmCampeonato() As String
        Get
            Return m_NmCampeonato
        End Get
        Set(ByVal value As String)
            m_NmCampeonato = value
        End Set
    End Property

    Private m_NmEquipeCasa As String

    Public Property NmEquipeCasa() As String
        Get
            Return m_NmEquipeCasa
        End Get
        Set(ByVal value As String)
            m_NmEquipeCasa = value
        End Set
    End Property

    Private m_NmEquipeVisitante As String

    Public Property NmEquipeVisitante() As String
        Get
            Return m_NmEquipeVisitante
        End Get
        Set(ByVal value As String)
            m_NmEquipeVisitante = value
        End Set
    End Property

    Private m_NmCategoria As String

    Public Property NmCategoria() As String
        Get
            Return m_NmCategoria
        End Get
        Set(ByVal value As String)
            m_NmCategoria = value
        End Set
    End Property

    Private m_NmLocalJogo As String

    Public Property NmLocalJogo() As String
        Get
            Return m_NmLocalJogo
        End Get
        Set(ByVal value As String)
            m_NmLocalJogo = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as a String rather than a date type, so no parsing or format check happens here; the
    ''' getter returns whatever text the caller built.
    ''' </summary>
    Private m_DtJogo As String

    Public Property DtJogo() As String
        Get
            Return m_DtJogo
        End Get
        Set(ByVal value As String)
            m_DtJogo = value
        End Set
    End Property

    ''' <summary>
    ''' Non-nullable TimeSpan, so an unset start reads as TimeSpan.Zero (00:00:00) instead of
    ''' Nothing.
    ''' </summary>
    Private m_HrInicio As TimeSpan

    Public Property HrInicio() As TimeSpan
        Get
            Return m_HrInicio
        End Get
        Set(ByVal value As TimeSpan)
            m_HrInicio = value
        End Set
    End Property

    ''' <summary>
    ''' No rule keeps it later than HrInicio; a smaller value is stored as-is and appears unchanged
    ''' in TxInicioTerminoJogo.
    ''' </summary>
    Private m_HrTermino As TimeSpan

    Public Property HrTermino() As TimeSpan
        Get
            Return m_HrTermino
        End Get
        Set(ByVal value As TimeSpan)
            m_HrTermino = value
        End Set
    End Property

    ''' <summary>
    ''' Built on each read from TimeSpan.ToString(), which uses the constant format
    ''' [-][d.]hh:mm:ss[.fffffff]. HrInicio 19:30 and HrTermino 21:05 give "19:30:00 / 21:05:00",
    ''' and an object never filled gives "00:00:00 / 00:00:00". A span of a day or more gains a day
    ''' part, e.g. 1.02:00:00.
    ''' </summary>
    Public ReadOnly Property TxInicioTerminoJogo() As String
        Get
            Return HrInicio.ToString() + " / " + HrTermino.ToString()
        End Get
    End Property

    Private m_NmFederacao As String

    Public Property NmFederacao() As String
        Get
            Return m_NmFederacao
        End Get
        Set(ByVal value As String)
            m_NmFederacao = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False; no other member reads it, so setting it changes nothing within this
    ''' class.
    ''' </summary>
    Private m_PossuiRelatorio As Boolean

    Public Property PossuiRelatorio() As Boolean
        Get
            Return m_PossuiRelatorio
        End Get
        Set(ByVal value As Boolean)
            m_PossuiRelatorio = value
        End Set
    End Property

    ''' <summary>
    ''' Byte array stored by reference, not copied; it is Nothing until set, so check it before use.
    ''' </summary>
    Private m_XVermelho As Byte()

    Public Property XVermelho() As Byte()
        Get
            Return m_XVermelho
        End Get
        Set(ByVal value As Byte())
            m_XVermelho = value
        End Set
    End Property

    ''' <summary>
    ''' Each name String and its Assinatura array are set separately, so one may be filled while the
    ''' other stays Nothing; consumers should not assume both are present.
    ''' </summary>
    Private m_ArbitroPrincipal As String

    Public Property ArbitroPrincipal() As String
        Get
            Return m_ArbitroPrincipal
        End Get
        Set(ByVal value As String)
            m_ArbitroPrincipal = value
        End Set
    End Property

    ''' <summary>
    ''' The setter keeps the caller's array itself, so editing that array later changes what this
    ''' getter returns.
    ''' </summary>
    Private m_AssinaturaArbitroPrincipal As Byte()

    Public Property AssinaturaArbitroPrincipal() As Byte()
        Get
            Return m_AssinaturaArbitroPrincipal
        End Get
        Set(ByVal value As Byte())
            m_AssinaturaArbitroPrincipal = value
        End Set
    End Property

    Private m_Arbitro1 As String

    Public Property Arbitro1() As String
        Get
            Return m_Arbitro1
        End Get
        Set(ByVal value As String)
            m_Arbitro1 = value
        End Set
    End Property

    Private m_AssinaturaArbitro1 As Byte()

    Public Property AssinaturaArbitro1() As Byte()
        Get
            Return m_AssinaturaArbitro1
        End Get
        Set(ByVal value As Byte())
            m_AssinaturaArbitro1 = value
        End Set
    End Property

    Private m_Arbitro2 As String

    Public Property Arbitro2() As String
        Get
            Return m_Arbitro2
        End Get
        Set(ByVal value As String)
            m_Arbitro2 = value
        End Set
    End Property

    Private m_AssinaturaArbitro2 As Byte()

    Public Property AssinaturaArbitro2() As Byte()
        Get
            Return m_AssinaturaArbitro2
        End Get
        Set(ByVal value As Byte())
            m_AssinaturaArbitro2 = value
        End Set
    End Property

    Private m_Apontador As String

    Public Property Apontador() As String
        Get
            Return m_Apontador
        End Get
        Set(ByVal value As String)
            m_Apontador = value
        End Set
    End Property

    Private m_AssinaturaApontador As Byte()

    Public Property AssinaturaApontador() As Byte()
        Get
            Return m_AssinaturaApontador
        End Get
        Set(ByVal value As Byte())
            m_AssinaturaApontador = value
        End Set
    End Property

    Private m_Cronometrista As String

    Public Property Cronometrista() As String
        Get
            Return m_Cronometrista
        End Get
        Set(ByVal value As String)
            m_Cronometrista = value
        End Set
    End Property

    Private m_AssinaturaCronometrista As Byte()

    Public Property AssinaturaCronometrista() As Byte()
        Get
            Return m_AssinaturaCronometrista
        End Get
        Set(ByVal value As Byte())
            m_AssinaturaCronometrista = value
        End Set
    End Property

    Private m_Operador24 As String

    Public Property Operador24() As String
        Get
            Return m_Operador24
        End Get
        Set(ByVal value As String)
            m_Operador24 = value
        End Set
    End Property

    Private m_AssinaturaOperador24 As Byte()

    Public Property AssinaturaOperador24() As Byte()
        Get
            Return m_AssinaturaOperador24
        End Get
        Set(ByVal value As Byte())
            m_AssinaturaOperador24 = value
        End Set
    End Property

    ''' <summary>
    ''' Free text with no length limit or trimming here; it is the only String in the name block
    ''' with no Assinatura partner.
    ''' </summary>
    Private m_TxObservacao As String

    Public Property TxObservacao() As String
        Get
            Return m_TxObservacao
        End Get
        Set(ByVal value As String)
            m_TxObservacao = value
        End Set
    End Property

    Private m_Representante As String

    Public Property Representante() As String
        Get
            Return m_Representante
        End Get
        Set(ByVal value As String)
            m_Representante = value
        End Set
    End Property

    Private m_AssinaturaRepresentante As Byte()

    Public Property AssinaturaRepresentante() As Byte()
        Get
            Return m_AssinaturaRepresentante
        End Get
        Set(ByVal value As Byte())
            m_AssinaturaRepresentante = value
        End Set
    End Property
    
    ''' <summary>
    ''' This array and AssinaturaProtestoVisitante have no name String beside them and are
    ''' independent of each other and of any flag in this class.
    ''' </summary>
    Private m_AssinaturaProtestoCasa As Byte()
    
    Public Property AssinaturaProtestoCasa() As Byte()
        Get
            Return m_AssinaturaProtestoCasa
        End Get
        Set(ByVal value As Byte())
            m_AssinaturaProtestoCasa = value
        End Set
    End Property
    
    Private m_AssinaturaProtestoVisitante As Byte()
    
    Public Property AssinaturaProtestoVisitante() As Byte()
        Get
            Return m_AssinaturaProtestoVisitante
        End Get
        Set(ByVal value As Byte())
            m_AssinaturaProtestoVisitante = value
        End Set
    End Property

End Class
