Partial Class frmInputFutebol7
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInputFutebol7))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlBotoesFinais = New System.Windows.Forms.Panel()
        Me.btnDisputaPenalti = New CalroLix.btnPadrao(Me.components)
        Me.btnFinalizarJogo = New CalroLix.btnPadrao(Me.components)
        Me.btnSumula = New CalroLix.btnPadrao(Me.components)
        Me.btnObservacao = New CalroLix.btnPadrao(Me.components)
        Me.btnViualizarFaltas = New CalroLix.btnPadrao(Me.components)
        Me.txtClick = New System.Windows.Forms.TextBox()
        Me.pnlBotoesInserir = New System.Windows.Forms.Panel()
        Me.btnFaltaIndividual = New System.Windows.Forms.Button()
        Me.btnGolContra = New System.Windows.Forms.Button()
        Me.btnLimparGrids = New System.Windows.Forms.Button()
        Me.btnCartaoAmarelo = New CalroLix.btnPadrao(Me.components)
        Me.btnCartaoVermelho = New CalroLix.btnPadrao(Me.components)
        Me.btnGol = New CalroLix.btnPadrao(Me.components)
        Me.pnlCabecario = New System.Windows.Forms.Panel()
        Me.btnPontosEquipeB = New System.Windows.Forms.Button()
        Me.btnPontosEquipeA = New System.Windows.Forms.Button()
        Me.btnEquipeCasa = New CalroLix.btnPadrao(Me.components)
        Me.btnEquipeVisitante = New CalroLix.btnPadrao(Me.components)
        Me.dgvTitularCasa = New System.Windows.Forms.DataGridView()
        Me.dgvCcodTitularA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCnumTitularA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nometitular = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvComissaoCasa = New System.Windows.Forms.DataGridView()
        Me.dgvCcodProfA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.funcaocasa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCnomProfA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlEquipeCasa = New System.Windows.Forms.Panel()
        Me.lbl1TmpCasa = New System.Windows.Forms.Label()
        Me.btnFaltaCasa1TC1 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaCasa1TC2 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaCasa1TC3 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaCasa1TC4 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaCasa1TC5 = New CalroLix.btnPadrao(Me.components)
        Me.lbl2TmpCasa = New System.Windows.Forms.Label()
        Me.btnFaltaColetivaA = New CalroLix.btnPadrao(Me.components)
        Me.btnTempoA = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaCasa2TC1 = New CalroLix.btnPadrao(Me.components)
        Me.btnTempoCasa2 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaCasa2TC2 = New CalroLix.btnPadrao(Me.components)
        Me.btnTempoCasa1 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaCasa2TC3 = New CalroLix.btnPadrao(Me.components)
        Me.lblTempoCasa = New System.Windows.Forms.Label()
        Me.btnFaltaCasa2TC4 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaCasa2TC5 = New CalroLix.btnPadrao(Me.components)
        Me.lblFaltasCasa = New System.Windows.Forms.Label()
        Me.pnlEquipeVisitante = New System.Windows.Forms.Panel()
        Me.lblFaltasVisitante = New System.Windows.Forms.Label()
        Me.lbl2TmpVisitante = New System.Windows.Forms.Label()
        Me.btnFaltaVisitante2TC5 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaVisitante2TC4 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaVisitante2TC3 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaVisitante2TC2 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaVisitante2TC1 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaColetivaB = New CalroLix.btnPadrao(Me.components)
        Me.btnTempoB = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaVisitante1TC5 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaVisitante1TC4 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaVisitante1TC3 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaVisitante1TC2 = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaVisitante1TC1 = New CalroLix.btnPadrao(Me.components)
        Me.lbl1TmpVisitante = New System.Windows.Forms.Label()
        Me.btnTempoVisitante2 = New CalroLix.btnPadrao(Me.components)
        Me.btnTempoVisitante1 = New CalroLix.btnPadrao(Me.components)
        Me.lblTempoVisitante = New System.Windows.Forms.Label()
        Me.dgvComissaoVisitante = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvTitularVisitante = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.pnlBotoesFinais.SuspendLayout()
        Me.pnlBotoesInserir.SuspendLayout()
        Me.pnlCabecario.SuspendLayout()
        CType(Me.dgvTitularCasa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvComissaoCasa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEquipeCasa.SuspendLayout()
        Me.pnlEquipeVisitante.SuspendLayout()
        CType(Me.dgvComissaoVisitante, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTitularVisitante, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAcoes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBotoesFinais
        '
        Me.pnlBotoesFinais.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlBotoesFinais.Controls.Add(Me.btnDisputaPenalti)
        Me.pnlBotoesFinais.Controls.Add(Me.btnFinalizarJogo)
        Me.pnlBotoesFinais.Controls.Add(Me.btnSumula)
        Me.pnlBotoesFinais.Controls.Add(Me.btnObservacao)
        Me.pnlBotoesFinais.Controls.Add(Me.btnViualizarFaltas)
        Me.pnlBotoesFinais.Controls.Add(Me.txtClick)
        Me.pnlBotoesFinais.Location = New System.Drawing.Point(390, 395)
        Me.pnlBotoesFinais.Name = "pnlBotoesFinais"
        Me.pnlBotoesFinais.Size = New System.Drawing.Size(417, 80)
        Me.pnlBotoesFinais.TabIndex = 14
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
        Me.btnDisputaPenalti.Location = New System.Drawing.Point(282, 7)
        Me.btnDisputaPenalti.Name = "btnDisputaPenalti"
        Me.btnDisputaPenalti.Size = New System.Drawing.Size(130, 30)
        Me.btnDisputaPenalti.TabIndex = 36
        Me.btnDisputaPenalti.Text = "Disputa de Shoot Out"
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
        'btnViualizarFaltas
        '
        Me.btnViualizarFaltas.BackgroundImage = CType(resources.GetObject("btnViualizarFaltas.BackgroundImage"), System.Drawing.Image)
        Me.btnViualizarFaltas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnViualizarFaltas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnViualizarFaltas.FlatAppearance.BorderSize = 0
        Me.btnViualizarFaltas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViualizarFaltas.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.btnViualizarFaltas.ForeColor = System.Drawing.Color.White
        Me.btnViualizarFaltas.Location = New System.Drawing.Point(7, 41)
        Me.btnViualizarFaltas.Name = "btnViualizarFaltas"
        Me.btnViualizarFaltas.Size = New System.Drawing.Size(130, 30)
        Me.btnViualizarFaltas.TabIndex = 37
        Me.btnViualizarFaltas.Text = "Visualizar Punições"
        Me.btnViualizarFaltas.UseVisualStyleBackColor = True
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
        Me.pnlBotoesInserir.Controls.Add(Me.btnFaltaIndividual)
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
        'btnFaltaIndividual
        '
        Me.btnFaltaIndividual.Location = New System.Drawing.Point(13, 57)
        Me.btnFaltaIndividual.Name = "btnFaltaIndividual"
        Me.btnFaltaIndividual.Size = New System.Drawing.Size(119, 40)
        Me.btnFaltaIndividual.TabIndex = 26
        Me.btnFaltaIndividual.Text = "Falta Individual"
        Me.btnFaltaIndividual.UseVisualStyleBackColor = True
        '
        'btnGolContra
        '
        Me.btnGolContra.Location = New System.Drawing.Point(13, 11)
        Me.btnGolContra.Name = "btnGolContra"
        Me.btnGolContra.Size = New System.Drawing.Size(119, 40)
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
        'dgvTitularCasa
        '
        Me.dgvTitularCasa.AllowUserToAddRows = False
        Me.dgvTitularCasa.AllowUserToDeleteRows = False
        Me.dgvTitularCasa.AllowUserToOrderColumns = True
        Me.dgvTitularCasa.AllowUserToResizeColumns = False
        Me.dgvTitularCasa.AllowUserToResizeRows = False
        Me.dgvTitularCasa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTitularCasa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvCcodTitularA, Me.dgvCnumTitularA, Me.nometitular})
        Me.dgvTitularCasa.Location = New System.Drawing.Point(197, 46)
        Me.dgvTitularCasa.MultiSelect = False
        Me.dgvTitularCasa.Name = "dgvTitularCasa"
        Me.dgvTitularCasa.ReadOnly = True
        Me.dgvTitularCasa.RowHeadersVisible = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.dgvTitularCasa.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvTitularCasa.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvTitularCasa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTitularCasa.Size = New System.Drawing.Size(182, 300)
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
        Me.nometitular.HeaderText = "Jogador"
        Me.nometitular.Name = "nometitular"
        Me.nometitular.ReadOnly = True
        Me.nometitular.Width = 150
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
        Me.dgvComissaoCasa.Location = New System.Drawing.Point(3, 46)
        Me.dgvComissaoCasa.MultiSelect = False
        Me.dgvComissaoCasa.Name = "dgvComissaoCasa"
        Me.dgvComissaoCasa.ReadOnly = True
        Me.dgvComissaoCasa.RowHeadersVisible = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.dgvComissaoCasa.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvComissaoCasa.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvComissaoCasa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvComissaoCasa.Size = New System.Drawing.Size(182, 300)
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
        Me.funcaocasa.Width = 91
        '
        'dgvCnomProfA
        '
        Me.dgvCnomProfA.DataPropertyName = "nomProfissional"
        Me.dgvCnomProfA.HeaderText = "Nome"
        Me.dgvCnomProfA.MinimumWidth = 100
        Me.dgvCnomProfA.Name = "dgvCnomProfA"
        Me.dgvCnomProfA.ReadOnly = True
        '
        'pnlEquipeCasa
        '
        Me.pnlEquipeCasa.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlEquipeCasa.Controls.Add(Me.lbl1TmpCasa)
        Me.pnlEquipeCasa.Controls.Add(Me.btnFaltaCasa1TC1)
        Me.pnlEquipeCasa.Controls.Add(Me.btnFaltaCasa1TC2)
        Me.pnlEquipeCasa.Controls.Add(Me.btnFaltaCasa1TC3)
        Me.pnlEquipeCasa.Controls.Add(Me.btnFaltaCasa1TC4)
        Me.pnlEquipeCasa.Controls.Add(Me.btnFaltaCasa1TC5)
        Me.pnlEquipeCasa.Controls.Add(Me.lbl2TmpCasa)
        Me.pnlEquipeCasa.Controls.Add(Me.btnFaltaColetivaA)
        Me.pnlEquipeCasa.Controls.Add(Me.btnTempoA)
        Me.pnlEquipeCasa.Controls.Add(Me.btnFaltaCasa2TC1)
        Me.pnlEquipeCasa.Controls.Add(Me.btnTempoCasa2)
        Me.pnlEquipeCasa.Controls.Add(Me.btnFaltaCasa2TC2)
        Me.pnlEquipeCasa.Controls.Add(Me.btnTempoCasa1)
        Me.pnlEquipeCasa.Controls.Add(Me.btnFaltaCasa2TC3)
        Me.pnlEquipeCasa.Controls.Add(Me.lblTempoCasa)
        Me.pnlEquipeCasa.Controls.Add(Me.btnFaltaCasa2TC4)
        Me.pnlEquipeCasa.Controls.Add(Me.dgvComissaoCasa)
        Me.pnlEquipeCasa.Controls.Add(Me.btnFaltaCasa2TC5)
        Me.pnlEquipeCasa.Controls.Add(Me.dgvTitularCasa)
        Me.pnlEquipeCasa.Controls.Add(Me.lblFaltasCasa)
        Me.pnlEquipeCasa.Location = New System.Drawing.Point(0, 43)
        Me.pnlEquipeCasa.Name = "pnlEquipeCasa"
        Me.pnlEquipeCasa.Size = New System.Drawing.Size(384, 432)
        Me.pnlEquipeCasa.TabIndex = 7
        '
        'lbl1TmpCasa
        '
        Me.lbl1TmpCasa.AutoSize = True
        Me.lbl1TmpCasa.BackColor = System.Drawing.Color.Transparent
        Me.lbl1TmpCasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1TmpCasa.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl1TmpCasa.Location = New System.Drawing.Point(131, 376)
        Me.lbl1TmpCasa.Name = "lbl1TmpCasa"
        Me.lbl1TmpCasa.Size = New System.Drawing.Size(69, 17)
        Me.lbl1TmpCasa.TabIndex = 53
        Me.lbl1TmpCasa.Text = "1º Tempo"
        '
        'btnFaltaCasa1TC1
        '
        Me.btnFaltaCasa1TC1.BackColor = System.Drawing.Color.Transparent
        Me.btnFaltaCasa1TC1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaCasa1TC1.Enabled = False
        Me.btnFaltaCasa1TC1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFaltaCasa1TC1.FlatAppearance.BorderSize = 2
        Me.btnFaltaCasa1TC1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaCasa1TC1.ForeColor = System.Drawing.Color.White
        Me.btnFaltaCasa1TC1.Location = New System.Drawing.Point(346, 372)
        Me.btnFaltaCasa1TC1.Name = "btnFaltaCasa1TC1"
        Me.btnFaltaCasa1TC1.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaCasa1TC1.TabIndex = 52
        Me.btnFaltaCasa1TC1.UseVisualStyleBackColor = False
        '
        'btnFaltaCasa1TC2
        '
        Me.btnFaltaCasa1TC2.BackColor = System.Drawing.Color.Transparent
        Me.btnFaltaCasa1TC2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaCasa1TC2.Enabled = False
        Me.btnFaltaCasa1TC2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFaltaCasa1TC2.FlatAppearance.BorderSize = 2
        Me.btnFaltaCasa1TC2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaCasa1TC2.ForeColor = System.Drawing.Color.White
        Me.btnFaltaCasa1TC2.Location = New System.Drawing.Point(311, 372)
        Me.btnFaltaCasa1TC2.Name = "btnFaltaCasa1TC2"
        Me.btnFaltaCasa1TC2.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaCasa1TC2.TabIndex = 51
        Me.btnFaltaCasa1TC2.UseVisualStyleBackColor = False
        '
        'btnFaltaCasa1TC3
        '
        Me.btnFaltaCasa1TC3.BackColor = System.Drawing.Color.Transparent
        Me.btnFaltaCasa1TC3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaCasa1TC3.Enabled = False
        Me.btnFaltaCasa1TC3.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFaltaCasa1TC3.FlatAppearance.BorderSize = 2
        Me.btnFaltaCasa1TC3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaCasa1TC3.ForeColor = System.Drawing.Color.White
        Me.btnFaltaCasa1TC3.Location = New System.Drawing.Point(276, 372)
        Me.btnFaltaCasa1TC3.Name = "btnFaltaCasa1TC3"
        Me.btnFaltaCasa1TC3.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaCasa1TC3.TabIndex = 50
        Me.btnFaltaCasa1TC3.UseVisualStyleBackColor = False
        '
        'btnFaltaCasa1TC4
        '
        Me.btnFaltaCasa1TC4.BackColor = System.Drawing.Color.Transparent
        Me.btnFaltaCasa1TC4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaCasa1TC4.Enabled = False
        Me.btnFaltaCasa1TC4.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFaltaCasa1TC4.FlatAppearance.BorderSize = 2
        Me.btnFaltaCasa1TC4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaCasa1TC4.ForeColor = System.Drawing.Color.White
        Me.btnFaltaCasa1TC4.Location = New System.Drawing.Point(241, 372)
        Me.btnFaltaCasa1TC4.Name = "btnFaltaCasa1TC4"
        Me.btnFaltaCasa1TC4.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaCasa1TC4.TabIndex = 49
        Me.btnFaltaCasa1TC4.UseVisualStyleBackColor = False
        '
        'btnFaltaCasa1TC5
        '
        Me.btnFaltaCasa1TC5.BackColor = System.Drawing.Color.Transparent
        Me.btnFaltaCasa1TC5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaCasa1TC5.Enabled = False
        Me.btnFaltaCasa1TC5.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFaltaCasa1TC5.FlatAppearance.BorderSize = 2
        Me.btnFaltaCasa1TC5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaCasa1TC5.ForeColor = System.Drawing.Color.White
        Me.btnFaltaCasa1TC5.Location = New System.Drawing.Point(206, 372)
        Me.btnFaltaCasa1TC5.Name = "btnFaltaCasa1TC5"
        Me.btnFaltaCasa1TC5.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaCasa1TC5.TabIndex = 48
        Me.btnFaltaCasa1TC5.UseVisualStyleBackColor = False
        '
        'lbl2TmpCasa
        '
        Me.lbl2TmpCasa.AutoSize = True
        Me.lbl2TmpCasa.BackColor = System.Drawing.Color.Transparent
        Me.lbl2TmpCasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2TmpCasa.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl2TmpCasa.Location = New System.Drawing.Point(131, 406)
        Me.lbl2TmpCasa.Name = "lbl2TmpCasa"
        Me.lbl2TmpCasa.Size = New System.Drawing.Size(69, 17)
        Me.lbl2TmpCasa.TabIndex = 47
        Me.lbl2TmpCasa.Text = "2º Tempo"
        '
        'btnFaltaColetivaA
        '
        Me.btnFaltaColetivaA.BackgroundImage = CType(resources.GetObject("btnFaltaColetivaA.BackgroundImage"), System.Drawing.Image)
        Me.btnFaltaColetivaA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaColetivaA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFaltaColetivaA.FlatAppearance.BorderSize = 0
        Me.btnFaltaColetivaA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaColetivaA.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.btnFaltaColetivaA.ForeColor = System.Drawing.Color.White
        Me.btnFaltaColetivaA.Location = New System.Drawing.Point(8, 385)
        Me.btnFaltaColetivaA.Name = "btnFaltaColetivaA"
        Me.btnFaltaColetivaA.Size = New System.Drawing.Size(115, 30)
        Me.btnFaltaColetivaA.TabIndex = 40
        Me.btnFaltaColetivaA.Text = "Declarar Falta"
        Me.btnFaltaColetivaA.UseVisualStyleBackColor = True
        '
        'btnTempoA
        '
        Me.btnTempoA.BackgroundImage = CType(resources.GetObject("btnTempoA.BackgroundImage"), System.Drawing.Image)
        Me.btnTempoA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTempoA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTempoA.FlatAppearance.BorderSize = 0
        Me.btnTempoA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTempoA.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.btnTempoA.ForeColor = System.Drawing.Color.White
        Me.btnTempoA.Location = New System.Drawing.Point(3, 10)
        Me.btnTempoA.Name = "btnTempoA"
        Me.btnTempoA.Size = New System.Drawing.Size(130, 30)
        Me.btnTempoA.TabIndex = 39
        Me.btnTempoA.Text = "Pedir Tempo"
        Me.btnTempoA.UseVisualStyleBackColor = True
        '
        'btnFaltaCasa2TC1
        '
        Me.btnFaltaCasa2TC1.BackColor = System.Drawing.Color.Transparent
        Me.btnFaltaCasa2TC1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaCasa2TC1.Enabled = False
        Me.btnFaltaCasa2TC1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFaltaCasa2TC1.FlatAppearance.BorderSize = 2
        Me.btnFaltaCasa2TC1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaCasa2TC1.ForeColor = System.Drawing.Color.White
        Me.btnFaltaCasa2TC1.Location = New System.Drawing.Point(346, 402)
        Me.btnFaltaCasa2TC1.Name = "btnFaltaCasa2TC1"
        Me.btnFaltaCasa2TC1.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaCasa2TC1.TabIndex = 25
        Me.btnFaltaCasa2TC1.UseVisualStyleBackColor = False
        '
        'btnTempoCasa2
        '
        Me.btnTempoCasa2.BackColor = System.Drawing.Color.Transparent
        Me.btnTempoCasa2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTempoCasa2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnTempoCasa2.FlatAppearance.BorderSize = 2
        Me.btnTempoCasa2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTempoCasa2.ForeColor = System.Drawing.Color.White
        Me.btnTempoCasa2.Location = New System.Drawing.Point(310, 12)
        Me.btnTempoCasa2.Name = "btnTempoCasa2"
        Me.btnTempoCasa2.Size = New System.Drawing.Size(30, 24)
        Me.btnTempoCasa2.TabIndex = 16
        Me.btnTempoCasa2.Text = "2º"
        Me.btnTempoCasa2.UseVisualStyleBackColor = False
        '
        'btnFaltaCasa2TC2
        '
        Me.btnFaltaCasa2TC2.BackColor = System.Drawing.Color.Transparent
        Me.btnFaltaCasa2TC2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaCasa2TC2.Enabled = False
        Me.btnFaltaCasa2TC2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFaltaCasa2TC2.FlatAppearance.BorderSize = 2
        Me.btnFaltaCasa2TC2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaCasa2TC2.ForeColor = System.Drawing.Color.White
        Me.btnFaltaCasa2TC2.Location = New System.Drawing.Point(311, 402)
        Me.btnFaltaCasa2TC2.Name = "btnFaltaCasa2TC2"
        Me.btnFaltaCasa2TC2.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaCasa2TC2.TabIndex = 24
        Me.btnFaltaCasa2TC2.UseVisualStyleBackColor = False
        '
        'btnTempoCasa1
        '
        Me.btnTempoCasa1.BackColor = System.Drawing.Color.Transparent
        Me.btnTempoCasa1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTempoCasa1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnTempoCasa1.FlatAppearance.BorderSize = 2
        Me.btnTempoCasa1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTempoCasa1.ForeColor = System.Drawing.Color.White
        Me.btnTempoCasa1.Location = New System.Drawing.Point(346, 12)
        Me.btnTempoCasa1.Name = "btnTempoCasa1"
        Me.btnTempoCasa1.Size = New System.Drawing.Size(30, 24)
        Me.btnTempoCasa1.TabIndex = 15
        Me.btnTempoCasa1.Text = "1º"
        Me.btnTempoCasa1.UseVisualStyleBackColor = False
        '
        'btnFaltaCasa2TC3
        '
        Me.btnFaltaCasa2TC3.BackColor = System.Drawing.Color.Transparent
        Me.btnFaltaCasa2TC3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaCasa2TC3.Enabled = False
        Me.btnFaltaCasa2TC3.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFaltaCasa2TC3.FlatAppearance.BorderSize = 2
        Me.btnFaltaCasa2TC3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaCasa2TC3.ForeColor = System.Drawing.Color.White
        Me.btnFaltaCasa2TC3.Location = New System.Drawing.Point(276, 402)
        Me.btnFaltaCasa2TC3.Name = "btnFaltaCasa2TC3"
        Me.btnFaltaCasa2TC3.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaCasa2TC3.TabIndex = 23
        Me.btnFaltaCasa2TC3.UseVisualStyleBackColor = False
        '
        'lblTempoCasa
        '
        Me.lblTempoCasa.AutoSize = True
        Me.lblTempoCasa.BackColor = System.Drawing.Color.Transparent
        Me.lblTempoCasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempoCasa.ForeColor = System.Drawing.SystemColors.Control
        Me.lblTempoCasa.Location = New System.Drawing.Point(239, 12)
        Me.lblTempoCasa.Name = "lblTempoCasa"
        Me.lblTempoCasa.Size = New System.Drawing.Size(71, 24)
        Me.lblTempoCasa.TabIndex = 14
        Me.lblTempoCasa.Text = "Tempo"
        '
        'btnFaltaCasa2TC4
        '
        Me.btnFaltaCasa2TC4.BackColor = System.Drawing.Color.Transparent
        Me.btnFaltaCasa2TC4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaCasa2TC4.Enabled = False
        Me.btnFaltaCasa2TC4.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFaltaCasa2TC4.FlatAppearance.BorderSize = 2
        Me.btnFaltaCasa2TC4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaCasa2TC4.ForeColor = System.Drawing.Color.White
        Me.btnFaltaCasa2TC4.Location = New System.Drawing.Point(241, 402)
        Me.btnFaltaCasa2TC4.Name = "btnFaltaCasa2TC4"
        Me.btnFaltaCasa2TC4.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaCasa2TC4.TabIndex = 22
        Me.btnFaltaCasa2TC4.UseVisualStyleBackColor = False
        '
        'btnFaltaCasa2TC5
        '
        Me.btnFaltaCasa2TC5.BackColor = System.Drawing.Color.Transparent
        Me.btnFaltaCasa2TC5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaCasa2TC5.Enabled = False
        Me.btnFaltaCasa2TC5.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFaltaCasa2TC5.FlatAppearance.BorderSize = 2
        Me.btnFaltaCasa2TC5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaCasa2TC5.ForeColor = System.Drawing.Color.White
        Me.btnFaltaCasa2TC5.Location = New System.Drawing.Point(206, 402)
        Me.btnFaltaCasa2TC5.Name = "btnFaltaCasa2TC5"
        Me.btnFaltaCasa2TC5.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaCasa2TC5.TabIndex = 21
        Me.btnFaltaCasa2TC5.UseVisualStyleBackColor = False
        '
        'lblFaltasCasa
        '
        Me.lblFaltasCasa.AutoSize = True
        Me.lblFaltasCasa.BackColor = System.Drawing.Color.Transparent
        Me.lblFaltasCasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFaltasCasa.ForeColor = System.Drawing.SystemColors.Control
        Me.lblFaltasCasa.Location = New System.Drawing.Point(224, 349)
        Me.lblFaltasCasa.Name = "lblFaltasCasa"
        Me.lblFaltasCasa.Size = New System.Drawing.Size(137, 20)
        Me.lblFaltasCasa.TabIndex = 20
        Me.lblFaltasCasa.Text = "Faltas Coletivas"
        '
        'pnlEquipeVisitante
        '
        Me.pnlEquipeVisitante.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlEquipeVisitante.Controls.Add(Me.lblFaltasVisitante)
        Me.pnlEquipeVisitante.Controls.Add(Me.lbl2TmpVisitante)
        Me.pnlEquipeVisitante.Controls.Add(Me.btnFaltaVisitante2TC5)
        Me.pnlEquipeVisitante.Controls.Add(Me.btnFaltaVisitante2TC4)
        Me.pnlEquipeVisitante.Controls.Add(Me.btnFaltaVisitante2TC3)
        Me.pnlEquipeVisitante.Controls.Add(Me.btnFaltaVisitante2TC2)
        Me.pnlEquipeVisitante.Controls.Add(Me.btnFaltaVisitante2TC1)
        Me.pnlEquipeVisitante.Controls.Add(Me.btnFaltaColetivaB)
        Me.pnlEquipeVisitante.Controls.Add(Me.btnTempoB)
        Me.pnlEquipeVisitante.Controls.Add(Me.btnFaltaVisitante1TC5)
        Me.pnlEquipeVisitante.Controls.Add(Me.btnFaltaVisitante1TC4)
        Me.pnlEquipeVisitante.Controls.Add(Me.btnFaltaVisitante1TC3)
        Me.pnlEquipeVisitante.Controls.Add(Me.btnFaltaVisitante1TC2)
        Me.pnlEquipeVisitante.Controls.Add(Me.btnFaltaVisitante1TC1)
        Me.pnlEquipeVisitante.Controls.Add(Me.lbl1TmpVisitante)
        Me.pnlEquipeVisitante.Controls.Add(Me.btnTempoVisitante2)
        Me.pnlEquipeVisitante.Controls.Add(Me.btnTempoVisitante1)
        Me.pnlEquipeVisitante.Controls.Add(Me.lblTempoVisitante)
        Me.pnlEquipeVisitante.Controls.Add(Me.dgvComissaoVisitante)
        Me.pnlEquipeVisitante.Controls.Add(Me.dgvTitularVisitante)
        Me.pnlEquipeVisitante.Location = New System.Drawing.Point(813, 43)
        Me.pnlEquipeVisitante.Name = "pnlEquipeVisitante"
        Me.pnlEquipeVisitante.Size = New System.Drawing.Size(384, 432)
        Me.pnlEquipeVisitante.TabIndex = 20
        '
        'lblFaltasVisitante
        '
        Me.lblFaltasVisitante.AutoSize = True
        Me.lblFaltasVisitante.BackColor = System.Drawing.Color.Transparent
        Me.lblFaltasVisitante.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFaltasVisitante.ForeColor = System.Drawing.SystemColors.Control
        Me.lblFaltasVisitante.Location = New System.Drawing.Point(28, 349)
        Me.lblFaltasVisitante.Name = "lblFaltasVisitante"
        Me.lblFaltasVisitante.Size = New System.Drawing.Size(137, 20)
        Me.lblFaltasVisitante.TabIndex = 46
        Me.lblFaltasVisitante.Text = "Faltas Coletivas"
        '
        'lbl2TmpVisitante
        '
        Me.lbl2TmpVisitante.AutoSize = True
        Me.lbl2TmpVisitante.BackColor = System.Drawing.Color.Transparent
        Me.lbl2TmpVisitante.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2TmpVisitante.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl2TmpVisitante.Location = New System.Drawing.Point(185, 406)
        Me.lbl2TmpVisitante.Name = "lbl2TmpVisitante"
        Me.lbl2TmpVisitante.Size = New System.Drawing.Size(69, 17)
        Me.lbl2TmpVisitante.TabIndex = 45
        Me.lbl2TmpVisitante.Text = "2º Tempo"
        '
        'btnFaltaVisitante2TC5
        '
        Me.btnFaltaVisitante2TC5.BackColor = System.Drawing.Color.Transparent
        Me.btnFaltaVisitante2TC5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaVisitante2TC5.Enabled = False
        Me.btnFaltaVisitante2TC5.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFaltaVisitante2TC5.FlatAppearance.BorderSize = 2
        Me.btnFaltaVisitante2TC5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaVisitante2TC5.ForeColor = System.Drawing.Color.White
        Me.btnFaltaVisitante2TC5.Location = New System.Drawing.Point(149, 402)
        Me.btnFaltaVisitante2TC5.Name = "btnFaltaVisitante2TC5"
        Me.btnFaltaVisitante2TC5.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaVisitante2TC5.TabIndex = 44
        Me.btnFaltaVisitante2TC5.UseVisualStyleBackColor = False
        '
        'btnFaltaVisitante2TC4
        '
        Me.btnFaltaVisitante2TC4.BackColor = System.Drawing.Color.Transparent
        Me.btnFaltaVisitante2TC4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaVisitante2TC4.Enabled = False
        Me.btnFaltaVisitante2TC4.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFaltaVisitante2TC4.FlatAppearance.BorderSize = 2
        Me.btnFaltaVisitante2TC4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaVisitante2TC4.ForeColor = System.Drawing.Color.White
        Me.btnFaltaVisitante2TC4.Location = New System.Drawing.Point(114, 402)
        Me.btnFaltaVisitante2TC4.Name = "btnFaltaVisitante2TC4"
        Me.btnFaltaVisitante2TC4.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaVisitante2TC4.TabIndex = 43
        Me.btnFaltaVisitante2TC4.UseVisualStyleBackColor = False
        '
        'btnFaltaVisitante2TC3
        '
        Me.btnFaltaVisitante2TC3.BackColor = System.Drawing.Color.Transparent
        Me.btnFaltaVisitante2TC3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaVisitante2TC3.Enabled = False
        Me.btnFaltaVisitante2TC3.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFaltaVisitante2TC3.FlatAppearance.BorderSize = 2
        Me.btnFaltaVisitante2TC3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaVisitante2TC3.ForeColor = System.Drawing.Color.White
        Me.btnFaltaVisitante2TC3.Location = New System.Drawing.Point(79, 402)
        Me.btnFaltaVisitante2TC3.Name = "btnFaltaVisitante2TC3"
        Me.btnFaltaVisitante2TC3.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaVisitante2TC3.TabIndex = 42
        Me.btnFaltaVisitante2TC3.UseVisualStyleBackColor = False
        '
        'btnFaltaVisitante2TC2
        '
        Me.btnFaltaVisitante2TC2.BackColor = System.Drawing.Color.Transparent
        Me.btnFaltaVisitante2TC2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaVisitante2TC2.Enabled = False
        Me.btnFaltaVisitante2TC2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFaltaVisitante2TC2.FlatAppearance.BorderSize = 2
        Me.btnFaltaVisitante2TC2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaVisitante2TC2.ForeColor = System.Drawing.Color.White
        Me.btnFaltaVisitante2TC2.Location = New System.Drawing.Point(44, 402)
        Me.btnFaltaVisitante2TC2.Name = "btnFaltaVisitante2TC2"
        Me.btnFaltaVisitante2TC2.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaVisitante2TC2.TabIndex = 41
        Me.btnFaltaVisitante2TC2.UseVisualStyleBackColor = False
        '
        'btnFaltaVisitante2TC1
        '
        Me.btnFaltaVisitante2TC1.BackColor = System.Drawing.Color.Transparent
        Me.btnFaltaVisitante2TC1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaVisitante2TC1.Enabled = False
        Me.btnFaltaVisitante2TC1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFaltaVisitante2TC1.FlatAppearance.BorderSize = 2
        Me.btnFaltaVisitante2TC1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaVisitante2TC1.ForeColor = System.Drawing.Color.White
        Me.btnFaltaVisitante2TC1.Location = New System.Drawing.Point(9, 402)
        Me.btnFaltaVisitante2TC1.Name = "btnFaltaVisitante2TC1"
        Me.btnFaltaVisitante2TC1.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaVisitante2TC1.TabIndex = 40
        Me.btnFaltaVisitante2TC1.UseVisualStyleBackColor = False
        '
        'btnFaltaColetivaB
        '
        Me.btnFaltaColetivaB.BackgroundImage = CType(resources.GetObject("btnFaltaColetivaB.BackgroundImage"), System.Drawing.Image)
        Me.btnFaltaColetivaB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaColetivaB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFaltaColetivaB.FlatAppearance.BorderSize = 0
        Me.btnFaltaColetivaB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaColetivaB.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.btnFaltaColetivaB.ForeColor = System.Drawing.Color.White
        Me.btnFaltaColetivaB.Location = New System.Drawing.Point(257, 385)
        Me.btnFaltaColetivaB.Name = "btnFaltaColetivaB"
        Me.btnFaltaColetivaB.Size = New System.Drawing.Size(115, 30)
        Me.btnFaltaColetivaB.TabIndex = 39
        Me.btnFaltaColetivaB.Text = "Declarar Falta"
        Me.btnFaltaColetivaB.UseVisualStyleBackColor = True
        '
        'btnTempoB
        '
        Me.btnTempoB.BackgroundImage = CType(resources.GetObject("btnTempoB.BackgroundImage"), System.Drawing.Image)
        Me.btnTempoB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTempoB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTempoB.FlatAppearance.BorderSize = 0
        Me.btnTempoB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTempoB.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.btnTempoB.ForeColor = System.Drawing.Color.White
        Me.btnTempoB.Location = New System.Drawing.Point(244, 10)
        Me.btnTempoB.Name = "btnTempoB"
        Me.btnTempoB.Size = New System.Drawing.Size(130, 30)
        Me.btnTempoB.TabIndex = 38
        Me.btnTempoB.Text = "Pedir Tempo"
        Me.btnTempoB.UseVisualStyleBackColor = True
        '
        'btnFaltaVisitante1TC5
        '
        Me.btnFaltaVisitante1TC5.BackColor = System.Drawing.Color.Transparent
        Me.btnFaltaVisitante1TC5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaVisitante1TC5.Enabled = False
        Me.btnFaltaVisitante1TC5.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFaltaVisitante1TC5.FlatAppearance.BorderSize = 2
        Me.btnFaltaVisitante1TC5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaVisitante1TC5.ForeColor = System.Drawing.Color.White
        Me.btnFaltaVisitante1TC5.Location = New System.Drawing.Point(149, 372)
        Me.btnFaltaVisitante1TC5.Name = "btnFaltaVisitante1TC5"
        Me.btnFaltaVisitante1TC5.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaVisitante1TC5.TabIndex = 25
        Me.btnFaltaVisitante1TC5.UseVisualStyleBackColor = False
        '
        'btnFaltaVisitante1TC4
        '
        Me.btnFaltaVisitante1TC4.BackColor = System.Drawing.Color.Transparent
        Me.btnFaltaVisitante1TC4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaVisitante1TC4.Enabled = False
        Me.btnFaltaVisitante1TC4.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFaltaVisitante1TC4.FlatAppearance.BorderSize = 2
        Me.btnFaltaVisitante1TC4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaVisitante1TC4.ForeColor = System.Drawing.Color.White
        Me.btnFaltaVisitante1TC4.Location = New System.Drawing.Point(114, 372)
        Me.btnFaltaVisitante1TC4.Name = "btnFaltaVisitante1TC4"
        Me.btnFaltaVisitante1TC4.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaVisitante1TC4.TabIndex = 24
        Me.btnFaltaVisitante1TC4.UseVisualStyleBackColor = False
        '
        'btnFaltaVisitante1TC3
        '
        Me.btnFaltaVisitante1TC3.BackColor = System.Drawing.Color.Transparent
        Me.btnFaltaVisitante1TC3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaVisitante1TC3.Enabled = False
        Me.btnFaltaVisitante1TC3.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFaltaVisitante1TC3.FlatAppearance.BorderSize = 2
        Me.btnFaltaVisitante1TC3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaVisitante1TC3.ForeColor = System.Drawing.Color.White
        Me.btnFaltaVisitante1TC3.Location = New System.Drawing.Point(79, 372)
        Me.btnFaltaVisitante1TC3.Name = "btnFaltaVisitante1TC3"
        Me.btnFaltaVisitante1TC3.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaVisitante1TC3.TabIndex = 23
        Me.btnFaltaVisitante1TC3.UseVisualStyleBackColor = False
        '
        'btnFaltaVisitante1TC2
        '
        Me.btnFaltaVisitante1TC2.BackColor = System.Drawing.Color.Transparent
        Me.btnFaltaVisitante1TC2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaVisitante1TC2.Enabled = False
        Me.btnFaltaVisitante1TC2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFaltaVisitante1TC2.FlatAppearance.BorderSize = 2
        Me.btnFaltaVisitante1TC2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaVisitante1TC2.ForeColor = System.Drawing.Color.White
        Me.btnFaltaVisitante1TC2.Location = New System.Drawing.Point(44, 372)
        Me.btnFaltaVisitante1TC2.Name = "btnFaltaVisitante1TC2"
        Me.btnFaltaVisitante1TC2.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaVisitante1TC2.TabIndex = 22
        Me.btnFaltaVisitante1TC2.UseVisualStyleBackColor = False
        '
        'btnFaltaVisitante1TC1
        '
        Me.btnFaltaVisitante1TC1.BackColor = System.Drawing.Color.Transparent
        Me.btnFaltaVisitante1TC1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaVisitante1TC1.Enabled = False
        Me.btnFaltaVisitante1TC1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFaltaVisitante1TC1.FlatAppearance.BorderSize = 2
        Me.btnFaltaVisitante1TC1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaVisitante1TC1.ForeColor = System.Drawing.Color.White
        Me.btnFaltaVisitante1TC1.Location = New System.Drawing.Point(9, 372)
        Me.btnFaltaVisitante1TC1.Name = "btnFaltaVisitante1TC1"
        Me.btnFaltaVisitante1TC1.Size = New System.Drawing.Size(30, 24)
        Me.btnFaltaVisitante1TC1.TabIndex = 21
        Me.btnFaltaVisitante1TC1.UseVisualStyleBackColor = False
        '
        'lbl1TmpVisitante
        '
        Me.lbl1TmpVisitante.AutoSize = True
        Me.lbl1TmpVisitante.BackColor = System.Drawing.Color.Transparent
        Me.lbl1TmpVisitante.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1TmpVisitante.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl1TmpVisitante.Location = New System.Drawing.Point(185, 376)
        Me.lbl1TmpVisitante.Name = "lbl1TmpVisitante"
        Me.lbl1TmpVisitante.Size = New System.Drawing.Size(69, 17)
        Me.lbl1TmpVisitante.TabIndex = 20
        Me.lbl1TmpVisitante.Text = "1º Tempo"
        '
        'btnTempoVisitante2
        '
        Me.btnTempoVisitante2.BackColor = System.Drawing.Color.Transparent
        Me.btnTempoVisitante2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTempoVisitante2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnTempoVisitante2.FlatAppearance.BorderSize = 2
        Me.btnTempoVisitante2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTempoVisitante2.ForeColor = System.Drawing.Color.White
        Me.btnTempoVisitante2.Location = New System.Drawing.Point(43, 12)
        Me.btnTempoVisitante2.Name = "btnTempoVisitante2"
        Me.btnTempoVisitante2.Size = New System.Drawing.Size(30, 24)
        Me.btnTempoVisitante2.TabIndex = 18
        Me.btnTempoVisitante2.Text = "2º"
        Me.btnTempoVisitante2.UseVisualStyleBackColor = False
        '
        'btnTempoVisitante1
        '
        Me.btnTempoVisitante1.BackColor = System.Drawing.Color.Transparent
        Me.btnTempoVisitante1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTempoVisitante1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnTempoVisitante1.FlatAppearance.BorderSize = 2
        Me.btnTempoVisitante1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTempoVisitante1.ForeColor = System.Drawing.Color.White
        Me.btnTempoVisitante1.Location = New System.Drawing.Point(8, 12)
        Me.btnTempoVisitante1.Name = "btnTempoVisitante1"
        Me.btnTempoVisitante1.Size = New System.Drawing.Size(30, 24)
        Me.btnTempoVisitante1.TabIndex = 17
        Me.btnTempoVisitante1.Text = "1º"
        Me.btnTempoVisitante1.UseVisualStyleBackColor = False
        '
        'lblTempoVisitante
        '
        Me.lblTempoVisitante.AutoSize = True
        Me.lblTempoVisitante.BackColor = System.Drawing.Color.Transparent
        Me.lblTempoVisitante.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempoVisitante.ForeColor = System.Drawing.SystemColors.Control
        Me.lblTempoVisitante.Location = New System.Drawing.Point(79, 12)
        Me.lblTempoVisitante.Name = "lblTempoVisitante"
        Me.lblTempoVisitante.Size = New System.Drawing.Size(71, 24)
        Me.lblTempoVisitante.TabIndex = 16
        Me.lblTempoVisitante.Text = "Tempo"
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
        Me.dgvComissaoVisitante.Location = New System.Drawing.Point(192, 46)
        Me.dgvComissaoVisitante.MultiSelect = False
        Me.dgvComissaoVisitante.Name = "dgvComissaoVisitante"
        Me.dgvComissaoVisitante.ReadOnly = True
        Me.dgvComissaoVisitante.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.dgvComissaoVisitante.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvComissaoVisitante.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvComissaoVisitante.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvComissaoVisitante.Size = New System.Drawing.Size(182, 300)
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
        Me.DataGridViewTextBoxColumn2.Width = 91
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "nomProfissional"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Nome"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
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
        Me.dgvTitularVisitante.Location = New System.Drawing.Point(4, 46)
        Me.dgvTitularVisitante.MultiSelect = False
        Me.dgvTitularVisitante.Name = "dgvTitularVisitante"
        Me.dgvTitularVisitante.ReadOnly = True
        Me.dgvTitularVisitante.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.dgvTitularVisitante.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvTitularVisitante.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvTitularVisitante.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTitularVisitante.Size = New System.Drawing.Size(182, 300)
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
        Me.DataGridViewTextBoxColumn6.HeaderText = "Jogador"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 150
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
        'frmInputFutebol7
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
        Me.Name = "frmInputFutebol7"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Input"
        Me.pnlBotoesFinais.ResumeLayout(False)
        Me.pnlBotoesFinais.PerformLayout()
        Me.pnlBotoesInserir.ResumeLayout(False)
        Me.pnlCabecario.ResumeLayout(False)
        CType(Me.dgvTitularCasa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvComissaoCasa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEquipeCasa.ResumeLayout(False)
        Me.pnlEquipeCasa.PerformLayout()
        Me.pnlEquipeVisitante.ResumeLayout(False)
        Me.pnlEquipeVisitante.PerformLayout()
        CType(Me.dgvComissaoVisitante, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTitularVisitante, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAcoes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
