<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInputCapitaoBasquete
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInputCapitaoBasquete))
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.btnNovoCapitao = New CalroLix.btnPadrao(Me.components)
        Me.btnPonto = New CalroLix.btnPadrao(Me.components)
        Me.label1 = New System.Windows.Forms.Label()
        Me.shapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.lineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel1.Controls.Add(Me.btnNovoCapitao)
        Me.panel1.Controls.Add(Me.btnPonto)
        Me.panel1.Controls.Add(Me.label1)
        Me.panel1.Controls.Add(Me.shapeContainer1)
        Me.panel1.Location = New System.Drawing.Point(1, 4)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(520, 109)
        Me.panel1.TabIndex = 9
        '
        'btnNovoCapitao
        '
        Me.btnNovoCapitao.BackgroundImage = CType(resources.GetObject("btnNovoCapitao.BackgroundImage"), System.Drawing.Image)
        Me.btnNovoCapitao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNovoCapitao.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnNovoCapitao.FlatAppearance.BorderSize = 0
        Me.btnNovoCapitao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNovoCapitao.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNovoCapitao.ForeColor = System.Drawing.Color.White
        Me.btnNovoCapitao.Location = New System.Drawing.Point(3, 70)
        Me.btnNovoCapitao.Name = "btnNovoCapitao"
        Me.btnNovoCapitao.Size = New System.Drawing.Size(250, 30)
        Me.btnNovoCapitao.TabIndex = 17
        Me.btnNovoCapitao.Text = "Indicar Novo Capitão"
        Me.btnNovoCapitao.UseVisualStyleBackColor = True
        '
        'btnPonto
        '
        Me.btnPonto.BackgroundImage = CType(resources.GetObject("btnPonto.BackgroundImage"), System.Drawing.Image)
        Me.btnPonto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPonto.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnPonto.FlatAppearance.BorderSize = 0
        Me.btnPonto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPonto.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPonto.ForeColor = System.Drawing.Color.White
        Me.btnPonto.Location = New System.Drawing.Point(267, 70)
        Me.btnPonto.Name = "btnPonto"
        Me.btnPonto.Size = New System.Drawing.Size(250, 30)
        Me.btnPonto.TabIndex = 16
        Me.btnPonto.Text = "Cesta contra da equipe adversária"
        Me.btnPonto.UseVisualStyleBackColor = True
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.label1.Location = New System.Drawing.Point(112, 13)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(307, 18)
        Me.label1.TabIndex = 7
        Me.label1.Text = "Selecione uma das opções abaixo:"
        '
        'shapeContainer1
        '
        Me.shapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.shapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.shapeContainer1.Name = "shapeContainer1"
        Me.shapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.lineShape1})
        Me.shapeContainer1.Size = New System.Drawing.Size(520, 109)
        Me.shapeContainer1.TabIndex = 6
        Me.shapeContainer1.TabStop = False
        '
        'lineShape1
        '
        Me.lineShape1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.lineShape1.BorderWidth = 2
        Me.lineShape1.Name = "lineShape1"
        Me.lineShape1.X1 = -2
        Me.lineShape1.X2 = 522
        Me.lineShape1.Y1 = 47
        Me.lineShape1.Y2 = 47
        '
        'frmInputCapitaoBasquete
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(522, 115)
        Me.Controls.Add(Me.panel1)
        Me.Name = "frmInputCapitao"
        Me.Text = "Capitão"
        Me.panel1.ResumeLayout(False)
        Me.panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents btnNovoCapitao As btnPadrao
    Private WithEvents btnPonto As btnPadrao
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents shapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents lineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape

End Class
