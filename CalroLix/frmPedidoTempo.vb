' Records a team's timeout request for the current game. The constructor stores the team, stage,
' both scores and the clock values. On load the form shows the team name and, when a clock value
' was passed in, fills the time field and submits at once. Submitting first runs VerificaPedido's
' limits, then saves a csPedidotempo record, exports XML for the newest record and sets
' DialogResult so the calling form can read the outcome.
Imports GALRANIA
Imports GALRANIA.Dados
Imports CB.Tools.Objetos
Imports GALRANIA.Tools

Public Class frmPedidoTempo
    ''' <summary>
    ''' Declared as text but filled from the constructor's Integer, then compared with PKCODTIME and
    ''' CODTIME in the queries.
    ''' </summary>
    Private iCodTime As String = 0 'codigo do time selecionado
    Private PontoA, PontoB As Integer 'total de pontos do time A e B
    Private iNumEtapa As Integer 'Numero da etapa
    Private frmIN As frmInputHdb 'variavel de formulario de entrada de dados
    ''' <summary>
    ''' Clock in seconds; when it differs from TempoTotal, Load submits the request without user
    ''' input.
    ''' </summary>
    Private Tempo As Integer = 0
    Private TempoTotal As Integer = 0
    Sub New(ByRef frmInput As frmInputHdb, ByVal iCodEquipe As Integer, ByVal iEtapa As Integer, ByVal PontosA As Integer, ByVal PontosB As Integer, ByVal iTempo As Integer, ByVal iTempoTotal As Integer)
        InitializeComponent()
        iCodTime = iCodEquipe
        iNumEtapa = iEtapa
        PontoA = PontosA
        PontoB = PontosB
        frmIN = frmInput
        Tempo = iTempo
        TempoTotal = iTempoTotal
    End Sub
    Private Sub frmPedidoTempo_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim csTie As New csTime
            Dim lst = From TI In csTie.GetDetail("") _
                      Where TI.PKCODTIME = iCodTime _
                      Select TI.PKCODTIME, TI.NOMTIME
            If lst.Count > 0 Then
                lblTime.Text = lst(0).NOMTIME
            End If
            If Tempo <> TempoTotal Then
                Dim Min As String = String.Empty
                Dim Seg As String = String.Empty

                ' Splits seconds into minutes and seconds, each padded to two digits, e.g. Tempo
                ' 125 gives Min "2" and Seg "5", shown as "02:05".
                Min = Math.Truncate(Tempo / 60)
                Seg = Tempo Mod 60
                txtTempo.Text = IIf(Min.Length = 1, "0" & Min, Min) & ":" & IIf(Seg.Length = 1, "0" & Seg, Seg)
                txtTempo.Enabled = False
                ' Runs the full check-and-save path directly, so the dialog can close itself from
                ' Load.
                btnInserir_Click(Nothing, Nothing)
            Else
                txtTempo.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - frmInput_Load - linha: " & Erl())))
        End Try
    End Sub
    Private Function VerificaPedido() As Boolean
        Try
            ' Only stages 1 and 2 accept timeouts; any higher stage is treated as extra time.
            If iNumEtapa > 2 Then
                MessageBox.Show("Não é permitido pedir tempo na prorrogação.", "Não permitido", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            Dim csPdT As New csPedidotempo
            Dim x As Integer = 0
            ' Counts this team's stored requests per stage, filtering the full record list in
            ' memory.
            Dim lst = From PT In csPdT.GetDetail(String.Empty) _
                    Where PT.CODTIME = iCodTime _
                    Group By PT.NUMETAPA _
                    Into iQuantidade = Count() _
                    Select iQuantidade, NUMETAPA

            ' x accumulates requests across all stages. With 2 in stage 1 and 1 in stage 2, x
            ' reaches 3 and the request is refused even though stage 2 holds only one.
            For Each item In lst
                x += item.iQuantidade
                If item.iQuantidade >= 2 And item.NUMETAPA = iNumEtapa Then
                    MessageBox.Show("Essa equipe já pediu 2 tempos nesta etapa.", "Não permitido", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If
            Next
            If x >= 3 Then
                MessageBox.Show("Essa equipe já pediu 3 tempos no jogo.", "Não permitido", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            Dim csCpt As New csCompeticao
            Dim csJgo As New csJogo
            ' Reads period length (seconds) and period count from the competition of the current
            ' game; lstTmp(0) throws if no row matches, and the Catch rethrows it.
            Dim lstTmp = From C In csCpt.GetDetail(String.Empty) _
                          Join J In csJgo.GetDetail(String.Empty) On C.PKCODCOMPETICAO Equals J.CODCOMPETICAO _
                          Where J.PKCODJOGO = __Parametros.CodJogo _
                          Select C.QTDTEMPOPERIODO, C.QTDPERIODOS
            ' Time text is read as two minute digits then two second digits. With a 600-second
            ' period and text "0630": 600 - 390 = 210, under 300, so in the last period the
            ' last-five-minutes rule applies.
            If lstTmp(0).QTDPERIODOS = iNumEtapa And (lstTmp(0).QTDTEMPOPERIODO - ((CDbl(Mid(txtTempo.Text, 1, 2)) * 60) + CDbl(Mid(txtTempo.Text, 3, 2)))) < 300 Then
                Dim DataBase As Date = CDate(Format(Date.Today, "yyyy-MM-dd"))
                Dim lstPT = From PT In csPdT.GetDetail(String.Empty) _
                            Where PT.CODTIME = iCodTime And PT.NUMETAPA > 1 And PT.DATTEMPOJOGO > DataBase.AddSeconds(lstTmp(0).QTDTEMPOPERIODO - 300) _
                            Select PT.PKCODPEDIDOTEMPO

                If lstPT.Count > 0 Then
                    MessageBox.Show("Só é possivel pedir um pedido de tempo nos ultimos 5 minutos da ultima etapa.", "Não permitido", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If
            End If


            Return True
        Catch ex As Exception
            ' Errors are wrapped and rethrown so the caller's handler shows them.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - VerificaPedido - linha: " & Erl())))
        End Try
    End Function
    Private Sub btnInserir_Click(sender As Object, e As EventArgs) Handles btnInserir.Click
        Try
            ' Setting DialogResult on a modal dialog closes it and reports the refusal to the
            ' caller.
            If Not VerificaPedido() Then
                Me.DialogResult = DialogResult.Cancel
                Exit Sub
            End If
            Dim csPdT As New csPedidotempo
            ' Seconds above 59 leave the dialog open with no DialogResult; this check runs after
            ' VerificaPedido.
            If CInt(Mid(txtTempo.Text, 3, 2)) > 59 Then 'validação de tempo inserido
                MsgBox("O tempo não é válido!")
                Exit Sub
            End If
            With csPdT
                ' Clears leftover field values before the new record is filled and submitted.
                .LimpaVar()
                .CODJOGO = __Parametros.CodJogo
                .CODTIME = iCodTime
                .NUMETAPA = iNumEtapa
                .QTDPLACAREQUIPEA = PontoA
                .QTDPLACAREQUIPEB = PontoB
                .DATCTRINCLUSAO = Date.Now
                .NOMCTRACESSO = __Parametros.NomAcesso
                .NOMCTRPROCESSO = "PedidoTempo"
                .DATTEMPOJOGO = CDate(Format(Date.Today, "yyyy-MM-dd") & " 00:" & Mid(txtTempo.Text, 1, 2) & ":" & Mid(txtTempo.Text, 3, 2))
                .Submit()
            End With
            Try
                csPdT.LimpaVar()
                ' Picks the highest key as the record just saved; lst(0) is the maximum only
                ' because the descending order carries through the grouping.
                Dim lst = From PT In csPdT.GetDetail(String.Empty) _
                            Order By PT.PKCODPEDIDOTEMPO Descending _
                            Group By PT.PKCODPEDIDOTEMPO _
                            Into Ultimo = Max(PT.PKCODPEDIDOTEMPO) _
                            Select New With {.Ultimo = Ultimo}
                ' Export errors are swallowed here so the success message and DialogResult still
                ' follow.
                FuncoesPublicas.GerarXML(lst(0).Ultimo, "Tempo")
            Catch ex As Exception

            End Try
            MessageBox.Show("Pedido de tempo inserido com sucesso!", "Pedido Tempo", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Closes the dialog also when called from Load, where Close() is ignored under Mono.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - VerificaPedido - linha: " & Erl())))
        End Try
    End Sub
    ''' <summary>
    ''' Hover handlers below switch to a hand cursor over clickable controls and restore it on
    ''' leave.
    ''' </summary>
    Private Sub btnCancelar_MouseEnter(sender As Object, e As EventArgs) Handles btnCancelar.MouseEnter
        Cursor = Cursors.Hand
    End Sub
    Private Sub btnCancelar_MouseLeave(sender As Object, e As EventArgs) Handles btnCancelar.MouseLeave
        Cursor = Cursors.Default
    End Sub
    Private Sub panel1_MouseEnter(sender As Object, e As EventArgs) Handles panel1.MouseEnter
        Cursor = Cursors.Hand
    End Sub
    Private Sub panel1_MouseLeave(sender As Object, e As EventArgs) Handles panel1.MouseLeave
        Cursor = Cursors.Default
    End Sub
    Private Sub btnInserir_MouseEnter(sender As Object, e As EventArgs) Handles btnInserir.MouseEnter
        Cursor = Cursors.Hand
    End Sub
    Private Sub btnInserir_MouseLeave(sender As Object, e As EventArgs) Handles btnInserir.MouseLeave
        Cursor = Cursors.Default
    End Sub
    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' Closing a modal dialog this way reports Cancel to the caller.
        Me.Close()
    End Sub
End Class
