' Moves the basketball scoresheet form between periods: it adjusts the clock through a dialog,
' reloads a period already recorded, and opens a new one. CarregarNovaEtapa reads the game and
' finds the last recorded period from substitution rows. It then decides whether a new period or
' overtime is allowed and, for a new period, asks for the players on court and records their
' entries before refreshing fouls, timeouts, points, actions and starters. Periods 1–4 are regular
' and 5 onward are overtime. The clock value timeLeft, in seconds, is shared by the adjust dialog,
' DefinirCronometro and a per-game clock file.
Partial Public Class frmInputBasquete
    Inherits System.Windows.Forms.Form

    'Cronômetro


#Region "Ajusta Tempo do Cronometro"
    Private Sub btnAjustaTempo_Click(sender As Object, e As System.EventArgs) Handles btnAjustaTempo.Click
        Try
            ' The last argument is true only for overtime labels such as "PE1", which are longer
            ' than the two-character "P1" to "P4".
            Dim ajustaCronometro As New frmAjustaCronometro(iNumEtapa, timeLeft, btnPeriodoAtual1.Text.Length > 2)
            ajustaCronometro.ShowDialog()
            If ajustaCronometro.TempoAjustado Then
                timeLeft = ajustaCronometro.NovoTempo

                ' timeLeft is in seconds, so 605 gives 10 minutes and 5 seconds, displayed as
                ' "10:05" after single digits are zero-padded.
                minutos = Math.Truncate(timeLeft / 60)
                segundos = (timeLeft Mod 60)

                lblTempo.Text = IIf(minutos.Length = 1, "0" & minutos, minutos) & ":" &
                                    IIf(segundos.Length = 1, "0" & segundos, segundos)
            End If
        Catch ex As Exception
            MessageBox.Show(CStr(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - BtnAcao11_Click - linha: " & Erl()))))
        End Try
    End Sub
#End Region

#Region "Métodos"
    ''' <summary>
    ''' Monta a tela e controles de uma dada etapa já sumulada
    ''' </summary>
    Private Sub MontarFormularioEtapa(etapa As Integer)

        ' Players are cleared first so the actions, points and summary of the chosen period are
        ' drawn on an empty board.
        limpaJogadores(Nothing)
        CarregarAcoes(etapa, 0)
        CarregarPontos(etapa)
        ResumoPontuacao(etapa)
    End Sub

    ''' <summary>
    ''' Chamado ao clicar em Próximo Período
    ''' </summary>
    Private Sub CarregarNovaEtapa(proximaEtapa As Integer)
        Dim jogo As New GALRANIA.Dados.csJogo, competicao As New GALRANIA.Dados.csCompeticao
        jogo.GetDetail(__Parametros.CodJogo)

        Dim atletasEntrada As New List(Of Integer)
        ' The game counts as finished once its end date is set.
        Dim jogoFinalizado As Boolean = jogo.DATTERMINO <> Nothing
        ' Computed before any new substitutions are saved, so it still reflects the periods
        ' recorded so far.
        Dim ultimaEtapa As Integer = ObterUltimaEtapaJogo(jogo.PKCODJOGO)
        Dim proximaEtapaProrrogacao As Boolean = proximaEtapa >= 5
        Dim novoPeriodo As Boolean = proximaEtapa > ultimaEtapa

        'Se o jogo terminou
        If jogoFinalizado Then
            'pode começar uma prorrogação?
            If novoPeriodo Then
                ' A finished game never opens a new period: overtime gets this message, and a
                ' regular period returns silently.
                If proximaEtapaProrrogacao Then
                    MessageBox.Show("O jogo não teve prorrogação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtClick.Focus()
                Else
                    'novo período
                End If
                Return
            Else
                'Editar período existente
            End If
        Else
            ' Walkover games silently refuse overtime and skip the player selection below.
            If jogo.INDWO And proximaEtapaProrrogacao Then Return
            'Se o jogo não acabou, só pode haver ou novo período ou prorrogação
            If novoPeriodo And proximaEtapaProrrogacao And Not (jogo.QTDPLACAREQUIPEA = jogo.QTDPLACAREQUIPEB) Then
                ' Reached only when opening overtime while the two scores differ.
                MessageBox.Show("O jogo só pode ser prorrogado em caso de empate ao final do 4º período.")
                txtClick.Focus()
                Return
            End If

            ' Cancelling the player dialog aborts before anything is recorded or the screen
            ' changes.
            If Not jogo.INDWO And novoPeriodo Then

                Dim frmEntradaAtletas As New frmAtletasInicioPeriodoBasquete(CodTimeA, CodTimeB, proximaEtapa)
                frmEntradaAtletas.ShowDialog()
                If frmEntradaAtletas.Cancelado Then Exit Sub
                atletasEntrada = frmEntradaAtletas.AtletasSelecionados
            End If
        End If
        'Conluída a seleção/cadastro, carrega a tela
        If novoPeriodo Then RegistrarSubstituicoesTrocaPeriodo(atletasEntrada, proximaEtapa)
        ' Entries are saved first, so the loaders below already see the new period's
        ' substitutions.
        CarregarEtapa(jogoFinalizado, proximaEtapa)
        'Cria resumos
        CarregarPontos(proximaEtapa)
        ResumoPontuacao(proximaEtapa)
        CarregarAcoes(proximaEtapa, 0)
        CarregarTitulares()
        ' The period and overtime lengths stored here are what DefinirCronometro uses to reset the
        ' clock.
        competicao.GetDetail(jogo.CODCOMPETICAO)
        __Parametros.iTempoPeriodo = competicao.QTDTEMPOPERIODO
        __Parametros.iTempoProrrogacao = competicao.QTDTEMPOPRORROGACAO
        iNumEtapa = proximaEtapa

        If Not jogoFinalizado Then
            ' Viewing an earlier period of a running game leaves the clock untouched.
            If proximaEtapa < ultimaEtapa Then
                txtClick.Focus()
                Exit Sub
            End If
            If usarCronometro Then
                ' For a new period ultimaEtapa is still the previous one, so the clock is reset
                ' rather than resumed.
                DefinirCronometro(proximaEtapa, ultimaEtapa)
                ' The clock file follows the new period, so a game reopened now starts there.
                IO.File.WriteAllText(ObterArquivoLocal("Tempo_Jogo_" & __Parametros.CodJogo & ".txt"), btnPeriodoAtual1.Text & "-" & timeLeft & "-" & iNumEtapa)
            End If
        End If
        txtClick.Focus()
    End Sub

    Private Sub DefinirCronometro(proximaEtapa As Integer, ultimaEtapa As Integer)
        ' Equal values mean the current period is reopened, so the remaining seconds come from the
        ' clock file written as "label-seconds-period".
        If ultimaEtapa = proximaEtapa Then
            'retoma cronômetro do ponto onde parou
            Dim path As String

            ' When run from bin\Debug, that folder segment is replaced by the file name, placing
            ' the file two levels up in the project folder.
            If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                path = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\" & "Tempo_Jogo_" & __Parametros.CodJogo & ".txt")
            Else
                path = AppDomain.CurrentDomain.BaseDirectory & "\" & "Tempo_Jogo_" & __Parametros.CodJogo & ".txt"
            End If

            Dim periodo As String = IO.File.ReadAllText(path)
            timeLeft = periodo.Split("-")(1)

            minutos = Math.Truncate(timeLeft / 60)
            segundos = (timeLeft Mod 60)

            lblTempo.Text = IIf(minutos.Length = 1, "0" & minutos, minutos) & ":" &
                                IIf(segundos.Length = 1, "0" & segundos, segundos)

            btnStart.Enabled = True

        Else

            ' The clock resets only when the previous period ran out. Because CarregarEtapa has
            ' already relabelled the period, "P2" selects the regular length, and the label shows
            ' whole minutes, e.g. 600 seconds shows "10".
            If btnPeriodoAtual1.Text.Length = 2 And timeLeft = 0 Then
                'próximo período regular
                timeLeft = __Parametros.iTempoPeriodo
                lblTempo.Text = __Parametros.iTempoPeriodo / 60
                btnStart.Enabled = True
            ElseIf timeLeft = 0 Then

                ' Any label longer than two characters with the clock at zero is overtime.
                btnStart.Enabled = True
                'Próxima prorrogação
                timeLeft = __Parametros.iTempoProrrogacao
                lblTempo.Text = __Parametros.iTempoProrrogacao / 60
            End If
        End If
    End Sub
    ''' <summary>
    ''' Carrega uma dada etapa seguindo os critérios de exibição:
    ''' a) se é quebra ou não
    ''' b) o estado de jogos terminados e normais
    ''' </summary>
    Private Sub CarregarEtapa(jogoFinalizado As Boolean, etapa As Integer)
        ' A finished game shows no accumulated fouls; a running one loads them per team for this
        ' period.
        If jogoFinalizado Then
            limparFaltas()
        Else
            carregaFaltaAcumulada(etapa, CodTimeA)
            carregaFaltaAcumulada(etapa, CodTimeB)
        End If
        CarregaPedidoTempo(etapa, CodTimeA)
        CarregaPedidoTempo(etapa, CodTimeB)
        Dim isProrrogacao As Boolean = etapa >= 5
        If isProrrogacao Then
            ' Period 5 is the first overtime, so it is shown as "PE1".
            Dim periodoProrroga As Integer = etapa - 4
            btnPeriodoAtual1.Text = "PE" & periodoProrroga
            btnPeriodoAtual2.Text = "PE" & periodoProrroga
        Else
            btnPeriodoAtual1.Text = "P" & etapa
            btnPeriodoAtual2.Text = "P" & etapa
        End If

    End Sub
#End Region

#Region "Métodos Novos Períodos"


    ''' <summary>
    ''' Reads every substitution row and filters by game in memory; 0 means nothing is recorded yet.
    ''' </summary>
    Private Function ObterUltimaEtapaJogo(codigoJogo As Integer) As Integer
        Dim substituicao As New GALRANIA.Dados.csSubstituicao()
        Dim etapas As IEnumerable(Of Integer) = (From SU In substituicao.GetDetail(String.Empty) Where SU.CODJOGO = codigoJogo Select SU.NUMETAPA)
        Return If(etapas.Count() = 0, 0, etapas.Max)
    End Function

    Private Sub RegistrarSubstituicoesTrocaPeriodo(codigosAtletasEntrada As List(Of Integer), novaEtapa As Integer)

        ' Called for every new period, even when no entering players were chosen.
        RegistraSaidaTitularesEtapa(novaEtapa)

        If codigosAtletasEntrada.Count > 0 Then
            Dim tempo As Integer

            If (novaEtapa > 4) Then
                tempo = __Parametros.iTempoProrrogacao
            Else
                tempo = __Parametros.iTempoPeriodo
            End If

            ' Entries are stamped at the full period length, the clock's starting value. For
            ' example, 600 seconds gives "10" and "00:10:00", and 300 seconds gives "5", padded to
            ' "05", and "00:05:00".
            Dim minutos As String = tempo / 60
            Dim novotempo As String = IIf(minutos.ToString().Length = 1, "0", "") & minutos
            Dim tempoJogo As String = "00:" + novotempo + ":00"

            For Each codigoAtleta As Integer In codigosAtletasEntrada
                RegistrarEntradaAtleta(codigoAtleta, novaEtapa, tempoJogo)
            Next

        End If
    End Sub

    Private Sub RegistrarEntradaAtleta(codigoAtleta As Integer, proximaEtapa As Integer, tempoJogo As String)

        Dim ENTRADA As New GALRANIA.Dados.csSubstituicao
        Dim escalacaoJogo As New GALRANIA.Dados.csEscalacaojogo()
        Dim escalacoes As List(Of GALRANIA.Dados.csEscalacaojogoFields)

        With ENTRADA

            .LimpaVar()
            .CODJOGO = __Parametros.CodJogo
            .CODATLETAENTRADA = codigoAtleta
            .NUMETAPA = proximaEtapa

            .QTDTEMPOJOGADO = 0
            ' The clock text is stored after today's date in yyyy-MM-dd form.
            .DATTEMPOJOGO = Format(Date.Today, "yyyy-MM-dd") + " " + tempoJogo

            .DATCTRINCLUSAO = Date.Now
            .NOMCTRACESSO = "ESUMULA"
            .NOMCTRPROCESSO = "ESUMULA"

            .Submit()

        End With

        ' The player's lineup row in this game is looked up. Only the first match, if any, is
        ' reloaded by key and marked as a starter.
        escalacoes = escalacaoJogo.GetDetail("cod_atleta = " & codigoAtleta & " and cod_jogo = " & __Parametros.CodJogo)

        If escalacoes.Count > 0 Then
            With escalacaoJogo
                .GetDetail(escalacoes(0).PKCODESCALACAOJOGO)
                .INDTITULAR = True
                .Submit()
            End With
        End If

    End Sub
#End Region 'Próximo Período

End Class
