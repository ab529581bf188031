<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PontosPorPeriodo
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PontosPorPeriodo))
        Me.pictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblPontoVisitante = New System.Windows.Forms.Label()
        Me.lblPontoCasa = New System.Windows.Forms.Label()
        Me.lblPeriodo = New System.Windows.Forms.Label()
        CType(Me.pictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPeriodo
        '
        Me.lblPeriodo.AutoSize = True
        Me.lblPeriodo.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblPeriodo.ForeColor = System.Drawing.Color.Snow
        Me.lblPeriodo.Location = New System.Drawing.Point(7, 8)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(20, 14)
        Me.lblPeriodo.TabIndex = 0
        Me.lblPeriodo.Text = "P1"
        '
        'lblPontoCasa
        '
        Me.lblPontoCasa.AutoSize = True
        Me.lblPontoCasa.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblPontoCasa.ForeColor = System.Drawing.Color.Snow
        Me.lblPontoCasa.Location = New System.Drawing.Point(10, 24)
        Me.lblPontoCasa.Name = "lblPontoCasa"
        Me.lblPontoCasa.Size = New System.Drawing.Size(13, 14)
        Me.lblPontoCasa.TabIndex = 1
        Me.lblPontoCasa.Text = "0"
        '
        'lblPontoVisitante
        '
        Me.lblPontoVisitante.AutoSize = True
        Me.lblPontoVisitante.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblPontoVisitante.ForeColor = System.Drawing.Color.Snow
        Me.lblPontoVisitante.Location = New System.Drawing.Point(10, 41)
        Me.lblPontoVisitante.Name = "lblPontoVisitante"
        Me.lblPontoVisitante.Size = New System.Drawing.Size(13, 14)
        Me.lblPontoVisitante.TabIndex = 2
        Me.lblPontoVisitante.Text = "0"
        '
        'pictureBox2
        '
        Me.pictureBox2.ErrorImage = CType(My.Resources.Resources.ResourceManager.GetObject("pictureBox2.ErrorImage"), System.Drawing.Image)
        Me.pictureBox2.Image = CType(My.Resources.Resources.sepadador_pontos, System.Drawing.Image)
        Me.pictureBox2.Location = New System.Drawing.Point(32, 11)
        Me.pictureBox2.Name = "pictureBox2"
        Me.pictureBox2.Size = New System.Drawing.Size(3, 43)
        Me.pictureBox2.TabIndex = 4
        Me.pictureBox2.TabStop = False
        '
        'PontosPorPeriodo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Controls.Add(Me.pictureBox2)
        Me.Controls.Add(Me.lblPontoVisitante)
        Me.Controls.Add(Me.lblPontoCasa)
        Me.Controls.Add(Me.lblPeriodo)
        Me.Name = "PontosPorPeriodo"
        Me.Size = New System.Drawing.Size(43, 66)
        CType(Me.pictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents pictureBox2 As System.Windows.Forms.PictureBox
    Private WithEvents lblPontoVisitante As System.Windows.Forms.Label
    Private WithEvents lblPontoCasa As System.Windows.Forms.Label
    Private WithEvents lblPeriodo As System.Windows.Forms.Label
End Class
