' Takes a name and an optional registration number, saves them as an active professional of the
' team's affiliate, and closes. Closing by any route makes the pre-match screen reload its member
' lists. The team is read twice: once on load for the caption, and once on save for its affiliate
' code.
Imports System.Windows.Forms
Imports GALRANIA.Dados

''' <summary>
''' Registers a new professional for team iCodTime; frmIN is the pre-match screen whose staff lists
''' are reloaded afterwards.
''' </summary>
Public Class frmAdicionaProfissional
    Dim iCodTime As Integer = 0
    Dim frmIN As frmPreSumula
    ''' <summary>
    ''' frmInput is stored in a frmPreSumula field, so the form passed in must be a frmPreSumula or
    ''' the assignment fails at run time.
    ''' </summary>
    Public Sub New(iCodEquipe As Integer, ByRef frmInput As Form)

        ' This call is required by the designer.
        InitializeComponent()
        iCodTime = iCodEquipe
        frmIN = frmInput
    End Sub
    ''' <summary>
    ''' Runs after a save and after a cancel alike, so the pre-match lists are refreshed even when
    ''' nothing was added.
    ''' </summary>
    Private Sub frmAdicionaProfissional_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        frmIN.CarregarMembros()
    End Sub
    Private Sub frmAdicionaProfissional_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim oTime As New csTime
            oTime.GetDetail(iCodTime)
            ' IIf evaluates both names. The trade name is shown unless it is empty, in which case
            ' the team name is used.
            lblEquipe.Text = IIf(oTime.NOMFANTASIA <> "", oTime.NOMFANTASIA, oTime.NOMTIME)
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - frmAdicionaProfissional_Load - linha: " & Erl())))
        End Try
    End Sub
    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        Try
            ' Only the name is required. An empty registration number is saved as it is.
            If txtNome.Text.Trim = String.Empty Then
                MessageBox.Show("Preencha todas as informações.", "Erro!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim oProf As New csProfissionalfiliado, oTime As New csTime, oSec As New GALRANIA.Security
            oTime.GetDetail(iCodTime)

            ' INDREVALIDACAO lets CarregarMembros list the professional; NOMCTRPROCESSO marks the row
            ' for the export.
            With oProf
                .LimpaVar()
                .CODFILIADO = oTime.CODFILIADO
                .NOMPROFISSIONALFILIADO = txtNome.Text.Trim.ToUpper
                .NUMREGISTROPROFISSIONAL = txtRegistro.Text.Trim
                .INDATIVO = True
                .INDREVALIDACAO = True
                .DATCTRINCLUSAO = System.DateTime.Now
                .NOMCTRACESSO = __Parametros.NomAcesso
                .NOMCTRPROCESSO = oSec.EncryptString("cadastrar")
                .Submit()
            End With

            Me.Close()
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - btnSalvar_Click - linha: " & Erl())))
        End Try
    End Sub
End Class
