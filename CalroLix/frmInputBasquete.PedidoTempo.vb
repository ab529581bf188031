' Enforces per-period limits on pedido de tempo requests for the home and visiting teams and turns
' each team's counter red once its limit is reached. The team buttons go through
' RegistrarPedidoTempo, which refuses requests while Timer1 runs. It counts the team's stored
' csPedidotempo records for the current period, and up to period 4 also for the paired period,
' then opens frmPedidoTempoBasquete modally. pedidoEquipe instead keeps the count in the counter
' button text, reading the period from btnPeriodoAtual1. TrocarCorPedidoTempo recolors a counter
' from its text and, in period 4, from stored records. All three use the same base limits: 2 in
' periods 1 and 2, 3 in periods 3 and 4, and 1 otherwise.
Partial Public Class frmInputBasquete
    Inherits System.Windows.Forms.Form


#Region "Metodos"
    ''' <summary>
    ''' Increments the counter button text of the team matching cod_time, with the limit chosen from
    ''' btnPeriodoAtual1.Text. The text is compared and incremented as a number through late
    ''' binding, so a non-numeric counter raises an error that the Catch rewraps. Example: in P3
    ''' with the counter at 2, it becomes 3 and turns red. The next call finds 3, shows the
    ''' exhausted message and leaves the counter unchanged.
    ''' </summary>
    Public Sub pedidoEquipe(ByVal cod_time As Integer)
        Try
            If cod_time = CodTimeA Then
                Select Case btnPeriodoAtual1.Text
                    Case "P1"
                        ' The counter is colored red before the exhausted check, so it is already
                        ' red whenever the message appears.
                        If (btnQtdPedidoTempoCasa.Text = 2) Then btnQtdPedidoTempoCasa.ForeColor = Color.Red
                        If (btnQtdPedidoTempoCasa.Text = 2) Then
                            MsgBox("Pedidos de Tempo Esgotados!")
                            txtClick.Focus()
                            Exit Sub
                        End If
                        ' Only an exact match with the limit stops the increment, so a counter
                        ' already above the limit for the current period text is still
                        ' incremented.
                        btnQtdPedidoTempoCasa.Text += 1
                        ' Recolors right after the increment that reaches the limit, so the
                        ' counter is red before the next request is made.
                        If (btnQtdPedidoTempoCasa.Text = 2) Then btnQtdPedidoTempoCasa.ForeColor = Color.Red
                        ' Focus returns to txtClick on every path, including the exhausted one.
                        txtClick.Focus()
                    Case "P2"
                        If (btnQtdPedidoTempoCasa.Text = 2) Then btnQtdPedidoTempoCasa.ForeColor = Color.Red
                        If (btnQtdPedidoTempoCasa.Text = 2) Then
                            MsgBox("Pedidos de Tempo Esgotados!")
                            txtClick.Focus()
                            Exit Sub
                        End If
                        btnQtdPedidoTempoCasa.Text += 1
                        If (btnQtdPedidoTempoCasa.Text = 2) Then btnQtdPedidoTempoCasa.ForeColor = Color.Red
                        txtClick.Focus()
                    Case "P3"
                        If (btnQtdPedidoTempoCasa.Text = 3) Then btnQtdPedidoTempoCasa.ForeColor = Color.Red
                        If (btnQtdPedidoTempoCasa.Text = 3) Then
                            MsgBox("Pedidos de Tempo Esgotados!")
                            txtClick.Focus()
                            Exit Sub
                        End If
                        btnQtdPedidoTempoCasa.Text += 1
                        If (btnQtdPedidoTempoCasa.Text = 3) Then btnQtdPedidoTempoCasa.ForeColor = Color.Red
                        txtClick.Focus()
                    Case "P4"
                        If (btnQtdPedidoTempoCasa.Text = 3) Then btnQtdPedidoTempoCasa.ForeColor = Color.Red
                        If (btnQtdPedidoTempoCasa.Text = 3) Then
                            MsgBox("Pedidos de Tempo Esgotados!")
                            txtClick.Focus()
                            Exit Sub
                        End If
                        btnQtdPedidoTempoCasa.Text += 1
                        If (btnQtdPedidoTempoCasa.Text = 3) Then btnQtdPedidoTempoCasa.ForeColor = Color.Red
                        txtClick.Focus()
                    ' Any period text other than P1 to P4 allows a single request.
                    Case Else
                        If (btnQtdPedidoTempoCasa.Text = 1) Then btnQtdPedidoTempoCasa.ForeColor = Color.Red
                        If (btnQtdPedidoTempoCasa.Text = 1) Then
                            MsgBox("Pedidos de Tempo Esgotados!")
                            txtClick.Focus()
                            Exit Sub
                        End If
                        btnQtdPedidoTempoCasa.Text += 1
                        If (btnQtdPedidoTempoCasa.Text = 1) Then btnQtdPedidoTempoCasa.ForeColor = Color.Red
                        txtClick.Focus()
                End Select
            ElseIf cod_time = CodTimeB Then
                ' Same limits and steps as the home branch, applied to btnQtdPedidoTempoVisitante.
                Select Case btnPeriodoAtual1.Text
                    Case "P1"
                        If (btnQtdPedidoTempoVisitante.Text = 2) Then btnQtdPedidoTempoVisitante.ForeColor = Color.Red
                        If (btnQtdPedidoTempoVisitante.Text = 2) Then
                            MsgBox("Pedidos de Tempo Esgotados!")
                            txtClick.Focus()
                            Exit Sub
                        End If
                        btnQtdPedidoTempoVisitante.Text += 1
                        If (btnQtdPedidoTempoVisitante.Text = 2) Then btnQtdPedidoTempoVisitante.ForeColor = Color.Red
                        txtClick.Focus()
                    Case "P2"
                        If (btnQtdPedidoTempoVisitante.Text = 2) Then btnQtdPedidoTempoVisitante.ForeColor = Color.Red
                        If (btnQtdPedidoTempoVisitante.Text = 2) Then
                            MsgBox("Pedidos de Tempo Esgotados!")
                            txtClick.Focus()
                            Exit Sub
                        End If
                        btnQtdPedidoTempoVisitante.Text += 1
                        If (btnQtdPedidoTempoVisitante.Text = 2) Then btnQtdPedidoTempoVisitante.ForeColor = Color.Red
                        txtClick.Focus()
                    Case "P3"
                        If (btnQtdPedidoTempoVisitante.Text = 3) Then btnQtdPedidoTempoVisitante.ForeColor = Color.Red
                        If (btnQtdPedidoTempoVisitante.Text = 3) Then
                            MsgBox("Pedidos de Tempo Esgotados!")
                            txtClick.Focus()
                            Exit Sub
                        End If
                        btnQtdPedidoTempoVisitante.Text += 1
                        If (btnQtdPedidoTempoVisitante.Text = 3) Then btnQtdPedidoTempoVisitante.ForeColor = Color.Red
                        txtClick.Focus()
                    Case "P4"
                        If (btnQtdPedidoTempoVisitante.Text = 3) Then btnQtdPedidoTempoVisitante.ForeColor = Color.Red
                        If (btnQtdPedidoTempoVisitante.Text = 3) Then
                            MsgBox("Pedidos de Tempo Esgotados!")
                            txtClick.Focus()
                            Exit Sub
                        End If
                        btnQtdPedidoTempoVisitante.Text += 1
                        If (btnQtdPedidoTempoVisitante.Text = 3) Then btnQtdPedidoTempoVisitante.ForeColor = Color.Red
                        txtClick.Focus()
                    Case Else
                        If (btnQtdPedidoTempoVisitante.Text = 1) Then btnQtdPedidoTempoVisitante.ForeColor = Color.Red
                        If (btnQtdPedidoTempoVisitante.Text = 1) Then
                            MsgBox("Pedidos de Tempo Esgotados!")
                            txtClick.Focus()
                            Exit Sub
                        End If
                        btnQtdPedidoTempoVisitante.Text += 1
                        If (btnQtdPedidoTempoVisitante.Text = 1) Then btnQtdPedidoTempoVisitante.ForeColor = Color.Red
                        txtClick.Focus()
                End Select
            Else
                ' A cod_time matching neither team changes no counter and only moves focus.
                txtClick.Focus()
            End If
        Catch ex As Exception
            ' Only ex.Message, the method name and Erl() are passed to TrataErro, whose result is
            ' thrown as a new exception.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " pedidoEquipe - linha: " & Erl())))
        End Try
    End Sub
    ''' <summary>
    ''' Sets the ForeColor of one team's counter from its current text and the period number etapa,
    ''' without changing the count. Example: in etapa 2, text 1 gives white and text 2 gives red. In
    ''' etapa 4, text 2 falls through to the stored-record check.
    ''' </summary>
    Private Sub TrocarCorPedidoTempo(ByVal etapa As Integer, ByVal codigoTime As Integer)

        Try
            Dim quantidadePedidoTempoNoPeriodo As Integer

            ' These limits match the ones pedidoEquipe applies to the same periods.
            Select Case etapa
                Case 1, 2
                    quantidadePedidoTempoNoPeriodo = 2
                Case 3, 4
                    quantidadePedidoTempoNoPeriodo = 3
                Case Else
                    quantidadePedidoTempoNoPeriodo = 1
            End Select

            ' cor is assigned on every branch below before it is applied.
            Dim cor As Color


            ' This compares the counter of the team given by codigoTime.
            If If(codigoTime = CodTimeA, btnQtdPedidoTempoCasa, btnQtdPedidoTempoVisitante).Text >= quantidadePedidoTempoNoPeriodo Then
                cor = Color.Red
            ElseIf etapa <> 4 Then
                cor = Color.White

            Else
                ' Reached only in period 4 while below 3. Turns red once two records of this team
                ' exist for period 4, matching the lowered limit of 2 used when registering.
                Dim pedidoTempo As New GALRANIA.Dados.csPedidotempo
                ' The results of GetDetail(String.Empty) are filtered in the query by period and
                ' team. Unlike RegistrarPedidoTempo, period 3 records are not counted here.
                Dim lsPT = (From PT In pedidoTempo.GetDetail(String.Empty) Where PT.NUMETAPA = etapa And PT.CODTIME = codigoTime Select PT.PKCODPEDIDOTEMPO).Count
                If lsPT >= 2 Then
                    cor = Color.Red
                Else
                    cor = Color.White
                End If
            End If

            ' A codigoTime matching neither team leaves both counters unchanged, even though the
            ' comparison above read the visitor counter for it.
            If codigoTime = CodTimeA Then
                btnQtdPedidoTempoCasa.ForeColor = cor
            ElseIf codigoTime = CodTimeB Then
                btnQtdPedidoTempoVisitante.ForeColor = cor
            End If

        Catch ex As Exception
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " TrocarCorPedidoTempo - linha: " & Erl())))
        End Try

    End Sub

    ''' <summary>
    ''' Checks a new request for team codigoTime against the records already stored. If the request
    ''' is accepted, it opens frmPedidoTempoBasquete with the current score, period and clock
    ''' values. Every refusal exits before the dialog opens.
    ''' </summary>
    Private Sub RegistrarPedidoTempo(ByVal codigoTime As Integer)
        ' Focus is moved first, so it returns to txtClick whatever the outcome.
        txtClick.Focus()

        ' Requests are only accepted while Timer1 is stopped.
        If Timer1.Enabled = True Then
            MessageBox.Show("O cronometro está rodando. Por favor, pare-o e execute a ação novamente", "Tempo rodando", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim pedidoTempo As New GALRANIA.Dados.csPedidotempo

        Dim ignorarVerificacao As Boolean = iNumEtapa >= 5

        Dim quantidadePedidoTempoNoPeriodo As Integer

        ' The limit comes from iNumEtapa, the stored period number, not from the button text that
        ' pedidoEquipe reads.
        Select Case iNumEtapa
            Case 1, 2
                quantidadePedidoTempoNoPeriodo = 2
            Case 3
                quantidadePedidoTempoNoPeriodo = 3
            Case 4
                ' Period 4 with timeLeft at or below 120 asks for confirmation and lowers the
                ' limit to 2. Answering No exits before anything is counted. Example: one record
                ' in period 3 and one in period 4 give a count of 2, refused here but allowed with
                ' more time left, where the limit is 3.
                If timeLeft <= 120 Then
                    If MessageBox.Show("Deseja realmente registrar um pedido de tempo pedido?", "Atenção!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
                    quantidadePedidoTempoNoPeriodo = 2
                Else
                    quantidadePedidoTempoNoPeriodo = 3
                End If
            Case Else
                quantidadePedidoTempoNoPeriodo = 1
        End Select

        Dim listaPeriodos = New List(Of Integer)

        ' The current period is always counted. Example: period 3 adds period 4, and period 4 adds
        ' period 3.
        listaPeriodos.Add(iNumEtapa)
        ' Up to period 4, the other period of the same half also counts against the current limit.
        ' From period 5 on, only the current period counts.
        If Not ignorarVerificacao Then listaPeriodos.Add(If(iNumEtapa Mod 2 = 0, iNumEtapa - 1, iNumEtapa + 1))

        ' Counts this team's pedido de tempo records for the listed periods. Example: in period
        ' 2, with one record in period 1 and one in period 2, lsPT = 2, which meets the limit
        ' of 2, so the request is refused.
        Dim lsPT = (From PT In pedidoTempo.GetDetail(String.Empty) Where listaPeriodos.Contains(PT.NUMETAPA) And PT.CODTIME = codigoTime Select PT.PKCODPEDIDOTEMPO).Count

        ' Reaching the limit, not only passing it, refuses the request.
        If lsPT >= quantidadePedidoTempoNoPeriodo Then
            MsgBox("Pedidos de tempo esgotados!")
            Exit Sub
        End If

        ' With usarCronometro set, the team is loaded for its name and timeLeft is passed on.
        ' Otherwise 0 is passed in its place and no message follows.
        If usarCronometro Then
            Dim time As New GALRANIA.Dados.csTime
            time.GetDetail(codigoTime)
            Using fPedidoTempo = New frmPedidoTempoBasquete(Me, codigoTime, iNumEtapa, btnPontosEquipeA.Text, btnPontosEquipeB.Text, timeLeft, tempoCorrido)
                fPedidoTempo.ShowDialog()
                ' This message appears after the dialog closes, whatever happened inside it.
                MessageBox.Show("Tempo concedido para a equipe" & time.NOMTIME & ". ATENÇÃO PARA POSSÍVEIS SUBSTITUIÇÕES NO PEDIDO DE TEMPO.", "Tempo concedido", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Using
        Else
            Using fPedidoTempo = New frmPedidoTempoBasquete(Me, codigoTime, iNumEtapa, btnPontosEquipeA.Text, btnPontosEquipeB.Text, 0, tempoCorrido)
                fPedidoTempo.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Both team buttons route to the same registration and differ only in the team code passed.
    ''' </summary>
    Private Sub btnTotalPedidoTempoEquipeA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTotalPedidoTempoEquipeA.Click
        RegistrarPedidoTempo(CodTimeA)
    End Sub

    Private Sub btnTotalPedidoTempoEquipeB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTotalPedidoTempoEquipeB.Click
        RegistrarPedidoTempo(CodTimeB)
    End Sub

    ''' <summary>
    ''' Opens the report form without waiting on it, and only while Timer1 is stopped. Each click
    ''' creates a new instance.
    ''' </summary>
    Private Sub btnVisualizarSumula_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisualizarSumula.Click

        If Timer1.Enabled = True Then
            MessageBox.Show("O cronometro está rodando. Por favor, pare-o e execute a ação novamente", "Tempo rodando", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtClick.Focus()
            Exit Sub
        End If

        Dim relatorio As New frmRelSumulaBasquete
        relatorio.Show()
    End Sub

#End Region

End Class
