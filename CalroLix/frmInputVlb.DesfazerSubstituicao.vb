' Keeps the scoring form's in-memory athlete lists, court labels and grids in step with stored
' match data. Undoing a substitution flips the starter flags of the two athletes in the stored
' line-up. It then swaps them in lAtletasA or lAtletasB, redraws their court position label and
' rebinds the bench grid for the side the team plays on in stage iNumEtapa. The captain routine
' sets bCapitao from the captain history, and the libero check validates a team's liberos before
' opening the redesignation dialog. Each routine reads the current game from
' MGlobal.__Parametros.CodJogo and rethrows any failure as a plain Exception carrying the inner
' exception's message when there is one.
Imports GALRANIA.Dados

Partial Public Class frmInputVlb
    Inherits Form


    ''' <summary>
    ''' Reverses substitution iCodSubstituicao: the athlete who left becomes a starter again and
    ''' takes the position the entering athlete held, while the entering athlete returns to the
    ''' bench with position 0.
    ''' </summary>
    Private Sub DesfazerSubstituicao(ByVal iCodSubstituicao As Integer)
        Try
            Dim csEJ As New GALRANIA.Dados.csEscalacaojogo
            Dim csSub As New GALRANIA.Dados.csSubstituicao
            Dim ltd As New GALRANIA.Dados.csFiliado
            Dim csAtl As New GALRANIA.Dados.csAtleta
            Dim csEt As New GALRANIA.Dados.csEtapa
            Dim csJog As New GALRANIA.Dados.csJogo
            Dim csTime As New GALRANIA.Dados.csTime
            Dim lJoga As List(Of GALRANIA.Dados.csEscalacaojogoFields)
            Dim lJogAtl As List(Of GALRANIA.Dados.csEscalacaojogoFields)
            Dim cosa As IEnumerable(Of Integer)
            Dim lAt As List(Of clsAtletasVolei)


            csJog.GetDetail(MGlobal.__Parametros.CodJogo)

            'Parte do pressuposto que a substituição desfeita seja a ultima feita na parte da súmula
            csSub.GetDetail(iCodSubstituicao)
            csAtl.GetDetail(csSub.CODATLETAENTRADA)
            ltd.GetDetail(csAtl.CODFILIADO)
            ' The team is the entering athlete's team in this game's line-up; an athlete with no
            ' line-up row makes cosa(0) throw.
            cosa = From EJ In csEJ.GetDetail(String.Empty) Where EJ.CODJOGO = csJog.PKCODJOGO And EJ.CODATLETA = csSub.CODATLETAENTRADA Select EJ.CODTIME
            csTime.GetDetail(cosa(0))

            ' The filter text is built from numeric codes, e.g. "cod_jogo = 5 and cod_time = 2 and
            ' cod_atleta = 31". The entering athlete's row is submitted before the leaving
            ' athlete's row is looked up, so if that second lookup finds no row, the first change
            ' is already saved.
            lJoga = csEJ.GetDetail("cod_jogo = " & csJog.PKCODJOGO & _
                                            " and cod_time = " & csTime.PKCODTIME & _
                                            " and cod_atleta = " & csSub.CODATLETAENTRADA)
            csEJ.GetDetail(lJoga(0).PKCODESCALACAOJOGO)
            csEJ.INDTITULAR = False
            csEJ.Submit()
            ' LimpaVar runs after each Submit so the shared csEJ instance is cleared before it
            ' loads the next line-up row.
            csEJ.LimpaVar()

            lJogAtl = csEJ.GetDetail("cod_jogo = " & csJog.PKCODJOGO & _
                                            " and cod_time = " & csTime.PKCODTIME & _
                                            " and cod_atleta = " & csSub.CODATLETASAIDA)
            csEJ.GetDetail(lJogAtl(0).PKCODESCALACAOJOGO)
            csEJ.INDTITULAR = True
            csEJ.Submit()
            csEJ.LimpaVar()


            ' The court side comes from the stage row for this game and iNumEtapa. The query is
            ' deferred, so each [lEt](0) below re-applies the Where filter to the stage list.
            Dim [lEt] = From ET In csEt.GetDetail(String.Empty) Where ET.CODJOGO = __Parametros.CodJogo And _
                                                                      ET.NUMETAPA = iNumEtapa _
                                                                Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA

            ' Team A's list when the team is CODEQUIPEA, otherwise team B's; the same test later
            ' writes the list back.
            If csTime.PKCODTIME = csJog.CODEQUIPEA Then
                lAt = Me.lAtletasA
            Else
                lAt = Me.lAtletasB
            End If


            ' Only the first athlete matching the leaving code is handled. Example: the entering
            ' athlete sits at position 4, so the leaving athlete gets numPosicao 4, the entering
            ' athlete gets 0, and LblC4 or LblV4 shows the leaving athlete's number. If the
            ' entering athlete is not in the list, the leaving athlete keeps whatever position it
            ' already had.
            For Each AT As clsAtletasVolei In lAt
                If AT.codAtleta = csSub.CODATLETASAIDA Then
                    AT.bTitular = True
                    'colocar como titulares
                    For Each ATInOut As clsAtletasVolei In lAt
                        If ATInOut.codAtleta = csSub.CODATLETAENTRADA Then
                            ATInOut.bTitular = False
                            'continuar na mesma posição qu e estava
                            AT.numPosicao = ATInOut.numPosicao
                            ATInOut.numPosicao = 0
                            Exit For
                        End If
                    Next

                    ' A left-side team writes LblC1 to LblC6 and a right-side team writes LblV1 to
                    ' LblV6; a position outside 1 to 6 changes no label.
                    Select Case AT.numPosicao
                        Case 1
                            If csTime.PKCODTIME = [lEt](0).CODTIMEESQUERDA Then
                                LblC1.Text = AT.numAtleta
                            Else
                                LblV1.Text = AT.numAtleta
                            End If
                        Case 2
                            If csTime.PKCODTIME = [lEt](0).CODTIMEESQUERDA Then
                                LblC2.Text = AT.numAtleta
                            Else
                                LblV2.Text = AT.numAtleta
                            End If
                        Case 3
                            If csTime.PKCODTIME = [lEt](0).CODTIMEESQUERDA Then
                                LblC3.Text = AT.numAtleta
                            Else
                                LblV3.Text = AT.numAtleta
                            End If
                        Case 4
                            If csTime.PKCODTIME = [lEt](0).CODTIMEESQUERDA Then
                                LblC4.Text = AT.numAtleta
                            Else
                                LblV4.Text = AT.numAtleta
                            End If
                        Case 5
                            If csTime.PKCODTIME = [lEt](0).CODTIMEESQUERDA Then
                                LblC5.Text = AT.numAtleta
                            Else
                                LblV5.Text = AT.numAtleta
                            End If
                        Case 6
                            If csTime.PKCODTIME = [lEt](0).CODTIMEESQUERDA Then
                                LblC6.Text = AT.numAtleta
                            Else
                                LblV6.Text = AT.numAtleta
                            End If

                    End Select
                    Exit For
                End If
            Next

            If csTime.PKCODTIME = csJog.CODEQUIPEA Then
                Me.lAtletasA = lAt
            Else
                Me.lAtletasB = lAt
            End If

            If csTime.PKCODTIME = [lEt](0).CODTIMEESQUERDA Then
                ' The grid lists the team's non-starters ordered by numAtleta, using the casa grid
                ' for the left-side team and the visitante grid otherwise. IIf evaluates both
                ' branches, so both teams' lists are filtered and sorted on every call.
                Me.dgvTitularCasa.DataSource = IIf(csJog.CODEQUIPEA = csTime.PKCODTIME, lAtletasA.FindAll(Function(x) x.bTitular = False).ToList.OrderBy(Function(x) x.numAtleta).ToList, lAtletasB.FindAll(Function(x) x.bTitular = False).ToList.OrderBy(Function(x) x.numAtleta).ToList)
            Else
                Me.dgvTitularVisitante.DataSource = IIf(csJog.CODEQUIPEA = csTime.PKCODTIME, lAtletasA.FindAll(Function(x) x.bTitular = False).ToList.OrderBy(Function(x) x.numAtleta).ToList, lAtletasB.FindAll(Function(x) x.bTitular = False).ToList.OrderBy(Function(x) x.numAtleta).ToList)
            End If


        Catch ex As Exception
            ' Only the message survives; the exception type is replaced by Exception.
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message.ToString))

        End Try
    End Sub


    ''' <summary>
    ''' Marks as captain of team iCodTime the athlete of the last captain-history row found for this
    ''' game and team, and clears the flag on everyone else in that team's list.
    ''' </summary>
    Public Sub AtualizaCapitao(ByVal iCodTime As Integer, ByVal iCodNovoCapitao As Integer)
        Try
            Dim csHC As New GALRANIA.Dados.csHistoricocapitao
            Dim csEJ As New GALRANIA.Dados.csEscalacaojogo
            Dim ltg As New csTime
            Dim ltf As New csJogo
            Dim lCasa As List(Of clsAtletasVolei)
            Dim lHCA As List(Of GALRANIA.Dados.csHistoricocapitaoFields)
            Dim lEJogo As List(Of GALRANIA.Dados.csEscalacaojogoFields)
            Dim cod As IEnumerable(Of Integer)

            ltf.GetDetail(MGlobal.__Parametros.CodJogo)
            ltg.GetDetail(iCodTime)

            If ltg.PKCODTIME = ltf.CODEQUIPEA Then
                lCasa = lAtletasA
            Else
                lCasa = lAtletasB
            End If

            lHCA = csHC.GetDetail(String.Empty)
            lEJogo = csEJ.GetDetail(String.Empty)

            ' The join links each history row to its line-up row, and results follow the order in
            ' which lHCA was returned. Being deferred, the join re-runs for Count and again for
            ' each index.
            cod = From HC In lHCA Join EJ In lEJogo On HC.CODESCALACAOJOGO Equals EJ.PKCODESCALACAOJOGO Where EJ.CODJOGO = ltf.PKCODJOGO And EJ.CODTIME = ltg.PKCODTIME Select EJ.CODATLETA

            ' Example: history rows for athletes 12 then 7 leave only athlete 7 with bCapitao
            ' True. With no rows, every flag stays as it was.
            If cod.Count > 0 Then
                For Each AT As clsAtletasVolei In lCasa
                    'Caso tenha sido o ultimo 
                    If AT.codAtleta = cod(cod.Count - 1) Then
                        AT.bCapitao = True
                    Else
                        AT.bCapitao = False
                    End If
                Next

            End If

            If ltg.PKCODTIME = ltf.CODEQUIPEA Then
                lAtletasA = lCasa
            Else
                lAtletasB = lCasa
            End If

        Catch ex As Exception
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message.ToString))
        End Try
    End Sub


    ''' <summary>
    ''' Validates a libero redesignation for the left team (bCasa True) or the right team of the
    ''' current stage, then opens frmRedesignacao modally.
    ''' </summary>
    Private Sub VerificaRedLibero(ByVal bCasa As Boolean)
        Try
            Dim csEJ As New GALRANIA.Dados.csEscalacaojogo
            Dim csRL As New GALRANIA.Dados.csRedesignacaolibero
            Dim lRL As IEnumerable(Of GALRANIA.Dados.csRedesignacaoliberoFields)
            Dim lEJ As IEnumerable(Of GALRANIA.Dados.csEscalacaojogoFields)
            Dim csEt As New GALRANIA.Dados.csEtapa
            Dim ltg As New csTime
            Dim ltf As New csJogo
            Dim bLiberoA As Boolean = False


            ltf.GetDetail(MGlobal.__Parametros.CodJogo)

            Dim lETV = From ET In csEt.GetDetail(String.Empty) Where ET.NUMETAPA = iNumEtapa And _
                                                                   ET.CODJOGO = __Parametros.CodJogo _
                                                           Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA

            If bCasa Then
                ltg.GetDetail(lETV(0).CODTIMEESQUERDA)
            Else
                ltg.GetDetail(lETV(0).CODTIMEDIREITA)
            End If

            ' The filter checks only the team code, so any stored redesignation for this team
            ' stops the process, whatever game it belongs to.
            lRL = From RL In csRL.GetDetail(String.Empty) Where RL.CODTIME = ltg.PKCODTIME

            'Primeiro teste para ver se já houve Redesignação de Libero      
            If lRL.Count > 0 Then
                MessageBox.Show("Só é permitida uma Redesignação de Libero por jogo.", "Redesignação de Libero", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                lEJ = From EJ In csEJ.GetDetail(String.Empty) Where EJ.CODJOGO = ltf.PKCODJOGO And EJ.CODTIME = ltg.PKCODTIME
                ' The libero count decides the outcome: exactly 1 proceeds; 2 proceeds only on
                ' Yes, while No or Cancel stops; 0 or more than 2 shows an error and stops.
                Dim lLib = From EJ In lEJ Where EJ.INDLIBERO Select EJ.INDLIBERO, EJ.CODATLETA
                'Pegar todos os  liberos  que estão escalados como titulares
                If lLib.Count = 1 Then
                    'Tudo Ok
                ElseIf lLib.Count = 2 Then
                    'Ver se os dois não podem continuar jogando
                    Select Case MessageBox.Show("Os dois líberos escalados estão impossibilitados de continuar no jogo? ", "Redesignação de Libero", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)
                        Case Windows.Forms.DialogResult.Yes
                        Case Else
                            Exit Sub
                    End Select
                Else
                    MessageBox.Show("A Redesignação de Libero só é permitida, quando o time possui apenas um Libero.", "Redesignação de Libero", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                'Tudo Ok

                Dim fRed As New frmRedesignacao(lLib(0).CODATLETA, Me)

                ' The dialog receives the first libero's athlete code, which with two liberos is
                ' whichever the line-up lists first, along with this form.
                fRed.ShowDialog()
            End If

        Catch ex As Exception
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message.ToString))
        End Try
    End Sub

End Class
