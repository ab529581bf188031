<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelLanceALance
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
        Me.JogoCampeonatoVisaoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.LanceALanceVisaoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.rvLanceALance = New Microsoft.Reporting.WinForms.ReportViewer()
        CType(Me.JogoCampeonatoVisaoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LanceALanceVisaoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JogoCampeonatoVisaoBindingSource
        '
        Me.JogoCampeonatoVisaoBindingSource.DataSource = GetType(System.Data.DataTable)
        '
        'LanceALanceVisaoBindingSource
        '
        Me.LanceALanceVisaoBindingSource.DataSource = GetType(System.Data.DataTable)
        '
        'rvLanceALance
        '
        Me.rvLanceALance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rvLanceALance.AutoSize = True
        ReportDataSource1.Name = "DsJogo"
        ReportDataSource1.Value = Me.JogoCampeonatoVisaoBindingSource
        ReportDataSource2.Name = "DsLanceALance"
        ReportDataSource2.Value = Me.LanceALanceVisaoBindingSource
        Me.rvLanceALance.LocalReport.DataSources.Add(ReportDataSource1)
        Me.rvLanceALance.LocalReport.DataSources.Add(ReportDataSource2)
        Me.rvLanceALance.Location = New System.Drawing.Point(0, 0)
        Me.rvLanceALance.Name = "rvLanceALance"
        Me.rvLanceALance.Size = New System.Drawing.Size(715, 394)
        Me.rvLanceALance.TabIndex = 0
        '
        'frmRelLanceALance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(715, 393)
        Me.Controls.Add(Me.rvLanceALance)
        Me.Name = "frmRelLanceALance"
        Me.Text = "Lance a Lance"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.JogoCampeonatoVisaoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LanceALanceVisaoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rvLanceALance As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents JogoCampeonatoVisaoBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents LanceALanceVisaoBindingSource As System.Windows.Forms.BindingSource
End Class
