' Handles two grids on the match entry form. Selecting a row in the visitor starters grid drives
' substitutions, and rebinding the home starters grid colours its rows. A selected row becomes the
' incoming athlete in iCodReservaSelecionado. If an outgoing athlete is already held in
' iCodAtletaSelecionado, the pair is confirmed and passed to Substituicao; otherwise the code
' looks for an earlier substitution to reverse. Both handlers read the game from
' __Parametros.CodJogo and the current set from iNumEtapa, and use the shared lists lAtletasA and
' lAtletasB for captain, libero and penalty data.
Imports System.Data.SqlClient
Imports GALRANIA.Dados
Imports GALRANIA.Tools.Properties

Partial Public Class frmInputVlb
    Inherits System.Windows.Forms.Form

    Private Sub dgvTitularVisitante_SelectionChanged(sender As Object, e As EventArgs) Handles dgvTitularVisitante.SelectionChanged
        Try

            ' Selections raised while the screen is being built, after the game has ended or while
            ' the timer panel is shown are ignored, and these early exits also skip the focus
            ' reset at the end.
            If bMontaTela = True Then
                Exit Sub
            End If

            If bJogoFinalizado = True Then
                Exit Sub
            End If


            If pnlCronometro.Visible = True Then
                Exit Sub
            End If

            ' Picking a player cancels any staff choice, so the first staff grid row is deselected
            ' and the technician code is cleared before a swap is worked out.
            If dgvComissaoVisitante.Rows.Count > 0 Then
                dgvComissaoVisitante.Rows.Item(0).Selected = False
            End If

            iCodTecnicoSelecionado = 0

            If dgvTitularVisitante.SelectedRows.Count = 1 Then
                ' A value above 1 in the third cell blocks the athlete: no incoming code is kept
                ' and the grids are cleared.
                If dgvTitularVisitante.SelectedRows.Item(0).Cells(2).Value > 1 Then
                    MessageBox.Show("Este atleta está desqualificado.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    iCodReservaSelecionado = 0
                    limparGrids()
                Else
                    iCodReservaSelecionado = dgvTitularVisitante.SelectedRows.Item(0).Cells(0).Value
                End If
            Else
                iCodReservaSelecionado = 0
            End If


            Dim CLesc As New csEscalacaojogo
            Dim CET As New csEtapa

            Dim J As New csJogo
            ' J supplies CODEQUIPEA, which is compared with the right-side team to choose between
            ' lAtletasA and lAtletasB.
            J.GetDetail(__Parametros.CodJogo)

            ' The team code is the right-side team of the current set. Both
            ' swap paths pass it to Substituicao.
            Dim IdEquipeMandante As IEnumerable(Of Integer) = From ET In CET.GetDetail Where ET.CODJOGO = __Parametros.CodJogo And ET.NUMETAPA = iNumEtapa Select ET.CODTIMEDIREITA
            ' With both codes set, the selection completes a swap; with only the incoming code
            ' set, it may reverse an earlier swap.
            If (iCodReservaSelecionado > 0 And iCodAtletaSelecionado > 0) Then
                'Ja deu uma entrada de atleta e deseja saida

                Dim Jogador_saida As List(Of csEscalacaojogoFields) = CLesc.GetDetail("cod_jogo = " & __Parametros.CodJogo & " and cod_atleta = " & iCodAtletaSelecionado)
                Dim Jogador_entrada As List(Of csEscalacaojogoFields) = CLesc.GetDetail("cod_jogo = " & __Parametros.CodJogo & " and cod_atleta = " & iCodReservaSelecionado)


                Dim bSaiuCapitao As Boolean = False
                ' Captain status is read from lAtletasA when the right-side team is team A, and
                ' from lAtletasB otherwise. It stays False if the outgoing athlete is not in the
                ' list.
                If IdEquipeMandante(0) = J.CODEQUIPEA Then
                    Dim atl As clsAtletasVolei
                    For Each atl In lAtletasA
                        If iCodAtletaSelecionado = atl.codAtleta Then
                            bSaiuCapitao = atl.bCapitao
                            Exit For
                        End If
                    Next
                Else
                    Dim atl As clsAtletasVolei
                    For Each atl In lAtletasB
                        If iCodAtletaSelecionado = atl.codAtleta Then
                            bSaiuCapitao = atl.bCapitao
                            Exit For
                        End If
                    Next
                End If


                ' The swap is offered only when both athletes have a lineup row in this game and
                ' share the same team code; every other case clears the grids.
                If (Jogador_entrada.Count > 0 And Jogador_saida.Count > 0) Then
                    If Jogador_entrada(0).CODTIME = Jogador_saida(0).CODTIME Then
                        ' The swap is offered as on the left side; Substituicao checks it.
                        If MessageBox.Show("Deseja substituir o atleta nº " & Jogador_saida(0).NUMCAMISA & " pelo atleta nº " & Jogador_entrada(0).NUMCAMISA & "?" & IIf(bSaiuCapitao = True, " Caso sim, deverá escolher um novo capitão.", ""), "Substituição", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            ' BeginInvoke: the bench grid is rebound after its mouse-down ends (rebinding inside it crashes Mono's DataGridView).
                            BeginInvoke(New Action(Sub() Substituicao(IdEquipeMandante(0), False)))
                        Else
                            limparGrids()
                        End If
                    Else
                        limparGrids()
                    End If
                Else
                    limparGrids()
                End If

            ElseIf (iCodReservaSelecionado > 0) Then
                'Deseja voltar o tirular automaticamente
                Dim cSB As New csSubstituicao
                ' Finds substitutions in this game and set where the selected athlete went out and
                ' the athlete who came in is marked as a starter in the lineup. The last match
                ' holds the pair to undo.
                Dim LastSub = From SU In cSB.GetDetail
                              Join ATLentr In CLesc.GetDetail On SU.CODATLETAENTRADA Equals ATLentr.CODATLETA
                              Join ATLsai In CLesc.GetDetail On SU.CODATLETASAIDA Equals ATLsai.CODATLETA
                              Join EJ In CLesc.GetDetail On SU.CODATLETAENTRADA Equals EJ.CODATLETA
                              Where SU.CODJOGO = __Parametros.CodJogo And SU.NUMETAPA = iNumEtapa And SU.CODATLETASAIDA = iCodReservaSelecionado And EJ.INDTITULAR
                              Select CodEntrada = SU.CODATLETAENTRADA, CodSaida = SU.CODATLETASAIDA, NumEntrada = ATLentr.NUMCAMISA, NumSaida = ATLsai.NUMCAMISA, LiberoEntra = ATLentr.INDLIBERO, LiberoSai = ATLsai.INDLIBERO
                If LastSub.Count > 0 Then
                    ' The reversal is offered when there is exactly one such substitution, or when
                    ' the last one moved a libero in or out. For example, two plain substitutions
                    ' of the same athlete give no prompt.
                    If (LastSub.Count < 2 Or LastSub(LastSub.Count - 1).LiberoEntra Or LastSub(LastSub.Count - 1).LiberoSai) Then
                        If MessageBox.Show("Deseja voltar o atleta nº " & LastSub(LastSub.Count - 1).NumSaida & " para a posição do atleta nº " & LastSub(LastSub.Count - 1).NumEntrada & "?", "Substituição", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            ' The athlete who came in becomes the outgoing one, so Substituicao
                            ' puts the selected athlete back in his place.
                            iCodAtletaSelecionado = LastSub(LastSub.Count - 1).CodEntrada
                            BeginInvoke(New Action(Sub() Substituicao(IdEquipeMandante(0), False)))
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' The error is tagged with the handler name and formatted by TrataErro before it is
            ' shown.
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - dgvTitularVisitante_SelectionChanged - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Focus returns to txtClick after a normal run and after a handled error.
        txtClick.Focus()
    End Sub


    ''' <summary>
    ''' Colours each home starter row after binding: blue text for a libero, a yellow background for
    ''' penalty 1 and red for penalty 2 or more. Rows are matched to athletes by the code in the
    ''' first cell.
    ''' </summary>
    Private Sub dgvTitularCasa_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles dgvTitularCasa.DataBindingComplete
        Dim CET As New csEtapa
        Dim J As New csJogo
        J.GetDetail(__Parametros.CodJogo)
        ' Only the left-side team code of the current set is used below, and the query runs again
        ' each time EtapaDireita(0) is read, once per grid row.
        Dim EtapaDireita = From ET As csEtapaFields In CET.GetDetail Where ET.CODJOGO = __Parametros.CodJogo And ET.NUMETAPA = iNumEtapa Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA

        'ele esta duplicando as linhas dos atletas
        For i = 0 To dgvTitularCasa.Rows.Count - 1
            ' lAtletasA is used when the left-side team of the current set is team A.
            ' Otherwise lAtletasB is used.
            For Each EJ As clsAtletasVolei In IIf(CInt(EtapaDireita(0).CODTIMEESQUERDA) = J.CODEQUIPEA, lAtletasA, lAtletasB)
                ' A row whose code matches no athlete keeps its default colours.
                If EJ.codAtleta = dgvTitularCasa.Rows(i).Cells(0).Value Then
                    If EJ.bLibero Then
                        For X = 0 To dgvTitularCasa.Columns.Count - 1
                            dgvTitularCasa.Rows(i).Cells(X).Style.ForeColor = Drawing.Color.Blue
                        Next
                    End If
                    If EJ.iPenalidade = 1 Then
                        'amarelo
                        For X = 0 To dgvTitularCasa.Columns.Count - 1
                            dgvTitularCasa.Rows(i).Cells(X).Style.BackColor = Drawing.Color.Yellow
                        Next
                    ElseIf EJ.iPenalidade > 1 Then
                        For X = 0 To dgvTitularCasa.Columns.Count - 1
                            dgvTitularCasa.Rows(i).Cells(X).Style.BackColor = Drawing.Color.Red
                        Next
                    End If
                End If
            Next
        Next

    End Sub
End Class
