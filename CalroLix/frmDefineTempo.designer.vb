<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDefineTempo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDefineTempo))
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.pnlGol = New System.Windows.Forms.Panel()
        Me.cmbTipoGol = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlMotivo = New System.Windows.Forms.Panel()
        Me.cmbMotivoAmarelo = New System.Windows.Forms.ComboBox()
        Me.txtMotivo = New System.Windows.Forms.TextBox()
        Me.lblMotivo = New System.Windows.Forms.Label()
        Me.txtMinuto = New System.Windows.Forms.TextBox()
        Me.lblTempo = New System.Windows.Forms.Label()
        Me.cmbEtapa = New System.Windows.Forms.ComboBox()
        Me.lblEtapa = New System.Windows.Forms.Label()
        Me.lblInstrucao = New System.Windows.Forms.Label()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.btnDefinir = New CalroLix.btnPadrao(Me.components)
        Me.btnCancelar = New CalroLix.btnPadrao(Me.components)
        Me.panel1.SuspendLayout()
        Me.pnlGol.SuspendLayout()
        Me.pnlMotivo.SuspendLayout()
        Me.SuspendLayout()
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.panel1.Controls.Add(Me.pnlGol)
        Me.panel1.Controls.Add(Me.pnlMotivo)
        Me.panel1.Controls.Add(Me.txtMinuto)
        Me.panel1.Controls.Add(Me.lblTempo)
        Me.panel1.Controls.Add(Me.cmbEtapa)
        Me.panel1.Controls.Add(Me.lblEtapa)
        Me.panel1.Controls.Add(Me.lblInstrucao)
        Me.panel1.Controls.Add(Me.btnDefinir)
        Me.panel1.Controls.Add(Me.lblTitulo)
        Me.panel1.Controls.Add(Me.btnCancelar)
        Me.panel1.Location = New System.Drawing.Point(0, 0)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(469, 227)
        Me.panel1.TabIndex = 14
        '
        'pnlGol
        '
        Me.pnlGol.Controls.Add(Me.cmbTipoGol)
        Me.pnlGol.Controls.Add(Me.Label2)
        Me.pnlGol.ForeColor = System.Drawing.Color.White
        Me.pnlGol.Location = New System.Drawing.Point(3, 93)
        Me.pnlGol.Name = "pnlGol"
        Me.pnlGol.Size = New System.Drawing.Size(461, 44)
        Me.pnlGol.TabIndex = 56
        Me.pnlGol.Visible = False
        '
        'cmbTipoGol
        '
        Me.cmbTipoGol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoGol.FormattingEnabled = True
        Me.cmbTipoGol.Location = New System.Drawing.Point(38, 0)
        Me.cmbTipoGol.Name = "cmbTipoGol"
        Me.cmbTipoGol.Size = New System.Drawing.Size(60, 21)
        Me.cmbTipoGol.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(4, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Tipo:"
        '
        'pnlMotivo
        '
        Me.pnlMotivo.Controls.Add(Me.cmbMotivoAmarelo)
        Me.pnlMotivo.Controls.Add(Me.txtMotivo)
        Me.pnlMotivo.Controls.Add(Me.lblMotivo)
        Me.pnlMotivo.Location = New System.Drawing.Point(3, 94)
        Me.pnlMotivo.Name = "pnlMotivo"
        Me.pnlMotivo.Size = New System.Drawing.Size(461, 44)
        Me.pnlMotivo.TabIndex = 55
        Me.pnlMotivo.Visible = False
        '
        'cmbMotivoAmarelo
        '
        Me.cmbMotivoAmarelo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMotivoAmarelo.FormattingEnabled = True
        Me.cmbMotivoAmarelo.Items.AddRange(New Object() {"- por se exceder na comemoração de um gol;", "- por segurar seu adversário pela camisa;", "- por retardar o reinício do jogo;", "- por conduta anti-desportiva;", "- por entrar no campo de jogo sem autorização do árbitro;", "- por persistir em infringir as regras do jogo;", "- por não respeitar a distância regulamentar no reinício do jogo;", "- por desaprovar de forma desrespeitosa as decisões da arbitragem;", "- por tirar sua camisa durante a partida;", "- por cobrir sua cabeça com a camisa;", "- por calçar as pernas de seu adversário;", "- por praticar jogo brusco;", "- por tocar a bola com as mãos;"})
        Me.cmbMotivoAmarelo.Location = New System.Drawing.Point(46, 4)
        Me.cmbMotivoAmarelo.Name = "cmbMotivoAmarelo"
        Me.cmbMotivoAmarelo.Size = New System.Drawing.Size(406, 21)
        Me.cmbMotivoAmarelo.TabIndex = 2
        Me.cmbMotivoAmarelo.Visible = False
        '
        'txtMotivo
        '
        Me.txtMotivo.Location = New System.Drawing.Point(46, 4)
        Me.txtMotivo.Multiline = True
        Me.txtMotivo.Name = "txtMotivo"
        Me.txtMotivo.Size = New System.Drawing.Size(406, 37)
        Me.txtMotivo.TabIndex = 1
        Me.txtMotivo.Visible = False
        '
        'lblMotivo
        '
        Me.lblMotivo.AutoSize = True
        Me.lblMotivo.Location = New System.Drawing.Point(4, 4)
        Me.lblMotivo.Name = "lblMotivo"
        Me.lblMotivo.Size = New System.Drawing.Size(42, 13)
        Me.lblMotivo.TabIndex = 0
        Me.lblMotivo.Text = "Motivo:"
        '
        'txtMinuto
        '
        Me.txtMinuto.Location = New System.Drawing.Point(262, 158)
        Me.txtMinuto.MaxLength = 2
        Me.txtMinuto.Name = "txtMinuto"
        Me.txtMinuto.Size = New System.Drawing.Size(30, 20)
        Me.txtMinuto.TabIndex = 53
        '
        'lblTempo
        '
        Me.lblTempo.AutoSize = True
        Me.lblTempo.ForeColor = System.Drawing.Color.White
        Me.lblTempo.Location = New System.Drawing.Point(215, 162)
        Me.lblTempo.Name = "lblTempo"
        Me.lblTempo.Size = New System.Drawing.Size(43, 13)
        Me.lblTempo.TabIndex = 52
        Me.lblTempo.Text = "Tempo:"
        '
        'cmbEtapa
        '
        Me.cmbEtapa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEtapa.FormattingEnabled = True
        Me.cmbEtapa.Location = New System.Drawing.Point(149, 157)
        Me.cmbEtapa.Name = "cmbEtapa"
        Me.cmbEtapa.Size = New System.Drawing.Size(54, 21)
        Me.cmbEtapa.TabIndex = 51
        '
        'lblEtapa
        '
        Me.lblEtapa.AutoSize = True
        Me.lblEtapa.ForeColor = System.Drawing.Color.White
        Me.lblEtapa.Location = New System.Drawing.Point(105, 162)
        Me.lblEtapa.Name = "lblEtapa"
        Me.lblEtapa.Size = New System.Drawing.Size(38, 13)
        Me.lblEtapa.TabIndex = 50
        Me.lblEtapa.Text = "Etapa:"
        '
        'lblInstrucao
        '
        Me.lblInstrucao.AutoSize = True
        Me.lblInstrucao.ForeColor = System.Drawing.Color.White
        Me.lblInstrucao.Location = New System.Drawing.Point(11, 49)
        Me.lblInstrucao.Name = "lblInstrucao"
        Me.lblInstrucao.Size = New System.Drawing.Size(56, 13)
        Me.lblInstrucao.TabIndex = 49
        Me.lblInstrucao.Text = "Instruções"
        '
        'lblTitulo
        '
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.lblTitulo.Location = New System.Drawing.Point(101, 6)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(258, 25)
        Me.lblTitulo.TabIndex = 15
        Me.lblTitulo.Text = "DEFINIÇÃO DE TEMPO"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnDefinir
        '
        Me.btnDefinir.BackgroundImage = CType(resources.GetObject("btnDefinir.BackgroundImage"), System.Drawing.Image)
        Me.btnDefinir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDefinir.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnDefinir.FlatAppearance.BorderSize = 0
        Me.btnDefinir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDefinir.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDefinir.ForeColor = System.Drawing.Color.White
        Me.btnDefinir.Location = New System.Drawing.Point(235, 188)
        Me.btnDefinir.Name = "btnDefinir"
        Me.btnDefinir.Size = New System.Drawing.Size(107, 28)
        Me.btnDefinir.TabIndex = 48
        Me.btnDefinir.Text = "Definir"
        Me.btnDefinir.UseVisualStyleBackColor = True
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
        Me.btnCancelar.Location = New System.Drawing.Point(122, 188)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(107, 28)
        Me.btnCancelar.TabIndex = 47
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'frmDefineTempo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(469, 228)
        Me.ControlBox = False
        Me.Controls.Add(Me.panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "frmDefineTempo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Definir Tempo"
        Me.panel1.ResumeLayout(False)
        Me.panel1.PerformLayout()
        Me.pnlGol.ResumeLayout(False)
        Me.pnlGol.PerformLayout()
        Me.pnlMotivo.ResumeLayout(False)
        Me.pnlMotivo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents btnCancelar As btnPadrao
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Private WithEvents btnDefinir As btnPadrao
    Friend WithEvents cmbEtapa As System.Windows.Forms.ComboBox
    Friend WithEvents lblEtapa As System.Windows.Forms.Label
    Friend WithEvents lblInstrucao As System.Windows.Forms.Label
    Friend WithEvents lblTempo As System.Windows.Forms.Label
    Friend WithEvents txtMinuto As System.Windows.Forms.TextBox
    Friend WithEvents pnlMotivo As System.Windows.Forms.Panel
    Friend WithEvents lblMotivo As System.Windows.Forms.Label
    Friend WithEvents pnlGol As System.Windows.Forms.Panel
    Friend WithEvents cmbTipoGol As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbMotivoAmarelo As System.Windows.Forms.ComboBox
    Friend WithEvents txtMotivo As System.Windows.Forms.TextBox
End Class
