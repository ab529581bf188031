Partial Class frmInputVlb
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInputVlb))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.panel5 = New System.Windows.Forms.Panel()
        Me.pnlCronometro = New System.Windows.Forms.Panel()
        Me.btnRetTempo = New System.Windows.Forms.Button()
        Me.lblTempo = New System.Windows.Forms.Label()
        Me.btnAddTempo = New System.Windows.Forms.Button()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.btnPlacarSetB = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnPlacarSetA = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnPeriodoAtual = New System.Windows.Forms.Button()
        Me.btnEquipeCasa = New System.Windows.Forms.Button()
        Me.btnEquipeVisitante = New System.Windows.Forms.Button()
        Me.btnPontosEquipeB = New System.Windows.Forms.Button()
        Me.btnPontosEquipeA = New System.Windows.Forms.Button()
        Me.pnlEquipeCasa = New System.Windows.Forms.Panel()
        Me.btnSubExcepCasa = New System.Windows.Forms.Button()
        Me.btnSubstituicoesCasa = New System.Windows.Forms.Button()
        Me.dgvCapitaoCasa = New System.Windows.Forms.DataGridView()
        Me.codCapA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CapA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvTitularCasa = New System.Windows.Forms.DataGridView()
        Me.dgvCcodTitularA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCnumTitularA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCPenalidadeA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCnomTitularA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panel3 = New System.Windows.Forms.Panel()
        Me.dgvComissaoCasa = New System.Windows.Forms.DataGridView()
        Me.dgvCcodProfA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCnomProfA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCiPenalidadeA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnTotalPedidoTempoEquipeA = New System.Windows.Forms.Button()
        Me.pnlEquipeVisitante = New System.Windows.Forms.Panel()
        Me.btnSubExcepVisitante = New System.Windows.Forms.Button()
        Me.btnSubstituicoesVisitante = New System.Windows.Forms.Button()
        Me.dgvCapitaoVisitante = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvTitularVisitante = New System.Windows.Forms.DataGridView()
        Me.dgvCcodTitularB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCnumTitularB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCPenalidadeB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCnomTitularB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panel20 = New System.Windows.Forms.Panel()
        Me.dgvComissaoVisitante = New System.Windows.Forms.DataGridView()
        Me.dgvCcodProfB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCnomProfB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCiPenalidadeB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnTotalPedidoTempoEquipeB = New System.Windows.Forms.Button()
        Me.panel23 = New System.Windows.Forms.Panel()
        Me.txtClick = New System.Windows.Forms.TextBox()
        Me.painelAcao2 = New System.Windows.Forms.Panel()
        Me.btnARcasa = New System.Windows.Forms.Button()
        Me.btnSIcasa = New System.Windows.Forms.Button()
        Me.btnARvisitante = New System.Windows.Forms.Button()
        Me.btnSIvisitante = New System.Windows.Forms.Button()
        Me.btnRedLiberoVisitante = New System.Windows.Forms.Button()
        Me.btnRedLiberoCasa = New System.Windows.Forms.Button()
        Me.pnlParciais = New System.Windows.Forms.Panel()
        Me.pnlPlacar = New System.Windows.Forms.Panel()
        Me.dgvParcial = New System.Windows.Forms.DataGridView()
        Me.lblParciais = New System.Windows.Forms.Label()
        Me.btnRetardoCasa = New System.Windows.Forms.Button()
        Me.btnRetardoVisitante = New System.Windows.Forms.Button()
        Me.btnPontoVisitante = New System.Windows.Forms.Button()
        Me.btnFaltaDCasa = New System.Windows.Forms.Button()
        Me.btnFaltaECasa = New System.Windows.Forms.Button()
        Me.btnFaltaPCasa = New System.Windows.Forms.Button()
        Me.btnFaltaACasa = New System.Windows.Forms.Button()
        Me.btnFaltaDVisitante = New System.Windows.Forms.Button()
        Me.btnFaltaEVisitante = New System.Windows.Forms.Button()
        Me.btnFaltaPVisitante = New System.Windows.Forms.Button()
        Me.btnFaltaAVisitante = New System.Windows.Forms.Button()
        Me.btnPontoCasa = New System.Windows.Forms.Button()
        Me.PnlQuadra = New System.Windows.Forms.Panel()
        Me.pbSaqueEsquerda = New System.Windows.Forms.PictureBox()
        Me.LblC1 = New System.Windows.Forms.Label()
        Me.pb1C = New System.Windows.Forms.PictureBox()
        Me.pbSaqueDireita = New System.Windows.Forms.PictureBox()
        Me.LblC6 = New System.Windows.Forms.Label()
        Me.LblC5 = New System.Windows.Forms.Label()
        Me.LblC4 = New System.Windows.Forms.Label()
        Me.LblC3 = New System.Windows.Forms.Label()
        Me.LblC2 = New System.Windows.Forms.Label()
        Me.LblV6 = New System.Windows.Forms.Label()
        Me.LblV5 = New System.Windows.Forms.Label()
        Me.LblV4 = New System.Windows.Forms.Label()
        Me.LblV3 = New System.Windows.Forms.Label()
        Me.LblV2 = New System.Windows.Forms.Label()
        Me.LblV1 = New System.Windows.Forms.Label()
        Me.pb5C = New System.Windows.Forms.PictureBox()
        Me.pb6C = New System.Windows.Forms.PictureBox()
        Me.pb4C = New System.Windows.Forms.PictureBox()
        Me.pb2C = New System.Windows.Forms.PictureBox()
        Me.pb3C = New System.Windows.Forms.PictureBox()
        Me.pb5V = New System.Windows.Forms.PictureBox()
        Me.pb1V = New System.Windows.Forms.PictureBox()
        Me.pb6V = New System.Windows.Forms.PictureBox()
        Me.pb2V = New System.Windows.Forms.PictureBox()
        Me.pb3V = New System.Windows.Forms.PictureBox()
        Me.pb4V = New System.Windows.Forms.PictureBox()
        Me.dataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ToolTipQuadra = New System.Windows.Forms.ToolTip(Me.components)
        Me.dgvAcoes = New System.Windows.Forms.DataGridView()
        Me.dgvCCodAJ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCnumTipoAcao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnDeletarAcao = New System.Windows.Forms.DataGridViewImageColumn()
        Me.dgvCEtapa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCTempo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCFundamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCNumCamisa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnResumoTecnico = New CalroLix.btnPadrao(Me.components)
        Me.btnPontoAPonto = New CalroLix.btnPadrao(Me.components)
        Me.btnControleLibero = New CalroLix.btnPadrao(Me.components)
        Me.btnVisualizarSumula = New CalroLix.btnPadrao(Me.components)
        Me.btnIniciarJogo = New CalroLix.btnPadrao(Me.components)
        Me.btnObservacao = New CalroLix.btnPadrao(Me.components)
        Me.btnProtesto = New CalroLix.btnPadrao(Me.components)
        Me.btnDesfazerAcao = New CalroLix.btnPadrao(Me.components)
        Me.btnQtdPedidoTempoVisitante = New CalroLix.btnPadrao(Me.components)
        Me.btnQtdPedidoTempoCasa = New CalroLix.btnPadrao(Me.components)
        Me.lblDelPedidoTempo1 = New System.Windows.Forms.Label()
        Me.btnLbl1 = New CalroLix.btnFalta(Me.components)
        Me.BtnExcluirTempo1 = New CalroLix.btnFalta(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnFalta1 = New CalroLix.btnFalta(Me.components)
        Me.BtnExcluirTempo2 = New CalroLix.btnFalta(Me.components)
        Me.panel1.SuspendLayout()
        Me.panel5.SuspendLayout()
        Me.pnlCronometro.SuspendLayout()
        Me.pnlEquipeCasa.SuspendLayout()
        CType(Me.dgvCapitaoCasa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTitularCasa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel3.SuspendLayout()
        CType(Me.dgvComissaoCasa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEquipeVisitante.SuspendLayout()
        CType(Me.dgvCapitaoVisitante, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTitularVisitante, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel20.SuspendLayout()
        CType(Me.dgvComissaoVisitante, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel23.SuspendLayout()
        Me.painelAcao2.SuspendLayout()
        Me.pnlParciais.SuspendLayout()
        Me.pnlPlacar.SuspendLayout()
        CType(Me.dgvParcial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlQuadra.SuspendLayout()
        CType(Me.pbSaqueEsquerda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb1C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbSaqueDireita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb5C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb6C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb4C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb2C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb3C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb5V, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb1V, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb6V, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb2V, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb3V, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb4V, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAcoes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panel1
        '
        Me.panel1.Controls.Add(Me.panel5)
        Me.panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.panel1.Location = New System.Drawing.Point(0, 0)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(1050, 43)
        Me.panel1.TabIndex = 6
        '
        'panel5
        '
        Me.panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.panel5.BackgroundImage = CType(resources.GetObject("panel5.BackgroundImage"), System.Drawing.Image)
        Me.panel5.Controls.Add(Me.pnlCronometro)
        Me.panel5.Controls.Add(Me.btnPlacarSetB)
        Me.panel5.Controls.Add(Me.Label2)
        Me.panel5.Controls.Add(Me.btnPlacarSetA)
        Me.panel5.Controls.Add(Me.Label1)
        Me.panel5.Controls.Add(Me.btnPeriodoAtual)
        Me.panel5.Controls.Add(Me.btnEquipeCasa)
        Me.panel5.Controls.Add(Me.btnEquipeVisitante)
        Me.panel5.Controls.Add(Me.btnPontosEquipeB)
        Me.panel5.Controls.Add(Me.btnPontosEquipeA)
        Me.panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panel5.Location = New System.Drawing.Point(0, -1)
        Me.panel5.Name = "panel5"
        Me.panel5.Size = New System.Drawing.Size(1050, 44)
        Me.panel5.TabIndex = 1
        '
        'pnlCronometro
        '
        Me.pnlCronometro.BackgroundImage = CType(resources.GetObject("pnlCronometro.BackgroundImage"), System.Drawing.Image)
        Me.pnlCronometro.Controls.Add(Me.btnRetTempo)
        Me.pnlCronometro.Controls.Add(Me.lblTempo)
        Me.pnlCronometro.Controls.Add(Me.btnAddTempo)
        Me.pnlCronometro.Controls.Add(Me.btnStart)
        Me.pnlCronometro.Location = New System.Drawing.Point(410, 1)
        Me.pnlCronometro.Name = "pnlCronometro"
        Me.pnlCronometro.Size = New System.Drawing.Size(227, 42)
        Me.pnlCronometro.TabIndex = 24
        Me.pnlCronometro.Visible = False
        '
        'btnRetTempo
        '
        Me.btnRetTempo.BackColor = System.Drawing.Color.Black
        Me.btnRetTempo.Enabled = False
        Me.btnRetTempo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRetTempo.ForeColor = System.Drawing.SystemColors.Control
        Me.btnRetTempo.Location = New System.Drawing.Point(198, 10)
        Me.btnRetTempo.Name = "btnRetTempo"
        Me.btnRetTempo.Size = New System.Drawing.Size(26, 22)
        Me.btnRetTempo.TabIndex = 17
        Me.btnRetTempo.Text = "-"
        Me.btnRetTempo.UseVisualStyleBackColor = False
        '
        'lblTempo
        '
        Me.lblTempo.AutoSize = True
        Me.lblTempo.BackColor = System.Drawing.Color.Transparent
        Me.lblTempo.Font = New System.Drawing.Font("Verdana", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempo.ForeColor = System.Drawing.Color.Red
        Me.lblTempo.Location = New System.Drawing.Point(54, 3)
        Me.lblTempo.Name = "lblTempo"
        Me.lblTempo.Size = New System.Drawing.Size(111, 35)
        Me.lblTempo.TabIndex = 13
        Me.lblTempo.Text = "00:00"
        '
        'btnAddTempo
        '
        Me.btnAddTempo.BackColor = System.Drawing.Color.Black
        Me.btnAddTempo.Enabled = False
        Me.btnAddTempo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddTempo.ForeColor = System.Drawing.SystemColors.Control
        Me.btnAddTempo.Location = New System.Drawing.Point(166, 10)
        Me.btnAddTempo.Name = "btnAddTempo"
        Me.btnAddTempo.Size = New System.Drawing.Size(26, 22)
        Me.btnAddTempo.TabIndex = 16
        Me.btnAddTempo.Text = "+"
        Me.btnAddTempo.UseVisualStyleBackColor = False
        '
        'btnStart
        '
        Me.btnStart.BackColor = System.Drawing.Color.Black
        Me.btnStart.ForeColor = System.Drawing.SystemColors.Control
        Me.btnStart.Image = My.Resources.Resources.btn_start
        Me.btnStart.Location = New System.Drawing.Point(3, 3)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(45, 36)
        Me.btnStart.TabIndex = 14
        Me.btnStart.UseVisualStyleBackColor = False
        '
        'btnPlacarSetB
        '
        Me.btnPlacarSetB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPlacarSetB.BackgroundImage = CType(resources.GetObject("btnPlacarSetB.BackgroundImage"), System.Drawing.Image)
        Me.btnPlacarSetB.FlatAppearance.BorderSize = 0
        Me.btnPlacarSetB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlacarSetB.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnPlacarSetB.ForeColor = System.Drawing.Color.Red
        Me.btnPlacarSetB.Location = New System.Drawing.Point(771, 2)
        Me.btnPlacarSetB.Name = "btnPlacarSetB"
        Me.btnPlacarSetB.Size = New System.Drawing.Size(38, 27)
        Me.btnPlacarSetB.TabIndex = 20
        Me.btnPlacarSetB.Text = "0"
        Me.btnPlacarSetB.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPlacarSetB.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(778, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 12)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "SET"
        '
        'btnPlacarSetA
        '
        Me.btnPlacarSetA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPlacarSetA.BackgroundImage = CType(resources.GetObject("btnPlacarSetA.BackgroundImage"), System.Drawing.Image)
        Me.btnPlacarSetA.FlatAppearance.BorderSize = 0
        Me.btnPlacarSetA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlacarSetA.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnPlacarSetA.ForeColor = System.Drawing.Color.Red
        Me.btnPlacarSetA.Location = New System.Drawing.Point(238, 2)
        Me.btnPlacarSetA.Name = "btnPlacarSetA"
        Me.btnPlacarSetA.Size = New System.Drawing.Size(38, 27)
        Me.btnPlacarSetA.TabIndex = 19
        Me.btnPlacarSetA.Text = "0"
        Me.btnPlacarSetA.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPlacarSetA.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(245, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 12)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "SET"
        '
        'btnPeriodoAtual
        '
        Me.btnPeriodoAtual.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.btnPeriodoAtual.BackgroundImage = CType(resources.GetObject("btnPeriodoAtual.BackgroundImage"), System.Drawing.Image)
        Me.btnPeriodoAtual.FlatAppearance.BorderSize = 0
        Me.btnPeriodoAtual.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPeriodoAtual.Font = New System.Drawing.Font("Arial", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnPeriodoAtual.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPeriodoAtual.Location = New System.Drawing.Point(492, 0)
        Me.btnPeriodoAtual.Name = "btnPeriodoAtual"
        Me.btnPeriodoAtual.Size = New System.Drawing.Size(66, 44)
        Me.btnPeriodoAtual.TabIndex = 18
        Me.btnPeriodoAtual.Text = "Set 1"
        Me.btnPeriodoAtual.UseVisualStyleBackColor = True
        '
        'btnEquipeCasa
        '
        Me.btnEquipeCasa.BackgroundImage = My.Resources.Resources.btn_equipe
        Me.btnEquipeCasa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEquipeCasa.FlatAppearance.BorderSize = 0
        Me.btnEquipeCasa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEquipeCasa.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnEquipeCasa.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnEquipeCasa.Location = New System.Drawing.Point(1, 0)
        Me.btnEquipeCasa.Name = "btnEquipeCasa"
        Me.btnEquipeCasa.Size = New System.Drawing.Size(235, 44)
        Me.btnEquipeCasa.TabIndex = 6
        Me.btnEquipeCasa.Text = "N/A"
        Me.btnEquipeCasa.UseVisualStyleBackColor = True
        '
        'btnEquipeVisitante
        '
        Me.btnEquipeVisitante.BackgroundImage = My.Resources.Resources.btn_equipe
        Me.btnEquipeVisitante.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEquipeVisitante.FlatAppearance.BorderSize = 0
        Me.btnEquipeVisitante.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEquipeVisitante.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnEquipeVisitante.ForeColor = System.Drawing.Color.AliceBlue
        Me.btnEquipeVisitante.Location = New System.Drawing.Point(810, 1)
        Me.btnEquipeVisitante.Name = "btnEquipeVisitante"
        Me.btnEquipeVisitante.Size = New System.Drawing.Size(239, 44)
        Me.btnEquipeVisitante.TabIndex = 7
        Me.btnEquipeVisitante.Text = "N/A"
        Me.btnEquipeVisitante.UseVisualStyleBackColor = True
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
        Me.btnPontosEquipeB.Location = New System.Drawing.Point(701, 0)
        Me.btnPontosEquipeB.Name = "btnPontosEquipeB"
        Me.btnPontosEquipeB.Size = New System.Drawing.Size(68, 40)
        Me.btnPontosEquipeB.TabIndex = 5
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
        Me.btnPontosEquipeA.Location = New System.Drawing.Point(278, -1)
        Me.btnPontosEquipeA.Name = "btnPontosEquipeA"
        Me.btnPontosEquipeA.Size = New System.Drawing.Size(68, 40)
        Me.btnPontosEquipeA.TabIndex = 3
        Me.btnPontosEquipeA.Text = "0"
        Me.btnPontosEquipeA.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPontosEquipeA.UseVisualStyleBackColor = True
        '
        'pnlEquipeCasa
        '
        Me.pnlEquipeCasa.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlEquipeCasa.Controls.Add(Me.btnSubExcepCasa)
        Me.pnlEquipeCasa.Controls.Add(Me.btnSubstituicoesCasa)
        Me.pnlEquipeCasa.Controls.Add(Me.dgvCapitaoCasa)
        Me.pnlEquipeCasa.Controls.Add(Me.dgvTitularCasa)
        Me.pnlEquipeCasa.Controls.Add(Me.panel3)
        Me.pnlEquipeCasa.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlEquipeCasa.Location = New System.Drawing.Point(0, 43)
        Me.pnlEquipeCasa.Name = "pnlEquipeCasa"
        Me.pnlEquipeCasa.Size = New System.Drawing.Size(237, 547)
        Me.pnlEquipeCasa.TabIndex = 7
        '
        'btnSubExcepCasa
        '
        Me.btnSubExcepCasa.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.btnSubExcepCasa.ForeColor = System.Drawing.SystemColors.Control
        Me.btnSubExcepCasa.Image = My.Resources.Resources.btn_equipe
        Me.btnSubExcepCasa.Location = New System.Drawing.Point(1, 291)
        Me.btnSubExcepCasa.Name = "btnSubExcepCasa"
        Me.btnSubExcepCasa.Size = New System.Drawing.Size(235, 47)
        Me.btnSubExcepCasa.TabIndex = 14
        Me.btnSubExcepCasa.Text = "Substituição Excepcional"
        Me.btnSubExcepCasa.UseVisualStyleBackColor = True
        '
        'btnSubstituicoesCasa
        '
        Me.btnSubstituicoesCasa.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.btnSubstituicoesCasa.ForeColor = System.Drawing.SystemColors.Control
        Me.btnSubstituicoesCasa.Image = My.Resources.Resources.btn_equipe
        Me.btnSubstituicoesCasa.Location = New System.Drawing.Point(1, 337)
        Me.btnSubstituicoesCasa.Name = "btnSubstituicoesCasa"
        Me.btnSubstituicoesCasa.Size = New System.Drawing.Size(235, 47)
        Me.btnSubstituicoesCasa.TabIndex = 11
        Me.btnSubstituicoesCasa.Text = "Substituições neste Set:"
        Me.btnSubstituicoesCasa.UseVisualStyleBackColor = True
        '
        'dgvCapitaoCasa
        '
        Me.dgvCapitaoCasa.AllowUserToAddRows = False
        Me.dgvCapitaoCasa.AllowUserToDeleteRows = False
        Me.dgvCapitaoCasa.AllowUserToOrderColumns = True
        Me.dgvCapitaoCasa.AllowUserToResizeColumns = False
        Me.dgvCapitaoCasa.AllowUserToResizeRows = False
        Me.dgvCapitaoCasa.BackgroundColor = System.Drawing.SystemColors.ControlDarkDark
        Me.dgvCapitaoCasa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCapitaoCasa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codCapA, Me.numA, Me.CapA})
        Me.dgvCapitaoCasa.Enabled = False
        Me.dgvCapitaoCasa.GridColor = System.Drawing.SystemColors.ControlDarkDark
        Me.dgvCapitaoCasa.Location = New System.Drawing.Point(0, 0)
        Me.dgvCapitaoCasa.Name = "dgvCapitaoCasa"
        Me.dgvCapitaoCasa.RowHeadersVisible = False
        Me.dgvCapitaoCasa.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvCapitaoCasa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCapitaoCasa.Size = New System.Drawing.Size(236, 43)
        Me.dgvCapitaoCasa.TabIndex = 10
        '
        'codCapA
        '
        Me.codCapA.DataPropertyName = "cod"
        Me.codCapA.HeaderText = "Código"
        Me.codCapA.Name = "codCapA"
        Me.codCapA.ReadOnly = True
        Me.codCapA.Visible = False
        '
        'numA
        '
        Me.numA.DataPropertyName = "num"
        Me.numA.HeaderText = "Nº"
        Me.numA.Name = "numA"
        Me.numA.ReadOnly = True
        Me.numA.Width = 30
        '
        'CapA
        '
        Me.CapA.DataPropertyName = "nom"
        Me.CapA.HeaderText = "Capitão em Quadra"
        Me.CapA.Name = "CapA"
        Me.CapA.ReadOnly = True
        Me.CapA.Width = 205
        '
        'dgvTitularCasa
        '
        Me.dgvTitularCasa.AllowUserToAddRows = False
        Me.dgvTitularCasa.AllowUserToDeleteRows = False
        Me.dgvTitularCasa.AllowUserToOrderColumns = True
        Me.dgvTitularCasa.AllowUserToResizeColumns = False
        Me.dgvTitularCasa.AllowUserToResizeRows = False
        Me.dgvTitularCasa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTitularCasa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvCcodTitularA, Me.dgvCnumTitularA, Me.dgvCPenalidadeA, Me.dgvCnomTitularA})
        Me.dgvTitularCasa.Location = New System.Drawing.Point(0, 42)
        Me.dgvTitularCasa.MultiSelect = False
        Me.dgvTitularCasa.Name = "dgvTitularCasa"
        Me.dgvTitularCasa.ReadOnly = True
        Me.dgvTitularCasa.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.dgvTitularCasa.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvTitularCasa.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvTitularCasa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTitularCasa.Size = New System.Drawing.Size(236, 249)
        Me.dgvTitularCasa.TabIndex = 9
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
        'dgvCPenalidadeA
        '
        Me.dgvCPenalidadeA.DataPropertyName = "iPenalidade"
        Me.dgvCPenalidadeA.HeaderText = "Penalidade"
        Me.dgvCPenalidadeA.Name = "dgvCPenalidadeA"
        Me.dgvCPenalidadeA.ReadOnly = True
        Me.dgvCPenalidadeA.Visible = False
        '
        'dgvCnomTitularA
        '
        Me.dgvCnomTitularA.DataPropertyName = "nomAtleta"
        Me.dgvCnomTitularA.HeaderText = "Reservas"
        Me.dgvCnomTitularA.Name = "dgvCnomTitularA"
        Me.dgvCnomTitularA.ReadOnly = True
        Me.dgvCnomTitularA.Width = 230
        '
        'panel3
        '
        Me.panel3.Controls.Add(Me.lblDelPedidoTempo1)
        Me.panel3.Controls.Add(Me.btnLbl1)
        Me.panel3.Controls.Add(Me.BtnExcluirTempo1)
        Me.panel3.Controls.Add(Me.dgvComissaoCasa)
        Me.panel3.Controls.Add(Me.btnQtdPedidoTempoCasa)
        Me.panel3.Controls.Add(Me.btnTotalPedidoTempoEquipeA)
        Me.panel3.Location = New System.Drawing.Point(1, 378)
        Me.panel3.Name = "panel3"
        Me.panel3.Size = New System.Drawing.Size(236, 154)
        Me.panel3.TabIndex = 7
        '
        'dgvComissaoCasa
        '
        Me.dgvComissaoCasa.AllowUserToAddRows = False
        Me.dgvComissaoCasa.AllowUserToDeleteRows = False
        Me.dgvComissaoCasa.AllowUserToOrderColumns = True
        Me.dgvComissaoCasa.AllowUserToResizeColumns = False
        Me.dgvComissaoCasa.AllowUserToResizeRows = False
        Me.dgvComissaoCasa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvComissaoCasa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvCcodProfA, Me.dgvCnomProfA, Me.dgvCiPenalidadeA})
        Me.dgvComissaoCasa.Location = New System.Drawing.Point(-1, 0)
        Me.dgvComissaoCasa.MultiSelect = False
        Me.dgvComissaoCasa.Name = "dgvComissaoCasa"
        Me.dgvComissaoCasa.ReadOnly = True
        Me.dgvComissaoCasa.RowHeadersVisible = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.dgvComissaoCasa.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvComissaoCasa.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvComissaoCasa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvComissaoCasa.Size = New System.Drawing.Size(237, 102)
        Me.dgvComissaoCasa.TabIndex = 14
        '
        'dgvCcodProfA
        '
        Me.dgvCcodProfA.DataPropertyName = "codProfissional"
        Me.dgvCcodProfA.HeaderText = "cod"
        Me.dgvCcodProfA.Name = "dgvCcodProfA"
        Me.dgvCcodProfA.ReadOnly = True
        Me.dgvCcodProfA.Visible = False
        '
        'dgvCnomProfA
        '
        Me.dgvCnomProfA.DataPropertyName = "nomProfissional"
        Me.dgvCnomProfA.HeaderText = "Nome"
        Me.dgvCnomProfA.Name = "dgvCnomProfA"
        Me.dgvCnomProfA.ReadOnly = True
        Me.dgvCnomProfA.Width = 233
        '
        'dgvCiPenalidadeA
        '
        Me.dgvCiPenalidadeA.DataPropertyName = "iPenalidade"
        Me.dgvCiPenalidadeA.HeaderText = "Penalidade"
        Me.dgvCiPenalidadeA.Name = "dgvCiPenalidadeA"
        Me.dgvCiPenalidadeA.ReadOnly = True
        Me.dgvCiPenalidadeA.Visible = False
        '
        'btnTotalPedidoTempoEquipeA
        '
        Me.btnTotalPedidoTempoEquipeA.BackgroundImage = My.Resources.Resources.fundo_titulo_equipe1
        Me.btnTotalPedidoTempoEquipeA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTotalPedidoTempoEquipeA.FlatAppearance.BorderSize = 0
        Me.btnTotalPedidoTempoEquipeA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTotalPedidoTempoEquipeA.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnTotalPedidoTempoEquipeA.ForeColor = System.Drawing.SystemColors.Control
        Me.btnTotalPedidoTempoEquipeA.Location = New System.Drawing.Point(4, 105)
        Me.btnTotalPedidoTempoEquipeA.Name = "btnTotalPedidoTempoEquipeA"
        Me.btnTotalPedidoTempoEquipeA.Size = New System.Drawing.Size(154, 48)
        Me.btnTotalPedidoTempoEquipeA.TabIndex = 10
        Me.btnTotalPedidoTempoEquipeA.Text = "Pedir Tempo"
        Me.btnTotalPedidoTempoEquipeA.UseVisualStyleBackColor = True
        '
        'pnlEquipeVisitante
        '
        Me.pnlEquipeVisitante.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlEquipeVisitante.Controls.Add(Me.btnSubExcepVisitante)
        Me.pnlEquipeVisitante.Controls.Add(Me.btnSubstituicoesVisitante)
        Me.pnlEquipeVisitante.Controls.Add(Me.dgvCapitaoVisitante)
        Me.pnlEquipeVisitante.Controls.Add(Me.dgvTitularVisitante)
        Me.pnlEquipeVisitante.Controls.Add(Me.panel20)
        Me.pnlEquipeVisitante.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlEquipeVisitante.Location = New System.Drawing.Point(807, 43)
        Me.pnlEquipeVisitante.Name = "pnlEquipeVisitante"
        Me.pnlEquipeVisitante.Size = New System.Drawing.Size(243, 547)
        Me.pnlEquipeVisitante.TabIndex = 11
        '
        'btnSubExcepVisitante
        '
        Me.btnSubExcepVisitante.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.btnSubExcepVisitante.ForeColor = System.Drawing.SystemColors.Control
        Me.btnSubExcepVisitante.Image = My.Resources.Resources.btn_equipe
        Me.btnSubExcepVisitante.Location = New System.Drawing.Point(1, 291)
        Me.btnSubExcepVisitante.Name = "btnSubExcepVisitante"
        Me.btnSubExcepVisitante.Size = New System.Drawing.Size(235, 47)
        Me.btnSubExcepVisitante.TabIndex = 13
        Me.btnSubExcepVisitante.Text = "Substituição Excepcional"
        Me.btnSubExcepVisitante.UseVisualStyleBackColor = True
        '
        'btnSubstituicoesVisitante
        '
        Me.btnSubstituicoesVisitante.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.btnSubstituicoesVisitante.ForeColor = System.Drawing.SystemColors.Control
        Me.btnSubstituicoesVisitante.Image = My.Resources.Resources.btn_equipe
        Me.btnSubstituicoesVisitante.Location = New System.Drawing.Point(1, 337)
        Me.btnSubstituicoesVisitante.Name = "btnSubstituicoesVisitante"
        Me.btnSubstituicoesVisitante.Size = New System.Drawing.Size(235, 47)
        Me.btnSubstituicoesVisitante.TabIndex = 12
        Me.btnSubstituicoesVisitante.Text = "Substituições neste Set:"
        Me.btnSubstituicoesVisitante.UseVisualStyleBackColor = True
        '
        'dgvCapitaoVisitante
        '
        Me.dgvCapitaoVisitante.AllowUserToAddRows = False
        Me.dgvCapitaoVisitante.AllowUserToDeleteRows = False
        Me.dgvCapitaoVisitante.AllowUserToOrderColumns = True
        Me.dgvCapitaoVisitante.AllowUserToResizeColumns = False
        Me.dgvCapitaoVisitante.AllowUserToResizeRows = False
        Me.dgvCapitaoVisitante.BackgroundColor = System.Drawing.SystemColors.ControlDarkDark
        Me.dgvCapitaoVisitante.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCapitaoVisitante.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        Me.dgvCapitaoVisitante.Enabled = False
        Me.dgvCapitaoVisitante.GridColor = System.Drawing.SystemColors.ControlDarkDark
        Me.dgvCapitaoVisitante.Location = New System.Drawing.Point(1, 0)
        Me.dgvCapitaoVisitante.Name = "dgvCapitaoVisitante"
        Me.dgvCapitaoVisitante.RowHeadersVisible = False
        Me.dgvCapitaoVisitante.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvCapitaoVisitante.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCapitaoVisitante.Size = New System.Drawing.Size(234, 43)
        Me.dgvCapitaoVisitante.TabIndex = 11
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "cod"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "num"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Nº"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 30
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "nom"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Capitão em Quadra"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 205
        '
        'dgvTitularVisitante
        '
        Me.dgvTitularVisitante.AllowUserToAddRows = False
        Me.dgvTitularVisitante.AllowUserToDeleteRows = False
        Me.dgvTitularVisitante.AllowUserToOrderColumns = True
        Me.dgvTitularVisitante.AllowUserToResizeColumns = False
        Me.dgvTitularVisitante.AllowUserToResizeRows = False
        Me.dgvTitularVisitante.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTitularVisitante.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvCcodTitularB, Me.dgvCnumTitularB, Me.dgvCPenalidadeB, Me.dgvCnomTitularB})
        Me.dgvTitularVisitante.Location = New System.Drawing.Point(1, 42)
        Me.dgvTitularVisitante.MultiSelect = False
        Me.dgvTitularVisitante.Name = "dgvTitularVisitante"
        Me.dgvTitularVisitante.ReadOnly = True
        Me.dgvTitularVisitante.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.dgvTitularVisitante.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvTitularVisitante.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvTitularVisitante.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTitularVisitante.Size = New System.Drawing.Size(234, 249)
        Me.dgvTitularVisitante.TabIndex = 11
        '
        'dgvCcodTitularB
        '
        Me.dgvCcodTitularB.DataPropertyName = "codAtleta"
        Me.dgvCcodTitularB.HeaderText = "cod"
        Me.dgvCcodTitularB.Name = "dgvCcodTitularB"
        Me.dgvCcodTitularB.ReadOnly = True
        Me.dgvCcodTitularB.Visible = False
        '
        'dgvCnumTitularB
        '
        Me.dgvCnumTitularB.DataPropertyName = "numAtleta"
        Me.dgvCnumTitularB.HeaderText = "Nº"
        Me.dgvCnumTitularB.Name = "dgvCnumTitularB"
        Me.dgvCnumTitularB.ReadOnly = True
        Me.dgvCnumTitularB.Width = 30
        '
        'dgvCPenalidadeB
        '
        Me.dgvCPenalidadeB.DataPropertyName = "iPenalidade"
        Me.dgvCPenalidadeB.HeaderText = "Penalidade"
        Me.dgvCPenalidadeB.Name = "dgvCPenalidadeB"
        Me.dgvCPenalidadeB.ReadOnly = True
        Me.dgvCPenalidadeB.Visible = False
        '
        'dgvCnomTitularB
        '
        Me.dgvCnomTitularB.DataPropertyName = "nomAtleta"
        Me.dgvCnomTitularB.HeaderText = "Reservas"
        Me.dgvCnomTitularB.Name = "dgvCnomTitularB"
        Me.dgvCnomTitularB.ReadOnly = True
        Me.dgvCnomTitularB.Width = 230
        '
        'panel20
        '
        Me.panel20.Controls.Add(Me.Label3)
        Me.panel20.Controls.Add(Me.BtnFalta1)
        Me.panel20.Controls.Add(Me.BtnExcluirTempo2)
        Me.panel20.Controls.Add(Me.dgvComissaoVisitante)
        Me.panel20.Controls.Add(Me.btnQtdPedidoTempoVisitante)
        Me.panel20.Controls.Add(Me.btnTotalPedidoTempoEquipeB)
        Me.panel20.Location = New System.Drawing.Point(0, 378)
        Me.panel20.Name = "panel20"
        Me.panel20.Size = New System.Drawing.Size(239, 161)
        Me.panel20.TabIndex = 7
        '
        'dgvComissaoVisitante
        '
        Me.dgvComissaoVisitante.AllowUserToAddRows = False
        Me.dgvComissaoVisitante.AllowUserToDeleteRows = False
        Me.dgvComissaoVisitante.AllowUserToOrderColumns = True
        Me.dgvComissaoVisitante.AllowUserToResizeColumns = False
        Me.dgvComissaoVisitante.AllowUserToResizeRows = False
        Me.dgvComissaoVisitante.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvComissaoVisitante.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvCcodProfB, Me.dgvCnomProfB, Me.dgvCiPenalidadeB})
        Me.dgvComissaoVisitante.Location = New System.Drawing.Point(0, 3)
        Me.dgvComissaoVisitante.MultiSelect = False
        Me.dgvComissaoVisitante.Name = "dgvComissaoVisitante"
        Me.dgvComissaoVisitante.ReadOnly = True
        Me.dgvComissaoVisitante.RowHeadersVisible = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.dgvComissaoVisitante.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvComissaoVisitante.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvComissaoVisitante.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvComissaoVisitante.Size = New System.Drawing.Size(236, 100)
        Me.dgvComissaoVisitante.TabIndex = 17
        '
        'dgvCcodProfB
        '
        Me.dgvCcodProfB.DataPropertyName = "codProfissional"
        Me.dgvCcodProfB.HeaderText = "cod"
        Me.dgvCcodProfB.Name = "dgvCcodProfB"
        Me.dgvCcodProfB.ReadOnly = True
        Me.dgvCcodProfB.Visible = False
        '
        'dgvCnomProfB
        '
        Me.dgvCnomProfB.DataPropertyName = "nomProfissional"
        Me.dgvCnomProfB.HeaderText = "Nome"
        Me.dgvCnomProfB.Name = "dgvCnomProfB"
        Me.dgvCnomProfB.ReadOnly = True
        Me.dgvCnomProfB.Width = 233
        '
        'dgvCiPenalidadeB
        '
        Me.dgvCiPenalidadeB.DataPropertyName = "iPenalidade"
        Me.dgvCiPenalidadeB.HeaderText = "penalidade"
        Me.dgvCiPenalidadeB.Name = "dgvCiPenalidadeB"
        Me.dgvCiPenalidadeB.ReadOnly = True
        Me.dgvCiPenalidadeB.Visible = False
        '
        'btnTotalPedidoTempoEquipeB
        '
        Me.btnTotalPedidoTempoEquipeB.BackgroundImage = My.Resources.Resources.fundo_titulo_equipe1
        Me.btnTotalPedidoTempoEquipeB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTotalPedidoTempoEquipeB.FlatAppearance.BorderSize = 0
        Me.btnTotalPedidoTempoEquipeB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTotalPedidoTempoEquipeB.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnTotalPedidoTempoEquipeB.ForeColor = System.Drawing.SystemColors.Control
        Me.btnTotalPedidoTempoEquipeB.Location = New System.Drawing.Point(4, 108)
        Me.btnTotalPedidoTempoEquipeB.Name = "btnTotalPedidoTempoEquipeB"
        Me.btnTotalPedidoTempoEquipeB.Size = New System.Drawing.Size(154, 48)
        Me.btnTotalPedidoTempoEquipeB.TabIndex = 10
        Me.btnTotalPedidoTempoEquipeB.Text = "Pedir Tempo"
        Me.btnTotalPedidoTempoEquipeB.UseVisualStyleBackColor = True
        '
        'panel23
        '
        Me.panel23.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel23.Controls.Add(Me.btnResumoTecnico)
        Me.panel23.Controls.Add(Me.btnPontoAPonto)
        Me.panel23.Controls.Add(Me.btnControleLibero)
        Me.panel23.Controls.Add(Me.btnVisualizarSumula)
        Me.panel23.Controls.Add(Me.btnIniciarJogo)
        Me.panel23.Controls.Add(Me.btnObservacao)
        Me.panel23.Controls.Add(Me.btnProtesto)
        Me.panel23.Controls.Add(Me.btnDesfazerAcao)
        Me.panel23.Controls.Add(Me.txtClick)
        Me.panel23.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panel23.Location = New System.Drawing.Point(237, 523)
        Me.panel23.Name = "panel23"
        Me.panel23.Size = New System.Drawing.Size(570, 67)
        Me.panel23.TabIndex = 14
        '
        'txtClick
        '
        Me.txtClick.Location = New System.Drawing.Point(463, 40)
        Me.txtClick.Name = "txtClick"
        Me.txtClick.Size = New System.Drawing.Size(22, 20)
        Me.txtClick.TabIndex = 35
        '
        'painelAcao2
        '
        Me.painelAcao2.BackColor = System.Drawing.Color.LightGray
        Me.painelAcao2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.painelAcao2.Controls.Add(Me.btnARcasa)
        Me.painelAcao2.Controls.Add(Me.btnSIcasa)
        Me.painelAcao2.Controls.Add(Me.btnARvisitante)
        Me.painelAcao2.Controls.Add(Me.btnSIvisitante)
        Me.painelAcao2.Controls.Add(Me.btnRedLiberoVisitante)
        Me.painelAcao2.Controls.Add(Me.btnRedLiberoCasa)
        Me.painelAcao2.Controls.Add(Me.pnlParciais)
        Me.painelAcao2.Controls.Add(Me.btnRetardoCasa)
        Me.painelAcao2.Controls.Add(Me.btnRetardoVisitante)
        Me.painelAcao2.Controls.Add(Me.btnPontoVisitante)
        Me.painelAcao2.Controls.Add(Me.btnFaltaDCasa)
        Me.painelAcao2.Controls.Add(Me.btnFaltaECasa)
        Me.painelAcao2.Controls.Add(Me.btnFaltaPCasa)
        Me.painelAcao2.Controls.Add(Me.btnFaltaACasa)
        Me.painelAcao2.Controls.Add(Me.btnFaltaDVisitante)
        Me.painelAcao2.Controls.Add(Me.btnFaltaEVisitante)
        Me.painelAcao2.Controls.Add(Me.btnFaltaPVisitante)
        Me.painelAcao2.Controls.Add(Me.btnFaltaAVisitante)
        Me.painelAcao2.Controls.Add(Me.btnPontoCasa)
        Me.painelAcao2.Controls.Add(Me.PnlQuadra)
        Me.painelAcao2.Dock = System.Windows.Forms.DockStyle.Top
        Me.painelAcao2.Location = New System.Drawing.Point(237, 43)
        Me.painelAcao2.Name = "painelAcao2"
        Me.painelAcao2.Size = New System.Drawing.Size(570, 398)
        Me.painelAcao2.TabIndex = 12
        '
        'btnARcasa
        '
        Me.btnARcasa.BackColor = System.Drawing.Color.Chocolate
        Me.btnARcasa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnARcasa.FlatAppearance.BorderSize = 0
        Me.btnARcasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnARcasa.ForeColor = System.Drawing.Color.White
        Me.btnARcasa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnARcasa.Location = New System.Drawing.Point(7, 354)
        Me.btnARcasa.Name = "btnARcasa"
        Me.btnARcasa.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.btnARcasa.Size = New System.Drawing.Size(67, 35)
        Me.btnARcasa.TabIndex = 38
        Me.btnARcasa.Text = "AR"
        Me.btnARcasa.UseVisualStyleBackColor = False
        '
        'btnSIcasa
        '
        Me.btnSIcasa.BackColor = System.Drawing.Color.Chocolate
        Me.btnSIcasa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSIcasa.FlatAppearance.BorderSize = 0
        Me.btnSIcasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSIcasa.ForeColor = System.Drawing.Color.White
        Me.btnSIcasa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSIcasa.Location = New System.Drawing.Point(7, 317)
        Me.btnSIcasa.Name = "btnSIcasa"
        Me.btnSIcasa.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.btnSIcasa.Size = New System.Drawing.Size(67, 35)
        Me.btnSIcasa.TabIndex = 37
        Me.btnSIcasa.Text = "SI"
        Me.btnSIcasa.UseVisualStyleBackColor = False
        '
        'btnARvisitante
        '
        Me.btnARvisitante.BackColor = System.Drawing.Color.Chocolate
        Me.btnARvisitante.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnARvisitante.FlatAppearance.BorderSize = 0
        Me.btnARvisitante.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnARvisitante.ForeColor = System.Drawing.Color.White
        Me.btnARvisitante.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnARvisitante.Location = New System.Drawing.Point(497, 354)
        Me.btnARvisitante.Name = "btnARvisitante"
        Me.btnARvisitante.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.btnARvisitante.Size = New System.Drawing.Size(67, 35)
        Me.btnARvisitante.TabIndex = 36
        Me.btnARvisitante.Text = "AR"
        Me.btnARvisitante.UseVisualStyleBackColor = False
        '
        'btnSIvisitante
        '
        Me.btnSIvisitante.BackColor = System.Drawing.Color.Chocolate
        Me.btnSIvisitante.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSIvisitante.FlatAppearance.BorderSize = 0
        Me.btnSIvisitante.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSIvisitante.ForeColor = System.Drawing.Color.White
        Me.btnSIvisitante.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSIvisitante.Location = New System.Drawing.Point(497, 317)
        Me.btnSIvisitante.Name = "btnSIvisitante"
        Me.btnSIvisitante.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.btnSIvisitante.Size = New System.Drawing.Size(67, 35)
        Me.btnSIvisitante.TabIndex = 35
        Me.btnSIvisitante.Text = "SI"
        Me.btnSIvisitante.UseVisualStyleBackColor = False
        '
        'btnRedLiberoVisitante
        '
        Me.btnRedLiberoVisitante.BackColor = System.Drawing.Color.DarkBlue
        Me.btnRedLiberoVisitante.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRedLiberoVisitante.FlatAppearance.BorderSize = 0
        Me.btnRedLiberoVisitante.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRedLiberoVisitante.ForeColor = System.Drawing.Color.White
        Me.btnRedLiberoVisitante.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRedLiberoVisitante.Location = New System.Drawing.Point(497, 87)
        Me.btnRedLiberoVisitante.Name = "btnRedLiberoVisitante"
        Me.btnRedLiberoVisitante.Size = New System.Drawing.Size(67, 40)
        Me.btnRedLiberoVisitante.TabIndex = 34
        Me.btnRedLiberoVisitante.Text = "Redesig. de Libero"
        Me.btnRedLiberoVisitante.UseVisualStyleBackColor = False
        '
        'btnRedLiberoCasa
        '
        Me.btnRedLiberoCasa.BackColor = System.Drawing.Color.DarkBlue
        Me.btnRedLiberoCasa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRedLiberoCasa.FlatAppearance.BorderSize = 0
        Me.btnRedLiberoCasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRedLiberoCasa.ForeColor = System.Drawing.Color.White
        Me.btnRedLiberoCasa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRedLiberoCasa.Location = New System.Drawing.Point(7, 87)
        Me.btnRedLiberoCasa.Name = "btnRedLiberoCasa"
        Me.btnRedLiberoCasa.Size = New System.Drawing.Size(67, 40)
        Me.btnRedLiberoCasa.TabIndex = 33
        Me.btnRedLiberoCasa.Text = "Redesig. de Libero"
        Me.btnRedLiberoCasa.UseVisualStyleBackColor = False
        '
        'pnlParciais
        '
        Me.pnlParciais.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.pnlParciais.Controls.Add(Me.pnlPlacar)
        Me.pnlParciais.Controls.Add(Me.lblParciais)
        Me.pnlParciais.Location = New System.Drawing.Point(81, 301)
        Me.pnlParciais.Name = "pnlParciais"
        Me.pnlParciais.Size = New System.Drawing.Size(409, 84)
        Me.pnlParciais.TabIndex = 32
        '
        'pnlPlacar
        '
        Me.pnlPlacar.Controls.Add(Me.dgvParcial)
        Me.pnlPlacar.Location = New System.Drawing.Point(0, 15)
        Me.pnlPlacar.Name = "pnlPlacar"
        Me.pnlPlacar.Size = New System.Drawing.Size(409, 68)
        Me.pnlPlacar.TabIndex = 33
        '
        'dgvParcial
        '
        Me.dgvParcial.AllowUserToAddRows = False
        Me.dgvParcial.AllowUserToDeleteRows = False
        Me.dgvParcial.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvParcial.Enabled = False
        Me.dgvParcial.Location = New System.Drawing.Point(0, 0)
        Me.dgvParcial.MultiSelect = False
        Me.dgvParcial.Name = "dgvParcial"
        Me.dgvParcial.ReadOnly = True
        Me.dgvParcial.RowHeadersVisible = False
        Me.dgvParcial.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvParcial.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvParcial.ShowEditingIcon = False
        Me.dgvParcial.ShowRowErrors = False
        Me.dgvParcial.Size = New System.Drawing.Size(409, 68)
        Me.dgvParcial.TabIndex = 0
        '
        'lblParciais
        '
        Me.lblParciais.AutoSize = True
        Me.lblParciais.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.lblParciais.Font = New System.Drawing.Font("Arial", 8.5!, System.Drawing.FontStyle.Bold)
        Me.lblParciais.ForeColor = System.Drawing.Color.Black
        Me.lblParciais.Location = New System.Drawing.Point(177, 1)
        Me.lblParciais.Name = "lblParciais"
        Me.lblParciais.Size = New System.Drawing.Size(54, 15)
        Me.lblParciais.TabIndex = 27
        Me.lblParciais.Text = "Parciais"
        '
        'btnRetardoCasa
        '
        Me.btnRetardoCasa.BackColor = System.Drawing.Color.Gold
        Me.btnRetardoCasa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRetardoCasa.FlatAppearance.BorderSize = 0
        Me.btnRetardoCasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRetardoCasa.ForeColor = System.Drawing.Color.Black
        Me.btnRetardoCasa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRetardoCasa.Location = New System.Drawing.Point(7, 130)
        Me.btnRetardoCasa.Name = "btnRetardoCasa"
        Me.btnRetardoCasa.Padding = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.btnRetardoCasa.Size = New System.Drawing.Size(67, 35)
        Me.btnRetardoCasa.TabIndex = 31
        Me.btnRetardoCasa.Text = "RETARDO"
        Me.btnRetardoCasa.UseVisualStyleBackColor = False
        '
        'btnRetardoVisitante
        '
        Me.btnRetardoVisitante.BackColor = System.Drawing.Color.Gold
        Me.btnRetardoVisitante.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRetardoVisitante.FlatAppearance.BorderSize = 0
        Me.btnRetardoVisitante.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRetardoVisitante.ForeColor = System.Drawing.Color.Black
        Me.btnRetardoVisitante.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRetardoVisitante.Location = New System.Drawing.Point(497, 130)
        Me.btnRetardoVisitante.Name = "btnRetardoVisitante"
        Me.btnRetardoVisitante.Padding = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.btnRetardoVisitante.Size = New System.Drawing.Size(67, 35)
        Me.btnRetardoVisitante.TabIndex = 30
        Me.btnRetardoVisitante.Text = "RETARDO"
        Me.btnRetardoVisitante.UseVisualStyleBackColor = False
        '
        'btnPontoVisitante
        '
        Me.btnPontoVisitante.BackColor = System.Drawing.Color.Green
        Me.btnPontoVisitante.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPontoVisitante.FlatAppearance.BorderSize = 0
        Me.btnPontoVisitante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPontoVisitante.ForeColor = System.Drawing.Color.Black
        Me.btnPontoVisitante.Image = CType(resources.GetObject("btnPontoVisitante.Image"), System.Drawing.Image)
        Me.btnPontoVisitante.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPontoVisitante.Location = New System.Drawing.Point(493, 9)
        Me.btnPontoVisitante.Name = "btnPontoVisitante"
        Me.btnPontoVisitante.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.btnPontoVisitante.Size = New System.Drawing.Size(74, 74)
        Me.btnPontoVisitante.TabIndex = 27
        Me.btnPontoVisitante.Text = "Ponto"
        Me.btnPontoVisitante.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPontoVisitante.UseVisualStyleBackColor = False
        '
        'btnFaltaDCasa
        '
        Me.btnFaltaDCasa.BackColor = System.Drawing.Color.Brown
        Me.btnFaltaDCasa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaDCasa.FlatAppearance.BorderSize = 0
        Me.btnFaltaDCasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaDCasa.ForeColor = System.Drawing.Color.White
        Me.btnFaltaDCasa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFaltaDCasa.Location = New System.Drawing.Point(7, 280)
        Me.btnFaltaDCasa.Name = "btnFaltaDCasa"
        Me.btnFaltaDCasa.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.btnFaltaDCasa.Size = New System.Drawing.Size(67, 35)
        Me.btnFaltaDCasa.TabIndex = 24
        Me.btnFaltaDCasa.Text = "D"
        Me.btnFaltaDCasa.UseVisualStyleBackColor = False
        '
        'btnFaltaECasa
        '
        Me.btnFaltaECasa.BackColor = System.Drawing.Color.Brown
        Me.btnFaltaECasa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaECasa.FlatAppearance.BorderSize = 0
        Me.btnFaltaECasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaECasa.ForeColor = System.Drawing.Color.White
        Me.btnFaltaECasa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFaltaECasa.Location = New System.Drawing.Point(7, 243)
        Me.btnFaltaECasa.Name = "btnFaltaECasa"
        Me.btnFaltaECasa.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.btnFaltaECasa.Size = New System.Drawing.Size(67, 35)
        Me.btnFaltaECasa.TabIndex = 23
        Me.btnFaltaECasa.Text = "E"
        Me.btnFaltaECasa.UseVisualStyleBackColor = False
        '
        'btnFaltaPCasa
        '
        Me.btnFaltaPCasa.BackColor = System.Drawing.Color.Brown
        Me.btnFaltaPCasa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaPCasa.FlatAppearance.BorderSize = 0
        Me.btnFaltaPCasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaPCasa.ForeColor = System.Drawing.Color.White
        Me.btnFaltaPCasa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFaltaPCasa.Location = New System.Drawing.Point(7, 205)
        Me.btnFaltaPCasa.Name = "btnFaltaPCasa"
        Me.btnFaltaPCasa.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.btnFaltaPCasa.Size = New System.Drawing.Size(67, 35)
        Me.btnFaltaPCasa.TabIndex = 22
        Me.btnFaltaPCasa.Text = "P"
        Me.btnFaltaPCasa.UseVisualStyleBackColor = False
        '
        'btnFaltaACasa
        '
        Me.btnFaltaACasa.BackColor = System.Drawing.Color.Gold
        Me.btnFaltaACasa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaACasa.FlatAppearance.BorderSize = 0
        Me.btnFaltaACasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaACasa.ForeColor = System.Drawing.Color.Black
        Me.btnFaltaACasa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFaltaACasa.Location = New System.Drawing.Point(7, 167)
        Me.btnFaltaACasa.Name = "btnFaltaACasa"
        Me.btnFaltaACasa.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.btnFaltaACasa.Size = New System.Drawing.Size(67, 35)
        Me.btnFaltaACasa.TabIndex = 21
        Me.btnFaltaACasa.Text = "A"
        Me.btnFaltaACasa.UseVisualStyleBackColor = False
        '
        'btnFaltaDVisitante
        '
        Me.btnFaltaDVisitante.BackColor = System.Drawing.Color.Brown
        Me.btnFaltaDVisitante.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaDVisitante.FlatAppearance.BorderSize = 0
        Me.btnFaltaDVisitante.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaDVisitante.ForeColor = System.Drawing.Color.White
        Me.btnFaltaDVisitante.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFaltaDVisitante.Location = New System.Drawing.Point(497, 280)
        Me.btnFaltaDVisitante.Name = "btnFaltaDVisitante"
        Me.btnFaltaDVisitante.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.btnFaltaDVisitante.Size = New System.Drawing.Size(67, 35)
        Me.btnFaltaDVisitante.TabIndex = 20
        Me.btnFaltaDVisitante.Text = "D"
        Me.btnFaltaDVisitante.UseVisualStyleBackColor = False
        '
        'btnFaltaEVisitante
        '
        Me.btnFaltaEVisitante.BackColor = System.Drawing.Color.Brown
        Me.btnFaltaEVisitante.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaEVisitante.FlatAppearance.BorderSize = 0
        Me.btnFaltaEVisitante.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaEVisitante.ForeColor = System.Drawing.Color.White
        Me.btnFaltaEVisitante.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFaltaEVisitante.Location = New System.Drawing.Point(497, 243)
        Me.btnFaltaEVisitante.Name = "btnFaltaEVisitante"
        Me.btnFaltaEVisitante.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.btnFaltaEVisitante.Size = New System.Drawing.Size(67, 35)
        Me.btnFaltaEVisitante.TabIndex = 19
        Me.btnFaltaEVisitante.Text = "E"
        Me.btnFaltaEVisitante.UseVisualStyleBackColor = False
        '
        'btnFaltaPVisitante
        '
        Me.btnFaltaPVisitante.BackColor = System.Drawing.Color.Brown
        Me.btnFaltaPVisitante.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaPVisitante.FlatAppearance.BorderSize = 0
        Me.btnFaltaPVisitante.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaPVisitante.ForeColor = System.Drawing.Color.White
        Me.btnFaltaPVisitante.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFaltaPVisitante.Location = New System.Drawing.Point(497, 205)
        Me.btnFaltaPVisitante.Name = "btnFaltaPVisitante"
        Me.btnFaltaPVisitante.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.btnFaltaPVisitante.Size = New System.Drawing.Size(67, 35)
        Me.btnFaltaPVisitante.TabIndex = 18
        Me.btnFaltaPVisitante.Text = "P"
        Me.btnFaltaPVisitante.UseVisualStyleBackColor = False
        '
        'btnFaltaAVisitante
        '
        Me.btnFaltaAVisitante.BackColor = System.Drawing.Color.Gold
        Me.btnFaltaAVisitante.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltaAVisitante.FlatAppearance.BorderSize = 0
        Me.btnFaltaAVisitante.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaAVisitante.ForeColor = System.Drawing.Color.Black
        Me.btnFaltaAVisitante.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFaltaAVisitante.Location = New System.Drawing.Point(497, 167)
        Me.btnFaltaAVisitante.Name = "btnFaltaAVisitante"
        Me.btnFaltaAVisitante.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.btnFaltaAVisitante.Size = New System.Drawing.Size(67, 35)
        Me.btnFaltaAVisitante.TabIndex = 17
        Me.btnFaltaAVisitante.Text = "A"
        Me.btnFaltaAVisitante.UseVisualStyleBackColor = False
        '
        'btnPontoCasa
        '
        Me.btnPontoCasa.BackColor = System.Drawing.Color.Green
        Me.btnPontoCasa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPontoCasa.FlatAppearance.BorderSize = 0
        Me.btnPontoCasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPontoCasa.ForeColor = System.Drawing.Color.Black
        Me.btnPontoCasa.Image = CType(resources.GetObject("btnPontoCasa.Image"), System.Drawing.Image)
        Me.btnPontoCasa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPontoCasa.Location = New System.Drawing.Point(3, 9)
        Me.btnPontoCasa.Name = "btnPontoCasa"
        Me.btnPontoCasa.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.btnPontoCasa.Size = New System.Drawing.Size(74, 74)
        Me.btnPontoCasa.TabIndex = 16
        Me.btnPontoCasa.Text = "Ponto"
        Me.btnPontoCasa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPontoCasa.UseVisualStyleBackColor = False
        '
        'PnlQuadra
        '
        Me.PnlQuadra.BackgroundImage = CType(resources.GetObject("PnlQuadra.BackgroundImage"), System.Drawing.Image)
        Me.PnlQuadra.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlQuadra.Controls.Add(Me.pbSaqueEsquerda)
        Me.PnlQuadra.Controls.Add(Me.LblC1)
        Me.PnlQuadra.Controls.Add(Me.pb1C)
        Me.PnlQuadra.Controls.Add(Me.pbSaqueDireita)
        Me.PnlQuadra.Controls.Add(Me.LblC6)
        Me.PnlQuadra.Controls.Add(Me.LblC5)
        Me.PnlQuadra.Controls.Add(Me.LblC4)
        Me.PnlQuadra.Controls.Add(Me.LblC3)
        Me.PnlQuadra.Controls.Add(Me.LblC2)
        Me.PnlQuadra.Controls.Add(Me.LblV6)
        Me.PnlQuadra.Controls.Add(Me.LblV5)
        Me.PnlQuadra.Controls.Add(Me.LblV4)
        Me.PnlQuadra.Controls.Add(Me.LblV3)
        Me.PnlQuadra.Controls.Add(Me.LblV2)
        Me.PnlQuadra.Controls.Add(Me.LblV1)
        Me.PnlQuadra.Controls.Add(Me.pb5C)
        Me.PnlQuadra.Controls.Add(Me.pb6C)
        Me.PnlQuadra.Controls.Add(Me.pb4C)
        Me.PnlQuadra.Controls.Add(Me.pb2C)
        Me.PnlQuadra.Controls.Add(Me.pb3C)
        Me.PnlQuadra.Controls.Add(Me.pb5V)
        Me.PnlQuadra.Controls.Add(Me.pb1V)
        Me.PnlQuadra.Controls.Add(Me.pb6V)
        Me.PnlQuadra.Controls.Add(Me.pb2V)
        Me.PnlQuadra.Controls.Add(Me.pb3V)
        Me.PnlQuadra.Controls.Add(Me.pb4V)
        Me.PnlQuadra.Location = New System.Drawing.Point(79, 2)
        Me.PnlQuadra.Name = "PnlQuadra"
        Me.PnlQuadra.Size = New System.Drawing.Size(412, 315)
        Me.PnlQuadra.TabIndex = 0
        '
        'pbSaqueEsquerda
        '
        Me.pbSaqueEsquerda.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSaqueEsquerda.BackColor = System.Drawing.Color.Transparent
        Me.pbSaqueEsquerda.BackgroundImage = My.Resources.Resources.Volleyball_icon
        Me.pbSaqueEsquerda.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbSaqueEsquerda.Location = New System.Drawing.Point(77, 252)
        Me.pbSaqueEsquerda.Name = "pbSaqueEsquerda"
        Me.pbSaqueEsquerda.Size = New System.Drawing.Size(22, 22)
        Me.pbSaqueEsquerda.TabIndex = 25
        Me.pbSaqueEsquerda.TabStop = False
        Me.pbSaqueEsquerda.Visible = False
        '
        'LblC1
        '
        Me.LblC1.AutoSize = True
        Me.LblC1.BackColor = System.Drawing.Color.Transparent
        Me.LblC1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblC1.Location = New System.Drawing.Point(52, 264)
        Me.LblC1.Name = "LblC1"
        Me.LblC1.Size = New System.Drawing.Size(17, 17)
        Me.LblC1.TabIndex = 19
        Me.LblC1.Text = "1"
        Me.LblC1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pb1C
        '
        Me.pb1C.BackColor = System.Drawing.Color.Transparent
        Me.pb1C.BackgroundImage = CType(resources.GetObject("pb1C.BackgroundImage"), System.Drawing.Image)
        Me.pb1C.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pb1C.Location = New System.Drawing.Point(44, 230)
        Me.pb1C.Name = "pb1C"
        Me.pb1C.Size = New System.Drawing.Size(35, 35)
        Me.pb1C.TabIndex = 10
        Me.pb1C.TabStop = False
        '
        'pbSaqueDireita
        '
        Me.pbSaqueDireita.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSaqueDireita.BackColor = System.Drawing.Color.Transparent
        Me.pbSaqueDireita.BackgroundImage = My.Resources.Resources.Volleyball_icon
        Me.pbSaqueDireita.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbSaqueDireita.Location = New System.Drawing.Point(306, 53)
        Me.pbSaqueDireita.Name = "pbSaqueDireita"
        Me.pbSaqueDireita.Size = New System.Drawing.Size(22, 22)
        Me.pbSaqueDireita.TabIndex = 26
        Me.pbSaqueDireita.TabStop = False
        Me.pbSaqueDireita.Visible = False
        '
        'LblC6
        '
        Me.LblC6.AutoSize = True
        Me.LblC6.BackColor = System.Drawing.Color.Transparent
        Me.LblC6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblC6.Location = New System.Drawing.Point(60, 169)
        Me.LblC6.Name = "LblC6"
        Me.LblC6.Size = New System.Drawing.Size(17, 17)
        Me.LblC6.TabIndex = 24
        Me.LblC6.Text = "6"
        Me.LblC6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblC5
        '
        Me.LblC5.AutoSize = True
        Me.LblC5.BackColor = System.Drawing.Color.Transparent
        Me.LblC5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblC5.Location = New System.Drawing.Point(60, 66)
        Me.LblC5.Name = "LblC5"
        Me.LblC5.Size = New System.Drawing.Size(17, 17)
        Me.LblC5.TabIndex = 23
        Me.LblC5.Text = "5"
        Me.LblC5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblC4
        '
        Me.LblC4.AutoSize = True
        Me.LblC4.BackColor = System.Drawing.Color.Transparent
        Me.LblC4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblC4.Location = New System.Drawing.Point(164, 68)
        Me.LblC4.Name = "LblC4"
        Me.LblC4.Size = New System.Drawing.Size(17, 17)
        Me.LblC4.TabIndex = 22
        Me.LblC4.Text = "4"
        Me.LblC4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblC3
        '
        Me.LblC3.AutoSize = True
        Me.LblC3.BackColor = System.Drawing.Color.Transparent
        Me.LblC3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblC3.Location = New System.Drawing.Point(174, 169)
        Me.LblC3.Name = "LblC3"
        Me.LblC3.Size = New System.Drawing.Size(17, 17)
        Me.LblC3.TabIndex = 21
        Me.LblC3.Text = "3"
        Me.LblC3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblC2
        '
        Me.LblC2.AutoSize = True
        Me.LblC2.BackColor = System.Drawing.Color.Transparent
        Me.LblC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblC2.Location = New System.Drawing.Point(162, 265)
        Me.LblC2.Name = "LblC2"
        Me.LblC2.Size = New System.Drawing.Size(17, 17)
        Me.LblC2.TabIndex = 20
        Me.LblC2.Text = "2"
        Me.LblC2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblV6
        '
        Me.LblV6.AutoSize = True
        Me.LblV6.BackColor = System.Drawing.Color.Transparent
        Me.LblV6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblV6.Location = New System.Drawing.Point(334, 168)
        Me.LblV6.Name = "LblV6"
        Me.LblV6.Size = New System.Drawing.Size(17, 17)
        Me.LblV6.TabIndex = 18
        Me.LblV6.Text = "6"
        Me.LblV6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblV5
        '
        Me.LblV5.AutoSize = True
        Me.LblV5.BackColor = System.Drawing.Color.Transparent
        Me.LblV5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblV5.Location = New System.Drawing.Point(346, 265)
        Me.LblV5.Name = "LblV5"
        Me.LblV5.Size = New System.Drawing.Size(17, 17)
        Me.LblV5.TabIndex = 17
        Me.LblV5.Text = "5"
        Me.LblV5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblV4
        '
        Me.LblV4.AutoSize = True
        Me.LblV4.BackColor = System.Drawing.Color.Transparent
        Me.LblV4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblV4.Location = New System.Drawing.Point(234, 265)
        Me.LblV4.Name = "LblV4"
        Me.LblV4.Size = New System.Drawing.Size(17, 17)
        Me.LblV4.TabIndex = 16
        Me.LblV4.Text = "4"
        Me.LblV4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblV3
        '
        Me.LblV3.AutoSize = True
        Me.LblV3.BackColor = System.Drawing.Color.Transparent
        Me.LblV3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblV3.Location = New System.Drawing.Point(224, 168)
        Me.LblV3.Name = "LblV3"
        Me.LblV3.Size = New System.Drawing.Size(17, 17)
        Me.LblV3.TabIndex = 15
        Me.LblV3.Text = "3"
        Me.LblV3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblV2
        '
        Me.LblV2.AutoSize = True
        Me.LblV2.BackColor = System.Drawing.Color.Transparent
        Me.LblV2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblV2.Location = New System.Drawing.Point(234, 68)
        Me.LblV2.Name = "LblV2"
        Me.LblV2.Size = New System.Drawing.Size(17, 17)
        Me.LblV2.TabIndex = 14
        Me.LblV2.Text = "2"
        Me.LblV2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblV1
        '
        Me.LblV1.AutoSize = True
        Me.LblV1.BackColor = System.Drawing.Color.Transparent
        Me.LblV1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblV1.Location = New System.Drawing.Point(335, 65)
        Me.LblV1.Name = "LblV1"
        Me.LblV1.Size = New System.Drawing.Size(17, 17)
        Me.LblV1.TabIndex = 13
        Me.LblV1.Text = "1"
        Me.LblV1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pb5C
        '
        Me.pb5C.BackColor = System.Drawing.Color.Transparent
        Me.pb5C.BackgroundImage = CType(resources.GetObject("pb5C.BackgroundImage"), System.Drawing.Image)
        Me.pb5C.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pb5C.Location = New System.Drawing.Point(50, 31)
        Me.pb5C.Name = "pb5C"
        Me.pb5C.Size = New System.Drawing.Size(35, 35)
        Me.pb5C.TabIndex = 12
        Me.pb5C.TabStop = False
        '
        'pb6C
        '
        Me.pb6C.BackColor = System.Drawing.Color.Transparent
        Me.pb6C.BackgroundImage = CType(resources.GetObject("pb6C.BackgroundImage"), System.Drawing.Image)
        Me.pb6C.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pb6C.Location = New System.Drawing.Point(52, 133)
        Me.pb6C.Name = "pb6C"
        Me.pb6C.Size = New System.Drawing.Size(35, 35)
        Me.pb6C.TabIndex = 11
        Me.pb6C.TabStop = False
        '
        'pb4C
        '
        Me.pb4C.BackColor = System.Drawing.Color.Transparent
        Me.pb4C.BackgroundImage = CType(resources.GetObject("pb4C.BackgroundImage"), System.Drawing.Image)
        Me.pb4C.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pb4C.Location = New System.Drawing.Point(154, 31)
        Me.pb4C.Name = "pb4C"
        Me.pb4C.Size = New System.Drawing.Size(35, 35)
        Me.pb4C.TabIndex = 9
        Me.pb4C.TabStop = False
        '
        'pb2C
        '
        Me.pb2C.BackColor = System.Drawing.Color.Transparent
        Me.pb2C.BackgroundImage = CType(resources.GetObject("pb2C.BackgroundImage"), System.Drawing.Image)
        Me.pb2C.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pb2C.Location = New System.Drawing.Point(154, 230)
        Me.pb2C.Name = "pb2C"
        Me.pb2C.Size = New System.Drawing.Size(35, 35)
        Me.pb2C.TabIndex = 8
        Me.pb2C.TabStop = False
        '
        'pb3C
        '
        Me.pb3C.BackColor = System.Drawing.Color.Transparent
        Me.pb3C.BackgroundImage = CType(resources.GetObject("pb3C.BackgroundImage"), System.Drawing.Image)
        Me.pb3C.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pb3C.Location = New System.Drawing.Point(164, 133)
        Me.pb3C.Name = "pb3C"
        Me.pb3C.Size = New System.Drawing.Size(35, 35)
        Me.pb3C.TabIndex = 7
        Me.pb3C.TabStop = False
        '
        'pb5V
        '
        Me.pb5V.BackColor = System.Drawing.Color.Transparent
        Me.pb5V.BackgroundImage = CType(resources.GetObject("pb5V.BackgroundImage"), System.Drawing.Image)
        Me.pb5V.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pb5V.Location = New System.Drawing.Point(336, 230)
        Me.pb5V.Name = "pb5V"
        Me.pb5V.Size = New System.Drawing.Size(35, 35)
        Me.pb5V.TabIndex = 6
        Me.pb5V.TabStop = False
        '
        'pb1V
        '
        Me.pb1V.BackColor = System.Drawing.Color.Transparent
        Me.pb1V.BackgroundImage = CType(resources.GetObject("pb1V.BackgroundImage"), System.Drawing.Image)
        Me.pb1V.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pb1V.Location = New System.Drawing.Point(326, 30)
        Me.pb1V.Name = "pb1V"
        Me.pb1V.Size = New System.Drawing.Size(35, 35)
        Me.pb1V.TabIndex = 5
        Me.pb1V.TabStop = False
        '
        'pb6V
        '
        Me.pb6V.BackColor = System.Drawing.Color.Transparent
        Me.pb6V.BackgroundImage = CType(resources.GetObject("pb6V.BackgroundImage"), System.Drawing.Image)
        Me.pb6V.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pb6V.Location = New System.Drawing.Point(325, 133)
        Me.pb6V.Name = "pb6V"
        Me.pb6V.Size = New System.Drawing.Size(35, 35)
        Me.pb6V.TabIndex = 4
        Me.pb6V.TabStop = False
        '
        'pb2V
        '
        Me.pb2V.BackColor = System.Drawing.Color.Transparent
        Me.pb2V.BackgroundImage = CType(resources.GetObject("pb2V.BackgroundImage"), System.Drawing.Image)
        Me.pb2V.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pb2V.Location = New System.Drawing.Point(224, 31)
        Me.pb2V.Name = "pb2V"
        Me.pb2V.Size = New System.Drawing.Size(35, 35)
        Me.pb2V.TabIndex = 3
        Me.pb2V.TabStop = False
        '
        'pb3V
        '
        Me.pb3V.BackColor = System.Drawing.Color.Transparent
        Me.pb3V.BackgroundImage = CType(resources.GetObject("pb3V.BackgroundImage"), System.Drawing.Image)
        Me.pb3V.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pb3V.Location = New System.Drawing.Point(214, 133)
        Me.pb3V.Name = "pb3V"
        Me.pb3V.Size = New System.Drawing.Size(35, 35)
        Me.pb3V.TabIndex = 2
        Me.pb3V.TabStop = False
        '
        'pb4V
        '
        Me.pb4V.BackColor = System.Drawing.Color.Transparent
        Me.pb4V.BackgroundImage = CType(resources.GetObject("pb4V.BackgroundImage"), System.Drawing.Image)
        Me.pb4V.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pb4V.Location = New System.Drawing.Point(224, 230)
        Me.pb4V.Name = "pb4V"
        Me.pb4V.Size = New System.Drawing.Size(35, 35)
        Me.pb4V.TabIndex = 1
        Me.pb4V.TabStop = False
        '
        'dataGridViewImageColumn1
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.White
        Me.dataGridViewImageColumn1.DefaultCellStyle = DataGridViewCellStyle8
        Me.dataGridViewImageColumn1.HeaderText = ""
        Me.dataGridViewImageColumn1.Name = "dataGridViewImageColumn1"
        Me.dataGridViewImageColumn1.ReadOnly = True
        Me.dataGridViewImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataGridViewImageColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dataGridViewImageColumn1.ToolTipText = "Excluir"
        Me.dataGridViewImageColumn1.Width = 22
        '
        'dgvAcoes
        '
        Me.dgvAcoes.AllowUserToAddRows = False
        Me.dgvAcoes.AllowUserToDeleteRows = False
        Me.dgvAcoes.AllowUserToResizeColumns = False
        Me.dgvAcoes.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvAcoes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAcoes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvCCodAJ, Me.dgvCnumTipoAcao, Me.btnDeletarAcao, Me.dgvCEtapa, Me.dgvCTempo, Me.dgvCFundamento, Me.dgvCNumCamisa, Me.dgvCTime})
        Me.dgvAcoes.Location = New System.Drawing.Point(237, 438)
        Me.dgvAcoes.MultiSelect = False
        Me.dgvAcoes.Name = "dgvAcoes"
        Me.dgvAcoes.ReadOnly = True
        Me.dgvAcoes.RowHeadersVisible = False
        Me.dgvAcoes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAcoes.Size = New System.Drawing.Size(570, 88)
        Me.dgvAcoes.TabIndex = 19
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
        Me.btnDeletarAcao.Visible = False
        Me.btnDeletarAcao.Width = 29
        '
        'dgvCEtapa
        '
        Me.dgvCEtapa.DataPropertyName = "num_etapa"
        Me.dgvCEtapa.FillWeight = 29.89193!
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
        Me.dgvCTempo.Visible = False
        '
        'dgvCFundamento
        '
        Me.dgvCFundamento.DataPropertyName = "Nom_Fundamento"
        Me.dgvCFundamento.FillWeight = 290.3554!
        Me.dgvCFundamento.HeaderText = "Ação"
        Me.dgvCFundamento.Name = "dgvCFundamento"
        Me.dgvCFundamento.ReadOnly = True
        Me.dgvCFundamento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dgvCNumCamisa
        '
        Me.dgvCNumCamisa.DataPropertyName = "Num_Camisa"
        Me.dgvCNumCamisa.FillWeight = 37.75713!
        Me.dgvCNumCamisa.HeaderText = "Camisa"
        Me.dgvCNumCamisa.Name = "dgvCNumCamisa"
        Me.dgvCNumCamisa.ReadOnly = True
        Me.dgvCNumCamisa.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dgvCTime
        '
        Me.dgvCTime.DataPropertyName = "Nom_Time"
        Me.dgvCTime.FillWeight = 41.99562!
        Me.dgvCTime.HeaderText = "Equipe"
        Me.dgvCTime.Name = "dgvCTime"
        Me.dgvCTime.ReadOnly = True
        Me.dgvCTime.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(520, 532)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(2, 50)
        Me.Panel2.TabIndex = 39
        '
        'btnResumoTecnico
        '
        Me.btnResumoTecnico.BackgroundImage = CType(resources.GetObject("btnResumoTecnico.BackgroundImage"), System.Drawing.Image)
        Me.btnResumoTecnico.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnResumoTecnico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnResumoTecnico.FlatAppearance.BorderSize = 0
        Me.btnResumoTecnico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnResumoTecnico.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnResumoTecnico.ForeColor = System.Drawing.Color.White
        Me.btnResumoTecnico.Location = New System.Drawing.Point(144, 38)
        Me.btnResumoTecnico.Name = "btnResumoTecnico"
        Me.btnResumoTecnico.Size = New System.Drawing.Size(125, 26)
        Me.btnResumoTecnico.TabIndex = 38
        Me.btnResumoTecnico.Text = "Resumo Técnico"
        Me.btnResumoTecnico.UseVisualStyleBackColor = True
        '
        'btnPontoAPonto
        '
        Me.btnPontoAPonto.BackgroundImage = CType(resources.GetObject("btnPontoAPonto.BackgroundImage"), System.Drawing.Image)
        Me.btnPontoAPonto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPontoAPonto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPontoAPonto.FlatAppearance.BorderSize = 0
        Me.btnPontoAPonto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPontoAPonto.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnPontoAPonto.ForeColor = System.Drawing.Color.White
        Me.btnPontoAPonto.Location = New System.Drawing.Point(9, 38)
        Me.btnPontoAPonto.Name = "btnPontoAPonto"
        Me.btnPontoAPonto.Size = New System.Drawing.Size(125, 26)
        Me.btnPontoAPonto.TabIndex = 37
        Me.btnPontoAPonto.Text = "Ponto a Ponto"
        Me.btnPontoAPonto.UseVisualStyleBackColor = True
        '
        'btnControleLibero
        '
        Me.btnControleLibero.BackgroundImage = CType(resources.GetObject("btnControleLibero.BackgroundImage"), System.Drawing.Image)
        Me.btnControleLibero.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnControleLibero.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnControleLibero.FlatAppearance.BorderSize = 0
        Me.btnControleLibero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnControleLibero.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnControleLibero.ForeColor = System.Drawing.Color.White
        Me.btnControleLibero.Location = New System.Drawing.Point(144, 8)
        Me.btnControleLibero.Name = "btnControleLibero"
        Me.btnControleLibero.Size = New System.Drawing.Size(125, 26)
        Me.btnControleLibero.TabIndex = 36
        Me.btnControleLibero.Text = "Controle de Libero"
        Me.btnControleLibero.UseVisualStyleBackColor = True
        '
        'btnVisualizarSumula
        '
        Me.btnVisualizarSumula.BackgroundImage = CType(resources.GetObject("btnVisualizarSumula.BackgroundImage"), System.Drawing.Image)
        Me.btnVisualizarSumula.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVisualizarSumula.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVisualizarSumula.FlatAppearance.BorderSize = 0
        Me.btnVisualizarSumula.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVisualizarSumula.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnVisualizarSumula.ForeColor = System.Drawing.Color.White
        Me.btnVisualizarSumula.Location = New System.Drawing.Point(9, 8)
        Me.btnVisualizarSumula.Name = "btnVisualizarSumula"
        Me.btnVisualizarSumula.Size = New System.Drawing.Size(125, 26)
        Me.btnVisualizarSumula.TabIndex = 21
        Me.btnVisualizarSumula.Text = "Súmula"
        Me.btnVisualizarSumula.UseVisualStyleBackColor = True
        '
        'btnIniciarJogo
        '
        Me.btnIniciarJogo.BackgroundImage = CType(resources.GetObject("btnIniciarJogo.BackgroundImage"), System.Drawing.Image)
        Me.btnIniciarJogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnIniciarJogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIniciarJogo.FlatAppearance.BorderSize = 0
        Me.btnIniciarJogo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIniciarJogo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnIniciarJogo.ForeColor = System.Drawing.Color.White
        Me.btnIniciarJogo.Location = New System.Drawing.Point(439, 38)
        Me.btnIniciarJogo.Name = "btnIniciarJogo"
        Me.btnIniciarJogo.Size = New System.Drawing.Size(125, 26)
        Me.btnIniciarJogo.TabIndex = 20
        Me.btnIniciarJogo.Text = "Iniciar Jogo"
        Me.btnIniciarJogo.UseVisualStyleBackColor = True
        '
        'btnObservacao
        '
        Me.btnObservacao.BackgroundImage = CType(resources.GetObject("btnObservacao.BackgroundImage"), System.Drawing.Image)
        Me.btnObservacao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnObservacao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnObservacao.Enabled = False
        Me.btnObservacao.FlatAppearance.BorderSize = 0
        Me.btnObservacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnObservacao.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnObservacao.ForeColor = System.Drawing.Color.White
        Me.btnObservacao.Location = New System.Drawing.Point(439, 8)
        Me.btnObservacao.Name = "btnObservacao"
        Me.btnObservacao.Size = New System.Drawing.Size(125, 26)
        Me.btnObservacao.TabIndex = 19
        Me.btnObservacao.Text = "Obs do Árbitro"
        Me.btnObservacao.UseVisualStyleBackColor = True
        '
        'btnProtesto
        '
        Me.btnProtesto.BackgroundImage = CType(resources.GetObject("btnProtesto.BackgroundImage"), System.Drawing.Image)
        Me.btnProtesto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnProtesto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProtesto.Enabled = False
        Me.btnProtesto.FlatAppearance.BorderSize = 0
        Me.btnProtesto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProtesto.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnProtesto.ForeColor = System.Drawing.Color.White
        Me.btnProtesto.Location = New System.Drawing.Point(299, 38)
        Me.btnProtesto.Name = "btnProtesto"
        Me.btnProtesto.Size = New System.Drawing.Size(125, 26)
        Me.btnProtesto.TabIndex = 17
        Me.btnProtesto.Text = "Inserir Protesto"
        Me.btnProtesto.UseVisualStyleBackColor = True
        '
        'btnDesfazerAcao
        '
        Me.btnDesfazerAcao.BackgroundImage = My.Resources.Resources.btn_alterar_capitao
        Me.btnDesfazerAcao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDesfazerAcao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDesfazerAcao.FlatAppearance.BorderSize = 0
        Me.btnDesfazerAcao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDesfazerAcao.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnDesfazerAcao.ForeColor = System.Drawing.Color.White
        Me.btnDesfazerAcao.Location = New System.Drawing.Point(299, 8)
        Me.btnDesfazerAcao.Name = "btnDesfazerAcao"
        Me.btnDesfazerAcao.Size = New System.Drawing.Size(125, 26)
        Me.btnDesfazerAcao.TabIndex = 13
        Me.btnDesfazerAcao.Text = "Undo"
        Me.btnDesfazerAcao.UseVisualStyleBackColor = True
        '
        'btnQtdPedidoTempoVisitante
        '
        Me.btnQtdPedidoTempoVisitante.BackgroundImage = My.Resources.Resources.fundo_faltas_jogador
        Me.btnQtdPedidoTempoVisitante.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnQtdPedidoTempoVisitante.FlatAppearance.BorderSize = 0
        Me.btnQtdPedidoTempoVisitante.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnQtdPedidoTempoVisitante.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnQtdPedidoTempoVisitante.ForeColor = System.Drawing.Color.White
        Me.btnQtdPedidoTempoVisitante.Location = New System.Drawing.Point(197, 108)
        Me.btnQtdPedidoTempoVisitante.Name = "btnQtdPedidoTempoVisitante"
        Me.btnQtdPedidoTempoVisitante.Size = New System.Drawing.Size(38, 48)
        Me.btnQtdPedidoTempoVisitante.TabIndex = 11
        Me.btnQtdPedidoTempoVisitante.Text = "0"
        Me.btnQtdPedidoTempoVisitante.UseVisualStyleBackColor = True
        '
        'btnQtdPedidoTempoCasa
        '
        Me.btnQtdPedidoTempoCasa.BackgroundImage = My.Resources.Resources.fundo_faltas_jogador
        Me.btnQtdPedidoTempoCasa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnQtdPedidoTempoCasa.FlatAppearance.BorderSize = 0
        Me.btnQtdPedidoTempoCasa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnQtdPedidoTempoCasa.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnQtdPedidoTempoCasa.ForeColor = System.Drawing.Color.White
        Me.btnQtdPedidoTempoCasa.Location = New System.Drawing.Point(197, 105)
        Me.btnQtdPedidoTempoCasa.Name = "btnQtdPedidoTempoCasa"
        Me.btnQtdPedidoTempoCasa.Size = New System.Drawing.Size(38, 48)
        Me.btnQtdPedidoTempoCasa.TabIndex = 8
        Me.btnQtdPedidoTempoCasa.Text = "0"
        Me.btnQtdPedidoTempoCasa.UseVisualStyleBackColor = True
        '
        'lblDelPedidoTempo1
        '
        Me.lblDelPedidoTempo1.AutoSize = True
        Me.lblDelPedidoTempo1.BackColor = System.Drawing.Color.DarkGray
        Me.lblDelPedidoTempo1.ForeColor = System.Drawing.Color.Black
        Me.lblDelPedidoTempo1.Location = New System.Drawing.Point(166, 105)
        Me.lblDelPedidoTempo1.Name = "lblDelPedidoTempo1"
        Me.lblDelPedidoTempo1.Size = New System.Drawing.Size(23, 13)
        Me.lblDelPedidoTempo1.TabIndex = 24
        Me.lblDelPedidoTempo1.Text = "Del"
        Me.lblDelPedidoTempo1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnLbl1
        '
        Me.btnLbl1._pkJogador = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnLbl1._Valor = 0
        Me.btnLbl1.BackgroundImage = My.Resources.Resources.fundo_faltas_jogador
        Me.btnLbl1.Enabled = False
        Me.btnLbl1.FlatAppearance.BorderSize = 0
        Me.btnLbl1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLbl1.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLbl1.ForeColor = System.Drawing.Color.White
        Me.btnLbl1.Location = New System.Drawing.Point(159, 105)
        Me.btnLbl1.Name = "btnLbl1"
        Me.btnLbl1.Size = New System.Drawing.Size(38, 13)
        Me.btnLbl1.TabIndex = 25
        Me.btnLbl1.UseVisualStyleBackColor = True
        '
        'BtnExcluirTempo1
        '
        Me.BtnExcluirTempo1._pkJogador = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.BtnExcluirTempo1._Valor = 0
        Me.BtnExcluirTempo1.BackgroundImage = My.Resources.Resources.fundo_faltas_jogador
        Me.BtnExcluirTempo1.FlatAppearance.BorderSize = 0
        Me.BtnExcluirTempo1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExcluirTempo1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.BtnExcluirTempo1.ForeColor = System.Drawing.Color.White
        Me.BtnExcluirTempo1.Image = My.Resources.Resources.botao_excluir
        Me.BtnExcluirTempo1.Location = New System.Drawing.Point(159, 118)
        Me.BtnExcluirTempo1.Name = "BtnExcluirTempo1"
        Me.BtnExcluirTempo1.Size = New System.Drawing.Size(38, 35)
        Me.BtnExcluirTempo1.TabIndex = 23
        Me.BtnExcluirTempo1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.DarkGray
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(166, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Del"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnFalta1
        '
        Me.BtnFalta1._pkJogador = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.BtnFalta1._Valor = 0
        Me.BtnFalta1.BackgroundImage = My.Resources.Resources.fundo_faltas_jogador
        Me.BtnFalta1.Enabled = False
        Me.BtnFalta1.FlatAppearance.BorderSize = 0
        Me.BtnFalta1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFalta1.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFalta1.ForeColor = System.Drawing.Color.White
        Me.BtnFalta1.Location = New System.Drawing.Point(159, 108)
        Me.BtnFalta1.Name = "BtnFalta1"
        Me.BtnFalta1.Size = New System.Drawing.Size(38, 13)
        Me.BtnFalta1.TabIndex = 28
        Me.BtnFalta1.UseVisualStyleBackColor = True
        '
        'BtnExcluirTempo2
        '
        Me.BtnExcluirTempo2._pkJogador = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.BtnExcluirTempo2._Valor = 0
        Me.BtnExcluirTempo2.BackgroundImage = My.Resources.Resources.fundo_faltas_jogador
        Me.BtnExcluirTempo2.FlatAppearance.BorderSize = 0
        Me.BtnExcluirTempo2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExcluirTempo2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.BtnExcluirTempo2.ForeColor = System.Drawing.Color.White
        Me.BtnExcluirTempo2.Image = My.Resources.Resources.botao_excluir
        Me.BtnExcluirTempo2.Location = New System.Drawing.Point(159, 121)
        Me.BtnExcluirTempo2.Name = "BtnExcluirTempo2"
        Me.BtnExcluirTempo2.Size = New System.Drawing.Size(38, 35)
        Me.BtnExcluirTempo2.TabIndex = 26
        Me.BtnExcluirTempo2.UseVisualStyleBackColor = True
        '
        'frmInputVlb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1050, 590)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.dgvAcoes)
        Me.Controls.Add(Me.panel23)
        Me.Controls.Add(Me.painelAcao2)
        Me.Controls.Add(Me.pnlEquipeVisitante)
        Me.Controls.Add(Me.pnlEquipeCasa)
        Me.Controls.Add(Me.panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInputVlb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Input"
        Me.panel1.ResumeLayout(False)
        Me.panel5.ResumeLayout(False)
        Me.panel5.PerformLayout()
        Me.pnlCronometro.ResumeLayout(False)
        Me.pnlCronometro.PerformLayout()
        Me.pnlEquipeCasa.ResumeLayout(False)
        CType(Me.dgvCapitaoCasa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTitularCasa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel3.ResumeLayout(False)
        Me.panel3.PerformLayout()
        CType(Me.dgvComissaoCasa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEquipeVisitante.ResumeLayout(False)
        CType(Me.dgvCapitaoVisitante, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTitularVisitante, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel20.ResumeLayout(False)
        Me.panel20.PerformLayout()
        CType(Me.dgvComissaoVisitante, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel23.ResumeLayout(False)
        Me.panel23.PerformLayout()
        Me.painelAcao2.ResumeLayout(False)
        Me.pnlParciais.ResumeLayout(False)
        Me.pnlParciais.PerformLayout()
        Me.pnlPlacar.ResumeLayout(False)
        CType(Me.dgvParcial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlQuadra.ResumeLayout(False)
        Me.PnlQuadra.PerformLayout()
        CType(Me.pbSaqueEsquerda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb1C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbSaqueDireita, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb5C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb6C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb4C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb2C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb3C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb5V, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb1V, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb6V, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb2V, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb3V, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb4V, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAcoes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
