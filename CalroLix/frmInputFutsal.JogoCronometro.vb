Imports GALRANIA.Dados
Imports GALRANIA.Tools

''' <summary>
''' Futsal: loading the screen, score, timeouts, action list and the clock with its per-player
''' two-minute countdowns (built like the handball and football 7 screens).
''' </summary>
Partial Public Class frmInputFutsal
    Inherits System.Windows.Forms.Form

    Private bMontaTela As Boolean = True

    Private Sub frmInputFutsal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            bMontaTela = True
            ' Every tick of the clock and of the players' timers runs on this form's thread.
            Timer1.SynchronizingObject = Me
            AddHandler Timer1.Elapsed, AddressOf Timer1_Tick

            Dim csJg As New csJogo
            Dim csC As New csCompeticao
            csJg.GetDetail(__Parametros.CodJogo)
            csC.GetDetail(csJg.CODCOMPETICAO)
            iNumMaxEtapa = csC.QTDPERIODOS
            iTempoTotal = __Parametros.iTempoPeriodo

            ' The clock state is kept in Tempo_Jogo_<game>.txt as "<period>-<seconds>-<period number>".
            filename = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tempo_Jogo_" & __Parametros.CodJogo & ".txt")
            If System.IO.File.Exists(filename) Then
                Dim str() As String = System.IO.File.ReadAllText(filename).Split("-"c)
                iTempo = str(1)
                iNumEtapa = str(2)
                If iNumEtapa > iNumMaxEtapa Then iTempoTotal = __Parametros.iTempoProrrogacao
            End If
            lblPeriodo.Text = "   " & TextoPeriodo(iNumEtapa) & "   "

            carregarJogo()
            limparGrids()

            iTempo -= 1
            Timer1_Tick(Nothing, Nothing)

            ' A kick-off team already stored means the game is under way.
            If csJg.CODTIMESAIDA <> 0 Then
                bPrimeiro = False
                btnIniciarJogo.Text = "Finalizar Jogo"
                HabilitaCronometro()
            End If
            If csJg.DATTERMINO <> Nothing Then
                finalizarJogo()
            End If
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - frmInputFutsal_Load - linha: " & Erl())), "Load", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
        bMontaTela = False
    End Sub

    ''' <summary>
    ''' "P1", "P2" for the periods, "E1", "E2" for extra time.
    ''' </summary>
    Private Function TextoPeriodo(ByVal iEtapa As Integer) As String
        Return IIf(iEtapa > iNumMaxEtapa, "E" & (iEtapa - iNumMaxEtapa), "P" & iEtapa)
    End Function

    ''' <summary>
    ''' Goals (46) of the team outside the shoot-out plus own goals (53) of the other team.
    ''' </summary>
    Private Sub carregaPontos(ByVal iCodTime As Integer)
        Try
            Dim csAJ As New csAcaojogo
            Dim lst = csAJ.GetDetail(String.Empty).Where(Function(a) a.CODJOGO = __Parametros.CodJogo).ToList()
            Dim iOutro As Integer = IIf(iCodTime = __Parametros.CodEquipeA, __Parametros.CodEquipeB, __Parametros.CodEquipeA)
            Dim iPontos As Integer = (From AJ In lst Where (AJ.CODFUNDAMENTO = 46 And AJ.CODTIME = iCodTime And AJ.NOMCTRPROCESSO <> "frmSeteMetros") Or (AJ.CODFUNDAMENTO = 53 And AJ.CODTIME = iOutro)).Count
            If iCodTime = __Parametros.CodEquipeA Then
                btnPontosEquipeA.Text = iPontos
            Else
                btnPontosEquipeB.Text = iPontos
            End If
        Catch ex As Exception
            Throw New Exception(Properties.TrataErro(New Exception(ex.Message & " - carregaPontos - linha: " & Erl())))
        End Try
    End Sub

    ''' <summary>
    ''' Reloads both scores and stores them in the game.
    ''' </summary>
    Private Sub AtualizaPlacar()
        carregaPontos(__Parametros.CodEquipeA)
        carregaPontos(__Parametros.CodEquipeB)
        Dim csJg As New csJogo
        csJg.GetDetail(__Parametros.CodJogo)
        csJg.QTDPLACAREQUIPEA = CInt(btnPontosEquipeA.Text)
        csJg.QTDPLACAREQUIPEB = CInt(btnPontosEquipeB.Text)
        csJg.Submit()
    End Sub

    ''' <summary>
    ''' One timeout button per period and team, green (and enabled, to delete it) when the team asked
    ''' for it.
    ''' </summary>
    Private Sub carregaPedidoTempo(ByVal iCodTime As Integer, ByVal bEquipeCasa As Boolean)
        Try
            Dim b1 As Button = IIf(bEquipeCasa, btnTempoCasa1, btnTempoVisitante1)
            Dim b2 As Button = IIf(bEquipeCasa, btnTempoCasa2, btnTempoVisitante2)
            b1.BackColor = Color.Transparent
            b2.BackColor = Color.Transparent
            Dim csPT As New csPedidotempo
            For Each PT In csPT.GetDetail(String.Empty).Where(Function(x) x.CODJOGO = __Parametros.CodJogo And x.CODTIME = iCodTime)
                If PT.NUMETAPA = 1 Then b1.BackColor = Color.Green
                If PT.NUMETAPA = 2 Then b2.BackColor = Color.Green
            Next
            b1.Enabled = b1.BackColor = Color.Green
            b2.Enabled = b2.BackColor = Color.Green
        Catch ex As Exception
            Throw New Exception(Properties.TrataErro(New Exception(ex.Message & " - carregaPedidoTempo - linha: " & Erl())))
        End Try
    End Sub

    ''' <summary>
    ''' Fills the action list of this game, newest first, and selects the row at index.
    ''' </summary>
    Private Sub carregaAcao(Optional ByVal index As Integer = 0)
        Try
            Dim csAJ As New csAcaojogo
            Dim csF As New csFundamento
            Dim csT As New csTime
            Dim csEJ As New csEscalacaojogo
            Dim dt As New DataTable
            dt.Columns.Add("cod_acao", Type.GetType("System.Int32"))
            dt.Columns.Add("Num_Tipo_Acao", Type.GetType("System.String"))
            dt.Columns.Add("num_etapa", Type.GetType("System.String"))
            dt.Columns.Add("tempo", Type.GetType("System.String"))
            dt.Columns.Add("Nom_Fundamento", Type.GetType("System.String"))
            dt.Columns.Add("Num_Camisa", Type.GetType("System.String"))
            dt.Columns.Add("Nom_Time", Type.GetType("System.String"))

            Dim lstF = csF.GetDetail(String.Empty)
            Dim lstT = csT.GetDetail(String.Empty)
            Dim lstEJ = csEJ.GetDetail(String.Empty).Where(Function(a) a.CODJOGO = __Parametros.CodJogo).ToList()
            For Each AJ In csAJ.GetDetail(String.Empty).Where(Function(a) a.CODJOGO = __Parametros.CodJogo).OrderByDescending(Function(x) x.NUMSEQUENCIA)
                Dim r As DataRow = dt.NewRow
                Dim iCod As Integer = AJ.CODFUNDAMENTO
                Dim F = lstF.Where(Function(x) x.PKCODFUNDAMENTO = iCod).ToList
                Dim iTime As Integer = AJ.CODTIME
                Dim T = lstT.Where(Function(x) x.PKCODTIME = iTime).ToList
                Dim iAtl As Integer = AJ.CODATLETA
                Dim EJ = lstEJ.Where(Function(x) x.CODATLETA = iAtl And iAtl <> 0).ToList
                r("cod_acao") = AJ.PKCODACAOJOGO
                r("Num_Tipo_Acao") = "0"
                r("num_etapa") = TextoPeriodo(AJ.NUMETAPA)
                r("tempo") = Format(Date.MinValue.AddSeconds(AJ.QTDTEMPOJOGO), "mm:ss")
                r("Nom_Fundamento") = If(F.Count > 0, If(iCod = 46, "GOL", If(iCod = 53, "GOL CONTRA", F(0).NOMFUNDAMENTO)), "")
                r("Num_Camisa") = If(EJ.Count > 0, CStr(EJ(0).NUMCAMISA), If(AJ.CODPROFISSIONALFILIADO <> 0, "COMISSÃO", ""))
                r("Nom_Time") = If(T.Count > 0, T(0).NOMTIME, "")
                dt.Rows.Add(r)
            Next
            dgvAcoes.DataSource = dt
            dgvAcoes.ClearSelection()
            If dgvAcoes.Rows.Count > index Then dgvAcoes.Rows(index).Selected = True
        Catch ex As Exception
            Throw New Exception(Properties.TrataErro(New Exception(ex.Message & " - carregaAcao - linha: " & Erl())))
        End Try
    End Sub

    ''' <summary>
    ''' Stores one action at the current period and clock, with the next sequence number and the
    ''' score as it stands.
    ''' </summary>
    Private Function InserirAcao(ByVal iCodFundamento As Integer, ByVal iCodAtleta As Integer, ByVal iCodProfissional As Integer, ByVal iCodTime As Integer) As Integer
        Dim csAJ As New csAcaojogo
        Dim csJg As New csJogo
        csJg.GetDetail(__Parametros.CodJogo)
        Dim lst = csAJ.GetDetail(String.Empty).Where(Function(a) a.CODJOGO = __Parametros.CodJogo).ToList()
        With csAJ
            .LimpaVar()
            .CODJOGO = __Parametros.CodJogo
            .CODFUNDAMENTO = iCodFundamento
            .CODATLETA = iCodAtleta
            .CODPROFISSIONALFILIADO = iCodProfissional
            .CODTIME = iCodTime
            .NUMETAPA = iNumEtapa
            .NUMSEQUENCIA = IIf(lst.Count > 0, lst.Select(Function(x) x.NUMSEQUENCIA).DefaultIfEmpty(0).Max + 10, 10)
            .QTDTEMPOJOGO = Math.Max(iTempo, 0)
            .DATTEMPOCORRIDO = Date.MinValue.AddSeconds(Math.Max(iTempo, 0))
            .QTDPLACAREQUIPEA = csJg.QTDPLACAREQUIPEA
            .QTDPLACAREQUIPEB = csJg.QTDPLACAREQUIPEB
            .DATCTRINCLUSAO = Date.Now
            .NOMCTRACESSO = __Parametros.NomAcesso
            .NOMCTRPROCESSO = "INPUT FUTSAL"
            .Submit()
        End With
        Return csAJ.PKCODACAOJOGO
    End Function

    ''' <summary>
    ''' Called by FrmTimeSaida once the kick-off team is stored.
    ''' </summary>
    Public Sub IniciaJogo(ByVal frm As FrmTimeSaida)
        ' Closing (not disposing) lets ShowDialog return and enable this screen again.
        frm.Close()
        Dim csJg As New csJogo
        csJg.GetDetail(__Parametros.CodJogo)
        If csJg.CODTIMESAIDA <> 0 Then
            btnIniciarJogo.Text = "Finalizar Jogo"
            bPrimeiro = False
            HabilitaCronometro()
            limparGrids()
        End If
    End Sub

    ''' <summary>
    ''' The clock buttons start disabled and are enabled once the game has its kick-off team.
    ''' </summary>
    Private Sub HabilitaCronometro()
        btnStart.Enabled = True
        btnAddTempo.Enabled = True
        btnRetTempo.Enabled = True
    End Sub

    ''' <summary>
    ''' Called by the shoot-out form when it ends: the game is finished as by the finish button.
    ''' </summary>
    Public Sub FechaDisputa(ByVal frmDS As frmSeteMetros)
        FinalizarPartida(False)
        frmDS.Close()
    End Sub

    ''' <summary>
    ''' Stores the end of the game and its score, then locks the screen.
    ''' </summary>
    Private Sub FinalizarPartida(ByVal bPergunta As Boolean)
        If bPergunta Then
            If MessageBox.Show("Deseja finalizar o jogo?" & IIf(iTempo <> iTempoTotal, " O tempo de jogo ainda não acabou.", ""), "Finalizar Jogo", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        End If
        AtualizaPlacar()
        Dim csJg As New csJogo
        csJg.GetDetail(__Parametros.CodJogo)
        csJg.DATTERMINO = Date.Now
        csJg.Submit()
        finalizarJogo()
        If TypeOf Me.ParentForm Is frmPrincipalSistema Then CType(Me.ParentForm, frmPrincipalSistema).CarregarSistemas()
    End Sub

    ''' <summary>
    ''' Stops the clock and disables every entry control; the shoot-out button then opens its report
    ''' when there is one.
    ''' </summary>
    Public Sub finalizarJogo()
        Timer1.Stop()
        mudancaCronometro(True)
        For Each b As Control In New Control() {btnGol, btnGolContra, btnCartaoAmarelo, btnCartaoVermelho, btnFaltaDireta, btnFaltaIndireta, btnFaltaVantagem, btnStart, btnAddTempo, btnRetTempo, btnIniciarJogo, lblPeriodoPosterior, lblTempoCasa, lblTempoVisitante, btnTempoCasa1, btnTempoCasa2, btnTempoVisitante1, btnTempoVisitante2, dgvAcoes}
            b.Enabled = False
        Next
        btnDisputaPenalti.Text = "RELATÓRIO DA DISPUTA DE " & vbCrLf & "PENALTIS"
        Dim csAJ As New csAcaojogo
        btnDisputaPenalti.Enabled = csAJ.GetDetail(String.Empty).Where(Function(a) a.CODJOGO = __Parametros.CodJogo).Any(Function(x) x.NOMCTRPROCESSO = "frmSeteMetros")
    End Sub

#Region "Cronômetro"

    ''' <summary>
    ''' One second of the clock. At 1 s the period start (INICIO ETAPA) is logged; the tick after the
    ''' period's end stops the clock and logs FIM ETAPA. Called directly with Nothing to show the
    ''' clock after a load or a period change.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)
        Try
            If iTempo < iTempoTotal Then
                iTempo += 1
                MostraTempo()
                If iTempo = 1 AndAlso source IsNot Nothing Then InserirEtapa("INICIO ETAPA")
            Else
                Timer1.Stop()
                mudancaCronometro(True)
                btnStart.Image = My.Resources.Resources.btn_start
                btnStart.Enabled = False
                btnAddTempo.Enabled = False
                btnRetTempo.Enabled = False
                If source IsNot Nothing Then InserirEtapa("FIM ETAPA")
            End If
        Catch ex As Exception
            Timer1.Stop()
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - Timer1_Tick - linha: " & Erl())))
        End Try
    End Sub

    Private Sub InserirEtapa(ByVal sNome As String)
        Dim csF As New csFundamento
        Dim lst = csF.GetDetail(String.Empty).Where(Function(FU) FU.NOMFUNDAMENTO = sNome And FU.CODMODALIDADEESPORTIVA = __Parametros.CodModalidade).ToList
        If lst.Count > 0 Then
            InserirAcao(lst(0).PKCODFUNDAMENTO, 0, 0, 0)
            carregaAcao(0)
        End If
    End Sub

    ''' <summary>
    ''' Shows the clock as mm:ss and keeps its state in the clock file.
    ''' </summary>
    Private Sub MostraTempo()
        lblTempo.Text = (Math.Max(iTempo, 0) \ 60).ToString("00") & ":" & (Math.Max(iTempo, 0) Mod 60).ToString("00")
        If filename <> String.Empty Then System.IO.File.WriteAllText(filename, TextoPeriodo(iNumEtapa) & "-" & iTempo & "-" & iNumEtapa)
    End Sub

    ''' <summary>
    ''' A player's countdown ticks with the clock.
    ''' </summary>
    Private Sub Falta_Tick(ByVal sender As Object, ByVal iCodAtleta As Integer, ByVal iCodTime As Integer, ByVal e As System.Timers.ElapsedEventArgs)
        Try
            AtualizaAtletas(iCodAtleta, iCodTime, False, 1)
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - Falta_Tick - linha: " & Erl())), "Tempo Tick", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' bAtivo = False starts the player's countdown, True stops it.
    ''' </summary>
    Private Sub TimerAtleta(ByVal iCodAtleta As Integer, ByVal bAtivo As Boolean, ByVal iCodTime As Integer)
        For Each item As csFaltaTimer In IIf(iCodTime = __Parametros.CodEquipeA, timerFaltaTimeA, timerFaltaTimeB)
            If item.iCodAtleta = iCodAtleta Then
                item.Tempo.SynchronizingObject = Me
                item.bAtivo = Not bAtivo
                If bAtivo Then item.Tempo.Stop() Else item.Tempo.Start()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Moves the player's countdown (column Tempo of the starters grid) iPasso seconds down, or up
    ''' when bAdicionaTempo; at 00:00 the countdown stops and the team may be completed again. With no
    ''' step (a grid reload) the countdown is only checked.
    ''' </summary>
    Private Sub AtualizaAtletas(ByVal iCodAtleta As Integer, ByVal iCodTime As Integer, ByVal bAdicionaTempo As Boolean, Optional ByVal iPasso As Integer = 0)
        Dim dt As DataTable = IIf(iCodTime = __Parametros.CodEquipeA, dgvTitularCasa.DataSource, dgvTitularVisitante.DataSource)
        If dt Is Nothing Then Exit Sub
        For Each row As DataRow In dt.Select("codAtleta = " & iCodAtleta)
            Dim s() As String = CStr(row("Tempo")).Split(":"c)
            Dim iSeg As Integer = 0
            If s.Length = 2 Then iSeg = Val(s(0)) * 60 + Val(s(1))
            If iSeg <= 0 Then
                TimerAtleta(iCodAtleta, True, iCodTime)
                Exit Sub
            End If
            iSeg = Math.Min(iSeg + IIf(bAdicionaTempo, iPasso, -iPasso), 120)
            row("Tempo") = (iSeg \ 60).ToString("00") & ":" & (iSeg Mod 60).ToString("00")
            If iSeg = 0 Then
                TimerAtleta(iCodAtleta, True, iCodTime)
                Dim csA As New csAtleta
                csA.GetDetail(iCodAtleta)
                MessageBox.Show("Terminaram os 2 minutos da expulsão de " & csA.NOMATLETA & ". A equipe pode ser completada.", "Punição Esgotada", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Next
    End Sub

    ''' <summary>
    ''' bPausa stops the running countdowns, False starts them again with the clock.
    ''' </summary>
    Private Sub mudancaCronometro(ByVal bPausa As Boolean)
        For Each item In timerFaltaTimeA.Concat(timerFaltaTimeB)
            If item.bAtivo Then
                If bPausa Then item.Tempo.Stop() Else item.Tempo.Start()
            End If
        Next
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Try
            If Timer1.Enabled = False Then
                Timer1.Start()
                btnStart.Image = My.Resources.Resources.btn_stop
                btnAddTempo.Enabled = False
                btnRetTempo.Enabled = False
                mudancaCronometro(False)
            Else
                Timer1.Stop()
                btnStart.Image = My.Resources.Resources.btn_start
                btnAddTempo.Enabled = True
                btnRetTempo.Enabled = True
                mudancaCronometro(True)
            End If
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - btnStart_Click - linha: " & Erl())), "Cronometro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    Private Sub btnAddTempo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTempo.Click
        Try
            If iTempo = iTempoTotal Then
                MessageBox.Show("Tempo máximo do periodo atingido.", "Tempo esgotado", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                iTempo += 1
                MostraTempo()
                ' The countdowns follow the manual steps of the clock.
                For Each item In timerFaltaTimeA.Concat(timerFaltaTimeB).Where(Function(x) x.bAtivo).ToList
                    AtualizaAtletas(item.iCodAtleta, item.iCodTime, False, 1)
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - btnAddTempo_Click - linha: " & Erl())), "Adicionar Tempo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    Private Sub btnRetTempo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetTempo.Click
        Try
            If iTempo = 0 Then
                MessageBox.Show("O relogio já está zerado.", "Tempo zerado", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                iTempo -= 1
                MostraTempo()
                For Each item In timerFaltaTimeA.Concat(timerFaltaTimeB).Where(Function(x) x.bAtivo).ToList
                    AtualizaAtletas(item.iCodAtleta, item.iCodTime, True, 1)
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - btnRetTempo_Click - linha: " & Erl())), "Retirar Tempo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Next period: only once the current one has run its full time; extra time only with a tied
    ''' score and when the competition has it.
    ''' </summary>
    Private Sub lblPeriodoPosterior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPeriodoPosterior.Click
        Try
            If iTempo <> iTempoTotal Then
                MessageBox.Show("O tempo do periodo ainda não acabou.", "Tempo", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim csC As New csCompeticao
            Dim csJg As New csJogo
            csJg.GetDetail(__Parametros.CodJogo)
            csC.GetDetail(csJg.CODCOMPETICAO)
            If iNumEtapa + 1 > csC.QTDPERIODOS + csC.QTDPRORROGACAO Then
                MessageBox.Show("Não há outro período. Caso o jogo esteja empatado, deve-se realizar a disputa de pênaltis.", "Pênaltis", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If iNumEtapa + 1 = csC.QTDPERIODOS + 1 And btnPontosEquipeA.Text <> btnPontosEquipeB.Text Then
                MessageBox.Show("O jogo não está empatado. Logo, não é possível ir para a prorrogação.", "Terminado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            iNumEtapa += 1
            iTempoTotal = IIf(iNumEtapa > csC.QTDPERIODOS, __Parametros.iTempoProrrogacao, __Parametros.iTempoPeriodo)
            iTempo = -1
            lblPeriodo.Text = "   " & TextoPeriodo(iNumEtapa) & "   "
            Timer1_Tick(Nothing, Nothing)
            btnStart.Enabled = True
            btnAddTempo.Enabled = True
            btnRetTempo.Enabled = True
            ' The accumulated fouls count per half.
            FaltasAcumulada(__Parametros.CodEquipeA, True)
            FaltasAcumulada(__Parametros.CodEquipeB, False)
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - lblPeriodoPosterior_Click - linha: " & Erl())), "Troca Periodo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    Private Sub txtClick_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtClick.KeyDown
        Try
            ' The Ctrl key starts and stops the clock.
            If e.KeyValue = 17 Then btnStart_Click(Nothing, Nothing)
            txtClick.Clear()
            txtClick.Focus()
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - txtClick_KeyDown - linha: " & Erl())), "TxtClick", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
