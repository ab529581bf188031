<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelResumoTecnico
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource2 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource3 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource4 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource5 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource6 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource7 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource8 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Me.JogoCampeonatoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.JogadorCasaBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.JogadorVisitanteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ComponenteBancoCasaBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ComponenteBancoVisitanteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PedidoTempoCasaBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PedidoTempoVisitanteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PontuacaoPorPeriodoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.rvResumoTecnico = New Microsoft.Reporting.WinForms.ReportViewer()
        CType(Me.JogoCampeonatoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.JogadorCasaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.JogadorVisitanteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComponenteBancoCasaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComponenteBancoVisitanteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PedidoTempoCasaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PedidoTempoVisitanteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PontuacaoPorPeriodoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JogoCampeonatoBindingSource
        '
        Me.JogoCampeonatoBindingSource.DataSource = GetType(System.Data.DataTable)
        '
        'JogadorCasaBindingSource
        '
        Me.JogadorCasaBindingSource.DataSource = GetType(System.Data.DataTable)
        '
        'JogadorVisitanteBindingSource
        '
        Me.JogadorVisitanteBindingSource.DataSource = GetType(System.Data.DataTable)
        '
        'ComponenteBancoCasaBindingSource
        '
        Me.ComponenteBancoCasaBindingSource.DataSource = GetType(System.Data.DataTable)
        '
        'ComponenteBancoVisitanteBindingSource
        '
        Me.ComponenteBancoVisitanteBindingSource.DataSource = GetType(System.Data.DataTable)
        '
        'PedidoTempoCasaBindingSource
        '
        Me.PedidoTempoCasaBindingSource.DataSource = GetType(System.Data.DataTable)
        '
        'PedidoTempoVisitanteBindingSource
        '
        Me.PedidoTempoVisitanteBindingSource.DataSource = GetType(System.Data.DataTable)
        '
        'PontuacaoPorPeriodoBindingSource
        '
        Me.PontuacaoPorPeriodoBindingSource.DataSource = GetType(System.Data.DataTable)
        '
        'rvResumoTecnico
        '
        Me.rvResumoTecnico.AutoSize = True
        Me.rvResumoTecnico.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DsJogo"
        ReportDataSource1.Value = Me.JogoCampeonatoBindingSource
        ReportDataSource2.Name = "DsJogadoresCasa"
        ReportDataSource2.Value = Me.JogadorCasaBindingSource
        ReportDataSource3.Name = "DsJogadoresVisitante"
        ReportDataSource3.Value = Me.JogadorVisitanteBindingSource
        ReportDataSource4.Name = "DsComponenteBancoCasa"
        ReportDataSource4.Value = Me.ComponenteBancoCasaBindingSource
        ReportDataSource5.Name = "DsComponenteBancoVisitante"
        ReportDataSource5.Value = Me.ComponenteBancoVisitanteBindingSource
        ReportDataSource6.Name = "DsPedidoTempoCasa"
        ReportDataSource6.Value = Me.PedidoTempoCasaBindingSource
        ReportDataSource7.Name = "DsPedidoTempoVisitante"
        ReportDataSource7.Value = Me.PedidoTempoVisitanteBindingSource
        ReportDataSource8.Name = "DsPontuacaoPorPeriodo"
        ReportDataSource8.Value = Me.PontuacaoPorPeriodoBindingSource
        Me.rvResumoTecnico.LocalReport.DataSources.Add(ReportDataSource1)
        Me.rvResumoTecnico.LocalReport.DataSources.Add(ReportDataSource2)
        Me.rvResumoTecnico.LocalReport.DataSources.Add(ReportDataSource3)
        Me.rvResumoTecnico.LocalReport.DataSources.Add(ReportDataSource4)
        Me.rvResumoTecnico.LocalReport.DataSources.Add(ReportDataSource5)
        Me.rvResumoTecnico.LocalReport.DataSources.Add(ReportDataSource6)
        Me.rvResumoTecnico.LocalReport.DataSources.Add(ReportDataSource7)
        Me.rvResumoTecnico.LocalReport.DataSources.Add(ReportDataSource8)
        Me.rvResumoTecnico.Location = New System.Drawing.Point(0, 0)
        Me.rvResumoTecnico.Name = "rvResumoTecnico"
        Me.rvResumoTecnico.Size = New System.Drawing.Size(715, 393)
        Me.rvResumoTecnico.TabIndex = 0
        '
        'frmRelResumoTecnico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(715, 393)
        Me.Controls.Add(Me.rvResumoTecnico)
        Me.Name = "frmRelResumoTecnico"
        Me.Text = "Resumo técnico do jogo"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.JogoCampeonatoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.JogadorCasaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.JogadorVisitanteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComponenteBancoCasaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComponenteBancoVisitanteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PedidoTempoCasaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PedidoTempoVisitanteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PontuacaoPorPeriodoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private rvResumoTecnico As Microsoft.Reporting.WinForms.ReportViewer
    Private JogoCampeonatoBindingSource As System.Windows.Forms.BindingSource
    Private JogadorCasaBindingSource As System.Windows.Forms.BindingSource
    Private ComponenteBancoCasaBindingSource As System.Windows.Forms.BindingSource
    Private PedidoTempoCasaBindingSource As System.Windows.Forms.BindingSource
    Private PontuacaoPorPeriodoBindingSource As System.Windows.Forms.BindingSource
    Private JogadorVisitanteBindingSource As System.Windows.Forms.BindingSource
    Private ComponenteBancoVisitanteBindingSource As System.Windows.Forms.BindingSource
    Private PedidoTempoVisitanteBindingSource As System.Windows.Forms.BindingSource
End Class
