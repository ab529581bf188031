<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelSeteMetros
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource2 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource3 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource4 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Me.JogoCampeonatoVisaoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TimeA = New System.Windows.Forms.BindingSource(Me.components)
        Me.TimeB = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dados = New System.Windows.Forms.BindingSource(Me.components)
        Me.rvSeteMetros = New Microsoft.Reporting.WinForms.ReportViewer()
        CType(Me.JogoCampeonatoVisaoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JogoCampeonatoVisaoBindingSource
        '
        Me.JogoCampeonatoVisaoBindingSource.DataSource = GetType(System.Data.DataTable)
        '
        'TimeA
        '
        Me.TimeA.DataSource = GetType(System.Data.DataTable)
        '
        'TimeB
        '
        Me.TimeB.DataSource = GetType(System.Data.DataTable)
        '
        'Dados
        '
        Me.Dados.DataSource = GetType(System.Data.DataTable)
        '
        'rvSeteMetros
        '
        Me.rvSeteMetros.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rvSeteMetros.AutoSize = True
        ReportDataSource1.Name = "DsJogo"
        ReportDataSource1.Value = Me.JogoCampeonatoVisaoBindingSource
        ReportDataSource2.Name = "DsEquipeCasa"
        ReportDataSource2.Value = Me.TimeA
        ReportDataSource3.Name = "DsEquipeVisitante"
        ReportDataSource3.Value = Me.TimeB
        ReportDataSource4.Name = "DsDados"
        ReportDataSource4.Value = Me.Dados
        Me.rvSeteMetros.LocalReport.DataSources.Add(ReportDataSource1)
        Me.rvSeteMetros.LocalReport.DataSources.Add(ReportDataSource2)
        Me.rvSeteMetros.LocalReport.DataSources.Add(ReportDataSource3)
        Me.rvSeteMetros.LocalReport.DataSources.Add(ReportDataSource4)
        Me.rvSeteMetros.Location = New System.Drawing.Point(0, 0)
        Me.rvSeteMetros.Name = "rvSeteMetros"
        Me.rvSeteMetros.Size = New System.Drawing.Size(715, 394)
        Me.rvSeteMetros.TabIndex = 0
        '
        'frmRelSeteMetros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(715, 393)
        Me.Controls.Add(Me.rvSeteMetros)
        Me.Name = "frmRelSeteMetros"
        Me.Text = "Relatório da Disputa de Sete Metros"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.JogoCampeonatoVisaoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rvSeteMetros As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents JogoCampeonatoVisaoBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Dados As System.Windows.Forms.BindingSource
    Friend WithEvents TimeA As System.Windows.Forms.BindingSource
    Friend WithEvents TimeB As System.Windows.Forms.BindingSource
End Class
