' Holds the state of a basketball data-entry form, together with its Dispose override. The state
' covers team and coach codes, a period counter starting at 1, elapsed-time counters, two
' one-second timers and several flags. Every other field starts at zero, False or an empty string.
Imports System.Threading
Imports System.Timers

Partial Public Class frmInputBasquete
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private CodTimeA As Integer = 0
    Private CodTimeB As Integer = 0
    Private sCodAtletaExcluido As Integer = 0
    Private iNumEtapa As Integer = 1
    Private bCapitaoTecnicoA As Boolean = False
    Private bCapitaoTecnicoB As Boolean = False
    Private CodTecnicoA As Integer = 0
    Private CodTecnicoB As Integer = 0
    Private bCoachEx As Boolean = False

    Private timeLeft As Integer = 0
    ''tempo total de jogo
    Private tempoCorrido As Integer = 0

    ''tempo de jogo
    Private horasCorridas As Integer = 0
    Private minutosCorridos As Integer = 0
    Private segundosCorridos As Integer = 0

    Private minutos As String = String.Empty
    Private segundos As String = String.Empty

    ''usando cronometro
    Private usarCronometro As Boolean = False

    Private filename As String = String.Empty

    ''tempo de descanso dos tempos de falta
    Dim tempoFaltas As String = String.Empty
    Dim sTempoFaltas As String = String.Empty
    ''' <summary>
    ''' Declared without a type, so whether this is Boolean or Object depends on the project's
    ''' Option Infer and Option Strict settings.
    ''' </summary>
    Dim indSituacaoEspecial = False

    ''' <summary>
    ''' The 1000 ms timer stays disabled until started. Its Elapsed event fires on a thread-pool
    ''' thread unless a SynchronizingObject is set.
    ''' </summary>
    Private Timer1 As New Timers.Timer(1000)
    Private Timer2 As New Timers.Timer(1000)
    Private indSextaFalta As Boolean = False

    Dim iPedidoUlt2A As Integer = 0
    Dim iPedidoUlt2B As Integer = 0

    Dim indFaltaBanco As Boolean = False
    Dim indFaltaConversao As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The component list is released only on an explicit dispose; during finalization
            ' (disposing False) managed objects are left untouched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form's resources are freed even if disposing the
            ' component list throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
