''' <summary>
''' Records a time request for one team in the current game. The constructor takes the team, stage,
''' both scores, a preset time and the elapsed seconds, and splits the elapsed seconds into hours,
''' minutes and seconds. Load shows the team name; when a preset time is given, it fills the time
''' box and saves at once through the insert handler. Saving writes the request, looks up its key,
''' writes one linked row for each of the team's starting lineup entries, and then notifies the
''' parent form.
''' </summary>
Public Class frmPedidoTempoBasquete

    ''' <summary>
    ''' Team code, kept as a String even though it starts at 0. It is used both for the team lookup
    ''' and for filtering lineup entries.
    ''' </summary>
    Dim iCodTime As String = 0
    Dim PontoA As Integer
    Dim PontoB As Integer
    Dim iNumEtapa As Integer
    Dim frmIN As frmInputBasquete


    Public Sub New(ByRef frmInput As frmInputBasquete, ByVal iCodEquipe As Integer, ByVal iEtapa As Integer, ByVal PontosA As Integer, ByVal PontosB As Integer, ByVal itempo As Integer, ByVal tempocorrido As Integer)

        ' Esta chamada é exigida pelo Windows Form Designer.
        InitializeComponent()

        ' Adicione qualquer inicialização após a chamada InitializeComponent().
        iCodTime = iCodEquipe
        iNumEtapa = iEtapa
        PontoA = PontosA
        PontoB = PontosB
        ' Parent input form. Its pedidoEquipe is called after a save succeeds.
        frmIN = frmInput
        tempo = itempo
        ' Worked example: 3725 elapsed seconds gives segundos 5 and minutos 62, then horas 1 and
        ' minutos 2.
        segundos = tempocorrido Mod 60
        minutos = tempocorrido \ 60
        horas = minutos \ 60
        minutos = minutos Mod 60

    End Sub

    ''' <summary>
    ''' Preset time in seconds. Any non-zero value makes Load submit the request without user input.
    ''' </summary>
    Dim tempo As Integer = 0
    Dim horas As Integer = 0
    Dim minutos As Integer = 0
    Dim segundos As Integer = 0

    Private Sub frmPedidoTempo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim time As New GALRANIA.Dados.csTime()
            time.GetDetail(iCodTime)

            lblTime.Text = time.NOMTIME

            If tempo <> 0 Then
                Dim t As String = String.Empty
                Dim s As String = String.Empty
                ' The numeric results are converted implicitly to strings, so their Length can be
                ' checked for padding. For example, 125 gives t "2" and s "5", shown as "02:05".
                t = Math.Truncate(tempo / 60)
                s = tempo Mod 60
                txtTempo.Text = IIf(t.Length = 1, "0" & t, t) & ":" & IIf(s.Length = 1, "0" & s, s)
                txtTempo.Enabled = False
                ' Saves immediately. The DialogResult set inside the handler is what closes the
                ' form.
                btnInserir_Click(Nothing, Nothing)
            Else
                txtTempo.Enabled = True
            End If

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - frmInput_Load - linha: " & Erl())))
        End Try
    End Sub

    Private Sub btnInserir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInserir.Click
        Try

            If Mid(Me.txtTempo.Text, 3, 2) = String.Empty Then
                Me.txtTempo.Text = Mid(Me.txtTempo.Text, 1, 2) & ":00"
            End If

            ' Characters 3–4 are read as seconds. A value above 59 is rejected before anything is
            ' written.
            If CInt((Mid(Me.txtTempo.Text, 3, 2))) > 59 Then

                MsgBox("O tempo não é válido!")
                Exit Sub
            End If

            Dim titular As New GALRANIA.Dados.csTitularpedidotempo
            Dim escItem As New GALRANIA.Dados.csEscalacaojogo

            Dim NumPedido As New GALRANIA.Dados.csPedidotempo

            Dim jogo As New GALRANIA.Dados.csJogo()
            jogo.GetDetail(MGlobal.__Parametros.CodJogo)
            With NumPedido
                .LimpaVar()
                .CODTIME = iCodTime
                .CODJOGO = jogo.PKCODJOGO
                .NUMETAPA = iNumEtapa
                .QTDPLACAREQUIPEA = PontoA
                .QTDPLACAREQUIPEB = PontoB
                .DATCTRINCLUSAO = Date.Now
                .NOMCTRACESSO = MGlobal.__Parametros.NomAcesso()
                .NOMCTRPROCESSO = "PedidoTempo"
                ' Game time as today's date with hour 00, minutes from characters 1–2 and seconds
                ' from characters 3–4.
                .DATTEMPOJOGO = Format(Date.Today, "yyyy-MM-dd") & " 00:" & Mid(Me.txtTempo.Text, 1, 2) & ":" & Mid(Me.txtTempo.Text, 3, 2)
                ' Each part is padded to two digits, so 3725 seconds becomes "01:02:05" after the
                ' date.
                .DATTEMPOCORRIDO = Format(Date.Today, "yyyy-MM-dd") & " " & IIf(horas.ToString.Length = 1, "0" & horas.ToString, horas) & ":" & IIf(minutos.ToString.Length = 1, "0" & minutos.ToString, minutos) & ":" & IIf(segundos.ToString.Length = 1, "0" & segundos.ToString, segundos)
                .Submit()
            End With

            Dim iNumPedido As Integer

            Try
                ' Takes the highest request key for this game as the request just submitted. Any
                ' error in this block, including a failure in the XML generation, is ignored, so
                ' the lineup rows are still written.
                iNumPedido = (From PT In NumPedido.GetDetail("") Where PT.CODJOGO = jogo.PKCODJOGO Select PT.PKCODPEDIDOTEMPO).Max

                FuncoesPublicas.GerarXML(iNumPedido, "Tempo")
            Catch ex As Exception

            End Try

            ' Selects only this team's starters in this game, each paired with a constant process
            ' name.
            Dim titularLista = From EJ In escItem.GetDetail("")
                               Where EJ.CODJOGO = jogo.PKCODJOGO And EJ.CODTIME = iCodTime And EJ.INDTITULAR
                               Select EJ.PKCODESCALACAOJOGO, nom_ctr_processo = "pedidoTempo"


            For Each EJ In titularLista

                ' One titular object is reused for every row, and LimpaVar clears it before each
                ' Submit.
                With titular
                    .LimpaVar()
                    .CODPEDIDOTEMPO = iNumPedido
                    .CODESCALACAOJOGO = EJ.PKCODESCALACAOJOGO
                    .NOMCTRPROCESSO = EJ.nom_ctr_processo
                    .NOMCTRACESSO = MGlobal.__Parametros.NomAcesso
                    .DATCTRINCLUSAO = Date.Now
                    .Submit()
                End With
            Next
            ' The parent is notified before the dialog result is set.
            frmIN.pedidoEquipe(iCodTime)
            ' Closes the dialog also when called from Load, where Close() is ignored under Mono.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' These hover handlers show a hand cursor over the buttons and the panel, and restore the
    ''' default cursor when the pointer leaves.
    ''' </summary>
    Private Sub btnCancelar_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseEnter
        Cursor = Cursors.Hand
    End Sub

    Private Sub btnCancelar_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseLeave
        Cursor = Cursors.Default
    End Sub
    Private Sub panel1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panel1.MouseEnter
        Cursor = Cursors.Hand
    End Sub

    Private Sub panel1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panel1.MouseLeave
        Cursor = Cursors.Default
    End Sub

    Private Sub btnInserir_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInserir.MouseEnter
        Cursor = Cursors.Hand
    End Sub

    Private Sub btnInserir_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInserir.MouseLeave
        Cursor = Cursors.Default
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Closes without writing any record.
        Me.Close()
    End Sub

End Class
