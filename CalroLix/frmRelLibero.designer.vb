<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelLibero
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
    Dim ReportDataSource9 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
    Dim ReportDataSource10 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
    Dim ReportDataSource11 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
    Dim ReportDataSource12 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
    Dim ReportDataSource13 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
    Dim ReportDataSource14 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
    Me.dsCabecalho = New System.Windows.Forms.BindingSource(Me.components)
    Me.dsSiglasSet = New System.Windows.Forms.BindingSource(Me.components)
    Me.dsSet1Coluna1 = New System.Windows.Forms.BindingSource(Me.components)
    Me.dsSet1Coluna2 = New System.Windows.Forms.BindingSource(Me.components)
    Me.dsSet2Coluna1 = New System.Windows.Forms.BindingSource(Me.components)
    Me.dsSet2Coluna2 = New System.Windows.Forms.BindingSource(Me.components)
    Me.dsSet3Coluna1 = New System.Windows.Forms.BindingSource(Me.components)
    Me.dsSet3Coluna2 = New System.Windows.Forms.BindingSource(Me.components)
    Me.dsSet4Coluna1 = New System.Windows.Forms.BindingSource(Me.components)
    Me.dsSet4Coluna2 = New System.Windows.Forms.BindingSource(Me.components)
    Me.dsSet5Coluna1 = New System.Windows.Forms.BindingSource(Me.components)
    Me.dsSet5Coluna2 = New System.Windows.Forms.BindingSource(Me.components)
    Me.dsSet5Coluna3 = New System.Windows.Forms.BindingSource(Me.components)
    Me.dsObsControleLibero = New System.Windows.Forms.BindingSource(Me.components)
    Me.rvLibero = New Microsoft.Reporting.WinForms.ReportViewer()
    CType(Me.dsCabecalho, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dsSiglasSet, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dsSet1Coluna1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dsSet1Coluna2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dsSet2Coluna1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dsSet2Coluna2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dsSet3Coluna1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dsSet3Coluna2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dsSet4Coluna1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dsSet4Coluna2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dsSet5Coluna1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dsSet5Coluna2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dsSet5Coluna3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dsObsControleLibero, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'dsCabecalho
    '
    Me.dsCabecalho.DataSource = GetType(System.Data.DataTable)
    '
    'dsSiglasSet
    '
    Me.dsSiglasSet.DataSource = GetType(System.Data.DataTable)
    '
    'dsSet1Coluna1
    '
    Me.dsSet1Coluna1.DataSource = GetType(System.Data.DataTable)
    '
    'dsSet1Coluna2
    '
    Me.dsSet1Coluna2.DataSource = GetType(System.Data.DataTable)
    '
    'dsSet2Coluna1
    '
    Me.dsSet2Coluna1.DataSource = GetType(System.Data.DataTable)
    '
    'dsSet2Coluna2
    '
    Me.dsSet2Coluna2.DataSource = GetType(System.Data.DataTable)
    '
    'dsSet3Coluna1
    '
    Me.dsSet3Coluna1.DataSource = GetType(System.Data.DataTable)
    '
    'dsSet3Coluna2
    '
    Me.dsSet3Coluna2.DataSource = GetType(System.Data.DataTable)
    '
    'dsSet4Coluna1
    '
    Me.dsSet4Coluna1.DataSource = GetType(System.Data.DataTable)
    '
    'dsSet4Coluna2
    '
    Me.dsSet4Coluna2.DataSource = GetType(System.Data.DataTable)
    '
    'dsSet5Coluna1
    '
    Me.dsSet5Coluna1.DataSource = GetType(System.Data.DataTable)
    '
    'dsSet5Coluna2
    '
    Me.dsSet5Coluna2.DataSource = GetType(System.Data.DataTable)
    '
    'dsSet5Coluna3
    '
    Me.dsSet5Coluna3.DataSource = GetType(System.Data.DataTable)
    '
    'dsObsControleLibero
    '
    Me.dsObsControleLibero.DataSource = GetType(System.Data.DataTable)
    '
    'rvLibero
    '
    Me.rvLibero.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
    Or System.Windows.Forms.AnchorStyles.Left) _
    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.rvLibero.AutoSize = True
    ReportDataSource1.Name = "dsCabecalho"
    ReportDataSource1.Value = Me.dsCabecalho
    ReportDataSource2.Name = "dsSiglasSet"
    ReportDataSource2.Value = Me.dsSiglasSet
    ReportDataSource3.Name = "dsSet1Coluna1"
    ReportDataSource3.Value = Me.dsSet1Coluna1
    ReportDataSource4.Name = "dsSet1Coluna2"
    ReportDataSource4.Value = Me.dsSet1Coluna2
    ReportDataSource5.Name = "dsSet2Coluna1"
    ReportDataSource5.Value = Me.dsSet2Coluna1
    ReportDataSource6.Name = "dsSet2Coluna2"
    ReportDataSource6.Value = Me.dsSet2Coluna2
    ReportDataSource7.Name = "dsSet3Coluna1"
    ReportDataSource7.Value = Me.dsSet3Coluna1
    ReportDataSource8.Name = "dsSet3Coluna2"
    ReportDataSource8.Value = Me.dsSet3Coluna2
    ReportDataSource9.Name = "dsSet4Coluna1"
    ReportDataSource9.Value = Me.dsSet4Coluna1
    ReportDataSource10.Name = "dsSet4Coluna2"
    ReportDataSource10.Value = Me.dsSet4Coluna2
    ReportDataSource11.Name = "dsSet5Coluna1"
    ReportDataSource11.Value = Me.dsSet5Coluna1
    ReportDataSource12.Name = "dsSet5Coluna2"
    ReportDataSource12.Value = Me.dsSet5Coluna2
    ReportDataSource13.Name = "dsSet5Coluna3"
    ReportDataSource13.Value = Me.dsSet5Coluna3
    ReportDataSource14.Name = "dsObsControleLibero"
    ReportDataSource14.Value = Me.dsObsControleLibero
    Me.rvLibero.LocalReport.DataSources.Add(ReportDataSource1)
    Me.rvLibero.LocalReport.DataSources.Add(ReportDataSource2)
    Me.rvLibero.LocalReport.DataSources.Add(ReportDataSource3)
    Me.rvLibero.LocalReport.DataSources.Add(ReportDataSource4)
    Me.rvLibero.LocalReport.DataSources.Add(ReportDataSource5)
    Me.rvLibero.LocalReport.DataSources.Add(ReportDataSource6)
    Me.rvLibero.LocalReport.DataSources.Add(ReportDataSource7)
    Me.rvLibero.LocalReport.DataSources.Add(ReportDataSource8)
    Me.rvLibero.LocalReport.DataSources.Add(ReportDataSource9)
    Me.rvLibero.LocalReport.DataSources.Add(ReportDataSource10)
    Me.rvLibero.LocalReport.DataSources.Add(ReportDataSource11)
    Me.rvLibero.LocalReport.DataSources.Add(ReportDataSource12)
    Me.rvLibero.LocalReport.DataSources.Add(ReportDataSource13)
    Me.rvLibero.LocalReport.DataSources.Add(ReportDataSource14)
    Me.rvLibero.Name = "rvLibero"
    Me.rvLibero.Size = New System.Drawing.Size(715, 394)
    Me.rvLibero.TabIndex = 0
    '
    'frmRelLibero
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.AutoSize = True
    Me.ClientSize = New System.Drawing.Size(715, 393)
    Me.Controls.Add(Me.rvLibero)
    Me.Name = "frmRelLibero"
    Me.Text = "Controle de Libero"
    Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    CType(Me.dsCabecalho, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dsSiglasSet, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dsSet1Coluna1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dsSet1Coluna2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dsSet2Coluna1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dsSet2Coluna2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dsSet3Coluna1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dsSet3Coluna2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dsSet4Coluna1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dsSet4Coluna2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dsSet5Coluna1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dsSet5Coluna2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dsSet5Coluna3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dsObsControleLibero, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Private rvLibero As Microsoft.Reporting.WinForms.ReportViewer
  Private dsCabecalho As System.Windows.Forms.BindingSource
  Private dsSiglasSet As System.Windows.Forms.BindingSource
  Private dsSet1Coluna1 As System.Windows.Forms.BindingSource
  Private dsSet1Coluna2 As System.Windows.Forms.BindingSource
  Private dsSet2Coluna1 As System.Windows.Forms.BindingSource
  Private dsSet2Coluna2 As System.Windows.Forms.BindingSource
  Private dsSet3Coluna1 As System.Windows.Forms.BindingSource
  Private dsSet3Coluna2 As System.Windows.Forms.BindingSource
  Private dsSet4Coluna1 As System.Windows.Forms.BindingSource
  Private dsSet4Coluna2 As System.Windows.Forms.BindingSource
  Private dsSet5Coluna1 As System.Windows.Forms.BindingSource
  Private dsSet5Coluna2 As System.Windows.Forms.BindingSource
  Private dsSet5Coluna3 As System.Windows.Forms.BindingSource
  Private dsObsControleLibero As System.Windows.Forms.BindingSource
End Class
