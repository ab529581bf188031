Partial Class frmSeteMetros
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSeteMetros))
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.btnSairPreSumula = New System.Windows.Forms.Button()
        Me.lblInformacoesGerais = New System.Windows.Forms.Label()
        Me.lblTimeB = New System.Windows.Forms.Label()
        Me.lblTimeA = New System.Windows.Forms.Label()
        Me.panel7 = New System.Windows.Forms.Panel()
        Me.dgvTimeB = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panel8 = New System.Windows.Forms.Panel()
        Me.dgvTimeA = New System.Windows.Forms.DataGridView()
        Me.PKAtleta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STBatedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlJogadores = New System.Windows.Forms.Panel()
        Me.lblInstrJogadores = New System.Windows.Forms.Label()
        Me.lblComecar = New System.Windows.Forms.Label()
        Me.cmbComecar = New System.Windows.Forms.ComboBox()
        Me.btnDefinirLista = New System.Windows.Forms.Button()
        Me.pnlDisputa = New System.Windows.Forms.Panel()
        Me.pnlDurante = New System.Windows.Forms.Panel()
        Me.btnValidacao = New CalroLix.btnAcao(Me.components)
        Me.pnlAtual = New System.Windows.Forms.Panel()
        Me.lblAtual = New System.Windows.Forms.Label()
        Me.btnErro = New CalroLix.btnAcao(Me.components)
        Me.btnAcerto = New CalroLix.btnAcao(Me.components)
        Me.dgvAcoes = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Atleta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Resultado = New System.Windows.Forms.DataGridViewImageColumn()
        Me.btnDeletarAcao = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ind_ponto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblVisitanteGrid = New System.Windows.Forms.Label()
        Me.dgvListaB = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ind_batedorb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblMandanteGrid = New System.Windows.Forms.Label()
        Me.dgvListaA = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ind_batedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlLogin = New System.Windows.Forms.Panel()
        Me.lblInstr = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtSenha = New System.Windows.Forms.TextBox()
        Me.btnCancelar = New CalroLix.btnPadrao(Me.components)
        Me.txtLogin = New System.Windows.Forms.TextBox()
        Me.btnValidar = New CalroLix.btnPadrao(Me.components)
        Me.lblLogin = New System.Windows.Forms.Label()
        Me.lblSenha = New System.Windows.Forms.Label()
        Me.lblPlacarB = New System.Windows.Forms.Label()
        Me.lblPlacarA = New System.Windows.Forms.Label()
        Me.pnlPontTimeB = New System.Windows.Forms.Panel()
        Me.pbB5 = New System.Windows.Forms.PictureBox()
        Me.pbB4 = New System.Windows.Forms.PictureBox()
        Me.pbB3 = New System.Windows.Forms.PictureBox()
        Me.pbB2 = New System.Windows.Forms.PictureBox()
        Me.pbB1 = New System.Windows.Forms.PictureBox()
        Me.pnlPontTimeA = New System.Windows.Forms.Panel()
        Me.pbA5 = New System.Windows.Forms.PictureBox()
        Me.pbA4 = New System.Windows.Forms.PictureBox()
        Me.pbA3 = New System.Windows.Forms.PictureBox()
        Me.pbA2 = New System.Windows.Forms.PictureBox()
        Me.pbA1 = New System.Windows.Forms.PictureBox()
        Me.lblMandante = New System.Windows.Forms.Label()
        Me.lblVisitante = New System.Windows.Forms.Label()
        Me.panel1.SuspendLayout()
        Me.panel7.SuspendLayout()
        CType(Me.dgvTimeB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel8.SuspendLayout()
        CType(Me.dgvTimeA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlJogadores.SuspendLayout()
        Me.pnlDisputa.SuspendLayout()
        Me.pnlDurante.SuspendLayout()
        Me.pnlAtual.SuspendLayout()
        CType(Me.dgvAcoes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvListaB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvListaA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLogin.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlPontTimeB.SuspendLayout()
        CType(Me.pbB5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbB4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbB3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbB1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPontTimeA.SuspendLayout()
        CType(Me.pbA5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbA4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbA3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbA2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbA1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panel1
        '
        Me.panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.panel1.Controls.Add(Me.btnSairPreSumula)
        Me.panel1.Controls.Add(Me.lblInformacoesGerais)
        Me.panel1.Location = New System.Drawing.Point(0, 6)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(993, 40)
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
        Me.btnSairPreSumula.Location = New System.Drawing.Point(925, 0)
        Me.btnSairPreSumula.Name = "btnSairPreSumula"
        Me.btnSairPreSumula.Size = New System.Drawing.Size(61, 40)
        Me.btnSairPreSumula.TabIndex = 8
        Me.btnSairPreSumula.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSairPreSumula.UseVisualStyleBackColor = True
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
        Me.lblInformacoesGerais.Size = New System.Drawing.Size(149, 16)
        Me.lblInformacoesGerais.TabIndex = 1
        Me.lblInformacoesGerais.Text = "Disputa de 7 Metros"
        '
        'lblTimeB
        '
        Me.lblTimeB.AutoSize = True
        Me.lblTimeB.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.lblTimeB.ForeColor = System.Drawing.Color.White
        Me.lblTimeB.Location = New System.Drawing.Point(744, 37)
        Me.lblTimeB.Name = "lblTimeB"
        Me.lblTimeB.Size = New System.Drawing.Size(55, 16)
        Me.lblTimeB.TabIndex = 3
        Me.lblTimeB.Text = "Time B"
        '
        'lblTimeA
        '
        Me.lblTimeA.AutoSize = True
        Me.lblTimeA.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblTimeA.ForeColor = System.Drawing.Color.White
        Me.lblTimeA.Location = New System.Drawing.Point(189, 37)
        Me.lblTimeA.Name = "lblTimeA"
        Me.lblTimeA.Size = New System.Drawing.Size(53, 16)
        Me.lblTimeA.TabIndex = 2
        Me.lblTimeA.Text = "Time A"
        '
        'panel7
        '
        Me.panel7.BackgroundImage = My.Resources.Resources.fundo_grids
        Me.panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panel7.Controls.Add(Me.dgvTimeB)
        Me.panel7.Location = New System.Drawing.Point(505, 55)
        Me.panel7.Name = "panel7"
        Me.panel7.Size = New System.Drawing.Size(485, 330)
        Me.panel7.TabIndex = 7
        '
        'dgvTimeB
        '
        Me.dgvTimeB.AllowUserToAddRows = False
        Me.dgvTimeB.AllowUserToDeleteRows = False
        Me.dgvTimeB.AllowUserToResizeRows = False
        Me.dgvTimeB.BackgroundColor = System.Drawing.Color.White
        Me.dgvTimeB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvTimeB.ColumnHeadersHeight = 20
        Me.dgvTimeB.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTimeB.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn2, Me.DataGridViewCheckBoxColumn1})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTimeB.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvTimeB.Location = New System.Drawing.Point(8, 6)
        Me.dgvTimeB.MultiSelect = False
        Me.dgvTimeB.Name = "dgvTimeB"
        Me.dgvTimeB.RowHeadersVisible = False
        Me.dgvTimeB.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTimeB.Size = New System.Drawing.Size(469, 315)
        Me.dgvTimeB.TabIndex = 10
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "cod_atleta"
        Me.DataGridViewTextBoxColumn3.HeaderText = "PK"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "nom_atleta"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Nome"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 368
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "batedor"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewCheckBoxColumn1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Batedor"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewCheckBoxColumn1.Width = 80
        '
        'panel8
        '
        Me.panel8.BackgroundImage = My.Resources.Resources.fundo_grids
        Me.panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panel8.Controls.Add(Me.dgvTimeA)
        Me.panel8.Location = New System.Drawing.Point(1, 55)
        Me.panel8.Name = "panel8"
        Me.panel8.Size = New System.Drawing.Size(485, 330)
        Me.panel8.TabIndex = 8
        '
        'dgvTimeA
        '
        Me.dgvTimeA.AllowUserToAddRows = False
        Me.dgvTimeA.AllowUserToDeleteRows = False
        Me.dgvTimeA.AllowUserToResizeRows = False
        Me.dgvTimeA.BackgroundColor = System.Drawing.Color.White
        Me.dgvTimeA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvTimeA.ColumnHeadersHeight = 20
        Me.dgvTimeA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTimeA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PKAtleta, Me.DataGridViewTextBoxColumn1, Me.STBatedor})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTimeA.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvTimeA.Location = New System.Drawing.Point(8, 6)
        Me.dgvTimeA.MultiSelect = False
        Me.dgvTimeA.Name = "dgvTimeA"
        Me.dgvTimeA.RowHeadersVisible = False
        Me.dgvTimeA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTimeA.Size = New System.Drawing.Size(474, 315)
        Me.dgvTimeA.TabIndex = 9
        '
        'PKAtleta
        '
        Me.PKAtleta.DataPropertyName = "cod_atleta"
        Me.PKAtleta.HeaderText = "PK"
        Me.PKAtleta.Name = "PKAtleta"
        Me.PKAtleta.ReadOnly = True
        Me.PKAtleta.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "nom_atleta"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Nome"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 368
        '
        'STBatedor
        '
        Me.STBatedor.DataPropertyName = "batedor"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STBatedor.DefaultCellStyle = DataGridViewCellStyle7
        Me.STBatedor.HeaderText = "Batedor"
        Me.STBatedor.Name = "STBatedor"
        Me.STBatedor.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.STBatedor.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.STBatedor.Width = 80
        '
        'pnlJogadores
        '
        Me.pnlJogadores.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlJogadores.Controls.Add(Me.lblInstrJogadores)
        Me.pnlJogadores.Controls.Add(Me.lblComecar)
        Me.pnlJogadores.Controls.Add(Me.cmbComecar)
        Me.pnlJogadores.Controls.Add(Me.btnDefinirLista)
        Me.pnlJogadores.Controls.Add(Me.panel8)
        Me.pnlJogadores.Controls.Add(Me.panel7)
        Me.pnlJogadores.Controls.Add(Me.lblTimeA)
        Me.pnlJogadores.Controls.Add(Me.lblTimeB)
        Me.pnlJogadores.Location = New System.Drawing.Point(0, 52)
        Me.pnlJogadores.Name = "pnlJogadores"
        Me.pnlJogadores.Size = New System.Drawing.Size(993, 534)
        Me.pnlJogadores.TabIndex = 8
        '
        'lblInstrJogadores
        '
        Me.lblInstrJogadores.AutoSize = True
        Me.lblInstrJogadores.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblInstrJogadores.ForeColor = System.Drawing.Color.White
        Me.lblInstrJogadores.Location = New System.Drawing.Point(274, 7)
        Me.lblInstrJogadores.Name = "lblInstrJogadores"
        Me.lblInstrJogadores.Size = New System.Drawing.Size(449, 16)
        Me.lblInstrJogadores.TabIndex = 26
        Me.lblInstrJogadores.Text = "Coloque a numeração de 1 a 5 ao lado do nome dos batedores."
        '
        'lblComecar
        '
        Me.lblComecar.AutoSize = True
        Me.lblComecar.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblComecar.ForeColor = System.Drawing.Color.White
        Me.lblComecar.Location = New System.Drawing.Point(274, 403)
        Me.lblComecar.Name = "lblComecar"
        Me.lblComecar.Size = New System.Drawing.Size(102, 16)
        Me.lblComecar.TabIndex = 25
        Me.lblComecar.Text = "Começar Por:"
        '
        'cmbComecar
        '
        Me.cmbComecar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComecar.FormattingEnabled = True
        Me.cmbComecar.Location = New System.Drawing.Point(392, 398)
        Me.cmbComecar.Name = "cmbComecar"
        Me.cmbComecar.Size = New System.Drawing.Size(259, 21)
        Me.cmbComecar.TabIndex = 24
        '
        'btnDefinirLista
        '
        Me.btnDefinirLista.BackgroundImage = My.Resources.Resources.fundo_btn_carregar
        Me.btnDefinirLista.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDefinirLista.FlatAppearance.BorderSize = 0
        Me.btnDefinirLista.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDefinirLista.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnDefinirLista.Location = New System.Drawing.Point(412, 439)
        Me.btnDefinirLista.Name = "btnDefinirLista"
        Me.btnDefinirLista.Size = New System.Drawing.Size(165, 41)
        Me.btnDefinirLista.TabIndex = 17
        Me.btnDefinirLista.Text = "Definir Lista"
        Me.btnDefinirLista.UseVisualStyleBackColor = True
        '
        'pnlDisputa
        '
        Me.pnlDisputa.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlDisputa.Controls.Add(Me.pnlDurante)
        Me.pnlDisputa.Controls.Add(Me.pnlLogin)
        Me.pnlDisputa.Controls.Add(Me.lblPlacarB)
        Me.pnlDisputa.Controls.Add(Me.lblPlacarA)
        Me.pnlDisputa.Controls.Add(Me.pnlPontTimeB)
        Me.pnlDisputa.Controls.Add(Me.pnlPontTimeA)
        Me.pnlDisputa.Controls.Add(Me.lblMandante)
        Me.pnlDisputa.Controls.Add(Me.lblVisitante)
        Me.pnlDisputa.Location = New System.Drawing.Point(0, 52)
        Me.pnlDisputa.Name = "pnlDisputa"
        Me.pnlDisputa.Size = New System.Drawing.Size(993, 534)
        Me.pnlDisputa.TabIndex = 18
        Me.pnlDisputa.Visible = False
        '
        'pnlDurante
        '
        Me.pnlDurante.Controls.Add(Me.btnValidacao)
        Me.pnlDurante.Controls.Add(Me.pnlAtual)
        Me.pnlDurante.Controls.Add(Me.btnErro)
        Me.pnlDurante.Controls.Add(Me.btnAcerto)
        Me.pnlDurante.Controls.Add(Me.dgvAcoes)
        Me.pnlDurante.Controls.Add(Me.lblVisitanteGrid)
        Me.pnlDurante.Controls.Add(Me.dgvListaB)
        Me.pnlDurante.Controls.Add(Me.lblMandanteGrid)
        Me.pnlDurante.Controls.Add(Me.dgvListaA)
        Me.pnlDurante.Location = New System.Drawing.Point(4, 90)
        Me.pnlDurante.Name = "pnlDurante"
        Me.pnlDurante.Size = New System.Drawing.Size(986, 441)
        Me.pnlDurante.TabIndex = 24
        '
        'btnValidacao
        '
        Me.btnValidacao._PkFundamento = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnValidacao._TipoBotao = CalroLix.btnAcao.tipoBotao.Ponto
        Me.btnValidacao.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnValidacao.Location = New System.Drawing.Point(443, 104)
        Me.btnValidacao.Name = "btnValidacao"
        Me.btnValidacao.Size = New System.Drawing.Size(95, 27)
        Me.btnValidacao.TabIndex = 32
        Me.btnValidacao.Text = "Validar"
        Me.btnValidacao.UseVisualStyleBackColor = False
        Me.btnValidacao.Visible = False
        '
        'pnlAtual
        '
        Me.pnlAtual.Controls.Add(Me.lblAtual)
        Me.pnlAtual.Location = New System.Drawing.Point(275, 7)
        Me.pnlAtual.Name = "pnlAtual"
        Me.pnlAtual.Size = New System.Drawing.Size(417, 27)
        Me.pnlAtual.TabIndex = 31
        '
        'lblAtual
        '
        Me.lblAtual.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblAtual.AutoSize = True
        Me.lblAtual.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblAtual.ForeColor = System.Drawing.Color.White
        Me.lblAtual.Location = New System.Drawing.Point(5, 5)
        Me.lblAtual.Name = "lblAtual"
        Me.lblAtual.Size = New System.Drawing.Size(0, 16)
        Me.lblAtual.TabIndex = 20
        Me.lblAtual.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnErro
        '
        Me.btnErro._PkFundamento = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnErro._TipoBotao = CalroLix.btnAcao.tipoBotao.Ponto
        Me.btnErro.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnErro.Location = New System.Drawing.Point(488, 40)
        Me.btnErro.Name = "btnErro"
        Me.btnErro.Size = New System.Drawing.Size(187, 43)
        Me.btnErro.TabIndex = 30
        Me.btnErro.Text = "Perdido"
        Me.btnErro.UseVisualStyleBackColor = False
        '
        'btnAcerto
        '
        Me.btnAcerto._PkFundamento = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnAcerto._TipoBotao = CalroLix.btnAcao.tipoBotao.Ponto
        Me.btnAcerto.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAcerto.Location = New System.Drawing.Point(295, 40)
        Me.btnAcerto.Name = "btnAcerto"
        Me.btnAcerto.Size = New System.Drawing.Size(187, 43)
        Me.btnAcerto.TabIndex = 29
        Me.btnAcerto.Text = "Convertido"
        Me.btnAcerto.UseVisualStyleBackColor = False
        '
        'dgvAcoes
        '
        Me.dgvAcoes.AllowUserToAddRows = False
        Me.dgvAcoes.AllowUserToDeleteRows = False
        Me.dgvAcoes.AllowUserToResizeColumns = False
        Me.dgvAcoes.AllowUserToResizeRows = False
        Me.dgvAcoes.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvAcoes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvAcoes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.Atleta, Me.Resultado, Me.btnDeletarAcao, Me.DataGridViewTextBoxColumn9, Me.ind_ponto})
        Me.dgvAcoes.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvAcoes.EnableHeadersVisualStyles = False
        Me.dgvAcoes.Location = New System.Drawing.Point(283, 133)
        Me.dgvAcoes.MultiSelect = False
        Me.dgvAcoes.Name = "dgvAcoes"
        Me.dgvAcoes.ReadOnly = True
        Me.dgvAcoes.RowHeadersVisible = False
        Me.dgvAcoes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAcoes.Size = New System.Drawing.Size(419, 300)
        Me.dgvAcoes.TabIndex = 28
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "nom_time"
        Me.DataGridViewTextBoxColumn11.FillWeight = 40.82673!
        Me.DataGridViewTextBoxColumn11.Frozen = True
        Me.DataGridViewTextBoxColumn11.HeaderText = "Equipe"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn11.Width = 80
        '
        'Atleta
        '
        Me.Atleta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Atleta.DataPropertyName = "nom_atleta"
        Me.Atleta.FillWeight = 207.3876!
        Me.Atleta.Frozen = True
        Me.Atleta.HeaderText = "Atleta"
        Me.Atleta.Name = "Atleta"
        Me.Atleta.ReadOnly = True
        Me.Atleta.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Atleta.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Atleta.Width = 277
        '
        'Resultado
        '
        Me.Resultado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Resultado.FillWeight = 51.78572!
        Me.Resultado.Frozen = True
        Me.Resultado.HeaderText = "Tiro"
        Me.Resultado.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Stretch
        Me.Resultado.Name = "Resultado"
        Me.Resultado.ReadOnly = True
        Me.Resultado.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Resultado.Width = 29
        '
        'btnDeletarAcao
        '
        Me.btnDeletarAcao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.btnDeletarAcao.Frozen = True
        Me.btnDeletarAcao.HeaderText = "Del"
        Me.btnDeletarAcao.Image = My.Resources.Resources.botao_excluir
        Me.btnDeletarAcao.Name = "btnDeletarAcao"
        Me.btnDeletarAcao.ReadOnly = True
        Me.btnDeletarAcao.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.btnDeletarAcao.Width = 29
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "cod_acao_jogo"
        Me.DataGridViewTextBoxColumn9.Frozen = True
        Me.DataGridViewTextBoxColumn9.HeaderText = "cod_acao_jogo"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'ind_ponto
        '
        Me.ind_ponto.Frozen = True
        Me.ind_ponto.HeaderText = "ponto"
        Me.ind_ponto.Name = "ind_ponto"
        Me.ind_ponto.ReadOnly = True
        Me.ind_ponto.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ind_ponto.Visible = False
        '
        'lblVisitanteGrid
        '
        Me.lblVisitanteGrid.AutoSize = True
        Me.lblVisitanteGrid.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblVisitanteGrid.ForeColor = System.Drawing.Color.White
        Me.lblVisitanteGrid.Location = New System.Drawing.Point(808, 109)
        Me.lblVisitanteGrid.Name = "lblVisitanteGrid"
        Me.lblVisitanteGrid.Size = New System.Drawing.Size(69, 16)
        Me.lblVisitanteGrid.TabIndex = 27
        Me.lblVisitanteGrid.Text = "Visitante"
        '
        'dgvListaB
        '
        Me.dgvListaB.AllowUserToAddRows = False
        Me.dgvListaB.AllowUserToDeleteRows = False
        Me.dgvListaB.AllowUserToResizeColumns = False
        Me.dgvListaB.AllowUserToResizeRows = False
        Me.dgvListaB.BackgroundColor = System.Drawing.Color.White
        Me.dgvListaB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvListaB.ColumnHeadersHeight = 20
        Me.dgvListaB.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvListaB.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.ind_batedorb})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvListaB.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvListaB.Location = New System.Drawing.Point(708, 133)
        Me.dgvListaB.MultiSelect = False
        Me.dgvListaB.Name = "dgvListaB"
        Me.dgvListaB.ReadOnly = True
        Me.dgvListaB.RowHeadersVisible = False
        Me.dgvListaB.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvListaB.Size = New System.Drawing.Size(270, 300)
        Me.dgvListaB.TabIndex = 26
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "cod_atleta"
        Me.DataGridViewTextBoxColumn6.HeaderText = "PK"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn6.Width = 5
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "nom_atleta"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Nome"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 269
        '
        'ind_batedorb
        '
        Me.ind_batedorb.DataPropertyName = "ind_batedor"
        Me.ind_batedorb.HeaderText = "batedpr"
        Me.ind_batedorb.Name = "ind_batedorb"
        Me.ind_batedorb.ReadOnly = True
        Me.ind_batedorb.Visible = False
        '
        'lblMandanteGrid
        '
        Me.lblMandanteGrid.AutoSize = True
        Me.lblMandanteGrid.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblMandanteGrid.ForeColor = System.Drawing.Color.White
        Me.lblMandanteGrid.Location = New System.Drawing.Point(101, 109)
        Me.lblMandanteGrid.Name = "lblMandanteGrid"
        Me.lblMandanteGrid.Size = New System.Drawing.Size(78, 16)
        Me.lblMandanteGrid.TabIndex = 25
        Me.lblMandanteGrid.Text = "Mandante"
        '
        'dgvListaA
        '
        Me.dgvListaA.AllowUserToAddRows = False
        Me.dgvListaA.AllowUserToDeleteRows = False
        Me.dgvListaA.AllowUserToResizeColumns = False
        Me.dgvListaA.AllowUserToResizeRows = False
        Me.dgvListaA.BackgroundColor = System.Drawing.Color.White
        Me.dgvListaA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvListaA.ColumnHeadersHeight = 20
        Me.dgvListaA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvListaA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.ind_batedor})
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvListaA.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgvListaA.Location = New System.Drawing.Point(7, 133)
        Me.dgvListaA.MultiSelect = False
        Me.dgvListaA.Name = "dgvListaA"
        Me.dgvListaA.ReadOnly = True
        Me.dgvListaA.RowHeadersVisible = False
        Me.dgvListaA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvListaA.Size = New System.Drawing.Size(270, 300)
        Me.dgvListaA.TabIndex = 24
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "cod_atleta"
        Me.DataGridViewTextBoxColumn4.HeaderText = "PK"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Visible = False
        Me.DataGridViewTextBoxColumn4.Width = 5
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "nom_atleta"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Nome"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 269
        '
        'ind_batedor
        '
        Me.ind_batedor.DataPropertyName = "ind_batedor"
        Me.ind_batedor.HeaderText = "batedor"
        Me.ind_batedor.Name = "ind_batedor"
        Me.ind_batedor.ReadOnly = True
        Me.ind_batedor.Visible = False
        '
        'pnlLogin
        '
        Me.pnlLogin.Controls.Add(Me.lblInstr)
        Me.pnlLogin.Controls.Add(Me.Panel2)
        Me.pnlLogin.Location = New System.Drawing.Point(4, 90)
        Me.pnlLogin.Name = "pnlLogin"
        Me.pnlLogin.Size = New System.Drawing.Size(986, 444)
        Me.pnlLogin.TabIndex = 25
        Me.pnlLogin.Visible = False
        '
        'lblInstr
        '
        Me.lblInstr.AutoSize = True
        Me.lblInstr.BackColor = System.Drawing.Color.Transparent
        Me.lblInstr.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstr.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblInstr.Location = New System.Drawing.Point(241, 170)
        Me.lblInstr.Name = "lblInstr"
        Me.lblInstr.Size = New System.Drawing.Size(505, 14)
        Me.lblInstr.TabIndex = 20
        Me.lblInstr.Text = "Valide com o Login e Senha do oficial. Cancele para poder refazer as ações."
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel2.Controls.Add(Me.txtSenha)
        Me.Panel2.Controls.Add(Me.btnCancelar)
        Me.Panel2.Controls.Add(Me.txtLogin)
        Me.Panel2.Controls.Add(Me.btnValidar)
        Me.Panel2.Controls.Add(Me.lblLogin)
        Me.Panel2.Controls.Add(Me.lblSenha)
        Me.Panel2.Location = New System.Drawing.Point(208, 52)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(562, 104)
        Me.Panel2.TabIndex = 20
        '
        'txtSenha
        '
        Me.txtSenha.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSenha.Location = New System.Drawing.Point(292, 34)
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.Size = New System.Drawing.Size(235, 22)
        Me.txtSenha.TabIndex = 15
        Me.txtSenha.UseSystemPasswordChar = True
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
        Me.btnCancelar.Location = New System.Drawing.Point(169, 64)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(107, 28)
        Me.btnCancelar.TabIndex = 19
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'txtLogin
        '
        Me.txtLogin.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogin.Location = New System.Drawing.Point(41, 34)
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(235, 22)
        Me.txtLogin.TabIndex = 14
        '
        'btnValidar
        '
        Me.btnValidar.BackgroundImage = CType(resources.GetObject("btnValidar.BackgroundImage"), System.Drawing.Image)
        Me.btnValidar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnValidar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnValidar.FlatAppearance.BorderSize = 0
        Me.btnValidar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidar.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidar.ForeColor = System.Drawing.Color.White
        Me.btnValidar.Location = New System.Drawing.Point(292, 64)
        Me.btnValidar.Name = "btnValidar"
        Me.btnValidar.Size = New System.Drawing.Size(107, 28)
        Me.btnValidar.TabIndex = 18
        Me.btnValidar.Text = "Validar"
        Me.btnValidar.UseVisualStyleBackColor = True
        '
        'lblLogin
        '
        Me.lblLogin.AutoSize = True
        Me.lblLogin.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.lblLogin.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogin.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblLogin.Location = New System.Drawing.Point(38, 14)
        Me.lblLogin.Name = "lblLogin"
        Me.lblLogin.Size = New System.Drawing.Size(43, 14)
        Me.lblLogin.TabIndex = 16
        Me.lblLogin.Text = "Login"
        '
        'lblSenha
        '
        Me.lblSenha.AutoSize = True
        Me.lblSenha.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.lblSenha.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSenha.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblSenha.Location = New System.Drawing.Point(289, 14)
        Me.lblSenha.Name = "lblSenha"
        Me.lblSenha.Size = New System.Drawing.Size(48, 14)
        Me.lblSenha.TabIndex = 17
        Me.lblSenha.Text = "Senha"
        '
        'lblPlacarB
        '
        Me.lblPlacarB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPlacarB.AutoSize = True
        Me.lblPlacarB.BackColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.lblPlacarB.Font = New System.Drawing.Font("Microsoft Sans Serif", 29.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlacarB.Location = New System.Drawing.Point(599, 34)
        Me.lblPlacarB.Name = "lblPlacarB"
        Me.lblPlacarB.Size = New System.Drawing.Size(42, 44)
        Me.lblPlacarB.TabIndex = 0
        Me.lblPlacarB.Text = "0"
        '
        'lblPlacarA
        '
        Me.lblPlacarA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPlacarA.AutoSize = True
        Me.lblPlacarA.BackColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.lblPlacarA.Font = New System.Drawing.Font("Microsoft Sans Serif", 29.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlacarA.Location = New System.Drawing.Point(330, 34)
        Me.lblPlacarA.Name = "lblPlacarA"
        Me.lblPlacarA.Size = New System.Drawing.Size(42, 44)
        Me.lblPlacarA.TabIndex = 0
        Me.lblPlacarA.Text = "0"
        '
        'pnlPontTimeB
        '
        Me.pnlPontTimeB.BackColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.pnlPontTimeB.Controls.Add(Me.pbB5)
        Me.pnlPontTimeB.Controls.Add(Me.pbB4)
        Me.pnlPontTimeB.Controls.Add(Me.pbB3)
        Me.pnlPontTimeB.Controls.Add(Me.pbB2)
        Me.pnlPontTimeB.Controls.Add(Me.pbB1)
        Me.pnlPontTimeB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlPontTimeB.Location = New System.Drawing.Point(648, 34)
        Me.pnlPontTimeB.Name = "pnlPontTimeB"
        Me.pnlPontTimeB.Size = New System.Drawing.Size(240, 50)
        Me.pnlPontTimeB.TabIndex = 5
        '
        'pbB5
        '
        Me.pbB5.Location = New System.Drawing.Point(193, 7)
        Me.pbB5.Name = "pbB5"
        Me.pbB5.Size = New System.Drawing.Size(41, 38)
        Me.pbB5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbB5.TabIndex = 4
        Me.pbB5.TabStop = False
        '
        'pbB4
        '
        Me.pbB4.Location = New System.Drawing.Point(146, 7)
        Me.pbB4.Name = "pbB4"
        Me.pbB4.Size = New System.Drawing.Size(41, 38)
        Me.pbB4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbB4.TabIndex = 3
        Me.pbB4.TabStop = False
        '
        'pbB3
        '
        Me.pbB3.Location = New System.Drawing.Point(99, 7)
        Me.pbB3.Name = "pbB3"
        Me.pbB3.Size = New System.Drawing.Size(41, 38)
        Me.pbB3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbB3.TabIndex = 2
        Me.pbB3.TabStop = False
        '
        'pbB2
        '
        Me.pbB2.Location = New System.Drawing.Point(52, 7)
        Me.pbB2.Name = "pbB2"
        Me.pbB2.Size = New System.Drawing.Size(41, 38)
        Me.pbB2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbB2.TabIndex = 1
        Me.pbB2.TabStop = False
        '
        'pbB1
        '
        Me.pbB1.Location = New System.Drawing.Point(5, 7)
        Me.pbB1.Name = "pbB1"
        Me.pbB1.Size = New System.Drawing.Size(41, 38)
        Me.pbB1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbB1.TabIndex = 0
        Me.pbB1.TabStop = False
        '
        'pnlPontTimeA
        '
        Me.pnlPontTimeA.BackColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.pnlPontTimeA.Controls.Add(Me.pbA5)
        Me.pnlPontTimeA.Controls.Add(Me.pbA4)
        Me.pnlPontTimeA.Controls.Add(Me.pbA3)
        Me.pnlPontTimeA.Controls.Add(Me.pbA2)
        Me.pnlPontTimeA.Controls.Add(Me.pbA1)
        Me.pnlPontTimeA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlPontTimeA.Location = New System.Drawing.Point(84, 34)
        Me.pnlPontTimeA.Name = "pnlPontTimeA"
        Me.pnlPontTimeA.Size = New System.Drawing.Size(240, 50)
        Me.pnlPontTimeA.TabIndex = 4
        '
        'pbA5
        '
        Me.pbA5.Location = New System.Drawing.Point(193, 7)
        Me.pbA5.Name = "pbA5"
        Me.pbA5.Size = New System.Drawing.Size(41, 38)
        Me.pbA5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbA5.TabIndex = 4
        Me.pbA5.TabStop = False
        '
        'pbA4
        '
        Me.pbA4.Location = New System.Drawing.Point(146, 7)
        Me.pbA4.Name = "pbA4"
        Me.pbA4.Size = New System.Drawing.Size(41, 38)
        Me.pbA4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbA4.TabIndex = 3
        Me.pbA4.TabStop = False
        '
        'pbA3
        '
        Me.pbA3.Location = New System.Drawing.Point(99, 7)
        Me.pbA3.Name = "pbA3"
        Me.pbA3.Size = New System.Drawing.Size(41, 38)
        Me.pbA3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbA3.TabIndex = 2
        Me.pbA3.TabStop = False
        '
        'pbA2
        '
        Me.pbA2.Location = New System.Drawing.Point(52, 7)
        Me.pbA2.Name = "pbA2"
        Me.pbA2.Size = New System.Drawing.Size(41, 38)
        Me.pbA2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbA2.TabIndex = 1
        Me.pbA2.TabStop = False
        '
        'pbA1
        '
        Me.pbA1.Location = New System.Drawing.Point(5, 7)
        Me.pbA1.Name = "pbA1"
        Me.pbA1.Size = New System.Drawing.Size(41, 38)
        Me.pbA1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbA1.TabIndex = 0
        Me.pbA1.TabStop = False
        '
        'lblMandante
        '
        Me.lblMandante.AutoSize = True
        Me.lblMandante.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblMandante.ForeColor = System.Drawing.Color.White
        Me.lblMandante.Location = New System.Drawing.Point(176, 7)
        Me.lblMandante.Name = "lblMandante"
        Me.lblMandante.Size = New System.Drawing.Size(78, 16)
        Me.lblMandante.TabIndex = 2
        Me.lblMandante.Text = "Mandante"
        '
        'lblVisitante
        '
        Me.lblVisitante.AutoSize = True
        Me.lblVisitante.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.lblVisitante.ForeColor = System.Drawing.Color.White
        Me.lblVisitante.Location = New System.Drawing.Point(744, 7)
        Me.lblVisitante.Name = "lblVisitante"
        Me.lblVisitante.Size = New System.Drawing.Size(69, 16)
        Me.lblVisitante.TabIndex = 3
        Me.lblVisitante.Text = "Visitante"
        '
        'frmSeteMetros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(994, 590)
        Me.Controls.Add(Me.pnlDisputa)
        Me.Controls.Add(Me.pnlJogadores)
        Me.Controls.Add(Me.panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSeteMetros"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sete Metros"
        Me.panel1.ResumeLayout(False)
        Me.panel1.PerformLayout()
        Me.panel7.ResumeLayout(False)
        CType(Me.dgvTimeB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel8.ResumeLayout(False)
        CType(Me.dgvTimeA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlJogadores.ResumeLayout(False)
        Me.pnlJogadores.PerformLayout()
        Me.pnlDisputa.ResumeLayout(False)
        Me.pnlDisputa.PerformLayout()
        Me.pnlDurante.ResumeLayout(False)
        Me.pnlDurante.PerformLayout()
        Me.pnlAtual.ResumeLayout(False)
        Me.pnlAtual.PerformLayout()
        CType(Me.dgvAcoes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvListaB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvListaA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLogin.ResumeLayout(False)
        Me.pnlLogin.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlPontTimeB.ResumeLayout(False)
        CType(Me.pbB5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbB4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbB3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbB1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPontTimeA.ResumeLayout(False)
        CType(Me.pbA5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbA4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbA3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbA2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbA1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
