<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelBordero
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
        Dim DsJogo As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsBordero As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Me.JogoCampeonatoVisaoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BorderoVisaoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.rvBordero = New Microsoft.Reporting.WinForms.ReportViewer()
        CType(Me.JogoCampeonatoVisaoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BorderoVisaoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JogoCampeonatoVisaoBindingSource
        '
        Me.JogoCampeonatoVisaoBindingSource.DataSource = GetType(System.Data.DataTable)
        '
        'BorderoVisaoBindingSource
        '
        Me.BorderoVisaoBindingSource.DataSource = GetType(System.Data.DataTable)
        '
        'rvBordero
        '
        Me.rvBordero.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rvBordero.AutoSize = True
        DsJogo.Name = "DsJogo"
        DsJogo.Value = Me.JogoCampeonatoVisaoBindingSource
        DsBordero.Name = "DsBordero"
        DsBordero.Value = Me.BorderoVisaoBindingSource
        Me.rvBordero.LocalReport.DataSources.Add(DsJogo)
        Me.rvBordero.LocalReport.DataSources.Add(DsBordero)
        Me.rvBordero.Location = New System.Drawing.Point(0, 0)
        Me.rvBordero.Name = "rvBordero"
        Me.rvBordero.Size = New System.Drawing.Size(715, 394)
        Me.rvBordero.TabIndex = 0
        '
        'frmRelBordero
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(715, 393)
        Me.Controls.Add(Me.rvBordero)
        Me.Name = "frmRelBordero"
        Me.Text = "Borderô Geral da Renda"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.JogoCampeonatoVisaoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BorderoVisaoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private rvBordero As Microsoft.Reporting.WinForms.ReportViewer
    Private JogoCampeonatoVisaoBindingSource As System.Windows.Forms.BindingSource
    Private BorderoVisaoBindingSource As System.Windows.Forms.BindingSource
End Class
