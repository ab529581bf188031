Partial Class frmPreSumula
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle69 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle70 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle71 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle72 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle78 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle79 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle86 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblJogadoresJogam = New System.Windows.Forms.Label()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.btnSairPreSumula = New System.Windows.Forms.Button()
        Me.lblEquipe = New System.Windows.Forms.Label()
        Me.lblInformacoesGerais = New System.Windows.Forms.Label()
        Me.label4 = New System.Windows.Forms.Label()
        Me.btnDesrelacionarOficial = New System.Windows.Forms.Button()
        Me.btnRelacionarOficials = New System.Windows.Forms.Button()
        Me.label2 = New System.Windows.Forms.Label()
        Me.btnDesrelacionarMembro = New System.Windows.Forms.Button()
        Me.btnJogador = New System.Windows.Forms.Button()
        Me.btnNumeroCamisa = New System.Windows.Forms.Button()
        Me.btnMembro = New System.Windows.Forms.Button()
        Me.flowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnOficial = New System.Windows.Forms.Button()
        Me.btnRelacionarMembro = New System.Windows.Forms.Button()
        Me.dgvMembrosNaoRelacionados = New System.Windows.Forms.DataGridView()
        Me.dataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panel16 = New System.Windows.Forms.Panel()
        Me.pnlMembro = New System.Windows.Forms.Panel()
        Me.panel9 = New System.Windows.Forms.Panel()
        Me.dgvMembrosRelacionados = New System.Windows.Forms.DataGridView()
        Me.dataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NMTipoPessoa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STCapitaoAtual4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StJogando2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NRCamisaNMTipoPessoa2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NRCamisa3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PKTipoPessoa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.label1 = New System.Windows.Forms.Label()
        Me.btnAdicionaProfissional = New System.Windows.Forms.Button()
        Me.panel10 = New System.Windows.Forms.Panel()
        Me.flpPreSumula = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnlCamisaTitular = New System.Windows.Forms.Panel()
        Me.label9 = New System.Windows.Forms.Label()
        Me.panel13 = New System.Windows.Forms.Panel()
        Me.lblTitulares = New System.Windows.Forms.Label()
        Me.dgvJogadoresCamisaTitular = New System.Windows.Forms.DataGridView()
        Me.PKProfissionalJogo2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NMProfissionalJogo2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STTitular2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.NRCamisa2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STCapitaoAtual3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.NmEquipe2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NRCamisaNMTipoPessoa3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PKTipoPessoa2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StJogando = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NMTipoPessoa2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PKPessoaFisica2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PKPessoaJuridica2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Libero = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.panel3 = New System.Windows.Forms.Panel()
        Me.btnSalvar = New System.Windows.Forms.Button()
        Me.pnlOficial = New System.Windows.Forms.Panel()
        Me.panel11 = New System.Windows.Forms.Panel()
        Me.dgvOficiaisRelacionados = New System.Windows.Forms.DataGridView()
        Me.dataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NMTipoPessoa4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PKTipoPessoa4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PKProfissionalFederacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.label3 = New System.Windows.Forms.Label()
        Me.panel6 = New System.Windows.Forms.Panel()
        Me.panel12 = New System.Windows.Forms.Panel()
        Me.dgvOficiaisNaoRelacionados = New System.Windows.Forms.DataGridView()
        Me.dataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PKTipoPessoa9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NMTipoPessoa9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PKProfissionalFederacao6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlJogadores = New System.Windows.Forms.Panel()
        Me.btnAdicionarAtleta = New System.Windows.Forms.Button()
        Me.panel4 = New System.Windows.Forms.Panel()
        Me.panel8 = New System.Windows.Forms.Panel()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.chkSCJ = New System.Windows.Forms.CheckBox()
        Me.lblNome = New System.Windows.Forms.Label()
        Me.txtNomAtleta = New System.Windows.Forms.TextBox()
        Me.dgvJogadoresNaoJogam = New System.Windows.Forms.DataGridView()
        Me.PKProfissionalJogoNaoConvocado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NmProfissionalJogoNaoConvocado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NmEquipeNaoConvocado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PKPessoaFisicaNaoConvocado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PKPessoaJuridicaNaoConvocado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STTitularNaoConvocado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Numero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panel7 = New System.Windows.Forms.Panel()
        Me.dgvJogadoresJogam = New System.Windows.Forms.DataGridView()
        Me.cod_atleta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NmProfissionalJogo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PKProfissionalJogo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NRCamisaNMTipoPessoa5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PKTipoPessoa1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StJogando4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NMTipoPessoa1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PKPessoaFisica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PKPessoaJuridica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NmEquipe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STTitular = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblJogadoreNaoJogam = New System.Windows.Forms.Label()
        Me.btnDesconvocar = New System.Windows.Forms.Button()
        Me.btnConvocar = New System.Windows.Forms.Button()
        Me.panel2 = New System.Windows.Forms.Panel()
        Me.panel1.SuspendLayout()
        Me.flowLayoutPanel1.SuspendLayout()
        CType(Me.dgvMembrosNaoRelacionados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMembro.SuspendLayout()
        Me.panel9.SuspendLayout()
        CType(Me.dgvMembrosRelacionados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel10.SuspendLayout()
        Me.flpPreSumula.SuspendLayout()
        Me.pnlCamisaTitular.SuspendLayout()
        Me.panel13.SuspendLayout()
        CType(Me.dgvJogadoresCamisaTitular, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOficial.SuspendLayout()
        Me.panel11.SuspendLayout()
        CType(Me.dgvOficiaisRelacionados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel12.SuspendLayout()
        CType(Me.dgvOficiaisNaoRelacionados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlJogadores.SuspendLayout()
        Me.panel8.SuspendLayout()
        CType(Me.dgvJogadoresNaoJogam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel7.SuspendLayout()
        CType(Me.dgvJogadoresJogam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblJogadoresJogam
        '
        Me.lblJogadoresJogam.AutoSize = True
        Me.lblJogadoresJogam.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.lblJogadoresJogam.ForeColor = System.Drawing.Color.White
        Me.lblJogadoresJogam.Location = New System.Drawing.Point(655, 16)
        Me.lblJogadoresJogam.Name = "lblJogadoresJogam"
        Me.lblJogadoresJogam.Size = New System.Drawing.Size(181, 16)
        Me.lblJogadoresJogam.TabIndex = 3
        Me.lblJogadoresJogam.Text = "Jogadores selecionados"
        '
        'panel1
        '
        Me.panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.panel1.Controls.Add(Me.btnSairPreSumula)
        Me.panel1.Controls.Add(Me.lblEquipe)
        Me.panel1.Controls.Add(Me.lblInformacoesGerais)
        Me.panel1.Location = New System.Drawing.Point(0, 6)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(1001, 40)
        Me.panel1.TabIndex = 11
        '
        'btnSairPreSumula
        '
        Me.btnSairPreSumula.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSairPreSumula.BackgroundImage = My.Resources.Resources.btn_voltar
        Me.btnSairPreSumula.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSairPreSumula.FlatAppearance.BorderSize = 0
        Me.btnSairPreSumula.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSairPreSumula.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSairPreSumula.Location = New System.Drawing.Point(933, 0)
        Me.btnSairPreSumula.Name = "btnSairPreSumula"
        Me.btnSairPreSumula.Size = New System.Drawing.Size(61, 40)
        Me.btnSairPreSumula.TabIndex = 8
        Me.btnSairPreSumula.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSairPreSumula.UseVisualStyleBackColor = True
        '
        'lblEquipe
        '
        Me.lblEquipe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblEquipe.AutoSize = True
        Me.lblEquipe.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblEquipe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.lblEquipe.Location = New System.Drawing.Point(239, 10)
        Me.lblEquipe.Name = "lblEquipe"
        Me.lblEquipe.Size = New System.Drawing.Size(74, 16)
        Me.lblEquipe.TabIndex = 2
        Me.lblEquipe.Text = "lblEquipe"
        '
        'lblInformacoesGerais
        '
        Me.lblInformacoesGerais.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblInformacoesGerais.AutoSize = True
        Me.lblInformacoesGerais.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblInformacoesGerais.ForeColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.lblInformacoesGerais.Location = New System.Drawing.Point(6, 10)
        Me.lblInformacoesGerais.Name = "lblInformacoesGerais"
        Me.lblInformacoesGerais.Size = New System.Drawing.Size(236, 16)
        Me.lblInformacoesGerais.TabIndex = 1
        Me.lblInformacoesGerais.Text = "Edição da pré-súmula da equipe:"
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.label4.ForeColor = System.Drawing.Color.White
        Me.label4.Location = New System.Drawing.Point(145, 20)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(189, 16)
        Me.label4.TabIndex = 24
        Me.label4.Text = "Oficiais não relacionados:"
        '
        'btnDesrelacionarOficial
        '
        Me.btnDesrelacionarOficial.BackgroundImage = My.Resources.Resources.btn_seta_e
        Me.btnDesrelacionarOficial.FlatAppearance.BorderSize = 0
        Me.btnDesrelacionarOficial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDesrelacionarOficial.Location = New System.Drawing.Point(479, 243)
        Me.btnDesrelacionarOficial.Name = "btnDesrelacionarOficial"
        Me.btnDesrelacionarOficial.Size = New System.Drawing.Size(35, 28)
        Me.btnDesrelacionarOficial.TabIndex = 26
        Me.btnDesrelacionarOficial.UseVisualStyleBackColor = True
        '
        'btnRelacionarOficials
        '
        Me.btnRelacionarOficials.BackgroundImage = My.Resources.Resources.btn_seta_d
        Me.btnRelacionarOficials.FlatAppearance.BorderSize = 0
        Me.btnRelacionarOficials.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRelacionarOficials.Location = New System.Drawing.Point(479, 196)
        Me.btnRelacionarOficials.Name = "btnRelacionarOficials"
        Me.btnRelacionarOficials.Size = New System.Drawing.Size(35, 28)
        Me.btnRelacionarOficials.TabIndex = 25
        Me.btnRelacionarOficials.UseVisualStyleBackColor = True
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.label2.ForeColor = System.Drawing.Color.White
        Me.label2.Location = New System.Drawing.Point(138, 19)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(203, 16)
        Me.label2.TabIndex = 10
        Me.label2.Text = "Membros não relacionados:"
        '
        'btnDesrelacionarMembro
        '
        Me.btnDesrelacionarMembro.BackgroundImage = My.Resources.Resources.btn_seta_e
        Me.btnDesrelacionarMembro.FlatAppearance.BorderSize = 0
        Me.btnDesrelacionarMembro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDesrelacionarMembro.Location = New System.Drawing.Point(480, 231)
        Me.btnDesrelacionarMembro.Name = "btnDesrelacionarMembro"
        Me.btnDesrelacionarMembro.Size = New System.Drawing.Size(35, 28)
        Me.btnDesrelacionarMembro.TabIndex = 12
        Me.btnDesrelacionarMembro.UseVisualStyleBackColor = True
        '
        'btnJogador
        '
        Me.btnJogador.BackgroundImage = My.Resources.Resources.btn_jogador
        Me.btnJogador.FlatAppearance.BorderSize = 0
        Me.btnJogador.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnJogador.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnJogador.ForeColor = System.Drawing.Color.White
        Me.btnJogador.Location = New System.Drawing.Point(3, 3)
        Me.btnJogador.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnJogador.Name = "btnJogador"
        Me.btnJogador.Size = New System.Drawing.Size(108, 40)
        Me.btnJogador.TabIndex = 13
        Me.btnJogador.Text = "Jogadores"
        Me.btnJogador.UseVisualStyleBackColor = True
        Me.btnJogador.Visible = False
        '
        'btnNumeroCamisa
        '
        Me.btnNumeroCamisa.BackgroundImage = My.Resources.Resources.btn_num_camisa
        Me.btnNumeroCamisa.FlatAppearance.BorderSize = 0
        Me.btnNumeroCamisa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNumeroCamisa.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnNumeroCamisa.ForeColor = System.Drawing.Color.White
        Me.btnNumeroCamisa.Location = New System.Drawing.Point(114, 3)
        Me.btnNumeroCamisa.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnNumeroCamisa.Name = "btnNumeroCamisa"
        Me.btnNumeroCamisa.Size = New System.Drawing.Size(202, 40)
        Me.btnNumeroCamisa.TabIndex = 14
        Me.btnNumeroCamisa.Text = "Nº de camisas e titularidade"
        Me.btnNumeroCamisa.UseVisualStyleBackColor = True
        Me.btnNumeroCamisa.Visible = False
        '
        'btnMembro
        '
        Me.btnMembro.BackgroundImage = My.Resources.Resources.btn_membros
        Me.btnMembro.FlatAppearance.BorderSize = 0
        Me.btnMembro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMembro.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnMembro.ForeColor = System.Drawing.Color.White
        Me.btnMembro.Location = New System.Drawing.Point(319, 3)
        Me.btnMembro.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnMembro.Name = "btnMembro"
        Me.btnMembro.Size = New System.Drawing.Size(98, 40)
        Me.btnMembro.TabIndex = 15
        Me.btnMembro.Text = "Membros"
        Me.btnMembro.UseVisualStyleBackColor = True
        Me.btnMembro.Visible = False
        '
        'flowLayoutPanel1
        '
        Me.flowLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.flowLayoutPanel1.BackgroundImage = My.Resources.Resources.fundo_barra_abas
        Me.flowLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.flowLayoutPanel1.Controls.Add(Me.btnJogador)
        Me.flowLayoutPanel1.Controls.Add(Me.btnNumeroCamisa)
        Me.flowLayoutPanel1.Controls.Add(Me.btnMembro)
        Me.flowLayoutPanel1.Controls.Add(Me.btnOficial)
        Me.flowLayoutPanel1.Location = New System.Drawing.Point(1, 50)
        Me.flowLayoutPanel1.Name = "flowLayoutPanel1"
        Me.flowLayoutPanel1.Size = New System.Drawing.Size(1000, 49)
        Me.flowLayoutPanel1.TabIndex = 29
        '
        'btnOficial
        '
        Me.btnOficial.BackgroundImage = My.Resources.Resources.btn_oficiais
        Me.btnOficial.FlatAppearance.BorderSize = 0
        Me.btnOficial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOficial.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnOficial.ForeColor = System.Drawing.Color.White
        Me.btnOficial.Location = New System.Drawing.Point(420, 3)
        Me.btnOficial.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnOficial.Name = "btnOficial"
        Me.btnOficial.Size = New System.Drawing.Size(98, 40)
        Me.btnOficial.TabIndex = 17
        Me.btnOficial.Text = "Oficiais"
        Me.btnOficial.UseVisualStyleBackColor = True
        Me.btnOficial.Visible = False
        '
        'btnRelacionarMembro
        '
        Me.btnRelacionarMembro.BackgroundImage = My.Resources.Resources.btn_seta_d
        Me.btnRelacionarMembro.FlatAppearance.BorderSize = 0
        Me.btnRelacionarMembro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRelacionarMembro.Location = New System.Drawing.Point(480, 185)
        Me.btnRelacionarMembro.Name = "btnRelacionarMembro"
        Me.btnRelacionarMembro.Size = New System.Drawing.Size(35, 28)
        Me.btnRelacionarMembro.TabIndex = 11
        Me.btnRelacionarMembro.UseVisualStyleBackColor = True
        '
        'dgvMembrosNaoRelacionados
        '
        Me.dgvMembrosNaoRelacionados.AllowUserToAddRows = False
        Me.dgvMembrosNaoRelacionados.AllowUserToDeleteRows = False
        Me.dgvMembrosNaoRelacionados.BackgroundColor = System.Drawing.Color.White
        Me.dgvMembrosNaoRelacionados.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle69.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle69.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle69.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle69.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle69.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMembrosNaoRelacionados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle69
        Me.dgvMembrosNaoRelacionados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMembrosNaoRelacionados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewTextBoxColumn1, Me.dataGridViewTextBoxColumn4, Me.dataGridViewTextBoxColumn2, Me.dataGridViewTextBoxColumn3, Me.dataGridViewTextBoxColumn5, Me.dataGridViewTextBoxColumn6})
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle70.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle70.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle70.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle70.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle70.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMembrosNaoRelacionados.DefaultCellStyle = DataGridViewCellStyle70
        Me.dgvMembrosNaoRelacionados.Location = New System.Drawing.Point(10, 12)
        Me.dgvMembrosNaoRelacionados.MultiSelect = False
        Me.dgvMembrosNaoRelacionados.Name = "dgvMembrosNaoRelacionados"
        Me.dgvMembrosNaoRelacionados.ReadOnly = True
        Me.dgvMembrosNaoRelacionados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMembrosNaoRelacionados.Size = New System.Drawing.Size(451, 353)
        Me.dgvMembrosNaoRelacionados.TabIndex = 8
        '
        'dataGridViewTextBoxColumn1
        '
        Me.dataGridViewTextBoxColumn1.DataPropertyName = "cod"
        Me.dataGridViewTextBoxColumn1.HeaderText = "PK"
        Me.dataGridViewTextBoxColumn1.Name = "dataGridViewTextBoxColumn1"
        Me.dataGridViewTextBoxColumn1.ReadOnly = True
        Me.dataGridViewTextBoxColumn1.Visible = False
        '
        'dataGridViewTextBoxColumn4
        '
        Me.dataGridViewTextBoxColumn4.DataPropertyName = "nome"
        Me.dataGridViewTextBoxColumn4.HeaderText = "Nome Membro"
        Me.dataGridViewTextBoxColumn4.Name = "dataGridViewTextBoxColumn4"
        Me.dataGridViewTextBoxColumn4.ReadOnly = True
        Me.dataGridViewTextBoxColumn4.Width = 408
        '
        'dataGridViewTextBoxColumn2
        '
        Me.dataGridViewTextBoxColumn2.DataPropertyName = "PKPessoaFisica"
        Me.dataGridViewTextBoxColumn2.HeaderText = "PK Pessoa Fisica"
        Me.dataGridViewTextBoxColumn2.Name = "dataGridViewTextBoxColumn2"
        Me.dataGridViewTextBoxColumn2.ReadOnly = True
        Me.dataGridViewTextBoxColumn2.Visible = False
        '
        'dataGridViewTextBoxColumn3
        '
        Me.dataGridViewTextBoxColumn3.DataPropertyName = "PKPessoaJuridica"
        Me.dataGridViewTextBoxColumn3.HeaderText = "PK Pessoa"
        Me.dataGridViewTextBoxColumn3.Name = "dataGridViewTextBoxColumn3"
        Me.dataGridViewTextBoxColumn3.ReadOnly = True
        Me.dataGridViewTextBoxColumn3.Visible = False
        '
        'dataGridViewTextBoxColumn5
        '
        Me.dataGridViewTextBoxColumn5.DataPropertyName = "NmEquipe"
        Me.dataGridViewTextBoxColumn5.HeaderText = "Equipe"
        Me.dataGridViewTextBoxColumn5.Name = "dataGridViewTextBoxColumn5"
        Me.dataGridViewTextBoxColumn5.ReadOnly = True
        Me.dataGridViewTextBoxColumn5.Visible = False
        '
        'dataGridViewTextBoxColumn6
        '
        Me.dataGridViewTextBoxColumn6.DataPropertyName = "STTitular"
        Me.dataGridViewTextBoxColumn6.HeaderText = "Titular ?"
        Me.dataGridViewTextBoxColumn6.Name = "dataGridViewTextBoxColumn6"
        Me.dataGridViewTextBoxColumn6.ReadOnly = True
        Me.dataGridViewTextBoxColumn6.Visible = False
        '
        'panel16
        '
        Me.panel16.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panel16.Location = New System.Drawing.Point(0, 424)
        Me.panel16.Name = "panel16"
        Me.panel16.Size = New System.Drawing.Size(997, 60)
        Me.panel16.TabIndex = 31
        '
        'pnlMembro
        '
        Me.pnlMembro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMembro.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlMembro.Controls.Add(Me.panel9)
        Me.pnlMembro.Controls.Add(Me.label1)
        Me.pnlMembro.Controls.Add(Me.btnAdicionaProfissional)
        Me.pnlMembro.Controls.Add(Me.panel16)
        Me.pnlMembro.Controls.Add(Me.panel10)
        Me.pnlMembro.Controls.Add(Me.label2)
        Me.pnlMembro.Controls.Add(Me.btnDesrelacionarMembro)
        Me.pnlMembro.Controls.Add(Me.btnRelacionarMembro)
        Me.pnlMembro.Location = New System.Drawing.Point(3, 980)
        Me.pnlMembro.Name = "pnlMembro"
        Me.pnlMembro.Size = New System.Drawing.Size(997, 484)
        Me.pnlMembro.TabIndex = 13
        '
        'panel9
        '
        Me.panel9.BackgroundImage = My.Resources.Resources.fundo_grids
        Me.panel9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panel9.Controls.Add(Me.dgvMembrosRelacionados)
        Me.panel9.Location = New System.Drawing.Point(521, 38)
        Me.panel9.Name = "panel9"
        Me.panel9.Size = New System.Drawing.Size(470, 380)
        Me.panel9.TabIndex = 34
        '
        'dgvMembrosRelacionados
        '
        Me.dgvMembrosRelacionados.AllowUserToAddRows = False
        Me.dgvMembrosRelacionados.AllowUserToDeleteRows = False
        Me.dgvMembrosRelacionados.BackgroundColor = System.Drawing.Color.White
        Me.dgvMembrosRelacionados.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle71.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle71.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle71.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle71.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle71.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMembrosRelacionados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle71
        Me.dgvMembrosRelacionados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMembrosRelacionados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewTextBoxColumn7, Me.dataGridViewTextBoxColumn10, Me.NMTipoPessoa, Me.dataGridViewTextBoxColumn11, Me.dataGridViewTextBoxColumn8, Me.STCapitaoAtual4, Me.StJogando2, Me.NRCamisaNMTipoPessoa2, Me.NRCamisa3, Me.dataGridViewTextBoxColumn9, Me.dataGridViewTextBoxColumn12, Me.PKTipoPessoa})
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle72.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle72.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle72.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle72.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle72.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMembrosRelacionados.DefaultCellStyle = DataGridViewCellStyle72
        Me.dgvMembrosRelacionados.Location = New System.Drawing.Point(9, 12)
        Me.dgvMembrosRelacionados.MultiSelect = False
        Me.dgvMembrosRelacionados.Name = "dgvMembrosRelacionados"
        Me.dgvMembrosRelacionados.ReadOnly = True
        Me.dgvMembrosRelacionados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMembrosRelacionados.Size = New System.Drawing.Size(452, 353)
        Me.dgvMembrosRelacionados.TabIndex = 7
        '
        'dataGridViewTextBoxColumn7
        '
        Me.dataGridViewTextBoxColumn7.DataPropertyName = "cod"
        Me.dataGridViewTextBoxColumn7.HeaderText = "PK"
        Me.dataGridViewTextBoxColumn7.Name = "dataGridViewTextBoxColumn7"
        Me.dataGridViewTextBoxColumn7.ReadOnly = True
        Me.dataGridViewTextBoxColumn7.Visible = False
        '
        'dataGridViewTextBoxColumn10
        '
        Me.dataGridViewTextBoxColumn10.DataPropertyName = "nome"
        Me.dataGridViewTextBoxColumn10.HeaderText = "Nome Membro"
        Me.dataGridViewTextBoxColumn10.Name = "dataGridViewTextBoxColumn10"
        Me.dataGridViewTextBoxColumn10.ReadOnly = True
        Me.dataGridViewTextBoxColumn10.Width = 250
        '
        'NMTipoPessoa
        '
        Me.NMTipoPessoa.DataPropertyName = "funcao"
        Me.NMTipoPessoa.HeaderText = "Função"
        Me.NMTipoPessoa.Name = "NMTipoPessoa"
        Me.NMTipoPessoa.ReadOnly = True
        Me.NMTipoPessoa.Width = 160
        '
        'dataGridViewTextBoxColumn11
        '
        Me.dataGridViewTextBoxColumn11.DataPropertyName = "NmEquipe"
        Me.dataGridViewTextBoxColumn11.HeaderText = "Equipe"
        Me.dataGridViewTextBoxColumn11.Name = "dataGridViewTextBoxColumn11"
        Me.dataGridViewTextBoxColumn11.ReadOnly = True
        Me.dataGridViewTextBoxColumn11.Visible = False
        '
        'dataGridViewTextBoxColumn8
        '
        Me.dataGridViewTextBoxColumn8.DataPropertyName = "codigofiliado"
        Me.dataGridViewTextBoxColumn8.HeaderText = "PK Pessoa Fisica"
        Me.dataGridViewTextBoxColumn8.Name = "dataGridViewTextBoxColumn8"
        Me.dataGridViewTextBoxColumn8.ReadOnly = True
        Me.dataGridViewTextBoxColumn8.Visible = False
        '
        'STCapitaoAtual4
        '
        Me.STCapitaoAtual4.DataPropertyName = "STCapitaoAtual"
        Me.STCapitaoAtual4.HeaderText = "STCapitaoAtual"
        Me.STCapitaoAtual4.Name = "STCapitaoAtual4"
        Me.STCapitaoAtual4.ReadOnly = True
        Me.STCapitaoAtual4.Visible = False
        '
        'StJogando2
        '
        Me.StJogando2.DataPropertyName = "StJogando"
        Me.StJogando2.HeaderText = "StJogando2"
        Me.StJogando2.Name = "StJogando2"
        Me.StJogando2.ReadOnly = True
        Me.StJogando2.Visible = False
        '
        'NRCamisaNMTipoPessoa2
        '
        Me.NRCamisaNMTipoPessoa2.DataPropertyName = "NRCamisaNMTipoPessoa"
        Me.NRCamisaNMTipoPessoa2.HeaderText = "NRCamisaNMTipoPessoa"
        Me.NRCamisaNMTipoPessoa2.Name = "NRCamisaNMTipoPessoa2"
        Me.NRCamisaNMTipoPessoa2.ReadOnly = True
        Me.NRCamisaNMTipoPessoa2.Visible = False
        '
        'NRCamisa3
        '
        Me.NRCamisa3.DataPropertyName = "NRCamisa"
        Me.NRCamisa3.HeaderText = "NRCamisa"
        Me.NRCamisa3.Name = "NRCamisa3"
        Me.NRCamisa3.ReadOnly = True
        Me.NRCamisa3.Visible = False
        '
        'dataGridViewTextBoxColumn9
        '
        Me.dataGridViewTextBoxColumn9.DataPropertyName = "PKPessoaJuridica"
        Me.dataGridViewTextBoxColumn9.HeaderText = "PKPessoa"
        Me.dataGridViewTextBoxColumn9.Name = "dataGridViewTextBoxColumn9"
        Me.dataGridViewTextBoxColumn9.ReadOnly = True
        Me.dataGridViewTextBoxColumn9.Visible = False
        '
        'dataGridViewTextBoxColumn12
        '
        Me.dataGridViewTextBoxColumn12.DataPropertyName = "STTitular"
        Me.dataGridViewTextBoxColumn12.HeaderText = "Titular ?"
        Me.dataGridViewTextBoxColumn12.Name = "dataGridViewTextBoxColumn12"
        Me.dataGridViewTextBoxColumn12.ReadOnly = True
        Me.dataGridViewTextBoxColumn12.Visible = False
        '
        'PKTipoPessoa
        '
        Me.PKTipoPessoa.DataPropertyName = "PKTipoPessoa"
        Me.PKTipoPessoa.HeaderText = "PKTipoPessoa"
        Me.PKTipoPessoa.Name = "PKTipoPessoa"
        Me.PKTipoPessoa.ReadOnly = True
        Me.PKTipoPessoa.Visible = False
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.label1.ForeColor = System.Drawing.Color.White
        Me.label1.Location = New System.Drawing.Point(670, 20)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(173, 16)
        Me.label1.TabIndex = 33
        Me.label1.Text = "Membros relacionados:"
        '
        'btnAdicionaProfissional
        '
        Me.btnAdicionaProfissional.BackColor = System.Drawing.Color.Transparent
        Me.btnAdicionaProfissional.BackgroundImage = My.Resources.Resources.btnovo
        Me.btnAdicionaProfissional.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAdicionaProfissional.FlatAppearance.BorderSize = 0
        Me.btnAdicionaProfissional.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdicionaProfissional.Location = New System.Drawing.Point(481, 139)
        Me.btnAdicionaProfissional.Name = "btnAdicionaProfissional"
        Me.btnAdicionaProfissional.Size = New System.Drawing.Size(35, 31)
        Me.btnAdicionaProfissional.TabIndex = 32
        Me.btnAdicionaProfissional.UseVisualStyleBackColor = False
        '
        'panel10
        '
        Me.panel10.BackgroundImage = My.Resources.Resources.fundo_grids
        Me.panel10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panel10.Controls.Add(Me.dgvMembrosNaoRelacionados)
        Me.panel10.Location = New System.Drawing.Point(4, 38)
        Me.panel10.Name = "panel10"
        Me.panel10.Size = New System.Drawing.Size(470, 380)
        Me.panel10.TabIndex = 14
        '
        'flpPreSumula
        '
        Me.flpPreSumula.Controls.Add(Me.pnlCamisaTitular)
        Me.flpPreSumula.Controls.Add(Me.pnlOficial)
        Me.flpPreSumula.Controls.Add(Me.pnlMembro)
        Me.flpPreSumula.Controls.Add(Me.pnlJogadores)
        Me.flpPreSumula.Location = New System.Drawing.Point(1, 103)
        Me.flpPreSumula.Name = "flpPreSumula"
        Me.flpPreSumula.Size = New System.Drawing.Size(1000, 488)
        Me.flpPreSumula.TabIndex = 28
        Me.flpPreSumula.Visible = False
        '
        'pnlCamisaTitular
        '
        Me.pnlCamisaTitular.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlCamisaTitular.Controls.Add(Me.lblTitulares)
        Me.pnlCamisaTitular.Controls.Add(Me.btnSalvar)
        Me.pnlCamisaTitular.Controls.Add(Me.label9)
        Me.pnlCamisaTitular.Controls.Add(Me.panel13)
        Me.pnlCamisaTitular.Controls.Add(Me.panel3)
        Me.pnlCamisaTitular.Location = New System.Drawing.Point(3, 3)
        Me.pnlCamisaTitular.Name = "pnlCamisaTitular"
        Me.pnlCamisaTitular.Size = New System.Drawing.Size(996, 482)
        Me.pnlCamisaTitular.TabIndex = 9
        '
        'label9
        '
        Me.label9.AutoSize = True
        Me.label9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.label9.ForeColor = System.Drawing.Color.White
        Me.label9.Location = New System.Drawing.Point(8, 20)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(301, 15)
        Me.label9.TabIndex = 19
        Me.label9.Text = "Altere os dados na tabela abaixo e clique em salvar:"
        '
        'panel13
        '
        Me.panel13.BackgroundImage = My.Resources.Resources.fundo_grids
        Me.panel13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panel13.Controls.Add(Me.dgvJogadoresCamisaTitular)
        Me.panel13.Location = New System.Drawing.Point(-4, 39)
        Me.panel13.Name = "panel13"
        Me.panel13.Size = New System.Drawing.Size(1001, 384)
        Me.panel13.TabIndex = 18
        '
        'lblTitulares
        '
        Me.lblTitulares.AutoSize = True
        Me.lblTitulares.BackColor = System.Drawing.Color.Transparent
        Me.lblTitulares.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.lblTitulares.ForeColor = System.Drawing.Color.White
        Me.lblTitulares.Location = New System.Drawing.Point(750, 11)
        Me.lblTitulares.Name = "lblTitulares"
        Me.lblTitulares.Size = New System.Drawing.Size(85, 16)
        Me.lblTitulares.TabIndex = 18
        Me.lblTitulares.Text = "Titulares: 0"
        '
        'dgvJogadoresCamisaTitular
        '
        Me.dgvJogadoresCamisaTitular.AllowUserToAddRows = False
        Me.dgvJogadoresCamisaTitular.AllowUserToDeleteRows = False
        Me.dgvJogadoresCamisaTitular.AllowUserToOrderColumns = True
        Me.dgvJogadoresCamisaTitular.BackgroundColor = System.Drawing.Color.White
        Me.dgvJogadoresCamisaTitular.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvJogadoresCamisaTitular.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvJogadoresCamisaTitular.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PKProfissionalJogo2, Me.NMProfissionalJogo2, Me.STTitular2, Me.NRCamisa2, Me.STCapitaoAtual3, Me.NmEquipe2, Me.NRCamisaNMTipoPessoa3, Me.PKTipoPessoa2, Me.StJogando, Me.NMTipoPessoa2, Me.PKPessoaFisica2, Me.PKPessoaJuridica2, Me.Libero})
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle73.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle73.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle73.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle73.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle73.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvJogadoresCamisaTitular.DefaultCellStyle = DataGridViewCellStyle73
        Me.dgvJogadoresCamisaTitular.Location = New System.Drawing.Point(14, 13)
        Me.dgvJogadoresCamisaTitular.MultiSelect = False
        Me.dgvJogadoresCamisaTitular.Name = "dgvJogadoresCamisaTitular"
        Me.dgvJogadoresCamisaTitular.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvJogadoresCamisaTitular.Size = New System.Drawing.Size(973, 345)
        Me.dgvJogadoresCamisaTitular.TabIndex = 8
        '
        'PKProfissionalJogo2
        '
        Me.PKProfissionalJogo2.DataPropertyName = "cod"
        Me.PKProfissionalJogo2.HeaderText = "PK"
        Me.PKProfissionalJogo2.Name = "PKProfissionalJogo2"
        Me.PKProfissionalJogo2.ReadOnly = True
        Me.PKProfissionalJogo2.Visible = False
        '
        'NMProfissionalJogo2
        '
        Me.NMProfissionalJogo2.DataPropertyName = "nome"
        Me.NMProfissionalJogo2.HeaderText = "Nome Jogador"
        Me.NMProfissionalJogo2.Name = "NMProfissionalJogo2"
        Me.NMProfissionalJogo2.ReadOnly = True
        Me.NMProfissionalJogo2.Width = 492
        '
        'STTitular2
        '
        Me.STTitular2.DataPropertyName = "ind_titular"
        Me.STTitular2.FalseValue = "false"
        Me.STTitular2.HeaderText = "Titular ?"
        Me.STTitular2.Name = "STTitular2"
        Me.STTitular2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.STTitular2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.STTitular2.TrueValue = "true"
        Me.STTitular2.Width = 110
        '
        'NRCamisa2
        '
        Me.NRCamisa2.DataPropertyName = "numero"
        Me.NRCamisa2.HeaderText = "Nº Camisa"
        Me.NRCamisa2.Name = "NRCamisa2"
        Me.NRCamisa2.Width = 110
        '
        'STCapitaoAtual3
        '
        Me.STCapitaoAtual3.DataPropertyName = "ind_capitao"
        Me.STCapitaoAtual3.FalseValue = "false"
        Me.STCapitaoAtual3.HeaderText = "Capitão"
        Me.STCapitaoAtual3.Name = "STCapitaoAtual3"
        Me.STCapitaoAtual3.TrueValue = "true"
        Me.STCapitaoAtual3.Width = 110
        '
        'NmEquipe2
        '
        Me.NmEquipe2.DataPropertyName = "NmEquipe"
        Me.NmEquipe2.HeaderText = "Equipe"
        Me.NmEquipe2.Name = "NmEquipe2"
        Me.NmEquipe2.ReadOnly = True
        Me.NmEquipe2.Visible = False
        '
        'NRCamisaNMTipoPessoa3
        '
        Me.NRCamisaNMTipoPessoa3.DataPropertyName = "NRCamisaNMTipoPessoa"
        Me.NRCamisaNMTipoPessoa3.HeaderText = "NRCamisaNMTipoPessoa"
        Me.NRCamisaNMTipoPessoa3.Name = "NRCamisaNMTipoPessoa3"
        Me.NRCamisaNMTipoPessoa3.ReadOnly = True
        Me.NRCamisaNMTipoPessoa3.Visible = False
        '
        'PKTipoPessoa2
        '
        Me.PKTipoPessoa2.DataPropertyName = "PKTipoPessoa"
        Me.PKTipoPessoa2.HeaderText = "PKTipoPessoa2"
        Me.PKTipoPessoa2.Name = "PKTipoPessoa2"
        Me.PKTipoPessoa2.ReadOnly = True
        Me.PKTipoPessoa2.Visible = False
        '
        'StJogando
        '
        Me.StJogando.DataPropertyName = "StJogando"
        Me.StJogando.HeaderText = "StJogando"
        Me.StJogando.Name = "StJogando"
        Me.StJogando.Visible = False
        '
        'NMTipoPessoa2
        '
        Me.NMTipoPessoa2.DataPropertyName = "NMTipoPessoa"
        Me.NMTipoPessoa2.HeaderText = "NMTipoPessoa2"
        Me.NMTipoPessoa2.Name = "NMTipoPessoa2"
        Me.NMTipoPessoa2.ReadOnly = True
        Me.NMTipoPessoa2.Visible = False
        '
        'PKPessoaFisica2
        '
        Me.PKPessoaFisica2.DataPropertyName = "PKPessoaFisica"
        Me.PKPessoaFisica2.HeaderText = "PK Pessoa Fisica"
        Me.PKPessoaFisica2.Name = "PKPessoaFisica2"
        Me.PKPessoaFisica2.ReadOnly = True
        Me.PKPessoaFisica2.Visible = False
        '
        'PKPessoaJuridica2
        '
        Me.PKPessoaJuridica2.DataPropertyName = "PKPessoaJuridica"
        Me.PKPessoaJuridica2.HeaderText = "PK Pessoa"
        Me.PKPessoaJuridica2.Name = "PKPessoaJuridica2"
        Me.PKPessoaJuridica2.ReadOnly = True
        Me.PKPessoaJuridica2.Visible = False
        '
        'Libero
        '
        Me.Libero.DataPropertyName = "ind_libero"
        Me.Libero.FalseValue = "False"
        Me.Libero.HeaderText = "Libero"
        Me.Libero.Name = "Libero"
        Me.Libero.TrueValue = "True"
        Me.Libero.Width = 110
        '
        'panel3
        '
        Me.panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panel3.Location = New System.Drawing.Point(0, 422)
        Me.panel3.Name = "panel3"
        Me.panel3.Size = New System.Drawing.Size(996, 60)
        Me.panel3.TabIndex = 21
        '
        'btnSalvar
        '
        Me.btnSalvar.BackgroundImage = My.Resources.Resources.btn_padrao
        Me.btnSalvar.FlatAppearance.BorderSize = 0
        Me.btnSalvar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalvar.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnSalvar.ForeColor = System.Drawing.Color.White
        Me.btnSalvar.Location = New System.Drawing.Point(865, 5)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(128, 28)
        Me.btnSalvar.TabIndex = 17
        Me.btnSalvar.Text = "Salvar"
        Me.btnSalvar.UseVisualStyleBackColor = True
        '
        'pnlOficial
        '
        Me.pnlOficial.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlOficial.Controls.Add(Me.panel11)
        Me.pnlOficial.Controls.Add(Me.label3)
        Me.pnlOficial.Controls.Add(Me.panel6)
        Me.pnlOficial.Controls.Add(Me.panel12)
        Me.pnlOficial.Controls.Add(Me.label4)
        Me.pnlOficial.Controls.Add(Me.btnDesrelacionarOficial)
        Me.pnlOficial.Controls.Add(Me.btnRelacionarOficials)
        Me.pnlOficial.Location = New System.Drawing.Point(3, 491)
        Me.pnlOficial.Name = "pnlOficial"
        Me.pnlOficial.Size = New System.Drawing.Size(996, 483)
        Me.pnlOficial.TabIndex = 27
        '
        'panel11
        '
        Me.panel11.BackgroundImage = My.Resources.Resources.fundo_grids
        Me.panel11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panel11.Controls.Add(Me.dgvOficiaisRelacionados)
        Me.panel11.Location = New System.Drawing.Point(520, 38)
        Me.panel11.Name = "panel11"
        Me.panel11.Size = New System.Drawing.Size(470, 384)
        Me.panel11.TabIndex = 31
        '
        'dgvOficiaisRelacionados
        '
        Me.dgvOficiaisRelacionados.AllowUserToAddRows = False
        Me.dgvOficiaisRelacionados.AllowUserToDeleteRows = False
        Me.dgvOficiaisRelacionados.BackgroundColor = System.Drawing.Color.White
        Me.dgvOficiaisRelacionados.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvOficiaisRelacionados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOficiaisRelacionados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewTextBoxColumn19, Me.dataGridViewTextBoxColumn22, Me.NMTipoPessoa4, Me.PKTipoPessoa4, Me.dataGridViewTextBoxColumn20, Me.dataGridViewTextBoxColumn21, Me.PKProfissionalFederacao, Me.dataGridViewTextBoxColumn23, Me.dataGridViewTextBoxColumn24})
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle74.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle74.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle74.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle74.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle74.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvOficiaisRelacionados.DefaultCellStyle = DataGridViewCellStyle74
        Me.dgvOficiaisRelacionados.Location = New System.Drawing.Point(10, 11)
        Me.dgvOficiaisRelacionados.MultiSelect = False
        Me.dgvOficiaisRelacionados.Name = "dgvOficiaisRelacionados"
        Me.dgvOficiaisRelacionados.ReadOnly = True
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle75.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle75.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle75.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle75.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle75.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOficiaisRelacionados.RowHeadersDefaultCellStyle = DataGridViewCellStyle75
        Me.dgvOficiaisRelacionados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvOficiaisRelacionados.Size = New System.Drawing.Size(451, 363)
        Me.dgvOficiaisRelacionados.TabIndex = 21
        '
        'dataGridViewTextBoxColumn19
        '
        Me.dataGridViewTextBoxColumn19.DataPropertyName = "cod"
        Me.dataGridViewTextBoxColumn19.HeaderText = "PK"
        Me.dataGridViewTextBoxColumn19.Name = "dataGridViewTextBoxColumn19"
        Me.dataGridViewTextBoxColumn19.ReadOnly = True
        Me.dataGridViewTextBoxColumn19.Visible = False
        '
        'dataGridViewTextBoxColumn22
        '
        Me.dataGridViewTextBoxColumn22.DataPropertyName = "nome"
        Me.dataGridViewTextBoxColumn22.HeaderText = "Nome Oficial"
        Me.dataGridViewTextBoxColumn22.Name = "dataGridViewTextBoxColumn22"
        Me.dataGridViewTextBoxColumn22.ReadOnly = True
        Me.dataGridViewTextBoxColumn22.Width = 250
        '
        'NMTipoPessoa4
        '
        Me.NMTipoPessoa4.DataPropertyName = "funcao"
        Me.NMTipoPessoa4.HeaderText = "Função"
        Me.NMTipoPessoa4.Name = "NMTipoPessoa4"
        Me.NMTipoPessoa4.ReadOnly = True
        Me.NMTipoPessoa4.Width = 160
        '
        'PKTipoPessoa4
        '
        Me.PKTipoPessoa4.DataPropertyName = "codoficial"
        Me.PKTipoPessoa4.HeaderText = "PKTipoPessoa4"
        Me.PKTipoPessoa4.Name = "PKTipoPessoa4"
        Me.PKTipoPessoa4.ReadOnly = True
        Me.PKTipoPessoa4.Visible = False
        '
        'dataGridViewTextBoxColumn20
        '
        Me.dataGridViewTextBoxColumn20.DataPropertyName = "codfuncao"
        Me.dataGridViewTextBoxColumn20.HeaderText = "PK Pessoa Fisica"
        Me.dataGridViewTextBoxColumn20.Name = "dataGridViewTextBoxColumn20"
        Me.dataGridViewTextBoxColumn20.ReadOnly = True
        Me.dataGridViewTextBoxColumn20.Visible = False
        '
        'dataGridViewTextBoxColumn21
        '
        Me.dataGridViewTextBoxColumn21.DataPropertyName = "codescalaarbitragem"
        Me.dataGridViewTextBoxColumn21.HeaderText = "PKPessoa"
        Me.dataGridViewTextBoxColumn21.Name = "dataGridViewTextBoxColumn21"
        Me.dataGridViewTextBoxColumn21.ReadOnly = True
        Me.dataGridViewTextBoxColumn21.Visible = False
        '
        'PKProfissionalFederacao
        '
        Me.PKProfissionalFederacao.DataPropertyName = "PKProfissionalFederacao"
        Me.PKProfissionalFederacao.HeaderText = "PKProfissionalFederacao"
        Me.PKProfissionalFederacao.Name = "PKProfissionalFederacao"
        Me.PKProfissionalFederacao.ReadOnly = True
        Me.PKProfissionalFederacao.Visible = False
        '
        'dataGridViewTextBoxColumn23
        '
        Me.dataGridViewTextBoxColumn23.DataPropertyName = "NmEquipe"
        Me.dataGridViewTextBoxColumn23.HeaderText = "Equipe"
        Me.dataGridViewTextBoxColumn23.Name = "dataGridViewTextBoxColumn23"
        Me.dataGridViewTextBoxColumn23.ReadOnly = True
        Me.dataGridViewTextBoxColumn23.Visible = False
        '
        'dataGridViewTextBoxColumn24
        '
        Me.dataGridViewTextBoxColumn24.DataPropertyName = "STTitular"
        Me.dataGridViewTextBoxColumn24.HeaderText = "Titular ?"
        Me.dataGridViewTextBoxColumn24.Name = "dataGridViewTextBoxColumn24"
        Me.dataGridViewTextBoxColumn24.ReadOnly = True
        Me.dataGridViewTextBoxColumn24.Visible = False
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.label3.ForeColor = System.Drawing.Color.White
        Me.label3.Location = New System.Drawing.Point(676, 20)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(159, 16)
        Me.label3.TabIndex = 30
        Me.label3.Text = "Oficiais relacionados:"
        '
        'panel6
        '
        Me.panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panel6.Location = New System.Drawing.Point(0, 423)
        Me.panel6.Name = "panel6"
        Me.panel6.Size = New System.Drawing.Size(996, 60)
        Me.panel6.TabIndex = 29
        '
        'panel12
        '
        Me.panel12.BackgroundImage = My.Resources.Resources.fundo_grids
        Me.panel12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panel12.Controls.Add(Me.dgvOficiaisNaoRelacionados)
        Me.panel12.Location = New System.Drawing.Point(4, 38)
        Me.panel12.Name = "panel12"
        Me.panel12.Size = New System.Drawing.Size(470, 384)
        Me.panel12.TabIndex = 14
        '
        'dgvOficiaisNaoRelacionados
        '
        Me.dgvOficiaisNaoRelacionados.AllowUserToAddRows = False
        Me.dgvOficiaisNaoRelacionados.AllowUserToDeleteRows = False
        Me.dgvOficiaisNaoRelacionados.BackgroundColor = System.Drawing.Color.White
        Me.dgvOficiaisNaoRelacionados.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvOficiaisNaoRelacionados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOficiaisNaoRelacionados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewTextBoxColumn13, Me.dataGridViewTextBoxColumn16, Me.PKTipoPessoa9, Me.NMTipoPessoa9, Me.dataGridViewTextBoxColumn14, Me.dataGridViewTextBoxColumn15, Me.PKProfissionalFederacao6, Me.dataGridViewTextBoxColumn17, Me.dataGridViewTextBoxColumn18})
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle76.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle76.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle76.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle76.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle76.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvOficiaisNaoRelacionados.DefaultCellStyle = DataGridViewCellStyle76
        Me.dgvOficiaisNaoRelacionados.GridColor = System.Drawing.Color.White
        Me.dgvOficiaisNaoRelacionados.Location = New System.Drawing.Point(10, 11)
        Me.dgvOficiaisNaoRelacionados.MultiSelect = False
        Me.dgvOficiaisNaoRelacionados.Name = "dgvOficiaisNaoRelacionados"
        Me.dgvOficiaisNaoRelacionados.ReadOnly = True
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle77.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle77.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle77.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle77.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle77.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOficiaisNaoRelacionados.RowHeadersDefaultCellStyle = DataGridViewCellStyle77
        Me.dgvOficiaisNaoRelacionados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvOficiaisNaoRelacionados.Size = New System.Drawing.Size(450, 363)
        Me.dgvOficiaisNaoRelacionados.TabIndex = 22
        '
        'dataGridViewTextBoxColumn13
        '
        Me.dataGridViewTextBoxColumn13.DataPropertyName = "cod"
        Me.dataGridViewTextBoxColumn13.HeaderText = "PK"
        Me.dataGridViewTextBoxColumn13.Name = "dataGridViewTextBoxColumn13"
        Me.dataGridViewTextBoxColumn13.ReadOnly = True
        Me.dataGridViewTextBoxColumn13.Visible = False
        '
        'dataGridViewTextBoxColumn16
        '
        Me.dataGridViewTextBoxColumn16.DataPropertyName = "nome"
        Me.dataGridViewTextBoxColumn16.HeaderText = "Nome Oficial"
        Me.dataGridViewTextBoxColumn16.Name = "dataGridViewTextBoxColumn16"
        Me.dataGridViewTextBoxColumn16.ReadOnly = True
        Me.dataGridViewTextBoxColumn16.Width = 408
        '
        'PKTipoPessoa9
        '
        Me.PKTipoPessoa9.DataPropertyName = "PKTipoPessoa"
        Me.PKTipoPessoa9.HeaderText = "PKTipoPessoa"
        Me.PKTipoPessoa9.Name = "PKTipoPessoa9"
        Me.PKTipoPessoa9.ReadOnly = True
        Me.PKTipoPessoa9.Visible = False
        '
        'NMTipoPessoa9
        '
        Me.NMTipoPessoa9.DataPropertyName = "NMTipoPessoa"
        Me.NMTipoPessoa9.HeaderText = "NMTipoPessoa"
        Me.NMTipoPessoa9.Name = "NMTipoPessoa9"
        Me.NMTipoPessoa9.ReadOnly = True
        Me.NMTipoPessoa9.Visible = False
        '
        'dataGridViewTextBoxColumn14
        '
        Me.dataGridViewTextBoxColumn14.DataPropertyName = "PKPessoaFisica"
        Me.dataGridViewTextBoxColumn14.HeaderText = "PK Pessoa Fisica"
        Me.dataGridViewTextBoxColumn14.Name = "dataGridViewTextBoxColumn14"
        Me.dataGridViewTextBoxColumn14.ReadOnly = True
        Me.dataGridViewTextBoxColumn14.Visible = False
        '
        'dataGridViewTextBoxColumn15
        '
        Me.dataGridViewTextBoxColumn15.DataPropertyName = "PKPessoaJuridica"
        Me.dataGridViewTextBoxColumn15.HeaderText = "PK Pessoa"
        Me.dataGridViewTextBoxColumn15.Name = "dataGridViewTextBoxColumn15"
        Me.dataGridViewTextBoxColumn15.ReadOnly = True
        Me.dataGridViewTextBoxColumn15.Visible = False
        '
        'PKProfissionalFederacao6
        '
        Me.PKProfissionalFederacao6.DataPropertyName = "PKProfissionalFederacao"
        Me.PKProfissionalFederacao6.HeaderText = "PKProfissionalFederacao6"
        Me.PKProfissionalFederacao6.Name = "PKProfissionalFederacao6"
        Me.PKProfissionalFederacao6.ReadOnly = True
        Me.PKProfissionalFederacao6.Visible = False
        '
        'dataGridViewTextBoxColumn17
        '
        Me.dataGridViewTextBoxColumn17.DataPropertyName = "NmEquipe"
        Me.dataGridViewTextBoxColumn17.HeaderText = "Equipe"
        Me.dataGridViewTextBoxColumn17.Name = "dataGridViewTextBoxColumn17"
        Me.dataGridViewTextBoxColumn17.ReadOnly = True
        Me.dataGridViewTextBoxColumn17.Visible = False
        '
        'dataGridViewTextBoxColumn18
        '
        Me.dataGridViewTextBoxColumn18.DataPropertyName = "STTitular"
        Me.dataGridViewTextBoxColumn18.HeaderText = "Titular ?"
        Me.dataGridViewTextBoxColumn18.Name = "dataGridViewTextBoxColumn18"
        Me.dataGridViewTextBoxColumn18.ReadOnly = True
        Me.dataGridViewTextBoxColumn18.Visible = False
        '
        'pnlJogadores
        '
        Me.pnlJogadores.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlJogadores.Controls.Add(Me.btnAdicionarAtleta)
        Me.pnlJogadores.Controls.Add(Me.panel4)
        Me.pnlJogadores.Controls.Add(Me.panel8)
        Me.pnlJogadores.Controls.Add(Me.panel7)
        Me.pnlJogadores.Controls.Add(Me.lblJogadoreNaoJogam)
        Me.pnlJogadores.Controls.Add(Me.lblJogadoresJogam)
        Me.pnlJogadores.Controls.Add(Me.btnDesconvocar)
        Me.pnlJogadores.Controls.Add(Me.btnConvocar)
        Me.pnlJogadores.Controls.Add(Me.panel2)
        Me.pnlJogadores.Location = New System.Drawing.Point(3, 1470)
        Me.pnlJogadores.Name = "pnlJogadores"
        Me.pnlJogadores.Size = New System.Drawing.Size(993, 483)
        Me.pnlJogadores.TabIndex = 8
        '
        'btnAdicionarAtleta
        '
        Me.btnAdicionarAtleta.BackColor = System.Drawing.Color.Transparent
        Me.btnAdicionarAtleta.BackgroundImage = My.Resources.Resources.btnovo
        Me.btnAdicionarAtleta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAdicionarAtleta.FlatAppearance.BorderSize = 0
        Me.btnAdicionarAtleta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdicionarAtleta.Location = New System.Drawing.Point(479, 159)
        Me.btnAdicionarAtleta.Name = "btnAdicionarAtleta"
        Me.btnAdicionarAtleta.Size = New System.Drawing.Size(35, 31)
        Me.btnAdicionarAtleta.TabIndex = 33
        Me.btnAdicionarAtleta.UseVisualStyleBackColor = False
        Me.btnAdicionarAtleta.Visible = False
        '
        'panel4
        '
        Me.panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panel4.Location = New System.Drawing.Point(0, 423)
        Me.panel4.Name = "panel4"
        Me.panel4.Size = New System.Drawing.Size(993, 60)
        Me.panel4.TabIndex = 10
        '
        'panel8
        '
        Me.panel8.BackgroundImage = My.Resources.Resources.fundo_grids
        Me.panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panel8.Controls.Add(Me.btnPesquisar)
        Me.panel8.Controls.Add(Me.chkSCJ)
        Me.panel8.Controls.Add(Me.lblNome)
        Me.panel8.Controls.Add(Me.txtNomAtleta)
        Me.panel8.Controls.Add(Me.dgvJogadoresNaoJogam)
        Me.panel8.Location = New System.Drawing.Point(-1, 39)
        Me.panel8.Name = "panel8"
        Me.panel8.Size = New System.Drawing.Size(470, 384)
        Me.panel8.TabIndex = 8
        '
        'btnPesquisar
        '
        Me.btnPesquisar.BackgroundImage = My.Resources.Resources.btn_jogador
        Me.btnPesquisar.FlatAppearance.BorderSize = 0
        Me.btnPesquisar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPesquisar.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.btnPesquisar.ForeColor = System.Drawing.Color.White
        Me.btnPesquisar.Location = New System.Drawing.Point(389, 11)
        Me.btnPesquisar.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(75, 23)
        Me.btnPesquisar.TabIndex = 14
        Me.btnPesquisar.Text = "Pesquisar"
        Me.btnPesquisar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPesquisar.UseVisualStyleBackColor = True
        '
        'chkSCJ
        '
        Me.chkSCJ.AutoSize = True
        Me.chkSCJ.BackColor = System.Drawing.Color.Transparent
        Me.chkSCJ.Location = New System.Drawing.Point(285, 15)
        Me.chkSCJ.Name = "chkSCJ"
        Me.chkSCJ.Size = New System.Drawing.Size(109, 17)
        Me.chkSCJ.TabIndex = 15
        Me.chkSCJ.Text = "Não Encontrados"
        Me.chkSCJ.UseVisualStyleBackColor = False
        '
        'lblNome
        '
        Me.lblNome.AutoSize = True
        Me.lblNome.BackColor = System.Drawing.Color.Transparent
        Me.lblNome.Location = New System.Drawing.Point(8, 16)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(38, 13)
        Me.lblNome.TabIndex = 3
        Me.lblNome.Text = "Nome:"
        '
        'txtNomAtleta
        '
        Me.txtNomAtleta.Location = New System.Drawing.Point(49, 13)
        Me.txtNomAtleta.Name = "txtNomAtleta"
        Me.txtNomAtleta.Size = New System.Drawing.Size(230, 20)
        Me.txtNomAtleta.TabIndex = 2
        '
        'dgvJogadoresNaoJogam
        '
        Me.dgvJogadoresNaoJogam.AllowUserToAddRows = False
        Me.dgvJogadoresNaoJogam.AllowUserToDeleteRows = False
        Me.dgvJogadoresNaoJogam.AllowUserToResizeColumns = False
        Me.dgvJogadoresNaoJogam.AllowUserToResizeRows = False
        Me.dgvJogadoresNaoJogam.BackgroundColor = System.Drawing.Color.White
        Me.dgvJogadoresNaoJogam.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvJogadoresNaoJogam.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvJogadoresNaoJogam.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PKProfissionalJogoNaoConvocado, Me.NmProfissionalJogoNaoConvocado, Me.NmEquipeNaoConvocado, Me.PKPessoaFisicaNaoConvocado, Me.PKPessoaJuridicaNaoConvocado, Me.STTitularNaoConvocado, Me.Numero})
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle78.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle78.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle78.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle78.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle78.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvJogadoresNaoJogam.DefaultCellStyle = DataGridViewCellStyle78
        Me.dgvJogadoresNaoJogam.Location = New System.Drawing.Point(8, 40)
        Me.dgvJogadoresNaoJogam.Name = "dgvJogadoresNaoJogam"
        Me.dgvJogadoresNaoJogam.ReadOnly = True
        Me.dgvJogadoresNaoJogam.RowHeadersVisible = False
        Me.dgvJogadoresNaoJogam.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvJogadoresNaoJogam.Size = New System.Drawing.Size(454, 327)
        Me.dgvJogadoresNaoJogam.TabIndex = 1
        '
        'PKProfissionalJogoNaoConvocado
        '
        Me.PKProfissionalJogoNaoConvocado.DataPropertyName = "Cod"
        Me.PKProfissionalJogoNaoConvocado.HeaderText = "PK"
        Me.PKProfissionalJogoNaoConvocado.Name = "PKProfissionalJogoNaoConvocado"
        Me.PKProfissionalJogoNaoConvocado.ReadOnly = True
        Me.PKProfissionalJogoNaoConvocado.Visible = False
        Me.PKProfissionalJogoNaoConvocado.Width = 300
        '
        'NmProfissionalJogoNaoConvocado
        '
        Me.NmProfissionalJogoNaoConvocado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NmProfissionalJogoNaoConvocado.DataPropertyName = "Nome"
        Me.NmProfissionalJogoNaoConvocado.HeaderText = "Nome Jogador"
        Me.NmProfissionalJogoNaoConvocado.Name = "NmProfissionalJogoNaoConvocado"
        Me.NmProfissionalJogoNaoConvocado.ReadOnly = True
        '
        'NmEquipeNaoConvocado
        '
        Me.NmEquipeNaoConvocado.DataPropertyName = "Time"
        Me.NmEquipeNaoConvocado.HeaderText = "Equipe"
        Me.NmEquipeNaoConvocado.Name = "NmEquipeNaoConvocado"
        Me.NmEquipeNaoConvocado.ReadOnly = True
        Me.NmEquipeNaoConvocado.Visible = False
        '
        'PKPessoaFisicaNaoConvocado
        '
        Me.PKPessoaFisicaNaoConvocado.DataPropertyName = "PKPessoaFisica"
        Me.PKPessoaFisicaNaoConvocado.HeaderText = "PK Pessoa Fisica"
        Me.PKPessoaFisicaNaoConvocado.Name = "PKPessoaFisicaNaoConvocado"
        Me.PKPessoaFisicaNaoConvocado.ReadOnly = True
        Me.PKPessoaFisicaNaoConvocado.Visible = False
        '
        'PKPessoaJuridicaNaoConvocado
        '
        Me.PKPessoaJuridicaNaoConvocado.DataPropertyName = "PKPessoaJuridica"
        Me.PKPessoaJuridicaNaoConvocado.HeaderText = "PK Pessoa"
        Me.PKPessoaJuridicaNaoConvocado.Name = "PKPessoaJuridicaNaoConvocado"
        Me.PKPessoaJuridicaNaoConvocado.ReadOnly = True
        Me.PKPessoaJuridicaNaoConvocado.Visible = False
        '
        'STTitularNaoConvocado
        '
        Me.STTitularNaoConvocado.DataPropertyName = "STTitular"
        Me.STTitularNaoConvocado.HeaderText = "Titular ?"
        Me.STTitularNaoConvocado.Name = "STTitularNaoConvocado"
        Me.STTitularNaoConvocado.ReadOnly = True
        Me.STTitularNaoConvocado.Visible = False
        '
        'Numero
        '
        Me.Numero.DataPropertyName = "numero"
        Me.Numero.HeaderText = "Nº"
        Me.Numero.Name = "Numero"
        Me.Numero.ReadOnly = True
        Me.Numero.Visible = False
        '
        'panel7
        '
        Me.panel7.BackgroundImage = My.Resources.Resources.fundo_grids
        Me.panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panel7.Controls.Add(Me.dgvJogadoresJogam)
        Me.panel7.Location = New System.Drawing.Point(523, 39)
        Me.panel7.Name = "panel7"
        Me.panel7.Size = New System.Drawing.Size(470, 384)
        Me.panel7.TabIndex = 7
        '
        'dgvJogadoresJogam
        '
        Me.dgvJogadoresJogam.AllowUserToAddRows = False
        Me.dgvJogadoresJogam.AllowUserToDeleteRows = False
        Me.dgvJogadoresJogam.AllowUserToResizeColumns = False
        Me.dgvJogadoresJogam.AllowUserToResizeRows = False
        Me.dgvJogadoresJogam.BackgroundColor = System.Drawing.Color.White
        Me.dgvJogadoresJogam.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvJogadoresJogam.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvJogadoresJogam.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cod_atleta, Me.NmProfissionalJogo, Me.PKProfissionalJogo, Me.NRCamisaNMTipoPessoa5, Me.PKTipoPessoa1, Me.StJogando4, Me.NMTipoPessoa1, Me.PKPessoaFisica, Me.PKPessoaJuridica, Me.NmEquipe, Me.STTitular})
        DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle79.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle79.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle79.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle79.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle79.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvJogadoresJogam.DefaultCellStyle = DataGridViewCellStyle79
        Me.dgvJogadoresJogam.Location = New System.Drawing.Point(7, 10)
        Me.dgvJogadoresJogam.MultiSelect = False
        Me.dgvJogadoresJogam.Name = "dgvJogadoresJogam"
        Me.dgvJogadoresJogam.ReadOnly = True
        Me.dgvJogadoresJogam.RowHeadersVisible = False
        Me.dgvJogadoresJogam.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvJogadoresJogam.Size = New System.Drawing.Size(454, 354)
        Me.dgvJogadoresJogam.TabIndex = 0
        '
        'cod_atleta
        '
        Me.cod_atleta.DataPropertyName = "cod_atleta"
        Me.cod_atleta.HeaderText = "CodAtleta"
        Me.cod_atleta.Name = "cod_atleta"
        Me.cod_atleta.ReadOnly = True
        Me.cod_atleta.Visible = False
        '
        'NmProfissionalJogo
        '
        Me.NmProfissionalJogo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NmProfissionalJogo.DataPropertyName = "atleta"
        Me.NmProfissionalJogo.HeaderText = "Nome Jogador"
        Me.NmProfissionalJogo.Name = "NmProfissionalJogo"
        Me.NmProfissionalJogo.ReadOnly = True
        '
        'PKProfissionalJogo
        '
        Me.PKProfissionalJogo.DataPropertyName = "cod"
        Me.PKProfissionalJogo.HeaderText = "PK"
        Me.PKProfissionalJogo.Name = "PKProfissionalJogo"
        Me.PKProfissionalJogo.ReadOnly = True
        Me.PKProfissionalJogo.Visible = False
        '
        'NRCamisaNMTipoPessoa5
        '
        Me.NRCamisaNMTipoPessoa5.DataPropertyName = "NRCamisaNMTipoPessoa"
        Me.NRCamisaNMTipoPessoa5.HeaderText = "NRCamisaNMTipoPessoa"
        Me.NRCamisaNMTipoPessoa5.Name = "NRCamisaNMTipoPessoa5"
        Me.NRCamisaNMTipoPessoa5.ReadOnly = True
        Me.NRCamisaNMTipoPessoa5.Visible = False
        '
        'PKTipoPessoa1
        '
        Me.PKTipoPessoa1.DataPropertyName = "PKTipoPessoa"
        Me.PKTipoPessoa1.HeaderText = "PKTipoPessoa1"
        Me.PKTipoPessoa1.Name = "PKTipoPessoa1"
        Me.PKTipoPessoa1.ReadOnly = True
        Me.PKTipoPessoa1.Visible = False
        '
        'StJogando4
        '
        Me.StJogando4.DataPropertyName = "StJogando"
        Me.StJogando4.HeaderText = "StJogando"
        Me.StJogando4.Name = "StJogando4"
        Me.StJogando4.ReadOnly = True
        Me.StJogando4.Visible = False
        '
        'NMTipoPessoa1
        '
        Me.NMTipoPessoa1.DataPropertyName = "NMTipoPessoa"
        Me.NMTipoPessoa1.HeaderText = "NMTipoPessoa1"
        Me.NMTipoPessoa1.Name = "NMTipoPessoa1"
        Me.NMTipoPessoa1.ReadOnly = True
        Me.NMTipoPessoa1.Visible = False
        '
        'PKPessoaFisica
        '
        Me.PKPessoaFisica.DataPropertyName = "PKPessoaFisica"
        Me.PKPessoaFisica.HeaderText = "PK Pessoa Fisica"
        Me.PKPessoaFisica.Name = "PKPessoaFisica"
        Me.PKPessoaFisica.ReadOnly = True
        Me.PKPessoaFisica.Visible = False
        '
        'PKPessoaJuridica
        '
        Me.PKPessoaJuridica.DataPropertyName = "PKPessoaJuridica"
        Me.PKPessoaJuridica.HeaderText = "PKPessoa"
        Me.PKPessoaJuridica.Name = "PKPessoaJuridica"
        Me.PKPessoaJuridica.ReadOnly = True
        Me.PKPessoaJuridica.Visible = False
        '
        'NmEquipe
        '
        Me.NmEquipe.DataPropertyName = "NmEquipe"
        Me.NmEquipe.HeaderText = "Equipe"
        Me.NmEquipe.Name = "NmEquipe"
        Me.NmEquipe.ReadOnly = True
        Me.NmEquipe.Visible = False
        '
        'STTitular
        '
        Me.STTitular.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.STTitular.DataPropertyName = "STTitular"
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STTitular.DefaultCellStyle = DataGridViewCellStyle86
        Me.STTitular.HeaderText = "Titular ?"
        Me.STTitular.Name = "STTitular"
        Me.STTitular.ReadOnly = True
        Me.STTitular.Visible = False
        '
        'lblJogadoreNaoJogam
        '
        Me.lblJogadoreNaoJogam.AutoSize = True
        Me.lblJogadoreNaoJogam.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblJogadoreNaoJogam.ForeColor = System.Drawing.Color.White
        Me.lblJogadoreNaoJogam.Location = New System.Drawing.Point(146, 16)
        Me.lblJogadoreNaoJogam.Name = "lblJogadoreNaoJogam"
        Me.lblJogadoreNaoJogam.Size = New System.Drawing.Size(169, 16)
        Me.lblJogadoreNaoJogam.TabIndex = 2
        Me.lblJogadoreNaoJogam.Text = "Jogadores disponíveis"
        '
        'btnDesconvocar
        '
        Me.btnDesconvocar.BackgroundImage = My.Resources.Resources.btn_seta_e
        Me.btnDesconvocar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDesconvocar.FlatAppearance.BorderSize = 0
        Me.btnDesconvocar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDesconvocar.Location = New System.Drawing.Point(478, 244)
        Me.btnDesconvocar.Name = "btnDesconvocar"
        Me.btnDesconvocar.Size = New System.Drawing.Size(35, 28)
        Me.btnDesconvocar.TabIndex = 5
        Me.btnDesconvocar.UseVisualStyleBackColor = True
        '
        'btnConvocar
        '
        Me.btnConvocar.BackgroundImage = My.Resources.Resources.btn_seta_d
        Me.btnConvocar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnConvocar.FlatAppearance.BorderSize = 0
        Me.btnConvocar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConvocar.Location = New System.Drawing.Point(478, 203)
        Me.btnConvocar.Name = "btnConvocar"
        Me.btnConvocar.Size = New System.Drawing.Size(35, 28)
        Me.btnConvocar.TabIndex = 4
        Me.btnConvocar.UseVisualStyleBackColor = True
        '
        'panel2
        '
        Me.panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.panel2.Location = New System.Drawing.Point(0, 0)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(993, 20)
        Me.panel2.TabIndex = 9
        '
        'frmPreSumula
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1002, 590)
        Me.Controls.Add(Me.flowLayoutPanel1)
        Me.Controls.Add(Me.flpPreSumula)
        Me.Controls.Add(Me.panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPreSumula"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PreSumula"
        Me.panel1.ResumeLayout(False)
        Me.panel1.PerformLayout()
        Me.flowLayoutPanel1.ResumeLayout(False)
        CType(Me.dgvMembrosNaoRelacionados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMembro.ResumeLayout(False)
        Me.pnlMembro.PerformLayout()
        Me.panel9.ResumeLayout(False)
        CType(Me.dgvMembrosRelacionados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel10.ResumeLayout(False)
        Me.flpPreSumula.ResumeLayout(False)
        Me.pnlCamisaTitular.ResumeLayout(False)
        Me.pnlCamisaTitular.PerformLayout()
        Me.panel13.ResumeLayout(False)
        CType(Me.dgvJogadoresCamisaTitular, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOficial.ResumeLayout(False)
        Me.pnlOficial.PerformLayout()
        Me.panel11.ResumeLayout(False)
        CType(Me.dgvOficiaisRelacionados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel12.ResumeLayout(False)
        CType(Me.dgvOficiaisNaoRelacionados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlJogadores.ResumeLayout(False)
        Me.pnlJogadores.PerformLayout()
        Me.panel8.ResumeLayout(False)
        Me.panel8.PerformLayout()
        CType(Me.dgvJogadoresNaoJogam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel7.ResumeLayout(False)
        CType(Me.dgvJogadoresJogam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
