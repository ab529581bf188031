Partial Class frmInputFutsal
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInputFutsal))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlEquipeVisitante = New System.Windows.Forms.Panel()
        Me.AlterarCapVisitante = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaVisitante5 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaVisitante4 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaVisitante3 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaVisitante2 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaVisitante1 = New CalroLix.btnPadrao(Me.components)
        Me.lblFaltasVisitante = New System.Windows.Forms.Label()
        Me.dgvComissaoVisitante = New System.Windows.Forms.DataGridView()
        Me.dgvCcodProfB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCnomProfB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCAmareloProfB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnTempoVisitante2 = New CalroLix.btnPadrao(Me.components)
        Me.btnTempoVisitante1 = New CalroLix.btnPadrao(Me.components)
        Me.lblTempoVisitante = New System.Windows.Forms.Label()
        Me.dgvReservaVisitante = New System.Windows.Forms.DataGridView()
        Me.dgvCcodReservaB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCnumReservaB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCTempoReservaB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCAmareloReservaB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvTitularVisitante = New System.Windows.Forms.DataGridView()
        Me.dgvCcodTitularB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCnumTitularB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCTempoTitularB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCAmareloTitularB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlBotoesFinais = New System.Windows.Forms.Panel()
        Me.btnViualizarFaltas = New CalroLix.btnPadrao(Me.components)
        Me.btnInserirRelatorio = New CalroLix.btnPadrao(Me.components)
        Me.btnDisputaPenalti = New CalroLix.btnPadrao(Me.components)
        Me.btnSumula = New CalroLix.btnPadrao(Me.components)
        Me.btnIniciarJogo = New CalroLix.btnPadrao(Me.components)
        Me.btnObservacao = New CalroLix.btnPadrao(Me.components)
        Me.btnProtesto = New CalroLix.btnPadrao(Me.components)
        Me.btnLance = New CalroLix.btnPadrao(Me.components)
        Me.txtClick = New System.Windows.Forms.TextBox()
        Me.pnlBotoesInserir = New System.Windows.Forms.Panel()
        Me.btnGolContra = New System.Windows.Forms.Button()
        Me.btnLimparGrids = New System.Windows.Forms.Button()
        Me.btnFaltaDireta = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaVantagem = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaIndireta = New CalroLix.btnPadrao(Me.components)
        Me.btnCartaoAmarelo = New CalroLix.btnPadrao(Me.components)
        Me.lblPeriodoPosterior = New System.Windows.Forms.Label()
        Me.lblPeriodo = New System.Windows.Forms.Label()
        Me.btnCartaoVermelho = New CalroLix.btnPadrao(Me.components)
        Me.btnGol = New CalroLix.btnPadrao(Me.components)
        Me.dgvAcoes = New System.Windows.Forms.DataGridView()
        Me.dgvCCodAJ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCnumTipoAcao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnDeletarAcao = New System.Windows.Forms.DataGridViewImageColumn()
        Me.btnEditarAcao = New System.Windows.Forms.DataGridViewImageColumn()
        Me.dgvCEtapa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCTempo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCFundamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCNumCamisa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlCabecario = New System.Windows.Forms.Panel()
        Me.btnPontosEquipeB = New System.Windows.Forms.Button()
        Me.btnPontosEquipeA = New System.Windows.Forms.Button()
        Me.btnEquipeCasa = New CalroLix.btnPadrao(Me.components)
        Me.btnEquipeVisitante = New CalroLix.btnPadrao(Me.components)
        Me.pnlCronometro = New System.Windows.Forms.Panel()
        Me.btnRetTempo = New CalroLix.btnPadrao(Me.components)
        Me.lblTempo = New System.Windows.Forms.Label()
        Me.btnStart = New CalroLix.btnPadrao(Me.components)
        Me.btnAddTempo = New CalroLix.btnPadrao(Me.components)
        Me.dgvTitularCasa = New System.Windows.Forms.DataGridView()
        Me.dgvCcodTitularA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCnumTitularA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCTempoTitularA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCAmareloTitularA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvReservaCasa = New System.Windows.Forms.DataGridView()
        Me.dgvCcodReservaA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCnumReservaA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCTempoReservaA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCAmareloReservaA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTempoCasa = New System.Windows.Forms.Label()
        Me.dgvComissaoCasa = New System.Windows.Forms.DataGridView()
        Me.dgvCcodProfA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCnomProfA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCAmareloProfA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblFaltasCasa = New System.Windows.Forms.Label()
        Me.pnlEquipeCasa = New System.Windows.Forms.Panel()
        Me.AlterarCapCasa = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaCasa5 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaCasa4 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaCasa3 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaCasa2 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaCasa1 = New CalroLix.btnPadrao(Me.components)
        Me.btnTempoCasa2 = New CalroLix.btnPadrao(Me.components)
        Me.btnTempoCasa1 = New CalroLix.btnPadrao(Me.components)
        Me.pnlEquipeVisitante.SuspendLayout()
        CType(Me.dgvComissaoVisitante, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvReservaVisitante, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTitularVisitante, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBotoesFinais.SuspendLayout()
        Me.pnlBotoesInserir.SuspendLayout()
        CType(Me.dgvAcoes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCabecario.SuspendLayout()
        Me.pnlCronometro.SuspendLayout()
        CType(Me.dgvTitularCasa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvReservaCasa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvComissaoCasa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEquipeCasa.SuspendLayout()
        Me.SuspendLayout()
        'pnlEquipeVisitante
        Me.pnlEquipeVisitante.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlEquipeVisitante.Controls.Add(Me.AlterarCapVisitante)
        Me.pnlEquipeVisitante.Controls.Add(Me.btnFaltaVisitante5)
        Me.pnlEquipeVisitante.Controls.Add(Me.btnFaltaVisitante4)
        Me.pnlEquipeVisitante.Controls.Add(Me.btnFaltaVisitante3)
        Me.pnlEquipeVisitante.Controls.Add(Me.btnFaltaVisitante2)
        Me.pnlEquipeVisitante.Controls.Add(Me.btnFaltaVisitante1)
        Me.pnlEquipeVisitante.Controls.Add(Me.lblFaltasVisitante)
        Me.pnlEquipeVisitante.Controls.Add(Me.dgvComissaoVisitante)
        Me.pnlEquipeVisitante.Controls.Add(Me.btnTempoVisitante2)
        Me.pnlEquipeVisitante.Controls.Add(Me.btnTempoVisitante1)
        Me.pnlEquipeVisitante.Controls.Add(Me.lblTempoVisitante)
        Me.pnlEquipeVisitante.Controls.Add(Me.dgvReservaVisitante)
        Me.pnlEquipeVisitante.Controls.Add(Me.dgvTitularVisitante)
        Me.pnlEquipeVisitante.Location = New System.Drawing.Point(900, 43)
        Me.pnlEquipeVisitante.Name = "pnlEquipeVisitante"
        Me.pnlEquipeVisitante.Size = New System.Drawing.Size(300, 512)
        Me.pnlEquipeVisitante.TabIndex = 11
        'AlterarCapVisitante
        Me.AlterarCapVisitante.BackgroundImage = CType(resources.GetObject("AlterarCapVisitante.BackgroundImage"), System.Drawing.Image)
        Me.AlterarCapVisitante.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.AlterarCapVisitante.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AlterarCapVisitante.FlatAppearance.BorderSize = 0
        Me.AlterarCapVisitante.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AlterarCapVisitante.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.AlterarCapVisitante.ForeColor = System.Drawing.Color.White
        Me.AlterarCapVisitante.Location = New System.Drawing.Point(97, 452)
        Me.AlterarCapVisitante.Name = "AlterarCapVisitante"
        Me.AlterarCapVisitante.Size = New System.Drawing.Size(140, 26)
        Me.AlterarCapVisitante.TabIndex = 36
        Me.AlterarCapVisitante.Text = "Alterar Capitão"
        Me.AlterarCapVisitante.UseVisualStyleBackColor = True
        'btnFaltaVisitante5
        Me.btnFaltaVisitante5.BackColor = System.Drawing.Color.Green
        Me.btnFaltaVisitante5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaVisitante5.Enabled = False
        Me.btnFaltaVisitante5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaVisitante5.ForeColor = System.Drawing.Color.White
        Me.btnFaltaVisitante5.Location = New System.Drawing.Point(237, 481)
        Me.btnFaltaVisitante5.Name = "btnFaltaVisitante5"
        Me.btnFaltaVisitante5.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaVisitante5.TabIndex = 25
        Me.btnFaltaVisitante5.UseVisualStyleBackColor = False
        'btnFaltaVisitante4
        Me.btnFaltaVisitante4.BackColor = System.Drawing.Color.Green
        Me.btnFaltaVisitante4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaVisitante4.Enabled = False
        Me.btnFaltaVisitante4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaVisitante4.ForeColor = System.Drawing.Color.White
        Me.btnFaltaVisitante4.Location = New System.Drawing.Point(202, 481)
        Me.btnFaltaVisitante4.Name = "btnFaltaVisitante4"
        Me.btnFaltaVisitante4.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaVisitante4.TabIndex = 24
        Me.btnFaltaVisitante4.UseVisualStyleBackColor = False
        'btnFaltaVisitante3
        Me.btnFaltaVisitante3.BackColor = System.Drawing.Color.Green
        Me.btnFaltaVisitante3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaVisitante3.Enabled = False
        Me.btnFaltaVisitante3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaVisitante3.ForeColor = System.Drawing.Color.White
        Me.btnFaltaVisitante3.Location = New System.Drawing.Point(167, 481)
        Me.btnFaltaVisitante3.Name = "btnFaltaVisitante3"
        Me.btnFaltaVisitante3.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaVisitante3.TabIndex = 23
        Me.btnFaltaVisitante3.UseVisualStyleBackColor = False
        'btnFaltaVisitante2
        Me.btnFaltaVisitante2.BackColor = System.Drawing.Color.Green
        Me.btnFaltaVisitante2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaVisitante2.Enabled = False
        Me.btnFaltaVisitante2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaVisitante2.ForeColor = System.Drawing.Color.White
        Me.btnFaltaVisitante2.Location = New System.Drawing.Point(132, 481)
        Me.btnFaltaVisitante2.Name = "btnFaltaVisitante2"
        Me.btnFaltaVisitante2.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaVisitante2.TabIndex = 22
        Me.btnFaltaVisitante2.UseVisualStyleBackColor = False
        'btnFaltaVisitante1
        Me.btnFaltaVisitante1.BackColor = System.Drawing.Color.Green
        Me.btnFaltaVisitante1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaVisitante1.Enabled = False
        Me.btnFaltaVisitante1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaVisitante1.ForeColor = System.Drawing.Color.White
        Me.btnFaltaVisitante1.Location = New System.Drawing.Point(97, 481)
        Me.btnFaltaVisitante1.Name = "btnFaltaVisitante1"
        Me.btnFaltaVisitante1.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaVisitante1.TabIndex = 21
        Me.btnFaltaVisitante1.UseVisualStyleBackColor = False
        'lblFaltasVisitante
        Me.lblFaltasVisitante.AutoSize = True
        Me.lblFaltasVisitante.BackColor = System.Drawing.Color.Black
        Me.lblFaltasVisitante.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFaltasVisitante.ForeColor = System.Drawing.SystemColors.Control
        Me.lblFaltasVisitante.Location = New System.Drawing.Point(33, 481)
        Me.lblFaltasVisitante.Name = "lblFaltasVisitante"
        Me.lblFaltasVisitante.Size = New System.Drawing.Size(59, 24)
        Me.lblFaltasVisitante.TabIndex = 20
        Me.lblFaltasVisitante.Text = "Faltas"
        'dgvComissaoVisitante
        Me.dgvComissaoVisitante.AllowUserToAddRows = False
        Me.dgvComissaoVisitante.AllowUserToDeleteRows = False
        Me.dgvComissaoVisitante.AllowUserToOrderColumns = True
        Me.dgvComissaoVisitante.AllowUserToResizeColumns = False
        Me.dgvComissaoVisitante.AllowUserToResizeRows = False
        Me.dgvComissaoVisitante.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvComissaoVisitante.ColumnHeadersVisible = False
        Me.dgvComissaoVisitante.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvCcodProfB, Me.dgvCnomProfB, Me.dgvCAmareloProfB})
        Me.dgvComissaoVisitante.Location = New System.Drawing.Point(0, 296)
        Me.dgvComissaoVisitante.MultiSelect = False
        Me.dgvComissaoVisitante.Name = "dgvComissaoVisitante"
        Me.dgvComissaoVisitante.ReadOnly = True
        Me.dgvComissaoVisitante.RowHeadersVisible = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.dgvComissaoVisitante.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvComissaoVisitante.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvComissaoVisitante.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvComissaoVisitante.Size = New System.Drawing.Size(300, 153)
        Me.dgvComissaoVisitante.TabIndex = 16
        'dgvCcodProfB
        Me.dgvCcodProfB.DataPropertyName = "codProfissional"
        Me.dgvCcodProfB.HeaderText = "cod"
        Me.dgvCcodProfB.Name = "dgvCcodProfB"
        Me.dgvCcodProfB.ReadOnly = True
        Me.dgvCcodProfB.Visible = False
        'dgvCnomProfB
        Me.dgvCnomProfB.DataPropertyName = "nomProfissional"
        Me.dgvCnomProfB.HeaderText = "Nome"
        Me.dgvCnomProfB.MinimumWidth = 100
        Me.dgvCnomProfB.Name = "dgvCnomProfB"
        Me.dgvCnomProfB.ReadOnly = True
        'dgvCAmareloProfB
        Me.dgvCAmareloProfB.DataPropertyName = "QtdAmarelo"
        Me.dgvCAmareloProfB.HeaderText = "Amarelo"
        Me.dgvCAmareloProfB.Name = "dgvCAmareloProfB"
        Me.dgvCAmareloProfB.ReadOnly = True
        Me.dgvCAmareloProfB.Visible = False
        'btnTempoVisitante2
        Me.btnTempoVisitante2.BackColor = System.Drawing.Color.Green
        Me.btnTempoVisitante2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTempoVisitante2.Enabled = False
        Me.btnTempoVisitante2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTempoVisitante2.ForeColor = System.Drawing.Color.White
        Me.btnTempoVisitante2.Location = New System.Drawing.Point(190, 6)
        Me.btnTempoVisitante2.Name = "btnTempoVisitante2"
        Me.btnTempoVisitante2.Size = New System.Drawing.Size(30, 24)
        Me.btnTempoVisitante2.TabIndex = 15
        Me.btnTempoVisitante2.UseVisualStyleBackColor = False
        'btnTempoVisitante1
        Me.btnTempoVisitante1.BackColor = System.Drawing.Color.Green
        Me.btnTempoVisitante1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTempoVisitante1.Enabled = False
        Me.btnTempoVisitante1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTempoVisitante1.ForeColor = System.Drawing.Color.White
        Me.btnTempoVisitante1.Location = New System.Drawing.Point(155, 6)
        Me.btnTempoVisitante1.Name = "btnTempoVisitante1"
        Me.btnTempoVisitante1.Size = New System.Drawing.Size(30, 24)
        Me.btnTempoVisitante1.TabIndex = 14
        Me.btnTempoVisitante1.UseVisualStyleBackColor = False
        'lblTempoVisitante
        Me.lblTempoVisitante.AutoSize = True
        Me.lblTempoVisitante.BackColor = System.Drawing.Color.Black
        Me.lblTempoVisitante.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempoVisitante.ForeColor = System.Drawing.SystemColors.Control
        Me.lblTempoVisitante.Location = New System.Drawing.Point(79, 6)
        Me.lblTempoVisitante.Name = "lblTempoVisitante"
        Me.lblTempoVisitante.Size = New System.Drawing.Size(71, 24)
        Me.lblTempoVisitante.TabIndex = 13
        Me.lblTempoVisitante.Text = "Tempo"
        'dgvReservaVisitante
        Me.dgvReservaVisitante.AllowUserToAddRows = False
        Me.dgvReservaVisitante.AllowUserToDeleteRows = False
        Me.dgvReservaVisitante.AllowUserToOrderColumns = True
        Me.dgvReservaVisitante.AllowUserToResizeColumns = False
        Me.dgvReservaVisitante.AllowUserToResizeRows = False
        Me.dgvReservaVisitante.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvReservaVisitante.ColumnHeadersVisible = False
        Me.dgvReservaVisitante.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvCcodReservaB, Me.dgvCnumReservaB, Me.dgvCTempoReservaB, Me.dgvCAmareloReservaB})
        Me.dgvReservaVisitante.Location = New System.Drawing.Point(185, 40)
        Me.dgvReservaVisitante.MultiSelect = False
        Me.dgvReservaVisitante.Name = "dgvReservaVisitante"
        Me.dgvReservaVisitante.ReadOnly = True
        Me.dgvReservaVisitante.RowHeadersVisible = False
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.dgvReservaVisitante.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvReservaVisitante.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvReservaVisitante.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvReservaVisitante.Size = New System.Drawing.Size(115, 250)
        Me.dgvReservaVisitante.TabIndex = 11
        'dgvCcodReservaB
        Me.dgvCcodReservaB.DataPropertyName = "codAtleta"
        Me.dgvCcodReservaB.HeaderText = "cod"
        Me.dgvCcodReservaB.Name = "dgvCcodReservaB"
        Me.dgvCcodReservaB.ReadOnly = True
        Me.dgvCcodReservaB.Visible = False
        'dgvCnumReservaB
        Me.dgvCnumReservaB.DataPropertyName = "numAtleta"
        Me.dgvCnumReservaB.HeaderText = "Nº"
        Me.dgvCnumReservaB.Name = "dgvCnumReservaB"
        Me.dgvCnumReservaB.ReadOnly = True
        'dgvCTempoReservaB
        Me.dgvCTempoReservaB.DataPropertyName = "Tempo"
        Me.dgvCTempoReservaB.HeaderText = "Tempo"
        Me.dgvCTempoReservaB.Name = "dgvCTempoReservaB"
        Me.dgvCTempoReservaB.ReadOnly = True
        Me.dgvCTempoReservaB.Visible = False
        'dgvCAmareloReservaB
        Me.dgvCAmareloReservaB.DataPropertyName = "QtdAmarelo"
        Me.dgvCAmareloReservaB.HeaderText = "Amarelo"
        Me.dgvCAmareloReservaB.Name = "dgvCAmareloReservaB"
        Me.dgvCAmareloReservaB.ReadOnly = True
        Me.dgvCAmareloReservaB.Visible = False
        'dgvTitularVisitante
        Me.dgvTitularVisitante.AllowUserToAddRows = False
        Me.dgvTitularVisitante.AllowUserToDeleteRows = False
        Me.dgvTitularVisitante.AllowUserToOrderColumns = True
        Me.dgvTitularVisitante.AllowUserToResizeColumns = False
        Me.dgvTitularVisitante.AllowUserToResizeRows = False
        Me.dgvTitularVisitante.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTitularVisitante.ColumnHeadersVisible = False
        Me.dgvTitularVisitante.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvCcodTitularB, Me.dgvCnumTitularB, Me.dgvCTempoTitularB, Me.dgvCAmareloTitularB})
        Me.dgvTitularVisitante.Location = New System.Drawing.Point(0, 40)
        Me.dgvTitularVisitante.MultiSelect = False
        Me.dgvTitularVisitante.Name = "dgvTitularVisitante"
        Me.dgvTitularVisitante.ReadOnly = True
        Me.dgvTitularVisitante.RowHeadersVisible = False
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.dgvTitularVisitante.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvTitularVisitante.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvTitularVisitante.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTitularVisitante.Size = New System.Drawing.Size(175, 250)
        Me.dgvTitularVisitante.TabIndex = 10
        'dgvCcodTitularB
        Me.dgvCcodTitularB.DataPropertyName = "codAtleta"
        Me.dgvCcodTitularB.HeaderText = "cod"
        Me.dgvCcodTitularB.Name = "dgvCcodTitularB"
        Me.dgvCcodTitularB.ReadOnly = True
        Me.dgvCcodTitularB.Visible = False
        'dgvCnumTitularB
        Me.dgvCnumTitularB.DataPropertyName = "numAtleta"
        Me.dgvCnumTitularB.HeaderText = "Nº"
        Me.dgvCnumTitularB.Name = "dgvCnumTitularB"
        Me.dgvCnumTitularB.ReadOnly = True
        'dgvCTempoTitularB
        Me.dgvCTempoTitularB.DataPropertyName = "Tempo"
        Me.dgvCTempoTitularB.HeaderText = "Tempo"
        Me.dgvCTempoTitularB.Name = "dgvCTempoTitularB"
        Me.dgvCTempoTitularB.ReadOnly = True
        'dgvCAmareloTitularB
        Me.dgvCAmareloTitularB.DataPropertyName = "QtdAmarelo"
        Me.dgvCAmareloTitularB.HeaderText = "Amarelo"
        Me.dgvCAmareloTitularB.Name = "dgvCAmareloTitularB"
        Me.dgvCAmareloTitularB.ReadOnly = True
        Me.dgvCAmareloTitularB.Visible = False
        'pnlBotoesFinais
        Me.pnlBotoesFinais.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlBotoesFinais.Controls.Add(Me.btnViualizarFaltas)
        Me.pnlBotoesFinais.Controls.Add(Me.btnInserirRelatorio)
        Me.pnlBotoesFinais.Controls.Add(Me.btnDisputaPenalti)
        Me.pnlBotoesFinais.Controls.Add(Me.btnSumula)
        Me.pnlBotoesFinais.Controls.Add(Me.btnIniciarJogo)
        Me.pnlBotoesFinais.Controls.Add(Me.btnObservacao)
        Me.pnlBotoesFinais.Controls.Add(Me.btnProtesto)
        Me.pnlBotoesFinais.Controls.Add(Me.btnLance)
        Me.pnlBotoesFinais.Controls.Add(Me.txtClick)
        Me.pnlBotoesFinais.Location = New System.Drawing.Point(305, 440)
        Me.pnlBotoesFinais.Name = "pnlBotoesFinais"
        Me.pnlBotoesFinais.Size = New System.Drawing.Size(590, 115)
        Me.pnlBotoesFinais.TabIndex = 14
        'btnViualizarFaltas
        Me.btnViualizarFaltas.BackgroundImage = CType(resources.GetObject("btnViualizarFaltas.BackgroundImage"), System.Drawing.Image)
        Me.btnViualizarFaltas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnViualizarFaltas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnViualizarFaltas.FlatAppearance.BorderSize = 0
        Me.btnViualizarFaltas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViualizarFaltas.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnViualizarFaltas.ForeColor = System.Drawing.Color.White
        Me.btnViualizarFaltas.Location = New System.Drawing.Point(225, 40)
        Me.btnViualizarFaltas.Name = "btnViualizarFaltas"
        Me.btnViualizarFaltas.Size = New System.Drawing.Size(140, 28)
        Me.btnViualizarFaltas.TabIndex = 33
        Me.btnViualizarFaltas.Text = "Visualizar Punições"
        Me.btnViualizarFaltas.UseVisualStyleBackColor = True
        'btnInserirRelatorio
        Me.btnInserirRelatorio.BackgroundImage = My.Resources.Resources.fundo_botoes
        Me.btnInserirRelatorio.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInserirRelatorio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInserirRelatorio.FlatAppearance.BorderSize = 0
        Me.btnInserirRelatorio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInserirRelatorio.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnInserirRelatorio.ForeColor = System.Drawing.Color.White
        Me.btnInserirRelatorio.Location = New System.Drawing.Point(310, 75)
        Me.btnInserirRelatorio.Name = "btnInserirRelatorio"
        Me.btnInserirRelatorio.Size = New System.Drawing.Size(190, 40)
        Me.btnInserirRelatorio.TabIndex = 32
        Me.btnInserirRelatorio.Text = "INSERIR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "RELATÓRIOS"
        Me.btnInserirRelatorio.UseVisualStyleBackColor = True
        'btnDisputaPenalti
        Me.btnDisputaPenalti.BackgroundImage = My.Resources.Resources.fundo_botoes
        Me.btnDisputaPenalti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDisputaPenalti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDisputaPenalti.FlatAppearance.BorderSize = 0
        Me.btnDisputaPenalti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDisputaPenalti.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnDisputaPenalti.ForeColor = System.Drawing.Color.White
        Me.btnDisputaPenalti.Location = New System.Drawing.Point(90, 75)
        Me.btnDisputaPenalti.Name = "btnDisputaPenalti"
        Me.btnDisputaPenalti.Size = New System.Drawing.Size(190, 40)
        Me.btnDisputaPenalti.TabIndex = 31
        Me.btnDisputaPenalti.Text = "DISPUTA DE " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "PENALTIS"
        Me.btnDisputaPenalti.UseVisualStyleBackColor = True
        'btnSumula
        Me.btnSumula.BackgroundImage = CType(resources.GetObject("btnSumula.BackgroundImage"), System.Drawing.Image)
        Me.btnSumula.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSumula.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSumula.FlatAppearance.BorderSize = 0
        Me.btnSumula.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSumula.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnSumula.ForeColor = System.Drawing.Color.White
        Me.btnSumula.Location = New System.Drawing.Point(225, 10)
        Me.btnSumula.Name = "btnSumula"
        Me.btnSumula.Size = New System.Drawing.Size(140, 28)
        Me.btnSumula.TabIndex = 30
        Me.btnSumula.Text = "Súmula"
        Me.btnSumula.UseVisualStyleBackColor = True
        'btnIniciarJogo
        Me.btnIniciarJogo.BackgroundImage = CType(resources.GetObject("btnIniciarJogo.BackgroundImage"), System.Drawing.Image)
        Me.btnIniciarJogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnIniciarJogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIniciarJogo.FlatAppearance.BorderSize = 0
        Me.btnIniciarJogo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIniciarJogo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnIniciarJogo.ForeColor = System.Drawing.Color.White
        Me.btnIniciarJogo.Location = New System.Drawing.Point(385, 40)
        Me.btnIniciarJogo.Name = "btnIniciarJogo"
        Me.btnIniciarJogo.Size = New System.Drawing.Size(140, 28)
        Me.btnIniciarJogo.TabIndex = 29
        Me.btnIniciarJogo.Text = "Iniciar Jogo"
        Me.btnIniciarJogo.UseVisualStyleBackColor = True
        'btnObservacao
        Me.btnObservacao.BackgroundImage = CType(resources.GetObject("btnObservacao.BackgroundImage"), System.Drawing.Image)
        Me.btnObservacao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnObservacao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnObservacao.FlatAppearance.BorderSize = 0
        Me.btnObservacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnObservacao.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnObservacao.ForeColor = System.Drawing.Color.White
        Me.btnObservacao.Location = New System.Drawing.Point(385, 10)
        Me.btnObservacao.Name = "btnObservacao"
        Me.btnObservacao.Size = New System.Drawing.Size(140, 28)
        Me.btnObservacao.TabIndex = 28
        Me.btnObservacao.Text = "Obs do Árbitro"
        Me.btnObservacao.UseVisualStyleBackColor = True
        'btnProtesto
        Me.btnProtesto.BackgroundImage = CType(resources.GetObject("btnProtesto.BackgroundImage"), System.Drawing.Image)
        Me.btnProtesto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnProtesto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProtesto.FlatAppearance.BorderSize = 0
        Me.btnProtesto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProtesto.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnProtesto.ForeColor = System.Drawing.Color.White
        Me.btnProtesto.Location = New System.Drawing.Point(65, 40)
        Me.btnProtesto.Name = "btnProtesto"
        Me.btnProtesto.Size = New System.Drawing.Size(140, 28)
        Me.btnProtesto.TabIndex = 27
        Me.btnProtesto.Text = "Inserir Protesto"
        Me.btnProtesto.UseVisualStyleBackColor = True
        'btnLance
        Me.btnLance.BackgroundImage = CType(resources.GetObject("btnLance.BackgroundImage"), System.Drawing.Image)
        Me.btnLance.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLance.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLance.FlatAppearance.BorderSize = 0
        Me.btnLance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLance.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnLance.ForeColor = System.Drawing.Color.White
        Me.btnLance.Location = New System.Drawing.Point(65, 10)
        Me.btnLance.Name = "btnLance"
        Me.btnLance.Size = New System.Drawing.Size(140, 28)
        Me.btnLance.TabIndex = 26
        Me.btnLance.Text = "Lance a Lance"
        Me.btnLance.UseVisualStyleBackColor = True
        'txtClick
        Me.txtClick.Location = New System.Drawing.Point(465, 86)
        Me.txtClick.Name = "txtClick"
        Me.txtClick.Size = New System.Drawing.Size(10, 20)
        Me.txtClick.TabIndex = 34
        'pnlBotoesInserir
        Me.pnlBotoesInserir.BackColor = System.Drawing.Color.LightGray
        Me.pnlBotoesInserir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlBotoesInserir.Controls.Add(Me.btnGolContra)
        Me.pnlBotoesInserir.Controls.Add(Me.btnLimparGrids)
        Me.pnlBotoesInserir.Controls.Add(Me.btnFaltaDireta)
        Me.pnlBotoesInserir.Controls.Add(Me.btnFaltaVantagem)
        Me.pnlBotoesInserir.Controls.Add(Me.btnFaltaIndireta)
        Me.pnlBotoesInserir.Controls.Add(Me.btnCartaoAmarelo)
        Me.pnlBotoesInserir.Controls.Add(Me.lblPeriodoPosterior)
        Me.pnlBotoesInserir.Controls.Add(Me.lblPeriodo)
        Me.pnlBotoesInserir.Controls.Add(Me.btnCartaoVermelho)
        Me.pnlBotoesInserir.Controls.Add(Me.btnGol)
        Me.pnlBotoesInserir.Location = New System.Drawing.Point(305, 44)
        Me.pnlBotoesInserir.Name = "pnlBotoesInserir"
        Me.pnlBotoesInserir.Size = New System.Drawing.Size(590, 192)
        Me.pnlBotoesInserir.TabIndex = 12
        'btnGolContra
        Me.btnGolContra.Location = New System.Drawing.Point(485, 12)
        Me.btnGolContra.Name = "btnGolContra"
        Me.btnGolContra.Size = New System.Drawing.Size(75, 23)
        Me.btnGolContra.TabIndex = 25
        Me.btnGolContra.Text = "Gol Contra"
        Me.btnGolContra.UseVisualStyleBackColor = True
        'btnLimparGrids
        Me.btnLimparGrids.Location = New System.Drawing.Point(30, 9)
        Me.btnLimparGrids.Name = "btnLimparGrids"
        Me.btnLimparGrids.Size = New System.Drawing.Size(75, 23)
        Me.btnLimparGrids.TabIndex = 24
        Me.btnLimparGrids.Text = "Limpar Grids"
        Me.btnLimparGrids.UseVisualStyleBackColor = True
        'btnFaltaDireta
        Me.btnFaltaDireta.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnFaltaDireta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaDireta.FlatAppearance.BorderSize = 0
        Me.btnFaltaDireta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaDireta.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaDireta.ForeColor = System.Drawing.Color.Black
        Me.btnFaltaDireta.Location = New System.Drawing.Point(410, 115)
        Me.btnFaltaDireta.Name = "btnFaltaDireta"
        Me.btnFaltaDireta.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.btnFaltaDireta.Size = New System.Drawing.Size(150, 70)
        Me.btnFaltaDireta.TabIndex = 23
        Me.btnFaltaDireta.Text = "FALTA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "T. L. Direto"
        Me.btnFaltaDireta.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFaltaDireta.UseVisualStyleBackColor = False
        'btnFaltaVantagem
        Me.btnFaltaVantagem.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnFaltaVantagem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaVantagem.FlatAppearance.BorderSize = 0
        Me.btnFaltaVantagem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaVantagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaVantagem.ForeColor = System.Drawing.Color.Black
        Me.btnFaltaVantagem.Location = New System.Drawing.Point(220, 115)
        Me.btnFaltaVantagem.Name = "btnFaltaVantagem"
        Me.btnFaltaVantagem.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.btnFaltaVantagem.Size = New System.Drawing.Size(150, 70)
        Me.btnFaltaVantagem.TabIndex = 22
        Me.btnFaltaVantagem.Text = "FALTA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Vantagem"
        Me.btnFaltaVantagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFaltaVantagem.UseVisualStyleBackColor = False
        'btnFaltaIndireta
        Me.btnFaltaIndireta.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnFaltaIndireta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaIndireta.FlatAppearance.BorderSize = 0
        Me.btnFaltaIndireta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaIndireta.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaIndireta.ForeColor = System.Drawing.Color.Black
        Me.btnFaltaIndireta.Location = New System.Drawing.Point(30, 115)
        Me.btnFaltaIndireta.Name = "btnFaltaIndireta"
        Me.btnFaltaIndireta.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.btnFaltaIndireta.Size = New System.Drawing.Size(150, 70)
        Me.btnFaltaIndireta.TabIndex = 21
        Me.btnFaltaIndireta.Text = "FALTA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "T. L. Indireto"
        Me.btnFaltaIndireta.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFaltaIndireta.UseVisualStyleBackColor = False
        'btnCartaoAmarelo
        Me.btnCartaoAmarelo.BackColor = System.Drawing.Color.Gold
        Me.btnCartaoAmarelo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCartaoAmarelo.FlatAppearance.BorderSize = 0
        Me.btnCartaoAmarelo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCartaoAmarelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCartaoAmarelo.ForeColor = System.Drawing.Color.Black
        Me.btnCartaoAmarelo.Location = New System.Drawing.Point(20, 50)
        Me.btnCartaoAmarelo.Name = "btnCartaoAmarelo"
        Me.btnCartaoAmarelo.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.btnCartaoAmarelo.Size = New System.Drawing.Size(150, 40)
        Me.btnCartaoAmarelo.TabIndex = 20
        Me.btnCartaoAmarelo.Text = "CARTÃO"
        Me.btnCartaoAmarelo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCartaoAmarelo.UseVisualStyleBackColor = False
        'lblPeriodoPosterior
        Me.lblPeriodoPosterior.AutoSize = True
        Me.lblPeriodoPosterior.BackColor = System.Drawing.Color.Black
        Me.lblPeriodoPosterior.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriodoPosterior.ForeColor = System.Drawing.SystemColors.Control
        Me.lblPeriodoPosterior.Location = New System.Drawing.Point(323, 9)
        Me.lblPeriodoPosterior.Name = "lblPeriodoPosterior"
        Me.lblPeriodoPosterior.Size = New System.Drawing.Size(32, 24)
        Me.lblPeriodoPosterior.TabIndex = 18
        Me.lblPeriodoPosterior.Text = ">>"
        'lblPeriodo
        Me.lblPeriodo.AutoSize = True
        Me.lblPeriodo.BackColor = System.Drawing.Color.Black
        Me.lblPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriodo.ForeColor = System.Drawing.SystemColors.Control
        Me.lblPeriodo.Location = New System.Drawing.Point(256, 9)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(62, 24)
        Me.lblPeriodo.TabIndex = 17
        Me.lblPeriodo.Text = "   P1   "
        'btnCartaoVermelho
        Me.btnCartaoVermelho.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCartaoVermelho.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCartaoVermelho.FlatAppearance.BorderSize = 0
        Me.btnCartaoVermelho.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCartaoVermelho.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCartaoVermelho.ForeColor = System.Drawing.Color.Black
        Me.btnCartaoVermelho.Location = New System.Drawing.Point(420, 50)
        Me.btnCartaoVermelho.Name = "btnCartaoVermelho"
        Me.btnCartaoVermelho.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.btnCartaoVermelho.Size = New System.Drawing.Size(150, 40)
        Me.btnCartaoVermelho.TabIndex = 16
        Me.btnCartaoVermelho.Text = "CARTÃO"
        Me.btnCartaoVermelho.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCartaoVermelho.UseVisualStyleBackColor = False
        'btnGol
        Me.btnGol.BackColor = System.Drawing.Color.Green
        Me.btnGol.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGol.FlatAppearance.BorderSize = 0
        Me.btnGol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGol.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGol.ForeColor = System.Drawing.Color.Black
        Me.btnGol.Location = New System.Drawing.Point(195, 45)
        Me.btnGol.Name = "btnGol"
        Me.btnGol.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.btnGol.Size = New System.Drawing.Size(200, 50)
        Me.btnGol.TabIndex = 15
        Me.btnGol.Text = "GOL"
        Me.btnGol.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGol.UseVisualStyleBackColor = False
        'dgvAcoes
        Me.dgvAcoes.AllowUserToAddRows = False
        Me.dgvAcoes.AllowUserToDeleteRows = False
        Me.dgvAcoes.AllowUserToResizeRows = False
        Me.dgvAcoes.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvAcoes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAcoes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvCCodAJ, Me.dgvCnumTipoAcao, Me.btnDeletarAcao, Me.btnEditarAcao, Me.dgvCEtapa, Me.dgvCTempo, Me.dgvCFundamento, Me.dgvCNumCamisa, Me.dgvCTime})
        Me.dgvAcoes.Location = New System.Drawing.Point(305, 240)
        Me.dgvAcoes.MultiSelect = False
        Me.dgvAcoes.Name = "dgvAcoes"
        Me.dgvAcoes.ReadOnly = True
        Me.dgvAcoes.RowHeadersVisible = False
        Me.dgvAcoes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAcoes.Size = New System.Drawing.Size(590, 202)
        Me.dgvAcoes.TabIndex = 18
        'dgvCCodAJ
        Me.dgvCCodAJ.DataPropertyName = "cod_acao"
        Me.dgvCCodAJ.HeaderText = "cod_acao"
        Me.dgvCCodAJ.Name = "dgvCCodAJ"
        Me.dgvCCodAJ.ReadOnly = True
        Me.dgvCCodAJ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvCCodAJ.Visible = False
        'dgvCnumTipoAcao
        Me.dgvCnumTipoAcao.DataPropertyName = "Num_Tipo_Acao"
        Me.dgvCnumTipoAcao.HeaderText = "num_tipo_acao"
        Me.dgvCnumTipoAcao.Name = "dgvCnumTipoAcao"
        Me.dgvCnumTipoAcao.ReadOnly = True
        Me.dgvCnumTipoAcao.Visible = False
        'btnDeletarAcao
        Me.btnDeletarAcao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.btnDeletarAcao.HeaderText = "Del"
        Me.btnDeletarAcao.Image = My.Resources.Resources.botao_excluir
        Me.btnDeletarAcao.Name = "btnDeletarAcao"
        Me.btnDeletarAcao.ReadOnly = True
        Me.btnDeletarAcao.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.btnDeletarAcao.Width = 29
        'btnEditarAcao
        Me.btnEditarAcao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.btnEditarAcao.HeaderText = "Edit"
        Me.btnEditarAcao.Image = My.Resources.Resources.botao_editar
        Me.btnEditarAcao.Name = "btnEditarAcao"
        Me.btnEditarAcao.ReadOnly = True
        Me.btnEditarAcao.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.btnEditarAcao.Width = 31
        'dgvCEtapa
        Me.dgvCEtapa.DataPropertyName = "num_etapa"
        Me.dgvCEtapa.HeaderText = "Etapa"
        Me.dgvCEtapa.Name = "dgvCEtapa"
        Me.dgvCEtapa.ReadOnly = True
        'dgvCTempo
        Me.dgvCTempo.DataPropertyName = "tempo"
        Me.dgvCTempo.HeaderText = "Tempo"
        Me.dgvCTempo.Name = "dgvCTempo"
        Me.dgvCTempo.ReadOnly = True
        Me.dgvCTempo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        'dgvCFundamento
        Me.dgvCFundamento.DataPropertyName = "Nom_Fundamento"
        Me.dgvCFundamento.HeaderText = "Ação"
        Me.dgvCFundamento.Name = "dgvCFundamento"
        Me.dgvCFundamento.ReadOnly = True
        Me.dgvCFundamento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        'dgvCNumCamisa
        Me.dgvCNumCamisa.DataPropertyName = "Num_Camisa"
        Me.dgvCNumCamisa.HeaderText = "Camisa"
        Me.dgvCNumCamisa.Name = "dgvCNumCamisa"
        Me.dgvCNumCamisa.ReadOnly = True
        Me.dgvCNumCamisa.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        'dgvCTime
        Me.dgvCTime.DataPropertyName = "Nom_Time"
        Me.dgvCTime.HeaderText = "Equipe"
        Me.dgvCTime.Name = "dgvCTime"
        Me.dgvCTime.ReadOnly = True
        Me.dgvCTime.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        'pnlCabecario
        Me.pnlCabecario.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.pnlCabecario.Controls.Add(Me.btnPontosEquipeB)
        Me.pnlCabecario.Controls.Add(Me.btnPontosEquipeA)
        Me.pnlCabecario.Controls.Add(Me.btnEquipeCasa)
        Me.pnlCabecario.Controls.Add(Me.btnEquipeVisitante)
        Me.pnlCabecario.Controls.Add(Me.pnlCronometro)
        Me.pnlCabecario.Location = New System.Drawing.Point(0, 0)
        Me.pnlCabecario.Name = "pnlCabecario"
        Me.pnlCabecario.Size = New System.Drawing.Size(1200, 44)
        Me.pnlCabecario.TabIndex = 19
        'btnPontosEquipeB
        Me.btnPontosEquipeB.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnPontosEquipeB.BackColor = System.Drawing.Color.Transparent
        Me.btnPontosEquipeB.BackgroundImage = CType(resources.GetObject("btnPontosEquipeB.BackgroundImage"), System.Drawing.Image)
        Me.btnPontosEquipeB.FlatAppearance.BorderSize = 0
        Me.btnPontosEquipeB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPontosEquipeB.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnPontosEquipeB.ForeColor = System.Drawing.Color.Red
        Me.btnPontosEquipeB.Location = New System.Drawing.Point(880, 2)
        Me.btnPontosEquipeB.Name = "btnPontosEquipeB"
        Me.btnPontosEquipeB.Size = New System.Drawing.Size(70, 40)
        Me.btnPontosEquipeB.TabIndex = 19
        Me.btnPontosEquipeB.Text = "0"
        Me.btnPontosEquipeB.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPontosEquipeB.UseVisualStyleBackColor = False
        'btnPontosEquipeA
        Me.btnPontosEquipeA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPontosEquipeA.BackgroundImage = CType(resources.GetObject("btnPontosEquipeA.BackgroundImage"), System.Drawing.Image)
        Me.btnPontosEquipeA.FlatAppearance.BorderSize = 0
        Me.btnPontosEquipeA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPontosEquipeA.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnPontosEquipeA.ForeColor = System.Drawing.Color.Red
        Me.btnPontosEquipeA.Location = New System.Drawing.Point(250, 2)
        Me.btnPontosEquipeA.Name = "btnPontosEquipeA"
        Me.btnPontosEquipeA.Size = New System.Drawing.Size(70, 40)
        Me.btnPontosEquipeA.TabIndex = 18
        Me.btnPontosEquipeA.Text = "0"
        Me.btnPontosEquipeA.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPontosEquipeA.UseVisualStyleBackColor = True
        'btnEquipeCasa
        Me.btnEquipeCasa.BackgroundImage = My.Resources.Resources.btn_equipe
        Me.btnEquipeCasa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEquipeCasa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEquipeCasa.FlatAppearance.BorderSize = 0
        Me.btnEquipeCasa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEquipeCasa.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnEquipeCasa.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnEquipeCasa.Location = New System.Drawing.Point(0, 0)
        Me.btnEquipeCasa.Name = "btnEquipeCasa"
        Me.btnEquipeCasa.Size = New System.Drawing.Size(240, 44)
        Me.btnEquipeCasa.TabIndex = 6
        Me.btnEquipeCasa.Text = "N/A"
        Me.btnEquipeCasa.UseVisualStyleBackColor = True
        'btnEquipeVisitante
        Me.btnEquipeVisitante.BackgroundImage = My.Resources.Resources.btn_equipe
        Me.btnEquipeVisitante.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEquipeVisitante.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEquipeVisitante.FlatAppearance.BorderSize = 0
        Me.btnEquipeVisitante.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEquipeVisitante.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnEquipeVisitante.ForeColor = System.Drawing.Color.AliceBlue
        Me.btnEquipeVisitante.Location = New System.Drawing.Point(960, 0)
        Me.btnEquipeVisitante.Name = "btnEquipeVisitante"
        Me.btnEquipeVisitante.Size = New System.Drawing.Size(240, 44)
        Me.btnEquipeVisitante.TabIndex = 7
        Me.btnEquipeVisitante.Text = "N/A"
        Me.btnEquipeVisitante.UseVisualStyleBackColor = True
        'pnlCronometro
        Me.pnlCronometro.Controls.Add(Me.btnRetTempo)
        Me.pnlCronometro.Controls.Add(Me.lblTempo)
        Me.pnlCronometro.Controls.Add(Me.btnStart)
        Me.pnlCronometro.Controls.Add(Me.btnAddTempo)
        Me.pnlCronometro.Location = New System.Drawing.Point(485, 2)
        Me.pnlCronometro.Name = "pnlCronometro"
        Me.pnlCronometro.Size = New System.Drawing.Size(230, 42)
        Me.pnlCronometro.TabIndex = 12
        'btnRetTempo
        Me.btnRetTempo.BackColor = System.Drawing.Color.Black
        Me.btnRetTempo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRetTempo.Enabled = False
        Me.btnRetTempo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRetTempo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRetTempo.ForeColor = System.Drawing.SystemColors.Control
        Me.btnRetTempo.Location = New System.Drawing.Point(202, 9)
        Me.btnRetTempo.Name = "btnRetTempo"
        Me.btnRetTempo.Size = New System.Drawing.Size(26, 22)
        Me.btnRetTempo.TabIndex = 17
        Me.btnRetTempo.Text = "-"
        Me.btnRetTempo.UseVisualStyleBackColor = False
        'lblTempo
        Me.lblTempo.AutoSize = True
        Me.lblTempo.BackColor = System.Drawing.Color.Transparent
        Me.lblTempo.Font = New System.Drawing.Font("Verdana", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempo.ForeColor = System.Drawing.Color.Red
        Me.lblTempo.Location = New System.Drawing.Point(54, 2)
        Me.lblTempo.Name = "lblTempo"
        Me.lblTempo.Size = New System.Drawing.Size(111, 35)
        Me.lblTempo.TabIndex = 13
        Me.lblTempo.Text = "00:00"
        'btnStart
        Me.btnStart.BackColor = System.Drawing.Color.Black
        Me.btnStart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStart.Enabled = False
        Me.btnStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStart.ForeColor = System.Drawing.SystemColors.Control
        Me.btnStart.Image = My.Resources.Resources.btn_start
        Me.btnStart.Location = New System.Drawing.Point(2, 2)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(45, 36)
        Me.btnStart.TabIndex = 14
        Me.btnStart.UseVisualStyleBackColor = False
        'btnAddTempo
        Me.btnAddTempo.BackColor = System.Drawing.Color.Black
        Me.btnAddTempo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddTempo.Enabled = False
        Me.btnAddTempo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddTempo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddTempo.ForeColor = System.Drawing.SystemColors.Control
        Me.btnAddTempo.Location = New System.Drawing.Point(170, 9)
        Me.btnAddTempo.Name = "btnAddTempo"
        Me.btnAddTempo.Size = New System.Drawing.Size(26, 22)
        Me.btnAddTempo.TabIndex = 16
        Me.btnAddTempo.Text = "+"
        Me.btnAddTempo.UseVisualStyleBackColor = False
        'dgvTitularCasa
        Me.dgvTitularCasa.AllowUserToAddRows = False
        Me.dgvTitularCasa.AllowUserToDeleteRows = False
        Me.dgvTitularCasa.AllowUserToOrderColumns = True
        Me.dgvTitularCasa.AllowUserToResizeColumns = False
        Me.dgvTitularCasa.AllowUserToResizeRows = False
        Me.dgvTitularCasa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTitularCasa.ColumnHeadersVisible = False
        Me.dgvTitularCasa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvCcodTitularA, Me.dgvCnumTitularA, Me.dgvCTempoTitularA, Me.dgvCAmareloTitularA})
        Me.dgvTitularCasa.Location = New System.Drawing.Point(125, 40)
        Me.dgvTitularCasa.MultiSelect = False
        Me.dgvTitularCasa.Name = "dgvTitularCasa"
        Me.dgvTitularCasa.ReadOnly = True
        Me.dgvTitularCasa.RowHeadersVisible = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.dgvTitularCasa.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvTitularCasa.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvTitularCasa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTitularCasa.Size = New System.Drawing.Size(175, 250)
        Me.dgvTitularCasa.TabIndex = 8
        'dgvCcodTitularA
        Me.dgvCcodTitularA.DataPropertyName = "codAtleta"
        Me.dgvCcodTitularA.HeaderText = "cod"
        Me.dgvCcodTitularA.Name = "dgvCcodTitularA"
        Me.dgvCcodTitularA.ReadOnly = True
        Me.dgvCcodTitularA.Visible = False
        'dgvCnumTitularA
        Me.dgvCnumTitularA.DataPropertyName = "numAtleta"
        Me.dgvCnumTitularA.HeaderText = "Nº"
        Me.dgvCnumTitularA.Name = "dgvCnumTitularA"
        Me.dgvCnumTitularA.ReadOnly = True
        'dgvCTempoTitularA
        Me.dgvCTempoTitularA.DataPropertyName = "Tempo"
        Me.dgvCTempoTitularA.HeaderText = "Tempo"
        Me.dgvCTempoTitularA.Name = "dgvCTempoTitularA"
        Me.dgvCTempoTitularA.ReadOnly = True
        'dgvCAmareloTitularA
        Me.dgvCAmareloTitularA.DataPropertyName = "QtdAmarelo"
        Me.dgvCAmareloTitularA.HeaderText = "Amarelo"
        Me.dgvCAmareloTitularA.Name = "dgvCAmareloTitularA"
        Me.dgvCAmareloTitularA.ReadOnly = True
        Me.dgvCAmareloTitularA.Visible = False
        'dgvReservaCasa
        Me.dgvReservaCasa.AllowUserToAddRows = False
        Me.dgvReservaCasa.AllowUserToDeleteRows = False
        Me.dgvReservaCasa.AllowUserToOrderColumns = True
        Me.dgvReservaCasa.AllowUserToResizeColumns = False
        Me.dgvReservaCasa.AllowUserToResizeRows = False
        Me.dgvReservaCasa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvReservaCasa.ColumnHeadersVisible = False
        Me.dgvReservaCasa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvCcodReservaA, Me.dgvCnumReservaA, Me.dgvCTempoReservaA, Me.dgvCAmareloReservaA})
        Me.dgvReservaCasa.Location = New System.Drawing.Point(0, 40)
        Me.dgvReservaCasa.MultiSelect = False
        Me.dgvReservaCasa.Name = "dgvReservaCasa"
        Me.dgvReservaCasa.ReadOnly = True
        Me.dgvReservaCasa.RowHeadersVisible = False
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.dgvReservaCasa.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.dgvReservaCasa.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvReservaCasa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvReservaCasa.Size = New System.Drawing.Size(115, 250)
        Me.dgvReservaCasa.TabIndex = 9
        'dgvCcodReservaA
        Me.dgvCcodReservaA.DataPropertyName = "codAtleta"
        Me.dgvCcodReservaA.HeaderText = "cod"
        Me.dgvCcodReservaA.Name = "dgvCcodReservaA"
        Me.dgvCcodReservaA.ReadOnly = True
        Me.dgvCcodReservaA.Visible = False
        'dgvCnumReservaA
        Me.dgvCnumReservaA.DataPropertyName = "numAtleta"
        Me.dgvCnumReservaA.HeaderText = "Nº"
        Me.dgvCnumReservaA.Name = "dgvCnumReservaA"
        Me.dgvCnumReservaA.ReadOnly = True
        'dgvCTempoReservaA
        Me.dgvCTempoReservaA.DataPropertyName = "Tempo"
        Me.dgvCTempoReservaA.HeaderText = "Tempo"
        Me.dgvCTempoReservaA.Name = "dgvCTempoReservaA"
        Me.dgvCTempoReservaA.ReadOnly = True
        Me.dgvCTempoReservaA.Visible = False
        'dgvCAmareloReservaA
        Me.dgvCAmareloReservaA.DataPropertyName = "QtdAmarelo"
        Me.dgvCAmareloReservaA.HeaderText = "Amarelo"
        Me.dgvCAmareloReservaA.Name = "dgvCAmareloReservaA"
        Me.dgvCAmareloReservaA.ReadOnly = True
        Me.dgvCAmareloReservaA.Visible = False
        'lblTempoCasa
        Me.lblTempoCasa.AutoSize = True
        Me.lblTempoCasa.BackColor = System.Drawing.Color.Black
        Me.lblTempoCasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempoCasa.ForeColor = System.Drawing.SystemColors.Control
        Me.lblTempoCasa.Location = New System.Drawing.Point(79, 6)
        Me.lblTempoCasa.Name = "lblTempoCasa"
        Me.lblTempoCasa.Size = New System.Drawing.Size(71, 24)
        Me.lblTempoCasa.TabIndex = 10
        Me.lblTempoCasa.Text = "Tempo"
        'dgvComissaoCasa
        Me.dgvComissaoCasa.AllowUserToAddRows = False
        Me.dgvComissaoCasa.AllowUserToDeleteRows = False
        Me.dgvComissaoCasa.AllowUserToOrderColumns = True
        Me.dgvComissaoCasa.AllowUserToResizeColumns = False
        Me.dgvComissaoCasa.AllowUserToResizeRows = False
        Me.dgvComissaoCasa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvComissaoCasa.ColumnHeadersVisible = False
        Me.dgvComissaoCasa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvCcodProfA, Me.dgvCnomProfA, Me.dgvCAmareloProfA})
        Me.dgvComissaoCasa.Location = New System.Drawing.Point(0, 296)
        Me.dgvComissaoCasa.MultiSelect = False
        Me.dgvComissaoCasa.Name = "dgvComissaoCasa"
        Me.dgvComissaoCasa.ReadOnly = True
        Me.dgvComissaoCasa.RowHeadersVisible = False
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.dgvComissaoCasa.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.dgvComissaoCasa.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvComissaoCasa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvComissaoCasa.Size = New System.Drawing.Size(300, 153)
        Me.dgvComissaoCasa.TabIndex = 13
        'dgvCcodProfA
        Me.dgvCcodProfA.DataPropertyName = "codProfissional"
        Me.dgvCcodProfA.HeaderText = "cod"
        Me.dgvCcodProfA.Name = "dgvCcodProfA"
        Me.dgvCcodProfA.ReadOnly = True
        Me.dgvCcodProfA.Visible = False
        'dgvCnomProfA
        Me.dgvCnomProfA.DataPropertyName = "nomProfissional"
        Me.dgvCnomProfA.HeaderText = "Nome"
        Me.dgvCnomProfA.MinimumWidth = 100
        Me.dgvCnomProfA.Name = "dgvCnomProfA"
        Me.dgvCnomProfA.ReadOnly = True
        'dgvCAmareloProfA
        Me.dgvCAmareloProfA.DataPropertyName = "QtdAmarelo"
        Me.dgvCAmareloProfA.HeaderText = "Amarelo"
        Me.dgvCAmareloProfA.Name = "dgvCAmareloProfA"
        Me.dgvCAmareloProfA.ReadOnly = True
        Me.dgvCAmareloProfA.Visible = False
        'lblFaltasCasa
        Me.lblFaltasCasa.AutoSize = True
        Me.lblFaltasCasa.BackColor = System.Drawing.Color.Black
        Me.lblFaltasCasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFaltasCasa.ForeColor = System.Drawing.SystemColors.Control
        Me.lblFaltasCasa.Location = New System.Drawing.Point(33, 481)
        Me.lblFaltasCasa.Name = "lblFaltasCasa"
        Me.lblFaltasCasa.Size = New System.Drawing.Size(59, 24)
        Me.lblFaltasCasa.TabIndex = 14
        Me.lblFaltasCasa.Text = "Faltas"
        'pnlEquipeCasa
        Me.pnlEquipeCasa.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlEquipeCasa.Controls.Add(Me.AlterarCapCasa)
        Me.pnlEquipeCasa.Controls.Add(Me.btnFaltaCasa5)
        Me.pnlEquipeCasa.Controls.Add(Me.btnFaltaCasa4)
        Me.pnlEquipeCasa.Controls.Add(Me.btnFaltaCasa3)
        Me.pnlEquipeCasa.Controls.Add(Me.btnFaltaCasa2)
        Me.pnlEquipeCasa.Controls.Add(Me.btnFaltaCasa1)
        Me.pnlEquipeCasa.Controls.Add(Me.lblFaltasCasa)
        Me.pnlEquipeCasa.Controls.Add(Me.dgvComissaoCasa)
        Me.pnlEquipeCasa.Controls.Add(Me.btnTempoCasa2)
        Me.pnlEquipeCasa.Controls.Add(Me.btnTempoCasa1)
        Me.pnlEquipeCasa.Controls.Add(Me.lblTempoCasa)
        Me.pnlEquipeCasa.Controls.Add(Me.dgvReservaCasa)
        Me.pnlEquipeCasa.Controls.Add(Me.dgvTitularCasa)
        Me.pnlEquipeCasa.Location = New System.Drawing.Point(0, 43)
        Me.pnlEquipeCasa.Name = "pnlEquipeCasa"
        Me.pnlEquipeCasa.Size = New System.Drawing.Size(300, 512)
        Me.pnlEquipeCasa.TabIndex = 7
        'AlterarCapCasa
        Me.AlterarCapCasa.BackgroundImage = CType(resources.GetObject("AlterarCapCasa.BackgroundImage"), System.Drawing.Image)
        Me.AlterarCapCasa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.AlterarCapCasa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AlterarCapCasa.FlatAppearance.BorderSize = 0
        Me.AlterarCapCasa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AlterarCapCasa.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.AlterarCapCasa.ForeColor = System.Drawing.Color.White
        Me.AlterarCapCasa.Location = New System.Drawing.Point(92, 452)
        Me.AlterarCapCasa.Name = "AlterarCapCasa"
        Me.AlterarCapCasa.Size = New System.Drawing.Size(140, 26)
        Me.AlterarCapCasa.TabIndex = 35
        Me.AlterarCapCasa.Text = "Alterar Capitão"
        Me.AlterarCapCasa.UseVisualStyleBackColor = True
        'btnFaltaCasa5
        Me.btnFaltaCasa5.BackColor = System.Drawing.Color.Green
        Me.btnFaltaCasa5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaCasa5.Enabled = False
        Me.btnFaltaCasa5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaCasa5.ForeColor = System.Drawing.Color.White
        Me.btnFaltaCasa5.Location = New System.Drawing.Point(237, 481)
        Me.btnFaltaCasa5.Name = "btnFaltaCasa5"
        Me.btnFaltaCasa5.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaCasa5.TabIndex = 19
        Me.btnFaltaCasa5.UseVisualStyleBackColor = False
        'btnFaltaCasa4
        Me.btnFaltaCasa4.BackColor = System.Drawing.Color.Green
        Me.btnFaltaCasa4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaCasa4.Enabled = False
        Me.btnFaltaCasa4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaCasa4.ForeColor = System.Drawing.Color.White
        Me.btnFaltaCasa4.Location = New System.Drawing.Point(202, 481)
        Me.btnFaltaCasa4.Name = "btnFaltaCasa4"
        Me.btnFaltaCasa4.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaCasa4.TabIndex = 18
        Me.btnFaltaCasa4.UseVisualStyleBackColor = False
        'btnFaltaCasa3
        Me.btnFaltaCasa3.BackColor = System.Drawing.Color.Green
        Me.btnFaltaCasa3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaCasa3.Enabled = False
        Me.btnFaltaCasa3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaCasa3.ForeColor = System.Drawing.Color.White
        Me.btnFaltaCasa3.Location = New System.Drawing.Point(167, 481)
        Me.btnFaltaCasa3.Name = "btnFaltaCasa3"
        Me.btnFaltaCasa3.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaCasa3.TabIndex = 17
        Me.btnFaltaCasa3.UseVisualStyleBackColor = False
        'btnFaltaCasa2
        Me.btnFaltaCasa2.BackColor = System.Drawing.Color.Green
        Me.btnFaltaCasa2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaCasa2.Enabled = False
        Me.btnFaltaCasa2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaCasa2.ForeColor = System.Drawing.Color.White
        Me.btnFaltaCasa2.Location = New System.Drawing.Point(132, 481)
        Me.btnFaltaCasa2.Name = "btnFaltaCasa2"
        Me.btnFaltaCasa2.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaCasa2.TabIndex = 16
        Me.btnFaltaCasa2.UseVisualStyleBackColor = False
        'btnFaltaCasa1
        Me.btnFaltaCasa1.BackColor = System.Drawing.Color.Green
        Me.btnFaltaCasa1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaCasa1.Enabled = False
        Me.btnFaltaCasa1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaCasa1.ForeColor = System.Drawing.Color.White
        Me.btnFaltaCasa1.Location = New System.Drawing.Point(97, 481)
        Me.btnFaltaCasa1.Name = "btnFaltaCasa1"
        Me.btnFaltaCasa1.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaCasa1.TabIndex = 15
        Me.btnFaltaCasa1.UseVisualStyleBackColor = False
        'btnTempoCasa2
        Me.btnTempoCasa2.BackColor = System.Drawing.Color.Green
        Me.btnTempoCasa2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTempoCasa2.Enabled = False
        Me.btnTempoCasa2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTempoCasa2.ForeColor = System.Drawing.Color.White
        Me.btnTempoCasa2.Location = New System.Drawing.Point(190, 6)
        Me.btnTempoCasa2.Name = "btnTempoCasa2"
        Me.btnTempoCasa2.Size = New System.Drawing.Size(30, 24)
        Me.btnTempoCasa2.TabIndex = 12
        Me.btnTempoCasa2.UseVisualStyleBackColor = False
        'btnTempoCasa1
        Me.btnTempoCasa1.BackColor = System.Drawing.Color.Green
        Me.btnTempoCasa1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTempoCasa1.Enabled = False
        Me.btnTempoCasa1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTempoCasa1.ForeColor = System.Drawing.Color.White
        Me.btnTempoCasa1.Location = New System.Drawing.Point(155, 6)
        Me.btnTempoCasa1.Name = "btnTempoCasa1"
        Me.btnTempoCasa1.Size = New System.Drawing.Size(30, 24)
        Me.btnTempoCasa1.TabIndex = 11
        Me.btnTempoCasa1.UseVisualStyleBackColor = False
        'frmInputFutsal
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1200, 561)
        Me.Controls.Add(Me.pnlCabecario)
        Me.Controls.Add(Me.dgvAcoes)
        Me.Controls.Add(Me.pnlBotoesFinais)
        Me.Controls.Add(Me.pnlBotoesInserir)
        Me.Controls.Add(Me.pnlEquipeVisitante)
        Me.Controls.Add(Me.pnlEquipeCasa)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInputFutsal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Input"
        Me.pnlEquipeVisitante.ResumeLayout(False)
        Me.pnlEquipeVisitante.PerformLayout()
        CType(Me.dgvComissaoVisitante, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvReservaVisitante, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTitularVisitante, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBotoesFinais.ResumeLayout(False)
        Me.pnlBotoesFinais.PerformLayout()
        Me.pnlBotoesInserir.ResumeLayout(False)
        Me.pnlBotoesInserir.PerformLayout()
        CType(Me.dgvAcoes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCabecario.ResumeLayout(False)
        Me.pnlCronometro.ResumeLayout(False)
        Me.pnlCronometro.PerformLayout()
        CType(Me.dgvTitularCasa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvReservaCasa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvComissaoCasa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEquipeCasa.ResumeLayout(False)
        Me.pnlEquipeCasa.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
