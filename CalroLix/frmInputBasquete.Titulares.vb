' Drives part of a basketball scoring form: hover feedback on its buttons, filling the ten
' on-court player slots (five per team) with shirt number, name and foul count, and closing out
' starters when a new period begins. CarregarTitulares clears every slot through LimparJogadores,
' fetches each team's on-court players through ObterAtletasDisponiveisTime and hands each row to
' PreencherJogadorPainel. RegistraSaidaTitularesEtapa checks that the new period has no
' substitutions yet, then calls RegistraSaidaTitularesTime once per team to write exit rows and
' move time into lineup rows. RegistraSaidaTitularesEtapa, LimparJogadores and CarregarTitulares
' rewrap any exception through TrataErro, tagged with the routine name and Erl().
Imports GALRANIA.Dados
Imports GALRANIA.Tools.Properties


Partial Public Class frmInputBasquete
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' V1 to V5 are the slots for the second team (CodEquipeB in CarregarTitulares); each player
    ''' button is paired with the foul button of the same number, and both are reset together by
    ''' LimparJogadores.
    ''' </summary>
    Private WithEvents btnFaltaV1 As CalroLix.btnFalta
    Private WithEvents btnJogadorV1 As CalroLix.btnJogador
    Private WithEvents btnJogadorV2 As CalroLix.btnJogador
    Private WithEvents btnFaltaV2 As CalroLix.btnFalta
    Private WithEvents btnJogadorV3 As CalroLix.btnJogador
    Private WithEvents btnFaltaV3 As CalroLix.btnFalta
    Private WithEvents btnJogadorV4 As CalroLix.btnJogador
    Private WithEvents btnFaltaV4 As CalroLix.btnFalta
    Private WithEvents btnJogadorV5 As CalroLix.btnJogador
    Private WithEvents btnFaltaV5 As CalroLix.btnFalta


#Region "Botoes"


    Private Sub btnAcaoValorC_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcaoValorC.MouseLeave
        btnAcaoValorC.BackgroundImage = My.Resources.btn_c
    End Sub


#Region "Acao Valores"


#End Region


    ''' <summary>
    ''' Each hover/leave pair swaps a button between its highlighted and idle images; the leave
    ''' handler must put the idle image back, or the highlight stays after the pointer is gone.
    ''' </summary>
    Private Sub btnRetornarPeriodo_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRetornarPeriodo.MouseHover
        btnRetornarPeriodo.BackgroundImage = My.Resources.botao_periodo_anterior_mouseover
    End Sub

    Private Sub btnRetornarPeriodo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRetornarPeriodo.MouseLeave
        btnRetornarPeriodo.BackgroundImage = My.Resources.botao_periodo_anterior
    End Sub

    Private Sub btnProximoPeriodo_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProximoPeriodo.MouseHover
        btnProximoPeriodo.BackgroundImage = My.Resources.botao_prox_periodo_mouseover
    End Sub

    Private Sub btnProximoPeriodo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProximoPeriodo.MouseLeave
        btnProximoPeriodo.BackgroundImage = My.Resources.botao_prox_periodo
    End Sub

    ''' <summary>
    ''' These buttons show they are clickable through the hand cursor rather than an image swap; the
    ''' cursor is set on the whole form (Me), so each leave handler must reset it to Default.
    ''' </summary>
    Private Sub btnStart_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnStart_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnAddTempo_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddTempo.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnAddTempo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddTempo.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnRetTempo_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetTempo.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnRetTempo_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetTempo.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub


#End Region


#Region "Titulares"

    ''' <summary>
    ''' Closes out, for both teams, the starters of the period that just ended when play moves to
    ''' novaEtapa; for novaEtapa 3 the exit rows are written with NUMETAPA 2.
    ''' </summary>
    Private Sub RegistraSaidaTitularesEtapa(ByVal novaEtapa As Integer)

        Try

            'COLOCA FOCO DE VOLTA NO CAMPO TEXTO
            txtClick.Focus()

            ' The game is loaded so its PKCODJOGO can scope the check and both team passes below.
            Dim oJogo As New csJogo
            Dim oSubstituicao As New csSubstituicao

            'VERIFICA SE EXISTE ALGUMA SUBSTITUICAO DE TITULARES JA REGISTRADA PARA A NOVA ETAPA
            'CASO JA EXISTA, NAO EXECUTA ESTE PROCEDIMENTO
            Dim SubstituicoesJaRealizadasTitulares As IEnumerable(Of csSubstituicaoFields)

            'OBTEM O JOGO PARA SABER OS DOIS TIMES ATUALMENTE DISPUTANDO O MESMO
            oJogo.GetDetail(__Parametros.CodJogo)

            ' Every substitution row is fetched and filtered in memory; the match is on the new
            ' period number, while the rows written below carry novaEtapa - 1.
            SubstituicoesJaRealizadasTitulares = (From [SUB] In oSubstituicao.GetDetail()
                                                      Where [SUB].NUMETAPA = novaEtapa _
                                                      And [SUB].CODJOGO = oJogo.PKCODJOGO
                                                      )

            ' Any substitution already present in the new period for this game stops the whole
            ' routine, so neither team is processed.
            If SubstituicoesJaRealizadasTitulares.Count > 0 Then
                Exit Sub
            End If

            'Realiza a saida dos jogadores que atuaram apenas no primeiro periodo
            'dos dois times deste jogo
            RegistraSaidaTitularesTime(oJogo.PKCODJOGO, CodTimeA, novaEtapa - 1)
            ' Team B is handled after team A; if team A's pass throws, team B is skipped and the
            ' rows already submitted for team A are not undone here.
            RegistraSaidaTitularesTime(oJogo.PKCODJOGO, CodTimeB, novaEtapa - 1)

        Catch ex As Exception
            Throw New Exception(TrataErro(New Exception(ex.Message & " RegistraSaidaTitularesEtapa - linha: " & Erl())))
        End Try

    End Sub


    ''' <summary>
    ''' For every starter of the team in this game, writes an exit row with zero time, then clears
    ''' INDTITULAR and adds the time taken from that athlete's latest entry row.
    ''' </summary>
    Private Sub RegistraSaidaTitularesTime(ByVal codigoJogo As Integer, ByVal codigoTime As Integer, ByVal etapa As Integer)

        ' One substitution object is reused for every athlete in the loop, which is why each pass
        ' starts with LimpaVar.
        Dim oSubstituicao As New csSubstituicao    'OBJETO PARA CADASTRO
        Dim oEscalacaoJogo As New csEscalacaojogo  'OBJETO PARA ATUALIZACAO DO TEMPO ACUMULADO DO ATLETA

        'IDENTIFICA TODOS OS JOGADORES TITULARES DO NUMERO DE TEMPOS
        '(DIFERENTE DE PRORROGACAO)
        Dim AtletasTitulares As IEnumerable(Of Integer) = (From EJ In oEscalacaoJogo.GetDetail()
                                                       Where EJ.CODTIME = codigoTime _
                                                       And EJ.CODJOGO = codigoJogo _
                                                       And EJ.INDTITULAR = True
                                                       Select EJ.CODATLETA)


        'REGISTRA A SAIDA DAQUELES QUE NAO JOGARAM A PARTE 2 DA PARTIDA
        For Each codigoAtleta As Integer In AtletasTitulares

            With oSubstituicao

                ' Clears the previous athlete's values so that no field left unset below carries
                ' over into this athlete's row.
                .LimpaVar()
                .CODATLETASAIDA = codigoAtleta
                .CODJOGO = codigoJogo
                .NUMETAPA = etapa
                ' The exit row itself records zero time; the time actually played is added to the
                ' athlete's lineup row further down.
                .QTDTEMPOJOGADO = 0
                .DATCTRINCLUSAO = Date.Now
                .NOMCTRACESSO = __Parametros.NomAcesso
                .NOMCTRPROCESSO = "ESUMULA"
                ' Stored as text in the form yyyy-MM-dd 00:00:00, so the clock part of this exit
                ' row is always zero.
                .DATTEMPOJOGO = Format(Date.Today, "yyyy-MM-dd") & " 00:00:00"

                ' Each athlete's exit row is submitted on its own, before that athlete's lineup
                ' row is updated.
                .Submit()

            End With

            Dim EscalacoesJogoAtualizar As List(Of csEscalacaojogoFields)

            ' Filters by __Parametros.CodJogo rather than by the codigoJogo argument; the caller
            ' passes the PKCODJOGO of the game it loaded from that same parameter.
            EscalacoesJogoAtualizar = oEscalacaoJogo.GetDetail("COD_ATLETA = " & codigoAtleta _
                                                              & " and COD_JOGO = " & __Parametros.CodJogo)

            ' With no lineup row the exit row still stands, but INDTITULAR and the accumulated
            ' time are left unchanged.
            If EscalacoesJogoAtualizar.Count > 0 Then
                Dim QtdMinutosAtletaJogando As Integer = 0
                Dim UltimaData As Date

                ' Not filtered by game, so this is the athlete's highest-keyed entry row from any
                ' game. The > 0 condition skips rows without an assigned key.
                Dim UltimasSubstituicoes As IEnumerable(Of csSubstituicaoFields) = (From SU In oSubstituicao.GetDetail()
                                                                             Where SU.CODATLETAENTRADA = codigoAtleta _
                                                                                 And SU.PKCODSUBSTITUICAO > 0
                                                                             Order By SU.PKCODSUBSTITUICAO Descending
                                                                             Take 1)

                ' Count and the (0) index each run this projection over the at most one row chosen
                ' above.
                Dim UltimaSubs As IEnumerable(Of Date) = (From SU In UltimasSubstituicoes
                                                             Select SU.DATTEMPOJOGO)

                If UltimaSubs.Count > 0 Then
                    UltimaData = UltimaSubs(0)
                    ' The value is in seconds: a DATTEMPOJOGO clock of 00:07:30 gives 7*60+30 =
                    ' 450, and the hour is dropped, so 01:02:03 gives 3*1... only minutes and
                    ' seconds count, giving 2*60+3 = 123.
                    QtdMinutosAtletaJogando = (UltimaData.Minute * 60) + UltimaData.Second
                End If

                ' Only the first matching lineup row is updated; GetDetail(pk) reloads that row
                ' into the object so Submit writes it back. Without an entry row the time added is
                ' 0, but INDTITULAR is still cleared.
                With oEscalacaoJogo
                    .GetDetail(EscalacoesJogoAtualizar(0).PKCODESCALACAOJOGO)
                    .INDTITULAR = False
                    .QTDTEMPOJOGADO += QtdMinutosAtletaJogando
                    .Submit()
                End With
            End If

        Next
    End Sub

    ''' <summary>
    ''' Puts all ten slots back to blank: "N/A", athlete and team keys 0, foul label "F:0" in white.
    ''' CarregarTitulares relies on this so that slots a team no longer fills do not keep earlier
    ''' players.
    ''' </summary>
    Private Sub LimparJogadores()
        Try
            btnJogadorC1.Text = "N/A"
            btnJogadorC1._Numero = 0
            btnJogadorC1._PKEquipe = 0
            btnFaltaC1.ForeColor = Color.White
            btnFaltaC1.Text = "F:0"

            btnJogadorC2.Text = "N/A"
            btnJogadorC2._Numero = 0
            btnJogadorC2._PKEquipe = 0
            btnFaltaC2.ForeColor = Color.White
            btnFaltaC2.Text = "F:0"

            btnJogadorC3.Text = "N/A"
            btnJogadorC3._Numero = 0
            btnJogadorC3._PKEquipe = 0
            btnFaltaC3.ForeColor = Color.White
            btnFaltaC3.Text = "F:0"

            btnJogadorC4.Text = "N/A"
            btnJogadorC4._Numero = 0
            btnJogadorC4._PKEquipe = 0
            btnFaltaC4.ForeColor = Color.White
            btnFaltaC4.Text = "F:0"

            btnJogadorC5.Text = "N/A"
            btnJogadorC5._Numero = 0
            btnJogadorC5._PKEquipe = 0
            btnFaltaC5.ForeColor = Color.White
            btnFaltaC5.Text = "F:0"

            btnJogadorV1.Text = "N/A"
            btnJogadorV1._Numero = 0
            btnJogadorV1._PKEquipe = 0
            btnFaltaV1.ForeColor = Color.White
            btnFaltaV1.Text = "F:0"

            btnJogadorV2.Text = "N/A"
            btnJogadorV2._Numero = 0
            btnJogadorV2._PKEquipe = 0
            btnFaltaV2.ForeColor = Color.White
            btnFaltaV2.Text = "F:0"

            btnJogadorV3.Text = "N/A"
            btnJogadorV3._Numero = 0
            btnJogadorV3._PKEquipe = 0
            btnFaltaV3.ForeColor = Color.White
            btnFaltaV3.Text = "F:0"

            btnJogadorV4.Text = "N/A"
            btnJogadorV4._Numero = 0
            btnJogadorV4._PKEquipe = 0
            btnFaltaV4.ForeColor = Color.White
            btnFaltaV4.Text = "F:0"

            btnJogadorV5.Text = "N/A"
            btnJogadorV5._Numero = 0
            btnJogadorV5._PKEquipe = 0
            btnFaltaV5.ForeColor = Color.White
            btnFaltaV5.Text = "F:0"

        Catch ex As Exception
            Throw New Exception(TrataErro(New Exception(ex.Message & " LimparJogadores - linha: " & Erl())))
        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds both panels from the database: the first team fills the C slots and the second team
    ''' the V slots, each in shirt-number order.
    ''' </summary>
    Public Sub CarregarTitulares()
        Try
            Dim oTime As New csTime
            Dim oAtleta As New csAtleta
            Dim oEscalacaoJogo As New csEscalacaojogo
            Dim qryAtletas As Object
            Dim contador As Integer
            Dim qryAtletas2 As Object
            Dim qryAtleta2 As Object
            Dim qryAtleta As Object

            LimparJogadores()

            ' The first team's players, ordered by NUMCAMISA, feed slots C1 to C5.
            qryAtletas = ObterAtletasDisponiveisTime(__Parametros.CodEquipeA)

            contador = 1

            'Feito desta maneira ja que um Cursor seria igual em termos de consultas executadas "raw"
            'para o banco de dados
            For Each qryAtleta In qryAtletas
                ' contador maps the nth row to slot n; rows after the fifth are ignored, and with
                ' fewer than five rows the remaining slots keep their cleared values.
                Select Case contador
                    Case 1
                        PreencherJogadorPainel(btnJogadorC1, btnFaltaC1, qryAtleta)
                    Case 2
                        PreencherJogadorPainel(btnJogadorC2, btnFaltaC2, qryAtleta)
                    Case 3
                        PreencherJogadorPainel(btnJogadorC3, btnFaltaC3, qryAtleta)
                    Case 4
                        PreencherJogadorPainel(btnJogadorC4, btnFaltaC4, qryAtleta)
                    Case 5
                        PreencherJogadorPainel(btnJogadorC5, btnFaltaC5, qryAtleta)
                End Select
                contador += 1
            Next

            ' Same pass for the second team, into slots V1 to V5.
            qryAtletas2 = ObterAtletasDisponiveisTime(__Parametros.CodEquipeB)
            contador = 1

            'Feito desta maneira ja que um Cursor seria igual em termos de consultas executadas "raw"
            'para o banco de dados
            For Each qryAtleta2 In qryAtletas2
                Select Case contador
                    Case 1
                        PreencherJogadorPainel(btnJogadorV1, btnFaltaV1, qryAtleta2)
                    Case 2
                        PreencherJogadorPainel(btnJogadorV2, btnFaltaV2, qryAtleta2)
                    Case 3
                        PreencherJogadorPainel(btnJogadorV3, btnFaltaV3, qryAtleta2)
                    Case 4
                        PreencherJogadorPainel(btnJogadorV4, btnFaltaV4, qryAtleta2)
                    Case 5
                        PreencherJogadorPainel(btnJogadorV5, btnFaltaV5, qryAtleta2)
                End Select
                contador += 1
            Next


            'COLOCA FOCO DE VOLTA NO CAMPO TEXTO
            txtClick.Focus()

        Catch ex As Exception
            Throw New Exception(TrataErro(New Exception(ex.Message & " carregaTitulares - linha: " & Erl())))
        End Try
    End Sub


    ''' <summary>
    ''' Has no return type, so the anonymous-type sequence comes back as Object and callers read its
    ''' fields by late binding. Only the team's players on court (INDTITULAR) are returned; no game
    ''' filter is applied, so such rows from every game are returned, ordered by NUMCAMISA.
    ''' </summary>
    Private Function ObterAtletasDisponiveisTime(ByVal codigoTime As Integer)
        'Obtemos os atletas disponiveis (jogadores da escalacao com numero de camisa) de um
        'time para registro de faltas

        Dim oTime As New csTime
        Dim oAtleta As New csAtleta
        Dim oEscalacaoJogo As New csEscalacaojogo
        Dim AtletasEscalacaoJogo As List(Of csEscalacaojogoFields) = oEscalacaoJogo.GetDetail()
        Dim TodosAtletas As List(Of csAtletaFields) = oAtleta.GetDetail()
        Dim TodosTimes As List(Of csTimeFields) = oTime.GetDetail()

        ' Inner joins drop lineup rows whose athlete or team is not found; all three tables are
        ' loaded in full and joined in memory.
        Return (From EJ In AtletasEscalacaoJogo
                            Join ATL In TodosAtletas On ATL.PKCODATLETA Equals EJ.CODATLETA
                            Join TI In TodosTimes On EJ.CODTIME Equals TI.PKCODTIME
                            Where TI.PKCODTIME = codigoTime And EJ.INDTITULAR
                           Order By EJ.NUMCAMISA
                            Select EJ.NUMCAMISA, EJ.INDCAPITAO, EJ.INDTITULAR, ATL.NOMATLETA, ATL.PKCODATLETA, TI.PKCODTIME, EJ.QTDFALTA, ATL.NOMAPELIDOATLETA)

    End Function


    Private Sub PreencherJogadorPainel(ByVal btnJogador As btnJogador, ByVal btnFalta As btnFalta, ByVal atleta As Object)
        ' The nickname wins when it is not empty; the name is then trimmed, lowercased and set to
        ' proper case, so "JOSE DA SILVA" becomes "Jose Da Silva".
        Dim NomeAtleta As String = StrConv(LCase(Trim(IIf(atleta.NOMAPELIDOATLETA <> String.Empty, atleta.NOMAPELIDOATLETA, atleta.NOMATLETA))), VbStrConv.ProperCase)
        Dim NomeSplit() As String = NomeAtleta.Split(" ")

        ' A one-digit shirt gets seven spaces and a longer one six, so names line up: shirt 7
        ' gives "  7       Jose " and shirt 12 gives "  12      Jose ".
        NomeAtleta = "  " & atleta.NUMCAMISA & IIf(atleta.NUMCAMISA.ToString().Length = 1, "       ", "      ") & NomeSplit(0) & " "

        ' A captain gets the initial of the last word only when the name has more than one word
        ' and the first word is under 10 characters: "Jose Da Silva" becomes "  7       Jose S.",
        ' and "(CAP)" is added below.
        If atleta.INDCAPITAO Then
            NomeAtleta = NomeAtleta & IIf(NomeSplit.Length > 1 And NomeSplit(0).Length < 10, NomeSplit(NomeSplit.Count - 1).Substring(0, 1) & ".", "")
        Else
            IIf(NomeSplit.Length > 1, NomeSplit(NomeSplit.Count - 1).Substring(0, 1) & ".", "")
        End If


        btnJogador.Text = NomeAtleta & IIf(atleta.INDCAPITAO = True, "(CAP)", String.Empty)
        ' _Numero holds the athlete's key, not the shirt number; _PKEquipe holds the team key.
        btnJogador._Numero = atleta.PKCODATLETA
        btnJogador._PKEquipe = atleta.PKCODTIME
        ' A DBNull foul count shows as "F:0"; otherwise four or more fouls turn the label red, so
        ' 4 gives "F:4" in red and 3 gives "F:3" in white.
        If Not IsDBNull(atleta.QTDFALTA) Then
            btnFalta.Text = "F:" & atleta.QTDFALTA
            If atleta.QTDFALTA >= 4 Then
                btnFalta.ForeColor = Color.Red
            Else
                btnFalta.ForeColor = Color.White
            End If
        Else
            btnFalta.ForeColor = Color.White
            btnFalta.Text = "F:0"
        End If
    End Sub

#End Region


End Class
