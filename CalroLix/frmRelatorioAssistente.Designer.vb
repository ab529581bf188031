<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelatorioAssistente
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRelatorioAssistente))
        Me.panel2 = New System.Windows.Forms.Panel()
        Me.txtRelatorio = New System.Windows.Forms.TextBox()
        Me.btnInserir = New CalroLix.btnPadrao(Me.components)
        Me.label2 = New System.Windows.Forms.Label()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.btnCancelar = New CalroLix.btnPadrao(Me.components)
        Me.lblCaracteres = New System.Windows.Forms.Label()
        Me.panel3 = New System.Windows.Forms.Panel()
        Me.txtSenha = New System.Windows.Forms.TextBox()
        Me.lblSenha = New System.Windows.Forms.Label()
        Me.txtLogin = New System.Windows.Forms.TextBox()
        Me.lblLogin = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.shapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.lineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.panel2.SuspendLayout()
        Me.panel1.SuspendLayout()
        Me.panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'panel2
        '
        Me.panel2.BackgroundImage = My.Resources.Resources.fundo_branco_observacao
        Me.panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panel2.Controls.Add(Me.txtRelatorio)
        Me.panel2.Location = New System.Drawing.Point(3, 84)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(514, 120)
        Me.panel2.TabIndex = 18
        '
        'txtRelatorio
        '
        Me.txtRelatorio.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRelatorio.Location = New System.Drawing.Point(7, 7)
        Me.txtRelatorio.MaxLength = 999999
        Me.txtRelatorio.Multiline = True
        Me.txtRelatorio.Name = "txtRelatorio"
        Me.txtRelatorio.Size = New System.Drawing.Size(500, 108)
        Me.txtRelatorio.TabIndex = 0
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
        Me.btnInserir.Location = New System.Drawing.Point(410, 271)
        Me.btnInserir.Name = "btnInserir"
        Me.btnInserir.Size = New System.Drawing.Size(107, 28)
        Me.btnInserir.TabIndex = 16
        Me.btnInserir.Text = "Salvar"
        Me.btnInserir.UseVisualStyleBackColor = True
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.label2.Location = New System.Drawing.Point(7, 60)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(398, 14)
        Me.label2.TabIndex = 8
        Me.label2.Text = "Use o campo a seguir para registrar o relatório do assistente:"
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel1.Controls.Add(Me.btnCancelar)
        Me.panel1.Controls.Add(Me.lblCaracteres)
        Me.panel1.Controls.Add(Me.panel3)
        Me.panel1.Controls.Add(Me.panel2)
        Me.panel1.Controls.Add(Me.btnInserir)
        Me.panel1.Controls.Add(Me.label2)
        Me.panel1.Controls.Add(Me.label1)
        Me.panel1.Controls.Add(Me.shapeContainer1)
        Me.panel1.Location = New System.Drawing.Point(5, 6)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(526, 312)
        Me.panel1.TabIndex = 7
        '
        'btnCancelar
        '
        Me.btnCancelar.BackgroundImage = CType(resources.GetObject("btnCancelar.BackgroundImage"), System.Drawing.Image)
        Me.btnCancelar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancelar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnCancelar.FlatAppearance.BorderSize = 0
        Me.btnCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelar.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.ForeColor = System.Drawing.Color.White
        Me.btnCancelar.Location = New System.Drawing.Point(298, 271)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(107, 28)
        Me.btnCancelar.TabIndex = 21
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'lblCaracteres
        '
        Me.lblCaracteres.ForeColor = System.Drawing.Color.White
        Me.lblCaracteres.Location = New System.Drawing.Point(478, 61)
        Me.lblCaracteres.Name = "lblCaracteres"
        Me.lblCaracteres.Size = New System.Drawing.Size(39, 23)
        Me.lblCaracteres.TabIndex = 20
        Me.lblCaracteres.Text = "0"
        Me.lblCaracteres.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'panel3
        '
        Me.panel3.BackgroundImage = My.Resources.Resources.fundo_cinza_inferior_observacao
        Me.panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panel3.Controls.Add(Me.txtSenha)
        Me.panel3.Controls.Add(Me.lblSenha)
        Me.panel3.Controls.Add(Me.txtLogin)
        Me.panel3.Controls.Add(Me.lblLogin)
        Me.panel3.Location = New System.Drawing.Point(3, 214)
        Me.panel3.Name = "panel3"
        Me.panel3.Size = New System.Drawing.Size(514, 44)
        Me.panel3.TabIndex = 19
        '
        'txtSenha
        '
        Me.txtSenha.Location = New System.Drawing.Point(213, 10)
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenha.Size = New System.Drawing.Size(100, 20)
        Me.txtSenha.TabIndex = 22
        Me.txtSenha.UseSystemPasswordChar = True
        '
        'lblSenha
        '
        Me.lblSenha.AutoSize = True
        Me.lblSenha.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSenha.ForeColor = System.Drawing.Color.White
        Me.lblSenha.Location = New System.Drawing.Point(161, 12)
        Me.lblSenha.Name = "lblSenha"
        Me.lblSenha.Size = New System.Drawing.Size(46, 15)
        Me.lblSenha.TabIndex = 21
        Me.lblSenha.Text = "Senha:"
        '
        'txtLogin
        '
        Me.txtLogin.Location = New System.Drawing.Point(55, 10)
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(100, 20)
        Me.txtLogin.TabIndex = 20
        '
        'lblLogin
        '
        Me.lblLogin.AutoSize = True
        Me.lblLogin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogin.ForeColor = System.Drawing.Color.White
        Me.lblLogin.Location = New System.Drawing.Point(8, 12)
        Me.lblLogin.Name = "lblLogin"
        Me.lblLogin.Size = New System.Drawing.Size(41, 15)
        Me.lblLogin.TabIndex = 19
        Me.lblLogin.Text = "Login:"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.label1.Location = New System.Drawing.Point(176, 13)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(210, 18)
        Me.label1.TabIndex = 7
        Me.label1.Text = "Relatório do Assistente"
        '
        'shapeContainer1
        '
        Me.shapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.shapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.shapeContainer1.Name = "shapeContainer1"
        Me.shapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.lineShape2, Me.lineShape1})
        Me.shapeContainer1.Size = New System.Drawing.Size(526, 312)
        Me.shapeContainer1.TabIndex = 6
        Me.shapeContainer1.TabStop = False
        '
        'lineShape2
        '
        Me.lineShape2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.lineShape2.BorderWidth = 2
        Me.lineShape2.Name = "lineShape2"
        Me.lineShape2.X1 = -2
        Me.lineShape2.X2 = 518
        Me.lineShape2.Y1 = 209
        Me.lineShape2.Y2 = 209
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
        'frmRelatorioAssistente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(535, 324)
        Me.ControlBox = False
        Me.Controls.Add(Me.panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRelatorioAssistente"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório do Assistente"
        Me.panel2.ResumeLayout(False)
        Me.panel2.PerformLayout()
        Me.panel1.ResumeLayout(False)
        Me.panel1.PerformLayout()
        Me.panel3.ResumeLayout(False)
        Me.panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents panel2 As System.Windows.Forms.Panel
    Private WithEvents btnInserir As btnPadrao
    Private WithEvents txtRelatorio As System.Windows.Forms.TextBox
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents lblCaracteres As System.Windows.Forms.Label
    Private WithEvents panel3 As System.Windows.Forms.Panel
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents shapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents lineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents lineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents txtSenha As System.Windows.Forms.TextBox
    Private WithEvents lblSenha As System.Windows.Forms.Label
    Private WithEvents txtLogin As System.Windows.Forms.TextBox
    Private WithEvents lblLogin As System.Windows.Forms.Label
    Private WithEvents btnCancelar As btnPadrao
End Class
