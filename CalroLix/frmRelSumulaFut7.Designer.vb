<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelSumulaFut7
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
        Me.ucSumula1 = New CalroLix.ucSumula()
        Me.SuspendLayout()
        '
        'ucSumula1
        '
        Me.ucSumula1.AutoSize = True
        Me.ucSumula1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ucSumula1.Location = New System.Drawing.Point(0, 0)
        Me.ucSumula1.Name = "ucSumula1"
        Me.ucSumula1.Size = New System.Drawing.Size(466, 316)
        Me.ucSumula1.TabIndex = 0
        '
        'frmRelSumula
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(466, 316)
        Me.Controls.Add(Me.ucSumula1)
        Me.Name = "frmRelSumula"
        Me.Text = "Súmula do jogo"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private ucSumula1 As ucSumula
End Class
