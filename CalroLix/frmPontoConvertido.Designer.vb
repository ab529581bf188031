<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPontoConvertido
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário substituindo o método Dispose.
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPontoConvertido))
    Me.panel1 = New System.Windows.Forms.Panel()
    Me.gbArremesso3 = New System.Windows.Forms.GroupBox()
    Me.chkArremesso3 = New System.Windows.Forms.CheckBox()
    Me.gbArremesso2 = New System.Windows.Forms.GroupBox()
    Me.chkArremesso2 = New System.Windows.Forms.CheckBox()
    Me.gbArremesso1 = New System.Windows.Forms.GroupBox()
    Me.chkArremesso1 = New System.Windows.Forms.CheckBox()
    Me.lblNomJogadorSelecionado = New System.Windows.Forms.Label()
    Me.lblAviso = New System.Windows.Forms.Label()
    Me.lblNomeJogador = New System.Windows.Forms.Label()
    Me.btnConfirmarArremessos = New CalroLix.btnPadrao(Me.components)
    Me.btnCancelar = New CalroLix.btnPadrao(Me.components)
    Me.btnSim = New CalroLix.btnPadrao(Me.components)
    Me.btnNao = New CalroLix.btnPadrao(Me.components)
    Me.panel1.SuspendLayout()
    Me.gbArremesso3.SuspendLayout()
    Me.gbArremesso2.SuspendLayout()
    Me.gbArremesso1.SuspendLayout()
    Me.SuspendLayout()
    '
    'panel1
    '
    Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(76,Byte),Integer), CType(CType(76,Byte),Integer), CType(CType(76,Byte),Integer))
    Me.panel1.Controls.Add(Me.btnConfirmarArremessos)
    Me.panel1.Controls.Add(Me.btnCancelar)
    Me.panel1.Controls.Add(Me.gbArremesso3)
    Me.panel1.Controls.Add(Me.gbArremesso2)
    Me.panel1.Controls.Add(Me.gbArremesso1)
    Me.panel1.Controls.Add(Me.btnSim)
    Me.panel1.Controls.Add(Me.lblNomJogadorSelecionado)
    Me.panel1.Controls.Add(Me.lblAviso)
    Me.panel1.Controls.Add(Me.lblNomeJogador)
    Me.panel1.Controls.Add(Me.btnNao)
    Me.panel1.Location = New System.Drawing.Point(2, 1)
    Me.panel1.Name = "panel1"
    Me.panel1.Size = New System.Drawing.Size(517, 330)
    Me.panel1.TabIndex = 13
    '
    'gbArremesso3
    '
    Me.gbArremesso3.Controls.Add(Me.chkArremesso3)
    Me.gbArremesso3.ForeColor = System.Drawing.Color.White
    Me.gbArremesso3.Location = New System.Drawing.Point(350, 143)
    Me.gbArremesso3.Name = "gbArremesso3"
    Me.gbArremesso3.Size = New System.Drawing.Size(95, 56)
    Me.gbArremesso3.TabIndex = 47
    Me.gbArremesso3.TabStop = false
    Me.gbArremesso3.Text = "3º Arremesso"
    Me.gbArremesso3.Visible = false
    '
    'chkArremesso3
    '
    Me.chkArremesso3.AutoSize = true
    Me.chkArremesso3.Location = New System.Drawing.Point(42, 26)
    Me.chkArremesso3.Name = "chkArremesso3"
    Me.chkArremesso3.Size = New System.Drawing.Size(15, 14)
    Me.chkArremesso3.TabIndex = 40
    Me.chkArremesso3.UseVisualStyleBackColor = true
    '
    'gbArremesso2
    '
    Me.gbArremesso2.Controls.Add(Me.chkArremesso2)
    Me.gbArremesso2.ForeColor = System.Drawing.Color.White
    Me.gbArremesso2.Location = New System.Drawing.Point(210, 143)
    Me.gbArremesso2.Name = "gbArremesso2"
    Me.gbArremesso2.Size = New System.Drawing.Size(95, 56)
    Me.gbArremesso2.TabIndex = 47
    Me.gbArremesso2.TabStop = false
    Me.gbArremesso2.Text = "2º Arremesso"
    Me.gbArremesso2.Visible = false
    '
    'chkArremesso2
    '
    Me.chkArremesso2.AutoSize = true
    Me.chkArremesso2.Location = New System.Drawing.Point(41, 26)
    Me.chkArremesso2.Name = "chkArremesso2"
    Me.chkArremesso2.Size = New System.Drawing.Size(15, 14)
    Me.chkArremesso2.TabIndex = 40
    Me.chkArremesso2.UseVisualStyleBackColor = true
    '
    'gbArremesso1
    '
    Me.gbArremesso1.Controls.Add(Me.chkArremesso1)
    Me.gbArremesso1.ForeColor = System.Drawing.Color.White
    Me.gbArremesso1.Location = New System.Drawing.Point(73, 143)
    Me.gbArremesso1.Name = "gbArremesso1"
    Me.gbArremesso1.Size = New System.Drawing.Size(95, 56)
    Me.gbArremesso1.TabIndex = 46
    Me.gbArremesso1.TabStop = false
    Me.gbArremesso1.Text = "1ª Arremesso"
    Me.gbArremesso1.Visible = false
    '
    'chkArremesso1
    '
    Me.chkArremesso1.AutoSize = true
    Me.chkArremesso1.Location = New System.Drawing.Point(40, 26)
    Me.chkArremesso1.Name = "chkArremesso1"
    Me.chkArremesso1.Size = New System.Drawing.Size(15, 14)
    Me.chkArremesso1.TabIndex = 40
    Me.chkArremesso1.UseVisualStyleBackColor = true
    '
    'lblNomJogadorSelecionado
    '
    Me.lblNomJogadorSelecionado.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.lblNomJogadorSelecionado.Font = New System.Drawing.Font("Verdana", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lblNomJogadorSelecionado.ForeColor = System.Drawing.Color.White
    Me.lblNomJogadorSelecionado.Location = New System.Drawing.Point(10, 46)
    Me.lblNomJogadorSelecionado.Name = "lblNomJogadorSelecionado"
    Me.lblNomJogadorSelecionado.Size = New System.Drawing.Size(492, 33)
    Me.lblNomJogadorSelecionado.TabIndex = 38
    Me.lblNomJogadorSelecionado.Text = "Jogador Selecionado"
    Me.lblNomJogadorSelecionado.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'lblAviso
    '
    Me.lblAviso.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.lblAviso.Font = New System.Drawing.Font("Verdana", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lblAviso.ForeColor = System.Drawing.Color.White
    Me.lblAviso.Location = New System.Drawing.Point(13, 92)
    Me.lblAviso.Name = "lblAviso"
    Me.lblAviso.Size = New System.Drawing.Size(489, 52)
    Me.lblAviso.TabIndex = 37
    Me.lblAviso.Text = "AVISO"
    Me.lblAviso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'lblNomeJogador
    '
    Me.lblNomeJogador.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.lblNomeJogador.Font = New System.Drawing.Font("Verdana", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lblNomeJogador.ForeColor = System.Drawing.Color.FromArgb(CType(CType(207,Byte),Integer), CType(CType(207,Byte),Integer), CType(CType(207,Byte),Integer))
    Me.lblNomeJogador.Location = New System.Drawing.Point(13, 6)
    Me.lblNomeJogador.Name = "lblNomeJogador"
    Me.lblNomeJogador.Size = New System.Drawing.Size(486, 52)
    Me.lblNomeJogador.TabIndex = 36
    Me.lblNomeJogador.Text = "Jogador Selecionado"
    Me.lblNomeJogador.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnConfirmarArremessos
    '
    Me.btnConfirmarArremessos.BackgroundImage = CType(resources.GetObject("btnConfirmarArremessos.BackgroundImage"),System.Drawing.Image)
    Me.btnConfirmarArremessos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.btnConfirmarArremessos.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnConfirmarArremessos.FlatAppearance.BorderSize = 0
    Me.btnConfirmarArremessos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnConfirmarArremessos.Font = New System.Drawing.Font("Verdana", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.btnConfirmarArremessos.ForeColor = System.Drawing.Color.White
    Me.btnConfirmarArremessos.Location = New System.Drawing.Point(392, 218)
    Me.btnConfirmarArremessos.Name = "btnConfirmarArremessos"
    Me.btnConfirmarArremessos.Size = New System.Drawing.Size(107, 49)
    Me.btnConfirmarArremessos.TabIndex = 49
    Me.btnConfirmarArremessos.Text = "Confirmar Arremessos"
    Me.btnConfirmarArremessos.UseVisualStyleBackColor = true
    Me.btnConfirmarArremessos.Visible = false
    '
    'btnCancelar
    '
    Me.btnCancelar.BackgroundImage = CType(resources.GetObject("btnCancelar.BackgroundImage"),System.Drawing.Image)
    Me.btnCancelar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancelar.FlatAppearance.BorderSize = 0
    Me.btnCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnCancelar.Font = New System.Drawing.Font("Verdana", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.btnCancelar.ForeColor = System.Drawing.Color.White
    Me.btnCancelar.Location = New System.Drawing.Point(19, 281)
    Me.btnCancelar.Name = "btnCancelar"
    Me.btnCancelar.Size = New System.Drawing.Size(231, 28)
    Me.btnCancelar.TabIndex = 48
    Me.btnCancelar.Text = "Trocar Jogador da Cobrança"
    Me.btnCancelar.UseVisualStyleBackColor = true
    '
    'btnSim
    '
    Me.btnSim.BackgroundImage = CType(resources.GetObject("btnSim.BackgroundImage"),System.Drawing.Image)
    Me.btnSim.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.btnSim.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnSim.FlatAppearance.BorderSize = 0
    Me.btnSim.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnSim.Font = New System.Drawing.Font("Verdana", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.btnSim.ForeColor = System.Drawing.Color.White
    Me.btnSim.Location = New System.Drawing.Point(395, 161)
    Me.btnSim.Name = "btnSim"
    Me.btnSim.Size = New System.Drawing.Size(107, 28)
    Me.btnSim.TabIndex = 39
    Me.btnSim.Text = "Sim"
    Me.btnSim.UseVisualStyleBackColor = true
    Me.btnSim.Visible = false
    '
    'btnNao
    '
    Me.btnNao.BackgroundImage = CType(resources.GetObject("btnNao.BackgroundImage"),System.Drawing.Image)
    Me.btnNao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.btnNao.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnNao.FlatAppearance.BorderSize = 0
    Me.btnNao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnNao.Font = New System.Drawing.Font("Verdana", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.btnNao.ForeColor = System.Drawing.Color.White
    Me.btnNao.Location = New System.Drawing.Point(19, 161)
    Me.btnNao.Name = "btnNao"
    Me.btnNao.Size = New System.Drawing.Size(107, 28)
    Me.btnNao.TabIndex = 14
    Me.btnNao.Text = "Não"
    Me.btnNao.UseVisualStyleBackColor = true
    Me.btnNao.Visible = false
    '
    'frmPontoConvertido
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(516, 330)
    Me.ControlBox = false
    Me.Controls.Add(Me.panel1)
    Me.Name = "frmPontoConvertido"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Ponto Convertido"
    Me.panel1.ResumeLayout(false)
    Me.gbArremesso3.ResumeLayout(false)
    Me.gbArremesso3.PerformLayout
    Me.gbArremesso2.ResumeLayout(false)
    Me.gbArremesso2.PerformLayout
    Me.gbArremesso1.ResumeLayout(false)
    Me.gbArremesso1.PerformLayout
    Me.ResumeLayout(false)

End Sub
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents btnNao As btnPadrao
    Friend WithEvents cmbAtletas As System.Windows.Forms.ComboBox
    Private WithEvents lblNomeJogador As System.Windows.Forms.Label
    Private WithEvents lblNomJogadorSelecionado As System.Windows.Forms.Label
    Private WithEvents lblAviso As System.Windows.Forms.Label
    Private WithEvents btnSim As btnPadrao
    Friend WithEvents chkArremesso1 As System.Windows.Forms.CheckBox
    Friend WithEvents gbArremesso3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkArremesso3 As System.Windows.Forms.CheckBox
    Friend WithEvents gbArremesso2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkArremesso2 As System.Windows.Forms.CheckBox
    Friend WithEvents gbArremesso1 As System.Windows.Forms.GroupBox
    Private WithEvents btnCancelar As btnPadrao
    Private WithEvents btnConfirmarArremessos As btnPadrao
End Class
