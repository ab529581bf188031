' Builds a seven-metre DataSet and a game header, binds its TIMEA, TIMEB and DADOS tables to three
' binding sources, and then shows RelSeteMetros.rdlc in print layout at 50% zoom. Closing the form
' disposes the viewer.
Imports DBEsumula
Imports Microsoft.Reporting.WinForms
Imports Microsoft.Reporting
Public Class frmRelSeteMetros

    Private Sub frmRelBordero_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ds As DataSet
        ds = MRelatoriosBasquete.montarSeteMetros()

        JogoCampeonatoVisaoBindingSource.DataSource = MRelatoriosBasquete.montarCabecalhoJogo(104.277165354, 81.75080315)


        ' Each binding source gets its own copy of the table, apart from ds. If a table name is
        ' missing, Item returns Nothing and Copy throws.
        TimeA.DataSource = ds.Tables.Item("TIME" & "A").Copy
        TimeB.DataSource = ds.Tables.Item("TIME" & "B").Copy
        Dados.DataSource = ds.Tables.Item("DADOS").Copy

        Dim caminhoRelatorio As String
        ' This is the same path rule as the play-by-play form, so under bin\Debug the layout comes
        ' from the project folder.
        If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
            caminhoRelatorio = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\RelSeteMetros.rdlc")
        Else
            caminhoRelatorio = AppDomain.CurrentDomain.BaseDirectory & "RelSeteMetros.rdlc"
        End If
        Me.rvSeteMetros.LocalReport.ReportPath = caminhoRelatorio
        Me.rvSeteMetros.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        Me.rvSeteMetros.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        Me.rvSeteMetros.ZoomPercent = 50

        Me.rvSeteMetros.RefreshReport()

     
    End Sub

    Private Sub frmRelBordero_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        rvSeteMetros.Dispose()

    End Sub
    
End Class
