' Holds the form's state for stage counting, time counting, a one-second timer and two separate
' lists of csFaltaTimer, and releases designer components on disposal.
Partial Public Class frmInputFutsal
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private iNumMaxEtapa As Integer = 2
    Private iNumEtapa As Integer = 1
    Private iTempo As Integer = 0
    Private iTempoTotal As Integer = 0
    Private minutos As String = String.Empty
    Private segundos As String = String.Empty

    Private filename As String = String.Empty

    ''' <summary>
    ''' The interval is 1000 ms; a System.Timers.Timer raises Elapsed on a thread-pool thread unless
    ''' SynchronizingObject is set.
    ''' </summary>
    Private Timer1 As System.Timers.Timer = New System.Timers.Timer(1000)

    Private timerFaltaTimeA As List(Of csFaltaTimer) = New List(Of csFaltaTimer)
    Private timerFaltaTimeB As List(Of csFaltaTimer) = New List(Of csFaltaTimer)

    Private bPrimeiro As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Being in Finally, base disposal still runs if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
