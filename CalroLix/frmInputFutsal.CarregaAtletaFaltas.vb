' Fills one team's starter and reserve grids and keeps a team's five-button accumulated-foul
' indicator current, reading line-ups, athletes, teams and match actions through the
' GALRANIA.Dados classes. carregaAtleta picks home or away by comparing the team code with
' __Parametros.CodEquipeA. It rebuilds that side's list of csFaltaTimer objects, one per listed
' athlete, each wired to Falta_Tick. It also carries the Tempo of any starter already in the grid
' into the new table. FaltasAcumulada counts the team's fouls for the current half from iNumEtapa
' and recolours the buttons.
Partial Public Class frmInputFutsal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Safe to call again for a team already on screen, because the starter grid's current table is
    ''' read before it is replaced. A starter whose penalty clock is running keeps its remaining
    ''' time instead of going back to 02:00.
    ''' </summary>
    Public Sub carregaAtleta(ByVal iCodTime As Integer)
        Try


            Dim dtTitular As DataTable = New DataTable
            If (__Parametros.CodEquipeA = iCodTime) Then
                ' Replacing the list drops the timers made by any earlier call for this team; the
                ' loops below add one fresh timer per starter and per reserve.
                timerFaltaTimeA = New List(Of csFaltaTimer)
                ' The copy loop below reads codAtleta at column 0 and Tempo at column 2, so it
                ' expects the layout this method builds. On a first load the grid holds Nothing,
                ' and the copy is skipped.
                dtTitular = dgvTitularCasa.DataSource

            Else
                timerFaltaTimeB = New List(Of csFaltaTimer)
                dtTitular = dgvTitularVisitante.DataSource
            End If

            Dim dbEscJogo As New GALRANIA.Dados.csEscalacaojogo
            Dim dbAtleta As New GALRANIA.Dados.csAtleta
            Dim dbAtaJogo As New GALRANIA.Dados.csAcaojogo
            Dim dbTime As New GALRANIA.Dados.csTime

            'Titular
            Dim vwTitular = From EJ In dbEscJogo.GetDetail(String.Empty)
                Join A In dbAtleta.GetDetail(String.Empty) On EJ.CODATLETA Equals A.PKCODATLETA
                Join T In dbTime.GetDetail(String.Empty) On EJ.CODTIME Equals T.PKCODTIME
                Where T.PKCODTIME = iCodTime And EJ.INDTITULAR
                Select NUMCAMISA = EJ.NUMCAMISA, Penalidade = "02:00", CODATLETA = A.PKCODATLETA, EJ.INDDESQUALIFICADO
                Order By NUMCAMISA

            'Verifica faltas
            Dim vwFaltas = From AJ In dbAtaJogo.GetDetail(String.Empty)
                Join EJ In dbEscJogo.GetDetail(String.Empty) On AJ.CODATLETA Equals EJ.CODATLETA
                Where ((AJ.CODFUNDAMENTO = GALRANIA.Dados.eAcaoJogo.OITAVA_FALTA_YELLOW OrElse AJ.CODFUNDAMENTO = GALRANIA.Dados.eAcaoJogo.SUSPENSAO_TEMPORARIA OrElse AJ.CODFUNDAMENTO = GALRANIA.Dados.eAcaoJogo.FALTA_AMARELO_COM_DIREITO Or AJ.CODFUNDAMENTO = GALRANIA.Dados.eAcaoJogo.EXPULSAO) AndAlso EJ.CODTIME = iCodTime)
                Select EJ.INDDESQUALIFICADO, EJ.CODATLETA, AJ.PKCODACAOJOGO

            'preenchimento
            Dim dttitulartelinput As New DataTable
            ' Tempo holds the penalty clock as text: "02:00" is treated as no clock running, and
            ' reserves get an empty string.
            dttitulartelinput.Columns.Add("codAtleta", Type.GetType("System.Int32"))
            dttitulartelinput.Columns.Add("numAtleta", Type.GetType("System.Int32"))
            dttitulartelinput.Columns.Add("Tempo", Type.GetType("System.String"))
            dttitulartelinput.Columns.Add("QtdAmarelo", Type.GetType("System.Int32"))

            For Each atleta In vwTitular
                Dim timerFalta As New csFaltaTimer
                timerFalta.iCodAtleta = atleta.CODATLETA
                timerFalta.iCodTime = iCodTime

                ' Starters and reserves all report through the same Falta_Tick handler, each timer
                ' carrying the athlete and team codes set above.
                AddHandler timerFalta.Timer_Tick, AddressOf Falta_Tick

                If (__Parametros.CodEquipeA = iCodTime) Then
                    timerFaltaTimeA.Add(timerFalta)
                Else
                    timerFaltaTimeB.Add(timerFalta)
                End If


                Dim row As DataRow
                row = dttitulartelinput.NewRow
                row("codAtleta") = atleta.CODATLETA
                row("numAtleta") = atleta.NUMCAMISA
                row("Tempo") = "02:00"


                If IsNothing(dtTitular) Then GoTo proxNovo

                For Each dtRow In dtTitular.Rows

                    If dtRow(0) = atleta.CODATLETA Then
                        row("Tempo") = dtRow(2)

                        ' Example: an old row showing "01:35" causes TimerAtleta and
                        ' AtualizaAtletas to be called for that athlete with False, and
                        ' mudancaCronometro with True. A row still at "02:00" triggers none of
                        ' them.
                        If row("Tempo") <> "02:00" Then

                            TimerAtleta(atleta.CODATLETA, False, iCodTime)
                            AtualizaAtletas(atleta.CODATLETA, iCodTime, False)
                            mudancaCronometro(True)
                        End If

                    End If
                Next


' Jumped to from the Nothing check, so on a first load the row keeps "02:00".
proxNovo:
                ' QtdAmarelo is 1 for an athlete with any OITAVA_FALTA_YELLOW,
                ' SUSPENSAO_TEMPORARIA, FALTA_AMARELO_COM_DIREITO or EXPULSAO action, and 2 when
                ' INDDESQUALIFICADO is set on the matched line-up row. With several matches the
                ' last one read wins, so nothing is summed.
                row("QtdAmarelo") = 0

                For Each aa In vwFaltas
                    If aa.CODATLETA = atleta.CODATLETA Then
                        row("QtdAmarelo") = IIf(aa.INDDESQUALIFICADO, 2, 1)
                    End If
                Next

                dttitulartelinput.Rows.Add(row)
            Next

            ' The old table was already read into dtTitular, so binding the new one here loses no
            ' running clock.
            If (iCodTime = __Parametros.CodEquipeA) Then
                dgvTitularCasa.DataSource = dttitulartelinput
            Else
                dgvTitularVisitante.DataSource = dttitulartelinput
            End If



            'Reserva
            Dim vwReserva = From EJ In dbEscJogo.GetDetail(String.Empty)
                Join A In dbAtleta.GetDetail(String.Empty) On EJ.CODATLETA Equals A.PKCODATLETA
                Join T In dbTime.GetDetail(String.Empty) On EJ.CODTIME Equals T.PKCODTIME
                Where T.PKCODTIME = iCodTime And Not EJ.INDTITULAR
                Select NUMCAMISA = EJ.NUMCAMISA, CODATLETA = A.PKCODATLETA
                Order By NUMCAMISA

            'preenchimento
            Dim dttitularsemtelinput As New DataTable
            dttitularsemtelinput.Columns.Add("codAtleta", Type.GetType("System.Int32"))
            dttitularsemtelinput.Columns.Add("numAtleta", Type.GetType("System.Int32"))
            dttitularsemtelinput.Columns.Add("Tempo", Type.GetType("System.String"))
            dttitularsemtelinput.Columns.Add("QtdAmarelo", Type.GetType("System.Int32"))

            For Each atleta In vwReserva
                Dim timerFalta As New csFaltaTimer
                timerFalta.iCodAtleta = atleta.CODATLETA
                timerFalta.iCodTime = iCodTime

                AddHandler timerFalta.Timer_Tick, AddressOf Falta_Tick

                If (__Parametros.CodEquipeA = iCodTime) Then
                    timerFaltaTimeA.Add(timerFalta)
                Else
                    timerFaltaTimeB.Add(timerFalta)
                End If


                Dim row As DataRow

                row = dttitularsemtelinput.NewRow
                row("codAtleta") = atleta.CODATLETA
                row("numAtleta") = atleta.NUMCAMISA
                ' No Tempo is copied from the old reserve grid, so any value shown there is
                ' cleared on each reload.
                row("Tempo") = String.Empty
                row("QtdAmarelo") = 0
                For Each aa In vwFaltas
                    If aa.CODATLETA = atleta.CODATLETA Then
                        row("QtdAmarelo") = IIf(aa.INDDESQUALIFICADO, 2, 1)
                    End If
                Next

                dttitularsemtelinput.Rows.Add(row)
            Next

            If (iCodTime = __Parametros.CodEquipeA) Then
                dgvReservaCasa.DataSource = dttitularsemtelinput
            Else
                dgvReservaVisitante.DataSource = dttitularsemtelinput
            End If


        Catch ex As Exception
            ' The new exception carries only the message text, tagged "carregaAtletaA" with Erl()
            ' and passed through TrataErro. The original type and stack trace are not attached.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - carregaAtletaA - linha: " & Erl())))
        End Try
    End Sub
    ''' <summary>
    ''' Counts the team's FALTA actions of the current half (extra time goes on from the second) and
    ''' marks one button per foul, up to five.
    ''' </summary>
    Private Sub FaltasAcumulada(ByVal iCodTime As Integer, ByVal bEquipeCasa As Boolean)
        Try
            'FALTAS ACUMULADAS
            Dim iFaltasAcumuladas As Integer = 0
            Dim dbAcaoJogo As New GALRANIA.Dados.csAcaojogo
            Dim dbEscJogo As New GALRANIA.Dados.csEscalacaojogo
            Dim dbJogo As New GALRANIA.Dados.csJogo

            ' Math.Min folds every stage above 2 into 2. With iNumEtapa = 1 only stage-1 fouls
            ' count; with iNumEtapa = 3, fouls from stages 2 and 3 count together.
            Dim vwFaltaTime = From AJ In dbAcaoJogo.GetDetail(String.Empty)
                Join EJ In dbEscJogo.GetDetail(String.Empty) On AJ.CODATLETA Equals EJ.CODATLETA
                Where (AJ.CODFUNDAMENTO = GALRANIA.Dados.eAcaoJogo.FALTA OrElse AJ.CODFUNDAMENTO = GALRANIA.Dados.eAcaoJogo.FALTA_VANTAGEM) AndAlso EJ.CODTIME = iCodTime AndAlso Math.Min(AJ.NUMETAPA, 2) = Math.Min(iNumEtapa, 2)

            iFaltasAcumuladas = vwFaltaTime.Count
            ' All five buttons go back to green before marking, so a lower count also clears red
            ' buttons. For example, 3 fouls leave buttons 1 to 3 dark red and 4 to 5 green.
            If bEquipeCasa Then
                btnFaltaCasa1.BackColor = Color.Green
                btnFaltaCasa2.BackColor = Color.Green
                btnFaltaCasa3.BackColor = Color.Green
                btnFaltaCasa4.BackColor = Color.Green
                btnFaltaCasa5.BackColor = Color.Green
                If iFaltasAcumuladas >= 1 Then btnFaltaCasa1.BackColor = Color.DarkRed
                If iFaltasAcumuladas >= 2 Then btnFaltaCasa2.BackColor = Color.DarkRed
                If iFaltasAcumuladas >= 3 Then btnFaltaCasa3.BackColor = Color.DarkRed
                If iFaltasAcumuladas >= 4 Then btnFaltaCasa4.BackColor = Color.DarkRed
                If iFaltasAcumuladas >= 5 Then btnFaltaCasa5.BackColor = Color.DarkRed
            Else

                btnFaltaVisitante1.BackColor = Color.Green
                btnFaltaVisitante2.BackColor = Color.Green
                btnFaltaVisitante3.BackColor = Color.Green
                btnFaltaVisitante4.BackColor = Color.Green
                btnFaltaVisitante5.BackColor = Color.Green

                If iFaltasAcumuladas >= 1 Then btnFaltaVisitante1.BackColor = Color.DarkRed
                If iFaltasAcumuladas >= 2 Then btnFaltaVisitante2.BackColor = Color.DarkRed
                If iFaltasAcumuladas >= 3 Then btnFaltaVisitante3.BackColor = Color.DarkRed
                If iFaltasAcumuladas >= 4 Then btnFaltaVisitante4.BackColor = Color.DarkRed
                If iFaltasAcumuladas >= 5 Then btnFaltaVisitante5.BackColor = Color.DarkRed
            End If

            'Acumuladas a partir de 6
            If iFaltasAcumuladas > 5 Then
                ' Shown on every call once the count passes 5, while the buttons stay at five red.
                MessageBox.Show("A equipe já cometeu mais de 5 faltas. Todas as faltas devem ser tiro livre direto.", "Falta", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            ' Same wrapping as in carregaAtleta, with the tag "PedidoTempo".
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - PedidoTempo - linha: " & Erl())))
        End Try
    End Sub
End Class
