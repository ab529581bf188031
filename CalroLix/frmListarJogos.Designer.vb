Partial Class frmListarJogos
    Inherits System.Windows.Forms.Form

    'NOTA: O procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado utilizando o Windows Form Designer.  
    'Não o modifique utilizando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlListarJogos = New System.Windows.Forms.Panel()
        Me.pnlInternet = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.label4 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.pnlJogos = New System.Windows.Forms.Panel()
        Me.dgvJogos = New System.Windows.Forms.DataGridView()
        Me.DtJogo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Num = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DtPrevista = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IMGLogoFederacaoCampeonato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DtEfetiva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Modalidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NmEquipeCasa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NmEquipeVisitante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NmEstadio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NmCampeonato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PkJogoCampeonato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FKProfissionalJogoCasaValidaPreSumula = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FKProfissionalJogoVisitanteValidaPreSumula = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FKOficialJogoValidaPreSumulaEquipeCasa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FKOficialJogoValidaPreSumulaEquipeVisitante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JogoCampeonato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lblProgress = New System.Windows.Forms.Label()
        Me.btnCarregarJogo = New System.Windows.Forms.Button()
        Me.pbDownload = New System.Windows.Forms.ProgressBar()
        Me.pnlListaJogadores = New System.Windows.Forms.Panel()
        Me.imgValidaPreSumulaB = New System.Windows.Forms.PictureBox()
        Me.imgValidaPreSumulaA = New System.Windows.Forms.PictureBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.lblPreSumulaEqA = New System.Windows.Forms.Label()
        Me.lblEquipeB = New System.Windows.Forms.Label()
        Me.lblEquipeA = New System.Windows.Forms.Label()
        Me.panel4 = New System.Windows.Forms.Panel()
        Me.dgvProfissionaisVisitante = New System.Windows.Forms.DataGridView()
        Me.dataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STTitularB = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STCapitaoAtual1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StJogando1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NRCamisaNMTipoPessoa1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LiberoB = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.panel3 = New System.Windows.Forms.Panel()
        Me.dgvProfissionaisCasa = New System.Windows.Forms.DataGridView()
        Me.NmProfissionalJogo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NMTipoPessoa1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STTitularA = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.NRCamisa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STCapitaoAtual = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.PKProfissionalJogo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StJogando = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NRCamisaNMTipoPessoa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PKTipoPessoa1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PKPessoaFisica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PKPessoaJuridica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NmEquipe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LiberoA = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.pnlBotoes = New System.Windows.Forms.Panel()
        Me.btnWO = New System.Windows.Forms.Button()
        Me.btnIniciarJogo = New System.Windows.Forms.Button()
        Me.btnValidarPreSumulaB = New System.Windows.Forms.Button()
        Me.btnValidarPreSumulaA = New System.Windows.Forms.Button()
        Me.btnEditarOficiais = New System.Windows.Forms.Button()
        Me.btnEditarPreSumulaCasa = New System.Windows.Forms.Button()
        Me.pictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnEditarPreSumulaVisitante = New System.Windows.Forms.Button()
        Me.btnEditarPreSumulaVisitant = New System.Windows.Forms.Button()
        Me.cdCorTime = New System.Windows.Forms.ColorDialog()
        Me.pnlListarJogos.SuspendLayout()
        Me.pnlInternet.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlJogos.SuspendLayout()
        CType(Me.dgvJogos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.pnlListaJogadores.SuspendLayout()
        CType(Me.imgValidaPreSumulaB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgValidaPreSumulaA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel4.SuspendLayout()
        CType(Me.dgvProfissionaisVisitante, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel3.SuspendLayout()
        CType(Me.dgvProfissionaisCasa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBotoes.SuspendLayout()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlListarJogos
        '
        Me.pnlListarJogos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlListarJogos.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlListarJogos.Controls.Add(Me.pnlInternet)
        Me.pnlListarJogos.Controls.Add(Me.pnlListaJogadores)
        Me.pnlListarJogos.Controls.Add(Me.pnlBotoes)
        Me.pnlListarJogos.Location = New System.Drawing.Point(0, -1)
        Me.pnlListarJogos.Name = "pnlListarJogos"
        Me.pnlListarJogos.Size = New System.Drawing.Size(1002, 590)
        Me.pnlListarJogos.TabIndex = 12
        '
        'pnlInternet
        '
        Me.pnlInternet.Controls.Add(Me.Panel2)
        Me.pnlInternet.Controls.Add(Me.pnlJogos)
        Me.pnlInternet.Controls.Add(Me.Panel5)
        Me.pnlInternet.Location = New System.Drawing.Point(6, 3)
        Me.pnlInternet.Name = "pnlInternet"
        Me.pnlInternet.Size = New System.Drawing.Size(991, 237)
        Me.pnlInternet.TabIndex = 11
        '
        'Panel2
        '
        Me.Panel2.AutoSize = True
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImage = My.Resources.Resources.fundo_area_titulo
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.label4)
        Me.Panel2.Controls.Add(Me.label1)
        Me.Panel2.Location = New System.Drawing.Point(-3, -3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(993, 44)
        Me.Panel2.TabIndex = 18
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.label4.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.label4.Location = New System.Drawing.Point(455, 15)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(229, 15)
        Me.label4.TabIndex = 4
        Me.label4.Text = "Selecione um jogo para lançar as ações"
        Me.label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.label1.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.label1.Location = New System.Drawing.Point(309, 14)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(146, 16)
        Me.label1.TabIndex = 3
        Me.label1.Text = "Jogos disponíveis -"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlJogos
        '
        Me.pnlJogos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlJogos.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.pnlJogos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlJogos.Controls.Add(Me.dgvJogos)
        Me.pnlJogos.Location = New System.Drawing.Point(-3, 42)
        Me.pnlJogos.Name = "pnlJogos"
        Me.pnlJogos.Size = New System.Drawing.Size(997, 141)
        Me.pnlJogos.TabIndex = 17
        '
        'dgvJogos
        '
        Me.dgvJogos.AllowUserToAddRows = False
        Me.dgvJogos.AllowUserToDeleteRows = False
        Me.dgvJogos.AllowUserToResizeRows = False
        Me.dgvJogos.BackgroundColor = System.Drawing.Color.White
        Me.dgvJogos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvJogos.ColumnHeadersHeight = 20
        Me.dgvJogos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvJogos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DtJogo, Me.Num, Me.DtPrevista, Me.IMGLogoFederacaoCampeonato, Me.DtEfetiva, Me.Modalidade, Me.NmEquipeCasa, Me.NmEquipeVisitante, Me.NmEstadio, Me.NmCampeonato, Me.PkJogoCampeonato, Me.FKProfissionalJogoCasaValidaPreSumula, Me.FKProfissionalJogoVisitanteValidaPreSumula, Me.FKOficialJogoValidaPreSumulaEquipeCasa, Me.FKOficialJogoValidaPreSumulaEquipeVisitante, Me.JogoCampeonato})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvJogos.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvJogos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvJogos.GridColor = System.Drawing.SystemColors.Control
        Me.dgvJogos.Location = New System.Drawing.Point(0, 0)
        Me.dgvJogos.MultiSelect = False
        Me.dgvJogos.Name = "dgvJogos"
        Me.dgvJogos.ReadOnly = True
        Me.dgvJogos.RowHeadersVisible = False
        Me.dgvJogos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvJogos.Size = New System.Drawing.Size(995, 139)
        Me.dgvJogos.TabIndex = 7
        '
        'DtJogo
        '
        Me.DtJogo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DtJogo.DataPropertyName = "data"
        Me.DtJogo.HeaderText = "Data e Hora"
        Me.DtJogo.Name = "DtJogo"
        Me.DtJogo.ReadOnly = True
        Me.DtJogo.Width = 90
        '
        'Num
        '
        Me.Num.DataPropertyName = "num"
        Me.Num.HeaderText = "Num"
        Me.Num.Name = "Num"
        Me.Num.ReadOnly = True
        Me.Num.Width = 50
        '
        'DtPrevista
        '
        Me.DtPrevista.DataPropertyName = "DtPrevista"
        Me.DtPrevista.HeaderText = "DtPrevista"
        Me.DtPrevista.Name = "DtPrevista"
        Me.DtPrevista.ReadOnly = True
        Me.DtPrevista.Visible = False
        '
        'IMGLogoFederacaoCampeonato
        '
        Me.IMGLogoFederacaoCampeonato.DataPropertyName = "IMGLogoFederacaoCampeonato"
        Me.IMGLogoFederacaoCampeonato.HeaderText = "IMGLogoFederacaoCampeonato"
        Me.IMGLogoFederacaoCampeonato.Name = "IMGLogoFederacaoCampeonato"
        Me.IMGLogoFederacaoCampeonato.ReadOnly = True
        Me.IMGLogoFederacaoCampeonato.Visible = False
        '
        'DtEfetiva
        '
        Me.DtEfetiva.DataPropertyName = "DtEfetiva"
        Me.DtEfetiva.HeaderText = "DtEfetiva"
        Me.DtEfetiva.Name = "DtEfetiva"
        Me.DtEfetiva.ReadOnly = True
        Me.DtEfetiva.Visible = False
        '
        'Modalidade
        '
        Me.Modalidade.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Modalidade.DataPropertyName = "Modalidade"
        Me.Modalidade.HeaderText = "Modalidade"
        Me.Modalidade.Name = "Modalidade"
        Me.Modalidade.ReadOnly = True
        '
        'NmEquipeCasa
        '
        Me.NmEquipeCasa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NmEquipeCasa.DataPropertyName = "Time A"
        Me.NmEquipeCasa.HeaderText = "Equipe - A"
        Me.NmEquipeCasa.Name = "NmEquipeCasa"
        Me.NmEquipeCasa.ReadOnly = True
        '
        'NmEquipeVisitante
        '
        Me.NmEquipeVisitante.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NmEquipeVisitante.DataPropertyName = "Time B"
        Me.NmEquipeVisitante.HeaderText = "Equipe - B"
        Me.NmEquipeVisitante.Name = "NmEquipeVisitante"
        Me.NmEquipeVisitante.ReadOnly = True
        '
        'NmEstadio
        '
        Me.NmEstadio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NmEstadio.DataPropertyName = "Local"
        Me.NmEstadio.HeaderText = "Ginásio"
        Me.NmEstadio.Name = "NmEstadio"
        Me.NmEstadio.ReadOnly = True
        '
        'NmCampeonato
        '
        Me.NmCampeonato.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NmCampeonato.DataPropertyName = "Competicao"
        Me.NmCampeonato.HeaderText = "Campeonato"
        Me.NmCampeonato.Name = "NmCampeonato"
        Me.NmCampeonato.ReadOnly = True
        '
        'PkJogoCampeonato
        '
        Me.PkJogoCampeonato.DataPropertyName = "PkJogoCampeonato"
        Me.PkJogoCampeonato.HeaderText = "PkJogoCampeonato"
        Me.PkJogoCampeonato.Name = "PkJogoCampeonato"
        Me.PkJogoCampeonato.ReadOnly = True
        Me.PkJogoCampeonato.Visible = False
        '
        'FKProfissionalJogoCasaValidaPreSumula
        '
        Me.FKProfissionalJogoCasaValidaPreSumula.DataPropertyName = "FKProfissionalJogoCasaValidaPreSumula"
        Me.FKProfissionalJogoCasaValidaPreSumula.HeaderText = "FKProfissionalJogoCasaValidaPreSumula"
        Me.FKProfissionalJogoCasaValidaPreSumula.Name = "FKProfissionalJogoCasaValidaPreSumula"
        Me.FKProfissionalJogoCasaValidaPreSumula.ReadOnly = True
        Me.FKProfissionalJogoCasaValidaPreSumula.Visible = False
        '
        'FKProfissionalJogoVisitanteValidaPreSumula
        '
        Me.FKProfissionalJogoVisitanteValidaPreSumula.DataPropertyName = "FKProfissionalJogoVisitanteValidaPreSumula"
        Me.FKProfissionalJogoVisitanteValidaPreSumula.HeaderText = "FKProfissionalJogoVisitanteValidaPreSumula"
        Me.FKProfissionalJogoVisitanteValidaPreSumula.Name = "FKProfissionalJogoVisitanteValidaPreSumula"
        Me.FKProfissionalJogoVisitanteValidaPreSumula.ReadOnly = True
        Me.FKProfissionalJogoVisitanteValidaPreSumula.Visible = False
        '
        'FKOficialJogoValidaPreSumulaEquipeCasa
        '
        Me.FKOficialJogoValidaPreSumulaEquipeCasa.DataPropertyName = "FKOficialJogoValidaPreSumulaEquipeCasa"
        Me.FKOficialJogoValidaPreSumulaEquipeCasa.HeaderText = "FKOficialJogoValidaPreSumulaEquipeCasa"
        Me.FKOficialJogoValidaPreSumulaEquipeCasa.Name = "FKOficialJogoValidaPreSumulaEquipeCasa"
        Me.FKOficialJogoValidaPreSumulaEquipeCasa.ReadOnly = True
        Me.FKOficialJogoValidaPreSumulaEquipeCasa.Visible = False
        '
        'FKOficialJogoValidaPreSumulaEquipeVisitante
        '
        Me.FKOficialJogoValidaPreSumulaEquipeVisitante.DataPropertyName = "FKOficialJogoValidaPreSumulaEquipeVisitante"
        Me.FKOficialJogoValidaPreSumulaEquipeVisitante.HeaderText = "FKOficialJogoValidaPreSumulaEquipeVisitante"
        Me.FKOficialJogoValidaPreSumulaEquipeVisitante.Name = "FKOficialJogoValidaPreSumulaEquipeVisitante"
        Me.FKOficialJogoValidaPreSumulaEquipeVisitante.ReadOnly = True
        Me.FKOficialJogoValidaPreSumulaEquipeVisitante.Visible = False
        '
        'JogoCampeonato
        '
        Me.JogoCampeonato.DataPropertyName = "cod"
        Me.JogoCampeonato.HeaderText = "JogoCampeonato"
        Me.JogoCampeonato.Name = "JogoCampeonato"
        Me.JogoCampeonato.ReadOnly = True
        Me.JogoCampeonato.Visible = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel5.Controls.Add(Me.lblProgress)
        Me.Panel5.Controls.Add(Me.btnCarregarJogo)
        Me.Panel5.Controls.Add(Me.pbDownload)
        Me.Panel5.Location = New System.Drawing.Point(-2, 187)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(992, 46)
        Me.Panel5.TabIndex = 20
        '
        'lblProgress
        '
        Me.lblProgress.AutoSize = True
        Me.lblProgress.ForeColor = System.Drawing.Color.White
        Me.lblProgress.Location = New System.Drawing.Point(8, 2)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(123, 13)
        Me.lblProgress.TabIndex = 14
        Me.lblProgress.Text = "Progresso do Download:"
        Me.lblProgress.Visible = False
        '
        'btnCarregarJogo
        '
        Me.btnCarregarJogo.BackgroundImage = My.Resources.Resources.fundo_btn_carregar
        Me.btnCarregarJogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCarregarJogo.FlatAppearance.BorderSize = 0
        Me.btnCarregarJogo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCarregarJogo.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnCarregarJogo.Location = New System.Drawing.Point(387, 0)
        Me.btnCarregarJogo.Name = "btnCarregarJogo"
        Me.btnCarregarJogo.Size = New System.Drawing.Size(177, 42)
        Me.btnCarregarJogo.TabIndex = 16
        Me.btnCarregarJogo.Text = "Download do jogo"
        Me.btnCarregarJogo.UseVisualStyleBackColor = True
        '
        'pbDownload
        '
        Me.pbDownload.Location = New System.Drawing.Point(8, 19)
        Me.pbDownload.Name = "pbDownload"
        Me.pbDownload.Size = New System.Drawing.Size(978, 23)
        Me.pbDownload.TabIndex = 0
        Me.pbDownload.Visible = False
        '
        'pnlListaJogadores
        '
        Me.pnlListaJogadores.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlListaJogadores.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlListaJogadores.Controls.Add(Me.imgValidaPreSumulaB)
        Me.pnlListaJogadores.Controls.Add(Me.imgValidaPreSumulaA)
        Me.pnlListaJogadores.Controls.Add(Me.label2)
        Me.pnlListaJogadores.Controls.Add(Me.lblPreSumulaEqA)
        Me.pnlListaJogadores.Controls.Add(Me.lblEquipeB)
        Me.pnlListaJogadores.Controls.Add(Me.lblEquipeA)
        Me.pnlListaJogadores.Controls.Add(Me.panel4)
        Me.pnlListaJogadores.Controls.Add(Me.panel3)
        Me.pnlListaJogadores.Location = New System.Drawing.Point(6, 239)
        Me.pnlListaJogadores.Name = "pnlListaJogadores"
        Me.pnlListaJogadores.Size = New System.Drawing.Size(991, 291)
        Me.pnlListaJogadores.TabIndex = 9
        Me.pnlListaJogadores.Visible = False
        '
        'imgValidaPreSumulaB
        '
        Me.imgValidaPreSumulaB.Location = New System.Drawing.Point(958, 7)
        Me.imgValidaPreSumulaB.Name = "imgValidaPreSumulaB"
        Me.imgValidaPreSumulaB.Size = New System.Drawing.Size(24, 24)
        Me.imgValidaPreSumulaB.TabIndex = 16
        Me.imgValidaPreSumulaB.TabStop = False
        '
        'imgValidaPreSumulaA
        '
        Me.imgValidaPreSumulaA.Location = New System.Drawing.Point(454, 7)
        Me.imgValidaPreSumulaA.Name = "imgValidaPreSumulaA"
        Me.imgValidaPreSumulaA.Size = New System.Drawing.Size(24, 24)
        Me.imgValidaPreSumulaA.TabIndex = 15
        Me.imgValidaPreSumulaA.TabStop = False
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.ForeColor = System.Drawing.Color.White
        Me.label2.Location = New System.Drawing.Point(847, 15)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(108, 13)
        Me.label2.TabIndex = 14
        Me.label2.Text = "Pré-sumula validada?"
        '
        'lblPreSumulaEqA
        '
        Me.lblPreSumulaEqA.AutoSize = True
        Me.lblPreSumulaEqA.ForeColor = System.Drawing.Color.White
        Me.lblPreSumulaEqA.Location = New System.Drawing.Point(343, 14)
        Me.lblPreSumulaEqA.Name = "lblPreSumulaEqA"
        Me.lblPreSumulaEqA.Size = New System.Drawing.Size(108, 13)
        Me.lblPreSumulaEqA.TabIndex = 13
        Me.lblPreSumulaEqA.Text = "Pré-sumula validada?"
        '
        'lblEquipeB
        '
        Me.lblEquipeB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblEquipeB.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblEquipeB.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.lblEquipeB.Location = New System.Drawing.Point(495, 12)
        Me.lblEquipeB.Name = "lblEquipeB"
        Me.lblEquipeB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEquipeB.Size = New System.Drawing.Size(333, 16)
        Me.lblEquipeB.TabIndex = 12
        Me.lblEquipeB.Text = "EQUIPE - B"
        Me.lblEquipeB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEquipeA
        '
        Me.lblEquipeA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblEquipeA.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblEquipeA.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.lblEquipeA.Location = New System.Drawing.Point(3, 12)
        Me.lblEquipeA.Name = "lblEquipeA"
        Me.lblEquipeA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEquipeA.Size = New System.Drawing.Size(330, 16)
        Me.lblEquipeA.TabIndex = 2
        Me.lblEquipeA.Text = "EQUIPE - A"
        Me.lblEquipeA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panel4
        '
        Me.panel4.BackgroundImage = My.Resources.Resources.fundo_container_info_jogo
        Me.panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panel4.Controls.Add(Me.dgvProfissionaisVisitante)
        Me.panel4.Location = New System.Drawing.Point(495, 37)
        Me.panel4.Name = "panel4"
        Me.panel4.Size = New System.Drawing.Size(486, 254)
        Me.panel4.TabIndex = 11
        '
        'dgvProfissionaisVisitante
        '
        Me.dgvProfissionaisVisitante.AllowUserToAddRows = False
        Me.dgvProfissionaisVisitante.AllowUserToDeleteRows = False
        Me.dgvProfissionaisVisitante.AllowUserToResizeRows = False
        Me.dgvProfissionaisVisitante.BackgroundColor = System.Drawing.Color.White
        Me.dgvProfissionaisVisitante.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvProfissionaisVisitante.ColumnHeadersHeight = 20
        Me.dgvProfissionaisVisitante.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvProfissionaisVisitante.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewTextBoxColumn7, Me.dataGridViewTextBoxColumn3, Me.STTitularB, Me.dataGridViewTextBoxColumn4, Me.STCapitaoAtual1, Me.dataGridViewTextBoxColumn1, Me.dataGridViewTextBoxColumn5, Me.dataGridViewTextBoxColumn6, Me.StJogando1, Me.dataGridViewTextBoxColumn2, Me.NRCamisaNMTipoPessoa1, Me.dataGridViewTextBoxColumn8, Me.LiberoB})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvProfissionaisVisitante.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgvProfissionaisVisitante.Location = New System.Drawing.Point(8, 6)
        Me.dgvProfissionaisVisitante.MultiSelect = False
        Me.dgvProfissionaisVisitante.Name = "dgvProfissionaisVisitante"
        Me.dgvProfissionaisVisitante.ReadOnly = True
        Me.dgvProfissionaisVisitante.RowHeadersVisible = False
        Me.dgvProfissionaisVisitante.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvProfissionaisVisitante.Size = New System.Drawing.Size(468, 242)
        Me.dgvProfissionaisVisitante.TabIndex = 9
        '
        'dataGridViewTextBoxColumn7
        '
        Me.dataGridViewTextBoxColumn7.DataPropertyName = "nome"
        Me.dataGridViewTextBoxColumn7.HeaderText = "Nome"
        Me.dataGridViewTextBoxColumn7.Name = "dataGridViewTextBoxColumn7"
        Me.dataGridViewTextBoxColumn7.ReadOnly = True
        Me.dataGridViewTextBoxColumn7.Width = 213
        '
        'dataGridViewTextBoxColumn3
        '
        Me.dataGridViewTextBoxColumn3.DataPropertyName = "funcao"
        Me.dataGridViewTextBoxColumn3.HeaderText = "Função"
        Me.dataGridViewTextBoxColumn3.Name = "dataGridViewTextBoxColumn3"
        Me.dataGridViewTextBoxColumn3.ReadOnly = True
        Me.dataGridViewTextBoxColumn3.Width = 80
        '
        'STTitularB
        '
        Me.STTitularB.DataPropertyName = "ind_titular_entrada"
        Me.STTitularB.FalseValue = "0"
        Me.STTitularB.HeaderText = "Titular ?"
        Me.STTitularB.Name = "STTitularB"
        Me.STTitularB.ReadOnly = True
        Me.STTitularB.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.STTitularB.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.STTitularB.TrueValue = "1"
        Me.STTitularB.Width = 60
        '
        'dataGridViewTextBoxColumn4
        '
        Me.dataGridViewTextBoxColumn4.DataPropertyName = "numero"
        Me.dataGridViewTextBoxColumn4.HeaderText = "Nº"
        Me.dataGridViewTextBoxColumn4.Name = "dataGridViewTextBoxColumn4"
        Me.dataGridViewTextBoxColumn4.ReadOnly = True
        Me.dataGridViewTextBoxColumn4.Width = 50
        '
        'STCapitaoAtual1
        '
        Me.STCapitaoAtual1.DataPropertyName = "ind_capitao"
        Me.STCapitaoAtual1.FalseValue = "0"
        Me.STCapitaoAtual1.HeaderText = "Capitão"
        Me.STCapitaoAtual1.Name = "STCapitaoAtual1"
        Me.STCapitaoAtual1.ReadOnly = True
        Me.STCapitaoAtual1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.STCapitaoAtual1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.STCapitaoAtual1.TrueValue = "1"
        Me.STCapitaoAtual1.Width = 78
        '
        'dataGridViewTextBoxColumn1
        '
        Me.dataGridViewTextBoxColumn1.DataPropertyName = "cod"
        Me.dataGridViewTextBoxColumn1.HeaderText = "PK"
        Me.dataGridViewTextBoxColumn1.Name = "dataGridViewTextBoxColumn1"
        Me.dataGridViewTextBoxColumn1.ReadOnly = True
        Me.dataGridViewTextBoxColumn1.Visible = False
        '
        'dataGridViewTextBoxColumn5
        '
        Me.dataGridViewTextBoxColumn5.DataPropertyName = "PKPessoaFisica"
        Me.dataGridViewTextBoxColumn5.HeaderText = "PK Pessoa Fisica"
        Me.dataGridViewTextBoxColumn5.Name = "dataGridViewTextBoxColumn5"
        Me.dataGridViewTextBoxColumn5.ReadOnly = True
        Me.dataGridViewTextBoxColumn5.Visible = False
        '
        'dataGridViewTextBoxColumn6
        '
        Me.dataGridViewTextBoxColumn6.DataPropertyName = "PKPessoaJuridica"
        Me.dataGridViewTextBoxColumn6.HeaderText = "PKPessoa"
        Me.dataGridViewTextBoxColumn6.Name = "dataGridViewTextBoxColumn6"
        Me.dataGridViewTextBoxColumn6.ReadOnly = True
        Me.dataGridViewTextBoxColumn6.Visible = False
        '
        'StJogando1
        '
        Me.StJogando1.DataPropertyName = "StJogando"
        Me.StJogando1.HeaderText = "StJogando1"
        Me.StJogando1.Name = "StJogando1"
        Me.StJogando1.ReadOnly = True
        Me.StJogando1.Visible = False
        '
        'dataGridViewTextBoxColumn2
        '
        Me.dataGridViewTextBoxColumn2.DataPropertyName = "PKTipoPessoa"
        Me.dataGridViewTextBoxColumn2.HeaderText = "PKTipoPessoa1"
        Me.dataGridViewTextBoxColumn2.Name = "dataGridViewTextBoxColumn2"
        Me.dataGridViewTextBoxColumn2.ReadOnly = True
        Me.dataGridViewTextBoxColumn2.Visible = False
        '
        'NRCamisaNMTipoPessoa1
        '
        Me.NRCamisaNMTipoPessoa1.DataPropertyName = "NRCamisaNMTipoPessoa"
        Me.NRCamisaNMTipoPessoa1.HeaderText = "NRCamisaNMTipoPessoa"
        Me.NRCamisaNMTipoPessoa1.Name = "NRCamisaNMTipoPessoa1"
        Me.NRCamisaNMTipoPessoa1.ReadOnly = True
        Me.NRCamisaNMTipoPessoa1.Visible = False
        '
        'dataGridViewTextBoxColumn8
        '
        Me.dataGridViewTextBoxColumn8.DataPropertyName = "NmEquipe"
        Me.dataGridViewTextBoxColumn8.HeaderText = "Equipe"
        Me.dataGridViewTextBoxColumn8.Name = "dataGridViewTextBoxColumn8"
        Me.dataGridViewTextBoxColumn8.ReadOnly = True
        Me.dataGridViewTextBoxColumn8.Visible = False
        '
        'LiberoB
        '
        Me.LiberoB.DataPropertyName = "Libero"
        Me.LiberoB.HeaderText = "Libero"
        Me.LiberoB.Name = "LiberoB"
        Me.LiberoB.ReadOnly = True
        Me.LiberoB.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LiberoB.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.LiberoB.Visible = False
        Me.LiberoB.Width = 50
        '
        'panel3
        '
        Me.panel3.BackgroundImage = My.Resources.Resources.fundo_container_info_jogo
        Me.panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panel3.Controls.Add(Me.dgvProfissionaisCasa)
        Me.panel3.Location = New System.Drawing.Point(0, 37)
        Me.panel3.Name = "panel3"
        Me.panel3.Size = New System.Drawing.Size(486, 254)
        Me.panel3.TabIndex = 10
        '
        'dgvProfissionaisCasa
        '
        Me.dgvProfissionaisCasa.AllowUserToAddRows = False
        Me.dgvProfissionaisCasa.AllowUserToDeleteRows = False
        Me.dgvProfissionaisCasa.AllowUserToResizeRows = False
        Me.dgvProfissionaisCasa.BackgroundColor = System.Drawing.Color.White
        Me.dgvProfissionaisCasa.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvProfissionaisCasa.ColumnHeadersHeight = 20
        Me.dgvProfissionaisCasa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvProfissionaisCasa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NmProfissionalJogo, Me.NMTipoPessoa1, Me.STTitularA, Me.NRCamisa, Me.STCapitaoAtual, Me.PKProfissionalJogo, Me.StJogando, Me.NRCamisaNMTipoPessoa, Me.PKTipoPessoa1, Me.PKPessoaFisica, Me.PKPessoaJuridica, Me.NmEquipe, Me.LiberoA})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvProfissionaisCasa.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvProfissionaisCasa.Location = New System.Drawing.Point(9, 5)
        Me.dgvProfissionaisCasa.MultiSelect = False
        Me.dgvProfissionaisCasa.Name = "dgvProfissionaisCasa"
        Me.dgvProfissionaisCasa.ReadOnly = True
        Me.dgvProfissionaisCasa.RowHeadersVisible = False
        Me.dgvProfissionaisCasa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvProfissionaisCasa.Size = New System.Drawing.Size(468, 242)
        Me.dgvProfissionaisCasa.TabIndex = 8
        '
        'NmProfissionalJogo
        '
        Me.NmProfissionalJogo.DataPropertyName = "nome"
        Me.NmProfissionalJogo.HeaderText = "Nome"
        Me.NmProfissionalJogo.Name = "NmProfissionalJogo"
        Me.NmProfissionalJogo.ReadOnly = True
        Me.NmProfissionalJogo.Width = 199
        '
        'NMTipoPessoa1
        '
        Me.NMTipoPessoa1.DataPropertyName = "funcao"
        Me.NMTipoPessoa1.HeaderText = "Função"
        Me.NMTipoPessoa1.Name = "NMTipoPessoa1"
        Me.NMTipoPessoa1.ReadOnly = True
        Me.NMTipoPessoa1.Width = 80
        '
        'STTitularA
        '
        Me.STTitularA.DataPropertyName = "ind_titular_entrada"
        Me.STTitularA.FalseValue = "0"
        Me.STTitularA.HeaderText = "Titular ?"
        Me.STTitularA.Name = "STTitularA"
        Me.STTitularA.ReadOnly = True
        Me.STTitularA.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.STTitularA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.STTitularA.TrueValue = "1"
        Me.STTitularA.Width = 60
        '
        'NRCamisa
        '
        Me.NRCamisa.DataPropertyName = "numero"
        Me.NRCamisa.HeaderText = "Nº"
        Me.NRCamisa.Name = "NRCamisa"
        Me.NRCamisa.ReadOnly = True
        Me.NRCamisa.Width = 50
        '
        'STCapitaoAtual
        '
        Me.STCapitaoAtual.DataPropertyName = "ind_capitao"
        Me.STCapitaoAtual.FalseValue = "0"
        Me.STCapitaoAtual.HeaderText = "Capitão"
        Me.STCapitaoAtual.Name = "STCapitaoAtual"
        Me.STCapitaoAtual.ReadOnly = True
        Me.STCapitaoAtual.TrueValue = "1"
        Me.STCapitaoAtual.Width = 78
        '
        'PKProfissionalJogo
        '
        Me.PKProfissionalJogo.DataPropertyName = "cod"
        Me.PKProfissionalJogo.HeaderText = "PK"
        Me.PKProfissionalJogo.Name = "PKProfissionalJogo"
        Me.PKProfissionalJogo.ReadOnly = True
        Me.PKProfissionalJogo.Visible = False
        '
        'StJogando
        '
        Me.StJogando.DataPropertyName = "StJogando"
        Me.StJogando.HeaderText = "StJogando"
        Me.StJogando.Name = "StJogando"
        Me.StJogando.ReadOnly = True
        Me.StJogando.Visible = False
        '
        'NRCamisaNMTipoPessoa
        '
        Me.NRCamisaNMTipoPessoa.DataPropertyName = "NRCamisaNMTipoPessoa"
        Me.NRCamisaNMTipoPessoa.HeaderText = "NRCamisaNMTipoPessoa"
        Me.NRCamisaNMTipoPessoa.Name = "NRCamisaNMTipoPessoa"
        Me.NRCamisaNMTipoPessoa.ReadOnly = True
        Me.NRCamisaNMTipoPessoa.Visible = False
        '
        'PKTipoPessoa1
        '
        Me.PKTipoPessoa1.DataPropertyName = "PKTipoPessoa"
        Me.PKTipoPessoa1.HeaderText = "PKTipoPessoa1"
        Me.PKTipoPessoa1.Name = "PKTipoPessoa1"
        Me.PKTipoPessoa1.ReadOnly = True
        Me.PKTipoPessoa1.Visible = False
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
        'LiberoA
        '
        Me.LiberoA.DataPropertyName = "Libero"
        Me.LiberoA.HeaderText = "Libero"
        Me.LiberoA.Name = "LiberoA"
        Me.LiberoA.ReadOnly = True
        Me.LiberoA.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LiberoA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.LiberoA.Visible = False
        Me.LiberoA.Width = 50
        '
        'pnlBotoes
        '
        Me.pnlBotoes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlBotoes.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlBotoes.Controls.Add(Me.btnWO)
        Me.pnlBotoes.Controls.Add(Me.btnIniciarJogo)
        Me.pnlBotoes.Controls.Add(Me.btnValidarPreSumulaB)
        Me.pnlBotoes.Controls.Add(Me.btnValidarPreSumulaA)
        Me.pnlBotoes.Controls.Add(Me.btnEditarOficiais)
        Me.pnlBotoes.Controls.Add(Me.btnEditarPreSumulaCasa)
        Me.pnlBotoes.Controls.Add(Me.pictureBox1)
        Me.pnlBotoes.Controls.Add(Me.btnEditarPreSumulaVisitante)
        Me.pnlBotoes.Controls.Add(Me.btnEditarPreSumulaVisitant)
        Me.pnlBotoes.Location = New System.Drawing.Point(6, 536)
        Me.pnlBotoes.Name = "pnlBotoes"
        Me.pnlBotoes.Size = New System.Drawing.Size(991, 48)
        Me.pnlBotoes.TabIndex = 10
        Me.pnlBotoes.Visible = False
        '
        'btnWO
        '
        Me.btnWO.BackgroundImage = My.Resources.Resources.btn_fundo_ativo_1px
        Me.btnWO.FlatAppearance.BorderSize = 0
        Me.btnWO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWO.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnWO.ForeColor = System.Drawing.Color.White
        Me.btnWO.Location = New System.Drawing.Point(0, 3)
        Me.btnWO.Name = "btnWO"
        Me.btnWO.Size = New System.Drawing.Size(90, 42)
        Me.btnWO.TabIndex = 17
        Me.btnWO.Text = "WO"
        Me.btnWO.UseVisualStyleBackColor = True
        '
        'btnIniciarJogo
        '
        Me.btnIniciarJogo.BackgroundImage = My.Resources.Resources.btn_fundo_ativo_1px
        Me.btnIniciarJogo.FlatAppearance.BorderSize = 0
        Me.btnIniciarJogo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIniciarJogo.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnIniciarJogo.ForeColor = System.Drawing.Color.White
        Me.btnIniciarJogo.Location = New System.Drawing.Point(901, 3)
        Me.btnIniciarJogo.Name = "btnIniciarJogo"
        Me.btnIniciarJogo.Size = New System.Drawing.Size(90, 42)
        Me.btnIniciarJogo.TabIndex = 4
        Me.btnIniciarJogo.Text = "Iniciar Jogo"
        Me.btnIniciarJogo.UseVisualStyleBackColor = True
        '
        'btnValidarPreSumulaB
        '
        Me.btnValidarPreSumulaB.BackgroundImage = My.Resources.Resources.btn_validar_presumula_equipe_b
        Me.btnValidarPreSumulaB.FlatAppearance.BorderSize = 0
        Me.btnValidarPreSumulaB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidarPreSumulaB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidarPreSumulaB.Location = New System.Drawing.Point(733, 3)
        Me.btnValidarPreSumulaB.Name = "btnValidarPreSumulaB"
        Me.btnValidarPreSumulaB.Size = New System.Drawing.Size(157, 42)
        Me.btnValidarPreSumulaB.TabIndex = 16
        Me.btnValidarPreSumulaB.UseVisualStyleBackColor = True
        '
        'btnValidarPreSumulaA
        '
        Me.btnValidarPreSumulaA.BackgroundImage = My.Resources.Resources.btn_validar_presumula_equipe_a
        Me.btnValidarPreSumulaA.FlatAppearance.BorderSize = 0
        Me.btnValidarPreSumulaA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidarPreSumulaA.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidarPreSumulaA.Location = New System.Drawing.Point(575, 3)
        Me.btnValidarPreSumulaA.Name = "btnValidarPreSumulaA"
        Me.btnValidarPreSumulaA.Size = New System.Drawing.Size(157, 42)
        Me.btnValidarPreSumulaA.TabIndex = 15
        Me.btnValidarPreSumulaA.UseVisualStyleBackColor = True
        '
        'btnEditarOficiais
        '
        Me.btnEditarOficiais.BackgroundImage = My.Resources.Resources.btn_editar_oficiais
        Me.btnEditarOficiais.FlatAppearance.BorderSize = 0
        Me.btnEditarOficiais.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditarOficiais.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditarOficiais.Location = New System.Drawing.Point(101, 3)
        Me.btnEditarOficiais.Name = "btnEditarOficiais"
        Me.btnEditarOficiais.Size = New System.Drawing.Size(157, 42)
        Me.btnEditarOficiais.TabIndex = 14
        Me.btnEditarOficiais.UseVisualStyleBackColor = True
        '
        'btnEditarPreSumulaCasa
        '
        Me.btnEditarPreSumulaCasa.BackgroundImage = My.Resources.Resources.btn_editar_equipe_a
        Me.btnEditarPreSumulaCasa.FlatAppearance.BorderSize = 0
        Me.btnEditarPreSumulaCasa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditarPreSumulaCasa.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditarPreSumulaCasa.Location = New System.Drawing.Point(259, 3)
        Me.btnEditarPreSumulaCasa.Name = "btnEditarPreSumulaCasa"
        Me.btnEditarPreSumulaCasa.Size = New System.Drawing.Size(157, 42)
        Me.btnEditarPreSumulaCasa.TabIndex = 5
        Me.btnEditarPreSumulaCasa.UseVisualStyleBackColor = True
        '
        'pictureBox1
        '
        Me.pictureBox1.Image = My.Resources.Resources.logo_ESUMULA
        Me.pictureBox1.Location = New System.Drawing.Point(1001, 11)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(126, 19)
        Me.pictureBox1.TabIndex = 0
        Me.pictureBox1.TabStop = False
        '
        'btnEditarPreSumulaVisitante
        '
        Me.btnEditarPreSumulaVisitante.BackgroundImage = My.Resources.Resources.fundo_btn_prejogo_visitante
        Me.btnEditarPreSumulaVisitante.FlatAppearance.BorderSize = 0
        Me.btnEditarPreSumulaVisitante.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditarPreSumulaVisitante.Location = New System.Drawing.Point(724, 488)
        Me.btnEditarPreSumulaVisitante.Name = "btnEditarPreSumulaVisitante"
        Me.btnEditarPreSumulaVisitante.Size = New System.Drawing.Size(196, 31)
        Me.btnEditarPreSumulaVisitante.TabIndex = 8
        Me.btnEditarPreSumulaVisitante.Text = "Editar Pré Súmula Equipe Visitante"
        Me.btnEditarPreSumulaVisitante.UseVisualStyleBackColor = True
        '
        'btnEditarPreSumulaVisitant
        '
        Me.btnEditarPreSumulaVisitant.BackgroundImage = My.Resources.Resources.btn_editar_equipe_b
        Me.btnEditarPreSumulaVisitant.FlatAppearance.BorderSize = 0
        Me.btnEditarPreSumulaVisitant.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditarPreSumulaVisitant.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditarPreSumulaVisitant.Location = New System.Drawing.Point(417, 3)
        Me.btnEditarPreSumulaVisitant.Name = "btnEditarPreSumulaVisitant"
        Me.btnEditarPreSumulaVisitant.Size = New System.Drawing.Size(157, 42)
        Me.btnEditarPreSumulaVisitant.TabIndex = 13
        Me.btnEditarPreSumulaVisitant.UseVisualStyleBackColor = True
        '
        'cdCorTime
        '
        Me.cdCorTime.AllowFullOpen = False
        Me.cdCorTime.SolidColorOnly = True
        '
        'frmListarJogos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1003, 590)
        Me.Controls.Add(Me.pnlListarJogos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmListarJogos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmListarJogos"
        Me.pnlListarJogos.ResumeLayout(False)
        Me.pnlInternet.ResumeLayout(False)
        Me.pnlInternet.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlJogos.ResumeLayout(False)
        CType(Me.dgvJogos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.pnlListaJogadores.ResumeLayout(False)
        Me.pnlListaJogadores.PerformLayout()
        CType(Me.imgValidaPreSumulaB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgValidaPreSumulaA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel4.ResumeLayout(False)
        CType(Me.dgvProfissionaisVisitante, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel3.ResumeLayout(False)
        CType(Me.dgvProfissionaisCasa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBotoes.ResumeLayout(False)
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
