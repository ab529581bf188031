' Lets the user choose a federation from a DataTable supplied by the caller and passes the chosen
' code back to the calling form. The constructor stores the table and the caller, Load binds the
' table to the combo box, and Save hands the selected value to the caller and closes the form.
' Errors in Load and Save are shown in message boxes instead of propagating.
Imports GALRANIA.Tools.Properties

Public Class frmFederacaoAcesso
    Private dtbFederacao As DataTable
    Private frm As Object

    Private Sub MontaListaFederacoes()
        Try
            Me.cmbFederacao.DataSource = Me.dtbFederacao
            Me.cmbFederacao.ValueMember = "cod_federacao"
            Me.cmbFederacao.DisplayMember = "nom_razao_social"
        Catch ex As Exception
            ' Rethrows with the inner exception's message when there is one, keeping the original
            ' exception as the inner exception.
            Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), ex)
        End Try
    End Sub

    ''' <summary>
    ''' The table must have cod_federacao and nom_razao_social columns for the combo binding. frmA
    ''' is typed Object, so its VerificaLoginFederacao method is only resolved at run time, when
    ''' Save is clicked.
    ''' </summary>
    Public Sub New(ByVal dtb As DataTable, ByVal frmA As Object)
        ' Chamada necessária para o designer.
        InitializeComponent()

        dtbFederacao = dtb
        frm = frmA
        ' Adicione qualquer inicialização depois da chamada InitializeComponent().

    End Sub

    Private Sub frmSubstituicao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Construção da combobox com a federação
        Try
            Call MontaListaFederacoes()

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - frmSubstituicao_Load - linha: " & Erl())), "Load", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        Try
            ' SelectedValue is the cod_federacao of the chosen row. If this call throws, Close is
            ' skipped and the form stays open behind the error message.
            frm.VerificaLoginFederacao(cmbFederacao.SelectedValue)

            Me.Close()

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnSalvar_Click - linha: " & Erl())), "Salvar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
