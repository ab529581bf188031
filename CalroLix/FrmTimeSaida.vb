' Lets the user pick which of the current game's two teams is stored as the game's CODTIMESAIDA,
' then hands control back to the parent form. The form that creates it passes itself to the
' constructor. On load, the combo box is filled only with teams whose codes match the shared
' __Parametros.CodEquipeA or CodEquipeB. On click, the game identified by __Parametros.CodJogo is
' loaded, updated with the selected team code and submitted.
Imports GALRANIA.Dados

Public Class FrmTimeSaida

    Private frmPai As CalroLix.frmInputFutsal

    Private Sub btnInserir_Click(sender As System.Object, e As System.EventArgs) Handles btnInserir.Click

        Try
            ' SelectedValue is Nothing when load found no matching teams and left the combo
            ' unbound; then nothing is saved.
            If Not IsNothing(Me.cmbTime.SelectedValue) Then
10:             Dim objJogo As New csJogo
                With objJogo
                    ' The existing game record is loaded first, so Submit writes it back with only
                    ' the team field changed.
                    .GetDetail(__Parametros.CodJogo)
                    .CODTIMESAIDA = CInt(Me.cmbTime.SelectedValue)
                    .Submit()
                End With

                ' This runs only after Submit returns without throwing.
                frmPai.IniciaJogo(Me)
            Else
                MessageBox.Show("Time inválido", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - btnInserir_Click - linha: " & Erl())))
        End Try
    End Sub

    Private Sub btnInserir_MouseEnter(sender As Object, e As System.EventArgs) Handles btnInserir.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnInserir_MouseLeave(sender As Object, e As System.EventArgs) Handles btnInserir.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub FrmBordero_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            'carrega equipes
            Dim objTime As New csTime
            Dim dtb As New DataTable
            ' Keeps only teams matching either shared team code, projecting code and name.
            Dim lstTimes = objTime.GetDetail(String.Empty).Where(Function(TI) TI.PKCODTIME = __Parametros.CodEquipeA Or TI.PKCODTIME = __Parametros.CodEquipeB).Select(Function(TI) New With {TI.PKCODTIME, TI.NOMTIME})

            If lstTimes.Count > 0 Then

                dtb.Columns.Add("cod", Type.GetType("System.Int32"))
                dtb.Columns.Add("nome", Type.GetType("System.String"))
                Dim drw As DataRow
                For Each Item In lstTimes

                    drw = dtb.NewRow

                    drw("cod") = Item.PKCODTIME
                    drw("nome") = Item.NOMTIME

                    dtb.Rows.Add(drw)
                Next
                ' With ValueMember set to "cod", SelectedValue becomes the Int32 code that
                ' btnInserir_Click saves.
                cmbTime.DataSource = dtb
                cmbTime.DisplayMember = "nome"
                cmbTime.ValueMember = "cod"

            End If

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - FrmBordero_Load - linha: " & Erl())))
        End Try
    End Sub


    ''' <summary>
    ''' frm must not be Nothing, because btnInserir_Click calls IniciaJogo on it.
    ''' </summary>
    Public Sub New(ByRef frm As frmInputFutsal)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        frmPai = frm

    End Sub

End Class
