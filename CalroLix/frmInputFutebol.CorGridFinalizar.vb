' Recolors an athlete's rows in the roster grids and closes a match for further input.
' MudarCorGrid uses the team code to pick the home pair of grids (starters and reserves) or the
' visitor pair, then paints every row whose first cell equals the athlete code in black or red.
' finalizarJogo locks the action buttons and all five grids. It then relabels the penalty button
' as a shootout report and enables it only when action records tagged "frmSeteMetros" exist for
' the current game. Both methods read the shared __Parametros state.
Partial Public Class frmInputFutebol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any row whose first cell matches iCodAtleta is recolored, including duplicates, and a code
    ''' that matches no row leaves the grids unchanged.
    ''' </summary>
    Private Sub MudarCorGrid(ByVal iCodAtleta As Integer, ByVal iCodTime As Integer, ByVal iPreto As Boolean)

        ' Any team code other than CodEquipeA, including an unknown one, falls through to the
        ' visitor grids.
        If iCodTime = __Parametros.CodEquipeA Then

            '==================================================
            'TITULAR
            '==================================================
            For Each dgCell In dgvTitularCasa.Rows
                'Atleta Casa
                If dgCell.cells(0).value = iCodAtleta Then
                    ' Every column is painted, so the whole row changes color, not just the code
                    ' cell.
                    For liCont As Integer = 0 To dgvTitularCasa.ColumnCount - 1
                        ' iPreto True gives black and False gives red.
                        If iPreto = True Then
                            dgCell.Cells(liCont).Style.Forecolor = Color.Black
                        Else
                            dgCell.Cells(liCont).Style.Forecolor = Color.Red
                        End If
                    Next
                End If
            Next

            '==================================================
            'RESERVA,
            '==================================================
            For Each dgCell In dgvReservaCasa.Rows
                'Atleta Casa
                If dgCell.cells(0).value = iCodAtleta Then
                    For liCont As Integer = 0 To dgvReservaCasa.ColumnCount - 1
                        If iPreto = True Then
                            dgCell.Cells(liCont).Style.Forecolor = Color.Black
                        Else
                            dgCell.Cells(liCont).Style.Forecolor = Color.Red
                        End If
                    Next
                End If

            Next

        Else

            '==================================================
            'TITULAR
            '==================================================
            For Each dgCell In dgvTitularVisitante.Rows
                'Atleta Visitante
                If dgCell.cells(0).value = iCodAtleta Then
                    For liCont As Integer = 0 To dgvTitularVisitante.ColumnCount - 1
                        If iPreto = True Then
                            dgCell.Cells(liCont).Style.Forecolor = Color.Black
                        Else
                            dgCell.Cells(liCont).Style.Forecolor = Color.Red
                        End If
                    Next
                End If

            Next

            '==================================================
            'RESERVA,
            '==================================================
            For Each dgCell In dgvReservaVisitante.Rows
                'Atleta Visitante
                If dgCell.cells(0).value = iCodAtleta Then
                    For liCont As Integer = 0 To dgvReservaVisitante.ColumnCount - 1
                        If iPreto = True Then
                            dgCell.Cells(liCont).Style.Forecolor = Color.Black
                        Else
                            dgCell.Cells(liCont).Style.Forecolor = Color.Red
                        End If
                    Next
                End If

            Next


        End If


    End Sub

  
    Sub finalizarJogo()
        btnEquipeCasa.Enabled = False
        btnEquipeVisitante.Enabled = False
        btnCartaoAmarelo.Enabled = False
        btnGol.Enabled = False
        btnCartaoVermelho.Enabled = False

        ' The observation button stays usable after the match ends unless the match summary is
        ' already validated.
        If __Parametros.SumulaValidada = True Then
            btnObservacao.Enabled = False
        End If

        btnFinalizarJogo.Enabled = False
        ' This disable is provisional, because the button is re-enabled below when shootout
        ' records exist.
        btnDisputaPenalti.Enabled = False
        dgvAcoes.Enabled = False
        dgvTitularCasa.Enabled = False
        dgvTitularVisitante.Enabled = False
        dgvReservaCasa.Enabled = False
        dgvReservaVisitante.Enabled = False

        ' From here on the button opens the shootout report rather than starting a shootout.
        btnDisputaPenalti.Text = "Relatório da Disputa de Penaltis"

        Dim oDados As New GALRANIA.Dados.csAcaojogo

        ' Action rows are kept only if they belong to the current game and were recorded by the
        ' process named "frmSeteMetros".
        Dim penalti = From AJ In oDados.GetDetail(String.Empty)
                     Where AJ.CODJOGO = __Parametros.CodJogo And AJ.NOMCTRPROCESSO = "frmSeteMetros"
                     Select AJ

        ' With zero matching rows the report button stays disabled, and with one or more rows it
        ' is enabled.
        If penalti.Count = 0 Then
            btnDisputaPenalti.Enabled = False
        Else
            btnDisputaPenalti.Enabled = True
        End If

    End Sub
End Class
