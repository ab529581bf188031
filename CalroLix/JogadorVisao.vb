''' <summary>
''' Holds one row of figures and flags with no behaviour beyond field access. Most numbers are
''' Nullable, so Nothing can mark an absent value, while the PeriodoFalta, NrPeriodoEntrada and
''' Boolean members fall back to 0 or False. Totals and counts are stored, never derived from the
''' detail fields beside them, so whoever fills the object must keep them in step.
''' </summary>
Public Class JogadorVisao

    Private m_NmJogador As String

    Public Property NmJogador() As String
        Get
            Return m_NmJogador
        End Get
        Set(ByVal value As String)
            m_NmJogador = value
        End Set
    End Property

    ''' <summary>
    ''' Nullable TimeSpan: Nothing marks no recorded time, distinct from TimeSpan.Zero; check
    ''' HasValue before reading Value, which throws InvalidOperationException when empty.
    ''' </summary>
    Private m_TempoJogado As Nullable(Of TimeSpan)
    
    Public Property TempoJogado() As Nullable(Of TimeSpan)
        Get
            Return m_TempoJogado
        End Get
        Set(ByVal value As Nullable(Of TimeSpan))
            m_TempoJogado = value
        End Set
    End Property
    
    ''' <summary>
    ''' Stored on its own and not counted from the Falta1–Falta5 slots, so NrFaltas = 2 with three
    ''' Falta strings set is possible.
    ''' </summary>
    Private m_NrFaltas As Nullable(Of Integer)
    
    Public Property NrFaltas() As Nullable(Of Integer)
        Get
            Return m_NrFaltas
        End Get
        Set(ByVal value As Nullable(Of Integer))
            m_NrFaltas = value
        End Set
    End Property
    
    ''' <summary>
    ''' NrPontosP1 to NrPontosP4 and NrPontosPE are separate nullable slots; a slot left as Nothing
    ''' means no figure, not zero.
    ''' </summary>
    Private m_NrPontosP1 As Nullable(Of Integer)
    
    Public Property NrPontosP1() As Nullable(Of Integer)
        Get
            Return m_NrPontosP1
        End Get
        Set(ByVal value As Nullable(Of Integer))
            m_NrPontosP1 = value
        End Set
    End Property
    
    Private m_NrPontosP2 As Nullable(Of Integer)
    
    Public Property NrPontosP2() As Nullable(Of Integer)
        Get
            Return m_NrPontosP2
        End Get
        Set(ByVal value As Nullable(Of Integer))
            m_NrPontosP2 = value
        End Set
    End Property
    
    Private m_NrPontosP3 As Nullable(Of Integer)
    
    Public Property NrPontosP3() As Nullable(Of Integer)
        Get
            Return m_NrPontosP3
        End Get
        Set(ByVal value As Nullable(Of Integer))
            m_NrPontosP3 = value
        End Set
    End Property
    
    Private m_NrPontosP4 As Nullable(Of Integer)
    
    Public Property NrPontosP4() As Nullable(Of Integer)
        Get
            Return m_NrPontosP4
        End Get
        Set(ByVal value As Nullable(Of Integer))
            m_NrPontosP4 = value
        End Set
    End Property
    
    Private m_NrPontosPE As Nullable(Of Integer)
    
    Public Property NrPontosPE() As Nullable(Of Integer)
        Get
            Return m_NrPontosPE
        End Get
        Set(ByVal value As Nullable(Of Integer))
            m_NrPontosPE = value
        End Set
    End Property
    
    ''' <summary>
    ''' Not computed from the slots above: with NrPontosP1 = 4 and NrPontosP2 = 6 set, this still
    ''' reads Nothing until assigned. Summing the slots with + in VB yields Nothing if any operand
    ''' is Nothing, so a caller deriving it must handle empty slots first.
    ''' </summary>
    Private m_NrPontosTotal As Nullable(Of Integer)
    
    Public Property NrPontosTotal() As Nullable(Of Integer)
        Get
            Return m_NrPontosTotal
        End Get
        Set(ByVal value As Nullable(Of Integer))
            m_NrPontosTotal = value
        End Set
    End Property
    
    ''' <summary>
    ''' A String, unlike the nullable Integer numbers around it, so leading zeros or non-digit text
    ''' are kept exactly as given.
    ''' </summary>
    Private m_NrRegistro As String
    
    Public Property NrRegistro() As String
        Get
            Return m_NrRegistro
        End Get
        Set(ByVal value As String)
            m_NrRegistro = value
        End Set
    End Property
    
    Private m_NrCamisa As Nullable(Of Integer)
    
    Public Property NrCamisa() As Nullable(Of Integer)
        Get
            Return m_NrCamisa
        End Get
        Set(ByVal value As Nullable(Of Integer))
            m_NrCamisa = value
        End Set
    End Property
    
    Private m_NrE As Nullable(Of Integer)
    
    Public Property NrE() As Nullable(Of Integer)
        Get
            Return m_NrE
        End Get
        Set(ByVal value As Nullable(Of Integer))
            m_NrE = value
        End Set
    End Property

    ''' <summary>
    ''' Five fixed Falta slots, each paired with a PeriodoFalta Integer of the same digit; there is
    ''' no sixth, so a caller holding more entries has nowhere to put them here.
    ''' </summary>
    Private m_Falta1 As String

    Public Property Falta1() As String
        Get
            Return m_Falta1
        End Get
        Set(ByVal value As String)
            m_Falta1 = value
        End Set
    End Property

	''' <summary>
	''' Plain Integer, so an empty slot reads 0 while its Falta string is Nothing; test the string,
	''' not this value, to see whether the slot is used.
	''' </summary>
	Private m_PeriodoFalta1 As Integer

	Public Property PeriodoFalta1() As Integer
        Get
            Return m_PeriodoFalta1
        End Get
        Set(ByVal value As Integer)
            m_PeriodoFalta1 = value
        End Set
    End Property
    
    Private m_Falta2 As String
    
    Public Property Falta2() As String
        Get
            Return m_Falta2
        End Get
        Set(ByVal value As String)
            m_Falta2 = value
        End Set
    End Property
    
    Private m_PeriodoFalta2 As Integer
    
    Public Property PeriodoFalta2() As Integer
        Get
            Return m_PeriodoFalta2
        End Get
        Set(ByVal value As Integer)
            m_PeriodoFalta2 = value
        End Set
    End Property
    
    Private m_Falta3 As String
    
    Public Property Falta3() As String
        Get
            Return m_Falta3
        End Get
        Set(ByVal value As String)
            m_Falta3 = value
        End Set
    End Property
    
    Private m_PeriodoFalta3 As Integer
    
    Public Property PeriodoFalta3() As Integer
        Get
            Return m_PeriodoFalta3
        End Get
        Set(ByVal value As Integer)
            m_PeriodoFalta3 = value
        End Set
    End Property
    
    Private m_Falta4 As String
    
    Public Property Falta4() As String
        Get
            Return m_Falta4
        End Get
        Set(ByVal value As String)
            m_Falta4 = value
        End Set
    End Property
    
    Private m_PeriodoFalta4 As Integer
    
    Public Property PeriodoFalta4() As Integer
        Get
            Return m_PeriodoFalta4
        End Get
        Set(ByVal value As Integer)
            m_PeriodoFalta4 = value
        End Set
    End Property
    
    Private m_Falta5 As String
    
    Public Property Falta5() As String
        Get
            Return m_Falta5
        End Get
        Set(ByVal value As String)
            m_Falta5 = value
        End Set
    End Property
    
    Private m_PeriodoFalta5 As Integer
    
    Public Property PeriodoFalta5() As Integer
        Get
            Return m_PeriodoFalta5
        End Get
        Set(ByVal value As Integer)
            m_PeriodoFalta5 = value
        End Set
    End Property

    ''' <summary>
    ''' EhTitular and Jogou default to False and are set independently; no code here derives one
    ''' from the other.
    ''' </summary>
    Private m_EhTitular As Boolean

    Public Property EhTitular() As Boolean
        Get
            Return m_EhTitular
        End Get
        Set(ByVal value As Boolean)
            m_EhTitular = value
        End Set
    End Property

    Private m_Jogou As Boolean

    Public Property Jogou() As Boolean
        Get
            Return m_Jogou
        End Get
        Set(ByVal value As Boolean)
            m_Jogou = value
        End Set
    End Property

    ''' <summary>
    ''' Non-nullable, so it reads 0 when never set; a stored 0 and an unset value look the same.
    ''' </summary>
    Private m_NrPeriodoEntrada As Integer

    Public Property NrPeriodoEntrada() As Integer
        Get
            Return m_NrPeriodoEntrada
        End Get
        Set(ByVal value As Integer)
            m_NrPeriodoEntrada = value
        End Set
    End Property
    
    ''' <summary>
    ''' Name casing as written; the array reference is stored and returned, not copied, so the
    ''' caller's later edits show through.
    ''' </summary>
    Private m_fundoTItular As Byte()
    
    Public Property fundoTItular() As Byte()
        Get
            Return m_fundoTItular
        End Get
        Set(ByVal value As Byte())
            m_fundoTItular = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False; nothing here limits how many objects may have it set to True.
    ''' </summary>
    Private m_StCapitao As Boolean

    Public Property StCapitao() As Boolean
        Get
            Return m_StCapitao
        End Get
        Set(ByVal value As Boolean)
            m_StCapitao = value
        End Set
    End Property

End Class
