''' <summary>
''' Lets the operator choose a substitute for one athlete, record the swap, and store the
''' substitution. The constructor stores the stage, both scores, the outgoing athlete, the
''' disqualification flag and the court position. Load fills the reserve list with SubsParaLibero in
''' normal mode, or with SubsParaExpulsao when the athlete is being disqualified. Both use
''' VerificaReserva to drop reserves who are still tied to an earlier substitution. Save reads the
''' selected reserve, checks it with VerificaSubstituicao, and then lets Substitui flip the starter
''' flags and insert the substitution record with the scores passed in.
''' </summary>
Public Class frmSubstituicao

#Region "Variaveis"

    ''' <summary>
    ''' Stage number from the constructor; every substitution query is filtered by it, so earlier
    ''' stages never block a reserve.
    ''' </summary>
    Private iNumEtapa As Integer = 0
    ''' <summary>
    ''' Court position of the outgoing athlete; positions 2, 3 and 4 are where a libero may not
    ''' enter, and 0 (the default) never triggers that rule.
    ''' </summary>
    Private iNumPosicao As Integer = 0
    ''' <summary>
    ''' Scores passed in by the caller; they are stored unchanged on the substitution record and are
    ''' not read anywhere else here.
    ''' </summary>
    Private iQtdPlacarA As Integer = 0
    Private iQtdPlacarB As Integer = 0
    ''' <summary>
    ''' Outgoing athlete, fixed for the life of the form and used as the "saida" side of the
    ''' substitution.
    ''' </summary>
    Private iCodAtleta As Integer
    ''' <summary>
    ''' Selects disqualification mode: it picks SubsParaExpulsao over SubsParaLibero and lifts the
    ''' libero-for-libero ban in VerificaSubstituicao.
    ''' </summary>
    Private bExpulso As Boolean
    ''' <summary>
    ''' Both fonts are built identically, so libero rows differ from the others only by the red
    ''' brush used in DrawItem.
    ''' </summary>
    Private fFOnt As New Drawing.Font("Microsoft Sans Serif", 10, FontStyle.Regular, GraphicsUnit.Pixel)
    Private fFOntLibero As New Drawing.Font("Microsoft Sans Serif", 10, FontStyle.Regular, GraphicsUnit.Pixel)

#End Region

#Region "Funções"

    ''' <summary>
    ''' Writes a validated substitution: it clears the starter flag of the outgoing athlete, sets it
    ''' on the incoming one, and then inserts a substitution row stamped with the current time, the
    ''' stage and the stored scores.
    ''' </summary>
    Private Sub Substitui(ByVal codEntrada As Integer, ByVal codSaida As Integer)
        Try

            ' One lineup object is reused for both updates, because GetDetail by key loads a
            ' record into it and Submit saves whatever is loaded; each GetDetail must stay
            ' directly before its own flag change.
            Dim oEsc As New GALRANIA.Dados.csEscalacaojogo

            'obter o cod da saida em escalacaojogo
            Dim oLstSaida As List(Of GALRANIA.Dados.csEscalacaojogoFields) = oEsc.GetDetail("cod_atleta = " & codSaida & " and cod_jogo = " & __Parametros.CodJogo)

            'obter o cod da entrada em escalacaojogo
            Dim oLstEntrada As List(Of GALRANIA.Dados.csEscalacaojogoFields) = oEsc.GetDetail("cod_atleta = " & codEntrada & " and cod_jogo = " & __Parametros.CodJogo)

            'atualiza o campo indTitular do cod da saida para false 
            oEsc.GetDetail(oLstSaida(0).PKCODESCALACAOJOGO)
            ' If no lineup row exists for either athlete in this game, the index 0 lookup above
            ' throws before anything is saved.
            oEsc.INDTITULAR = False
            oEsc.Submit()

            'atualiza o campo indTitular do cod da entrada para true
            oEsc.GetDetail(oLstEntrada(0).PKCODESCALACAOJOGO)
            ' The outgoing update is already saved at this point, so a failure here leaves only
            ' one of the two flags changed.
            oEsc.INDTITULAR = True
            oEsc.Submit()

            'insere a substituição
            Dim oSub As New GALRANIA.Dados.csSubstituicao
            With oSub

                ' LimpaVar resets the record's fields before any values are set, so the order of
                ' these assignments matters.
                .LimpaVar()
                .CODJOGO = __Parametros.CodJogo
                ' Game time and insertion time are both taken from the clock at the moment of
                ' saving, not from any match clock.
                .DATTEMPOJOGO = DateTime.Now
                .CODATLETAENTRADA = codEntrada
                .CODATLETASAIDA = codSaida
                .NUMETAPA = iNumEtapa
                .DATCTRINCLUSAO = DateTime.Now
                .NOMCTRACESSO = __Parametros.NomAcesso
                .NOMCTRPROCESSO = "SUBSTITUICAO"
                .QTDPONTOA = iQtdPlacarA
                .QTDPONTOB = iQtdPlacarB

                .Submit()

            End With

        Catch ex As Exception
            ' Callers receive a plain Exception carrying only the original message, which the
            ' button handler then shows to the user.
            Throw New Exception(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Handles Save: it takes the incoming athlete from the first selected list row, validates the
    ''' pair, and substitutes. It returns False without touching the database when nothing is
    ''' selected or validation fails.
    ''' </summary>
    Private Function SubVisitante() As Boolean
        Try

            Dim iCodAtletaEntrada As Integer = 0
            Dim iCodAtletaSaida As Integer = 0

            'recupera o codigo do jogador que vai entrar
            If clReservas.SelectedItems.Count > 0 Then
                ' The list is bound to a DataTable, so each item is a row view; column 1 is
                ' Cod_Atleta and column 0 is the display text.
                iCodAtletaEntrada = CInt(clReservas.SelectedItems(0).Item(1).ToString)
            Else
                MessageBox.Show("Substituição inválida.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Return False
            End If

            'recupera o codigo do jogador que vai sair
            iCodAtletaSaida = iCodAtleta

            'verificação de substituição
            If Not VerificaSubstituicao(iCodAtletaEntrada, iCodAtletaSaida) Then Return False

            'realiza a substituição
            Substitui(iCodAtletaEntrada, iCodAtletaSaida)

            ' True tells the Save handler to close the form; on False the form stays open so
            ' another reserve can be chosen.
            Return True

        Catch ex As Exception
            Throw New Exception(ex.Message.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Checks a proposed pair against the libero rules. It reads each athlete's libero flag from
    ''' their lineup row in the current game; a missing row for either athlete fails with a message.
    ''' </summary>
    Private Function VerificaSubstituicao(ByVal codEntrada As Integer, ByVal codSaida As Integer) As Boolean

        Try

            Dim oEsc As New GALRANIA.Dados.csEscalacaojogo
            Dim oSub As New GALRANIA.Dados.csSubstituicao
            Dim oAtl As New GALRANIA.Dados.csAtleta

            Dim bCodLiberoEntrada As Boolean = False
            Dim bCodLiberoSaida As Boolean = False

            ' GetDetail("") loads lineup rows for all games, and the filtering to this game and
            ' athlete is done in memory.
            Dim oListEnt = From EJ In oEsc.GetDetail("")
                           Where EJ.CODJOGO = __Parametros.CodJogo And EJ.CODATLETA = codEntrada
                           Select EJ.INDLIBERO

            Dim oListSai = From EJ In oEsc.GetDetail("")
                           Where EJ.CODJOGO = __Parametros.CodJogo And EJ.CODATLETA = codSaida
                           Select EJ.INDLIBERO

            ' With `Or`, both counts are always evaluated; either athlete lacking a lineup row in
            ' this game is enough to reject the pair.
            If oListEnt.Count = 0 Or oListSai.Count = 0 Then
                MessageBox.Show("Erro na substituição - Verificação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            Else
                ' If several rows match, only the first row's libero flag is used.
                bCodLiberoEntrada = oListEnt(0)
                bCodLiberoSaida = oListSai(0)
            End If

            'Se o jogador que entrar for libero, não é possível colocá-lo nas posições 2, 3 ou 4
            If bCodLiberoEntrada And (iNumPosicao = 2 Or iNumPosicao = 3 Or iNumPosicao = 4) Then
                MessageBox.Show("Não é possível colocar um libero nas posições 2,3,4.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            'se o jogador não for expulso, verifica se é libero ou não, porque não pode trocar libero por libero
            If Not bExpulso Then
                ' Only reached outside disqualification mode. There, any incoming libero is
                ' refused, while in disqualification mode a libero may come in at positions 1, 5
                ' or 6 (or position 0).
                If bCodLiberoEntrada Then
                    MessageBox.Show("Não é possível trocar um libero por outro.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                Else

                    Return True

                End If
            End If

            ' Disqualification mode reaches this line once the position rule has passed, whatever
            ' the libero flags are.
            Return True

        Catch ex As Exception
            Throw New Exception(ex.Message.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Decides whether a reserve may enter now. It returns False when, in this stage, the reserve
    ''' left for someone other than the outgoing athlete and has not been swapped back. The result
    ''' is typed as Object and compared to True by the callers.
    ''' </summary>
    Private Function VerificaReserva(ByVal iCodReserva As Integer)

        Try

            Dim oSubs As New GALRANIA.Dados.csSubstituicao
            Dim oJogo As New GALRANIA.Dados.csJogo

            ' The game is loaded only for its key; this assumes __Parametros.CodJogo identifies an
            ' existing game.
            oJogo.GetDetail(__Parametros.CodJogo)

            ' Exits of this reserve in the current game and stage. Exits where the outgoing
            ' athlete replaced the reserve are excluded, so a reserve can always come back for the
            ' player who replaced them.
            Dim oList = From SU In oSubs.GetDetail("") _
                        Where SU.CODATLETASAIDA = iCodReserva _
                        And SU.CODJOGO = oJogo.PKCODJOGO _
                        And SU.CODATLETAENTRADA <> iCodAtleta _
                        And SU.NUMETAPA = iNumEtapa _
                        Select SU.PKCODSUBSTITUICAO, SU.CODATLETAENTRADA, SU.CODATLETASAIDA

            If oList.Count > 0 Then
                ' Takes the last matching exit in the order returned and looks for a later
                ' substitution (higher key) that reverses that exact pair. Example: sub 5 took
                ' reserve 12 out for 7; a later sub with entry 12 and exit 7 frees 12, otherwise
                ' 12 stays blocked.
                Dim oListMaior = From SU In oSubs.GetDetail("") _
                                Where SU.CODJOGO = oJogo.PKCODJOGO _
                                And SU.PKCODSUBSTITUICAO > oList(oList.Count - 1).PKCODSUBSTITUICAO _
                                And SU.NUMETAPA = iNumEtapa _
                                And SU.CODATLETAENTRADA = oList(oList.Count - 1).CODATLETASAIDA _
                                And SU.CODATLETASAIDA = oList(oList.Count - 1).CODATLETAENTRADA

                ' No reversal found means the reserve is still paired with another player in this
                ' stage, so it is not offered.
                If oListMaior.Count = 0 Then
                    Return False
                Else
                    Return True
                End If

            End If

            ' No relevant exit in this stage, so the reserve is free to enter.
            Return True

        Catch ex As Exception
            Throw New Exception(ex.Message.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Builds the candidate list when the athlete is being disqualified. If the athlete's last move
    ''' in this stage was coming in, the player they replaced is offered alone, unless that player
    ''' is a libero and the position is 2 to 4. In every other case, all eligible reserves of the
    ''' athlete's team that pass VerificaReserva are offered.
    ''' </summary>
    Private Function SubsParaExpulsao() As DataTable
        Try

            Dim oEsc As New GALRANIA.Dados.csEscalacaojogo
            Dim oSubs As New GALRANIA.Dados.csSubstituicao
            Dim oTime As New GALRANIA.Dados.csTime
            Dim oAtl As New GALRANIA.Dados.csAtleta
            Dim oJogo As New GALRANIA.Dados.csJogo

            oJogo.GetDetail(__Parametros.CodJogo())
            ' Loads the outgoing athlete so that their CODFILIADO can locate the team.
            oAtl.GetDetail(iCodAtleta)

            ' Teams sharing the athlete's CODFILIADO; the first one is taken, and an empty result
            ' makes the index 0 call throw.
            Dim lstTimes = From TI In oTime.GetDetail("")
                           Where TI.CODFILIADO = oAtl.CODFILIADO
                           Select TI

            oTime.GetDetail(lstTimes(0).PKCODTIME)

            ' The two columns must keep these names and this order: MontaListaSubstitutos binds
            ' them by name, and SubVisitante and DrawItem read them by position.
            Dim dt As New DataTable

            dt.Columns.Add("Nom_Atleta", System.Type.GetType("System.String"))
            dt.Columns.Add("Cod_Atleta", System.Type.GetType("System.Int32"))

            'obter superior 
            Dim lstTrocas = From SU In oSubs.GetDetail("") _
                            Join EJ In oEsc.GetDetail("") On SU.CODATLETASAIDA Equals EJ.CODATLETA _
                            Where SU.CODJOGO = oJogo.PKCODJOGO _
                            And SU.NUMETAPA = iNumEtapa _
                            And (SU.CODATLETASAIDA = iCodAtleta Or SU.CODATLETAENTRADA = iCodAtleta) _
                            And SU.CODATLETASAIDA <> 0 _
                            And Not EJ.INDDESQUALIFICADO _
                            And Not EJ.INDDESQUALIFICADOSET _
                            Select CodEntra = SU.CODATLETAENTRADA, CodSai = SU.CODATLETASAIDA

            ' Reserves of the team in this game: rows not marked as starters and not disqualified,
            ' shown as "shirt - name" and sorted by shirt number. Liberos are included here,
            ' unlike in SubsParaLibero.
            Dim lstEscalacao = From EJ In oEsc.GetDetail("") _
                               Join A In oAtl.GetDetail("") On EJ.CODATLETA Equals A.PKCODATLETA _
                               Where EJ.CODJOGO = __Parametros.CodJogo And EJ.CODTIME = oTime.PKCODTIME _
                               And Not EJ.INDTITULAR _
                               And Not EJ.INDDESQUALIFICADO _
                               Select nome = EJ.NUMCAMISA & " - " & A.NOMATLETA, EJ.CODATLETA, EJ.NUMCAMISA _
                               Order By NUMCAMISA

            ' The substitution list above already holds every swap in this stage with the athlete
            ' on either side, where the player who left is not disqualified. Only its last element
            ' decides which branch is taken.
            If lstTrocas.Count > 0 Then
                ' The athlete last came in as a substitute, so by the code's rule the only way out
                ' is for the player they replaced to return.
                If lstTrocas(lstTrocas.Count - 1).CodEntra = iCodAtleta Then

                    'Procurar jogador que substituiu, se esta na reserva, mostra ele, e não mostra os titulares. Se não, mostra os titulares e nunca pode verificar titular com titular
                    Dim oListSai As List(Of GALRANIA.Dados.csEscalacaojogoFields) = oEsc.GetDetail("cod_atleta = " & lstTrocas(lstTrocas.Count - 1).CodSai & " and cod_jogo = " & __Parametros.CodJogo)

                    ' Loads the name of the replaced player, which is used for the single row
                    ' below.
                    oAtl.GetDetail(oListSai(0).CODATLETA)

                    ' A returning libero cannot take positions 2 to 4, so in that case the full
                    ' reserve list is offered instead of the replaced player.
                    If oListSai(0).INDLIBERO And (iNumPosicao = 2 Or iNumPosicao = 3 Or iNumPosicao = 4) Then
                        For Each jogador In lstEscalacao
                            If VerificaReserva(jogador.CODATLETA) = True Then

                                Dim row As DataRow = dt.NewRow
                                row("Nom_Atleta") = jogador.nome
                                row("Cod_Atleta") = jogador.CODATLETA
                                dt.Rows.Add(row)
                            End If

                        Next
                    Else
                        ' Only one row is added and VerificaReserva is not consulted, because the
                        ' replaced player is the one pairing the athlete is allowed to undo.
                        Dim row As DataRow = dt.NewRow
                        row("Nom_Atleta") = oListSai(0).NUMCAMISA & " - " & oAtl.NOMATLETA
                        row("Cod_Atleta") = oAtl.PKCODATLETA
                        dt.Rows.Add(row)
                    End If
                Else
                    ' The athlete last went out rather than in, so the general reserve list is
                    ' used.
                    For Each jogador In lstEscalacao
                        If VerificaReserva(jogador.CODATLETA) = True Then
                            Dim row As DataRow = dt.NewRow
                            row("Nom_Atleta") = jogador.nome
                            row("Cod_Atleta") = jogador.CODATLETA
                            dt.Rows.Add(row)
                        End If
                    Next
                End If
            Else
                ' No substitutions for this athlete in this stage, so every team reserve that
                ' passes VerificaReserva is a candidate.
                For Each jogador In lstEscalacao
                    If VerificaReserva(jogador.CODATLETA) = True Then
                        Dim row As DataRow = dt.NewRow
                        row("Nom_Atleta") = jogador.nome
                        row("Cod_Atleta") = jogador.CODATLETA
                        dt.Rows.Add(row)
                    End If
                Next
            End If

            ' The table may be empty; MontaListaSubstitutos then shows a message and closes the
            ' form.
            Return dt

        Catch ex As Exception
            Throw New Exception(ex.Message.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Builds the candidate list for a normal substitution, with liberos excluded from the reserve
    ''' pool. It first tries to return the player the outgoing athlete replaced, taking libero
    ''' redesignations and libero chains into account. If that yields nothing, it falls back to all
    ''' reserves passing VerificaReserva, and then to all reserves.
    ''' </summary>
    Private Function SubsParaLibero() As DataTable
        Try

            Dim oRed As New GALRANIA.Dados.csRedesignacaolibero
            Dim oEsc As New GALRANIA.Dados.csEscalacaojogo
            Dim oSubs As New GALRANIA.Dados.csSubstituicao
            Dim oAtl As New GALRANIA.Dados.csAtleta
            Dim oTime As New GALRANIA.Dados.csTime
            Dim oJogo As New GALRANIA.Dados.csJogo

            oJogo.GetDetail(__Parametros.CodJogo())
            oAtl.GetDetail(iCodAtleta)

            Dim lstTimes = From TI In oTime.GetDetail("")
                           Where TI.CODFILIADO = oAtl.CODFILIADO
                           Select TI

            oTime.GetDetail(lstTimes(0).PKCODTIME)

            Dim dt As New DataTable
            dt.Columns.Add("Nom_Atleta", System.Type.GetType("System.String"))
            dt.Columns.Add("Cod_Atleta", System.Type.GetType("System.Int32"))

            ' Lineup row of the outgoing athlete, read later only for their libero flag; the index
            ' 0 use assumes they are in this game's lineup.
            Dim lstEjRem As List(Of GALRANIA.Dados.csEscalacaojogoFields) = oEsc.GetDetail("cod_atleta = " & iCodAtleta & " and cod_jogo = " & __Parametros.CodJogo)
            'obter superior 
            Dim lstTrocas = From SU In oSubs.GetDetail("") _
                            Join EJ In oEsc.GetDetail("") On SU.CODATLETASAIDA Equals EJ.CODATLETA _
                            Where SU.CODJOGO = oJogo.PKCODJOGO _
                            And SU.NUMETAPA = iNumEtapa _
                            And (SU.CODATLETASAIDA = iCodAtleta Or SU.CODATLETAENTRADA = iCodAtleta) _
                            And SU.CODATLETASAIDA <> 0 _
                            And Not EJ.INDDESQUALIFICADO _
                            And Not EJ.INDDESQUALIFICADOSET _
                            Select CodEntra = SU.CODATLETAENTRADA, CodSai = SU.CODATLETASAIDA

            ' Same reserve query as in disqualification mode, plus `Not EJ.INDLIBERO`, so liberos
            ' are never offered here.
            Dim lstEscalacao = From EJ In oEsc.GetDetail("") _
                               Join A In oAtl.GetDetail("") On EJ.CODATLETA Equals A.PKCODATLETA _
                               Where EJ.CODJOGO = __Parametros.CodJogo And EJ.CODTIME = oTime.PKCODTIME _
                               And Not EJ.INDTITULAR _
                               And Not EJ.INDDESQUALIFICADO _
                               And Not EJ.INDLIBERO _
                               Select nome = EJ.NUMCAMISA & " - " & A.NOMATLETA, EJ.CODATLETA, EJ.NUMCAMISA _
                               Order By NUMCAMISA

            If lstTrocas.Count > 0 Then
                If lstTrocas(lstTrocas.Count - 1).CodEntra = iCodAtleta Then

                    ' The athlete entered last, so the player they replaced is loaded as the
                    ' preferred candidate.
                    Dim lstEjSai As List(Of GALRANIA.Dados.csEscalacaojogoFields) = oEsc.GetDetail("cod_atleta = " & lstTrocas(lstTrocas.Count - 1).CodSai & " and cod_jogo = " & __Parametros.CodJogo)

                    oAtl.GetDetail(lstEjSai(0).CODATLETA)

                    ' Looks for a libero redesignation in this game and team in which the replaced
                    ' player was the former libero.
                    Dim lstRed = From RD In oRed.GetDetail("") _
                                 Where RD.CODJOGO = oJogo.PKCODJOGO _
                                 And RD.CODTIME = oTime.PKCODTIME _
                                 And RD.CODANTIGOLIBERO = oAtl.PKCODATLETA _
                                 Select RD.PKCODREDESIGNACAOLIBERO

                    ' After such a redesignation, the replaced player is not offered directly and
                    ' the general reserve list is used instead.
                    If lstRed.Count > 0 Then

                        For Each jogador In lstEscalacao

                            If VerificaReserva(jogador.CODATLETA) Then

                                Dim row As DataRow = dt.NewRow
                                row("Nom_Atleta") = jogador.nome
                                row("Cod_Atleta") = jogador.CODATLETA
                                dt.Rows.Add(row)
                            End If
                        Next
                    Else

                        ' If the replaced player is still tied to another pairing in this stage,
                        ' nothing is added here and the fallbacks at the end fill the list.
                        If VerificaReserva(oAtl.PKCODATLETA) Then

                            ' A non-libero replaced player is offered alone, mirroring the return
                            ' rule in SubsParaExpulsao.
                            If Not lstEjSai(0).INDLIBERO = True Then

                                Dim row As DataRow = dt.NewRow
                                row("Nom_Atleta") = lstEjSai(0).NUMCAMISA & " - " & oAtl.NOMATLETA
                                row("Cod_Atleta") = oAtl.PKCODATLETA
                                dt.Rows.Add(row)

                            ElseIf lstEjSai(0).INDLIBERO = True And lstEjRem(0).INDLIBERO = True Then

                                ' The replaced player and the outgoing athlete are both liberos.
                                ' This finds the non-libero players the replaced libero came in
                                ' for in this stage, so the last of them can be offered.
                                Dim lstSubs = From SU In oSubs.GetDetail("") _
                                              Join EJ In oEsc.GetDetail("") On SU.CODATLETASAIDA Equals EJ.CODATLETA _
                                              Where SU.CODJOGO = oJogo.PKCODJOGO _
                                              And SU.NUMETAPA = iNumEtapa _
                                              And SU.CODATLETAENTRADA = lstEjSai(0).CODATLETA _
                                              And Not SU.CODATLETASAIDA = lstEjSai(0).CODATLETA _
                                              And Not EJ.INDLIBERO _
                                              Select EJ.CODATLETA

                                ' The last match is used as the earlier non-libero player in the
                                ' chain.
                                If lstSubs.Count > 0 Then
                                    Dim oLst As List(Of GALRANIA.Dados.csEscalacaojogoFields) = oEsc.GetDetail("cod_atleta = " & lstSubs(lstSubs.Count - 1) & " and cod_jogo = " & __Parametros.CodJogo)

                                    ' When the chain's player is not a libero, only they are
                                    ' offered and the list is not widened.
                                    If Not oLst(0).INDLIBERO = True Then

                                        oAtl.GetDetail(oLst(0).CODATLETA)

                                        Dim row As DataRow = dt.NewRow
                                        row("Nom_Atleta") = oLst(0).NUMCAMISA & " - " & oAtl.NOMATLETA
                                        row("Cod_Atleta") = oAtl.PKCODATLETA
                                        dt.Rows.Add(row)

                                    Else
                                        'Aqui é porque o libero saiu, entrou e saiu novamente
                                        For Each jogador In lstEscalacao

                                            If VerificaReserva(jogador.CODATLETA) Then

                                                Dim row As DataRow = dt.NewRow
                                                row("Nom_Atleta") = jogador.nome
                                                row("Cod_Atleta") = jogador.CODATLETA
                                                dt.Rows.Add(row)
                                            End If
                                        Next
                                    End If
                                Else

                                    ' No earlier non-libero exit was found for the replaced
                                    ' libero, so the general reserve list is used.
                                    For Each jogador In lstEscalacao

                                        If VerificaReserva(jogador.CODATLETA) Then

                                            Dim row As DataRow = dt.NewRow
                                            row("Nom_Atleta") = jogador.nome
                                            row("Cod_Atleta") = jogador.CODATLETA
                                            dt.Rows.Add(row)
                                        End If
                                    Next
                                End If

                            Else

                                ' The replaced player is a libero but the outgoing athlete is not,
                                ' so a direct return is not offered and any eligible reserve may
                                ' enter.
                                For Each jogador In lstEscalacao

                                    If VerificaReserva(jogador.CODATLETA) Then

                                        Dim row As DataRow = dt.NewRow
                                        row("Nom_Atleta") = jogador.nome
                                        row("Cod_Atleta") = jogador.CODATLETA
                                        dt.Rows.Add(row)
                                    End If
                                Next

                            End If
                        End If

                    End If
                Else
                    ' The athlete last went out rather than in, so the general reserve list is
                    ' used.
                    For Each jogador In lstEscalacao
                        If VerificaReserva(jogador.CODATLETA) Then

                            Dim row As DataRow = dt.NewRow
                            row("Nom_Atleta") = jogador.nome
                            row("Cod_Atleta") = jogador.CODATLETA
                            dt.Rows.Add(row)
                        End If
                    Next
                End If
            Else
                For Each jogador In lstEscalacao

                    If VerificaReserva(jogador.CODATLETA) Then

                        Dim row As DataRow = dt.NewRow
                        row("Nom_Atleta") = jogador.nome
                        row("Cod_Atleta") = jogador.CODATLETA
                        dt.Rows.Add(row)
                    End If
                Next
            End If

            ' First fallback: when the branches above produced no rows, every reserve passing
            ' VerificaReserva is tried once more.
            If dt.Rows.Count > 0 Then
                Return dt
            Else
                For Each jogador In lstEscalacao

                    If VerificaReserva(jogador.CODATLETA) Then

                        Dim row As DataRow = dt.NewRow
                        row("Nom_Atleta") = jogador.nome
                        row("Cod_Atleta") = jogador.CODATLETA
                        dt.Rows.Add(row)
                    End If
                Next
            End If


            ' Second fallback: when VerificaReserva blocks everyone, all reserves are listed
            ' unfiltered. Example: reserves 12 and 14 are both blocked, so both passes yield 0
            ' rows and this loop adds both.
            If dt.Rows.Count > 0 Then
                Return dt
            Else
                For Each jogador In lstEscalacao

                    Dim row As DataRow = dt.NewRow
                    row("Nom_Atleta") = jogador.nome
                    row("Cod_Atleta") = jogador.CODATLETA
                    dt.Rows.Add(row)
                Next
            End If

            ' Empty only when the team has no non-libero, non-starter, non-disqualified player in
            ' this game.
            Return dt

        Catch ex As Exception
            Throw New Exception(ex.Message.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Fills the reserve list for the current mode and closes the form when there is nobody to
    ''' bring in.
    ''' </summary>
    Private Sub MontaListaSubstitutos()
        Try
            Dim dt As DataTable

            ' bExpulso decides the rules used: disqualification allows liberos in the pool, while
            ' normal mode excludes them.
            If bExpulso = False Then
                dt = SubsParaLibero()
            Else
                dt = SubsParaExpulsao()
            End If

            ' The data source is bound before the display and value members are set; the members
            ' are resolved by name against the columns built above.
            clReservas.DataSource = dt

            If dt.Rows.Count = 0 Then
                MessageBox.Show("Não há substitutos disponíveis.", "Sem Substitutos")
                ' Close does not leave this method, so it is left explicitly here.
                Me.Close()
                Exit Sub
            End If

            ' Sets which column is shown and which is the value; SubVisitante and DrawItem still
            ' read the columns by position.
            clReservas.DisplayMember = "Nom_Atleta"
            clReservas.ValueMember = "Cod_Atleta"
            ' Starts with no selection, so Save fails with a message until a reserve is picked.
            clReservas.ClearSelected()

            ' After the empty-table exit above this repeats the same check; Close here does not
            ' stop the steps that follow.
            If clReservas.Items.Count = 0 Then
                MessageBox.Show("Não há substitutos disponíveis.", "Sem Substitutos")
                Me.Close()
            End If

            ' A single candidate is preselected so that Save works without a click in the list.
            If clReservas.Items.Count = 1 Then
                clReservas.SelectedIndex = 0
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message.ToString)
        End Try
    End Sub

#End Region

#Region "New"

    ''' <summary>
    ''' Only stores the arguments; the list is built in Load, after the designer controls exist.
    ''' </summary>
    Public Sub New(ByVal iEtapa As Integer, ByVal iQtdPontosA As Integer, ByVal iQtdPontosB As Integer, ByVal codAtleta As Integer, Optional ByVal bDesqualificacao As Boolean = False, Optional ByVal numPosicao As Integer = 0)

        ' This call is required by the windows form designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.iQtdPlacarA = iQtdPontosA
        Me.iQtdPlacarB = iQtdPontosB
        Me.iNumEtapa = iEtapa
        Me.iCodAtleta = codAtleta
        Me.bExpulso = bDesqualificacao
        Me.iNumPosicao = numPosicao

    End Sub

#End Region

#Region "Load"

    Private Sub frmSubstituicao_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            ' Exceptions rethrown by the helpers end up here and are shown to the user, so the
            ' form stays open even if building the list failed.
            MontaListaSubstitutos()

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - frmSubstituicao_Load - linha: " & Erl())), "Load", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Botão Salvar"

    ''' <summary>
    ''' Closes the form only after SubVisitante has saved a substitution; validation messages leave
    ''' it open.
    ''' </summary>
    Private Sub btnSalvar_Click(sender As Object, e As EventArgs) Handles btnSalvar.Click
        Try

            Dim bSub = False

            ' Any exception thrown while saving is caught below and reported with the handler's
            ' name.
            bSub = SubVisitante()

            If bSub Then
                Me.Close()
            End If

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - btnSalvar_Click - linha: " & Erl())), "Salvar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Desenha na lista"

    ''' <summary>
    ''' Draws each reserve, using red text when the athlete is a libero and black otherwise.
    ''' </summary>
    Private Sub clReservasVisitante_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles clReservas.DrawItem
        Try

            Dim oEsc As New GALRANIA.Dados.csEscalacaojogo

            ' Runs a lineup query for every item each time it is drawn; the athlete code comes
            ' from column 1 of the bound row, and the filter does not include the game.
            Dim oListIsLibero = From EJ In oEsc.GetDetail("")
                                Where EJ.CODATLETA = CInt(clReservas.Items(e.Index).Item(1).ToString())
                                Select EJ.INDLIBERO

            ' If an athlete has no lineup row, nothing is drawn for that item, not even its
            ' background.
            If oListIsLibero.Count > 0 Then
                If oListIsLibero(0) = True Then
                    'desenha no list box
                    e.DrawBackground()
                    ' e.Bounds is the item's rectangle, so the text is placed inside the list row
                    ' being painted.
                    e.Graphics.DrawString(clReservas.Items(e.Index).Item(0).ToString(), fFOntLibero, Brushes.Red, e.Bounds)
                    e.DrawFocusRectangle()
                Else
                    e.DrawBackground()
                    e.Graphics.DrawString(clReservas.Items(e.Index).Item(0).ToString(), fFOnt, Brushes.Black, e.Bounds)
                    e.DrawFocusRectangle()
                End If
            End If


        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - clReservasVisitante_DrawItem - linha: " & Erl())), "Load", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
