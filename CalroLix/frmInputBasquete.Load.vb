' Runs when the basketball scoring form loads, and also swaps button images and the cursor on
' hover. On load it reads the current game record, launches the sync process for online games,
' wires the timer handlers, and finishes or starts the game depending on its state. It then
' restores the clock from two text files named after the game code. Tempo_Corrido holds elapsed
' seconds. Tempo_Jogo holds "period-secondsLeft-stage". When Tempo_Jogo exists the method returns
' early, so CarregarJogo only runs on the path where that file is absent.
Imports System.Timers
Imports System.IO
Imports GALRANIA.Dados
Partial Public Class frmInputBasquete
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can bind to them; btnAcaoValorC gets its
    ''' hover image swap further down.
    ''' </summary>
    Private WithEvents btnAcaoValorC As System.Windows.Forms.Button
    Private WithEvents btnFaltaBancoB2 As System.Windows.Forms.Button
    Private WithEvents btnFaltaBancoBC As System.Windows.Forms.Button
    Private WithEvents btnFaltaTecnicaC2 As System.Windows.Forms.Button
    Private WithEvents btnFaltaTecnicaCC As System.Windows.Forms.Button
    Private WithEvents btnFaltaDesqualificanteD2 As System.Windows.Forms.Button
    Private WithEvents btnFaltaDesqualificanteDC As System.Windows.Forms.Button
    Private WithEvents btnFaltaBancoB1 As System.Windows.Forms.Button
    Private WithEvents btnFaltaTecnicaC1 As System.Windows.Forms.Button
    Private WithEvents btnFaltaDesqualificanteD1 As System.Windows.Forms.Button


    ''' <summary>
    ''' Read-only views over the M_ backing fields; nothing in this file assigns those fields.
    ''' </summary>
    Public ReadOnly Property iSequencia As Integer
        Get
            Return M_iSequencia
        End Get
    End Property
    Public ReadOnly Property iTempo As Integer
        Get
            Return M_iTempo
        End Get
    End Property
    Public ReadOnly Property sData As String
        Get
            Return M_sData
        End Get
    End Property
    Public ReadOnly Property sDataInclusao As String
        Get
            Return M_sDataInclusao
        End Get
    End Property


    ''' <summary>
    ''' Starts ESumulaSync.exe from the application folder, but only when VerificaConexaoInternet
    ''' returns true, no process of that name is running, and the executable exists. Failures are
    ''' reported with a message box and never rethrown.
    ''' </summary>
    Private Sub ValidarConexaoJogoOnline()
        If VerificaConexaoInternet() Then
            ' GetProcessesByName matches the name without the .exe extension, so one running
            ' instance is enough to skip the launch.
            Dim aProcesso() As Process = Process.GetProcessesByName("ESumulaSync")
            Dim processarTicker As Boolean = (aProcesso.Length > 0)

            ''se não tiver com nenhum "ticker" rodando
            ''valida se o arquivo existe
            ''se existir abre o ticker

            If Not processarTicker Then
                If File.Exists(AppDomain.CurrentDomain.BaseDirectory & "ESumulaSync.exe") Then
                    Try
                        Dim processo = Process.Start(AppDomain.CurrentDomain.BaseDirectory & "ESumulaSync.exe")
                        ' Process.Start returns Nothing when it starts no new process resource,
                        ' which is reported separately from an exception.
                        If IsNothing(processo) Then
                            MsgBox("Jogo Online - Não foi possível iniciar o processo!")
                        End If
                    Catch ex As Exception
                        ' Shows the inner exception's message when there is one, otherwise the
                        ' exception's own message, trimmed.
                        MsgBox("Jogo Online - Erro! - " & If(ex.InnerException IsNot Nothing, ex.InnerException, ex).Message.ToString.Trim())
                    End Try
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Every call adds another subscription, so each Elapsed event runs the handler once per call
    ''' made; Load calls this once.
    ''' </summary>
    Private Sub VincularTickTimer()
        AddHandler Timer1.Elapsed, AddressOf Timer1_Tick
        AddHandler Timer2.Elapsed, AddressOf Timer2_Tick
    End Sub

    ''' <summary>
    ''' Builds a path for a per-game file. When running under \bin\Debug\, that segment is replaced,
    ''' so "C:\App\bin\Debug\" with "Tempo_Jogo_5.txt" becomes "C:\App\Tempo_Jogo_5.txt", the
    ''' project folder. Otherwise the name is appended after an extra backslash.
    ''' </summary>
    Private Function ObterArquivoLocal(ByVal nomeArquivo As String)
        If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
            Return Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\" & nomeArquivo)
        Else
            Return AppDomain.CurrentDomain.BaseDirectory & "\" & nomeArquivo
        End If
    End Function

    Private Sub frmInput_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Dim cij As New csJogo
            Dim csa As New csAcaojogo
            ' Loads the game selected in __Parametros.CodJogo; every later decision reads this
            ' record.
            cij.GetDetail(__Parametros.CodJogo)

            If cij.INDJOGOONLINE Then
                ValidarConexaoJogoOnline()
            End If

            VincularTickTimer()

            Dim conteudo As String = String.Empty

            ' caminho is the clock file, holding period label, seconds left and stage separated by
            ' "-".
            Dim caminho As String = ObterArquivoLocal("Tempo_Jogo_" & cij.PKCODJOGO & ".txt")
            ' filename is a form-level field, not a local, so the elapsed-time path stays
            ' available outside this method.
            filename = ObterArquivoLocal("Tempo_Corrido_" & cij.PKCODJOGO & ".txt")

            ''OBTEM TEMPO CORRIDO

            If cij.DATTERMINO <> Nothing Or __Parametros.SumulaValidada Then
                FinalizarJogo()
            End If


            ' Runs independently of the check above, so a game with a termination date that was
            ' never started goes through both calls.
            If Not cij.INDJOGOINICIADO Then
                IniciarJogo()
            End If



            ' Timer2 is started whenever the elapsed-time file exists, whether the read succeeded
            ' or the value was rebuilt. Without the file, Timer2 is not started here.
            If File.Exists(filename) Then
                Try
                    tempoCorrido = File.ReadAllText(filename)
                Catch ex As Exception
                    ' The elapsed-time file could not be read, so the elapsed time is rebuilt from
                    ' the latest play that has a game time recorded
                    ' (QTDTEMPOJOGO of -1 means none).
                    Dim items = (From AJ In csa.GetDetail(String.Empty) Where AJ.QTDTEMPOJOGO <> -1 Order By AJ.DATTEMPOCORRIDO Descending Select New With {.DATTEMPOCORRIDO = AJ.DATTEMPOCORRIDO, .QTDTEMPOJOGO = AJ.QTDTEMPOJOGO})
                    ' items(0) is the play with the latest DATTEMPOCORRIDO; only its time-of-day
                    ' part is used.
                    If items.Count > 0 Then
                        'MANTER O ULTIMO TEMPO CORRIDO REGISTRADO
                        'VERIFICAR SE O TEMPO CORRENTE JA FOI ATUALIZADO
                        'SE FOR MAIOR QUE QTDTEMPOJOGO<- ABATER O TEMPO A MAIS
                        'GRAVAR
                        With items(0)
                            ' Converts the time of day to seconds, e.g. 00:12:30 gives 0 + 720 +
                            ' 30 = 750.
                            Dim horas As Integer = (.DATTEMPOCORRIDO.Hour * 3600)
                            Dim minutos As Integer = (.DATTEMPOCORRIDO.Minute * 60)
                            Dim segundos As Integer = .DATTEMPOCORRIDO.Second
                            tempoCorrido = horas + minutos + segundos
                            If File.Exists(caminho) Then
                                Try
                                    conteudo = File.ReadAllText(caminho)
                                    ' valor is the seconds-left field of the clock file; a
                                    ' malformed file lands in the empty Catch, and tempoCorrido
                                    ' keeps the time-of-day seconds.
                                    Dim valor As Integer = conteudo.Split("-")(1)

                                    Dim cod As Integer = 0
                                    ' cod stays 0 unless the play's game time is below the seconds
                                    ' left. In that case it takes the full period length for a
                                    ' two-character period label, or the overtime length
                                    ' otherwise.
                                    If .QTDTEMPOJOGO < valor Then
                                        If Trim(conteudo.Split("-")(0)).Length = 2 Then
                                            cod = __Parametros.iTempoPeriodo
                                        Else
                                            cod = __Parametros.iTempoProrrogacao
                                        End If
                                    End If

                                    ' Worked example: tempoCorrido 750, QTDTEMPOJOGO 300, valor
                                    ' 420, two-character label, iTempoPeriodo 600. That gives cod
                                    ' 600 and 750 + 300 + 180 = 1230. With QTDTEMPOJOGO 500, cod
                                    ' is 0 and the result is 750 + 80 = 830.
                                    tempoCorrido += .QTDTEMPOJOGO + (cod - valor)

                                Catch ex2 As Exception

                                End Try
                            End If

                        End With
                    End If
                End Try
                Timer2.Start()
            End If


            ' The clock file's presence decides clock mode; its three "-" fields restore the
            ' period label on both buttons, the seconds left and the stage number.
            If File.Exists(caminho) Then
                pnlCronometro.Visible = True
                usarCronometro = True

                btnStart.Enabled = True
                conteudo = File.ReadAllText(caminho)
                btnPeriodoAtual1.Text = conteudo.Split("-")(0)
                btnPeriodoAtual2.Text = conteudo.Split("-")(0)
                timeLeft = conteudo.Split("-")(1)
                iNumEtapa = conteudo.Split("-")(2)
                carregarPeriodo()
                ' Splits the seconds into minutes and seconds and pads each part to two
                ' characters, so 425 seconds shows as "07:05".
                minutos = Math.Truncate(timeLeft / 60)
                segundos = timeLeft Mod 60
                lblTempo.Text() = IIf(minutos.Length = 1, "0" & minutos, minutos) & ":" & IIf(segundos.Length = 1, "0" & segundos, segundos)
                txtClick.Focus()
                ' Time adjustment is allowed only while Timer1 is stopped.
                btnAddTempo.Enabled = (Not Timer1.Enabled)
                btnRetTempo.Enabled = (Not Timer1.Enabled)
                btnAjustaTempo.Enabled = (Not Timer1.Enabled)
                ' Leaves before CarregarJogo and the focus call at the end; this path relies on
                ' the restored clock state alone.
                Exit Sub

            Else

                ' Without the clock file, the current value of usarCronometro decides whether the
                ' clock panel is shown. This method only sets it to True on the branch above.
                If Not usarCronometro Then

                    pnlCronometro.Visible = False
                    btnStart.Enabled = False
                    btnAddTempo.Enabled = False
                    btnRetTempo.Enabled = False

                Else
                    pnlCronometro.Visible = True
                    btnStart.Enabled = True
                End If

                If usarCronometro Then

                    Dim ultimoTempo As Integer = 0
                    ' ultimoTempo is the highest stage among plays with a game time, and stays 0 when no such
                    ' play exists.
                    If (From AJ In csa.GetDetail(String.Empty) Where AJ.QTDTEMPOJOGO <> -1).Count > 0 Then
                        ultimoTempo = (From AJ In csa.GetDetail(String.Empty) Where AJ.QTDTEMPOJOGO <> -1 Select AJ.NUMETAPA).Max
                    End If

                    ' With no timed play, an empty clock (timeLeft 0) is reset to the full period
                    ' for a two-character period label, or to the overtime length otherwise.
                    If ultimoTempo = 0 Then
                        If btnPeriodoAtual1.Text.Length = 2 And timeLeft = 0 Then

                            timeLeft = __Parametros.iTempoPeriodo
                            ' Shows whole minutes only, and "/" yields a Double, so 600 seconds
                            ' shows "10" and 630 shows "10.5".
                            lblTempo.Text = (__Parametros.iTempoPeriodo / 60).ToString
                        Else
                            If timeLeft = 0 Then

                                timeLeft = __Parametros.iTempoProrrogacao
                                lblTempo.Text = (__Parametros.iTempoProrrogacao / 60).ToString
                            End If

                        End If
                    Else

                        ' The clock is only reset when the latest timed stage is not beyond
                        ' iNumEtapa; the reset rule is the same as in the no-play branch.
                        If Not (ultimoTempo > iNumEtapa) Then

                            If btnPeriodoAtual1.Text.Length = 2 And timeLeft = 0 Then
                                'Periodo
                                timeLeft = __Parametros.iTempoPeriodo
                                lblTempo.Text = (__Parametros.iTempoPeriodo / 60).ToString

                            Else
                                If timeLeft = 0 Then
                                    'Prorrogação
                                    timeLeft = __Parametros.iTempoProrrogacao
                                    lblTempo.Text = (__Parametros.iTempoProrrogacao / 60).ToString

                                End If

                            End If
                        End If
                    End If
                End If
            End If

            ' Reached only when the clock file is absent, after the clock defaults are settled.
            CarregarJogo()
            txtClick.Focus()
        Catch ex As Exception
            ' Any failure during load is wrapped with the method name and Erl() and shown through
            ' TrataErro instead of propagating.
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - frmInput_Load - linha: " & Erl())))
        End Try
    End Sub

#Region "Efeitos para os botões de exlusão de tempo"

    ''' <summary>
    ''' The two delete-time buttons show a hand cursor for the whole form while hovered and restore
    ''' the default on leave.
    ''' </summary>
    Private Sub BtnExcluirTempo2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExcluirTempo2.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub BtnExcluirTempo2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExcluirTempo2.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub BtnExcluirTempo1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExcluirTempo1.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub BtnExcluirTempo1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExcluirTempo1.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Efeitos dos botões de ação"

    ''' <summary>
    ''' Each action button swaps to its "ativo" image on hover and back on leave; the 1, 2 and 3
    ''' point buttons have their own image pairs.
    ''' </summary>
    Private Sub btnAcao1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcao1.MouseHover
        btnAcao1.BackgroundImage = My.Resources.botao_arremesso_1pt_ativo
    End Sub
    Private Sub btnAcao1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcao1.MouseLeave
        btnAcao1.BackgroundImage = My.Resources.botao_arremesso_1pt
    End Sub
    Private Sub btnAcao2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcao2.MouseHover
        btnAcao2.BackgroundImage = My.Resources.botao_arremesso_2pts_ativo
    End Sub
    Private Sub btnAcao2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcao2.MouseLeave
        btnAcao2.BackgroundImage = My.Resources.botao_arremesso_2pts
    End Sub
    Private Sub btnAcao3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcao3.MouseHover
        btnAcao3.BackgroundImage = My.Resources.botao_arremesso_3pts_ativo
    End Sub
    Private Sub btnAcao3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcao3.MouseLeave
        btnAcao3.BackgroundImage = My.Resources.botao_arremesso_3pts
    End Sub
    ''' <summary>
    ''' The six foul buttons (4 to 8 and 10) all share the botao_falta image pair.
    ''' </summary>
    Private Sub BtnAcao8_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAcao8.MouseHover
        BtnAcao8.BackgroundImage = My.Resources.botao_falta_ativo
    End Sub
    Private Sub btnAcao7_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcao7.MouseHover
        btnAcao7.BackgroundImage = My.Resources.botao_falta_ativo
    End Sub
    Private Sub btnAcao10_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcao10.MouseHover
        btnAcao10.BackgroundImage = My.Resources.botao_falta_ativo
    End Sub
    Private Sub btnAcao4_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcao4.MouseHover
        btnAcao4.BackgroundImage = My.Resources.botao_falta_ativo
    End Sub
    Private Sub btnAcao5_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcao5.MouseHover
        btnAcao5.BackgroundImage = My.Resources.botao_falta_ativo
    End Sub
    Private Sub btnAcao6_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcao6.MouseHover
        btnAcao6.BackgroundImage = My.Resources.botao_falta_ativo
    End Sub
    Private Sub BtnAcao8_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAcao8.MouseLeave
        BtnAcao8.BackgroundImage = My.Resources.botao_falta
    End Sub
    Private Sub btnAcao7_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcao7.MouseLeave
        btnAcao7.BackgroundImage = My.Resources.botao_falta
    End Sub
    Private Sub btnAcao10_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcao10.MouseLeave
        btnAcao10.BackgroundImage = My.Resources.botao_falta
    End Sub
    Private Sub btnAcao4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcao4.MouseLeave
        btnAcao4.BackgroundImage = My.Resources.botao_falta
    End Sub
    Private Sub btnAcao5_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcao5.MouseLeave
        btnAcao5.BackgroundImage = My.Resources.botao_falta
    End Sub
    Private Sub btnAcao6_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcao6.MouseLeave
        btnAcao6.BackgroundImage = My.Resources.botao_falta
    End Sub

