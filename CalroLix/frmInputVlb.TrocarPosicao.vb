Partial Public Class frmInputVlb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rotates one team's six court labels by one step and gives that side the serve marker. When
    ''' bEquipeCasa is True it works on the left side (LblC*, pb*C, dgvTitularCasa); when False it
    ''' works on the right side (LblV*, pb*V, dgvTitularVisitante). The two branches otherwise
    ''' mirror each other. If a libero is in label 5, it must first be replaced through
    ''' frmSubstituicao.
    ''' </summary>
    Private Sub trocarPosicao(ByVal bEquipeCasa As Boolean)
        Try

            ' Holds the old label 1 value while the labels shift. The label text is converted to
            ' Int32 implicitly, so a non-numeric label makes the assignment fail and lands in the
            ' Catch.
            Dim iTrocaPosicao As Int32

            Dim cEscalacao As New GALRANIA.Dados.csEscalacaojogo
            Dim cSubs As New GALRANIA.Dados.csSubstituicao
            Dim cEtapa As New GALRANIA.Dados.csEtapa
            Dim cJogo As New GALRANIA.Dados.csJogo
            Dim _atletas As List(Of clsAtletasVolei)

            Dim bEsperaRally, bSubstituiuLibero, bLiberoEmPosicaoInvalida As Boolean


            iTrocaPosicao = 0

            ' Loads the game so its CODEQUIPEA can be compared with the set's left and right team
            ' codes. That comparison decides whether lAtletasA or lAtletasB belongs to the side
            ' being rotated.
            cJogo.GetDetail(__Parametros.CodJogo)

            ' Gets the left and right team codes for set iNumEtapa of this game. Every later use
            ' reads only the first row, qtdet(0).
            Dim qtdet = (From ET In cEtapa.GetDetail("") _
                            Where ET.NUMETAPA = iNumEtapa And ET.CODJOGO = __Parametros.CodJogo _
                            Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA)

            If bEquipeCasa Then

                bEsperaRally = True

                ' A visible serve marker means this side already holds the serve, so nothing in
                ' the method runs. This includes the reset of the selected athlete codes at the
                ' end.
                If pbSaqueEsquerda.Visible Then Exit Sub

                bLiberoEmPosicaoInvalida = False

                If cJogo.CODEQUIPEA = qtdet(0).CODTIMEESQUERDA Then
                    _atletas = lAtletasA
                Else
                    _atletas = lAtletasB
                End If

                ' Label 5 is checked because the shift below moves its athlete into label 4, one
                ' of the positions the message forbids for a libero.
                For Each item In _atletas
                    If item.numAtleta = LblC5.Text Then
                        bLiberoEmPosicaoInvalida = item.bLibero
                        Exit For
                    End If
                Next

                If bLiberoEmPosicaoInvalida Then
                    Dim cfg As frmSubstituicao

                    System.Windows.Forms.MessageBox.Show("Um libero não pode ficar nas posições 2,3 ou 4. Faça a substituição para que a troca de posições possa continuar.", "Libero em posição inadequada!", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    ' The libero's code is stored in iCodAtletaSelecionado and also passed to the
                    ' dialog's constructor.
                    iCodAtletaSelecionado = RetornaCodAtleta(bEquipeCasa, LblC5.Text)


                    cfg = New frmSubstituicao(iNumEtapa, btnPontosEquipeA.Text, btnPontosEquipeB.Text, iCodAtletaSelecionado, False, 0)
                    ' The dialog is modal, so the substitution query below only runs after it has
                    ' closed and its changes have been recorded.
                    cfg.ShowDialog()

                    ' Finds substitutions in this game and set whose incoming athlete appears in
                    ' the lineup of the team on this side. The last element is taken as the
                    ' athlete who replaces the libero.
                    Dim cods = From CODSUB In cSubs.GetDetail("") _
                                  Where CODSUB.CODJOGO = __Parametros.CodJogo And CODSUB.NUMETAPA = iNumEtapa And cEscalacao.GetDetail("").Any(Function(EJ) EJ.CODATLETA = CODSUB.CODATLETAENTRADA And EJ.CODTIME = qtdet(0).CODTIMEESQUERDA)

                    For Each item In _atletas

                        If item.numAtleta = LblC5.Text Then

                            ' The libero leaves the starters. The incoming athlete inherits the
                            ' libero's numPosicao and its number goes into label 5. The libero's
                            ' position is then set to 0, and as a non-starter it is untouched by
                            ' the rotation below.
                            item.bTitular = False

                            For Each it In _atletas
                                If it.codAtleta = cods(cods.Count - 1).CODATLETAENTRADA Then
                                    it.bTitular = True
                                    it.numPosicao = item.numPosicao
                                    LblC5.Text = it.numAtleta
                                End If
                            Next

                            item.numPosicao = 0

                            Exit For

                        End If

                    Next

                    ' After the rotation this is stored in bEsperaRallyA or bEsperaRallyB for this
                    ' team, so False there means no libero swap took place in this call.
                    bSubstituiuLibero = True


                End If

                ' Labels shift toward label 1 and the old label 1 wraps to label 6. For example,
                ' labels 1..6 showing 7,3,9,11,4,15 become 3,9,11,4,15,7.
                iTrocaPosicao = LblC1.Text

                LblC1.Text = LblC2.Text

                ' iCodSaque takes the first lineup row found for this side's team in the game. If
                ' there are no rows, it keeps its previous value.
                Dim escalacao = (From EJ In cEscalacao.GetDetail("") _
                     Where EJ.CODJOGO = __Parametros.CodJogo And EJ.CODTIME = qtdet(0).CODTIMEESQUERDA _
                      Select EJ.CODATLETA, EJ.INDLIBERO)

                If escalacao.Count > 0 Then
                    iCodSaque = escalacao(0).CODATLETA
                End If

                LblC2.Text = LblC3.Text
                LblC3.Text = LblC4.Text
                LblC4.Text = LblC5.Text
                LblC5.Text = LblC6.Text
                LblC6.Text = iTrocaPosicao

                ' Moving the serve marker to this side makes a second call for the same side exit
                ' early at the check above.
                pbSaqueEsquerda.Visible = True
                pbSaqueDireita.Visible = False

                ' Each picture box is recomputed from the athlete now shown in its label, because
                ' the shift changed which athlete sits behind every box.
                pb1C = DefineBordaLibero(pb1C, qtdet(0).CODTIMEESQUERDA, LblC1.Text)
                pb2C = DefineBordaLibero(pb2C, qtdet(0).CODTIMEESQUERDA, LblC2.Text)
                pb3C = DefineBordaLibero(pb3C, qtdet(0).CODTIMEESQUERDA, LblC3.Text)
                pb4C = DefineBordaLibero(pb4C, qtdet(0).CODTIMEESQUERDA, LblC4.Text)
                pb5C = DefineBordaLibero(pb5C, qtdet(0).CODTIMEESQUERDA, LblC5.Text)
                pb6C = DefineBordaLibero(pb6C, qtdet(0).CODTIMEESQUERDA, LblC6.Text)

                If cJogo.CODEQUIPEA = qtdet(0).CODTIMEESQUERDA Then
                    _atletas = lAtletasA
                Else
                    _atletas = lAtletasB
                End If

                ' Only starters change position, matching the label shift: 1 wraps to 6 and every
                ' other value drops by one. So a starter at 4 goes to 3, and one at 1 goes to 6.
                For Each item In _atletas
                    If item.bTitular Then
                        Select Case item.numPosicao
                            Case 1
                                item.numPosicao = 6
                            Case Else
                                item.numPosicao -= 1
                        End Select
                    End If
                Next

                ' The list is written back to the field it came from, and the libero-swap flag is
                ' kept per team.
                If cJogo.CODEQUIPEA = qtdet(0).CODTIMEESQUERDA Then
                    lAtletasA = _atletas
                    bEsperaRallyA = bSubstituiuLibero
                Else
                    lAtletasB = _atletas
                    bEsperaRallyB = bSubstituiuLibero
                End If


                ' bMontaTela stays True only while the bench grid is rebound.
                bMontaTela = True

                ' The bench grid lists this team's non-starters ordered by numAtleta. IIf
                ' evaluates both arguments, so both lists are filtered on every call and neither
                ' may be Nothing.
                dgvTitularCasa.DataSource = IIf(qtdet(0).CODTIMEESQUERDA = cJogo.CODEQUIPEA, _
                                        lAtletasA.FindAll(Function(x) x.bTitular = False).ToList.OrderBy(Function(x) x.numAtleta).ToList, _
                                        lAtletasB.FindAll(Function(x) x.bTitular = False).ToList.OrderBy(Function(x) x.numAtleta).ToList)

                bMontaTela = False

            Else

                bEsperaRally = True

                ' Same early exit as the left side, using the right-side serve marker.
                If pbSaqueDireita.Visible Then Exit Sub

                bLiberoEmPosicaoInvalida = False

                If cJogo.CODEQUIPEA = qtdet(0).CODTIMEDIREITA Then
                    _atletas = lAtletasA
                Else
                    _atletas = lAtletasB
                End If

                For Each item In _atletas
                    If item.numAtleta = LblV5.Text Then
                        bLiberoEmPosicaoInvalida = item.bLibero
                        Exit For
                    End If
                Next

                ' Same libero substitution as the left side, applied to LblV5 and the right team's
                ' lineup.
                If bLiberoEmPosicaoInvalida Then
                    Dim cfg As frmSubstituicao

                    System.Windows.Forms.MessageBox.Show("Um libero não pode ficar nas posições 2,3 ou 4. Faça a substituição para que a troca de posições possa continuar.", "Libero em posição inadequada!", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    iCodAtletaSelecionado = RetornaCodAtleta(bEquipeCasa, LblV5.Text)


                    cfg = New frmSubstituicao(iNumEtapa, btnPontosEquipeA.Text, btnPontosEquipeB.Text, iCodAtletaSelecionado, False, 0)
                    cfg.ShowDialog()

                    Dim cods = From CODSUB In cSubs.GetDetail("") _
                                  Where CODSUB.CODJOGO = __Parametros.CodJogo And CODSUB.NUMETAPA = iNumEtapa And cEscalacao.GetDetail("").Any(Function(EJ) EJ.CODATLETA = CODSUB.CODATLETAENTRADA And EJ.CODTIME = qtdet(0).CODTIMEDIREITA)

                    For Each item In _atletas

                        If item.numAtleta = LblV5.Text Then

                            item.bTitular = False

                            For Each it In _atletas
                                If it.codAtleta = cods(cods.Count - 1).CODATLETAENTRADA Then
                                    it.bTitular = True
                                    it.numPosicao = item.numPosicao
                                    LblV5.Text = it.numAtleta
                                End If
                            Next

                            item.numPosicao = 0

                            Exit For

                        End If

                    Next

                    bSubstituiuLibero = True

                End If

                ' Same wrap-around shift as the left side, applied to the LblV labels.
                iTrocaPosicao = LblV1.Text

                LblV1.Text = LblV2.Text

                Dim escalacao = (From EJ In cEscalacao.GetDetail("") _
                     Where EJ.CODJOGO = __Parametros.CodJogo And EJ.CODTIME = qtdet(0).CODTIMEDIREITA _
                      Select EJ.CODATLETA, EJ.INDLIBERO)

                If escalacao.Count > 0 Then
                    iCodSaque = escalacao(0).CODATLETA
                End If

                LblV2.Text = LblV3.Text
                LblV3.Text = LblV4.Text
                LblV4.Text = LblV5.Text
                LblV5.Text = LblV6.Text
                LblV6.Text = iTrocaPosicao

                pbSaqueDireita.Visible = True
                pbSaqueEsquerda.Visible = False

                pb1V = DefineBordaLibero(pb1V, qtdet(0).CODTIMEDIREITA, LblV1.Text)
                pb2V = DefineBordaLibero(pb2V, qtdet(0).CODTIMEDIREITA, LblV2.Text)
                pb3V = DefineBordaLibero(pb3V, qtdet(0).CODTIMEDIREITA, LblV3.Text)
                pb4V = DefineBordaLibero(pb4V, qtdet(0).CODTIMEDIREITA, LblV4.Text)
                pb5V = DefineBordaLibero(pb5V, qtdet(0).CODTIMEDIREITA, LblV5.Text)
                pb6V = DefineBordaLibero(pb6V, qtdet(0).CODTIMEDIREITA, LblV6.Text)

                ' _atletas still refers to the right team's list chosen above, so its starters
                ' rotate the same way: 1 becomes 6, and every other value drops by one.
                For Each item In _atletas
                    If item.bTitular Then
                        Select Case item.numPosicao
                            Case 1
                                item.numPosicao = 6
                            Case Else
                                item.numPosicao -= 1
                        End Select
                    End If
                Next

                ' The right team's list and libero-swap flag are written back to the A or B
                ' fields, depending on which team is on the right in this set.
                If cJogo.CODEQUIPEA = qtdet(0).CODTIMEDIREITA Then
                    lAtletasA = _atletas
                    bEsperaRallyA = bSubstituiuLibero
                Else
                    lAtletasB = _atletas
                    bEsperaRallyB = bSubstituiuLibero
                End If

                bMontaTela = True

                ' Rebinds the right-side bench grid the same way as the left one, with bMontaTela
                ' raised for the duration.
                dgvTitularVisitante.DataSource = IIf(qtdet(0).CODTIMEDIREITA = cJogo.CODEQUIPEA, _
                                                    lAtletasA.FindAll(Function(x) x.bTitular = False).ToList.OrderBy(Function(x) x.numAtleta).ToList, _
                                                    lAtletasB.FindAll(Function(x) x.bTitular = False).ToList.OrderBy(Function(x) x.numAtleta).ToList)

                bMontaTela = False

            End If

            ' Clears the athlete and reserve selections once the rotation is done, so the next
            ' action starts with nothing selected.
            iCodAtletaSelecionado = 0
            iCodReservaSelecionado = 0


            ' Runs only after both the labels and the athlete lists have been updated.
            carregaAcao()

        Catch ex As Exception
            ' Any failure is rethrown as a new exception built by TrataErro from the original
            ' message, the method name and the Erl() value.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - " & "trocarPosicao" & " - linha: " & Erl())))
        End Try
    End Sub
End Class
