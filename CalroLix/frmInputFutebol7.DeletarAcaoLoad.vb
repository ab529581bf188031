' Handles the futebol 7 input form's game actions: removing a recorded action and undoing its
' effect on points, scoreboard or disqualification, removing the latest time-out request, loading
' the form, and starting a goal entry. DeletarAcao looks the action up by id, branches on its
' CODFUNDAMENTO code, and may adjust the lineup row (csEscalacaojogo or csEscalacaoprofissional),
' the game row (csJogo) and the score buttons before deleting the action and refreshing the grids.
' Each handler reloads the game from __Parametros.CodJogo instead of keeping it. Form-level state
' such as iCodAtletaSelecionado, iCodTimeSelecionado, bMontaTela and iNumMaxEtapa is shared with
' the rest of the class.
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Linq
Imports System.Data.SqlClient
Imports GALRANIA.Dados
Imports GALRANIA.Tools

Partial Public Class frmInputFutebol7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes one action and reverses what it changed; the branch is chosen by the action's
    ''' fundamento code, and the codes are only compared, never interpreted here.
    ''' </summary>
    Private Sub DeletarAcao(ByVal iCodAcaoJogo As Integer)
        Try
            Dim csEp As New csEscalacaoprofissional
            Dim csEj As New csEscalacaojogo
            Dim csF As New csFundamento
            Dim iCodTime As Integer
            Dim iCodAtleta As Integer
            Dim iCodProfissional As Integer
            Dim csAJ As New csAcaojogo
            Dim csJg As New csJogo

            csJg.GetDetail(__Parametros.CodJogo)

            ' Filters every action record down to the one with the given id, so csAc holds zero or
            ' one row.
            Dim csAc = From AJ In csAJ.GetDetail() _
                        Where AJ.PKCODACAOJOGO = iCodAcaoJogo
                        Select AJ.PKCODACAOJOGO, AJ.CODFUNDAMENTO, AJ.CODPROFISSIONALFILIADO, AJ.CODATLETA

            ' An unknown id does nothing at all, not even clearing the grids.
            If csAc.Count > 0 Then

                ' Loads the action into csAJ; the 65/77 and 66/78 branches delete whatever csAJ
                ' holds at that point, so this load must come first.
                csAJ.GetDetail(csAc(0).PKCODACAOJOGO)

                If csAc(0).CODFUNDAMENTO = 68 Or csAc(0).CODFUNDAMENTO = 70 Or csAc(0).CODFUNDAMENTO = 71 Or csAc(0).CODFUNDAMENTO = 80 Or csAc(0).CODFUNDAMENTO = 82 Then

                    ' Finds the athlete's lineup row for this game by a text filter; only the
                    ' first match is used.
                    Dim colEje = csEj.GetDetail("cod_atleta = " & csAc(0).CODATLETA & " and cod_jogo = " & csJg.PKCODJOGO)

                    If colEje.Count > 0 Then
                        csEj.GetDetail(colEje(0).PKCODESCALACAOJOGO)

                        ' Takes one point off the athlete's own tally, for example 3 becomes 2.
                        csEj.QTDPONTUACAO = csEj.QTDPONTUACAO - 1
                        csEj.Submit()

                        'DESCONTA PONTUAÇÃO DA EQUIPE
                        If colEje(0).CODTIME = __Parametros.CodEquipeA Then
                            ' The button text is converted to a number, decremented and written
                            ' back, so "5" becomes "4"; the stored game score is lowered to match.
                            btnPontosEquipeA.Text -= 1

                            With csJg
                                .QTDPLACAREQUIPEA -= 1
                                .Submit()
                            End With
                        Else
                            btnPontosEquipeB.Text -= 1

                            With csJg
                                .QTDPLACAREQUIPEB -= 1
                                .Submit()
                            End With
                        End If

                        ' Reloads the action by id before deleting it, because csAJ's state may
                        ' have changed since it was first loaded.
                        csAJ.GetDetail(iCodAcaoJogo)
                        csAJ.DeleteRecord()
                        csAJ.Submit()

                        ' The action is deleted only when a lineup row was found; without one,
                        ' scores and record stay as they were.
                        carregaPontos(colEje(0).CODTIME)
                    End If

                ElseIf csAc(0).CODFUNDAMENTO = 67 Or csAc(0).CODFUNDAMENTO = 79 Then

                    ' Codes 67 and 79 reverse a point credited to the opposing team: an athlete of
                    ' team A lowers team B's score and vice versa, and the athlete's own tally is
                    ' left untouched.
                    Dim colEje = csEj.GetDetail("cod_atleta = " & csAc(0).CODATLETA & " and cod_jogo = " & csJg.PKCODJOGO)
                    If colEje.Count > 0 Then

                        If colEje(0).CODTIME = __Parametros.CodEquipeA Then
                            btnPontosEquipeB.Text = btnPontosEquipeB.Text - 1

                            With csJg
                                .QTDPLACAREQUIPEB -= 1
                                .Submit()
                            End With
                        Else
                            btnPontosEquipeA.Text = btnPontosEquipeA.Text - 1

                            With csJg
                                .QTDPLACAREQUIPEA -= 1
                                .Submit()
                            End With
                        End If

                        csAJ.GetDetail(iCodAcaoJogo)
                        csAJ.DeleteRecord()
                        csAJ.Submit()
                        carregaPontos(colEje(0).CODTIME)
                    End If

                ElseIf csAc(0).CODFUNDAMENTO = 65 Or csAc(0).CODFUNDAMENTO = 77 Then

                    ' Codes 65 and 77 change no score; the action is deleted only when the athlete
                    ' has a lineup row in this game.
                    Dim colEje = csEj.GetDetail("cod_atleta = " & csAc(0).CODATLETA & " and cod_jogo = " & csJg.PKCODJOGO)
                    If colEje.Count > 0 Then
                        csAJ.DeleteRecord()
                        csAJ.Submit()

                        ' Refreshes the athlete list of the athlete's team after the deletion.
                        carregaAtleta(colEje(0).CODTIME)

                        iCodAtleta = csAc(0).CODATLETA
                        iCodTime = colEje(0).CODTIME
                    End If

                ElseIf csAc(0).CODFUNDAMENTO = 66 Or csAc(0).CODFUNDAMENTO = 78 Then
                    ' A zero CODPROFISSIONALFILIADO routes the action to the athlete path.
                    If csAc(0).CODPROFISSIONALFILIADO = 0 Then 'ATLETA

                        ' Collects the athlete's other actions with code 65 or 77 that have a
                        ' matching fundamento row, highest id first.
                        Dim colAJ = From AJ In csAJ.GetDetail() _
                                    Join FU In csF.GetDetail() On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
                                    Where AJ.PKCODACAOJOGO <> csAc(0).PKCODACAOJOGO And AJ.CODATLETA = csAc(0).CODATLETA And (AJ.CODFUNDAMENTO = 65 Or AJ.CODFUNDAMENTO = 77) _
                                    Select AJ.PKCODACAOJOGO _
                                    Order By PKCODACAOJOGO Descending

                        ' Only when exactly two other yellows of this athlete exist, the one with
                        ' the highest id is also deleted.
                        If colAJ.Count = 2 Then
                            ' Because of the descending order, colAJ(0) is the most recent of the
                            ' two.
                            csAJ.GetDetail(colAJ(0))
                            csAJ.DeleteRecord()
                            csAJ.Submit()

                            ' Points csAJ back at the original action, since the delete below
                            ' removes whatever csAJ currently holds.
                            csAJ.GetDetail(iCodAcaoJogo)
                        End If


                        Dim colEje = csEj.GetDetail("cod_atleta = " & csAc(0).CODATLETA & " and cod_jogo = " & csJg.PKCODJOGO)
                        If colEje.Count > 0 Then
                            With csEj
                                .GetDetail(colEje(0).PKCODESCALACAOJOGO)
                                ' Clears the disqualified flag on the athlete's lineup row for
                                ' this game.
                                .INDDESQUALIFICADO = False
                                .Submit()
                                carregaAtleta(.CODTIME)
                                iCodAtleta = csAc(0).CODATLETA
                                iCodTime = .CODTIME
                            End With

                        End If


                    Else
                        'PROFISSIONAL
                        Dim colEjp = csEp.GetDetail("cod_profissional_filiado = " & csAc(0).CODPROFISSIONALFILIADO)
                        ' The professional's lineup row is found by professional id alone, and the
                        ' first match gets its disqualified flag cleared.
                        If colEjp.Count > 0 Then
                            With csEp
                                .GetDetail(colEjp(0).PKCODESCALACAOPROFISSIONAL)
                                .INDDESQUALIFICADO = False
                                .Submit()
                                carregaProfissional(.CODTIME)
                                iCodProfissional = csAc(0).CODPROFISSIONALFILIADO
                                iCodTime = .CODTIME
                            End With

                        End If

                    End If

                    ' Runs whether or not a lineup row was found, so the action is removed even
                    ' when no flag was cleared.
                    csAJ.DeleteRecord()
                    csAJ.Submit()

                    carregaAcao()

                    ' Both ids start at 0, so the refresh runs only when a lineup row was found
                    ' and updated above.
                    If iCodAtleta <> 0 And iCodTime <> 0 Then
                        MudarCorGrid(iCodAtleta, iCodTime, True)
                        carregaAtleta(iCodTime)
                    ElseIf iCodProfissional <> 0 And iCodTime <> 0 Then
                        carregaProfissional(iCodTime)
                    End If

                Else
                    ' Any other code only deletes the action, with no score or flag change.
                    csAJ.GetDetail(iCodAcaoJogo)
                    csAJ.DeleteRecord()
                    csAJ.Submit()

                    If csAc(0).CODFUNDAMENTO = 84 Then
                        ' Code 84 also reloads the collective counts of both teams, passing True
                        ' for team A and False for team B.
                        carregaFaltaColetiva(__Parametros.CodEquipeA, True)
                        carregaFaltaColetiva(__Parametros.CodEquipeB, False)
                    End If

                End If

                ' Runs after every matched action, whichever branch it took.
                limparGrids()
            End If

        Catch ex As Exception
            ' Errors are wrapped and rethrown, leaving the caller to report them, unlike the
            ' handlers below, which show a message box.
            Throw New Exception(TrataErro(New Exception(ex.Message & " - DeletarAcao - linha: " & Erl())))
        End Try
    End Sub

    ''' <summary>
    ''' Runs the finish-game handler with no sender, then disposes and closes the frmSeteMetros form
    ''' it was given.
    ''' </summary>
    Public Sub FechaDisputa(ByVal frmDS As frmSeteMetros)
        btnFinalizarJogo_Click(Nothing, Nothing)
        frmDS.Dispose()
        frmDS.Close()
    End Sub

    ''' <summary>
    ''' Closes the FrmTimeSaida form and, only when the reloaded game has a nonzero CODTIMESAIDA,
    ''' switches the main button to "Finalizar Jogo" and clears bPrimeiro.
    ''' </summary>
    Public Sub IniciaJogo(ByVal frm As FrmTimeSaida)
        frm.Dispose()
        frm.Close()
        Dim csJg As New csJogo
        csJg.GetDetail(__Parametros.CodJogo)

        If csJg.CODTIMESAIDA <> 0 Then
            btnFinalizarJogo.Text = "Finalizar Jogo"
            bPrimeiro = False
            limparGrids()
        End If
    End Sub

    ''' <summary>
    ''' Removes a single time-out request, the latest, for the team and stage given.
    ''' </summary>
    Private Sub DeletaTempo(ByVal iCodTime As Integer, ByVal iNumEtapa As Integer, ByVal bEquipeCasa As Boolean)
        Try
            Dim csJogo As New csJogo
            Dim csP As New csPedidotempo
            csJogo.GetDetail(__Parametros.CodJogo)

            ' Deletion is allowed only while the game has no end date and no validating user.
            If csJogo.DATTERMINO = Nothing And csJogo.CODUSUARIOVALIDACAOOFICIAL = 0 Then

                ' The newest request comes first; with two requests in stage 1, only the later one
                ' is deleted.
                Dim colP = (From PT In csP.GetDetail()
                            Where PT.CODTIME = iCodTime And PT.NUMETAPA = iNumEtapa
                            Order By PT.DATCTRINCLUSAO Descending)
                If colP.Count > 0 Then
                    csP.GetDetail(colP(0).PKCODPEDIDOTEMPO)
                    csP.DeleteRecord()
                    csP.Submit()

                    carregaPedidoTempo(iCodTime, bEquipeCasa)
                    MessageBox.Show("Pedido de tempo deletado com sucesso!")
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - DeletaTempo - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' bMontaTela stays True while the screen is built and is reset after the Try, so it is cleared
    ''' even when loading fails.
    ''' </summary>
    Private Sub frmInput_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            bMontaTela = True
            carregarJogo()
            limparGrids()
            Dim csJogo As New csJogo
            csJogo.GetDetail(__Parametros.CodJogo)

            ' A game that has ended or been validated is moved straight to the finished state.
            If csJogo.DATTERMINO <> Nothing Or csJogo.CODUSUARIOVALIDACAOOFICIAL <> 0 Then
                finalizarJogo()
            End If

            ' Reads the game's competition; if none matches, csC(0) throws and the error is shown
            ' in the message box below.
            Dim csC = From C In (New csCompeticao).GetDetail(String.Empty)
                      Where C.PKCODCOMPETICAO = csJogo.CODCOMPETICAO
                      Select C.QTDPERIODOS, C.QTDPRORROGACAO

            ' The number of periods sets iNumMaxEtapa, the highest stage of the game.
            iNumMaxEtapa = csC(0).QTDPERIODOS
            limparGrids()

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - frmInput_Load - linha: " & Erl())), "Load", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
        bMontaTela = False
    End Sub

    Private Sub btnLimparGrids_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimparGrids.Click
        Try
            limparGrids()
            txtClick.Focus()

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - Button1_Click - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnEquipeCasa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEquipeCasa.Click
        ' Team selection only records the team id; other handlers read iCodTimeSelecionado.
        iCodTimeSelecionado = __Parametros.CodEquipeA

    End Sub

    Private Sub btnEquipeVisitante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEquipeVisitante.Click
        iCodTimeSelecionado = __Parametros.CodEquipeB
    End Sub

    Private Sub btnSumula_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSumula.Click
        Try
            Dim fm As New frmRelSumulaFut7
            fm.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnVisualizarSumula_Click - linha: " & Erl())), "Sumula", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    Private Sub btnGol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGol.Click
        Try

            ' An Integer compared with Nothing tests for 0, so nothing happens when no athlete is
            ' selected.
            If iCodAtletaSelecionado = Nothing Then
                Exit Sub
            End If

            Dim csEj As New csEscalacaojogo
            Dim csAt As New csAtleta
            Dim csJg As New csJogo

            csJg.GetDetail(__Parametros.CodJogo)

            ' The athlete must have a lineup row in this game; otherwise the grids are simply
            ' cleared.
            Dim colEj = csEj.GetDetail("cod_atleta = " & iCodAtletaSelecionado & " and cod_jogo = " & csJg.PKCODJOGO)

            If colEj.Count > 0 Then
                csAt.GetDetail(colEj(0).CODATLETA)

                If MessageBox.Show("Deseja marcar um gol com o atleta: " & csAt.NOMATLETA & " ?", "Gol", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    ' Passes the athlete's team, code 82 and the athlete id to frmDefineTempo; 82
                    ' is also one of the codes that DeletarAcao reverses in its first branch.
                    Dim frmT As New frmDefineTempo(Nothing, Me, colEj(0).CODTIME, 82, csAt.PKCODATLETA, 0)
                    frmT.ShowDialog()
                Else
                    limparGrids()
                End If


            Else
                limparGrids()
            End If

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnGol_Click - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
