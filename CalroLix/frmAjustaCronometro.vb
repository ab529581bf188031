' A dialog that lets the user set a new countdown time for one stage's clock. The constructor
' takes the stage number, the seconds left and whether the stage is in extra time. Load shows
' those seconds as mm:ss. The insert button reads the text back into seconds and checks it against
' the period or extra-time maximum in __Parametros. It then writes a record to a per-game text
' file, exposes the value through NovoTempo and TempoAjustado, and closes; callers read
' TempoAjustado after the form closes.
Imports GALRANIA.Tools

Public Class frmAjustaCronometro

    Private iNumEtapa As Integer
    Private Tempo As Integer = 0
    ''' <summary>
    ''' Chooses which maximum btnInserir_Click enforces: iTempoProrrogacao when True, iTempoPeriodo
    ''' otherwise.
    ''' </summary>
    Private bProrrogacao As Boolean = False
    Private M_NovoTempo As Integer

    Public ReadOnly Property NovoTempo() As Integer
        Get
            Return M_NovoTempo
        End Get
    End Property

    ''' <summary>
    ''' Stays False on cancel, on failed validation, or when writing the file throws.
    ''' </summary>
    Private M_Ajustado As Boolean = False
    Public ReadOnly Property TempoAjustado() As Boolean
        Get
            Return M_Ajustado
        End Get
    End Property

    Sub New(ByVal iEtapa As Integer, ByVal timeleft As Integer, ByVal indProrrogacao As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iNumEtapa = iEtapa
        Tempo = timeleft
        bProrrogacao = indProrrogacao
    End Sub

    Private Sub frmPedidoTempo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try

            Dim sMin As String = String.Empty
            Dim sSeg As String = String.Empty

            ' Tempo / 60 is floating-point division, so Truncate drops the fraction; 125 seconds
            ' gives minutes "2" and seconds "5".
            sMin = Math.Truncate(Tempo / 60)
            sSeg = Tempo Mod 60

            ' Pads single digits with a zero, so 125 seconds shows as "02:05".
            txtTempo.Text = IIf(sMin.Length = 1, "0" & sMin, sMin) & ":" & IIf(sSeg.Length = 1, "0" & sSeg, sSeg)

        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - frmInput_Load - linha: " & Erl())))
        End Try

    End Sub

    Private Sub btnInserir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInserir.Click

        Try

            If txtTempo.Text.Trim = String.Empty Then
                MessageBox.Show("Informe o novo tempo do cronômetro.")
                Exit Sub
            End If

            Dim iSegundos As Integer
            ' Reads by fixed position: characters 1-2 are minutes and 3-4 are seconds, so "0205"
            ' gives 2 * 60 + 5 = 125.
            Dim sMin As String = Mid(txtTempo.Text, 1, 2)
            Dim sSeg As String = Mid(txtTempo.Text, 3, 2)

            ' A two-character entry such as "05" becomes 5 minutes and 0 seconds.
            If sSeg = String.Empty Then
                sSeg = "00"
            End If

            ' Text that CInt cannot convert shows the invalid-value message and leaves the form
            ' open for another try.
            Try
                iSegundos = CInt(sMin) * 60 + CInt(sSeg)
            Catch ex As Exception
                MessageBox.Show("Tempo do cronômetro informado é inválido!", "Valor inválido", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

            ' Limits are in seconds and the message divides by 60, so a limit of 600 reads "10
            ' minutes".
            If Not bProrrogacao And iSegundos > __Parametros.iTempoPeriodo Then
                MessageBox.Show("O tempo máximo é " & (__Parametros.iTempoPeriodo / 60).ToString & " minutos.", "Tempo máximo", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            ElseIf bProrrogacao And iSegundos > __Parametros.iTempoProrrogacao Then
                MessageBox.Show("O tempo máximo é " & (__Parametros.iTempoProrrogacao / 60).ToString & " minutos.", "Tempo máximo", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'Grava o tempo no arquivo texto
            '--------------------------------------------------------------------------------
            Dim strTempoJ As String = String.Empty
            ' When run from bin\Debug, the file goes in the folder above it instead of the
            ' executable's folder.
            If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                strTempoJ = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Tempo_Jogo_" & __Parametros.CodJogo & ".txt")
            Else
                strTempoJ = AppDomain.CurrentDomain.BaseDirectory & "\Tempo_Jogo_" & __Parametros.CodJogo & ".txt"
            End If

100:        Properties.GravarTxt("P" & iNumEtapa & "-" & iSegundos & "-" & iNumEtapa, strTempoJ, IO.FileMode.Create, Nothing)

            ' These are set only after GravarTxt returns, so an exception there leaves
            ' TempoAjustado False.
            M_Ajustado = True
            M_NovoTempo = iSegundos

            MessageBox.Show("Tempo do cronômetro ajustado com sucesso!")
            Close()
            '--------------------------------------------------------------------------------

        Catch ex As Exception
            ' Adds the method name and Erl() to the message before passing it to TrataErro.
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - btnInserir_Click - linha: " & Erl())))
        End Try

    End Sub

    ''' <summary>
    ''' The hand cursor is shown over each clickable control and reset when the pointer leaves.
    ''' </summary>
    Private Sub btnCancelar_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseEnter

        Me.Cursor = Cursors.Hand

    End Sub

    Private Sub btnCancelar_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseLeave

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub panel1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panel1.MouseEnter

        Me.Cursor = Cursors.Hand

    End Sub

    Private Sub panel1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panel1.MouseLeave

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnInserir_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInserir.MouseEnter

        Me.Cursor = Cursors.Hand

    End Sub

    Private Sub btnInserir_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInserir.MouseLeave

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Closes without setting M_Ajustado, so TempoAjustado stays False and NovoTempo stays 0.
        Close()
    End Sub

End Class
