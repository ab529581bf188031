<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProxy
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

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlB = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.btnSalvar = New System.Windows.Forms.Button()
        Me.rbGenerico = New System.Windows.Forms.RadioButton()
        Me.rbHTTP = New System.Windows.Forms.RadioButton()
        Me.LblHost = New System.Windows.Forms.Label()
        Me.txtHost = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPorta = New System.Windows.Forms.TextBox()
        Me.txtUsuario = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSenha = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlHTTP = New System.Windows.Forms.Panel()
        Me.pnlB.SuspendLayout()
        Me.panel1.SuspendLayout()
        Me.pnlHTTP.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlB
        '
        Me.pnlB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pnlB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlB.Controls.Add(Me.Label1)
        Me.pnlB.Location = New System.Drawing.Point(1, 38)
        Me.pnlB.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlB.Name = "pnlB"
        Me.pnlB.Size = New System.Drawing.Size(374, 23)
        Me.pnlB.TabIndex = 25
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.Label1.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Label1.Location = New System.Drawing.Point(0, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(374, 19)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Caso necessário, defina aqui as configurações de proxy"
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel1.Controls.Add(Me.lblTitulo)
        Me.panel1.Location = New System.Drawing.Point(1, 0)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(376, 36)
        Me.panel1.TabIndex = 22
        '
        'lblTitulo
        '
        Me.lblTitulo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitulo.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.lblTitulo.Location = New System.Drawing.Point(3, 7)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(373, 18)
        Me.lblTitulo.TabIndex = 20
        Me.lblTitulo.Text = "Proxy"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSalvar
        '
        Me.btnSalvar.BackColor = System.Drawing.Color.White
        Me.btnSalvar.Location = New System.Drawing.Point(152, 210)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(75, 23)
        Me.btnSalvar.TabIndex = 26
        Me.btnSalvar.Text = "Ok"
        Me.btnSalvar.UseVisualStyleBackColor = False
        '
        'rbGenerico
        '
        Me.rbGenerico.AutoSize = True
        Me.rbGenerico.ForeColor = System.Drawing.Color.White
        Me.rbGenerico.Location = New System.Drawing.Point(5, 69)
        Me.rbGenerico.Name = "rbGenerico"
        Me.rbGenerico.Size = New System.Drawing.Size(68, 17)
        Me.rbGenerico.TabIndex = 27
        Me.rbGenerico.TabStop = True
        Me.rbGenerico.Text = "Genérico"
        Me.rbGenerico.UseVisualStyleBackColor = True
        '
        'rbHTTP
        '
        Me.rbHTTP.AutoSize = True
        Me.rbHTTP.ForeColor = System.Drawing.Color.White
        Me.rbHTTP.Location = New System.Drawing.Point(5, 92)
        Me.rbHTTP.Name = "rbHTTP"
        Me.rbHTTP.Size = New System.Drawing.Size(54, 17)
        Me.rbHTTP.TabIndex = 28
        Me.rbHTTP.TabStop = True
        Me.rbHTTP.Text = "HTTP"
        Me.rbHTTP.UseVisualStyleBackColor = True
        '
        'LblHost
        '
        Me.LblHost.AutoSize = True
        Me.LblHost.ForeColor = System.Drawing.Color.White
        Me.LblHost.Location = New System.Drawing.Point(3, 10)
        Me.LblHost.Name = "LblHost"
        Me.LblHost.Size = New System.Drawing.Size(32, 13)
        Me.LblHost.TabIndex = 29
        Me.LblHost.Text = "Host:"
        '
        'txtHost
        '
        Me.txtHost.Location = New System.Drawing.Point(50, 7)
        Me.txtHost.Name = "txtHost"
        Me.txtHost.Size = New System.Drawing.Size(215, 20)
        Me.txtHost.TabIndex = 30
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(271, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Porta:"
        '
        'txtPorta
        '
        Me.txtPorta.Location = New System.Drawing.Point(312, 7)
        Me.txtPorta.Name = "txtPorta"
        Me.txtPorta.Size = New System.Drawing.Size(52, 20)
        Me.txtPorta.TabIndex = 32
        '
        'txtUsuario
        '
        Me.txtUsuario.Location = New System.Drawing.Point(50, 33)
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.Size = New System.Drawing.Size(215, 20)
        Me.txtUsuario.TabIndex = 34
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(3, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Usuário:"
        '
        'txtSenha
        '
        Me.txtSenha.Location = New System.Drawing.Point(50, 59)
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.Size = New System.Drawing.Size(215, 20)
        Me.txtSenha.TabIndex = 36
        Me.txtSenha.UseSystemPasswordChar = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(3, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Senha:"
        '
        'pnlHTTP
        '
        Me.pnlHTTP.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlHTTP.Controls.Add(Me.LblHost)
        Me.pnlHTTP.Controls.Add(Me.txtSenha)
        Me.pnlHTTP.Controls.Add(Me.txtHost)
        Me.pnlHTTP.Controls.Add(Me.Label4)
        Me.pnlHTTP.Controls.Add(Me.Label2)
        Me.pnlHTTP.Controls.Add(Me.txtUsuario)
        Me.pnlHTTP.Controls.Add(Me.txtPorta)
        Me.pnlHTTP.Controls.Add(Me.Label3)
        Me.pnlHTTP.Location = New System.Drawing.Point(1, 116)
        Me.pnlHTTP.Name = "pnlHTTP"
        Me.pnlHTTP.Size = New System.Drawing.Size(374, 88)
        Me.pnlHTTP.TabIndex = 37
        '
        'frmProxy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(377, 240)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlHTTP)
        Me.Controls.Add(Me.rbHTTP)
        Me.Controls.Add(Me.rbGenerico)
        Me.Controls.Add(Me.btnSalvar)
        Me.Controls.Add(Me.pnlB)
        Me.Controls.Add(Me.panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProxy"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pnlB.ResumeLayout(False)
        Me.panel1.ResumeLayout(False)
        Me.pnlHTTP.ResumeLayout(False)
        Me.pnlHTTP.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents pnlB As System.Windows.Forms.Panel
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSalvar As System.Windows.Forms.Button
    Private WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbGenerico As System.Windows.Forms.RadioButton
    Friend WithEvents rbHTTP As System.Windows.Forms.RadioButton
    Friend WithEvents LblHost As System.Windows.Forms.Label
    Friend WithEvents txtHost As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPorta As System.Windows.Forms.TextBox
    Friend WithEvents txtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSenha As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pnlHTTP As System.Windows.Forms.Panel
End Class
