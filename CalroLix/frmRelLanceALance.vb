' Puts a game header and a play-by-play list into two binding sources, then shows the
' RelLanceALance.rdlc layout in print layout at 50% zoom. Closing the form disposes the viewer.
Imports DBEsumula
Public Class frmRelLanceALance

    Private Sub frmRelResumoTecnico_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        JogoCampeonatoVisaoBindingSource.DataSource = MRelatoriosBasquete.montarCabecalhoJogo(104.277165354, 81.75080315)
        LanceALanceVisaoBindingSource.DataSource = MRelatoriosBasquete.montarLanceALance()
        Dim caminhoRelatorio As String
        ' Under bin\Debug the layout is read from the project folder, so a base directory of
        ' \proj\bin\Debug\ becomes \proj\RelLanceALance.rdlc.
        If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
            caminhoRelatorio = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\RelLanceALance.rdlc")
        Else
            caminhoRelatorio = AppDomain.CurrentDomain.BaseDirectory & "RelLanceALance.rdlc"
        End If
        Me.rvLanceALance.LocalReport.ReportPath = caminhoRelatorio
        Me.rvLanceALance.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        Me.rvLanceALance.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        Me.rvLanceALance.ZoomPercent = 50

        ' Runs last, after the data sources, path and display settings are all in place.
        Me.rvLanceALance.RefreshReport()

    End Sub

    Private Sub frmRelLanceALance_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        rvLanceALance.Dispose()

    End Sub
End Class
