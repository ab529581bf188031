' Loads the state of a volleyball game's current set into the form and fills its court displays.
' carregarJogo reads the game, its competition and the set row for iNumEtapa, and derives the set
' and point limits. It then loads both squads, shows which side serves, restores the
' technical-stop flags and the serving athlete, and builds the captain grids through
' MontaGridCapitao. AtualizaPosicao and MontaGridCapitao pick a squad list by the game's team A/B
' codes but choose the screen side by the set's left team, so a team keeps its list while its side
' can change from set to set. All three methods share form fields such as iNumEtapa, lAtletasA and
' lAtletasB.
Imports GALRANIA.Tools
Imports GALRANIA.Dados

Partial Public Class frmInputVlb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes numAtleta of each starting athlete of one team into six position labels, then
    ''' refreshes the six matching picture boxes through DefineBordaLibero using that label text.
    ''' The labels and boxes named with C are used when iCodTime is the left team of the current
    ''' set, and the V ones otherwise.
    ''' </summary>
    Private Sub AtualizaPosicao(ByVal iCodTime As Integer)
        Try
            Dim objEtapa As New csEtapa
            Dim objJogo As New csJogo
            objJogo.GetDetail(__Parametros.CodJogo)
            Dim lAtletasTeste As List(Of clsAtletasVolei)
            ' Any code other than team A's falls to lAtletasB, so an unknown team code is treated
            ' as team B.
            lAtletasTeste = IIf(iCodTime = objJogo.CODEQUIPEA, lAtletasA, lAtletasB)
            ' The set row for iNumEtapa tells which team is on the left. lAuxEtapa(0) is read on
            ' every check, so the set must have a row or the method throws.
            Dim lAuxEtapa = From ET In objEtapa.GetDetail(String.Empty) Where ET.NUMETAPA = iNumEtapa
                            Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA
            For Each objJogador In lAtletasTeste
                If objJogador.bTitular Then
                    ' Only starters with positions 1 to 6 reach a label, and a label with no
                    ' starter keeps its previous text. Example: a left-team starter with
                    ' numPosicao 3 writes to LblC3.
                    Select Case objJogador.numPosicao
                        Case 1
                            If iCodTime = lAuxEtapa(0).CODTIMEESQUERDA Then
                                LblC1.Text = objJogador.numAtleta
                            Else
                                LblV1.Text = objJogador.numAtleta
                            End If
                        Case 2
                            If iCodTime = lAuxEtapa(0).CODTIMEESQUERDA Then
                                LblC2.Text = objJogador.numAtleta
                            Else
                                LblV2.Text = objJogador.numAtleta
                            End If
                        Case 3
                            If iCodTime = lAuxEtapa(0).CODTIMEESQUERDA Then
                                LblC3.Text = objJogador.numAtleta
                            Else
                                LblV3.Text = objJogador.numAtleta
                            End If
                        Case 4
                            If iCodTime = lAuxEtapa(0).CODTIMEESQUERDA Then
                                LblC4.Text = objJogador.numAtleta
                            Else
                                LblV4.Text = objJogador.numAtleta
                            End If
                        Case 5
                            If iCodTime = lAuxEtapa(0).CODTIMEESQUERDA Then
                                LblC5.Text = objJogador.numAtleta
                            Else
                                LblV5.Text = objJogador.numAtleta
                            End If
                        Case 6
                            If iCodTime = lAuxEtapa(0).CODTIMEESQUERDA Then
                                LblC6.Text = objJogador.numAtleta
                            Else
                                LblV6.Text = objJogador.numAtleta
                            End If
                    End Select
                End If
            Next
            ' This runs after the loop so that DefineBordaLibero sees the numbers just written.
            ' Each box is replaced by the value that DefineBordaLibero returns.
            If iCodTime = lAuxEtapa(0).CODTIMEESQUERDA Then
                pb1C = DefineBordaLibero(pb1C, iCodTime, LblC1.Text)
                pb2C = DefineBordaLibero(pb2C, iCodTime, LblC2.Text)
                pb3C = DefineBordaLibero(pb3C, iCodTime, LblC3.Text)
                pb4C = DefineBordaLibero(pb4C, iCodTime, LblC4.Text)
                pb5C = DefineBordaLibero(pb5C, iCodTime, LblC5.Text)
                pb6C = DefineBordaLibero(pb6C, iCodTime, LblC6.Text)
            Else
                pb1V = DefineBordaLibero(pb1V, iCodTime, LblV1.Text)
                pb2V = DefineBordaLibero(pb2V, iCodTime, LblV2.Text)
                pb3V = DefineBordaLibero(pb3V, iCodTime, LblV3.Text)
                pb4V = DefineBordaLibero(pb4V, iCodTime, LblV4.Text)
                pb5V = DefineBordaLibero(pb5V, iCodTime, LblV5.Text)
                pb6V = DefineBordaLibero(pb6V, iCodTime, LblV6.Text)
            End If
        Catch ex As Exception
            ' Only the inner exception's message, or the exception's own when there is none, is
            ' passed on, not its type or stack.
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Shows one team's captain in a one-row grid with the athlete's code, shirt number and name.
    ''' The grid is dgvCapitaoCasa when iCodTime is the set's left team, and dgvCapitaoVisitante
    ''' otherwise.
    ''' </summary>
    Private Sub MontaGridCapitao(ByVal iCodTime As Integer)
        Try
            Dim objEsc As New csEscalacaojogo
            Dim objAtleta As New csAtleta
            Dim objEtapa As New csEtapa
            Dim objJogo As New csJogo
            Dim dtCapitao As New DataTable
            objJogo.GetDetail(__Parametros.CodJogo)
            ' The column names cod, num and nom are what the grid shows once the table is bound as
            ' its DataSource.
            With dtCapitao.Columns
                .Add("cod", Type.GetType("System.Int32"))
                .Add("num", Type.GetType("System.Int32"))
                .Add("nom", Type.GetType("System.String"))
            End With
            Dim lAuxEtapa = From ET In objEtapa.GetDetail(String.Empty) Where ET.NUMETAPA = iNumEtapa
                Select ET.CODTIMEDIREITA, ET.CODTIMEESQUERDA
            Dim lAtletas As List(Of clsAtletasVolei)
            If iCodTime = objJogo.CODEQUIPEA Then
                lAtletas = lAtletasA
            Else
                lAtletas = lAtletasB
            End If
            For Each obj In lAtletas
                If obj.bCapitao Then
                    Dim dr As DataRow = dtCapitao.NewRow
                    dr("cod") = obj.codAtleta
                    dr("nom") = obj.nomAtleta
                    ' The shirt number comes from the lineup row for this game, team
                    ' and athlete. It is 0 when there is no such row.
                    Dim lAux = From EJ In objEsc.GetDetail(String.Empty) _
                                                Where EJ.CODJOGO = __Parametros.codjogo And EJ.CODTIME = iCodTime And EJ.CODATLETA = obj.codAtleta _
                                                Select EJ.NUMCAMISA
                    If lAux.Count > 0 Then
                        dr("num") = lAux(0)
                    Else
                        dr("num") = 0
                    End If
                    dtCapitao.Rows.Add(dr)
                    ' Exit For stops at the first captain in list order, so two flagged athletes
                    ' still give a single row.
                    Exit For
                End If
            Next
            If iCodTime = lAuxEtapa(0).CODTIMEESQUERDA Then
                dgvCapitaoCasa.DataSource = dtCapitao
                ' Row 0 is deselected right after binding so the grid opens with no row
                ' highlighted.
                dgvCapitaoCasa.Rows(0).Selected = False
            Else
                dgvCapitaoVisitante.DataSource = dtCapitao
                dgvCapitaoVisitante.Rows(0).Selected = False
            End If
            If iCodTime = objJogo.CODEQUIPEA Then
                lAtletasA = lAtletas
            Else
                lAtletasB = lAtletas
            End If
        Catch ex As Exception
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try
    End Sub

    ''' <summary>
    ''' The steps run in a fixed order. Squads and staff for both teams are loaded first, then the
    ''' server, points, partials and captain grids are built, and the starter grid columns are set
    ''' last.
    ''' </summary>
    Sub carregarJogo()
        Try
            Dim objEsc As New csEscalacaojogo
            Dim objFund As New csFundamento
            Dim objComp As New csCompeticao
            Dim objAcao As New csAcaojogo
            Dim objAtleta As New csAtleta
            Dim objEtapa As New csEtapa
            Dim objTime As New csTime
            Dim objJogo As New csJogo
            objJogo.GetDetail(__Parametros.CodJogo)
            objComp.GetDetail(objJogo.CODCOMPETICAO)
            ' CODTIMESAQUE is the team that serves first in this set. It decides the serving side
            ' while the set has no recorded actions.
            Dim lAuxEtapa = From ET In objEtapa.GetDetail(String.Empty) Where ET.NUMETAPA = iNumEtapa
                                    Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA, ET.CODTIMESAQUE
            MudaCorIcones()
            btnPeriodoAtual.Text = "Set " & iNumEtapa
            iNumMaxEtapa = objComp.QTDPERIODOS
            ' Only the last set uses the tie-break point total. Example: with QTDPERIODOS 5, set 5
            ' takes QTDPONTOSETDESEMPATE while sets 1 to 4 take QTDPONTOSET.
            If iNumEtapa = iNumMaxEtapa Then
                iNumMaxPontos = objComp.QTDPONTOSETDESEMPATE
            Else
                iNumMaxPontos = objComp.QTDPONTOSET
            End If
            carregaAtleta(objJogo.CODEQUIPEA)
            carregaProfissional(objJogo.CODEQUIPEA)
            carregaAtleta(objJogo.CODEQUIPEB)
            carregaProfissional(objJogo.CODEQUIPEB)
            objTime.GetDetail(lAuxEtapa(0).CODTIMEESQUERDA)
            btnEquipeCasa.Text = objTime.NOMTIME
            ' LimpaVar clears the left team's data before the right team is read into the same
            ' object.
            objTime.LimpaVar()
            objTime.GetDetail(lAuxEtapa(0).CODTIMEDIREITA)
            btnEquipeVisitante.Text = objTime.NOMTIME
            ' This collects CODATLETASAQUE of every action recorded for this game and set. The
            ' last one, in the order GetDetail returns them, decides the serving side.
            Dim lAtletaQuadra = From AJ In objAcao.GetDetail(String.Empty) Where AJ.CODJOGO = __Parametros.CodJogo And _
                AJ.NUMETAPA = iNumEtapa Select AJ.CODATLETASAQUE
            If lAtletaQuadra.Count = 0 Then
                If lAuxEtapa(0).CODTIMESAQUE = lAuxEtapa(0).CODTIMEESQUERDA Then
                    pbSaqueEsquerda.Visible = True
                    pbSaqueDireita.Visible = False
                Else
                    pbSaqueEsquerda.Visible = False
                    pbSaqueDireita.Visible = True
                End If
            Else
                objAtleta.GetDetail(lAtletaQuadra(lAtletaQuadra.Count - 1))
                objTime.GetDetail(lAuxEtapa(0).CODTIMEESQUERDA)
                ' The side is found by comparing the serving athlete's CODFILIADO with the left
                ' team's: the left icon shows on a match, the right one otherwise.
                ' RefazTrocaPosicao runs only when the set already has actions.
                If objAtleta.CODFILIADO = objTime.CODFILIADO Then
                    pbSaqueEsquerda.Visible = True
                    pbSaqueDireita.Visible = False
                Else
                    pbSaqueEsquerda.Visible = False
                    pbSaqueDireita.Visible = True
                End If
                RefazTrocaPosicao()
            End If
            carregaPontos(__Parametros.CodEquipeA)
            carregaPontos(__Parametros.CodEquipeB)
            MontaParciais()
            Dim lAcao = objAcao.GetDetail(String.Empty)
            Dim lFund = objFund.GetDetail(String.Empty)
            ' Counts the actions of this game and set whose CODFUNDAMENTO has a matching
            ' fundamento row. One match sets the first technical stop, two set both stops, and 0
            ' or more than 2 leave both flags as they were.
            Dim qF = Aggregate AJ In lAcao Join FU In lFund On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
                                                Where AJ.CODJOGO = __Parametros.CodJogo And AJ.NUMETAPA = iNumEtapa _
                                                Into Count()
            Select Case qF
                Case 0
                Case 1
                    b1ParadaTec = True
                Case 2
                    b1ParadaTec = True
                    b2ParadaTec = True
            End Select
            ' Takes the first non-libero lineup entry of the serving team (last point's team, else the set's server),
            ' whatever the current set. iCodSaque is unchanged when there is none.
            Dim iTimeSaque As Integer = objAcao.GetDetail(String.Empty).Where(Function(AJ) ScoutExceptionSaque(AJ)).OrderBy(Function(AJ) AJ.NUMSEQUENCIA).Select(Function(AJ) AJ.CODTIME).DefaultIfEmpty(lAuxEtapa(0).CODTIMESAQUE).Last()
            Dim lEsc = From EJ In objEsc.GetDetail(String.Empty) Where EJ.CODJOGO = __Parametros.codjogo And _
                EJ.CODTIME = iTimeSaque And EJ.INDLIBERO = False _
                Select EJ.CODATLETA, EJ.INDLIBERO
            If lEsc.Count > 0 Then iCodSaque = lEsc(0).CODATLETA
            ' These calls run after carregaAtleta has been called for both teams, because
            ' MontaGridCapitao reads the lAtletasA and lAtletasB lists.
            VerificaCapQuadra(__Parametros.CodEquipeA)
            VerificaCapQuadra(__Parametros.CodEquipeB)
            MontaGridCapitao(__Parametros.CodEquipeA)
            MontaGridCapitao(__Parametros.CodEquipeB)
            carregaAcao()
            ' Both starter grids hide columns 0 and 2 and show columns 1 and 3, so each grid must
            ' already have at least four columns here.
            dgvTitularCasa.Columns(0).Visible = False
            dgvTitularCasa.Columns(2).Visible = False
            dgvTitularVisitante.Columns(0).Visible = False
            dgvTitularVisitante.Columns(2).Visible = False
            dgvTitularCasa.Columns(1).Visible = True
            dgvTitularCasa.Columns(3).Visible = True
            dgvTitularVisitante.Columns(1).Visible = True
            dgvTitularVisitante.Columns(3).Visible = True
        Catch ex As Exception
            ' Errors here go through Properties.TrataErro with the method name appended to the
            ' message. The two helpers above instead rethrow only a message.
            Throw New Exception(Properties.TrataErro(New Exception(ex.Message & " - carregarJogo - linha: " & Erl)))
        End Try
    End Sub

End Class
