' Shows and locks the match-entry state on this form. carregaFaltaColetiva reads the game's stored
' actions through Dados.csAcaojogo and colours up to five buttons per team and half to show
' collective fouls. limparGrids clears the selected athlete, team, coach and reserve codes
' together with the grid selection. MudarCorGrid recolours one athlete's row in the home or
' visitor grid. finalizarJogo disables the input controls once the game ends.
Imports GALRANIA

Partial Public Class frmInputFutebol7
    Inherits System.Windows.Forms.Form

#Region " Procedimentos "

    ''' <summary>
    ''' Resets only the chosen side's ten buttons to transparent before painting, so a reload after
    ''' a record is removed leaves no stale green. The Nth record of a half turns button TCN green.
    ''' For example, three first-half records paint TC1 to TC3. A sixth or later record matches no
    ''' branch and paints nothing. The home and visitor buttons are never touched in the same call.
    ''' </summary>
    Private Sub carregaFaltaColetiva(ByVal iCodTime As Integer, ByVal bEquipeCasa As Boolean)
        Try
            Dim dAcoes As New Dados.csAcaojogo
            If bEquipeCasa Then
                btnFaltaCasa1TC1.BackColor = Color.Transparent
                btnFaltaCasa1TC2.BackColor = Color.Transparent
                btnFaltaCasa1TC3.BackColor = Color.Transparent
                btnFaltaCasa1TC4.BackColor = Color.Transparent
                btnFaltaCasa1TC5.BackColor = Color.Transparent
                btnFaltaCasa2TC1.BackColor = Color.Transparent
                btnFaltaCasa2TC2.BackColor = Color.Transparent
                btnFaltaCasa2TC3.BackColor = Color.Transparent
                btnFaltaCasa2TC4.BackColor = Color.Transparent
                btnFaltaCasa2TC5.BackColor = Color.Transparent
            Else
                btnFaltaVisitante1TC1.BackColor = Color.Transparent
                btnFaltaVisitante1TC2.BackColor = Color.Transparent
                btnFaltaVisitante1TC3.BackColor = Color.Transparent
                btnFaltaVisitante1TC4.BackColor = Color.Transparent
                btnFaltaVisitante1TC5.BackColor = Color.Transparent
                btnFaltaVisitante2TC1.BackColor = Color.Transparent
                btnFaltaVisitante2TC2.BackColor = Color.Transparent
                btnFaltaVisitante2TC3.BackColor = Color.Transparent
                btnFaltaVisitante2TC4.BackColor = Color.Transparent
                btnFaltaVisitante2TC5.BackColor = Color.Transparent
            End If


            ' The query only selects this game's collective fouls (84) of this team in the first
            ' half. The loop bound evaluates Count once.
            Dim oAcaoJogo = From AJ In dAcoes.GetDetail()
                            Where AJ.CODJOGO = __Parametros.CodJogo And AJ.CODTIME = iCodTime _
                            And AJ.CODFUNDAMENTO = 84 And AJ.NUMETAPA = 1

            ' The empty branch leaves every first-half button transparent when there are no
            ' records, and execution continues to the second half.
            If oAcaoJogo.Count = 0 Then
            Else
                For x As Integer = 0 To oAcaoJogo.Count - 1
                    If bEquipeCasa Then

                        If x = 0 Then
                            btnFaltaCasa1TC1.BackColor = Color.Green
                        ElseIf x = 1 Then
                            btnFaltaCasa1TC2.BackColor = Color.Green
                        ElseIf x = 2 Then
                            btnFaltaCasa1TC3.BackColor = Color.Green
                        ElseIf x = 3 Then
                            btnFaltaCasa1TC4.BackColor = Color.Green
                        ElseIf x = 4 Then
                            btnFaltaCasa1TC5.BackColor = Color.Green
                        End If

                    Else

                        If x = 0 Then
                            btnFaltaVisitante1TC1.BackColor = Color.Green
                        ElseIf x = 1 Then
                            btnFaltaVisitante1TC2.BackColor = Color.Green
                        ElseIf x = 2 Then
                            btnFaltaVisitante1TC3.BackColor = Color.Green
                        ElseIf x = 3 Then
                            btnFaltaVisitante1TC4.BackColor = Color.Green
                        ElseIf x = 4 Then
                            btnFaltaVisitante1TC5.BackColor = Color.Green
                        End If


                    End If
                Next
            End If


            ' This is the same filter as the first half, for the second half.
            Dim oAcaoJogo2 = From AJ In dAcoes.GetDetail()
                            Where AJ.CODJOGO = __Parametros.CodJogo And AJ.CODTIME = iCodTime _
                            And AJ.CODFUNDAMENTO = 84 And AJ.NUMETAPA = 2

            ' Exit Sub inside the Try returns at once, so when the second half has no records the
            ' Focus call at the end is not reached.
            If oAcaoJogo2.Count = 0 Then Exit Sub

            For x As Integer = 0 To oAcaoJogo2.Count - 1
                If bEquipeCasa Then

                    If x = 0 Then
                        btnFaltaCasa2TC1.BackColor = Color.Green
                    ElseIf x = 1 Then
                        btnFaltaCasa2TC2.BackColor = Color.Green
                    ElseIf x = 2 Then
                        btnFaltaCasa2TC3.BackColor = Color.Green
                    ElseIf x = 3 Then
                        btnFaltaCasa2TC4.BackColor = Color.Green
                    ElseIf x = 4 Then
                        btnFaltaCasa2TC5.BackColor = Color.Green
                    End If

                Else

                    If x = 0 Then
                        btnFaltaVisitante2TC1.BackColor = Color.Green
                    ElseIf x = 1 Then
                        btnFaltaVisitante2TC2.BackColor = Color.Green
                    ElseIf x = 2 Then
                        btnFaltaVisitante2TC3.BackColor = Color.Green
                    ElseIf x = 3 Then
                        btnFaltaVisitante2TC4.BackColor = Color.Green
                    ElseIf x = 4 Then
                        btnFaltaVisitante2TC5.BackColor = Color.Green
                    End If

                End If
            Next

        Catch ex As Exception
            ' Passes on the inner exception's message when there is one, otherwise the exception's
            ' own message. It is wrapped in a plain Exception, so callers see neither the original
            ' type nor its stack trace.
            Throw New Exception(If(ex.InnerException, ex).Message.ToString())
        End Try

        ' Reached only when the second-half query found at least one record and no exception was
        ' thrown.
        txtClick.Focus()

    End Sub


