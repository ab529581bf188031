<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmValidarBordero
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmValidarBordero))
        Me.label5 = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.btnCancelarFiliado = New btnPadrao(Me.components)
        Me.btnValidarFiliado = New btnPadrao(Me.components)
        Me.btnCancelarFederacao = New btnPadrao(Me.components)
        Me.btnValidarFederacao = New btnPadrao(Me.components)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtLoginFiliado = New System.Windows.Forms.TextBox()
        Me.txtSenhaFiliado = New System.Windows.Forms.TextBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.txtSenhaFederacao = New System.Windows.Forms.TextBox()
        Me.txtLoginFederacao = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.shapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.lineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.rectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.panel1.SuspendLayout
        Me.SuspendLayout
        '
        'label5
        '
        Me.label5.AutoSize = true
        Me.label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.label5.Font = New System.Drawing.Font("Verdana", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.label5.Location = New System.Drawing.Point(265, 104)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(48, 14)
        Me.label5.TabIndex = 13
        Me.label5.Text = "Senha"
        '
        'label3
        '
        Me.label3.AutoSize = true
        Me.label3.Font = New System.Drawing.Font("Verdana", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.label3.Location = New System.Drawing.Point(14, 60)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(206, 17)
        Me.label3.TabIndex = 9
        Me.label3.Text = "Representante Federacao"
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(76,Byte),Integer), CType(CType(76,Byte),Integer), CType(CType(76,Byte),Integer))
        Me.panel1.Controls.Add(Me.btnCancelarFiliado)
        Me.panel1.Controls.Add(Me.btnValidarFiliado)
        Me.panel1.Controls.Add(Me.btnCancelarFederacao)
        Me.panel1.Controls.Add(Me.btnValidarFederacao)
        Me.panel1.Controls.Add(Me.Label8)
        Me.panel1.Controls.Add(Me.Label2)
        Me.panel1.Controls.Add(Me.Label6)
        Me.panel1.Controls.Add(Me.txtLoginFiliado)
        Me.panel1.Controls.Add(Me.txtSenhaFiliado)
        Me.panel1.Controls.Add(Me.label5)
        Me.panel1.Controls.Add(Me.label4)
        Me.panel1.Controls.Add(Me.txtSenhaFederacao)
        Me.panel1.Controls.Add(Me.txtLoginFederacao)
        Me.panel1.Controls.Add(Me.label3)
        Me.panel1.Controls.Add(Me.label1)
        Me.panel1.Controls.Add(Me.shapeContainer1)
        Me.panel1.Location = New System.Drawing.Point(1, 1)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(520, 377)
        Me.panel1.TabIndex = 8
        '
        'btnCancelarFiliado
        '
        Me.btnCancelarFiliado.BackgroundImage = CType(resources.GetObject("btnCancelarFiliado.BackgroundImage"),System.Drawing.Image)
        Me.btnCancelarFiliado.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancelarFiliado.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelarFiliado.FlatAppearance.BorderSize = 0
        Me.btnCancelarFiliado.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelarFiliado.Font = New System.Drawing.Font("Verdana", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnCancelarFiliado.ForeColor = System.Drawing.Color.White
        Me.btnCancelarFiliado.Location = New System.Drawing.Point(6, 338)
        Me.btnCancelarFiliado.Name = "btnCancelarFiliado"
        Me.btnCancelarFiliado.Size = New System.Drawing.Size(107, 28)
        Me.btnCancelarFiliado.TabIndex = 23
        Me.btnCancelarFiliado.Text = "Cancelar"
        Me.btnCancelarFiliado.UseVisualStyleBackColor = true
        '
        'btnValidarFiliado
        '
        Me.btnValidarFiliado.BackgroundImage = CType(resources.GetObject("btnValidarFiliado.BackgroundImage"),System.Drawing.Image)
        Me.btnValidarFiliado.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnValidarFiliado.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(76,Byte),Integer), CType(CType(76,Byte),Integer), CType(CType(76,Byte),Integer))
        Me.btnValidarFiliado.FlatAppearance.BorderSize = 0
        Me.btnValidarFiliado.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidarFiliado.Font = New System.Drawing.Font("Verdana", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnValidarFiliado.ForeColor = System.Drawing.Color.White
        Me.btnValidarFiliado.Location = New System.Drawing.Point(396, 338)
        Me.btnValidarFiliado.Name = "btnValidarFiliado"
        Me.btnValidarFiliado.Size = New System.Drawing.Size(107, 28)
        Me.btnValidarFiliado.TabIndex = 22
        Me.btnValidarFiliado.Text = "Validar"
        Me.btnValidarFiliado.UseVisualStyleBackColor = true
        '
        'btnCancelarFederacao
        '
        Me.btnCancelarFederacao.BackgroundImage = CType(resources.GetObject("btnCancelarFederacao.BackgroundImage"),System.Drawing.Image)
        Me.btnCancelarFederacao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancelarFederacao.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelarFederacao.FlatAppearance.BorderSize = 0
        Me.btnCancelarFederacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelarFederacao.Font = New System.Drawing.Font("Verdana", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnCancelarFederacao.ForeColor = System.Drawing.Color.White
        Me.btnCancelarFederacao.Location = New System.Drawing.Point(6, 171)
        Me.btnCancelarFederacao.Name = "btnCancelarFederacao"
        Me.btnCancelarFederacao.Size = New System.Drawing.Size(107, 28)
        Me.btnCancelarFederacao.TabIndex = 21
        Me.btnCancelarFederacao.Text = "Cancelar"
        Me.btnCancelarFederacao.UseVisualStyleBackColor = true
        '
        'btnValidarFederacao
        '
        Me.btnValidarFederacao.BackgroundImage = CType(resources.GetObject("btnValidarFederacao.BackgroundImage"),System.Drawing.Image)
        Me.btnValidarFederacao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnValidarFederacao.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(76,Byte),Integer), CType(CType(76,Byte),Integer), CType(CType(76,Byte),Integer))
        Me.btnValidarFederacao.FlatAppearance.BorderSize = 0
        Me.btnValidarFederacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidarFederacao.Font = New System.Drawing.Font("Verdana", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnValidarFederacao.ForeColor = System.Drawing.Color.White
        Me.btnValidarFederacao.Location = New System.Drawing.Point(396, 171)
        Me.btnValidarFederacao.Name = "btnValidarFederacao"
        Me.btnValidarFederacao.Size = New System.Drawing.Size(107, 28)
        Me.btnValidarFederacao.TabIndex = 20
        Me.btnValidarFederacao.Text = "Validar"
        Me.btnValidarFederacao.UseVisualStyleBackColor = true
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Font = New System.Drawing.Font("Verdana", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label8.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.Location = New System.Drawing.Point(14, 225)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(176, 17)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Representante Filiado"
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.Location = New System.Drawing.Point(265, 263)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 14)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Senha"
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.Location = New System.Drawing.Point(14, 263)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 14)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Login"
        '
        'txtLoginFiliado
        '
        Me.txtLoginFiliado.Font = New System.Drawing.Font("Verdana", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtLoginFiliado.Location = New System.Drawing.Point(17, 283)
        Me.txtLoginFiliado.Name = "txtLoginFiliado"
        Me.txtLoginFiliado.Size = New System.Drawing.Size(235, 22)
        Me.txtLoginFiliado.TabIndex = 14
        '
        'txtSenhaFiliado
        '
        Me.txtSenhaFiliado.Font = New System.Drawing.Font("Verdana", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtSenhaFiliado.Location = New System.Drawing.Point(268, 283)
        Me.txtSenhaFiliado.Name = "txtSenhaFiliado"
        Me.txtSenhaFiliado.Size = New System.Drawing.Size(235, 22)
        Me.txtSenhaFiliado.TabIndex = 15
        Me.txtSenhaFiliado.UseSystemPasswordChar = true
        '
        'label4
        '
        Me.label4.AutoSize = true
        Me.label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.label4.Font = New System.Drawing.Font("Verdana", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.label4.Location = New System.Drawing.Point(14, 104)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(43, 14)
        Me.label4.TabIndex = 12
        Me.label4.Text = "Login"
        '
        'txtSenhaFederacao
        '
        Me.txtSenhaFederacao.Font = New System.Drawing.Font("Verdana", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtSenhaFederacao.Location = New System.Drawing.Point(268, 124)
        Me.txtSenhaFederacao.Name = "txtSenhaFederacao"
        Me.txtSenhaFederacao.Size = New System.Drawing.Size(235, 22)
        Me.txtSenhaFederacao.TabIndex = 11
        Me.txtSenhaFederacao.UseSystemPasswordChar = true
        '
        'txtLoginFederacao
        '
        Me.txtLoginFederacao.Font = New System.Drawing.Font("Verdana", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtLoginFederacao.Location = New System.Drawing.Point(17, 124)
        Me.txtLoginFederacao.Name = "txtLoginFederacao"
        Me.txtLoginFederacao.Size = New System.Drawing.Size(235, 22)
        Me.txtLoginFederacao.TabIndex = 10
        '
        'label1
        '
        Me.label1.AutoSize = true
        Me.label1.Font = New System.Drawing.Font("Verdana", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(207,Byte),Integer), CType(CType(207,Byte),Integer), CType(CType(207,Byte),Integer))
        Me.label1.Location = New System.Drawing.Point(177, 14)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(146, 18)
        Me.label1.TabIndex = 7
        Me.label1.Text = "Validar Bordero"
        '
        'shapeContainer1
        '
        Me.shapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.shapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.shapeContainer1.Name = "shapeContainer1"
        Me.shapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape2, Me.lineShape1, Me.rectangleShape1})
        Me.shapeContainer1.Size = New System.Drawing.Size(520, 377)
        Me.shapeContainer1.TabIndex = 6
        Me.shapeContainer1.TabStop = false
        '
        'RectangleShape2
        '
        Me.RectangleShape2.BackgroundImage = Global.CalroLix.My.Resources.Resources.FundoPanelArredondadoProtesto
        Me.RectangleShape2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.RectangleShape2.CornerRadius = 10
        Me.RectangleShape2.Enabled = false
        Me.RectangleShape2.Location = New System.Drawing.Point(6, 250)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(509, 76)
        '
        'lineShape1
        '
        Me.lineShape1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(47,Byte),Integer), CType(CType(47,Byte),Integer), CType(CType(47,Byte),Integer))
        Me.lineShape1.BorderWidth = 2
        Me.lineShape1.Name = "lineShape1"
        Me.lineShape1.X1 = -2
        Me.lineShape1.X2 = 522
        Me.lineShape1.Y1 = 47
        Me.lineShape1.Y2 = 47
        '
        'rectangleShape1
        '
        Me.rectangleShape1.BackgroundImage = Global.CalroLix.My.Resources.Resources.FundoPanelArredondadoProtesto
        Me.rectangleShape1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.rectangleShape1.CornerRadius = 10
        Me.rectangleShape1.Enabled = false
        Me.rectangleShape1.Location = New System.Drawing.Point(5, 89)
        Me.rectangleShape1.Name = "rectangleShape1"
        Me.rectangleShape1.Size = New System.Drawing.Size(509, 76)
        '
        'frmValidarBordero
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(522, 378)
        Me.Controls.Add(Me.panel1)
        Me.Name = "frmValidarBordero"
        Me.Text = "Validar Bordero"
        Me.panel1.ResumeLayout(false)
        Me.panel1.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents btnCancelarFiliado As btnPadrao
    Private WithEvents btnValidarFiliado As btnPadrao
    Private WithEvents btnValidarFederacao As btnPadrao
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents txtLoginFiliado As System.Windows.Forms.TextBox
    Private WithEvents txtSenhaFiliado As System.Windows.Forms.TextBox
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents txtSenhaFederacao As System.Windows.Forms.TextBox
    Private WithEvents txtLoginFederacao As System.Windows.Forms.TextBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents shapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents RectangleShape2 As Global.Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents lineShape1 As Global.Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents rectangleShape1 As Global.Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents btnCancelarFederacao As btnPadrao
End Class
