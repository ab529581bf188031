' Undoes one game action that the user picked in dgvAcoes, choosing the case by the action's
' lowercase, unaccented description. Each case loads the action's record by its code and reverses
' its effect on one or more of: the in-memory athlete or staff lists (lAtletasA/B,
' lProfissionaisA/B), lineup records, score buttons and timer controls. It then deletes the record
' and calls Submit. For a technical timeout, a libero redesignation or a substitution, the method
' also reads the next dgvAcoes row and may call itself for it, so linked actions are undone
' together. A/B lists are picked by comparing a team code with the game's CODEQUIPEA, while score
' buttons, grids and court pictures are picked by comparing it with the stage's left team.
Imports CalroLix.frmInputVlb
Imports CalroLix.clsMapeamento


Partial Public Class frmInputVlb
    Inherits System.Windows.Forms.Form

#Region "Desfazer Ações"

    ''' <summary>
    ''' Método responsável por desfazer uma ação no jogo.
    ''' - A ação eu desfaço a partir da última ação. Ex.: Na hora que o usuário clica em desfazer ação é verificada a última
    ''' ação lançada no jogo.
    ''' </summary>
    ''' <param name="sTipoAcao">Descrição da ação que deve ser desfeita. Esta informação é obtida do dgvAcoes</param>
    ''' <param name="iCod">Código da ação do jogo. Esta informação é obtida do dgvAcoes</param>
    ''' <param name="iLinhaGrid">Index da linha do dgvAcoes a ser desfeita</param>
    Private Sub DesfazerAcao(ByVal sTipoAcao As String, ByVal iCod As Integer, ByVal iLinhaGrid As Integer)

        ' Any exception raised inside the cases ends in the Catch below, including indexing (0) on
        ' an empty query result or parsing a non-numeric button text.
        Try
            ' One data-access object per table; each is loaded with GetDetail(code) before its
            ' fields are read or DeleteRecord/Submit is called. Objects such as oTI and osAtleta
            ' are reloaded several times, so their fields reflect the most recent GetDetail call.
            Dim osAcaoJogo As New GALRANIA.Dados.csAcaojogo
            Dim oET As New GALRANIA.Dados.csEtapa
            Dim oTI As New GALRANIA.Dados.csTime
            Dim osProfissional As New GALRANIA.Dados.csProfissionalfiliado
            Dim osFiliado As New GALRANIA.Dados.csFiliado
            Dim osAtleta As New GALRANIA.Dados.csAtleta
            Dim osSubstituicao As New GALRANIA.Dados.csSubstituicao
            Dim osPedidoTempo As New GALRANIA.Dados.csPedidotempo
            Dim osProfissionalJogo As New GALRANIA.Dados.csEscalacaoprofissional
            Dim osAtletaJogo As New GALRANIA.Dados.csEscalacaojogo
            Dim osFundamento As New GALRANIA.Dados.csFundamento
            Dim osRedLibero As New GALRANIA.Dados.csRedesignacaolibero
            Dim osJogo As New GALRANIA.Dados.csJogo
            Dim listaTimes As IEnumerable(Of Integer)
            Dim lista As List(Of clsAtletasVolei)
            Dim listaProf As List(Of clsProfissionaisVolei)

            ' Loads the current game from __Parametros.CodJogo; the cases below use its PKCODJOGO
            ' to filter lineup rows to this game and its CODEQUIPEA to tell team A from team B.
            osJogo.GetDetail(__Parametros.CodJogo)
            Dim osEtapa As IEnumerable(Of GALRANIA.Dados.csEtapaFields)
            ' Stage rows of this game with the current iNumEtapa. The Where is deferred, so it is
            ' evaluated again each time osEtapa or lPontoTime is enumerated.
            osEtapa = oET.GetDetail(String.Empty).Where(Function(ET) ET.CODJOGO = osJogo.PKCODJOGO And ET.NUMETAPA = iNumEtapa)

            ' lPontoTime(0) gives the left and right team codes of the current stage. The team
            ' equal to CODTIMEESQUERDA is drawn on the Casa/A controls (btnPontosEquipeA,
            ' dgvTitularCasa, pb1C..pb6C), the other team on the Visitante/B controls.
            Dim lPontoTime = osEtapa.Select(Function(ET) New With {ET.CODTIMEDIREITA, ET.CODTIMEESQUERDA})

            Select Case sTipoAcao

                Case "tempo"
                    ' A timeout request has its own table, so only that record is removed; no
                    ' counter or button is changed in this case.
                    osPedidoTempo.GetDetail(iCod)
                    osPedidoTempo.DeleteRecord()
                    osPedidoTempo.Submit()

                Case "exclusao", "desqualificacao"
                    ' The action row names the staff member through CODPROFISSIONALFILIADO; the
                    ' professional is loaded so its key can be matched against the staff list and
                    ' the lineup table.
                    osAcaoJogo.GetDetail(iCod)
                    osProfissional.GetDetail(osAcaoJogo.CODPROFISSIONALFILIADO)

                    ' The A or B staff list is chosen by the professional's own team in this game
                    ' (its lineup row), compared with CODEQUIPEA.
                    listaTimes = oTI.GetDetail(String.Empty).Where(Function(TI) TI.PKCODTIME = osProfissionalJogo.GetDetail(String.Empty).Where(Function(EP) EP.CODPROFISSIONALFILIADO = osProfissional.PKCODPROFISSIONALFILIADO And EP.CODJOGO = osJogo.PKCODJOGO).Select(Function(EP) EP.CODTIME).FirstOrDefault()).Select(Function(TI) TI.PKCODTIME)

                    ' The same comparison is repeated after the loop to store the list back into
                    ' lProfissionaisA or lProfissionaisB.
                    If listaTimes(0) = osJogo.CODEQUIPEA Then
                        listaProf = lProfissionaisA
                    Else
                        listaProf = lProfissionaisB
                    End If

                    For Each o In listaProf
                        If o.codProfissional = osProfissional.PKCODPROFISSIONALFILIADO Then
                            'verifica motivo. se for desqualficação, perde 3 pontos, senão, perde dois.
                            If sTipoAcao = "desqualificacao" Then
                                ' The subtraction is skipped, not clamped, when the counter is
                                ' smaller: a disqualification undone from iPenalidade 4 leaves 1,
                                ' but from 2 leaves 2. An exclusion follows the same rule with 2,
                                ' so 2 becomes 0 and 1 stays 1.
                                If o.iPenalidade >= 3 Then
                                    With o
                                        .iPenalidade -= 3
                                    End With
                                End If
                            Else
                                If sTipoAcao = "exclusao" Then
                                    If o.iPenalidade >= 2 Then
                                        With o
                                            .iPenalidade -= 2
                                        End With
                                    End If
                                End If
                            End If
                        End If
                    Next

                    If listaTimes(0) = osJogo.CODEQUIPEA Then
                        lProfissionaisA = listaProf
                    Else
                        lProfissionaisB = listaProf
                    End If

                    ' Finds this professional's lineup row in the current game with a filter
                    ' string built from the two codes, then reloads the object by that row's
                    ' primary key so INDDESQUALIFICADO can be written. The flag is cleared for an
                    ' exclusion as well as for a disqualification.
                    Dim osProfJogo As List(Of GALRANIA.Dados.csEscalacaoprofissionalFields) = osProfissionalJogo.GetDetail("cod_profissional_filiado = " & osProfissional.PKCODPROFISSIONALFILIADO & " and cod_jogo = " & osJogo.PKCODJOGO)
                    osProfissionalJogo.GetDetail(osProfJogo(0).PKCODESCALACAOPROFISSIONAL)
                    osProfissionalJogo.INDDESQUALIFICADO = False
                    osProfissionalJogo.Submit()

                    ' The action row is deleted only after the lineup row is updated;
                    ' carregaProfissional then receives the same team code used to choose the
                    ' list.
                    osAcaoJogo.DeleteRecord()
                    osAcaoJogo.Submit()
                    carregaProfissional(listaTimes(0))

                Case "parada tecnica"
                    ' Two technical-timeout flags are kept, and b2ParadaTec is cleared in
                    ' preference to b1ParadaTec.
                    If b2ParadaTec Then
                        b2ParadaTec = False
                    Else
                        b1ParadaTec = False
                    End If
                    osAcaoJogo.GetDetail(iCod)
                    osAcaoJogo.DeleteRecord()
                    osAcaoJogo.Submit()

                    'rotina onde coloca o timer no zero, para a descontagem.
                    iTempoParada = 0
                    ' Stops the countdown and puts the form back in the in-play state: the period
                    ' button and every team action button are enabled again, the chronometer panel
                    ' is hidden and btnIniciarJogo shows the finish text.
                    TimerJogo.Stop()
                    TimerJogo.Enabled = False
                    btnPeriodoAtual.Visible = True
                    TimerJogo.Enabled = False
                    pnlCronometro.Visible = False
                    btnEquipeCasa.Enabled = True
                    btnEquipeVisitante.Enabled = True
                    btnTotalPedidoTempoEquipeA.Enabled = True
                    btnTotalPedidoTempoEquipeB.Enabled = True
                    btnPontoCasa.Enabled = True
                    btnDesfazerAcao.Enabled = True
                    btnPontoVisitante.Enabled = True
                    btnPeriodoAtual.Enabled = True
                    btnFaltaACasa.Enabled = True
                    btnFaltaPCasa.Enabled = True
                    btnFaltaECasa.Enabled = True
                    btnFaltaDCasa.Enabled = True
                    btnFaltaAVisitante.Enabled = True
                    btnFaltaPVisitante.Enabled = True
                    btnFaltaEVisitante.Enabled = True
                    btnFaltaDVisitante.Enabled = True
                    btnRetardoCasa.Enabled = True
                    btnRetardoVisitante.Enabled = True
                    btnRedLiberoCasa.Enabled = True
                    btnRedLiberoVisitante.Enabled = True
                    btnIniciarJogo.Text = "Finalizar Jogo"

                    ' Looks at the next grid row and, if it is a point or a penalty, undoes it too
                    ' by calling this method again. Example: this timeout is row 3 and row 4 reads
                    ' "Ponto" with code 812, so the call becomes DesfazerAcao("ponto", 812, 4).
                    ' Past the last row nothing more happens.
                    iLinhaGrid = iLinhaGrid + 1
                    If iLinhaGrid = Me.dgvAcoes.Rows.Count Then
                        Exit Sub
                    End If
                    iCod = CType(Me.dgvAcoes.Rows(iLinhaGrid).Cells(0).Value, Integer)
                    ' Cells(0) holds the action code and Cells(5) the description. The description
                    ' is passed through RetiraAcentuacao, Trim and ToLower because the Case labels
                    ' are lowercase and unaccented.
                    sTipoAcao = Trim(RetiraAcentuacao(Me.dgvAcoes.Rows(iLinhaGrid).Cells(5).Value.ToString)).ToLower
                    If sTipoAcao = "ponto" Or sTipoAcao = "penalidade" Then
                        DesfazerAcao(sTipoAcao, iCod, iLinhaGrid)
                    End If

                Case "advertencia", "retardo"
                    ' Only a warning changes an athlete's counter and bench grid; a "retardo" goes
                    ' straight to deleting its action row.
                    If sTipoAcao = "advertencia" Then
                        osAcaoJogo.GetDetail(iCod)
                        osAtleta.GetDetail(osAcaoJogo.CODATLETA)
                        osFiliado.GetDetail(osAtleta.CODFILIADO)

                        ' The athlete's team is any team whose code equals the action's CODTIME or
                        ' the team of the athlete's lineup row in this game; the first match is
                        ' loaded into oTI.
                        listaTimes = oTI.GetDetail(String.Empty).Where(Function(Ti) Ti.PKCODTIME = osAcaoJogo.CODTIME Or Ti.PKCODTIME = osAtletaJogo.GetDetail(String.Empty).Where(Function(EJ) EJ.CODATLETA = osAtleta.PKCODATLETA And EJ.CODJOGO = osJogo.PKCODJOGO).Select(Function(EJ) EJ.CODTIME).FirstOrDefault()).Select(Function(Ti) Ti.PKCODTIME)
                        oTI.GetDetail(listaTimes(0))

                        If oTI.PKCODTIME = osJogo.CODEQUIPEA Then
                            lista = lAtletasA
                        Else
                            lista = lAtletasB
                        End If

                        ' Only the first matching athlete with a counter above zero is changed; an
                        ' athlete already at 0 keeps 0.
                        For Each o In lista
                            If o.codAtleta = osAtleta.PKCODATLETA Then
                                'verifica se o pega jogador tem advertência.
                                'se tiver, tira um apenas
                                With o
                                    If .iPenalidade > 0 Then
                                        .iPenalidade = .iPenalidade - 1
                                        Exit For
                                    End If
                                End With

                            End If
                        Next
                        If oTI.PKCODTIME = osJogo.CODEQUIPEA Then
                            lAtletasA = lista
                        Else
                            lAtletasB = lista
                        End If
                        'tira a posição das advertências e retardos do grid
                        If oTI.PKCODTIME = lPontoTime(0).CODTIMEESQUERDA Then
                            ' The grid of this team's side is rebound to that team's non-starters
                            ' (bTitular False) ordered by numAtleta. IIf evaluates both list
                            ' expressions before choosing, so lAtletasA and lAtletasB must both be
                            ' non-null here.
                            dgvTitularCasa.DataSource = IIf(osJogo.CODEQUIPEA = oTI.PKCODTIME, lAtletasA.FindAll(Function(x) x.bTitular = False).ToList.OrderBy(Function(x) x.numAtleta).ToList, lAtletasB.FindAll(Function(x) x.bTitular = False).ToList.OrderBy(Function(x) x.numAtleta).ToList)
                        Else
                            dgvTitularVisitante.DataSource = IIf(osJogo.CODEQUIPEA = oTI.PKCODTIME, lAtletasA.FindAll(Function(x) x.bTitular = False).ToList.OrderBy(Function(x) x.numAtleta).ToList, lAtletasB.FindAll(Function(x) x.bTitular = False).ToList.OrderBy(Function(x) x.numAtleta).ToList)
                        End If
                    End If
                    ' For both a warning and a delay the action row is reloaded by code and
                    ' deleted.
                    osAcaoJogo.GetDetail(iCod)
                    osAcaoJogo.DeleteRecord()
                    osAcaoJogo.Submit()

                Case "ponto"
                    ' The action is loaded first so CODATLETASAQUE and CODTIME are available; the
                    ' join of all actions with their fundamentos is used only to test this one
                    ' code.
                    osAcaoJogo.GetDetail(iCod)
                    Dim lista1 As List(Of GALRANIA.Dados.csAcaojogoFields) = osAcaoJogo.GetDetail(String.Empty)
                    Dim lista2 As List(Of GALRANIA.Dados.csFundamentoFields) = osFundamento.GetDetail(String.Empty)

                    Dim linha = From AJ In lista1 Join FU In lista2 On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO Select AJ, FU
                    ' Only rally points (fundamento 48) count as a point here.
                    ' A penalty point (51) leaves through Exit Sub
                    ' without deleting anything; those are handled under "penalidade".
                    Dim lTotalPonto = linha.Where(Function(ET) ET.AJ.PKCODACAOJOGO = iCod And ET.FU.PKCODFUNDAMENTO = 48).Count

                    If lTotalPonto = 0 Then
                        Exit Sub
                    End If

                    Dim osFiliado1 As New GALRANIA.Dados.csFiliado
                    ' Compares the filiado of the serving athlete with the filiado of the team
                    ' credited in the action. When they differ, DesfazTrocaPosicao is called for
                    ' that team with the action code, passing True for the left team and False for
                    ' the right.
                    osAtleta.GetDetail(osAcaoJogo.CODATLETASAQUE)
                    osFiliado1.GetDetail(osAtleta.CODFILIADO)
                    oTI.GetDetail(osAcaoJogo.CODTIME)
                    osFiliado.GetDetail(oTI.CODFILIADO)
                    If osFiliado.PKCODFILIADO <> osFiliado1.PKCODFILIADO Then
                        If oTI.PKCODTIME = lPontoTime(0).CODTIMEESQUERDA Then
                            DesfazTrocaPosicao(oTI.PKCODTIME, True, iCod)
                        Else
                            DesfazTrocaPosicao(oTI.PKCODTIME, False, iCod)
                        End If

                    End If

                    'deleta da listagem do jogo os pontos da quadra.
                    'rotina feita para inserir na coluna equipe do grid 
                    If oTI.PKCODTIME = lPontoTime(0).CODTIMEESQUERDA Then
                        ' The side's score is read from the button text, lowered by one and
                        ' written back, e.g. "15" becomes "14".
                        btnPontosEquipeA.Text = CType(btnPontosEquipeA.Text, Integer) - 1
                    Else
                        btnPontosEquipeB.Text = CType(btnPontosEquipeB.Text, Integer) - 1
                    End If
                    osAcaoJogo.DeleteRecord()
                    osAcaoJogo.Submit()

                Case "penalidade"
                    ' Follows the same steps as "ponto" (load, fundamento check,
                    ' DesfazTrocaPosicao when the filiados differ, score decrement), keyed on
                    ' fundamento 51, and also passes -1 to addFalta.
                    osAcaoJogo.GetDetail(iCod)
                    Dim lista1 As List(Of GALRANIA.Dados.csAcaojogoFields) = osAcaoJogo.GetDetail(String.Empty)
                    Dim lista2 As List(Of GALRANIA.Dados.csFundamentoFields) = osFundamento.GetDetail(String.Empty)

                    Dim linha = From AJ In lista1 Join FU In lista2 On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO Select AJ, FU
                    ' This is the reverse of the "ponto" filter: only penalty points (51)
                    ' are undone as a penalty.
                    Dim lTotalPonto = linha.Where(Function(ET) ET.AJ.PKCODACAOJOGO = iCod And ET.FU.PKCODFUNDAMENTO = 51).Count

                    If lTotalPonto = 0 Then
                        Exit Sub
                    End If

                    Dim osFiliado1 As New GALRANIA.Dados.csFiliado
                    osAtleta.GetDetail(osAcaoJogo.CODATLETASAQUE)
                    osFiliado1.GetDetail(osAtleta.CODFILIADO)
                    oTI.GetDetail(osAcaoJogo.CODTIME)
                    osFiliado.GetDetail(oTI.CODFILIADO)
                    If osFiliado.PKCODFILIADO <> osFiliado1.PKCODFILIADO Then
                        If oTI.PKCODTIME = lPontoTime(0).CODTIMEESQUERDA Then
                            DesfazTrocaPosicao(oTI.PKCODTIME, True, iCod)
                        Else
                            DesfazTrocaPosicao(oTI.PKCODTIME, False, iCod)
                        End If

                    End If

                    'deleta da listagem do jogo os pontos da quadra.
                    'rotina feita para inserir na coluna equipe do grid 

                    If oTI.PKCODTIME = lPontoTime(0).CODTIMEESQUERDA Then
                        btnPontosEquipeA.Text = CType(btnPontosEquipeA.Text, Integer) - 1
                    Else
                        btnPontosEquipeB.Text = CType(btnPontosEquipeB.Text, Integer) - 1
                    End If

                    ' A penalty may carry no athlete (CODATLETA 0); addFalta is called with -1
                    ' only when an athlete is set.
                    If osAcaoJogo.CODATLETA <> 0 Then
                        addFalta(osAcaoJogo.CODATLETA, True, -1)
                    End If

                    osAcaoJogo.DeleteRecord()
                    osAcaoJogo.Submit()

                Case "redesignacao de libero"
                    osRedLibero.GetDetail(iCod)

                    ' The team is taken from the former libero's lineup row in this game, and the
                    ' in-memory list is chosen from it.
                    osAtleta.GetDetail(osRedLibero.CODANTIGOLIBERO)
                    Dim listaAtleta As IEnumerable(Of GALRANIA.Dados.csEscalacaojogoFields) = osAtletaJogo.GetDetail(String.Empty).Where(Function(EJ) EJ.CODATLETA = osAtleta.PKCODATLETA And EJ.CODJOGO = osJogo.PKCODJOGO)
                    Dim listaTime As IEnumerable(Of Integer) = listaAtleta.Select(Function(EJ) EJ.CODTIME)

                    oTI.GetDetail(listaTime(0))

                    If oTI.PKCODTIME = osJogo.CODEQUIPEA Then
                        lista = lAtletasA
                    Else
                        lista = lAtletasB
                    End If

                    Dim lista2 As List(Of GALRANIA.Dados.csEscalacaojogoFields)

                    ' The former libero (CODANTIGOLIBERO) gets bLibero back and loses 3 from
                    ' iPenalidade if it has at least 3; its lineup row becomes libero and starter
                    ' again. The new libero (CODNOVOLIBERO) goes back to non-libero and
                    ' non-starter, both in the list and in its lineup row.
                    For Each o In lista
                        If o.codAtleta = osRedLibero.CODANTIGOLIBERO Then
                            o.bLibero = True

                            If o.iPenalidade >= 3 Then
                                With o
                                    .iPenalidade -= 3
                                End With
                            End If

                            ' Each lineup row is found with a filter string; the object is then
                            ' cleared with LimpaVar and reloaded by primary key before the flags
                            ' are written and submitted.
                            lista2 = osAtletaJogo.GetDetail("cod_atleta = " & o.codAtleta & " and cod_jogo = " & __Parametros.CodJogo)
                            With osAtletaJogo
                                .LimpaVar()
                                .GetDetail(lista2(0).PKCODESCALACAOJOGO)
                                .INDLIBERO = True
                                .INDTITULAR = True
                                .Submit()
                            End With


                        End If
                        If o.codAtleta = osRedLibero.CODNOVOLIBERO Then
                            o.bLibero = False
                            lista2 = osAtletaJogo.GetDetail("cod_atleta = " & o.codAtleta & " and cod_jogo = " & __Parametros.CodJogo)
                            With osAtletaJogo
                                .LimpaVar()
                                .GetDetail(lista2(0).PKCODESCALACAOJOGO)
                                .INDLIBERO = False
                                .INDTITULAR = False
                                .Submit()
                            End With
                        End If
                    Next

                    If oTI.PKCODTIME = osJogo.CODEQUIPEA Then
                        lAtletasA = lista
                    Else
                        lAtletasB = lista
                    End If

                    'faz a mesma coisa que antes, mas sem apagar todas as outras substituições. apenas desfazendo a mudanca de libero.
                    iLinhaGrid = iLinhaGrid + 1
                    If iLinhaGrid = Me.dgvAcoes.Rows.Count Then
                        Exit Sub
                    End If
                    iCod = CType(Me.dgvAcoes.Rows(iLinhaGrid).Cells(0).Value, Integer)
                    sTipoAcao = Trim(RetiraAcentuacao(Me.dgvAcoes.Rows(iLinhaGrid).Cells(5).Value.ToString)).ToLower

                    ' A substitution in the next row is undone with this one only when it is
                    ' exactly this redesignation's pair: new libero entering and former libero
                    ' leaving. Any other next row is left for its own undo.
                    If sTipoAcao = "substituicao" Then
                        osSubstituicao.GetDetail(iCod)
                        If osSubstituicao.CODATLETAENTRADA = osRedLibero.CODNOVOLIBERO And osSubstituicao.CODATLETASAIDA = osRedLibero.CODANTIGOLIBERO Then
                            DesfazerAcao(sTipoAcao, iCod, iLinhaGrid)
                        End If
                    End If

                    ' The redesignation record is deleted after the recursive call, so a linked
                    ' substitution is reversed while the redesignation record still exists.
                    osRedLibero.DeleteRecord()
                    osRedLibero.Submit()

                    ' Redraws the six court-position pictures of this team's side. Each
                    ' DefineBordaLibero call gets the picture, the team code and the athlete
                    ' number shown in the matching label, parsed with CInt.
                    If oTI.PKCODTIME = lPontoTime(0).CODTIMEESQUERDA Then
                        pb1C = DefineBordaLibero(pb1C, oTI.PKCODTIME, CInt(LblC1.Text))
                        pb2C = DefineBordaLibero(pb2C, oTI.PKCODTIME, CInt(LblC2.Text))
                        pb3C = DefineBordaLibero(pb3C, oTI.PKCODTIME, CInt(LblC3.Text))
                        pb4C = DefineBordaLibero(pb4C, oTI.PKCODTIME, CInt(LblC4.Text))
                        pb5C = DefineBordaLibero(pb5C, oTI.PKCODTIME, CInt(LblC5.Text))
                        pb6C = DefineBordaLibero(pb6C, oTI.PKCODTIME, CInt(LblC6.Text))
                    Else
                        pb1V = DefineBordaLibero(pb1V, oTI.PKCODTIME, CInt(LblV1.Text))
                        pb2V = DefineBordaLibero(pb2V, oTI.PKCODTIME, CInt(LblV2.Text))
                        pb3V = DefineBordaLibero(pb3V, oTI.PKCODTIME, CInt(LblV3.Text))
                        pb4V = DefineBordaLibero(pb4V, oTI.PKCODTIME, CInt(LblV4.Text))
                        pb5V = DefineBordaLibero(pb5V, oTI.PKCODTIME, CInt(LblV5.Text))
                        pb6V = DefineBordaLibero(pb6V, oTI.PKCODTIME, CInt(LblV6.Text))
                    End If

                Case "substituicao"

                    ' Set when the entering athlete stands at numPosicao 4; it decides whether a
                    ' following point is reversed together with the substitution.
                    Dim bposicaoQuatro As Boolean = False
                    osSubstituicao.GetDetail(iCod)

                    ' Over all substitutions, pairs the lineup rows of the entering and the
                    ' leaving athlete and keeps a pair only when both rows belong to the current
                    ' game. osLPontoJogo2 exposes their libero flags and codes, and
                    ' osLPontoJogo2(0) is the first such pair.
                    Dim osSubst As IEnumerable(Of GALRANIA.Dados.csSubstituicaoFields) = osSubstituicao.GetDetail(String.Empty)
                    Dim osAtletJogo As IEnumerable(Of GALRANIA.Dados.csEscalacaojogoFields) = osAtletaJogo.GetDetail(String.Empty)

                    Dim osLPontoJogo = _
                        osSubst.Join(osAtletJogo, Function(SU) SU.CODATLETAENTRADA, Function(EJentr) EJentr.CODATLETA, _
                                     Function(SU, EJentr) New With {SU, EJentr})

                    Dim osLPontoJogo1 = osLPontoJogo.Join(osAtletaJogo.GetDetail(String.Empty), Function(b) b.SU.CODATLETASAIDA, Function(EJsai) EJsai.CODATLETA, _
                                                      Function(b, EJsai) New With {b, EJsai}) _
                                                      .Where(Function(b) (b.b.EJentr.CODJOGO = __Parametros.CodJogo) And (b.EJsai.CODJOGO = __Parametros.CodJogo))

                    Dim osLPontoJogo2 = _
                        osLPontoJogo1.Select(Function(b) New With {.liberoEntra = b.b.EJentr.INDLIBERO, .liberoSai = b.EJsai.INDLIBERO, .codEntra = b.b.EJentr.CODATLETA, .codSai = b.EJsai.CODATLETA})

                    'esta lista vai ser utilizada pra desfazer o libero. esta lista responde para a pergunta se haveiá alguma substituição de libero emtre estas duas substituições.
                    If osLPontoJogo2.Count > 0 Then
                        ' The next grid row decides how far the undo reaches. With no next row,
                        ' only DesfazerSubstituicao runs before the substitution record is
                        ' deleted; with no joined pair at all, the record is deleted without that
                        ' call.
                        iLinhaGrid = iLinhaGrid + 1

                        If Not (iLinhaGrid = Me.dgvAcoes.Rows.Count) Then
                            iCod = CType(Me.dgvAcoes.Rows(iLinhaGrid).Cells(0).Value, Integer)
                            sTipoAcao = Trim(RetiraAcentuacao(Me.dgvAcoes.Rows(iLinhaGrid).Cells(5).Value.ToString)).ToLower

                            ' A following disqualification or exclusion is reversed with the
                            ' substitution. The substitution is undone first, then the athlete's
                            ' lineup flag is cleared (INDDESQUALIFICADO or INDDESQUALIFICADOSET).
                            ' Its counter drops by 3 or 2 under the same at-least rule as above,
                            ' and the action row is deleted.
                            If sTipoAcao = "desqualificacao" Or sTipoAcao = "exclusao" Then
                                DesfazerSubstituicao(osSubstituicao.PKCODSUBSTITUICAO)
                                osAcaoJogo.GetDetail(iCod)
                                osAtleta.GetDetail(osAcaoJogo.CODATLETA)
                                osFiliado.GetDetail(osAtleta.CODFILIADO)

                                Dim osTimes As IEnumerable(Of Integer) = oTI.GetDetail(String.Empty).Where(Function(Ti) Ti.PKCODTIME = osAtletaJogo.GetDetail(String.Empty).Where(Function(EJ) EJ.CODATLETA = osAtleta.PKCODATLETA And EJ.CODJOGO = osJogo.PKCODJOGO).Select(Function(EJ) EJ.CODTIME).FirstOrDefault()).Select(Function(Ti) Ti.PKCODTIME)
                                oTI.GetDetail(osTimes(0))

                                Dim osAtlet As List(Of GALRANIA.Dados.csEscalacaojogoFields) = osAtletaJogo.GetDetail("cod_atleta = " & osAtleta.PKCODATLETA & " and cod_jogo = " & osJogo.PKCODJOGO)
                                With osAtletaJogo
                                    .GetDetail(osAtlet(0).PKCODESCALACAOJOGO)
                                    If sTipoAcao = "desqualificacao" Then
                                        .INDDESQUALIFICADO = False
                                    Else
                                        If sTipoAcao = "exclusao" Then
                                            .INDDESQUALIFICADOSET = False
                                        End If
                                    End If
                                    .Submit()
                                End With

                                If oTI.PKCODTIME = osJogo.CODEQUIPEA Then
                                    lista = lAtletasA
                                Else
                                    lista = lAtletasB
                                End If
                                For Each o In lista
                                    If o.codAtleta = osAtleta.PKCODATLETA Then
                                        If sTipoAcao = "desqualificacao" Then
                                            If o.iPenalidade >= 3 Then
                                                With o
                                                    .iPenalidade -= 3
                                                End With
                                            End If
                                        Else
                                            If sTipoAcao = "exclusao" Then
                                                If o.iPenalidade >= 2 Then
                                                    With o
                                                        .iPenalidade -= 2
                                                    End With
                                                End If
                                            End If
                                        End If
                                    End If
                                Next
                                osAcaoJogo.DeleteRecord()
                                osAcaoJogo.Submit()
                            Else
                                'manda desfazer uma redesignação de libero
                                If sTipoAcao = "redesignacao de libero" Then
                                    ' The redesignation is undone first by recursion and the
                                    ' substitution only afterwards. That recursive call may itself
                                    ' examine the row after it.
                                    DesfazerAcao(sTipoAcao, iCod, iLinhaGrid)
                                    DesfazerSubstituicao(osSubstituicao.PKCODSUBSTITUICAO)
                                Else
                                    ' Only when the first joined pair shows a libero leaving and a
                                    ' non-libero entering can a following point or penalty be
                                    ' taken back together with the substitution.
                                    If Not osLPontoJogo2(0).liberoEntra And osLPontoJogo2(0).liberoSai Then
                                        If Not (iLinhaGrid = Me.dgvAcoes.Rows.Count) Then
                                            If sTipoAcao = "ponto" Or sTipoAcao = "penalidade" Then
                                                osAtleta.GetDetail(osLPontoJogo2(0).codEntra)
                                                osFiliado.GetDetail(osAtleta.CODFILIADO)

                                                Dim osTimes1 As IEnumerable(Of Integer) = oTI.GetDetail(String.Empty).Where(Function(Ti) Ti.PKCODTIME = osAtletaJogo.GetDetail(String.Empty).Where(Function(EJ) EJ.CODATLETA = osAtleta.PKCODATLETA And EJ.CODJOGO = osJogo.PKCODJOGO).Select(Function(EJ) EJ.CODTIME).FirstOrDefault()).Select(Function(Ti) Ti.PKCODTIME)
                                                oTI.GetDetail(osTimes1(0))

                                                If oTI.PKCODTIME = osJogo.CODEQUIPEA Then
                                                    lista = lAtletasA
                                                Else
                                                    lista = lAtletasB
                                                End If

                                                ' Looks up the entering athlete in its team list;
                                                ' numPosicao 4 sets bposicaoQuatro and ends the
                                                ' search.
                                                For Each o In lista
                                                    If o.codAtleta = osAtleta.PKCODATLETA Then
                                                        If o.numPosicao = 4 Then
                                                            bposicaoQuatro = True
                                                            Exit For
                                                        End If
                                                    End If
                                                Next

                                                ' In this branch the substitution is undone whether
                                                ' or not the athlete was at position 4. At position
                                                ' 4 the next row's point is also reversed, with
                                                ' DesfazTrocaPosicao called without the filiado
                                                ' comparison made in the point cases.
                                                DesfazerSubstituicao(osSubstituicao.PKCODSUBSTITUICAO)

                                                If bposicaoQuatro Then
                                                    ' The point's action row is loaded by the next row's
                                                    ' code; a penalty also passes -1 to addFalta for the
                                                    ' action's athlete.
                                                    osAcaoJogo.GetDetail(iCod)
                                                    If sTipoAcao = "penalidade" Then
                                                        addFalta(osAcaoJogo.CODATLETA, True, -1)
                                                    End If

                                                    If oTI.PKCODTIME = lPontoTime(0).CODTIMEESQUERDA Then
                                                        DesfazTrocaPosicao(oTI.PKCODTIME, True, iCod)
                                                    Else
                                                        DesfazTrocaPosicao(oTI.PKCODTIME, False, iCod)
                                                    End If

                                                    'rotina feita para inserir na coluna equipe do grid 
                                                    If oTI.PKCODTIME = lPontoTime(0).CODTIMEESQUERDA Then
                                                        btnPontosEquipeA.Text = CType(btnPontosEquipeA.Text, Integer) - 1
                                                    Else
                                                        btnPontosEquipeB.Text = CType(btnPontosEquipeB.Text, Integer) - 1
                                                    End If

                                                    osAcaoJogo.DeleteRecord()
                                                    osAcaoJogo.Submit()

                                                    If oTI.PKCODTIME = osJogo.CODEQUIPEA Then
                                                        lAtletasA = lista
                                                    Else
                                                        lAtletasB = lista
                                                    End If
                                                Else
                                                    DesfazerSubstituicao(osSubstituicao.PKCODSUBSTITUICAO)
                                                End If
                                            Else
                                                DesfazerSubstituicao(osSubstituicao.PKCODSUBSTITUICAO)
                                            End If
                                        Else
                                            DesfazerSubstituicao(osSubstituicao.PKCODSUBSTITUICAO)
                                        End If
                                    Else
                                        DesfazerSubstituicao(osSubstituicao.PKCODSUBSTITUICAO)
                                    End If
                                End If
                            End If
                        Else
                            DesfazerSubstituicao(osSubstituicao.PKCODSUBSTITUICAO)
                        End If
                    End If
                    ' The substitution record is deleted at the end of every path of this case
                    ' that does not throw.
                    osSubstituicao.DeleteRecord()
                    osSubstituicao.Submit()

            End Select
        Catch ex As Exception
            ' Rethrows a plain Exception with the inner exception's message when there is one,
            ' otherwise with the exception's own message. The original type and stack trace are
            ' not passed on, so callers can only read Message.
            If ex.InnerException IsNot Nothing Then
                Throw New Exception(ex.InnerException.Message.ToString)
            Else
                Throw New Exception(ex.Message.ToString)
            End If
        End Try
    End Sub

#End Region

End Class
