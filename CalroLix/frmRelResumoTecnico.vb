''' <summary>
''' Fills the report's binding sources with basketball game data: the header, the period scores, and
''' the athletes, bench members and timeouts for both teams. It then finds the RDLC file relative to
''' the running executable and shows it in print layout at 50% zoom. The binding sources and report
''' path must be set before RefreshReport renders the report. The viewer is disposed when the form
''' closes.
''' </summary>
Public Class frmRelResumoTecnico
    Private Sub frmRelResumoTecnico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.JogoCampeonatoBindingSource.DataSource = MRelatoriosBasquete.montarCabecalhoJogo(80.277165354, 79.68)
        ' The same builders are called with "A" for the home-team sources and "B" for the visitor
        ' sources.
        Me.JogadorCasaBindingSource.DataSource = MRelatoriosBasquete.montarAtletasEquipeBasquete("A")
        Me.JogadorVisitanteBindingSource.DataSource = MRelatoriosBasquete.montarAtletasEquipeBasquete("B")
        Me.ComponenteBancoCasaBindingSource.DataSource = MRelatoriosBasquete.montarComponenteBancoBasquete("A")
        Me.ComponenteBancoVisitanteBindingSource.DataSource = MRelatoriosBasquete.montarComponenteBancoBasquete("B")
        Me.PontuacaoPorPeriodoBindingSource.DataSource = MRelatoriosBasquete.montarPontuacaoPeriodo()
        Me.PedidoTempoCasaBindingSource.DataSource = MRelatoriosBasquete.montarPedidoTempo("A")
        Me.PedidoTempoVisitanteBindingSource.DataSource = MRelatoriosBasquete.montarPedidoTempo("B")

        Dim caminho As String

        ' When running from a build folder such as C:\proj\bin\Debug\, the replacement gives
        ' C:\proj\RelResumoTecnico.rdlc, the project folder. Otherwise the file is expected beside
        ' the executable.
        If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
            caminho = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\RelResumoTecnico.rdlc")
        Else
            caminho = AppDomain.CurrentDomain.BaseDirectory + "RelResumoTecnico.rdlc"
        End If

        rvResumoTecnico.LocalReport.ReportPath = caminho
        Me.rvResumoTecnico.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        Me.rvResumoTecnico.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        Me.rvResumoTecnico.ZoomPercent = 50
        ' Rendering happens only here, after the data sources, path and zoom are all set.
        Me.rvResumoTecnico.RefreshReport()
    End Sub

    Private Sub frmRelResumoTecnico_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Releases the report viewer's resources as the form closes.
        Me.rvResumoTecnico.Dispose()
    End Sub
End Class
