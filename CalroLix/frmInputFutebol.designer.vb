Partial Class frmInputFutebol
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInputFutebol))
        Me.pnlBotoesFinais = New System.Windows.Forms.Panel()
        Me.txtClick = New System.Windows.Forms.TextBox()
        Me.pnlBotoesInserir = New System.Windows.Forms.Panel()
        Me.btnGolContra = New System.Windows.Forms.Button()
        Me.btnLimparGrids = New System.Windows.Forms.Button()
        Me.pnlCabecario = New System.Windows.Forms.Panel()
        Me.btnPontosEquipeB = New System.Windows.Forms.Button()
        Me.btnPontosEquipeA = New System.Windows.Forms.Button()
        Me.dgvTitularCasa = New System.Windows.Forms.DataGridView()
        Me.dgvCcodTitularA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCnumTitularA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nometitular = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvReservaCasa = New System.Windows.Forms.DataGridView()
        Me.dgvCcodReservaA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCnumReservaA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomeCasa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvComissaoCasa = New System.Windows.Forms.DataGridView()
        Me.dgvCcodProfA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.funcaocasa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCnomProfA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlEquipeCasa = New System.Windows.Forms.Panel()
        Me.lblSubsCasa = New System.Windows.Forms.Label()
        Me.pnlEquipeVisitante = New System.Windows.Forms.Panel()
        Me.lblSubsVisitante = New System.Windows.Forms.Label()
        Me.dgvComissaoVisitante = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvTitularVisitante = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvReservaVisitante = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvAcoes = New System.Windows.Forms.DataGridView()
        Me.dgvCCodAJ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCnumTipoAcao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnDeletarAcao = New System.Windows.Forms.DataGridViewImageColumn()
        Me.dgvCEtapa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCTempo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCFundamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCNumCamisa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.num_etapa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnEquipeCasa = New CalroLix.btnPadrao(Me.components)
        Me.btnEquipeVisitante = New CalroLix.btnPadrao(Me.components)
        Me.btnRelatorioAssistente = New CalroLix.btnPadrao(Me.components)
        Me.btnDisputaPenalti = New CalroLix.btnPadrao(Me.components)
        Me.btnFinalizarJogo = New CalroLix.btnPadrao(Me.components)
        Me.btnSumula = New CalroLix.btnPadrao(Me.components)
        Me.btnObservacao = New CalroLix.btnPadrao(Me.components)
        Me.btnCartaoAmarelo = New CalroLix.btnPadrao(Me.components)
        Me.btnCartaoVermelho = New CalroLix.btnPadrao(Me.components)
        Me.btnGol = New CalroLix.btnPadrao(Me.components)
        Me.pnlBotoesFinais.SuspendLayout()
        Me.pnlBotoesInserir.SuspendLayout()
        Me.pnlCabecario.SuspendLayout()
        CType(Me.dgvTitularCasa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvReservaCasa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvComissaoCasa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEquipeCasa.SuspendLayout()
        Me.pnlEquipeVisitante.SuspendLayout()
        CType(Me.dgvComissaoVisitante, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTitularVisitante, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvReservaVisitante, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAcoes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBotoesFinais
        '
        Me.pnlBotoesFinais.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlBotoesFinais.Controls.Add(Me.btnRelatorioAssistente)
        Me.pnlBotoesFinais.Controls.Add(Me.btnDisputaPenalti)
        Me.pnlBotoesFinais.Controls.Add(Me.btnFinalizarJogo)
        Me.pnlBotoesFinais.Controls.Add(Me.btnSumula)
        Me.pnlBotoesFinais.Controls.Add(Me.btnObservacao)
        Me.pnlBotoesFinais.Controls.Add(Me.txtClick)
        Me.pnlBotoesFinais.Location = New System.Drawing.Point(390, 395)
        Me.pnlBotoesFinais.Name = "pnlBotoesFinais"
        Me.pnlBotoesFinais.Size = New System.Drawing.Size(417, 80)
        Me.pnlBotoesFinais.TabIndex = 14
        '
        'txtClick
        '
        Me.txtClick.Location = New System.Drawing.Point(214, 41)
        Me.txtClick.Name = "txtClick"
        Me.txtClick.Size = New System.Drawing.Size(10, 20)
        Me.txtClick.TabIndex = 34
        '
        'pnlBotoesInserir
        '
        Me.pnlBotoesInserir.BackColor = System.Drawing.Color.LightGray
        Me.pnlBotoesInserir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlBotoesInserir.Controls.Add(Me.btnGolContra)
        Me.pnlBotoesInserir.Controls.Add(Me.btnLimparGrids)
        Me.pnlBotoesInserir.Controls.Add(Me.btnCartaoAmarelo)
        Me.pnlBotoesInserir.Controls.Add(Me.btnCartaoVermelho)
        Me.pnlBotoesInserir.Controls.Add(Me.btnGol)
        Me.pnlBotoesInserir.Location = New System.Drawing.Point(390, 48)
        Me.pnlBotoesInserir.Name = "pnlBotoesInserir"
        Me.pnlBotoesInserir.Size = New System.Drawing.Size(417, 151)
        Me.pnlBotoesInserir.TabIndex = 12
        '
        'btnGolContra
        '
        Me.btnGolContra.Location = New System.Drawing.Point(13, 11)
        Me.btnGolContra.Name = "btnGolContra"
        Me.btnGolContra.Size = New System.Drawing.Size(119, 86)
        Me.btnGolContra.TabIndex = 25
        Me.btnGolContra.Text = "Gol Contra"
        Me.btnGolContra.UseVisualStyleBackColor = True
        '
        'btnLimparGrids
        '
        Me.btnLimparGrids.Location = New System.Drawing.Point(13, 103)
        Me.btnLimparGrids.Name = "btnLimparGrids"
        Me.btnLimparGrids.Size = New System.Drawing.Size(119, 40)
        Me.btnLimparGrids.TabIndex = 24
        Me.btnLimparGrids.Text = "Limpar Grids"
        Me.btnLimparGrids.UseVisualStyleBackColor = True
        '
        'pnlCabecario
        '
        Me.pnlCabecario.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.pnlCabecario.BackgroundImage = My.Resources.Resources.fundo_barra_abas
        Me.pnlCabecario.Controls.Add(Me.btnPontosEquipeB)
        Me.pnlCabecario.Controls.Add(Me.btnPontosEquipeA)
        Me.pnlCabecario.Controls.Add(Me.btnEquipeCasa)
        Me.pnlCabecario.Controls.Add(Me.btnEquipeVisitante)
        Me.pnlCabecario.Location = New System.Drawing.Point(0, 0)
        Me.pnlCabecario.Name = "pnlCabecario"
        Me.pnlCabecario.Size = New System.Drawing.Size(1200, 44)
        Me.pnlCabecario.TabIndex = 19
        '
        'btnPontosEquipeB
        '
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
        '
        'btnPontosEquipeA
        '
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
        '
        'dgvTitularCasa
        '
        Me.dgvTitularCasa.AllowUserToAddRows = False
        Me.dgvTitularCasa.AllowUserToDeleteRows = False
        Me.dgvTitularCasa.AllowUserToOrderColumns = True
        Me.dgvTitularCasa.AllowUserToResizeColumns = False
        Me.dgvTitularCasa.AllowUserToResizeRows = False
        Me.dgvTitularCasa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTitularCasa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvCcodTitularA, Me.dgvCnumTitularA, Me.nometitular})
        Me.dgvTitularCasa.Location = New System.Drawing.Point(197, 3)
        Me.dgvTitularCasa.MultiSelect = False
        Me.dgvTitularCasa.Name = "dgvTitularCasa"
        Me.dgvTitularCasa.ReadOnly = True
        Me.dgvTitularCasa.RowHeadersVisible = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.dgvTitularCasa.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvTitularCasa.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvTitularCasa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTitularCasa.Size = New System.Drawing.Size(182, 260)
        Me.dgvTitularCasa.TabIndex = 8
        '
        'dgvCcodTitularA
        '
        Me.dgvCcodTitularA.DataPropertyName = "codAtleta"
        Me.dgvCcodTitularA.HeaderText = "cod"
        Me.dgvCcodTitularA.Name = "dgvCcodTitularA"
        Me.dgvCcodTitularA.ReadOnly = True
        Me.dgvCcodTitularA.Visible = False
        '
        'dgvCnumTitularA
        '
        Me.dgvCnumTitularA.DataPropertyName = "numAtleta"
        Me.dgvCnumTitularA.HeaderText = "Nº"
        Me.dgvCnumTitularA.Name = "dgvCnumTitularA"
        Me.dgvCnumTitularA.ReadOnly = True
        Me.dgvCnumTitularA.Width = 30
        '
        'nometitular
        '
        Me.nometitular.DataPropertyName = "nomAtleta"
        Me.nometitular.HeaderText = "Titular"
        Me.nometitular.Name = "nometitular"
        Me.nometitular.ReadOnly = True
        Me.nometitular.Width = 150
        '
        'dgvReservaCasa
        '
        Me.dgvReservaCasa.AllowUserToAddRows = False
        Me.dgvReservaCasa.AllowUserToDeleteRows = False
        Me.dgvReservaCasa.AllowUserToOrderColumns = True
        Me.dgvReservaCasa.AllowUserToResizeColumns = False
        Me.dgvReservaCasa.AllowUserToResizeRows = False
        Me.dgvReservaCasa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvReservaCasa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvCcodReservaA, Me.dgvCnumReservaA, Me.nomeCasa})
        Me.dgvReservaCasa.Location = New System.Drawing.Point(5, 3)
        Me.dgvReservaCasa.MultiSelect = False
        Me.dgvReservaCasa.Name = "dgvReservaCasa"
        Me.dgvReservaCasa.ReadOnly = True
        Me.dgvReservaCasa.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.dgvReservaCasa.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvReservaCasa.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvReservaCasa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvReservaCasa.Size = New System.Drawing.Size(182, 282)
        Me.dgvReservaCasa.TabIndex = 9
        '
        'dgvCcodReservaA
        '
        Me.dgvCcodReservaA.DataPropertyName = "codAtleta"
        Me.dgvCcodReservaA.HeaderText = "cod"
        Me.dgvCcodReservaA.Name = "dgvCcodReservaA"
        Me.dgvCcodReservaA.ReadOnly = True
        Me.dgvCcodReservaA.Visible = False
        '
        'dgvCnumReservaA
        '
        Me.dgvCnumReservaA.DataPropertyName = "numAtleta"
        Me.dgvCnumReservaA.HeaderText = "Nº"
        Me.dgvCnumReservaA.Name = "dgvCnumReservaA"
        Me.dgvCnumReservaA.ReadOnly = True
        Me.dgvCnumReservaA.Width = 30
        '
        'nomeCasa
        '
        Me.nomeCasa.DataPropertyName = "nomAtleta"
        Me.nomeCasa.HeaderText = "Reserva"
        Me.nomeCasa.Name = "nomeCasa"
        Me.nomeCasa.ReadOnly = True
        Me.nomeCasa.Width = 150
        '
        'dgvComissaoCasa
        '
        Me.dgvComissaoCasa.AllowUserToAddRows = False
        Me.dgvComissaoCasa.AllowUserToDeleteRows = False
        Me.dgvComissaoCasa.AllowUserToOrderColumns = True
        Me.dgvComissaoCasa.AllowUserToResizeColumns = False
        Me.dgvComissaoCasa.AllowUserToResizeRows = False
        Me.dgvComissaoCasa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvComissaoCasa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvCcodProfA, Me.funcaocasa, Me.dgvCnomProfA})
        Me.dgvComissaoCasa.Location = New System.Drawing.Point(5, 293)
        Me.dgvComissaoCasa.MultiSelect = False
        Me.dgvComissaoCasa.Name = "dgvComissaoCasa"
        Me.dgvComissaoCasa.ReadOnly = True
        Me.dgvComissaoCasa.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.dgvComissaoCasa.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvComissaoCasa.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvComissaoCasa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvComissaoCasa.Size = New System.Drawing.Size(374, 135)
        Me.dgvComissaoCasa.TabIndex = 13
        '
        'dgvCcodProfA
        '
        Me.dgvCcodProfA.DataPropertyName = "codProfissional"
        Me.dgvCcodProfA.HeaderText = "cod"
        Me.dgvCcodProfA.Name = "dgvCcodProfA"
        Me.dgvCcodProfA.ReadOnly = True
        Me.dgvCcodProfA.Visible = False
        '
        'funcaocasa
        '
        Me.funcaocasa.DataPropertyName = "nomFuncao"
        Me.funcaocasa.HeaderText = "Função"
        Me.funcaocasa.Name = "funcaocasa"
        Me.funcaocasa.ReadOnly = True
        Me.funcaocasa.Width = 140
        '
        'dgvCnomProfA
        '
        Me.dgvCnomProfA.DataPropertyName = "nomProfissional"
        Me.dgvCnomProfA.HeaderText = "Nome"
        Me.dgvCnomProfA.MinimumWidth = 100
        Me.dgvCnomProfA.Name = "dgvCnomProfA"
        Me.dgvCnomProfA.ReadOnly = True
        Me.dgvCnomProfA.Width = 250
        '
        'pnlEquipeCasa
        '
        Me.pnlEquipeCasa.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlEquipeCasa.Controls.Add(Me.lblSubsCasa)
        Me.pnlEquipeCasa.Controls.Add(Me.dgvComissaoCasa)
        Me.pnlEquipeCasa.Controls.Add(Me.dgvReservaCasa)
        Me.pnlEquipeCasa.Controls.Add(Me.dgvTitularCasa)
        Me.pnlEquipeCasa.Location = New System.Drawing.Point(0, 43)
        Me.pnlEquipeCasa.Name = "pnlEquipeCasa"
        Me.pnlEquipeCasa.Size = New System.Drawing.Size(384, 432)
        Me.pnlEquipeCasa.TabIndex = 7
        '
        'lblSubsCasa
        '
        Me.lblSubsCasa.AutoSize = True
        Me.lblSubsCasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubsCasa.ForeColor = System.Drawing.Color.White
        Me.lblSubsCasa.Location = New System.Drawing.Point(194, 272)
        Me.lblSubsCasa.Name = "lblSubsCasa"
        Me.lblSubsCasa.Size = New System.Drawing.Size(98, 13)
        Me.lblSubsCasa.TabIndex = 14
        Me.lblSubsCasa.Text = "Substituições: 0"
        '
        'pnlEquipeVisitante
        '
        Me.pnlEquipeVisitante.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlEquipeVisitante.Controls.Add(Me.lblSubsVisitante)
        Me.pnlEquipeVisitante.Controls.Add(Me.dgvComissaoVisitante)
        Me.pnlEquipeVisitante.Controls.Add(Me.dgvTitularVisitante)
        Me.pnlEquipeVisitante.Controls.Add(Me.dgvReservaVisitante)
        Me.pnlEquipeVisitante.Location = New System.Drawing.Point(813, 43)
        Me.pnlEquipeVisitante.Name = "pnlEquipeVisitante"
        Me.pnlEquipeVisitante.Size = New System.Drawing.Size(384, 432)
        Me.pnlEquipeVisitante.TabIndex = 20
        '
        'lblSubsVisitante
        '
        Me.lblSubsVisitante.AutoSize = True
        Me.lblSubsVisitante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubsVisitante.ForeColor = System.Drawing.Color.White
        Me.lblSubsVisitante.Location = New System.Drawing.Point(2, 272)
        Me.lblSubsVisitante.Name = "lblSubsVisitante"
        Me.lblSubsVisitante.Size = New System.Drawing.Size(98, 13)
        Me.lblSubsVisitante.TabIndex = 15
        Me.lblSubsVisitante.Text = "Substituições: 0"
        '
        'dgvComissaoVisitante
        '
        Me.dgvComissaoVisitante.AllowUserToAddRows = False
        Me.dgvComissaoVisitante.AllowUserToDeleteRows = False
        Me.dgvComissaoVisitante.AllowUserToOrderColumns = True
        Me.dgvComissaoVisitante.AllowUserToResizeColumns = False
        Me.dgvComissaoVisitante.AllowUserToResizeRows = False
        Me.dgvComissaoVisitante.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvComissaoVisitante.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        Me.dgvComissaoVisitante.Location = New System.Drawing.Point(5, 293)
        Me.dgvComissaoVisitante.MultiSelect = False
        Me.dgvComissaoVisitante.Name = "dgvComissaoVisitante"
        Me.dgvComissaoVisitante.ReadOnly = True
        Me.dgvComissaoVisitante.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.dgvComissaoVisitante.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvComissaoVisitante.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvComissaoVisitante.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvComissaoVisitante.Size = New System.Drawing.Size(374, 135)
        Me.dgvComissaoVisitante.TabIndex = 13
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "codProfissional"
        Me.DataGridViewTextBoxColumn1.HeaderText = "cod"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "nomFuncao"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Função"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 140
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "nomProfissional"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Nome"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 250
        '
        'dgvTitularVisitante
        '
        Me.dgvTitularVisitante.AllowUserToAddRows = False
        Me.dgvTitularVisitante.AllowUserToDeleteRows = False
        Me.dgvTitularVisitante.AllowUserToOrderColumns = True
        Me.dgvTitularVisitante.AllowUserToResizeColumns = False
        Me.dgvTitularVisitante.AllowUserToResizeRows = False
        Me.dgvTitularVisitante.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTitularVisitante.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        Me.dgvTitularVisitante.Location = New System.Drawing.Point(5, 3)
        Me.dgvTitularVisitante.MultiSelect = False
        Me.dgvTitularVisitante.Name = "dgvTitularVisitante"
        Me.dgvTitularVisitante.ReadOnly = True
        Me.dgvTitularVisitante.RowHeadersVisible = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.dgvTitularVisitante.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvTitularVisitante.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvTitularVisitante.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTitularVisitante.Size = New System.Drawing.Size(182, 260)
        Me.dgvTitularVisitante.TabIndex = 9
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "codAtleta"
        Me.DataGridViewTextBoxColumn4.HeaderText = "cod"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "numAtleta"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Nº"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 30
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "nomAtleta"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Titular"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 150
        '
        'dgvReservaVisitante
        '
        Me.dgvReservaVisitante.AllowUserToAddRows = False
        Me.dgvReservaVisitante.AllowUserToDeleteRows = False
        Me.dgvReservaVisitante.AllowUserToOrderColumns = True
        Me.dgvReservaVisitante.AllowUserToResizeColumns = False
        Me.dgvReservaVisitante.AllowUserToResizeRows = False
        Me.dgvReservaVisitante.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvReservaVisitante.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9})
        Me.dgvReservaVisitante.Location = New System.Drawing.Point(197, 3)
        Me.dgvReservaVisitante.MultiSelect = False
        Me.dgvReservaVisitante.Name = "dgvReservaVisitante"
        Me.dgvReservaVisitante.ReadOnly = True
        Me.dgvReservaVisitante.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.dgvReservaVisitante.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvReservaVisitante.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvReservaVisitante.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvReservaVisitante.Size = New System.Drawing.Size(182, 282)
        Me.dgvReservaVisitante.TabIndex = 8
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "codAtleta"
        Me.DataGridViewTextBoxColumn7.HeaderText = "cod"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "numAtleta"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Nº"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 30
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "nomAtleta"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Reserva"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 150
        '
        'dgvAcoes
        '
        Me.dgvAcoes.AllowUserToAddRows = False
        Me.dgvAcoes.AllowUserToDeleteRows = False
        Me.dgvAcoes.AllowUserToResizeRows = False
        Me.dgvAcoes.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvAcoes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAcoes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvCCodAJ, Me.dgvCnumTipoAcao, Me.btnDeletarAcao, Me.dgvCEtapa, Me.dgvCTempo, Me.dgvCFundamento, Me.dgvCNumCamisa, Me.dgvCTime, Me.num_etapa})
        Me.dgvAcoes.Location = New System.Drawing.Point(390, 205)
        Me.dgvAcoes.MultiSelect = False
        Me.dgvAcoes.Name = "dgvAcoes"
        Me.dgvAcoes.ReadOnly = True
        Me.dgvAcoes.RowHeadersVisible = False
        Me.dgvAcoes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAcoes.Size = New System.Drawing.Size(417, 184)
        Me.dgvAcoes.TabIndex = 21
        '
        'dgvCCodAJ
        '
        Me.dgvCCodAJ.DataPropertyName = "cod_acao"
        Me.dgvCCodAJ.HeaderText = "cod_acao"
        Me.dgvCCodAJ.Name = "dgvCCodAJ"
        Me.dgvCCodAJ.ReadOnly = True
        Me.dgvCCodAJ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvCCodAJ.Visible = False
        '
        'dgvCnumTipoAcao
        '
        Me.dgvCnumTipoAcao.DataPropertyName = "Num_Tipo_Acao"
        Me.dgvCnumTipoAcao.HeaderText = "num_tipo_acao"
        Me.dgvCnumTipoAcao.Name = "dgvCnumTipoAcao"
        Me.dgvCnumTipoAcao.ReadOnly = True
        Me.dgvCnumTipoAcao.Visible = False
        '
        'btnDeletarAcao
        '
        Me.btnDeletarAcao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.btnDeletarAcao.HeaderText = "Del"
        Me.btnDeletarAcao.Image = My.Resources.Resources.botao_excluir
        Me.btnDeletarAcao.Name = "btnDeletarAcao"
        Me.btnDeletarAcao.ReadOnly = True
        Me.btnDeletarAcao.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.btnDeletarAcao.Width = 29
        '
        'dgvCEtapa
        '
        Me.dgvCEtapa.DataPropertyName = "nom_etapa"
        Me.dgvCEtapa.HeaderText = "Etapa"
        Me.dgvCEtapa.Name = "dgvCEtapa"
        Me.dgvCEtapa.ReadOnly = True
        '
        'dgvCTempo
        '
        Me.dgvCTempo.DataPropertyName = "tempo"
        Me.dgvCTempo.HeaderText = "Tempo"
        Me.dgvCTempo.Name = "dgvCTempo"
        Me.dgvCTempo.ReadOnly = True
        Me.dgvCTempo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dgvCFundamento
        '
        Me.dgvCFundamento.DataPropertyName = "Nom_Fundamento"
        Me.dgvCFundamento.HeaderText = "Ação"
        Me.dgvCFundamento.Name = "dgvCFundamento"
        Me.dgvCFundamento.ReadOnly = True
        Me.dgvCFundamento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dgvCNumCamisa
        '
        Me.dgvCNumCamisa.DataPropertyName = "Num_Camisa"
        Me.dgvCNumCamisa.HeaderText = "Camisa"
        Me.dgvCNumCamisa.Name = "dgvCNumCamisa"
        Me.dgvCNumCamisa.ReadOnly = True
        Me.dgvCNumCamisa.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dgvCTime
        '
        Me.dgvCTime.DataPropertyName = "Nom_Time"
        Me.dgvCTime.HeaderText = "Equipe"
        Me.dgvCTime.Name = "dgvCTime"
        Me.dgvCTime.ReadOnly = True
        Me.dgvCTime.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'num_etapa
        '
        Me.num_etapa.DataPropertyName = "num_etapa"
        Me.num_etapa.HeaderText = " "
        Me.num_etapa.Name = "num_etapa"
        Me.num_etapa.ReadOnly = True
        Me.num_etapa.Visible = False
        '
        'btnEquipeCasa
        '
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
        '
        'btnEquipeVisitante
        '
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
        '
        'btnRelatorioAssistente
        '
        Me.btnRelatorioAssistente.BackgroundImage = CType(resources.GetObject("btnRelatorioAssistente.BackgroundImage"), System.Drawing.Image)
        Me.btnRelatorioAssistente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRelatorioAssistente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRelatorioAssistente.FlatAppearance.BorderSize = 0
        Me.btnRelatorioAssistente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRelatorioAssistente.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.btnRelatorioAssistente.ForeColor = System.Drawing.Color.White
        Me.btnRelatorioAssistente.Location = New System.Drawing.Point(282, 7)
        Me.btnRelatorioAssistente.Name = "btnRelatorioAssistente"
        Me.btnRelatorioAssistente.Size = New System.Drawing.Size(130, 30)
        Me.btnRelatorioAssistente.TabIndex = 37
        Me.btnRelatorioAssistente.Text = "Obs. do Assistente"
        Me.btnRelatorioAssistente.UseVisualStyleBackColor = True
        '
        'btnDisputaPenalti
        '
        Me.btnDisputaPenalti.BackgroundImage = CType(resources.GetObject("btnDisputaPenalti.BackgroundImage"), System.Drawing.Image)
        Me.btnDisputaPenalti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDisputaPenalti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDisputaPenalti.FlatAppearance.BorderSize = 0
        Me.btnDisputaPenalti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDisputaPenalti.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.btnDisputaPenalti.ForeColor = System.Drawing.Color.White
        Me.btnDisputaPenalti.Location = New System.Drawing.Point(7, 41)
        Me.btnDisputaPenalti.Name = "btnDisputaPenalti"
        Me.btnDisputaPenalti.Size = New System.Drawing.Size(130, 30)
        Me.btnDisputaPenalti.TabIndex = 36
        Me.btnDisputaPenalti.Text = "Disputa de Pênaltis"
        Me.btnDisputaPenalti.UseVisualStyleBackColor = True
        '
        'btnFinalizarJogo
        '
        Me.btnFinalizarJogo.BackgroundImage = CType(resources.GetObject("btnFinalizarJogo.BackgroundImage"), System.Drawing.Image)
        Me.btnFinalizarJogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFinalizarJogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinalizarJogo.FlatAppearance.BorderSize = 0
        Me.btnFinalizarJogo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinalizarJogo.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.btnFinalizarJogo.ForeColor = System.Drawing.Color.White
        Me.btnFinalizarJogo.Location = New System.Drawing.Point(146, 41)
        Me.btnFinalizarJogo.Name = "btnFinalizarJogo"
        Me.btnFinalizarJogo.Size = New System.Drawing.Size(130, 30)
        Me.btnFinalizarJogo.TabIndex = 35
        Me.btnFinalizarJogo.Text = "Definir Fim de Jogo"
        Me.btnFinalizarJogo.UseVisualStyleBackColor = True
        '
        'btnSumula
        '
        Me.btnSumula.BackgroundImage = CType(resources.GetObject("btnSumula.BackgroundImage"), System.Drawing.Image)
        Me.btnSumula.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSumula.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSumula.FlatAppearance.BorderSize = 0
        Me.btnSumula.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSumula.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.btnSumula.ForeColor = System.Drawing.Color.White
        Me.btnSumula.Location = New System.Drawing.Point(7, 7)
        Me.btnSumula.Name = "btnSumula"
        Me.btnSumula.Size = New System.Drawing.Size(130, 30)
        Me.btnSumula.TabIndex = 30
        Me.btnSumula.Text = "Súmula"
        Me.btnSumula.UseVisualStyleBackColor = True
        '
        'btnObservacao
        '
        Me.btnObservacao.BackgroundImage = CType(resources.GetObject("btnObservacao.BackgroundImage"), System.Drawing.Image)
        Me.btnObservacao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnObservacao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnObservacao.FlatAppearance.BorderSize = 0
        Me.btnObservacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnObservacao.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.btnObservacao.ForeColor = System.Drawing.Color.White
        Me.btnObservacao.Location = New System.Drawing.Point(146, 7)
        Me.btnObservacao.Name = "btnObservacao"
        Me.btnObservacao.Size = New System.Drawing.Size(130, 30)
        Me.btnObservacao.TabIndex = 28
        Me.btnObservacao.Text = "Observações"
        Me.btnObservacao.UseVisualStyleBackColor = True
        '
        'btnCartaoAmarelo
        '
        Me.btnCartaoAmarelo.BackColor = System.Drawing.Color.Gold
        Me.btnCartaoAmarelo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCartaoAmarelo.FlatAppearance.BorderSize = 0
        Me.btnCartaoAmarelo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCartaoAmarelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCartaoAmarelo.ForeColor = System.Drawing.Color.Black
        Me.btnCartaoAmarelo.Location = New System.Drawing.Point(138, 103)
        Me.btnCartaoAmarelo.Name = "btnCartaoAmarelo"
        Me.btnCartaoAmarelo.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.btnCartaoAmarelo.Size = New System.Drawing.Size(266, 40)
        Me.btnCartaoAmarelo.TabIndex = 20
        Me.btnCartaoAmarelo.Text = "CARTÃO AMARELO"
        Me.btnCartaoAmarelo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCartaoAmarelo.UseVisualStyleBackColor = False
        '
        'btnCartaoVermelho
        '
        Me.btnCartaoVermelho.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCartaoVermelho.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCartaoVermelho.FlatAppearance.BorderSize = 0
        Me.btnCartaoVermelho.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCartaoVermelho.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCartaoVermelho.ForeColor = System.Drawing.Color.Black
        Me.btnCartaoVermelho.Location = New System.Drawing.Point(138, 57)
        Me.btnCartaoVermelho.Name = "btnCartaoVermelho"
        Me.btnCartaoVermelho.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.btnCartaoVermelho.Size = New System.Drawing.Size(266, 40)
        Me.btnCartaoVermelho.TabIndex = 16
        Me.btnCartaoVermelho.Text = "CARTÃO VERMELHO"
        Me.btnCartaoVermelho.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCartaoVermelho.UseVisualStyleBackColor = False
        '
        'btnGol
        '
        Me.btnGol.BackColor = System.Drawing.Color.Green
        Me.btnGol.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGol.FlatAppearance.BorderSize = 0
        Me.btnGol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGol.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGol.ForeColor = System.Drawing.Color.Black
        Me.btnGol.Location = New System.Drawing.Point(138, 11)
        Me.btnGol.Name = "btnGol"
        Me.btnGol.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.btnGol.Size = New System.Drawing.Size(266, 40)
        Me.btnGol.TabIndex = 15
        Me.btnGol.Text = "GOL"
        Me.btnGol.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGol.UseVisualStyleBackColor = False
        '
        'frmInputFutebol
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1200, 484)
        Me.Controls.Add(Me.dgvAcoes)
        Me.Controls.Add(Me.pnlEquipeVisitante)
        Me.Controls.Add(Me.pnlCabecario)
        Me.Controls.Add(Me.pnlBotoesFinais)
        Me.Controls.Add(Me.pnlBotoesInserir)
        Me.Controls.Add(Me.pnlEquipeCasa)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInputFutebol"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Input"
        Me.pnlBotoesFinais.ResumeLayout(False)
        Me.pnlBotoesFinais.PerformLayout()
        Me.pnlBotoesInserir.ResumeLayout(False)
        Me.pnlCabecario.ResumeLayout(False)
        CType(Me.dgvTitularCasa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvReservaCasa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvComissaoCasa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEquipeCasa.ResumeLayout(False)
        Me.pnlEquipeCasa.PerformLayout()
        Me.pnlEquipeVisitante.ResumeLayout(False)
        Me.pnlEquipeVisitante.PerformLayout()
        CType(Me.dgvComissaoVisitante, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTitularVisitante, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvReservaVisitante, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAcoes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
