' Loads the volleyball scoring screen and moves the game from one set to the next. At load it
' finds a per-game XML file holding the current set and reconciles it with the highest set that
' has recorded actions. It then either finishes the game, advances, or resumes the current set, or
' it opens the set-start dialog and leaves the action buttons disabled. The set-advance handler
' closes the current set's record, credits the set to the winning side, and either finalizes the
' game or starts the next set, writing the new set number back to the XML. The form fields
' iNumEtapa, iNumMaxEtapa, iNumMaxPontos and bJogoFinalizado link both paths, and load calls the
' advance handler itself when a set is already won.
Imports System.Net.Mail
Imports System.IO
Imports System.Xml
Imports GALRANIA.Dados
Imports GALRANIA.Tools.Properties

Partial Public Class frmInputVlb
    Inherits Form

    'Controle de Jogo Finalizado

    Private Sub frmInput_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            AddHandler TimerJogo.Elapsed, AddressOf TimerJogo_Tick
            ' The countdown stops with the screen, or its ticks on the closed screen show errors.
            AddHandler Me.FormClosed, Sub() TimerJogo.Stop()
            Dim sArquivo As String
            ' When running from a bin\Debug folder, the file goes in the project folder instead:
            ' C:\App\bin\Debug\ with game 7 becomes C:\App\Tempo_Jogo_7.xml, because the replaced
            ' text includes the trailing backslash.
            If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                sArquivo = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Tempo_Jogo_" & __Parametros.CodJogo & ".xml")
            Else
                sArquivo = AppDomain.CurrentDomain.BaseDirectory & "Tempo_Jogo_" & __Parametros.CodJogo & ".xml"
            End If
            ' The file is checked again below rather than assumed to exist after XmlVolei; if it
            ' is still missing, load skips all set recovery and only sets colors and clears the
            ' grids.
            If Not File.Exists(sArquivo) Then XmlVolei()

            Dim oJogo As New csJogo
            Dim oCompeticao As New csCompeticao
            oJogo.GetDetail(__Parametros.CodJogo)
            oCompeticao.GetDetail(oJogo.CODCOMPETICAO)

            btnSubstituicoesCasa.Text = "Substituição nesta Etapa: "
            btnSubstituicoesVisitante.Text = "Substituição nesta Etapa: "
            btnPeriodoAtual.Text = "Set " & iNumEtapa
            ' QTDPERIODOS is the number of sets in the competition and is the upper bound for
            ' iNumEtapa in both handlers.
            iNumMaxEtapa = oCompeticao.QTDPERIODOS

            If File.Exists(sArquivo) Then
                Dim oAcao As New csAcaojogo
                iNumEtapa = RetornaValorXML()

                Dim iQtdEtapas As Integer = (From AJ In oAcao.GetDetail(String.Empty)
                                             Where AJ.CODJOGO = oJogo.PKCODJOGO
                                             Select AJ.NUMETAPA).Count()
                ' Counting first avoids calling Max on an empty sequence, which throws for a game
                ' with no recorded actions.
                If iQtdEtapas > 0 Then
                    Dim iMaxEtapa As Integer = (From AJ In oAcao.GetDetail(String.Empty)
                                                Where AJ.CODJOGO = oJogo.PKCODJOGO
                                                Select AJ.NUMETAPA).Max()
                    ' A later set with recorded actions overrides the set number read from the
                    ' XML file, and the file is rewritten so both agree.
                    If iMaxEtapa > iNumEtapa Then
                        iNumEtapa = iMaxEtapa
                        AlteraXML("num_etapa", CStr(iNumEtapa))
                    End If
                End If

                ' When the overload taking the set number returns True, the code chooses between
                ' finishing the game and advancing; otherwise it starts or resumes the current
                ' set.
                If RetornaValorXML(iNumEtapa) Then
                    If iNumEtapa <> iNumMaxEtapa Then
                        ' VB's / is floating-point division, so with 5 sets 5 / 2 = 2.5. From set
                        ' 3 on, a match winner is checked, while sets 1 and 2 advance straight to
                        ' the next set through the click handler.
                        If iNumMaxEtapa / 2 < iNumEtapa Then
                            If VerificaVencedorJogo() <> 0 Then
                                bJogoFinalizado = True
                                finalizarJogo()
                                btnIniciarJogo.Text = "Finalizar Jogo"
                                btnIniciarJogo.Enabled = False
                            End If
                        Else
                            bJogoFinalizado = False
                            iNumMaxPontos = oCompeticao.QTDPONTOSET
                            ' The handler is called directly and refuses with a message when
                            ' VerificaVencedorSet finds no set winner.
                            btnPeriodoAtual_Click(Nothing, Nothing)
                        End If
                    Else
                        If VerificaVencedorJogo() <> 0 Then
                            bJogoFinalizado = True
                            finalizarJogo()
                            btnIniciarJogo.Text = "Finalizar Jogo"
                            btnIniciarJogo.Enabled = False
                        End If
                    End If
                    carregarJogo()
                Else
                    Dim oEtapa As New csEtapa
                    ' This is a deferred query, so Count() and qEtapa(0) each rerun GetDetail.
                    ' Indexing a query in VB uses ElementAtOrDefault.
                    Dim qEtapa = From ET In oEtapa.GetDetail(String.Empty)
                                 Where ET.NUMETAPA = iNumEtapa And ET.CODJOGO = __Parametros.CodJogo
                                 Select ET.CODTIMESAQUE, ET.PKCODETAPA

                    If qEtapa.Count() > 0 Then
                        ' A zero serving team means the set record exists without a serve
                        ' assigned, so the start dialog is shown again instead of continuing.
                        If qEtapa(0).CODTIMESAQUE = 0 Then
                            Dim frmSet As New frmInicioSet(Me, iNumEtapa)
                            frmSet.ShowDialog()
                        Else
                            btnIniciarJogo.Text = "Continuar Jogo"
                            carregarJogo()
                            ' If the resumed set already has a winner, it is closed and the game
                            ' moves on at once.
                            If VerificaVencedorSet(0, 0) <> 0 Then btnPeriodoAtual_Click(Nothing, Nothing)
                        End If
                    Else
                        Dim frmSet As New frmInicioSet(Me, iNumEtapa)
                        frmSet.ShowDialog()
                    End If

                    ' On this path the action buttons end the load disabled, whichever of the
                    ' three cases above ran.
                    btnEquipeCasa.Enabled = False
                    btnEquipeVisitante.Enabled = False
                    btnTotalPedidoTempoEquipeA.Enabled = False
                    btnTotalPedidoTempoEquipeB.Enabled = False
                    btnPontoCasa.Enabled = False
                    btnDesfazerAcao.Enabled = False
                    btnRedLiberoCasa.Enabled = False
                    btnRedLiberoVisitante.Enabled = False
                    btnPontoVisitante.Enabled = False
                    btnPeriodoAtual.Enabled = False
                    btnFaltaACasa.Enabled = False
                    btnFaltaPCasa.Enabled = False
                    btnFaltaECasa.Enabled = False
                    btnFaltaDCasa.Enabled = False
                    btnSIcasa.Enabled = False
                    btnSIvisitante.Enabled = False
                    btnARcasa.Enabled = False
                    btnARvisitante.Enabled = False
                    btnFaltaAVisitante.Enabled = False
                    btnFaltaPVisitante.Enabled = False
                    btnFaltaEVisitante.Enabled = False
                    btnFaltaDVisitante.Enabled = False
                    btnRetardoCasa.Enabled = False
                    btnRetardoVisitante.Enabled = False
                End If
            End If

            DefineCor()
            limparGrids()
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - frmInput_Load - linha: " & Erl()))), "Load", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' This runs outside the Try, so focus and clearing bMontaTela happen even when the load
        ' fails.
        txtClick.Focus()
        bMontaTela = False
    End Sub

    Private Sub btnPeriodoAtual_Click(sender As Object, e As EventArgs) Handles btnPeriodoAtual.Click
        Try
            ' The result is compared with team codes below, so a non-zero value is the winning
            ' team's code.
            Dim iVencedor As Integer = VerificaVencedorSet(0, 0)
            If iVencedor = 0 Then
                MessageBox.Show("Ainda não há vencedor para esse set, não é possível avançar para a próxima etapa.", "Etapa sem Vencedor", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Dim oTime As New csTime
            Dim oEtapa As New csEtapa
            ' The filtered list only supplies the key; the record is then loaded by PKCODETAPA so
            ' oEtapa holds that set before its DATFIM is stamped and submitted.
            Dim lEtapa As List(Of csEtapaFields) = oEtapa.GetDetail("num_etapa = " & iNumEtapa & " and cod_jogo = " & __Parametros.CodJogo)
            oEtapa.GetDetail(lEtapa(0).PKCODETAPA)
            oEtapa.DATFIM = DateTime.Now
            oEtapa.Submit()

            ' The left and right team codes of the current set decide which set-score button is
            ' credited: A follows the left side and B the right.
            Dim qTimes = From ET In oEtapa.GetDetail(String.Empty)
                         Where ET.CODJOGO = __Parametros.CodJogo And ET.NUMETAPA = iNumEtapa
                         Select ET.CODTIMEDIREITA, ET.CODTIMEESQUERDA

            ' A winner matching neither side credits no set but still falls through to the game
            ' checks below.
            If iVencedor = qTimes(0).CODTIMEESQUERDA Then
                btnPlacarSetA.Text = CStr(CInt(btnPlacarSetA.Text) + 1)
                oTime.GetDetail(qTimes(0).CODTIMEESQUERDA)
                MessageBox.Show("Fim de etapa. O time " & oTime.NOMTIME & " foi o vencedor.", "Fim da Etapa", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                VoltaDesqualificadoSet()
                IniciaCronometro(180, False)
            ElseIf iVencedor = qTimes(0).CODTIMEDIREITA Then
                btnPlacarSetB.Text = CStr(CInt(btnPlacarSetB.Text) + 1)
                oTime.GetDetail(qTimes(0).CODTIMEDIREITA)
                MessageBox.Show("Fim de etapa. O time " & oTime.NOMTIME & " foi o vencedor.", "Fim da Etapa", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                VoltaDesqualificadoSet()
                IniciaCronometro(180, False)
            End If

            If iNumEtapa = iNumMaxEtapa Then
                MessageBox.Show("Jogo finalizado.", "Fim de Jogo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                AlteraXML("num_etapa", CStr(iNumEtapa))
                finalizarJogo()
            ElseIf VerificaVencedorJogo() <> 0 Then
                MessageBox.Show("Jogo finalizado.", "Fim de Jogo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                AlteraXML("num_etapa", CStr(iNumEtapa))
                finalizarJogo()

                Dim oJogo As New csJogo
                With oJogo
                    .GetDetail(__Parametros.CodJogo)
                    .DATTERMINO = DateTime.Now
                    ' Set scores are kept by side, so they are mapped back to teams. If equipe A
                    ' played on the right this set, its score is read from btnPlacarSetB.
                    .QTDPLACAREQUIPEA = CInt(IIf(.CODEQUIPEA = qTimes(0).CODTIMEESQUERDA, btnPlacarSetA.Text, btnPlacarSetB.Text))
                    .QTDPLACAREQUIPEB = CInt(IIf(.CODEQUIPEB = qTimes(0).CODTIMEDIREITA, btnPlacarSetB.Text, btnPlacarSetA.Text))
                    .Submit()
                End With
                MontaParciais()
            Else
                iNumEtapa += 1
                Dim oJogo As New csJogo
                Dim oCompeticao As New csCompeticao
                oJogo.GetDetail(__Parametros.CodJogo)
                oCompeticao.GetDetail(oJogo.CODCOMPETICAO)
                ' Only the deciding set uses the tiebreak point target: with 5 sets, moving from
                ' set 4 to set 5 switches to QTDPONTOSETDESEMPATE.
                If iNumEtapa = iNumMaxEtapa Then iNumMaxPontos = oCompeticao.QTDPONTOSETDESEMPATE

                btnPeriodoAtual.Text = "Set " & iNumEtapa
                btnPontosEquipeA.Text = "0"
                btnPontosEquipeB.Text = "0"
                ' The technical-stop flags are per set, so they reset together with the points.
                b1ParadaTec = False
                b2ParadaTec = False

                Dim frmSet As New frmInicioSet(Me, iNumEtapa)
                frmSet.ShowDialog()
                ' The XML is updated after the modal dialog closes, so a reload resumes at this
                ' new set with fim_etapa cleared.
                AlteraXML("num_etapa", CStr(iNumEtapa))
                AlteraXML("fim_etapa", "false")
                bJogoFinalizado = False
            End If
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - btnPeriodoAtual_Click - linha: " & Erl()))), "Próximo SET", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Colors the visiting starters grid after each binding, based on libero and penalty status.
    ''' </summary>
    Private Sub dgvTitularVisitante_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles dgvTitularVisitante.DataBindingComplete
        Dim oEtapa As New csEtapa
        Dim oJogo As New csJogo
        oJogo.GetDetail(__Parametros.CodJogo)

        Dim qTimes = From ET In oEtapa.GetDetail(String.Empty)
                     Where ET.CODJOGO = oJogo.PKCODJOGO And ET.NUMETAPA = iNumEtapa
                     Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA

        For i As Integer = 0 To dgvTitularVisitante.Rows.Count - 1
            ' The visitor grid shows the team on the right in the current set. Its athletes come
            ' from lAtletasA when that team is equipe A, otherwise from lAtletasB.
            For Each oAtleta As clsAtletasVolei In IIf(qTimes(0).CODTIMEDIREITA = oJogo.CODEQUIPEA, lAtletasA, lAtletasB)
                If oAtleta.codAtleta = dgvTitularVisitante.Rows(i).Cells(0).Value Then
                    If oAtleta.bLibero Then
                        For j As Integer = 0 To dgvTitularVisitante.Columns.Count - 1
                            dgvTitularVisitante.Rows(i).Cells(j).Style.ForeColor = Color.Blue
                        Next
                    End If
                    ' A penalty of 1 turns the row yellow and anything higher turns it red; zero
                    ' leaves the row colors unchanged.
                    If oAtleta.iPenalidade = 1 Then
                        For j As Integer = 0 To dgvTitularVisitante.Columns.Count - 1
                            dgvTitularVisitante.Rows(i).Cells(j).Style.BackColor = Color.Yellow
                        Next
                    ElseIf oAtleta.iPenalidade > 1 Then
                        For j As Integer = 0 To dgvTitularVisitante.Columns.Count - 1
                            dgvTitularVisitante.Rows(i).Cells(j).Style.BackColor = Color.Red
                        Next
                    End If
                End If
            Next
        Next
    End Sub

End Class
