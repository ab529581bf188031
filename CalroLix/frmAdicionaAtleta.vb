' Registers a new athlete for one team from a dialog that is opened with a team code and a
' pre-match sheet form. On load it shows the team's display name. On save it reads the current
' game and its competition, then uses them with the team to fill in the athlete's affiliate and
' gender before submitting. Every close of the dialog makes the calling form reload its game
' through CarregarJogo.
Imports System.Windows.Forms
Imports GALRANIA.Dados
Imports GALRANIA
Imports System.Data.SqlClient


Public Class frmAdicionaAtleta
    ''' <summary>
    ''' Team code from the constructor, read both on load and on save.
    ''' </summary>
    Dim iCodTime As Integer = 0
    ''' <summary>
    ''' Assigned from the Form passed to the constructor, so the caller must really be a
    ''' frmPreSumula.
    ''' </summary>
    Dim frmIN As frmPreSumula
    Public Sub New(iCodEquipe As Integer, ByRef frmInput As Form)

        ' This call is required by the designer.
        InitializeComponent()
        iCodTime = iCodEquipe
        ' Add any initialization after the InitializeComponent() call.
        frmIN = frmInput
    End Sub
    Private Sub frmAdicionaProfissional_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Runs on every close, including the Me.Close that follows a successful save.
        frmIN.CarregarJogo()

    End Sub
    Private Sub frmAdicionaProfissional_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim oTime As New csTime

        oTime.GetDetail(iCodTime)

        ' Shows the trade name, falling back to the team name when the trade name is empty.
        lblEquipe.Text = IIf(oTime.NOMFANTASIA <> "", oTime.NOMFANTASIA, oTime.NOMTIME)

    End Sub
    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click

        Try
            If (txtNome.Text = String.Empty) Then
                MessageBox.Show("Preencha todas as informações.", "Erro!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' An invalid date shows the same message as a missing name.
            If Not isValidDate(txtData.Text) Then
                MessageBox.Show("Preencha todas as informações.", "Erro!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If


            Dim oComp As New csCompeticao, osAtl As New csAtleta, oJog As New csJogo, oTime As New csTime, oSec As New GALRANIA.Security

            ' The competition is reached through the game in __Parametros.CodJogo, not through the
            ' team.
            oJog.GetDetail(__Parametros.CodJogo)
            oComp.GetDetail(oJog.CODCOMPETICAO)
            oTime.GetDetail(iCodTime)


            With osAtl

                .LimpaVar()
                .CODFILIADO = oTime.CODFILIADO
                .NOMATLETA = txtNome.Text.Trim.ToUpper
                .INDATIVO = True
                .INDREVALIDACAO = True
                .INDAPROVADO = True
                ' The athlete's gender is taken from the competition.
                .INDMASCULINOFEMININO = oComp.INDMASCULINO

                If isValidDate(txtData.Text) Then .DATNASCIMENTO = CDate(txtData.Text)

                .DATCTRINCLUSAO = System.DateTime.Now
                .NOMCTRACESSO = oSec.EncryptString("cadastrar")
                .Submit()
            End With

            ' Closing raises FormClosing, which reloads the calling form.
            Me.Close()

        Catch ex As Exception
            ' The error is passed through TrataErro and rethrown, so the dialog stays open.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - btnSalvar_Click - linha: " & Erl())))
        End Try
    End Sub
    Private Sub btnSalvar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalvar.MouseEnter
        ' The hand cursor is shown only while the pointer is over a button, and MouseLeave
        ' restores the default.
        Me.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub
    Private Sub btnCancelar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseEnter
        Me.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub

    Private Sub btnCancelar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseLeave
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub btnSalvar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalvar.MouseLeave
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
End Class
