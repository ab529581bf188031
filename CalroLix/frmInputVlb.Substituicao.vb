' Handles one substitution request for a volleyball team in the current set, swapping the on-court
' athlete held in iCodAtletaSelecionado for the reserve held in iCodReservaSelecionado. The stored
' lineup and substitution records are checked first: same CODFILIADO, when a libero may enter,
' which athlete may return, and the per-set limits read from the substitution buttons. If the
' request passes, the team's in-memory athlete list and court labels are updated, and the lineup
' flags and a substitution record are written. The grids, borders and captain are then refreshed.
' Each refusal clears the grids and leaves before anything is written to the database.
Imports GALRANIA.Dados

Partial Public Class frmInputVlb
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' iCodTime picks the team whose lists, labels and limits are used. bRedesignacao only lifts
    ''' the rule that a libero may not enter while the team's rally flag is set. Both selection
    ''' fields must be set before the call.
    ''' </summary>
    Private Sub Substituicao(ByVal iCodTime As Integer, Optional ByVal bRedesignacao As Boolean = False)

        Try

            Dim obj_EscalacaoJogo As New csEscalacaojogo
            Dim obj_Substituicao As New csSubstituicao
            Dim obj_ent_atleta_sub As New csAtleta
            Dim obj_saida_atleta_sub As New csAtleta
            Dim obj_Etapa As New csEtapa
            Dim obj_Jogo As New csJogo
            Dim Capitao As Boolean
            Dim Limite As Boolean
            Dim lista As List(Of clsAtletasVolei)

            Capitao = False
            Limite = False

            ' obj_saida_atleta_sub is loaded from the on-court selection (the athlete leaving) and
            ' obj_ent_atleta_sub from the reserve selection (the athlete entering).
            obj_Jogo.GetDetail(__Parametros.CodJogo)
            obj_saida_atleta_sub.GetDetail(iCodAtletaSelecionado)
            obj_ent_atleta_sub.GetDetail(iCodReservaSelecionado)

            ' The set row for this game and set number tells which team is on the left of the
            ' court. Later reader(0) reads expect such a row to exist.
            Dim reader = obj_Etapa.GetDetail _
                        .Where(Function(ET) ET.CODJOGO = __Parametros.CodJogo And ET.NUMETAPA = iNumEtapa) _
                        .Select(Function(ET) New With {ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA})

            ' The rally wait flag is chosen by whether the team is team A or team B, not by its
            ' court side.
            Dim Rally As Boolean
            If iCodTime = obj_Jogo.CODEQUIPEA Then
                Rally = bEsperaRallyA
            Else
                Rally = bEsperaRallyB
            End If

            ' reader_ent holds the lineup row of the leaving athlete and reader_sai that of the
            ' entering athlete. The checks below rely on this pairing.
            Dim reader_ent = obj_EscalacaoJogo.GetDetail("cod_atleta = " & obj_saida_atleta_sub.PKCODATLETA & " and cod_jogo = " & __Parametros.CodJogo)
            Dim reader_sai = obj_EscalacaoJogo.GetDetail("cod_atleta = " & obj_ent_atleta_sub.PKCODATLETA & " and cod_jogo = " & __Parametros.CodJogo)

            ' Athletes with different CODFILIADO values are turned away silently, with no message.
            If obj_saida_atleta_sub.CODFILIADO <> obj_ent_atleta_sub.CODFILIADO Then
                limparGrids()
                Exit Sub
            End If

            ' The entering athlete is a libero and the team is still waiting for a rally, so entry
            ' is refused unless the call is a redesignation.
            If reader_sai(0).INDLIBERO = True And Rally = True And bRedesignacao = False Then
                MessageBox.Show("Ainda não é possível a entrada de um Libero!")
                limparGrids()
                Exit Sub
            End If

            'verifica se o atleta que saiu, já retornou para o jogo e o mesmo atleta não entra por duas vezes
            Dim lstATletas_SubstNRealizada = obj_Substituicao.GetDetail _
                .Where(Function(SU) SU.CODJOGO = __Parametros.CodJogo And (SU.CODATLETASAIDA = iCodAtletaSelecionado And SU.CODATLETAENTRADA = iCodReservaSelecionado)) _
                .Select(Function(SU) New With {SU.PKCODSUBSTITUICAO, SU.CODATLETAENTRADA, SU.CODATLETASAIDA})

            ' This block runs only when this exact pair, with this athlete leaving and this
            ' reserve entering, is already recorded for this game.
            If lstATletas_SubstNRealizada.Count > 0 Then
                'verifica se o atleta que saiu já retornou ao jogo
                Dim lstATletas_JaRetornou = obj_Substituicao.GetDetail _
                   .Where(Function(SU) SU.CODJOGO = __Parametros.CodJogo And ((SU.NUMETAPA = iNumEtapa And SU.CODATLETASAIDA = iCodAtletaSelecionado) Or ((SU.NUMETAPA = iNumEtapa And SU.CODATLETAENTRADA = iCodAtletaSelecionado))))

                ' NAO PODE ENTRAR SE O ATLETA QUE SAIU JA TIVER TERMINADO AS SUBSTITUCOES
                If lstATletas_JaRetornou.Count = 0 And reader_sai(0).INDLIBERO = False Then

                    ' If substitutions already recorded in this set have an outgoing athlete of this
                    ' team with the same shirt number as the athlete now leaving, the request is refused.
                    ' The message names the shirt of the first such outgoing athlete.
                    Dim reader_subs = obj_Substituicao.GetDetail().Join(obj_EscalacaoJogo.GetDetail(),
                                                                        Function(SU As GALRANIA.Dados.csSubstituicaoFields) SU.CODATLETASAIDA,
                                                                        Function(EJ As GALRANIA.Dados.csEscalacaojogoFields) EJ.CODATLETA,
                                                                        Function(SU As GALRANIA.Dados.csSubstituicaoFields, EJ As GALRANIA.Dados.csEscalacaojogoFields) New With {SU, EJ}).Where(Function(b) b.SU.NUMETAPA = iNumEtapa And b.EJ.CODTIME = iCodTime And b.EJ.NUMCAMISA = reader_ent(0).NUMCAMISA).Select(Function(b) b.SU.CODATLETASAIDA)

                    ' readInf looks up the lineup row of the first matching outgoing athlete only
                    ' to show that athlete's shirt number.
                    If reader_subs.Count > 0 Then
                        Dim readInf = obj_EscalacaoJogo.GetDetail("cod_atleta = " + reader_subs(0).ToString + " and cod_jogo = " + __Parametros.CodJogo.ToString)
                        MessageBox.Show("Para esse atleta, só é possível a entrada do atleta nº " & readInf(0).NUMCAMISA)
                        limparGrids()
                        Exit Sub
                    End If
                End If
            End If

            ' Neither athlete is a libero, so this is a regular substitution.
            If reader_ent(0).INDLIBERO = False And reader_sai(0).INDLIBERO = False Then ' SE NAO FOR LIBERO

                ' Regular substitution. When this set already has a substitution whose outgoing
                ' athlete of this team wears the leaving athlete's shirt (a libero
                ' replacement is no substitution), only that outgoing athlete may enter.
                ' Otherwise only the per-set count limit applies.
                Dim reader_subs = obj_Substituicao.GetDetail().Join(obj_EscalacaoJogo.GetDetail(),
                                                                        Function(SU As GALRANIA.Dados.csSubstituicaoFields) SU.CODATLETASAIDA,
                                                                        Function(EJ As GALRANIA.Dados.csEscalacaojogoFields) EJ.CODATLETA,
                                                                        Function(SU As GALRANIA.Dados.csSubstituicaoFields, EJ As GALRANIA.Dados.csEscalacaojogoFields) New With {SU, EJ}).Where(Function(b) b.SU.NUMETAPA = iNumEtapa And b.EJ.CODTIME = iCodTime And b.EJ.NUMCAMISA = reader_ent(0).NUMCAMISA And Not obj_EscalacaoJogo.GetDetail().Any(Function(L) L.CODATLETA = b.SU.CODATLETAENTRADA And L.INDLIBERO)).Select(Function(b) b.SU.CODATLETASAIDA)

                ' When a match exists, the swap goes on only if the first matching outgoing
                ' athlete is the one now entering. Otherwise the selections are cleared and the
                ' request is refused.
                If reader_subs.Count > 0 Then
                    If reader_subs(0) <> obj_ent_atleta_sub.PKCODATLETA Then
                        Dim readInf = obj_EscalacaoJogo.GetDetail("cod_atleta = " + reader_subs(0).ToString + " and cod_jogo = " + __Parametros.CodJogo.ToString)
                        MessageBox.Show("Para esse atleta, só é possível a entrada do atleta nº " & readInf(0).NUMCAMISA)
                        iCodAtletaSelecionado = 0
                        iCodReservaSelecionado = 0
                        limparGrids()
                        Exit Sub
                    Else
                        ' The count filters only on set number. At two or more stored
                        ' substitutions the request is refused.
                        Dim qtdeSub As Integer = obj_Substituicao.GetDetail.Where(Function(J) J.NUMETAPA = iNumEtapa).Count

                        If qtdeSub >= 2 Then
                            MessageBox.Show("Já houveram todas as substituições possíveis.")
                            iCodAtletaSelecionado = 0
                            iCodReservaSelecionado = 0
                            limparGrids()
                            Exit Sub
                        End If

                        'Verifica qual foi o limite de substituições
                        Dim posSubst = 0

                        ' The left-side team reads btnSubstituicoesCasa and the right-side team
                        ' reads btnSubstituicoesVisitante, so the limit follows the court side.
                        If iCodTime = reader(0).CODTIMEESQUERDA Then

                            Dim Splits = Split(btnSubstituicoesCasa.Text, ":")
                            If Splits.Length > 1 Then
                                If IsNumeric(Splits(1)) Then
                                    posSubst = CInt(Splits(1))
                                End If

                            End If
                        Else

                            Dim Splits = Split(btnSubstituicoesVisitante.Text, ":")
                            If Splits.Length > 1 Then
                                If IsNumeric(Splits(1)) Then
                                    posSubst = CInt(Splits(1))
                                End If
                            End If
                        End If

                        ' Six or more refuses the swap. Exactly five lets it pass but sets Limite,
                        ' so a warning appears after the swap is saved.
                        If posSubst >= 6 Then
                            MessageBox.Show("O limite de substituições por etapa já foi atingido.")
                            iCodAtletaSelecionado = 0
                            iCodReservaSelecionado = 0
                            limparGrids()
                            Exit Sub
                        Else
                            If posSubst = 5 Then
                                Limite = True
                            End If
                        End If

                    End If
                Else

                    'Verifica qual foi o limite de substituições
                    Dim posSubst = 0

                    If iCodTime = reader(0).CODTIMEESQUERDA Then

                        Dim Splits = Split(btnSubstituicoesCasa.Text, ":")
                        If Splits.Length > 1 Then
                            If IsNumeric(Splits(1)) Then
                                posSubst = CInt(Splits(1))
                            End If

                        End If
                    Else

                        Dim Splits = Split(btnSubstituicoesVisitante.Text, ":")
                        If Splits.Length > 1 Then
                            If IsNumeric(Splits(1)) Then
                                posSubst = CInt(Splits(1))
                            End If

                        End If
                    End If

                    ' With posSubst at 4, the swap passes with no warning. At 5 it passes and
                    ' raises the warning. At 6 it is refused.
                    If posSubst >= 6 Then
                        MessageBox.Show("O limite de substituições por etapa já foi atingido.")
                        iCodAtletaSelecionado = 0
                        iCodReservaSelecionado = 0
                        limparGrids()
                        Exit Sub
                    Else
                        If posSubst = 5 Then
                            Limite = True
                        End If
                    End If

                End If


                'SE FOR LIBERO E SUBSTITUICAO EM UM SET QUE NAO FOI
            ElseIf reader_ent(0).INDLIBERO = True And reader_sai(0).INDLIBERO = False Then

                ' Libero leaving for a regular player. Only the player he replaced at his last entry
                ' in this set may come back.
                Dim reader_subs = obj_Substituicao.GetDetail().Where(Function(SU) SU.CODJOGO = __Parametros.CodJogo And SU.NUMETAPA = iNumEtapa And SU.CODATLETAENTRADA = iCodAtletaSelecionado).OrderByDescending(Function(SU) SU.PKCODSUBSTITUICAO).Select(Function(SU) SU.CODATLETASAIDA)

                ' Sorting by descending PKCODSUBSTITUICAO makes reader_subs(0) the athlete who
                ' left at the libero's newest entry in this set. If the libero has no entry
                ' recorded, there is no restriction.
                If reader_subs.Count > 0 Then
                    If reader_subs(0) <> obj_ent_atleta_sub.PKCODATLETA Then
                        Dim readInf = obj_EscalacaoJogo.GetDetail("cod_atleta = " + reader_subs(0).ToString + " and cod_jogo = " + __Parametros.CodJogo.ToString)
                        MessageBox.Show("Para esse atleta, só é possível a entrada do atleta nº " & readInf(0).NUMCAMISA)
                        iCodAtletaSelecionado = 0
                        iCodReservaSelecionado = 0
                        limparGrids()
                        Exit Sub
                    End If
                End If

            End If

            ' lista is the team's athlete list, chosen by team A or B. The swap works on it and
            ' writes it back later.
            If obj_Jogo.CODEQUIPEA = iCodTime Then
                lista = lAtletasA
            Else
                lista = lAtletasB
            End If
            'Troca os liberos
            If reader_sai(0).INDLIBERO = True Then

                ' The entering athlete is a libero. Another libero already on court, other than
                ' the leaving athlete, blocks the swap unless the leaving athlete is also a
                ' libero, which makes it a libero-for-libero exchange.
                For Each item In lista

                    If item.bTitular = True And item.bLibero = True Then
                        If Not item.codAtleta = reader_ent(0).CODATLETA Then
                            If Not reader_ent(0).INDLIBERO = True Then
                                MessageBox.Show("Já existe outro libero em quadra.", "2 Liberos em Quadra", MessageBoxButtons.OK)
                                limparGrids()
                                Exit Sub
                            End If
                        End If
                    End If

                Next

            End If

            ' The outer loop finds the entering reserve and the inner loop finds the leaving
            ' athlete. Only the first match of each is used.
            For Each item In lista

                If item.codAtleta = iCodReservaSelecionado Then

                    For Each ite In lista
                        If ite.codAtleta = iCodAtletaSelecionado Then

                            ' A libero may not take positions 2, 3 or 4. It may not take position
                            ' 1 either while the serve icon on this team's side is visible. IIf
                            ' evaluates both Visible values, but only the side's value decides.
                            ' For example, leaving from position 5 passes, and leaving from
                            ' position 1 with pbSaqueEsquerda shown for the left team is refused.
                            If item.bLibero = True And ((ite.numPosicao = 4 Or ite.numPosicao = 3 Or ite.numPosicao = 2) Or ((ite.numPosicao = 1 And IIf(iCodTime = reader(0).CODTIMEESQUERDA, pbSaqueEsquerda.Visible, pbSaqueDireita.Visible) = True))) Then
                                MessageBox.Show("Um Libero não pode entrar nas posições 2,3,4 ou na 1 durante o ataque!")
                                limparGrids()
                                Exit Sub
                            End If

                            ' The captain flag is taken from the leaving athlete before the swap.
                            ' If it is set, the captain dialog opens after the save.
                            Capitao = ite.bCapitao

                            ' The leaving athlete goes to the bench with position 0, and the
                            ' entering athlete takes over its position. If the leaving athlete is
                            ' not in lista, the entering athlete keeps whatever position it
                            ' already had.
                            ite.bTitular = False
                            item.numPosicao = ite.numPosicao
                            ite.numPosicao = 0

                            Exit For
                        End If
                    Next

                    ' The libero position rule is checked again against the position the entering
                    ' athlete now holds.
                    If item.bLibero = True And ((item.numPosicao = 4 Or item.numPosicao = 3 Or item.numPosicao = 2) Or ((item.numPosicao = 1 And IIf(iCodTime = reader(0).CODTIMEESQUERDA, pbSaqueEsquerda.Visible, pbSaqueDireita.Visible) = True))) Then
                        MessageBox.Show("Um Libero não pode entrar nas posições 2,3,4 ou na 1 durante o ataque!")
                        limparGrids()
                        Exit Sub
                    End If

                    'AtualizaGrid

                    item.bTitular = True

                    ' Only the label for the new position is rewritten. LblC labels belong to the
                    ' left side and LblV labels to the right side. A position outside 1 to 6
                    ' updates no label.
                    Select Case item.numPosicao
                        Case 1
                            If iCodTime = reader(0).CODTIMEESQUERDA Then
                                LblC1.Text = item.numAtleta
                            Else
                                LblV1.Text = item.numAtleta
                            End If

                        Case 2
                            If iCodTime = reader(0).CODTIMEESQUERDA Then
                                LblC2.Text = item.numAtleta
                            Else
                                LblV2.Text = item.numAtleta
                            End If

                        Case 3
                            If iCodTime = reader(0).CODTIMEESQUERDA Then
                                LblC3.Text = item.numAtleta
                            Else
                                LblV3.Text = item.numAtleta
                            End If

                        Case 4
                            If iCodTime = reader(0).CODTIMEESQUERDA Then
                                LblC4.Text = item.numAtleta
                            Else
                                LblV4.Text = item.numAtleta
                            End If

                        Case 5
                            If iCodTime = reader(0).CODTIMEESQUERDA Then
                                LblC5.Text = item.numAtleta
                            Else
                                LblV5.Text = item.numAtleta
                            End If

                        Case 6
                            If iCodTime = reader(0).CODTIMEESQUERDA Then
                                LblC6.Text = item.numAtleta
                            Else
                                LblV6.Text = item.numAtleta
                            End If
                    End Select

                    Exit For
                End If
            Next

            ' These rows are the stored lineup entries of the leaving and entering athletes for
            ' this game.
            Dim objReaderA = obj_EscalacaoJogo.GetDetail("cod_atleta = " & iCodAtletaSelecionado & " and cod_jogo = " & __Parametros.CodJogo)
            Dim objReaderB = obj_EscalacaoJogo.GetDetail("cod_atleta = " & iCodReservaSelecionado & " and cod_jogo = " & __Parametros.CodJogo)

            'Troca Titularidade
            obj_EscalacaoJogo.GetDetail(objReaderA(0).PKCODESCALACAOJOGO)
            ' obj_EscalacaoJogo acts as a single record buffer. Each GetDetail(pk) loads one row
            ' before its flag is changed and submitted, so every load, set and Submit must stay
            ' together in that order.
            obj_EscalacaoJogo.INDTITULAR = 0
            obj_EscalacaoJogo.Submit()

            obj_EscalacaoJogo.GetDetail(objReaderB(0).PKCODESCALACAOJOGO)
            obj_EscalacaoJogo.INDTITULAR = 1
            obj_EscalacaoJogo.Submit()


            ' bMontaTela stays raised while the grids and labels are rebuilt and is lowered at the
            ' end of the method.
            bMontaTela = True

            ' The edited list is stored back into the field of the team it came from.
            If obj_Jogo.CODEQUIPEA = iCodTime Then
                lAtletasA = lista
            Else
                lAtletasB = lista
            End If

            ' The bench grid on the team's court side is filled with the athletes not on court,
            ' sorted by shirt number. IIf evaluates both branches, so both team lists are filtered
            ' every time.
            If iCodTime = reader(0).CODTIMEESQUERDA Then
                dgvTitularCasa.DataSource = IIf(iCodTime = obj_Jogo.CODEQUIPEA _
                                           , lAtletasA.FindAll(Function(x) Not (x.bTitular)).ToList().OrderBy(Function(x) x.numAtleta).ToList(), lAtletasB.FindAll(Function(x) Not (x.bTitular)).ToList().OrderBy(Function(x) x.numAtleta).ToList())
            Else
                dgvTitularVisitante.DataSource = IIf(iCodTime = obj_Jogo.CODEQUIPEA _
                                                , lAtletasA.FindAll(Function(x) Not (x.bTitular)).ToList().OrderBy(Function(x) x.numAtleta).ToList(), lAtletasB.FindAll(Function(x) Not (x.bTitular)).ToList().OrderBy(Function(x) x.numAtleta).ToList())
            End If

            ' LimpaVar resets the object before the new record is filled in. Once saved, this row
            ' counts toward the set and return checks of later calls.
            With obj_Substituicao

                .LimpaVar()
                .CODJOGO = obj_Jogo.PKCODJOGO
                .NUMETAPA = iNumEtapa
                .DATCTRINCLUSAO = DateTime.Now()
                .CODATLETAENTRADA = iCodReservaSelecionado
                .CODATLETASAIDA = iCodAtletaSelecionado
                .DATTEMPOCORRIDO = DateTime.Now
                .NOMCTRACESSO = __Parametros.NomAcesso
                .NOMCTRPROCESSO = "Input Volei"
                ' Scores are taken from the score buttons' text by implicit conversion, so that
                ' text must be numeric.
                .QTDPONTOA = (btnPontosEquipeA.Text)
                .QTDPONTOB = (btnPontosEquipeB.Text)
                .Submit()

            End With

            ' carregaAcao runs here after the record is saved, and again before the method ends.
            carregaAcao()

            iCodAtletaSelecionado = 0
            iCodReservaSelecionado = 0

            limparGrids()

            ' The border of each court picture box is recomputed from its label's shirt number.
            ' CInt needs every label on that side to hold numeric text.
            If iCodTime = reader(0).CODTIMEESQUERDA Then

                pb1C = DefineBordaLibero(pb1C, iCodTime, CInt(LblC1.Text))
                pb2C = DefineBordaLibero(pb2C, iCodTime, CInt(LblC2.Text))
                pb3C = DefineBordaLibero(pb3C, iCodTime, CInt(LblC3.Text))
                pb4C = DefineBordaLibero(pb4C, iCodTime, CInt(LblC4.Text))
                pb5C = DefineBordaLibero(pb5C, iCodTime, CInt(LblC5.Text))
                pb6C = DefineBordaLibero(pb6C, iCodTime, CInt(LblC6.Text))

            Else

                pb1V = DefineBordaLibero(pb1V, iCodTime, CInt(LblV1.Text))
                pb2V = DefineBordaLibero(pb2V, iCodTime, CInt(LblV2.Text))
                pb3V = DefineBordaLibero(pb3V, iCodTime, CInt(LblV3.Text))
                pb4V = DefineBordaLibero(pb4V, iCodTime, CInt(LblV4.Text))
                pb5V = DefineBordaLibero(pb5V, iCodTime, CInt(LblV5.Text))
                pb6V = DefineBordaLibero(pb6V, iCodTime, CInt(LblV6.Text))
            End If

            ' When the captain left the court, a modal dialog receives the team's list so a new
            ' captain can be chosen before the captain grid is rebuilt.
            If Capitao = True Then
                Dim obj_Time = New GALRANIA.Dados.csTime
                obj_Time.GetDetail(iCodTime)
                Dim frmCap As frmAlteracaoCapitaoVolei
                frmCap = New frmAlteracaoCapitaoVolei(obj_Time.NOMTIME, obj_Time.PKCODTIME, Me, IIf(iCodTime = obj_Jogo.CODEQUIPEA, Me.lAtletasA, Me.lAtletasB))
                frmCap.ShowDialog()
            End If

            ' The captain grid is rebuilt whether or not the captain changed.
            MontaGridCapitao(iCodTime)

            ' Limite is true only when the button count read before the swap was exactly 5.
            If Limite Then
                MessageBox.Show("Atenção! Você acaba de atingir o limite de substituições!", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

            carregaAcao()

            iCodAtletaSelecionado = 0
            iCodReservaSelecionado = 0

            limparGrids()

            bMontaTela = False

        Catch ex As Exception
            ' Any failure is rethrown as a plain Exception that carries only the original message.
            ' The original exception type and stack trace are not passed on to the caller.
            Throw New System.Exception(ex.Message.ToString())
        End Try

    End Sub


End Class
