<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrincipalSistema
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipalSistema))
        Me.btnBordero = New System.Windows.Forms.Button()
        Me.btnValidarSumula = New System.Windows.Forms.Button()
        Me.btnTransferirJogo = New System.Windows.Forms.Button()
        Me.panel9 = New System.Windows.Forms.Panel()
        Me.lblUsuarioLogado = New System.Windows.Forms.Label()
        Me.lblInformacoesGerais = New System.Windows.Forms.Label()
        Me.pbFederacao = New System.Windows.Forms.PictureBox()
        Me.btnCarregarJogos = New System.Windows.Forms.Button()
        Me.panel8 = New System.Windows.Forms.Panel()
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.btnVideo = New System.Windows.Forms.Button()
        Me.btnDigital = New System.Windows.Forms.Button()
        Me.pnlTop2 = New System.Windows.Forms.Panel()
        Me.btnGerenciamentoJogos = New System.Windows.Forms.Button()
        Me.btnInsereDigital = New System.Windows.Forms.Button()
        Me.btnBaixarJogo = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.panel9.SuspendLayout()
        CType(Me.pbFederacao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel8.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        Me.pnlTop2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnBordero
        '
        Me.btnBordero.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBordero.FlatAppearance.BorderSize = 0
        Me.btnBordero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBordero.Font = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnBordero.ForeColor = System.Drawing.SystemColors.Control
        Me.btnBordero.Location = New System.Drawing.Point(450, -2)
        Me.btnBordero.Name = "btnBordero"
        Me.btnBordero.Size = New System.Drawing.Size(113, 53)
        Me.btnBordero.TabIndex = 8
        Me.btnBordero.Text = "BORDERO"
        Me.btnBordero.UseVisualStyleBackColor = True
        '
        'btnValidarSumula
        '
        Me.btnValidarSumula.FlatAppearance.BorderSize = 0
        Me.btnValidarSumula.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidarSumula.Font = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnValidarSumula.ForeColor = System.Drawing.SystemColors.Control
        Me.btnValidarSumula.Location = New System.Drawing.Point(111, -2)
        Me.btnValidarSumula.Name = "btnValidarSumula"
        Me.btnValidarSumula.Size = New System.Drawing.Size(113, 53)
        Me.btnValidarSumula.TabIndex = 5
        Me.btnValidarSumula.Text = "FINALIZAR SÚMULA"
        Me.btnValidarSumula.UseVisualStyleBackColor = True
        '
        'btnTransferirJogo
        '
        Me.btnTransferirJogo.Enabled = False
        Me.btnTransferirJogo.FlatAppearance.BorderSize = 0
        Me.btnTransferirJogo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTransferirJogo.Font = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnTransferirJogo.ForeColor = System.Drawing.SystemColors.Control
        Me.btnTransferirJogo.Location = New System.Drawing.Point(224, -2)
        Me.btnTransferirJogo.Name = "btnTransferirJogo"
        Me.btnTransferirJogo.Size = New System.Drawing.Size(113, 53)
        Me.btnTransferirJogo.TabIndex = 2
        Me.btnTransferirJogo.Text = "EXPORTAR JOGO"
        Me.btnTransferirJogo.UseVisualStyleBackColor = True
        '
        'panel9
        '
        Me.panel9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panel9.AutoSize = True
        Me.panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel9.Controls.Add(Me.lblUsuarioLogado)
        Me.panel9.Controls.Add(Me.lblInformacoesGerais)
        Me.panel9.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.panel9.Location = New System.Drawing.Point(173, 59)
        Me.panel9.Margin = New System.Windows.Forms.Padding(0)
        Me.panel9.Name = "panel9"
        Me.panel9.Size = New System.Drawing.Size(816, 31)
        Me.panel9.TabIndex = 7
        '
        'lblUsuarioLogado
        '
        Me.lblUsuarioLogado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUsuarioLogado.AutoSize = True
        Me.lblUsuarioLogado.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblUsuarioLogado.ForeColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.lblUsuarioLogado.Location = New System.Drawing.Point(104, 8)
        Me.lblUsuarioLogado.Name = "lblUsuarioLogado"
        Me.lblUsuarioLogado.Size = New System.Drawing.Size(131, 16)
        Me.lblUsuarioLogado.TabIndex = 1
        Me.lblUsuarioLogado.Text = "lblUsuarioLogado"
        Me.lblUsuarioLogado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInformacoesGerais
        '
        Me.lblInformacoesGerais.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblInformacoesGerais.AutoSize = True
        Me.lblInformacoesGerais.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblInformacoesGerais.ForeColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.lblInformacoesGerais.Location = New System.Drawing.Point(6, 8)
        Me.lblInformacoesGerais.Name = "lblInformacoesGerais"
        Me.lblInformacoesGerais.Size = New System.Drawing.Size(105, 16)
        Me.lblInformacoesGerais.TabIndex = 0
        Me.lblInformacoesGerais.Text = "Bem vindo(a):"
        '
        'pbFederacao
        '
        Me.pbFederacao.BackColor = System.Drawing.Color.Transparent
        Me.pbFederacao.Image = My.Resources.Resources.logo_ESUMULA
        Me.pbFederacao.Location = New System.Drawing.Point(19, 6)
        Me.pbFederacao.Name = "pbFederacao"
        Me.pbFederacao.Size = New System.Drawing.Size(137, 78)
        Me.pbFederacao.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbFederacao.TabIndex = 0
        Me.pbFederacao.TabStop = False
        '
        'btnCarregarJogos
        '
        Me.btnCarregarJogos.FlatAppearance.BorderSize = 0
        Me.btnCarregarJogos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCarregarJogos.Font = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnCarregarJogos.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCarregarJogos.Location = New System.Drawing.Point(-2, -2)
        Me.btnCarregarJogos.Name = "btnCarregarJogos"
        Me.btnCarregarJogos.Size = New System.Drawing.Size(113, 53)
        Me.btnCarregarJogos.TabIndex = 1
        Me.btnCarregarJogos.Text = "JOGO"
        Me.btnCarregarJogos.UseVisualStyleBackColor = True
        '
        'panel8
        '
        Me.panel8.BackgroundImage = CType(resources.GetObject("panel8.BackgroundImage"), System.Drawing.Image)
        Me.panel8.Controls.Add(Me.pbFederacao)
        Me.panel8.Location = New System.Drawing.Point(0, 0)
        Me.panel8.Name = "panel8"
        Me.panel8.Size = New System.Drawing.Size(172, 100)
        Me.panel8.TabIndex = 5
        '
        'pnlTop
        '
        Me.pnlTop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTop.BackgroundImage = CType(resources.GetObject("pnlTop.BackgroundImage"), System.Drawing.Image)
        Me.pnlTop.Controls.Add(Me.btnVideo)
        Me.pnlTop.Controls.Add(Me.btnDigital)
        Me.pnlTop.Controls.Add(Me.btnBordero)
        Me.pnlTop.Controls.Add(Me.btnValidarSumula)
        Me.pnlTop.Controls.Add(Me.btnTransferirJogo)
        Me.pnlTop.Controls.Add(Me.btnCarregarJogos)
        Me.pnlTop.Location = New System.Drawing.Point(173, 1)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(679, 54)
        Me.pnlTop.TabIndex = 4
        '
        'btnVideo
        '
        Me.btnVideo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVideo.FlatAppearance.BorderSize = 0
        Me.btnVideo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVideo.Font = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnVideo.ForeColor = System.Drawing.SystemColors.Control
        Me.btnVideo.Location = New System.Drawing.Point(563, -2)
        Me.btnVideo.Name = "btnVideo"
        Me.btnVideo.Size = New System.Drawing.Size(113, 53)
        Me.btnVideo.TabIndex = 11
        Me.btnVideo.Text = "VIDEO"
        Me.btnVideo.UseVisualStyleBackColor = True
        Me.btnVideo.Visible = False
        '
        'btnDigital
        '
        Me.btnDigital.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDigital.FlatAppearance.BorderSize = 0
        Me.btnDigital.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDigital.Font = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnDigital.ForeColor = System.Drawing.SystemColors.Control
        Me.btnDigital.Location = New System.Drawing.Point(337, -2)
        Me.btnDigital.Name = "btnDigital"
        Me.btnDigital.Size = New System.Drawing.Size(113, 53)
        Me.btnDigital.TabIndex = 10
        Me.btnDigital.Text = "CADASTRAR DIGITAL"
        Me.btnDigital.UseVisualStyleBackColor = True
        '
        'pnlTop2
        '
        Me.pnlTop2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTop2.BackgroundImage = CType(resources.GetObject("pnlTop2.BackgroundImage"), System.Drawing.Image)
        Me.pnlTop2.Controls.Add(Me.btnGerenciamentoJogos)
        Me.pnlTop2.Controls.Add(Me.btnInsereDigital)
        Me.pnlTop2.Controls.Add(Me.btnBaixarJogo)
        Me.pnlTop2.Location = New System.Drawing.Point(173, 2)
        Me.pnlTop2.Name = "pnlTop2"
        Me.pnlTop2.Size = New System.Drawing.Size(679, 54)
        Me.pnlTop2.TabIndex = 9
        '
        'btnGerenciamentoJogos
        '
        Me.btnGerenciamentoJogos.FlatAppearance.BorderSize = 0
        Me.btnGerenciamentoJogos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGerenciamentoJogos.Font = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnGerenciamentoJogos.ForeColor = System.Drawing.SystemColors.Control
        Me.btnGerenciamentoJogos.Location = New System.Drawing.Point(224, 0)
        Me.btnGerenciamentoJogos.Name = "btnGerenciamentoJogos"
        Me.btnGerenciamentoJogos.Size = New System.Drawing.Size(119, 53)
        Me.btnGerenciamentoJogos.TabIndex = 9
        Me.btnGerenciamentoJogos.Text = "GERENCIAMENTO DE JOGOS"
        Me.btnGerenciamentoJogos.UseVisualStyleBackColor = True
        '
        'btnInsereDigital
        '
        Me.btnInsereDigital.FlatAppearance.BorderSize = 0
        Me.btnInsereDigital.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsereDigital.Font = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnInsereDigital.ForeColor = System.Drawing.SystemColors.Control
        Me.btnInsereDigital.Location = New System.Drawing.Point(111, -1)
        Me.btnInsereDigital.Name = "btnInsereDigital"
        Me.btnInsereDigital.Size = New System.Drawing.Size(113, 53)
        Me.btnInsereDigital.TabIndex = 8
        Me.btnInsereDigital.Text = "CADASTRAR DIGITAL"
        Me.btnInsereDigital.UseVisualStyleBackColor = True
        '
        'btnBaixarJogo
        '
        Me.btnBaixarJogo.FlatAppearance.BorderSize = 0
        Me.btnBaixarJogo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBaixarJogo.Font = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnBaixarJogo.ForeColor = System.Drawing.SystemColors.Control
        Me.btnBaixarJogo.Location = New System.Drawing.Point(-2, -1)
        Me.btnBaixarJogo.Name = "btnBaixarJogo"
        Me.btnBaixarJogo.Size = New System.Drawing.Size(113, 53)
        Me.btnBaixarJogo.TabIndex = 1
        Me.btnBaixarJogo.Text = "JOGOS PARA DOWNLOAD"
        Me.btnBaixarJogo.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Button1.Location = New System.Drawing.Point(5, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(61, 44)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "Minimizar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSair.BackgroundImage = CType(resources.GetObject("btnSair.BackgroundImage"), System.Drawing.Image)
        Me.btnSair.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSair.FlatAppearance.BorderSize = 0
        Me.btnSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSair.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSair.Location = New System.Drawing.Point(72, 3)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(61, 44)
        Me.btnSair.TabIndex = 11
        Me.btnSair.Text = "Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.Controls.Add(Me.btnSair)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Location = New System.Drawing.Point(853, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(136, 54)
        Me.Panel1.TabIndex = 10
        '
        'frmPrincipalSistema
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = False
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(998, 598)
        Me.Controls.Add(Me.pnlTop2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.panel8)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.panel9)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.IsMdiContainer = True
        Me.Name = "frmPrincipalSistema"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "E-Súmula"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.panel9.ResumeLayout(False)
        Me.panel9.PerformLayout()
        CType(Me.pbFederacao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel8.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents btnBordero As System.Windows.Forms.Button
    Private WithEvents btnValidarSumula As System.Windows.Forms.Button
    Private WithEvents btnTransferirJogo As System.Windows.Forms.Button
    Private WithEvents panel9 As System.Windows.Forms.Panel
    Private WithEvents lblUsuarioLogado As System.Windows.Forms.Label
    Private WithEvents lblInformacoesGerais As System.Windows.Forms.Label
    Private WithEvents pbFederacao As System.Windows.Forms.PictureBox
    Private WithEvents panel8 As System.Windows.Forms.Panel
    Private WithEvents pnlTop As System.Windows.Forms.Panel
    Private WithEvents pnlTop2 As System.Windows.Forms.Panel
    Private WithEvents btnBaixarJogo As System.Windows.Forms.Button
    Private WithEvents btnCarregarJogos As System.Windows.Forms.Button
    Private WithEvents btnDigital As System.Windows.Forms.Button
    Private WithEvents btnInsereDigital As System.Windows.Forms.Button
    Private WithEvents Button1 As Windows.Forms.Button
    Private WithEvents btnSair As Windows.Forms.Button
    Private WithEvents Panel1 As Windows.Forms.Panel
    Private WithEvents btnVideo As Windows.Forms.Button
    Private WithEvents btnGerenciamentoJogos As Windows.Forms.Button
End Class