#End Region

#Region "Efeitos dos botões para etapa do jogo"

    ''' <summary>
    ''' Stage buttons swap to their "_hover" image while hovered and back on leave.
    ''' </summary>
    Private Sub btnAcaoValor1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcaoValor1.MouseHover
        btnAcaoValor1.BackgroundImage = My.Resources.btn_1_hover
    End Sub
    Private Sub btnAcaoValor2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcaoValor2.MouseHover
        btnAcaoValor2.BackgroundImage = My.Resources.btn_2_hover
    End Sub
    Private Sub btnAcaoValor3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcaoValor3.MouseHover
        btnAcaoValor3.BackgroundImage = My.Resources.btn_3_hover
    End Sub
    Private Sub btnAcaoValorC_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcaoValorC.MouseHover
        btnAcaoValorC.BackgroundImage = My.Resources.btn_c_hover
    End Sub
    Private Sub btnAcaoValor1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcaoValor1.MouseLeave
        btnAcaoValor1.BackgroundImage = My.Resources.btn_1
    End Sub
    Private Sub btnAcaoValor2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcaoValor2.MouseLeave
        btnAcaoValor2.BackgroundImage = My.Resources.btn_2
    End Sub
    Private Sub btnAcaoValor3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcaoValor3.MouseLeave
        btnAcaoValor3.BackgroundImage = My.Resources.btn_3
    End Sub

#End Region

End Class
