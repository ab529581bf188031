' Applies two mid-match lineup changes in a volleyball game: handing the libero role to another
' athlete, and carrying out a stored substitution. Both methods load the current game from
' __Parametros.CodJogo and the current set's left and right teams from iNumEtapa. They then edit
' lAtletasA or lAtletasB, choosing between them by comparing the team with the game's CODEQUIPEA.
' The set's left team is drawn on the C controls (LblC*, pb*C, dgvTitularCasa) and the right team
' on the V controls. After editing, each method redraws the six court pictures with
' DefineBordaLibero and rebuilds the screen with bMontaTela set to True.
Imports GALRANIA.Dados

Partial Public Class frmInputVlb
    Inherits System.Windows.Forms.Form

#Region "Atributos"
#End Region

#Region "Metodos"

    ''' <summary>
    ''' Moves the libero flag inside the old libero's team to iCodLiberoNovo. It refuses the change
    ''' when the new libero is a starter in a position a libero may not take. On success it stores a
    ''' redesignation row and marks the new athlete's lineup row as libero.
    ''' </summary>
    Public Sub RedesignaLibero(ByVal iCodLiberoAntigo As Integer, ByVal iCodLiberoNovo As Integer)

        Try

            Dim cltl As New GALRANIA.Dados.csRedesignacaolibero
            Dim esc As New GALRANIA.Dados.csEscalacaojogo
            Dim at As New GALRANIA.Dados.csAtleta
            Dim aan As New GALRANIA.Dados.csAtleta
            Dim etp As New GALRANIA.Dados.csEtapa
            Dim ltm As New GALRANIA.Dados.csJogo
            Dim tim As New GALRANIA.Dados.csTime

            ltm.GetDetail(__Parametros.CodJogo)
            at.GetDetail(iCodLiberoAntigo)
            aan.GetDetail(iCodLiberoNovo)
            ' Left and right team codes for this game and set. Indexing with oDupla(0) takes the
            ' first matching row, and every later oDupla(0).CODTIMEESQUERDA depends on such a row
            ' existing.
            Dim oDupla = From ET In etp.GetDetail(String.Empty) Where ET.CODJOGO = ltm.PKCODJOGO And ET.NUMETAPA = iNumEtapa Select ET.CODTIMEDIREITA, ET.CODTIMEESQUERDA

            ' The team is found through the old libero's first lineup row in this game, not from
            ' any parameter. That team then decides which athlete list and which court side are
            ' edited below.
            Dim iRow As IEnumerable(Of Integer) = From TI In tim.GetDetail(String.Empty) Where TI.PKCODTIME = esc.GetDetail(String.Empty).Where(Function(EJ) EJ.CODATLETA = at.PKCODATLETA And EJ.CODJOGO = ltm.PKCODJOGO).Select(Function(EJ) EJ.CODTIME).FirstOrDefault() Select TI.PKCODTIME
            tim.GetDetail(iRow(0))

            Dim oLista As List(Of clsAtletasVolei)
            If tim.PKCODTIME = ltm.CODEQUIPEA Then
                oLista = lAtletasA
            Else
                oLista = lAtletasB
            End If

            For Each oAtleta As clsAtletasVolei In oLista
                If oAtleta.codAtleta = iCodLiberoNovo AndAlso oAtleta.bTitular Then
                    ' Example: if the new libero is a starter at 2, 3 or 4, the change is
                    ' rejected. At 1 it is rejected only while the serve picture of the team's own
                    ' side is visible, which is pbSaqueEsquerda for the left team. At 5 or 6, or
                    ' as a non-starter, it passes. A rejection leaves both the lists and the
                    ' database unchanged.
                    If oAtleta.numPosicao = 4 Or oAtleta.numPosicao = 3 Or oAtleta.numPosicao = 2 Or (oAtleta.numPosicao = 1 And (IIf(tim.PKCODTIME = oDupla(0).CODTIMEESQUERDA, pbSaqueEsquerda.Visible, pbSaqueDireita.Visible) = True)) Then
                        MessageBox.Show("Um Libero não pode entrar nas posições 2,3,4 ou na 1 durante o ataque!")
                        limparGrids()
                        Exit Sub
                    End If
                End If
            Next
            ' Within one iteration the libero check runs before the new-libero check. If the new
            ' athlete already had bLibero set, it is first cleared and logged, then set back to
            ' True.
            For Each oAtleta As clsAtletasVolei In oLista
                If oAtleta.bLibero Then
                    oAtleta.bLibero = False
                    ' The athlete giving up the libero role gets penalty code 3. The logged old
                    ' libero is this flagged athlete, which can differ from iCodLiberoAntigo.
                    oAtleta.iPenalidade = 3
                    With cltl
                        .LimpaVar()
                        .CODANTIGOLIBERO = oAtleta.codAtleta
                        .CODNOVOLIBERO = iCodLiberoNovo
                        .CODJOGO = ltm.PKCODJOGO
                        .CODTIME = tim.PKCODTIME
                        .NUMETAPA = iNumEtapa
                        ' The scores are taken from the score button texts at the moment of the
                        ' change.
                        .QTDPLACAREQUIPEA = btnPontosEquipeA.Text
                        .QTDPLACAREQUIPEB = btnPontosEquipeB.Text
                        .DATCTRINCLUSAO = Date.Now
                        .NOMCTRACESSO = __Parametros.NomAcesso
                        .NOMCTRPROCESSO = "Input Volei"
                        .Submit()
                    End With
                End If

                If oAtleta.codAtleta = aan.PKCODATLETA Then
                    oAtleta.bLibero = True
                    ' The lineup row is looked up with a filter string built from the athlete and
                    ' game codes and then reloaded by its key. If no row matches, lis.Item(0)
                    ' throws and the Catch rethrows it.
                    Dim lis As List(Of GALRANIA.Dados.csEscalacaojogoFields) = esc.GetDetail("cod_atleta = " & oAtleta.codAtleta & " and cod_jogo = " & __Parametros.CodJogo)
                    With esc
                        .LimpaVar()
                        .GetDetail(lis.Item(0).PKCODESCALACAOJOGO)
                        .INDLIBERO = True
                        .Submit()
                    End With
                End If
            Next
            If tim.PKCODTIME = ltm.CODEQUIPEA Then
                lAtletasA = oLista
            Else
                lAtletasB = oLista
            End If


            ' bMontaTela stays True through the whole rebuild. It is reset both at the end and in
            ' the Catch.
            bMontaTela = True
            ' Only the changed team's grid is refilled with its non-starters ordered by shirt
            ' number. The left team goes to dgvTitularCasa and the right team to
            ' dgvTitularVisitante.
            If tim.PKCODTIME = oDupla(0).CODTIMEESQUERDA Then
                dgvTitularCasa.DataSource = IIf(tim.PKCODTIME = ltm.CODEQUIPEA, lAtletasA.FindAll(Function(x) Not x.bTitular).ToList.OrderBy(Function(x) x.numAtleta).ToList, lAtletasB.FindAll(Function(x) Not x.bTitular).ToList.OrderBy(Function(x) x.numAtleta).ToList)
            Else
                dgvTitularVisitante.DataSource = IIf(tim.PKCODTIME = ltm.CODEQUIPEA, lAtletasA.FindAll(Function(x) Not x.bTitular).ToList.OrderBy(Function(x) x.numAtleta).ToList, lAtletasB.FindAll(Function(x) Not x.bTitular).ToList.OrderBy(Function(x) x.numAtleta).ToList)
            End If

            ' Each court picture is rebuilt from the shirt number in its matching label. CInt
            ' fails if a label does not hold a number.
            If tim.PKCODTIME = oDupla(0).CODTIMEESQUERDA Then
                pb1C = DefineBordaLibero(pb1C, tim.PKCODTIME, CInt(LblC1.Text))
                pb2C = DefineBordaLibero(pb2C, tim.PKCODTIME, CInt(LblC2.Text))
                pb3C = DefineBordaLibero(pb3C, tim.PKCODTIME, CInt(LblC3.Text))
                pb4C = DefineBordaLibero(pb4C, tim.PKCODTIME, CInt(LblC4.Text))
                pb5C = DefineBordaLibero(pb5C, tim.PKCODTIME, CInt(LblC5.Text))
                pb6C = DefineBordaLibero(pb6C, tim.PKCODTIME, CInt(LblC6.Text))
            Else
                pb1V = DefineBordaLibero(pb1V, tim.PKCODTIME, CInt(LblV1.Text))
                pb2V = DefineBordaLibero(pb2V, tim.PKCODTIME, CInt(LblV2.Text))
                pb3V = DefineBordaLibero(pb3V, tim.PKCODTIME, CInt(LblV3.Text))
                pb4V = DefineBordaLibero(pb4V, tim.PKCODTIME, CInt(LblV4.Text))
                pb5V = DefineBordaLibero(pb5V, tim.PKCODTIME, CInt(LblV5.Text))
                pb6V = DefineBordaLibero(pb6V, tim.PKCODTIME, CInt(LblV6.Text))
            End If

            carregaAcao()
            ' Clearing both selections means the next click starts a fresh choice of athlete and
            ' reserve.
            iCodAtletaSelecionado = 0
            iCodReservaSelecionado = 0
            limparGrids()
            bMontaTela = False


        Catch ex As Exception
            bMontaTela = False
            ' Only the message survives, taken from the inner exception when one exists. The
            ' original exception type and stack trace are not kept.
            Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException, ex).Message.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Applies substitution iCodSubstituicao to team iCodTime. The entering athlete takes the
    ''' leaving athlete's court position, the court label and pictures are updated, and then both
    ''' teams, the captain data and the set's actions are reloaded.
    ''' </summary>
    Public Sub AtualizaSI(ByVal iCodSubstituicao As Integer, ByVal iCodTime As Integer)

        Try
            Dim lista As List(Of clsAtletasVolei)
            Dim tabJogo As New GALRANIA.Dados.csSubstituicao
            Dim cltl As New GALRANIA.Dados.csEtapa
            Dim ltm As New GALRANIA.Dados.csJogo
            ltm.GetDetail(__Parametros.CodJogo)
            tabJogo.GetDetail(iCodSubstituicao)

            ' Any team code other than CODEQUIPEA selects team B's list.
            If ltm.CODEQUIPEA = iCodTime Then
                lista = lAtletasA
            Else
                lista = lAtletasB
            End If

            Dim iDupla = From ET In cltl.GetDetail(String.Empty) Where ET.CODJOGO = ltm.PKCODJOGO And ET.NUMETAPA = iNumEtapa Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA

            ' The inner loop runs only for the leaving athlete and acts only on the entering one.
            ' Both must be in the same team list, or nothing changes.
            For Each oAtleta As clsAtletasVolei In lista
                If oAtleta.codAtleta = tabJogo.CODATLETASAIDA Then
                    For Each oAtl As clsAtletasVolei In lista
                        If oAtl.codAtleta = tabJogo.CODATLETAENTRADA Then

                            ' Example: if the leaving athlete stood at position 3, the entering
                            ' one now has 3 and becomes a starter, while the leaving one gets
                            ' position 0 and goes to the bench. A leaving athlete already at 0
                            ' gives the entering athlete 0, which matches no Case below.
                            oAtl.numPosicao = oAtleta.numPosicao
                            oAtleta.numPosicao = 0
                            oAtleta.bTitular = False
                            oAtl.bTitular = True

                            ' Only the label for the taken position is rewritten with the entering
                            ' athlete's shirt number. The other five labels keep their values for
                            ' the redraw below.
                            Select Case oAtl.numPosicao
                                Case 1
                                    If iCodTime = iDupla(0).CODTIMEESQUERDA Then
                                        LblC1.Text = oAtl.numAtleta
                                    Else
                                        LblV1.Text = oAtl.numAtleta
                                    End If
                                Case 2
                                    If iCodTime = iDupla(0).CODTIMEESQUERDA Then
                                        LblC2.Text = oAtl.numAtleta
                                    Else
                                        LblV2.Text = oAtl.numAtleta
                                    End If
                                Case 3
                                    If iCodTime = iDupla(0).CODTIMEESQUERDA Then
                                        LblC3.Text = oAtl.numAtleta
                                    Else
                                        LblV3.Text = oAtl.numAtleta
                                    End If
                                Case 4
                                    If iCodTime = iDupla(0).CODTIMEESQUERDA Then
                                        LblC4.Text = oAtl.numAtleta
                                    Else
                                        LblV4.Text = oAtl.numAtleta
                                    End If
                                Case 5
                                    If iCodTime = iDupla(0).CODTIMEESQUERDA Then
                                        LblC5.Text = oAtl.numAtleta
                                    Else
                                        LblV5.Text = oAtl.numAtleta
                                    End If
                                Case 6
                                    If iCodTime = iDupla(0).CODTIMEESQUERDA Then
                                        LblC6.Text = oAtl.numAtleta
                                    Else
                                        LblV6.Text = oAtl.numAtleta
                                    End If

                            End Select

                            ' All six pictures of the team's side are redrawn, not only the
                            ' changed one, so libero borders stay in step with the labels.
                            If iCodTime = iDupla(0).CODTIMEESQUERDA Then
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
                            ' carregaAtleta runs for the team before and after the captain checks.
                            ' VerificaCapQuadra and MontaGridCapitao therefore run on the freshly
                            ' loaded team, and the reload after them restores it.
                            bMontaTela = True
                            carregaAtleta(iCodTime)
                            limparGrids()

                            VerificaCapQuadra(iCodTime)
                            MontaGridCapitao(iCodTime)
                            limparGrids()

                            carregaAtleta(iCodTime)
                            ' Both teams back at the set's start, then the set's rotations again.
                            carregaAtleta(If(iCodTime = ltm.CODEQUIPEA, ltm.CODEQUIPEB, ltm.CODEQUIPEA))
                            RefazTrocaPosicao()
                            limparGrids()
                            carregaAcao()
                            limparGrids()
                            bMontaTela = False
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            ' Same rethrow as in RedesignaLibero. Here the Catch does not reset bMontaTela.
            Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException, ex).Message.ToString)
        End Try
    End Sub
#End Region


End Class