#End Region

#Region " Funções "

    ''' <summary>
    ''' Zeroes all four selection codes, so later handlers see no athlete, team, coach or reserve
    ''' chosen. The Rows.Count checks keep Rows(0) from failing on an empty grid. Only the first row
    ''' is deselected, and rows selected further down keep their selection.
    ''' </summary>
    Public Sub limparGrids()
        Try
            iCodAtletaSelecionado = 0
            iCodTimeSelecionado = 0
            iCodTecnicoSelecionado = 0
            iCodReservaSelecionado = 0
            If dgvTitularVisitante.Rows.Count > 0 Then dgvTitularVisitante.Rows(0).Selected = False
            If dgvTitularCasa.Rows.Count > 0 Then dgvTitularCasa.Rows(0).Selected = False
            If dgvComissaoCasa.Rows.Count > 0 Then dgvComissaoCasa.Rows(0).Selected = False
            If dgvComissaoVisitante.Rows.Count > 0 Then dgvComissaoVisitante.Rows(0).Selected = False
        Catch ex As Exception
            ' Appends the method name and the Erl() value to the message, then runs it through
            ' Tools.Properties.TrataErro before rethrowing.
            Throw New Exception(Tools.Properties.TrataErro(New Exception(ex.Message & " - limparGrids" & " - linha: " & Erl())))

        End Try

    End Sub

    ''' <summary>
    ''' iPreto True paints the matching row black and False paints it red. Only a team code equal to
    ''' CodEquipeA selects the home grid, and any other code, including 0, falls to the visitor
    ''' grid.
    ''' </summary>
    Private Sub MudarCorGrid(ByVal iCodAtleta As Integer, ByVal iCodTime As Integer, ByVal iPreto As Boolean)

        If iCodTime = __Parametros.CodEquipeA Then
            For Each oDgv In dgvTitularCasa.Rows
                ' oDgv has no declared type, so cells, value and Forecolor are resolved late-bound
                ' at run time. Column 0 is compared to the athlete code, and every row that
                ' matches has all of its columns recoloured.
                If oDgv.cells(0).value = iCodAtleta Then
                    For x As Integer = 0 To dgvTitularCasa.ColumnCount - 1
                        If iPreto Then
                            oDgv.Cells(x).Style.Forecolor = Color.Black
                        Else
                            oDgv.Cells(x).Style.Forecolor = Color.Red
                        End If

                    Next
                End If
            Next
        Else
            For Each oDgv In dgvTitularVisitante.Rows
                If oDgv.cells(0).value = iCodAtleta Then
                    For x As Integer = 0 To dgvTitularVisitante.ColumnCount - 1
                        If iPreto Then
                            oDgv.Cells(x).Style.Forecolor = Color.Black
                        Else
                            oDgv.Cells(x).Style.Forecolor = Color.Red
                        End If

                    Next
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Disables scoring, cards, time, foul and grid input. The observation button is disabled only
    ''' when the match report is already validated, so before that it stays usable after the game
    ''' ends.
    ''' </summary>
    Public Sub finalizarJogo()

        btnEquipeCasa.Enabled = False
        btnEquipeVisitante.Enabled = False
        btnCartaoAmarelo.Enabled = False
        btnGol.Enabled = False
        btnCartaoVermelho.Enabled = False
        ' When SumulaValidada is False this line leaves btnObservacao in whatever state it already
        ' had.
        If __Parametros.SumulaValidada Then btnObservacao.Enabled = False
        btnTempoA.Enabled = False
        btnTempoB.Enabled = False
        btnFaltaColetivaA.Enabled = False
        btnFaltaColetivaB.Enabled = False
        btnFinalizarJogo.Enabled = False
        ' This value is overwritten by the check below, which decides the final Enabled state.
        btnDisputaPenalti.Enabled = False
        dgvAcoes.Enabled = False
        dgvTitularCasa.Enabled = False
        dgvTitularVisitante.Enabled = False
        ' The penalty button is relabelled as a report button, and its Enabled state depends on
        ' the query below.
        btnDisputaPenalti.Text = "Relatório da Disputa de Shoot Out"

        Dim dAcoes As New Dados.csAcaojogo
        ' Matches actions of this game whose NOMCTRPROCESSO is "frmSeteMetros", whatever the team
        ' or half.
        Dim oAcaoJogo = From AJ In dAcoes.GetDetail() Where AJ.CODJOGO = __Parametros.CodJogo And AJ.NOMCTRPROCESSO = "frmSeteMetros" Select AJ

        ' With no such action the report button stays disabled, and with one or more it is
        ' enabled.
        If oAcaoJogo.Count = 0 Then
            btnDisputaPenalti.Enabled = False
        Else
            btnDisputaPenalti.Enabled = True
        End If
    End Sub

#End Region

End Class
