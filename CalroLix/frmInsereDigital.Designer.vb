<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInsereDigital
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
        Me.pbPrint4 = New System.Windows.Forms.PictureBox()
        Me.pbPrint3 = New System.Windows.Forms.PictureBox()
        Me.pbPrint2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtSenha = New System.Windows.Forms.TextBox()
        Me.txtLogin = New System.Windows.Forms.TextBox()
        Me.lblSenha = New System.Windows.Forms.Label()
        Me.lblLogin = New System.Windows.Forms.Label()
        Me.pbPrint1 = New System.Windows.Forms.PictureBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.ckbRightIndex = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ckbLeftIndex = New System.Windows.Forms.CheckBox()
        Me.btnSubmit = New System.Windows.Forms.Button()
        CType(Me.pbPrint4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPrint3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPrint2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pbPrint1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbPrint4
        '
        Me.pbPrint4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbPrint4.Location = New System.Drawing.Point(256, 159)
        Me.pbPrint4.Name = "pbPrint4"
        Me.pbPrint4.Size = New System.Drawing.Size(74, 78)
        Me.pbPrint4.TabIndex = 10
        Me.pbPrint4.TabStop = False
        '
        'pbPrint3
        '
        Me.pbPrint3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbPrint3.Location = New System.Drawing.Point(176, 159)
        Me.pbPrint3.Name = "pbPrint3"
        Me.pbPrint3.Size = New System.Drawing.Size(74, 78)
        Me.pbPrint3.TabIndex = 9
        Me.pbPrint3.TabStop = False
        '
        'pbPrint2
        '
        Me.pbPrint2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbPrint2.Location = New System.Drawing.Point(95, 159)
        Me.pbPrint2.Name = "pbPrint2"
        Me.pbPrint2.Size = New System.Drawing.Size(74, 78)
        Me.pbPrint2.TabIndex = 8
        Me.pbPrint2.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtSenha)
        Me.GroupBox1.Controls.Add(Me.txtLogin)
        Me.GroupBox1.Controls.Add(Me.lblSenha)
        Me.GroupBox1.Controls.Add(Me.lblLogin)
        Me.GroupBox1.Controls.Add(Me.pbPrint4)
        Me.GroupBox1.Controls.Add(Me.pbPrint3)
        Me.GroupBox1.Controls.Add(Me.pbPrint2)
        Me.GroupBox1.Controls.Add(Me.pbPrint1)
        Me.GroupBox1.Controls.Add(Me.lblInfo)
        Me.GroupBox1.Controls.Add(Me.ckbRightIndex)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.ckbLeftIndex)
        Me.GroupBox1.Controls.Add(Me.btnSubmit)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(337, 314)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Todos os campos são necessários"
        '
        'txtSenha
        '
        Me.txtSenha.Location = New System.Drawing.Point(75, 72)
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenha.Size = New System.Drawing.Size(255, 23)
        Me.txtSenha.TabIndex = 15
        '
        'txtLogin
        '
        Me.txtLogin.Location = New System.Drawing.Point(75, 27)
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(255, 23)
        Me.txtLogin.TabIndex = 14
        '
        'lblSenha
        '
        Me.lblSenha.AutoSize = True
        Me.lblSenha.Location = New System.Drawing.Point(7, 75)
        Me.lblSenha.Name = "lblSenha"
        Me.lblSenha.Size = New System.Drawing.Size(53, 17)
        Me.lblSenha.TabIndex = 13
        Me.lblSenha.Text = "Senha:"
        '
        'lblLogin
        '
        Me.lblLogin.AutoSize = True
        Me.lblLogin.Location = New System.Drawing.Point(7, 30)
        Me.lblLogin.Name = "lblLogin"
        Me.lblLogin.Size = New System.Drawing.Size(47, 17)
        Me.lblLogin.TabIndex = 12
        Me.lblLogin.Text = "Login:"
        '
        'pbPrint1
        '
        Me.pbPrint1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbPrint1.Location = New System.Drawing.Point(15, 159)
        Me.pbPrint1.Name = "pbPrint1"
        Me.pbPrint1.Size = New System.Drawing.Size(74, 78)
        Me.pbPrint1.TabIndex = 7
        Me.pbPrint1.TabStop = False
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(16, 240)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(234, 69)
        Me.lblInfo.TabIndex = 6
        '
        'ckbRightIndex
        '
        Me.ckbRightIndex.AutoSize = True
        Me.ckbRightIndex.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbRightIndex.Location = New System.Drawing.Point(220, 117)
        Me.ckbRightIndex.Name = "ckbRightIndex"
        Me.ckbRightIndex.Size = New System.Drawing.Size(99, 21)
        Me.ckbRightIndex.TabIndex = 3
        Me.ckbRightIndex.Text = "Secundário"
        Me.ckbRightIndex.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 117)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(117, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Cadastrar dedos:"
        '
        'ckbLeftIndex
        '
        Me.ckbLeftIndex.AutoSize = True
        Me.ckbLeftIndex.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbLeftIndex.Location = New System.Drawing.Point(135, 117)
        Me.ckbLeftIndex.Name = "ckbLeftIndex"
        Me.ckbLeftIndex.Size = New System.Drawing.Size(79, 21)
        Me.ckbLeftIndex.TabIndex = 2
        Me.ckbLeftIndex.Text = "Primário"
        Me.ckbLeftIndex.UseVisualStyleBackColor = True
        '
        'btnSubmit
        '
        Me.btnSubmit.AutoSize = True
        Me.btnSubmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSubmit.Location = New System.Drawing.Point(250, 243)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(80, 66)
        Me.btnSubmit.TabIndex = 4
        Me.btnSubmit.Text = "Cadastrar"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'frmInsereDigital
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(347, 323)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmInsereDigital"
        Me.Text = "Inserir Digital"
        CType(Me.pbPrint4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPrint3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPrint2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pbPrint1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbPrint4 As System.Windows.Forms.PictureBox
    Friend WithEvents pbPrint3 As System.Windows.Forms.PictureBox
    Friend WithEvents pbPrint2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents pbPrint1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents ckbRightIndex As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ckbLeftIndex As System.Windows.Forms.CheckBox
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents txtSenha As System.Windows.Forms.TextBox
    Friend WithEvents txtLogin As System.Windows.Forms.TextBox
    Friend WithEvents lblSenha As System.Windows.Forms.Label
    Friend WithEvents lblLogin As System.Windows.Forms.Label
End Class
