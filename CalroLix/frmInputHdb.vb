' Holds the layout fields and per-match state of a Windows Forms screen that shows two teams side
' by side, each with an athlete grid and a staff grid, next to action buttons, a clock panel and a
' grid of recorded actions. The constructor builds every WithEvents control through
' InitializeComponent, so those fields stay Nothing until it returns. The private fields carry the
' current selection, the stage counters, the elapsed time and per-team lists. The Dispose override
' releases the component container before the base form disposes itself.
Imports DPUruNet
Imports DPUruNet.CaptureResult
Imports System
Imports System.IO.Ports
Imports System.Threading
Imports System.Timers

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInputHdb
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents panel1 As System.Windows.Forms.Panel
    Friend WithEvents panel5 As System.Windows.Forms.Panel
    Friend WithEvents pnlEquipeCasa As System.Windows.Forms.Panel
    Friend WithEvents panel3 As System.Windows.Forms.Panel
    Friend WithEvents pnlEquipeVisitante As System.Windows.Forms.Panel
    Friend WithEvents panel20 As System.Windows.Forms.Panel
    Friend WithEvents painelAcao2 As System.Windows.Forms.Panel
    Friend WithEvents panel23 As System.Windows.Forms.Panel
    Friend WithEvents dataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents btnLanceALance As CalroLix.btnPadrao
    Friend WithEvents btnObservacao As CalroLix.btnPadrao
    Friend WithEvents btnProtesto As CalroLix.btnPadrao
    Friend WithEvents btnVisualizarSumula As CalroLix.btnPadrao
    Friend WithEvents lblTempo As System.Windows.Forms.Label
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents btnRetTempo As System.Windows.Forms.Button
    Friend WithEvents btnAddTempo As System.Windows.Forms.Button
    Friend WithEvents pnlCronometro As System.Windows.Forms.Panel
    ''' <summary>
    ''' Team A and team B each get an athlete grid and a staff grid, so each pair of column fields
    ''' below repeats with an A or B suffix.
    ''' </summary>
    Friend WithEvents DtgTimeA As System.Windows.Forms.DataGridView
    Friend WithEvents DtgProfissionalA As System.Windows.Forms.DataGridView
    Friend WithEvents DtgTimeB As System.Windows.Forms.DataGridView
    Friend WithEvents DtgProfissionalB As System.Windows.Forms.DataGridView
    Friend WithEvents BtnAdvertencia As System.Windows.Forms.Button
    Friend WithEvents BtnExclusao As System.Windows.Forms.Button
    Friend WithEvents Pnl7Metros As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Btn7Errado As System.Windows.Forms.Button
    Friend WithEvents Btn7Certo As System.Windows.Forms.Button
    Friend WithEvents BtnGol As System.Windows.Forms.Button
    Friend WithEvents BtnDesqualificacao As System.Windows.Forms.Button
    Friend WithEvents txtClick As System.Windows.Forms.TextBox
    Friend WithEvents dgvAcoes As System.Windows.Forms.DataGridView
    Friend WithEvents codProfissionalA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomProfissionalA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents funcaoProfissionalA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codProfissionalB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomProfissionalB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents funcaoProfissionalB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tempo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnDeletarAcao As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnEditarAcao As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents btnFaltas As CalroLix.btnPadrao
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents BtnFalta3 As CalroLix.btnFalta
    Friend WithEvents BtnFalta4 As CalroLix.btnFalta
    ''' <summary>
    ''' The athlete columns for each team run code, number, name, time, and the B set mirrors the A
    ''' set.
    ''' </summary>
    Friend WithEvents codAtletaA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents numAtletaA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomAtletaA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TempoA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codAtletaB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents numAtletaB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomAtletaB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TempoB As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' The selected athlete code, the selected team code and bCasaVisitante start at their defaults
    ''' of 0 and False until set.
    ''' </summary>
    Private iCodAtletaSelecionado As Integer
    Private iCodTimeSelecionado As Integer
    Private bCasaVisitante As Boolean
    ''' <summary>
    ''' The stage counter starts at 1 with a ceiling of 2.
    ''' </summary>
    Private iNumMaxEtapa As Integer = 2
    Private iNumEtapa As Integer = 1
    Private iTempo As Integer = 0
    ''' <summary>
    ''' Declared as Object, so the True stored here is boxed rather than held as a Boolean.
    ''' </summary>
    Private bMontaTela As Object = True
    Private iTempoTotal As Integer = 0
    ''' <summary>
    ''' The minute and second text starts empty rather than "00".
    ''' </summary>
    Dim minutos As String = String.Empty
    Dim segundos As String = String.Empty
    Dim filename As String = String.Empty

    ''' <summary>
    ''' The interval is 1000 ms, but a System.Timers.Timer does not tick until it is started or
    ''' enabled. Without a SynchronizingObject, its Elapsed event runs on a thread-pool thread, not
    ''' the UI thread.
    ''' </summary>
    Dim Timer1 As New System.Timers.Timer(1000)
    ''' <summary>
    ''' Team A and team B keep separate lists of csFaltaTimer, so entries for one team never mix
    ''' with the other's.
    ''' </summary>
    Dim timerFaltaTimeA As New List(Of csFaltaTimer)
    Dim timerFaltaTimeB As New List(Of csFaltaTimer)

    ''' <summary>
    ''' The athlete lists are created empty per team here and hold clsAtletasHDB items.
    ''' </summary>
    Dim lAtletasA As New List(Of clsAtletasHDB)
    Dim lAtletasB As New List(Of clsAtletasHDB)

    ''' <summary>
    ''' InitializeComponent must stay the first call, because every control field above is Nothing
    ''' until it runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' A disposing value of False means the call came from finalization, so the managed
            ' component container is left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even when disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
