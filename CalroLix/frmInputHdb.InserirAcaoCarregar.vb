' Loads a handball match into the input form and writes the match's actions, time-outs and card
' counts back to the screen. carregarJogo drives loading: it fills each team's athlete and staff
' grids, sets the team names, refreshes scores, time-out counts and accumulated counts, and
' finally calls carregaAcao(0). carregaAtleta rebuilds the per-team lists lAtletasA/B and
' timerFaltaTimeA/B that the rest of the form shares, with one timer per athlete wired to
' Falta_Tick. InserirAcao stores one action row stamped with the clock in lblTempo and a sequence
' number 10 above a previous one. Every method rethrows failures as a new Exception built by
' TrataErro with the method name and Erl.
Imports GALRANIA.Tools.Properties

Partial Public Class frmInputHdb
    Inherits System.Windows.Forms.Form

    Private WithEvents btnPontosEquipeB As System.Windows.Forms.Button
    Private WithEvents btnPontosEquipeA As System.Windows.Forms.Button
    Private WithEvents btnEquipeVisitante As System.Windows.Forms.Button
    Private WithEvents btnEquipeCasa As System.Windows.Forms.Button
    Private WithEvents btnQtdPedidoTempoCasa As btnFalta
    Private WithEvents btnQtdPedidoTempoVisitante As btnFalta
    Private WithEvents BtnCartoesA As btnFalta
    Private WithEvents BtnCartoesB As btnFalta


