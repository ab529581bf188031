' Wraps a one-second System.Timers.Timer for one athlete and team. Each Elapsed tick is re-raised
' as Timer_Tick carrying both codes, so one handler can serve many instances. Elapsed fires on a
' thread-pool thread, so handlers that touch forms must marshal to the UI thread.
Imports System.Timers
Public Class csFaltaTimer

    Private m_iCodAtleta As Integer
    ''' <summary>
    ''' The timer is created stopped; callers start it through Tempo. Because the field is
    ''' WithEvents, assigning a new timer through Tempo moves the Elapsed handler to the new timer.
    ''' </summary>
    Private WithEvents m_Tempo As New Timers.Timer(1000)
    Private m_iCodTime As Integer
    Private m_bAtivo As Boolean

    'Eventos
    Public Event Timer_Tick(ByVal sender As Object, ByVal codAtleta As Integer, ByVal iCodTime As Integer, ByVal e As System.Timers.ElapsedEventArgs)

    Private Sub m_Tempo_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles m_Tempo.Elapsed
        RaiseEvent Timer_Tick(sender, m_iCodAtleta, m_iCodTime, e)
    End Sub

    Public Property iCodAtleta() As Integer
        Get
            Return m_iCodAtleta
        End Get
        Set(ByVal value As Integer)
            m_iCodAtleta = value
        End Set
    End Property
    ''' <summary>
    ''' Only stored here. Changing it neither starts nor stops the timer.
    ''' </summary>
    Public Property bAtivo() As Boolean
        Get
            Return m_bAtivo
        End Get
        Set(ByVal value As Boolean)
            m_bAtivo = value
        End Set
    End Property

    Public Property Tempo() As Timers.Timer
        Get
            Return m_Tempo
        End Get
        Set(ByVal value As Timers.Timer)
            m_Tempo = value
        End Set
    End Property

    Public Property iCodTime() As Integer
        Get
            Return m_iCodTime
        End Get
        Set(ByVal value As Integer)
            m_iCodTime = value
        End Set
    End Property
End Class
