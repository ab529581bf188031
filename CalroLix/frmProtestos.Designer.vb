<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProtestos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProtestos))
        Me.label5 = New System.Windows.Forms.Label()
        Me.label4 = New System.Windows.Forms.Label()
        Me.btnCancelar = New CalroLix.btnPadrao(Me.components)
        Me.btnInserir = New CalroLix.btnPadrao(Me.components)
        Me.txtSenha = New System.Windows.Forms.TextBox()
        Me.txtLogin = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.txtProtesto = New System.Windows.Forms.TextBox()
        Me.lblProtesto = New System.Windows.Forms.Label()
        Me.cbbEquipe = New System.Windows.Forms.ComboBox()
        Me.shapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.lineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.rectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.label5.Location = New System.Drawing.Point(265, 305)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(48, 14)
        Me.label5.TabIndex = 13
        Me.label5.Text = "Senha"
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.label4.Location = New System.Drawing.Point(14, 305)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(43, 14)
        Me.label4.TabIndex = 12
        Me.label4.Text = "Login"
        '
        'btnCancelar
        '
        Me.btnCancelar.BackgroundImage = CType(resources.GetObject("btnCancelar.BackgroundImage"), System.Drawing.Image)
        Me.btnCancelar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.FlatAppearance.BorderSize = 0
        Me.btnCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelar.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.ForeColor = System.Drawing.Color.White
        Me.btnCancelar.Location = New System.Drawing.Point(5, 381)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(107, 28)
        Me.btnCancelar.TabIndex = 17
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnInserir
        '
        Me.btnInserir.BackgroundImage = CType(resources.GetObject("btnInserir.BackgroundImage"), System.Drawing.Image)
        Me.btnInserir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInserir.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnInserir.FlatAppearance.BorderSize = 0
        Me.btnInserir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInserir.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInserir.ForeColor = System.Drawing.Color.White
        Me.btnInserir.Location = New System.Drawing.Point(406, 381)
        Me.btnInserir.Name = "btnInserir"
        Me.btnInserir.Size = New System.Drawing.Size(107, 28)
        Me.btnInserir.TabIndex = 16
        Me.btnInserir.Text = "Inserir"
        Me.btnInserir.UseVisualStyleBackColor = True
        '
        'txtSenha
        '
        Me.txtSenha.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSenha.Location = New System.Drawing.Point(268, 327)
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.Size = New System.Drawing.Size(235, 22)
        Me.txtSenha.TabIndex = 11
        Me.txtSenha.UseSystemPasswordChar = True
        '
        'txtLogin
        '
        Me.txtLogin.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogin.Location = New System.Drawing.Point(17, 327)
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(235, 22)
        Me.txtLogin.TabIndex = 10
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.label3.Location = New System.Drawing.Point(7, 268)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(405, 17)
        Me.label3.TabIndex = 9
        Me.label3.Text = "Autenticação do Representante da equipe / Oficial:"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.label2.Location = New System.Drawing.Point(7, 60)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(284, 14)
        Me.label2.TabIndex = 8
        Me.label2.Text = "Selecione a equipe que solicitou o protesto:"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.label1.Location = New System.Drawing.Point(190, 14)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(148, 18)
        Me.label1.TabIndex = 7
        Me.label1.Text = "Inserir Protesto"
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel1.Controls.Add(Me.txtProtesto)
        Me.panel1.Controls.Add(Me.lblProtesto)
        Me.panel1.Controls.Add(Me.btnCancelar)
        Me.panel1.Controls.Add(Me.btnInserir)
        Me.panel1.Controls.Add(Me.label5)
        Me.panel1.Controls.Add(Me.label4)
        Me.panel1.Controls.Add(Me.txtSenha)
        Me.panel1.Controls.Add(Me.txtLogin)
        Me.panel1.Controls.Add(Me.label3)
        Me.panel1.Controls.Add(Me.label2)
        Me.panel1.Controls.Add(Me.label1)
        Me.panel1.Controls.Add(Me.cbbEquipe)
        Me.panel1.Controls.Add(Me.shapeContainer1)
        Me.panel1.Location = New System.Drawing.Point(5, 5)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(520, 416)
        Me.panel1.TabIndex = 6
        '
        'txtProtesto
        '
        Me.txtProtesto.Location = New System.Drawing.Point(10, 121)
        Me.txtProtesto.Multiline = True
        Me.txtProtesto.Name = "txtProtesto"
        Me.txtProtesto.Size = New System.Drawing.Size(493, 135)
        Me.txtProtesto.TabIndex = 19
        '
        'lblProtesto
        '
        Me.lblProtesto.AutoSize = True
        Me.lblProtesto.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProtesto.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblProtesto.Location = New System.Drawing.Point(7, 101)
        Me.lblProtesto.Name = "lblProtesto"
        Me.lblProtesto.Size = New System.Drawing.Size(80, 17)
        Me.lblProtesto.TabIndex = 18
        Me.lblProtesto.Text = "Protesto:"
        '
        'cbbEquipe
        '
        Me.cbbEquipe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbEquipe.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbbEquipe.FormattingEnabled = True
        Me.cbbEquipe.Location = New System.Drawing.Point(295, 57)
        Me.cbbEquipe.Name = "cbbEquipe"
        Me.cbbEquipe.Size = New System.Drawing.Size(218, 22)
        Me.cbbEquipe.TabIndex = 3
        '
        'shapeContainer1
        '
        Me.shapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.shapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.shapeContainer1.Name = "shapeContainer1"
        Me.shapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.lineShape2, Me.lineShape1, Me.rectangleShape1})
        Me.shapeContainer1.Size = New System.Drawing.Size(520, 416)
        Me.shapeContainer1.TabIndex = 6
        Me.shapeContainer1.TabStop = False
        '
        'lineShape2
        '
        Me.lineShape2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.lineShape2.BorderWidth = 2
        Me.lineShape2.Name = "lineShape2"
        Me.lineShape2.X1 = -3
        Me.lineShape2.X2 = 521
        Me.lineShape2.Y1 = 91
        Me.lineShape2.Y2 = 91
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
        'rectangleShape1
        '
        Me.rectangleShape1.BackgroundImage = Global.CalroLix.My.Resources.Resources.FundoPanelArredondadoProtesto
        Me.rectangleShape1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.rectangleShape1.CornerRadius = 10
        Me.rectangleShape1.Enabled = False
        Me.rectangleShape1.Location = New System.Drawing.Point(1, 293)
        Me.rectangleShape1.Name = "rectangleShape1"
        Me.rectangleShape1.Size = New System.Drawing.Size(509, 76)
        '
        'frmProtestos
        '
        Me.AcceptButton = Me.btnInserir
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(530, 426)
        Me.ControlBox = False
        Me.Controls.Add(Me.panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProtestos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inserir protesto"
        Me.panel1.ResumeLayout(False)
        Me.panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents txtSenha As System.Windows.Forms.TextBox
    Private WithEvents txtLogin As System.Windows.Forms.TextBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents btnCancelar As CalroLix.btnPadrao
    Private WithEvents btnInserir As CalroLix.btnPadrao
    Private WithEvents cbbEquipe As System.Windows.Forms.ComboBox
    Private WithEvents shapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents lineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents lineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents rectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents txtProtesto As System.Windows.Forms.TextBox
    Private WithEvents lblProtesto As System.Windows.Forms.Label
End Class
