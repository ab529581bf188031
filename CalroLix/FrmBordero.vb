' Loads the current game's borderô row into the text boxes and recomputes the gross total whenever
' a priced quantity or value changes. Saving reads every box through Numero and submits either the
' existing row or a new one for the game. After each save or signature dialog, the form reloads
' the row, so the Save, Validate and View buttons always follow the stored state. The Validate and
' View buttons stay disabled until a row exists, because both dialogs work on the saved borderô.
Imports GALRANIA.Dados
Imports GALRANIA.Tools

''' <summary>
''' Borderô (ticket office report) of the basketball game in __Parametros.CodJogo: creates or edits
''' its csBordero row, opens the signatures (frmValidarBordero) and the report (frmRelBordero).
''' Once the federation has signed it, the borderô can no longer be changed.
''' </summary>
Public Class FrmBordero

    Private Sub FrmBordero_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CarregarBordero()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - FrmBordero_Load - linha: " & Erl())))
        End Try
    End Sub

    Private Sub CarregarBordero()
        ' GetDetail(String.Empty) fetches every borderô, and the filter runs in memory; if several
        ' rows match the game, only the first is used.
        Dim lstBordero = (New csBordero).GetDetail(String.Empty).Where(Function(b) b.CODJOGO = __Parametros.CodJogo).ToList()
        If lstBordero.Count > 0 Then
            With lstBordero(0)
                ' Quantities go in as stored, while values are shown with two decimals in the
                ' current culture's format, so 12.5 shows as 12.50 with that culture's decimal
                ' mark.
                txtQtdCadeira.Text = .QTDCADEIRA : txtVlrCadeira.Text = .VLRCADEIRA.ToString("N2")
                txtQtdCadeiraMeia.Text = .QTDCADEIRAMEIA : txtVlrCadeiraMeia.Text = .VLRCADEIRAMEIA.ToString("N2")
                txtQtdArquibancada.Text = .QTDARQUIBANCADA : txtVlrArquibancada.Text = .VLRARQUIBANCADA.ToString("N2")
                txtQtdArquibancadaMeia.Text = .QTDARQUIBANCADAMEIA : txtVlrArquibancadaMeia.Text = .VLRARQUIBANCADAMEIA.ToString("N2")
                txtQtdVendaAntecipada.Text = .QTDVENDAANTECIPADA : txtVlrVendaAntecipada.Text = .VLRVENDAANTECIPADA.ToString("N2")
                txtQtdSocios.Text = .QTDSOCIOS : txtVlrSocios.Text = .VLRSOCIOS.ToString("N2")
                txtQtdOutros.Text = .QTDOUTROS : txtVlrOutros.Text = .VLROUTROS.ToString("N2")
                txtQtdConvidados.Text = .QTDCONVIDADOS
                txtQtdCredenciados.Text = .QTDCREDENCIADOS
                txtQtdImprensa.Text = .QTDIMPRENSA
                ' Save stays enabled only while CODOFICIAL is 0; when no row exists, this line is
                ' skipped and the button keeps its previous state.
                btnSalvar.Enabled = (.CODOFICIAL = 0)
            End With
        End If
        ' Validate and View both need a saved row, so a game without a borderô disables them.
        btnValidar.Enabled = lstBordero.Count > 0
        btnVisualizar.Enabled = lstBordero.Count > 0
        ' TextChanged fires only when a box's text actually changes, so this call keeps the total
        ' correct even when nothing was loaded.
        CalculaTotal()
    End Sub

    ''' <summary>A blank box counts as 0; anything else must be a number of the current culture, not negative.</summary>
    Private Function Numero(ByVal txt As TextBox) As Decimal
        Dim dValor As Decimal = 0
        ' TryParse uses the current culture, so "1.234,50" and "1,234.50" are read differently
        ' depending on the machine; both "abc" and "-3" throw here.
        If txt.Text.Trim <> String.Empty AndAlso (Not Decimal.TryParse(txt.Text.Trim, dValor) OrElse dValor < 0) Then
            Throw New FormatException("Valor inválido: " & txt.Text)
        End If
        Return dValor
    End Function

    ''' <summary>
    ''' Sums quantity times value for the seven priced categories; guests, accredited and press are
    ''' not priced, so they never enter the total. Example: 100 chairs at 20.00 plus 50 half-price
    ''' chairs at 10.00 gives 2,500.00.
    ''' </summary>
    Private Function CalculaTotal() As Decimal
        Dim dTotal As Decimal = 0
        Try
            dTotal = Numero(txtQtdCadeira) * Numero(txtVlrCadeira) + Numero(txtQtdCadeiraMeia) * Numero(txtVlrCadeiraMeia) + _
                     Numero(txtQtdArquibancada) * Numero(txtVlrArquibancada) + Numero(txtQtdArquibancadaMeia) * Numero(txtVlrArquibancadaMeia) + _
                     Numero(txtQtdVendaAntecipada) * Numero(txtVlrVendaAntecipada) + Numero(txtQtdSocios) * Numero(txtVlrSocios) + _
                     Numero(txtQtdOutros) * Numero(txtVlrOutros)
            txtVlrTotalBruto.Text = dTotal.ToString("N2")
        Catch ex As FormatException
            ' An invalid box blanks the total instead of raising an error mid-typing, and the
            ' function then returns 0 because the assignment above never completed.
            txtVlrTotalBruto.Text = String.Empty
        End Try
        Return dTotal
    End Function

    Private Sub txtValores_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQtdCadeira.TextChanged, txtVlrCadeira.TextChanged, _
        txtQtdCadeiraMeia.TextChanged, txtVlrCadeiraMeia.TextChanged, txtQtdArquibancada.TextChanged, txtVlrArquibancada.TextChanged, _
        txtQtdArquibancadaMeia.TextChanged, txtVlrArquibancadaMeia.TextChanged, txtQtdVendaAntecipada.TextChanged, txtVlrVendaAntecipada.TextChanged, _
        txtQtdSocios.TextChanged, txtVlrSocios.TextChanged, txtQtdOutros.TextChanged, txtVlrOutros.TextChanged
        CalculaTotal()
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        Try
            Dim objBordero As New csBordero
            ' The row is looked up again at save time, so a second save on the same game updates
            ' the row made by the first save instead of adding another.
            Dim lstBordero = objBordero.GetDetail(String.Empty).Where(Function(b) b.CODJOGO = __Parametros.CodJogo).ToList()
            If lstBordero.Count > 0 Then
                ' Loads the existing row by its key into objBordero before its fields are
                ' overwritten, so Submit acts on that row.
                objBordero.GetDetail(lstBordero(0).PKCODBORDERO)
            Else
                ' The game and inclusion date are set only for a new row, so edits keep the first
                ' inclusion date.
                objBordero.LimpaVar()
                objBordero.CODJOGO = __Parametros.CodJogo
                objBordero.DATCTRINCLUSAO = Date.Now
            End If

            With objBordero
                ' Any invalid box throws FormatException here, before Submit, so nothing is
                ' written; the handler below shows only the message.
                .QTDCADEIRA = Numero(txtQtdCadeira) : .VLRCADEIRA = Numero(txtVlrCadeira)
                .QTDCADEIRAMEIA = Numero(txtQtdCadeiraMeia) : .VLRCADEIRAMEIA = Numero(txtVlrCadeiraMeia)
                .QTDARQUIBANCADA = Numero(txtQtdArquibancada) : .VLRARQUIBANCADA = Numero(txtVlrArquibancada)
                .QTDARQUIBANCADAMEIA = Numero(txtQtdArquibancadaMeia) : .VLRARQUIBANCADAMEIA = Numero(txtVlrArquibancadaMeia)
                .QTDVENDAANTECIPADA = Numero(txtQtdVendaAntecipada) : .VLRVENDAANTECIPADA = Numero(txtVlrVendaAntecipada)
                .QTDSOCIOS = Numero(txtQtdSocios) : .VLRSOCIOS = Numero(txtVlrSocios)
                .QTDOUTROS = Numero(txtQtdOutros) : .VLROUTROS = Numero(txtVlrOutros)
                ' All fourteen priced boxes have already passed Numero above, so CalculaTotal
                ' cannot reach its blank-total path here and returns the real sum.
                .VLRTOTALBRUTO = CalculaTotal()
                .QTDCONVIDADOS = Numero(txtQtdConvidados)
                .QTDCREDENCIADOS = Numero(txtQtdCredenciados)
                .QTDIMPRENSA = Numero(txtQtdImprensa)
                .NOMCTRACESSO = __Parametros.NomAcesso
                .NOMCTRPROCESSO = "FrmBordero"
                .Submit()
            End With

            MessageBox.Show("Borderô salvo.", "Borderô", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Reloading enables Validate and View after the first save and re-evaluates Save from
            ' the stored CODOFICIAL.
            CarregarBordero()
        Catch ex As FormatException
            MessageBox.Show(ex.Message, "Borderô", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnSalvar_Click - linha: " & Erl())))
        End Try
    End Sub

    Private Sub btnValidar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidar.Click
        Try
            Dim frm As New frmValidarBordero
            frm.ShowDialog()
            ' Reloads after the signature dialog closes, so any CODOFICIAL it stored immediately
            ' disables Save.
            CarregarBordero()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnValidar_Click - linha: " & Erl())))
        End Try
    End Sub

    Private Sub btnVisualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisualizar.Click
        Try
            Dim frm As New frmRelBordero
            frm.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnVisualizar_Click - linha: " & Erl())))
        End Try
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