#Region "PRIVATE METHODS"

    ''' <summary>
    ''' Records one action for fundamento iCodFundamento; with bEtapa the action is stored without
    ''' an athlete and the action list is not reloaded.
    ''' </summary>
    Private Sub InserirAcao(ByVal iCodFundamento As Integer, Optional ByVal bEtapa As Boolean = False)
        Try

            ' Zero in iCodAtletaSelecionado means no athlete is chosen; that only blocks ordinary
            ' actions, never those where bEtapa is True.
            If iCodAtletaSelecionado = 0 And Not bEtapa Then
                MessageBox.Show("Você deve selecionar um atleta primeiro.", "Selecione o atleta!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else


                Dim clsAcao As New GALRANIA.Dados.csAcaojogo
                Dim Oacao As List(Of GALRANIA.Dados.csAcaojogoFields) = clsAcao.GetDetail(String.Empty) ' lista com todas as acoes

                ' Group e get do maior num sequencia de todas as ações
                Dim lAtletasMaxNumSequencia = From AJ In Oacao _
                                    Group AJ By AJ.PKCODACAOJOGO _
                                    Into num_sequencia = Max(AJ.NUMSEQUENCIA)

                ' projeção com máximo num sequencia
                Dim listMaxNumSequencia = From b In lAtletasMaxNumSequencia _
                                Select New With {.num_sequencia = b.num_sequencia}

                With clsAcao
                    .LimpaVar()

                    If Not bEtapa Then
                        .CODATLETA = iCodAtletaSelecionado
                    End If

                    .CODJOGO = __Parametros.CodJogo
                    .DATCTRINCLUSAO = Now
                    .NUMETAPA = iNumEtapa
                    ' Converts the "mm:ss" clock text to seconds, e.g. "12:34" gives 12 * 60 + 34
                    ' = 754. Text without a colon or with non-numeric parts throws, and the catch
                    ' below wraps the error.
                    .QTDTEMPOJOGO = (CDbl(lblTempo.Text.Split(":")(0)) * 60) + CDbl(lblTempo.Text.Split(":")(1))
                    .CODFUNDAMENTO = iCodFundamento

                    .NOMCTRACESSO = __Parametros.NomAcesso
                    .NOMCTRPROCESSO = "INPUT HANDEBOL"

                    'seta o num da sequencia
                    If listMaxNumSequencia.Count > 0 Then
                        ' Takes the last group's maximum and adds 10, e.g. 40 becomes 50; with no
                        ' actions at all the sequence starts at 10.
                        .NUMSEQUENCIA = listMaxNumSequencia(listMaxNumSequencia.Count - 1).num_sequencia + 10
                    Else
                        .NUMSEQUENCIA = 10
                    End If

                    .DATTEMPOCORRIDO = Now

                End With

                ' The action is persisted before carregaAcao(0) reloads the list, so the new row
                ' appears in it.
                clsAcao.Submit()
                If Not bEtapa Then
                    carregaAcao(0)
                End If
            End If
        Catch ex As Exception
            ' Only the message text is carried into the new exception; the original exception
            ' object and its stack trace are not kept.
            Throw New Exception(TrataErro(New Exception(ex.Message & " - InserirAcao - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Grid column widths are set only after carregaAtleta and carregaProfissional assign each
    ''' grid's DataSource, because the columns indexed here exist only once the grid has been bound.
    ''' </summary>
    Sub carregarJogo()
        Try
            Dim jogo As New GALRANIA.Dados.csJogo
            jogo.GetDetail(__Parametros.CodJogo)

            ' Team A is loaded by jogo.CODEQUIPEA, while carregaAtleta chooses the A or B lists by
            ' comparing against __Parametros.CodEquipeA, so both codes must match for the athletes
            ' to land in the team A grid.
            carregaAtleta(jogo.CODEQUIPEA)

            ' definindo tamanho dos campos dos atletas na grid da equipe A
            DtgTimeA.Columns(0).Width = 30
            DtgTimeA.Columns(1).Width = 165
            DtgTimeA.Columns(2).Width = 40

            carregaProfissional(jogo.CODEQUIPEA)

            ' definindo tamanho dos campos dos profissionais
            DtgProfissionalA.Columns(0).Width = 80
            DtgProfissionalA.Columns(1).Width = 155

            carregaAtleta(jogo.CODEQUIPEB)

            ' definindo tamanho dos campos dos atletas na grid da equipe B
            DtgTimeB.Columns(0).Width = 30
            DtgTimeB.Columns(1).Width = 165
            DtgTimeB.Columns(2).Width = 40

            carregaProfissional(jogo.CODEQUIPEB)

            ' definindo tamanho dos campos dos profissionais
            DtgProfissionalB.Columns(0).Width = 80
            DtgProfissionalB.Columns(1).Width = 155

            Dim time As New GALRANIA.Dados.csTime

            ' nome da equipeA
            time.GetDetail(jogo.CODEQUIPEA)
            btnEquipeCasa.Text = time.NOMTIME

            time.LimpaVar()

            '' nome da equipeB
            time.GetDetail(jogo.CODEQUIPEB)
            btnEquipeVisitante.Text = time.NOMTIME

            ' Scores, time-outs and accumulated counts are looked up by the team codes in
            ' __Parametros rather than by the codes read from jogo.
            carregaPontos(__Parametros.CodEquipeA)
            carregaPontos(__Parametros.CodEquipeB)

            PedidoTempo(__Parametros.CodEquipeA, True, False)
            PedidoTempo(__Parametros.CodEquipeB, False, False)

            FaltasAcumulada(__Parametros.CodEquipeA, True)
            FaltasAcumulada(__Parametros.CodEquipeB, False)


            ' The action list is loaded last, after both rosters and all counters are in place.
            carregaAcao(0)

        Catch ex As Exception
            Throw New Exception(TrataErro(New Exception(ex.Message & " - carregarJogo - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the chosen team's athlete and timer lists with new ones, so a second call discards
    ''' the entries built by the previous call.
    ''' </summary>
    Sub carregaAtleta(ByVal iCodTime As Integer)

        Try

            If __Parametros.CodEquipeA = iCodTime Then

                timerFaltaTimeA = New List(Of csFaltaTimer)
                lAtletasA = New List(Of clsAtletasHDB)

            Else
                timerFaltaTimeB = New List(Of csFaltaTimer)
                lAtletasB = New List(Of clsAtletasHDB)
            End If

            Dim escalacao As New GALRANIA.Dados.csEscalacaojogo
            Dim fundamento As New GALRANIA.Dados.csFundamento
            Dim acaojogo As New GALRANIA.Dados.csAcaojogo
            Dim atleta As New GALRANIA.Dados.csAtleta
            Dim Time As New GALRANIA.Dados.csTime


            ' Joins lineup rows, athletes and teams in memory, keeps only team iCodTime and sorts
            ' by shirt number, so the grid rows and the timer list follow the same order.
            Dim Ojogadores = From EJ As GALRANIA.Dados.csEscalacaojogoFields In escalacao.GetDetail(String.Empty), _
                        A As GALRANIA.Dados.csAtletaFields In atleta.GetDetail(String.Empty), _
                        T As GALRANIA.Dados.csTimeFields In Time.GetDetail(String.Empty) _
                        Where EJ.CODATLETA = A.PKCODATLETA And EJ.CODTIME = T.PKCODTIME And T.PKCODTIME = iCodTime _
                        Select EJ.NUMCAMISA, A.NOMATLETA, T.NOMTIME, CODATLETA = A.PKCODATLETA Order By NUMCAMISA

            For Each r In Ojogadores

                If iCodTime = __Parametros.CodEquipeA Then

                    ' Each athlete gets its own csFaltaTimer, tagged with athlete and team codes,
                    ' whose Timer_Tick is handled by Falta_Tick.
                    Dim FaltaTime As New csFaltaTimer
                    FaltaTime.iCodAtleta = r.CODATLETA
                    FaltaTime.iCodTime = __Parametros.CodEquipeA
                    AddHandler FaltaTime.Timer_Tick, AddressOf Falta_Tick
                    timerFaltaTimeA.Add(FaltaTime)

                    Dim atl As New clsAtletasHDB
                    atl.codAtleta = r.CODATLETA
                    atl.numAtleta = r.NUMCAMISA
                    atl.nomAtleta = r.NOMATLETA
                    ' Every athlete's Tempo starts at "02:00".
                    atl.Tempo = "02:00"
                    lAtletasA.Add(atl)
                Else

                    Dim FaltaTime As New csFaltaTimer
                    FaltaTime.iCodAtleta = r.CODATLETA
                    FaltaTime.iCodTime = __Parametros.CodEquipeB
                    AddHandler FaltaTime.Timer_Tick, AddressOf Falta_Tick
                    timerFaltaTimeB.Add(FaltaTime)

                    Dim atl As New clsAtletasHDB
                    atl.codAtleta = r.CODATLETA
                    atl.numAtleta = r.NUMCAMISA
                    atl.nomAtleta = r.NOMATLETA
                    atl.Tempo = "02:00"

                    lAtletasB.Add(atl)
                End If

            Next

            If iCodTime = __Parametros.CodEquipeA Then
                DtgTimeA.DataSource = lAtletasA
            Else
                DtgTimeB.DataSource = lAtletasB
            End If


            ' IIf returns Object, so the cast is needed to iterate over the selected team's
            ' athlete list.
            For Each atl In CType(IIf(iCodTime = __Parametros.CodEquipeA, lAtletasA, lAtletasB), List(Of clsAtletasHDB))

                ' Finds the athlete's lineup rows by athlete code alone and loads the first match;
                ' with no match the record is only cleared.
                Dim Oescalacao = From EJ As GALRANIA.Dados.csEscalacaojogoFields In escalacao.GetDetail(String.Empty)
                                Where EJ.CODATLETA = atl.codAtleta
                                Select EJ.PKCODESCALACAOJOGO

                If Oescalacao.Count > 0 Then
                    escalacao.LimpaVar()
                    escalacao.GetDetail(Oescalacao(0))
                Else
                    escalacao.LimpaVar()
                End If

                ' Acts only on a loaded lineup row that belongs to this athlete, and marks
                ' disqualified athletes through AtualizaAtletas after the grid has been bound.
                If escalacao.PKCODESCALACAOJOGO <> 0 And escalacao.CODATLETA = atl.codAtleta Then
                    If escalacao.INDDESQUALIFICADO Then
                        AtualizaAtletas(escalacao.CODATLETA, iCodTime, False, False)
                    End If
                End If
            Next
        Catch ex As Exception
            Throw New Exception(TrataErro(New Exception(ex.Message & " - carregaAtletaA - linha: " & Erl)))
        End Try

    End Sub

    ''' <summary>
    ''' Sums QTDPONTUACAO over the team's lineup rows in the current game and shows it on that
    ''' team's score button, e.g. rows of 3, 5 and 2 show 10.
    ''' </summary>
    Private Sub carregaPontos(ByVal iCodTime As Integer)
        Try
            Dim escalacao As New GALRANIA.Dados.csEscalacaojogo

            Dim OJogo = From EJ In escalacao.GetDetail("cod_time = " & iCodTime & " and cod_jogo = " & __Parametros.CodJogo) _
                        Group EJ By EJ.CODTIME _
                        Into QTDPONTUACAO = Sum(EJ.QTDPONTUACAO)

            Dim OPontos = From b In OJogo _
                                    Select New With {.QTDPONTUACAO = b.QTDPONTUACAO}

            ' Grouping by CODTIME over rows already filtered to one team yields at most one group;
            ' with no rows OPontos(0) throws and the catch wraps the error.
            If iCodTime = __Parametros.CodEquipeA Then
                btnPontosEquipeA.Text = OPontos(0).QTDPONTUACAO
            Else
                btnPontosEquipeB.Text = OPontos(0).QTDPONTUACAO
            End If

        Catch ex As Exception
            Throw New Exception(TrataErro(New Exception(ex.Message & " - carregaPontos - linha: " & Erl)))
        End Try

    End Sub

    ''' <summary>
    ''' Counts the actions with CODFUNDAMENTO 37 whose athlete has a lineup row for the given team,
    ''' and shows the count on that team's button.
    ''' </summary>
    Private Sub FaltasAcumulada(ByVal iCodTime As Integer, ByVal bEquipeCasa As Boolean)
        Try
            Dim iFaltas As Integer = 0
            Dim acaojogo As New GALRANIA.Dados.csAcaojogo
            Dim escalacao As New GALRANIA.Dados.csEscalacaojogo
            Dim jogo As New GALRANIA.Dados.csJogo

            Dim Oacao As List(Of GALRANIA.Dados.csAcaojogoFields) = acaojogo.GetDetail(String.Empty)
            Dim Oescalacao As List(Of GALRANIA.Dados.csEscalacaojogoFields) = escalacao.GetDetail(String.Empty)

            ' Each action is counted once for every lineup row of its athlete that matches the
            ' team.
            Dim OPontos = From AJ As GALRANIA.Dados.csAcaojogoFields In Oacao _
                        Join EJ As GALRANIA.Dados.csEscalacaojogoFields In Oescalacao _
                        On AJ.CODATLETA Equals EJ.CODATLETA _
                        Where EJ.CODTIME = iCodTime And _
                            AJ.CODFUNDAMENTO = 37

            iFaltas = OPontos.Count

            If bEquipeCasa Then
                BtnCartoesA.Text = iFaltas
                ' The button turns red once the count reaches 3, e.g. 2 keeps its current colour
                ' and 3 makes it red.
                If iFaltas >= 3 Then BtnCartoesA.ForeColor = Color.Red
            Else
                If iFaltas >= 3 Then BtnCartoesB.ForeColor = Color.Red
                BtnCartoesB.Text = iFaltas
            End If


        Catch ex As Exception
            Throw New Exception(TrataErro(New Exception(ex.Message & " - PedidoTempo - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Counts the team's time-out requests and shows the count on the home or visitor button; with
    ''' bDelete it first removes the newest request.
    ''' </summary>
    Private Sub PedidoTempo(ByVal iCodTime As Integer, ByVal bEquipeCasa As Boolean, ByVal bDelete As Boolean)
        Try
            Dim iPedido As Integer = 0

            Dim clsPT As New GALRANIA.Dados.csPedidotempo

            Dim OPT = clsPT.GetDetail(String.Empty)

            ' lista dos pedidos de tempo da equipe
            Dim OPT1 = From PT In OPT _
                       Where PT.CODTIME = iCodTime _
                       Order By PT.DATCTRINCLUSAO Descending

            ' Requests are ordered newest first, so OPT1(0) below is the most recent one.
            iPedido = OPT1.Count

            ' se o cara pediu tempo, e a ação foi undo apaga o pedido
            If bDelete Then
                If iPedido > 0 Then
                    ' The record must be loaded by its key before DeleteRecord and Submit act on
                    ' it; the shown count then drops by one, e.g. 2 becomes 1.
                    clsPT.GetDetail(OPT1(0).PKCODPEDIDOTEMPO)
                    clsPT.DeleteRecord()
                    clsPT.Submit()
                    iPedido -= 1
                End If
            End If

            If bEquipeCasa Then
                btnQtdPedidoTempoCasa.Text = iPedido
            Else
                btnQtdPedidoTempoVisitante.Text = iPedido
            End If


        Catch ex As Exception
            Throw New Exception(TrataErro(New Exception(ex.Message & " - PedidoTempo - linha: " & Erl)))
        End Try
    End Sub

#End Region


End Class
