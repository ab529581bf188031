' Fills the match-header and bordero binding sources from MRelatoriosBasquete, finds
' RelBordero.rdlc, and shows it in print layout at 50% zoom; closing the form disposes the viewer.
Imports System.Data.SqlClient

Public Class frmRelBordero
    Private Sub frmRelBordero_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.JogoCampeonatoVisaoBindingSource.DataSource = MRelatoriosBasquete.montarCabecalhoJogo(104.277165354, 81.75080315)
        Me.BorderoVisaoBindingSource.DataSource = MRelatoriosBasquete.montarBordero()

        Dim pathReport As String
        ' When run from bin\Debug, the report is read from the project folder; for example,
        ' "...\CalroLix\bin\Debug\" becomes "...\CalroLix\RelBordero.rdlc".
        If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
            pathReport = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\RelBordero.rdlc")
        Else
            pathReport = AppDomain.CurrentDomain.BaseDirectory & "RelBordero.rdlc"
        End If

        rvBordero.LocalReport.ReportPath = pathReport
        rvBordero.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        rvBordero.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        rvBordero.ZoomPercent = 50
        rvBordero.RefreshReport()
    End Sub


    Private Sub frmRelBordero_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        rvBordero.Dispose()
    End Sub
End Class
