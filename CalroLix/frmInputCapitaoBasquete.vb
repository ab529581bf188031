' Small dialog tied to a frmInputBasquete that offers two actions for one team: change its captain
' through frmAlteracaoCapitao, or record a two-point basket for the team's current captain via the
' parent form's RegistrarCesta. Team name and code come in through the constructor and are kept in
' fields for both buttons. Either action closes the dialog afterwards.
Imports GALRANIA.Dados

Public Class frmInputCapitaoBasquete

    Private sNom_Equipe As String = String.Empty
    ''' <summary>
    ''' Holds the team code passed to the constructor; it is converted back to Integer for
    ''' frmAlteracaoCapitao and compared with CODTIME in the captain query.
    ''' </summary>
    Private iCodTime As String = 0


    Private frmIN As frmInputBasquete

    Public Sub New(ByVal sNom_EquipeInput As String, ByVal iCodEquipe As Int32, ByRef frmInput As frmInputBasquete, _
                   Optional ByRef obrigatorio As Boolean = False)
        MyBase.New()
        InitializeComponent()

        sNom_Equipe = sNom_EquipeInput
        iCodTime = iCodEquipe
        frmIN = frmInput

    End Sub

    Private Sub btnNovoCapitao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovoCapitao.Click

        ' Shown modally. Using disposes the captain dialog once it closes, and this form then
        ' closes whatever the outcome.
        Using frm As New frmAlteracaoCapitao(sNom_Equipe, CType(iCodTime, Integer), frmIN)
            frm.ShowDialog()

        End Using

        Me.Close()

    End Sub

    Private Sub btnPonto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPonto.Click

        Try
            Try
                Dim oEscalacaojogo As New csEscalacaojogo
                Dim ojogo As New csJogo
                ojogo.GetDetail(CalroLix.MGlobal.__Parametros.CodJogo)

                ' Collects athlete codes of lineup rows flagged as captain for this team. If
                ' several match, only the first gets the points; if none match, nothing is
                ' recorded.
                Dim qArrEscalacaojogo = (From EJ In oEscalacaojogo.GetDetail(String.Empty)
                                         Where EJ.INDCAPITAO And EJ.CODTIME = iCodTime
                    Select EJ.CODATLETA)

                If qArrEscalacaojogo.Count > 0 Then

                    ' Two points go to this team's captain; the sequence is left for RegistrarCesta
                    ' to number.
                    frmIN.RegistrarCesta(2, qArrEscalacaojogo(0),
                              0, 0, "", "")

                End If

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try


        Finally
            ' Runs after success, after an error message, or when no captain was found.
            Me.Close()
        End Try


    End Sub

    Private Sub btnPonto_MouseEnter(sender As Object, e As System.EventArgs) Handles btnPonto.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnNovoCapitao_MouseEnter(sender As Object, e As System.EventArgs) Handles btnNovoCapitao.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnNovoCapitao_MouseLeave(sender As Object, e As System.EventArgs) Handles btnNovoCapitao.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnPonto_MouseLeave(sender As Object, e As System.EventArgs) Handles btnPonto.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

End Class
