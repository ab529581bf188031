' Shows the starting players of the team opposing the one in the foul context so the user can
' choose who takes the conversion shots, then records them through frmPontoConvertido. The
' constructor only stores the foul context. Load works out the opposing team and fills the grid
' with its starters. Prosseguir passes the chosen athlete's code to frmPontoConvertido, along with
' the stored shot count, stage, time left and elapsed time. This form closes only when that dialog
' reports saved shots.
Imports GALRANIA.Dados
Imports GALRANIA.Tools

Public Class frmAtletaConversao

    Private iCodAtletaFalta As Integer
    Private iCodTimeFalta As Integer
    Private iQtdArremessoConversao As Integer

    Private iNumEtapa As Integer
    Private iTimeLeft As Integer
    Private iTempoCorrido As Integer

#Region "CLASSES"
#End Region

#Region "FUNÇÕES/SUB's"
    ''' <summary>
    ''' Only stores values here; nothing is queried until Load, and the last four are forwarded
    ''' unchanged to frmPontoConvertido.
    ''' </summary>
    Public Sub New(ByVal CodAtletaFalta As Integer, ByVal CodTimeFalta As Integer, ByVal QtdArremessoConversao As Integer, numEtapa As Integer, timeLeft As Integer, tempoCorrido As Integer)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        iCodAtletaFalta = CodAtletaFalta
        iCodTimeFalta = CodTimeFalta
        iQtdArremessoConversao = QtdArremessoConversao

        iNumEtapa = numEtapa
        iTimeLeft = timeLeft
        iTempoCorrido = tempoCorrido
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub frmFaltasAtletas_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.Escape Then
            btnSair.PerformClick()
        End If
    End Sub

    Private Sub frmFaltasAtletas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim csEJ As New csEscalacaojogo
            Dim csATL As New csAtleta
            Dim csTIM As New csTime
            Dim csJOG As New csJogo
            Dim csACJ As New csAcaojogo
            Dim csFUN As New csFundamento
            Dim Equipeoposta As Integer = 0

            ' A nonzero team code decides the opponent directly: any value other than CodEquipeA,
            ' including CodEquipeB, maps to CodEquipeA. For example, with CodEquipeA=3 and
            ' CodEquipeB=7, a team code of 3 gives 7.
            If iCodTimeFalta <> 0 Then
                If iCodTimeFalta = __Parametros.CodEquipeA Then
                    Equipeoposta = __Parametros.CodEquipeB
                Else
                    Equipeoposta = __Parametros.CodEquipeA
                End If
            Else
                ' With no team code, the team comes from the current game's lineup row for
                ' iCodAtletaFalta. Reloading csEJ by that row's key fills CODTIME for the
                ' comparison below.
                Dim lstEJ As List(Of csEscalacaojogoFields)
                lstEJ = csEJ.GetDetail("cod_jogo = " & __Parametros.CodJogo & " and cod_atleta = " & iCodAtletaFalta)
                If lstEJ.Count > 0 Then
                    csEJ.GetDetail(lstEJ.Item(0).PKCODESCALACAOJOGO)
                End If

                If csEJ.CODTIME = __Parametros.CodEquipeA Then
                    Equipeoposta = __Parametros.CodEquipeB
                Else
                    Equipeoposta = __Parametros.CodEquipeA
                End If
            End If

            csTIM.GetDetail(Equipeoposta)
            lblEquipe.Text = csTIM.NOMTIME

            Dim dtgAtletas = New DataTable
            With dtgAtletas.Columns
                .Add("nome", Type.GetType("System.String"))
                .Add("numero", Type.GetType("System.Int32"))
                .Add("cod_atleta", Type.GetType("System.Int32"))
            End With
            ' The empty filter loads every lineup and athlete row, and the join below narrows them
            ' in memory.
            Dim lstEscalacaojogoA = csEJ.GetDetail("")
            Dim lstAtleta = csATL.GetDetail("")

            'Cria uma lista com dados basicos da escalacao da equipe adversaria
            Dim dadosAtletas = (From EJ In lstEscalacaojogoA Join ATL In lstAtleta On EJ.CODATLETA Equals ATL.PKCODATLETA
                               Where EJ.CODTIME = csTIM.PKCODTIME And EJ.CODJOGO = __Parametros.CodJogo And EJ.INDTITULAR
                               Select nome = ATL.NOMATLETA, numero = EJ.NUMCAMISA, cod_atleta = ATL.PKCODATLETA).OrderBy(Function(b) b.numero)

            For Each d In dadosAtletas
                Dim row As DataRow
                row = dtgAtletas.NewRow
                row.Item("cod_atleta") = d.cod_atleta
                row.Item("nome") = d.nome
                row.Item("numero") = d.numero
                dtgAtletas.Rows.Add(row)
            Next
            dgvEquipe.DataSource = dtgAtletas
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - " & "frmFaltasAtletas_Load" & " - " & "linha: " & Erl)))
        End Try
    End Sub

    Private Sub btnSair_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.MouseEnter
        Cursor = Cursors.Hand
    End Sub

    Private Sub btnSair_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.MouseLeave
        Cursor = Cursors.Default
    End Sub
#End Region

    Private Sub btnProsseguir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProsseguir.Click
        Try
            ' If no grid row is selected, SelectedRows(0) throws, and the Catch reports it instead
            ' of opening the next form.
            Dim iCodAtletaFaltaVal As String = CType(dgvEquipe.SelectedRows(0).DataBoundItem, DataRowView)("COD_ATLETA").ToString
            ' The string is compared with 0 through VB's implicit conversion, so an athlete code
            ' of 0 stops here with the prompt.
            If iCodAtletaFaltaVal = 0 Then
                MessageBox.Show("Selecione o atleta que cobrará a falta.")
                Exit Sub
            End If
            Dim frmPtosConv As New frmPontoConvertido(CInt(iCodAtletaFaltaVal), iQtdArremessoConversao, iNumEtapa, iTimeLeft, iTempoCorrido)
            frmPtosConv.ShowDialog()

            ' When IndArremesso is false, this form stays open so another athlete can be chosen.
            ' The dialog is disposed in either case.
            If frmPtosConv.IndArremesso Then
                MessageBox.Show("Arremesso(s) salvo(s) com sucesso!")
                Me.Close()
            End If
            frmPtosConv.Dispose()

        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - " & "btnProsseguir_Click" & " - " & "linha: " & Erl)))
        End Try
    End Sub
End Class
