Partial Class frmInputBasquete
    Inherits System.Windows.Forms.Form

    'Observação: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInputBasquete))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.panel5 = New System.Windows.Forms.Panel()
        Me.btnPeriodoAtual2 = New System.Windows.Forms.Button()
        Me.pnlCronometro = New System.Windows.Forms.Panel()
        Me.btnAjustaTempo = New System.Windows.Forms.Button()
        Me.btnRetTempo = New System.Windows.Forms.Button()
        Me.lblTempo = New System.Windows.Forms.Label()
        Me.btnAddTempo = New System.Windows.Forms.Button()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.btnPontosEquipeB = New System.Windows.Forms.Button()
        Me.btnPeriodoAtual1 = New System.Windows.Forms.Button()
        Me.btnRetornarPeriodo = New CalroLix.btnPadrao(Me.components)
        Me.btnProximoPeriodo = New CalroLix.btnPadrao(Me.components)
        Me.btnPontosEquipeA = New System.Windows.Forms.Button()
        Me.btnEquipeVisitante = New System.Windows.Forms.Button()
        Me.btnEquipeCasa = New System.Windows.Forms.Button()
        Me.pnlAcaoValor = New System.Windows.Forms.Panel()
        Me.pnlAcoes = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnAcaoValor = New System.Windows.Forms.Button()
        Me.btnAcaoValor1 = New System.Windows.Forms.Button()
        Me.btnAcaoValor2 = New System.Windows.Forms.Button()
        Me.btnAcaoValor3 = New System.Windows.Forms.Button()
        Me.btnAcaoValorC = New System.Windows.Forms.Button()
        Me.btnFaltaBancoB2 = New System.Windows.Forms.Button()
        Me.btnFaltaBancoBC = New System.Windows.Forms.Button()
        Me.btnFaltaTecnicaC2 = New System.Windows.Forms.Button()
        Me.btnFaltaTecnicaCC = New System.Windows.Forms.Button()
        Me.btnFaltaDesqualificanteD2 = New System.Windows.Forms.Button()
        Me.btnFaltaDesqualificanteDC = New System.Windows.Forms.Button()
        Me.btnFaltaBancoB1 = New System.Windows.Forms.Button()
        Me.btnFaltaTecnicaC1 = New System.Windows.Forms.Button()
        Me.btnFaltaDesqualificanteD1 = New System.Windows.Forms.Button()
        Me.pnlFaltaTime = New System.Windows.Forms.FlowLayoutPanel()
        Me.BtnAcao11 = New CalroLix.btnAcao(Me.components)
        Me.BtnAcao12 = New CalroLix.btnAcao(Me.components)
        Me.pnlEquipeCasa = New System.Windows.Forms.Panel()
        Me.btnFaltaEquipeCasa = New CalroLix.btnFalta(Me.components)
        Me.flowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnlJogadorCasa1 = New System.Windows.Forms.Panel()
        Me.btnJogadorC1 = New CalroLix.btnJogador(Me.components)
        Me.btnFaltaC1 = New CalroLix.btnFalta(Me.components)
        Me.pnlJogadorCasa2 = New System.Windows.Forms.Panel()
        Me.btnJogadorC2 = New CalroLix.btnJogador(Me.components)
        Me.btnFaltaC2 = New CalroLix.btnFalta(Me.components)
        Me.pnlJogadorCasa3 = New System.Windows.Forms.Panel()
        Me.btnJogadorC3 = New CalroLix.btnJogador(Me.components)
        Me.btnFaltaC3 = New CalroLix.btnFalta(Me.components)
        Me.pnlJogadorCasa4 = New System.Windows.Forms.Panel()
        Me.btnJogadorC4 = New CalroLix.btnJogador(Me.components)
        Me.btnFaltaC4 = New CalroLix.btnFalta(Me.components)
        Me.pnlJogadorCasa5 = New System.Windows.Forms.Panel()
        Me.btnJogadorC5 = New CalroLix.btnJogador(Me.components)
        Me.btnFaltaC5 = New CalroLix.btnFalta(Me.components)
        Me.panel3 = New System.Windows.Forms.Panel()
        Me.lblNomTecnicoCasa = New System.Windows.Forms.Label()
        Me.lblTitTecnicoCasa = New System.Windows.Forms.Label()
        Me.lblDelPedidoTempo1 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblFaltasAjC = New System.Windows.Forms.Label()
        Me.lblFaltasColetivasC = New System.Windows.Forms.Label()
        Me.btnLbl1 = New CalroLix.btnFalta(Me.components)
        Me.btnQtdPedidoTempoCasa = New CalroLix.btnFalta(Me.components)
        Me.BtnExcluirTempo1 = New CalroLix.btnFalta(Me.components)
        Me.btnTotalPedidoTempoEquipeA = New System.Windows.Forms.Button()
        Me.pnlEquipeVisitante = New System.Windows.Forms.Panel()
        Me.btnFaltaEquipeVisitante = New CalroLix.btnFalta(Me.components)
        Me.panel20 = New System.Windows.Forms.Panel()
        Me.lblNomTecnicoVisitante = New System.Windows.Forms.Label()
        Me.lblTitTecnicoVisitante = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblFaltasAjV = New System.Windows.Forms.Label()
        Me.lblFaltasColetivasV = New System.Windows.Forms.Label()
        Me.lblDelPedidoTempo2 = New System.Windows.Forms.Label()
        Me.btnLbl2 = New CalroLix.btnFalta(Me.components)
        Me.BtnExcluirTempo2 = New CalroLix.btnFalta(Me.components)
        Me.btnQtdPedidoTempoVisitante = New CalroLix.btnFalta(Me.components)
        Me.btnTotalPedidoTempoEquipeB = New System.Windows.Forms.Button()
        Me.txtClick = New System.Windows.Forms.TextBox()
        Me.flowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnlJogadorVisitante1 = New System.Windows.Forms.Panel()
        Me.btnFaltaV1 = New CalroLix.btnFalta(Me.components)
        Me.btnJogadorV1 = New CalroLix.btnJogador(Me.components)
        Me.pnlJogadorVisitante2 = New System.Windows.Forms.Panel()
        Me.btnJogadorV2 = New CalroLix.btnJogador(Me.components)
        Me.btnFaltaV2 = New CalroLix.btnFalta(Me.components)
        Me.pnlJogadorVisitante3 = New System.Windows.Forms.Panel()
        Me.btnJogadorV3 = New CalroLix.btnJogador(Me.components)
        Me.btnFaltaV3 = New CalroLix.btnFalta(Me.components)
        Me.pnlJogadorVisitante4 = New System.Windows.Forms.Panel()
        Me.btnJogadorV4 = New CalroLix.btnJogador(Me.components)
        Me.btnFaltaV4 = New CalroLix.btnFalta(Me.components)
        Me.pnlJogadorVisitante5 = New System.Windows.Forms.Panel()
        Me.btnJogadorV5 = New CalroLix.btnJogador(Me.components)
        Me.btnFaltaV5 = New CalroLix.btnFalta(Me.components)
        Me.panel22 = New System.Windows.Forms.Panel()
        Me.flowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label6 = New System.Windows.Forms.Label()
        Me.panel23 = New System.Windows.Forms.Panel()
        Me.btnFaltas = New CalroLix.btnPadrao(Me.components)
        Me.btnSubstituicao = New CalroLix.btnPadrao(Me.components)
        Me.btnVisualizarResumoTecnico = New CalroLix.btnPadrao(Me.components)
        Me.btnVisualizarSumula = New CalroLix.btnPadrao(Me.components)
        Me.btnFinalizarJogo = New CalroLix.btnPadrao(Me.components)
        Me.btnObservacao = New CalroLix.btnPadrao(Me.components)
        Me.btnProtesto = New CalroLix.btnPadrao(Me.components)
        Me.btnLanceALance = New CalroLix.btnPadrao(Me.components)
        Me.painelAcao2 = New System.Windows.Forms.Panel()
        Me.painelAcao = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnAcao1 = New CalroLix.btnAcao(Me.components)
        Me.btnAcao2 = New CalroLix.btnAcao(Me.components)
        Me.btnAcao3 = New CalroLix.btnAcao(Me.components)
        Me.btnAcao7 = New CalroLix.btnAcao(Me.components)
        Me.btnAcao10 = New CalroLix.btnAcao(Me.components)
        Me.btnAcao4 = New CalroLix.btnAcao(Me.components)
        Me.btnAcao5 = New CalroLix.btnAcao(Me.components)
        Me.btnAcao6 = New CalroLix.btnAcao(Me.components)
        Me.BtnAcao8 = New CalroLix.btnAcao(Me.components)
        Me.dataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.dvgAcoes = New System.Windows.Forms.DataGridView()
        Me.cod_atleta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cod_acao_jogo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tempo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnDeletarAcao = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Nom_Fundamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nom_Time = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Num_Camisa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nom_Atleta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnEditarAcao = New System.Windows.Forms.DataGridViewImageColumn()
        Me.QTD_TEMPO_JOGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DAT_INCLUSAO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panel1.SuspendLayout()
        Me.panel5.SuspendLayout()
        Me.pnlCronometro.SuspendLayout()
        Me.pnlAcaoValor.SuspendLayout()
        Me.pnlAcoes.SuspendLayout()
        Me.pnlFaltaTime.SuspendLayout()
        Me.pnlEquipeCasa.SuspendLayout()
        Me.flowLayoutPanel2.SuspendLayout()
        Me.pnlJogadorCasa1.SuspendLayout()
        Me.pnlJogadorCasa2.SuspendLayout()
        Me.pnlJogadorCasa3.SuspendLayout()
        Me.pnlJogadorCasa4.SuspendLayout()
        Me.pnlJogadorCasa5.SuspendLayout()
        Me.panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.pnlEquipeVisitante.SuspendLayout()
        Me.panel20.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.flowLayoutPanel3.SuspendLayout()
        Me.pnlJogadorVisitante1.SuspendLayout()
        Me.pnlJogadorVisitante2.SuspendLayout()
        Me.pnlJogadorVisitante3.SuspendLayout()
        Me.pnlJogadorVisitante4.SuspendLayout()
        Me.pnlJogadorVisitante5.SuspendLayout()
        Me.panel22.SuspendLayout()
        Me.panel23.SuspendLayout()
        Me.painelAcao2.SuspendLayout()
        Me.painelAcao.SuspendLayout()
        CType(Me.dvgAcoes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panel1
        '
        Me.panel1.Controls.Add(Me.panel5)
        Me.panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.panel1.Location = New System.Drawing.Point(0, 0)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(997, 43)
        Me.panel1.TabIndex = 6
        '
        'panel5
        '
        Me.panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.panel5.BackgroundImage = CType(resources.GetObject("panel5.BackgroundImage"), System.Drawing.Image)
        Me.panel5.Controls.Add(Me.btnPeriodoAtual2)
        Me.panel5.Controls.Add(Me.pnlCronometro)
        Me.panel5.Controls.Add(Me.btnPontosEquipeB)
        Me.panel5.Controls.Add(Me.btnPeriodoAtual1)
        Me.panel5.Controls.Add(Me.btnRetornarPeriodo)
        Me.panel5.Controls.Add(Me.btnProximoPeriodo)
        Me.panel5.Controls.Add(Me.btnPontosEquipeA)
        Me.panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panel5.Location = New System.Drawing.Point(0, -1)
        Me.panel5.Name = "panel5"
        Me.panel5.Size = New System.Drawing.Size(997, 44)
        Me.panel5.TabIndex = 1
        '
        'btnPeriodoAtual2
        '
        Me.btnPeriodoAtual2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.btnPeriodoAtual2.BackgroundImage = CType(resources.GetObject("btnPeriodoAtual2.BackgroundImage"), System.Drawing.Image)
        Me.btnPeriodoAtual2.FlatAppearance.BorderSize = 0
        Me.btnPeriodoAtual2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPeriodoAtual2.Font = New System.Drawing.Font("Arial", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnPeriodoAtual2.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPeriodoAtual2.Location = New System.Drawing.Point(245, 0)
        Me.btnPeriodoAtual2.Name = "btnPeriodoAtual2"
        Me.btnPeriodoAtual2.Size = New System.Drawing.Size(60, 44)
        Me.btnPeriodoAtual2.TabIndex = 17
        Me.btnPeriodoAtual2.Text = "P1"
        Me.btnPeriodoAtual2.UseVisualStyleBackColor = True
        '
        'pnlCronometro
        '
        Me.pnlCronometro.BackgroundImage = CType(resources.GetObject("pnlCronometro.BackgroundImage"), System.Drawing.Image)
        Me.pnlCronometro.Controls.Add(Me.btnAjustaTempo)
        Me.pnlCronometro.Controls.Add(Me.btnRetTempo)
        Me.pnlCronometro.Controls.Add(Me.lblTempo)
        Me.pnlCronometro.Controls.Add(Me.btnAddTempo)
        Me.pnlCronometro.Controls.Add(Me.btnStart)
        Me.pnlCronometro.Location = New System.Drawing.Point(381, 0)
        Me.pnlCronometro.Name = "pnlCronometro"
        Me.pnlCronometro.Size = New System.Drawing.Size(296, 42)
        Me.pnlCronometro.TabIndex = 12
        Me.pnlCronometro.Visible = False
        '
        'btnAjustaTempo
        '
        Me.btnAjustaTempo.BackColor = System.Drawing.Color.LightGray
        Me.btnAjustaTempo.Enabled = False
        Me.btnAjustaTempo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAjustaTempo.ForeColor = System.Drawing.Color.Black
        Me.btnAjustaTempo.Location = New System.Drawing.Point(236, 3)
        Me.btnAjustaTempo.Name = "btnAjustaTempo"
        Me.btnAjustaTempo.Size = New System.Drawing.Size(54, 36)
        Me.btnAjustaTempo.TabIndex = 18
        Me.btnAjustaTempo.Text = "Tempo"
        Me.btnAjustaTempo.UseVisualStyleBackColor = False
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
        Me.btnStart.Enabled = False
        Me.btnStart.ForeColor = System.Drawing.SystemColors.Control
        Me.btnStart.Image = My.Resources.Resources.btn_start
        Me.btnStart.Location = New System.Drawing.Point(3, 3)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(45, 36)
        Me.btnStart.TabIndex = 14
        Me.btnStart.UseVisualStyleBackColor = False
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
        Me.btnPontosEquipeB.Location = New System.Drawing.Point(869, 0)
        Me.btnPontosEquipeB.Name = "btnPontosEquipeB"
        Me.btnPontosEquipeB.Size = New System.Drawing.Size(68, 40)
        Me.btnPontosEquipeB.TabIndex = 5
        Me.btnPontosEquipeB.Text = "0"
        Me.btnPontosEquipeB.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPontosEquipeB.UseVisualStyleBackColor = False
        '
        'btnPeriodoAtual1
        '
        Me.btnPeriodoAtual1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.btnPeriodoAtual1.BackgroundImage = CType(resources.GetObject("btnPeriodoAtual1.BackgroundImage"), System.Drawing.Image)
        Me.btnPeriodoAtual1.FlatAppearance.BorderSize = 0
        Me.btnPeriodoAtual1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPeriodoAtual1.Font = New System.Drawing.Font("Arial", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnPeriodoAtual1.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPeriodoAtual1.Location = New System.Drawing.Point(692, 0)
        Me.btnPeriodoAtual1.Name = "btnPeriodoAtual1"
        Me.btnPeriodoAtual1.Size = New System.Drawing.Size(60, 44)
        Me.btnPeriodoAtual1.TabIndex = 4
        Me.btnPeriodoAtual1.Text = "P1"
        Me.btnPeriodoAtual1.UseVisualStyleBackColor = True
        '
        'btnRetornarPeriodo
        '
        Me.btnRetornarPeriodo.BackColor = System.Drawing.Color.Transparent
        Me.btnRetornarPeriodo.BackgroundImage = My.Resources.Resources.botao_periodo_anterior
        Me.btnRetornarPeriodo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRetornarPeriodo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRetornarPeriodo.FlatAppearance.BorderSize = 0
        Me.btnRetornarPeriodo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRetornarPeriodo.ForeColor = System.Drawing.Color.White
        Me.btnRetornarPeriodo.Location = New System.Drawing.Point(134, 0)
        Me.btnRetornarPeriodo.Name = "btnRetornarPeriodo"
        Me.btnRetornarPeriodo.Size = New System.Drawing.Size(105, 40)
        Me.btnRetornarPeriodo.TabIndex = 15
        Me.btnRetornarPeriodo.UseVisualStyleBackColor = False
        '
        'btnProximoPeriodo
        '
        Me.btnProximoPeriodo.BackColor = System.Drawing.Color.Transparent
        Me.btnProximoPeriodo.BackgroundImage = My.Resources.Resources.botao_prox_periodo
        Me.btnProximoPeriodo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnProximoPeriodo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProximoPeriodo.FlatAppearance.BorderSize = 0
        Me.btnProximoPeriodo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProximoPeriodo.ForeColor = System.Drawing.Color.White
        Me.btnProximoPeriodo.Location = New System.Drawing.Point(758, 0)
        Me.btnProximoPeriodo.Name = "btnProximoPeriodo"
        Me.btnProximoPeriodo.Size = New System.Drawing.Size(105, 40)
        Me.btnProximoPeriodo.TabIndex = 16
        Me.btnProximoPeriodo.UseVisualStyleBackColor = False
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
        Me.btnPontosEquipeA.Location = New System.Drawing.Point(60, 0)
        Me.btnPontosEquipeA.Name = "btnPontosEquipeA"
        Me.btnPontosEquipeA.Size = New System.Drawing.Size(68, 40)
        Me.btnPontosEquipeA.TabIndex = 3
        Me.btnPontosEquipeA.Text = "0"
        Me.btnPontosEquipeA.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPontosEquipeA.UseVisualStyleBackColor = True
        '
        'btnEquipeVisitante
        '
        Me.btnEquipeVisitante.BackgroundImage = My.Resources.Resources.btn_equipe
        Me.btnEquipeVisitante.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEquipeVisitante.FlatAppearance.BorderSize = 0
        Me.btnEquipeVisitante.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEquipeVisitante.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnEquipeVisitante.ForeColor = System.Drawing.Color.AliceBlue
        Me.btnEquipeVisitante.Location = New System.Drawing.Point(1, 4)
        Me.btnEquipeVisitante.Name = "btnEquipeVisitante"
        Me.btnEquipeVisitante.Size = New System.Drawing.Size(197, 44)
        Me.btnEquipeVisitante.TabIndex = 7
        Me.btnEquipeVisitante.Text = "N/A"
        Me.btnEquipeVisitante.UseVisualStyleBackColor = True
        '
        'btnEquipeCasa
        '
        Me.btnEquipeCasa.BackgroundImage = My.Resources.Resources.btn_equipe
        Me.btnEquipeCasa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEquipeCasa.FlatAppearance.BorderSize = 0
        Me.btnEquipeCasa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEquipeCasa.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnEquipeCasa.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnEquipeCasa.Location = New System.Drawing.Point(1, 4)
        Me.btnEquipeCasa.Name = "btnEquipeCasa"
        Me.btnEquipeCasa.Size = New System.Drawing.Size(197, 44)
        Me.btnEquipeCasa.TabIndex = 6
        Me.btnEquipeCasa.Text = "N/A"
        Me.btnEquipeCasa.UseVisualStyleBackColor = True
        '
        'pnlAcaoValor
        '
        Me.pnlAcaoValor.Controls.Add(Me.pnlAcoes)
        Me.pnlAcaoValor.Controls.Add(Me.pnlFaltaTime)
        Me.pnlAcaoValor.Location = New System.Drawing.Point(0, 1)
        Me.pnlAcaoValor.Name = "pnlAcaoValor"
        Me.pnlAcaoValor.Size = New System.Drawing.Size(515, 170)
        Me.pnlAcaoValor.TabIndex = 10
        Me.pnlAcaoValor.Visible = False
        '
        'pnlAcoes
        '
        Me.pnlAcoes.BackColor = System.Drawing.Color.Transparent
        Me.pnlAcoes.Controls.Add(Me.btnAcaoValor)
        Me.pnlAcoes.Controls.Add(Me.btnAcaoValor1)
        Me.pnlAcoes.Controls.Add(Me.btnAcaoValor2)
        Me.pnlAcoes.Controls.Add(Me.btnAcaoValor3)
        Me.pnlAcoes.Controls.Add(Me.btnAcaoValorC)
        Me.pnlAcoes.Controls.Add(Me.btnFaltaBancoB2)
        Me.pnlAcoes.Controls.Add(Me.btnFaltaBancoBC)
        Me.pnlAcoes.Controls.Add(Me.btnFaltaTecnicaC2)
        Me.pnlAcoes.Controls.Add(Me.btnFaltaTecnicaCC)
        Me.pnlAcoes.Controls.Add(Me.btnFaltaDesqualificanteD2)
        Me.pnlAcoes.Controls.Add(Me.btnFaltaDesqualificanteDC)
        Me.pnlAcoes.Controls.Add(Me.btnFaltaBancoB1)
        Me.pnlAcoes.Controls.Add(Me.btnFaltaTecnicaC1)
        Me.pnlAcoes.Controls.Add(Me.btnFaltaDesqualificanteD1)
        Me.pnlAcoes.Location = New System.Drawing.Point(8, 3)
        Me.pnlAcoes.Name = "pnlAcoes"
        Me.pnlAcoes.Size = New System.Drawing.Size(501, 163)
        Me.pnlAcoes.TabIndex = 9
        '
        'btnAcaoValor
        '
        Me.btnAcaoValor.BackgroundImage = My.Resources.Resources.Fundo_Botao_Padrao_Panel
        Me.btnAcaoValor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAcaoValor.FlatAppearance.BorderSize = 0
        Me.btnAcaoValor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAcaoValor.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAcaoValor.ForeColor = System.Drawing.Color.Brown
        Me.btnAcaoValor.Location = New System.Drawing.Point(3, 3)
        Me.btnAcaoValor.Name = "btnAcaoValor"
        Me.btnAcaoValor.Size = New System.Drawing.Size(81, 77)
        Me.btnAcaoValor.TabIndex = 9
        Me.btnAcaoValor.Tag = "P"
        Me.btnAcaoValor.Text = "P"
        Me.btnAcaoValor.UseVisualStyleBackColor = True
        '
        'btnAcaoValor1
        '
        Me.btnAcaoValor1.BackgroundImage = My.Resources.Resources.btn_1
        Me.btnAcaoValor1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAcaoValor1.FlatAppearance.BorderSize = 0
        Me.btnAcaoValor1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAcaoValor1.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAcaoValor1.ForeColor = System.Drawing.Color.Brown
        Me.btnAcaoValor1.Location = New System.Drawing.Point(90, 3)
        Me.btnAcaoValor1.Name = "btnAcaoValor1"
        Me.btnAcaoValor1.Size = New System.Drawing.Size(81, 77)
        Me.btnAcaoValor1.TabIndex = 5
        Me.btnAcaoValor1.UseVisualStyleBackColor = True
        '
        'btnAcaoValor2
        '
        Me.btnAcaoValor2.BackgroundImage = My.Resources.Resources.btn_2
        Me.btnAcaoValor2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAcaoValor2.FlatAppearance.BorderSize = 0
        Me.btnAcaoValor2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAcaoValor2.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAcaoValor2.ForeColor = System.Drawing.Color.Brown
        Me.btnAcaoValor2.Location = New System.Drawing.Point(177, 3)
        Me.btnAcaoValor2.Name = "btnAcaoValor2"
        Me.btnAcaoValor2.Size = New System.Drawing.Size(81, 77)
        Me.btnAcaoValor2.TabIndex = 6
        Me.btnAcaoValor2.UseVisualStyleBackColor = True
        '
        'btnAcaoValor3
        '
        Me.btnAcaoValor3.BackgroundImage = My.Resources.Resources.btn_3
        Me.btnAcaoValor3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAcaoValor3.FlatAppearance.BorderSize = 0
        Me.btnAcaoValor3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAcaoValor3.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAcaoValor3.ForeColor = System.Drawing.Color.Brown
        Me.btnAcaoValor3.Location = New System.Drawing.Point(264, 3)
        Me.btnAcaoValor3.Name = "btnAcaoValor3"
        Me.btnAcaoValor3.Size = New System.Drawing.Size(81, 77)
        Me.btnAcaoValor3.TabIndex = 7
        Me.btnAcaoValor3.UseVisualStyleBackColor = True
        '
        'btnAcaoValorC
        '
        Me.btnAcaoValorC.BackgroundImage = My.Resources.Resources.btn_c
        Me.btnAcaoValorC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAcaoValorC.FlatAppearance.BorderSize = 0
        Me.btnAcaoValorC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAcaoValorC.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAcaoValorC.ForeColor = System.Drawing.Color.Brown
        Me.btnAcaoValorC.Location = New System.Drawing.Point(351, 3)
        Me.btnAcaoValorC.Name = "btnAcaoValorC"
        Me.btnAcaoValorC.Size = New System.Drawing.Size(81, 77)
        Me.btnAcaoValorC.TabIndex = 8
        Me.btnAcaoValorC.UseVisualStyleBackColor = True
        '
        'btnFaltaBancoB2
        '
        Me.btnFaltaBancoB2.BackgroundImage = My.Resources.Resources.Fundo_Botao_Padrao_Panel
        Me.btnFaltaBancoB2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFaltaBancoB2.FlatAppearance.BorderSize = 0
        Me.btnFaltaBancoB2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaBancoB2.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaBancoB2.ForeColor = System.Drawing.Color.Brown
        Me.btnFaltaBancoB2.Location = New System.Drawing.Point(3, 86)
        Me.btnFaltaBancoB2.Name = "btnFaltaBancoB2"
        Me.btnFaltaBancoB2.Size = New System.Drawing.Size(81, 77)
        Me.btnFaltaBancoB2.TabIndex = 10
        Me.btnFaltaBancoB2.Tag = "82982f46-4f41-452f-a217-ca90d73b48c6"
        Me.btnFaltaBancoB2.Text = "B2"
        Me.btnFaltaBancoB2.UseVisualStyleBackColor = True
        Me.btnFaltaBancoB2.Visible = False
        '
        'btnFaltaBancoBC
        '
        Me.btnFaltaBancoBC.BackgroundImage = My.Resources.Resources.Fundo_Botao_Padrao_Panel
        Me.btnFaltaBancoBC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFaltaBancoBC.FlatAppearance.BorderSize = 0
        Me.btnFaltaBancoBC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaBancoBC.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaBancoBC.ForeColor = System.Drawing.Color.Brown
        Me.btnFaltaBancoBC.Location = New System.Drawing.Point(90, 86)
        Me.btnFaltaBancoBC.Name = "btnFaltaBancoBC"
        Me.btnFaltaBancoBC.Size = New System.Drawing.Size(81, 77)
        Me.btnFaltaBancoBC.TabIndex = 11
        Me.btnFaltaBancoBC.Tag = "d1e8323c-bc67-4c22-a504-3155d9a1a238"
        Me.btnFaltaBancoBC.Text = "BC"
        Me.btnFaltaBancoBC.UseVisualStyleBackColor = True
        Me.btnFaltaBancoBC.Visible = False
        '
        'btnFaltaTecnicaC2
        '
        Me.btnFaltaTecnicaC2.BackgroundImage = My.Resources.Resources.Fundo_Botao_Padrao_Panel
        Me.btnFaltaTecnicaC2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFaltaTecnicaC2.FlatAppearance.BorderSize = 0
        Me.btnFaltaTecnicaC2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaTecnicaC2.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaTecnicaC2.ForeColor = System.Drawing.Color.Brown
        Me.btnFaltaTecnicaC2.Location = New System.Drawing.Point(177, 86)
        Me.btnFaltaTecnicaC2.Name = "btnFaltaTecnicaC2"
        Me.btnFaltaTecnicaC2.Size = New System.Drawing.Size(81, 77)
        Me.btnFaltaTecnicaC2.TabIndex = 12
        Me.btnFaltaTecnicaC2.Tag = "5a493874-0cb2-41c5-b226-cf2b45993dc2"
        Me.btnFaltaTecnicaC2.Text = "C2"
        Me.btnFaltaTecnicaC2.UseVisualStyleBackColor = True
        Me.btnFaltaTecnicaC2.Visible = False
        '
        'btnFaltaTecnicaCC
        '
        Me.btnFaltaTecnicaCC.BackgroundImage = My.Resources.Resources.Fundo_Botao_Padrao_Panel
        Me.btnFaltaTecnicaCC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFaltaTecnicaCC.FlatAppearance.BorderSize = 0
        Me.btnFaltaTecnicaCC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaTecnicaCC.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaTecnicaCC.ForeColor = System.Drawing.Color.Brown
        Me.btnFaltaTecnicaCC.Location = New System.Drawing.Point(264, 86)
        Me.btnFaltaTecnicaCC.Name = "btnFaltaTecnicaCC"
        Me.btnFaltaTecnicaCC.Size = New System.Drawing.Size(81, 77)
        Me.btnFaltaTecnicaCC.TabIndex = 13
        Me.btnFaltaTecnicaCC.Tag = "5f0f9f99-4bf0-4d89-9f0a-a902856fc797"
        Me.btnFaltaTecnicaCC.Text = "CC"
        Me.btnFaltaTecnicaCC.UseVisualStyleBackColor = True
        Me.btnFaltaTecnicaCC.Visible = False
        '
        'btnFaltaDesqualificanteD2
        '
        Me.btnFaltaDesqualificanteD2.BackgroundImage = My.Resources.Resources.Fundo_Botao_Padrao_Panel
        Me.btnFaltaDesqualificanteD2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFaltaDesqualificanteD2.FlatAppearance.BorderSize = 0
        Me.btnFaltaDesqualificanteD2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaDesqualificanteD2.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaDesqualificanteD2.ForeColor = System.Drawing.Color.Brown
        Me.btnFaltaDesqualificanteD2.Location = New System.Drawing.Point(351, 86)
        Me.btnFaltaDesqualificanteD2.Name = "btnFaltaDesqualificanteD2"
        Me.btnFaltaDesqualificanteD2.Size = New System.Drawing.Size(81, 77)
        Me.btnFaltaDesqualificanteD2.TabIndex = 36
        Me.btnFaltaDesqualificanteD2.Tag = "5a493874-0cb2-41c5-b226-cf2b45993dc2"
        Me.btnFaltaDesqualificanteD2.Text = "D2"
        Me.btnFaltaDesqualificanteD2.UseVisualStyleBackColor = True
        Me.btnFaltaDesqualificanteD2.Visible = False
        '
        'btnFaltaDesqualificanteDC
        '
        Me.btnFaltaDesqualificanteDC.BackgroundImage = My.Resources.Resources.Fundo_Botao_Padrao_Panel
        Me.btnFaltaDesqualificanteDC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFaltaDesqualificanteDC.FlatAppearance.BorderSize = 0
        Me.btnFaltaDesqualificanteDC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaDesqualificanteDC.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaDesqualificanteDC.ForeColor = System.Drawing.Color.Brown
        Me.btnFaltaDesqualificanteDC.Location = New System.Drawing.Point(3, 169)
        Me.btnFaltaDesqualificanteDC.Name = "btnFaltaDesqualificanteDC"
        Me.btnFaltaDesqualificanteDC.Size = New System.Drawing.Size(81, 77)
        Me.btnFaltaDesqualificanteDC.TabIndex = 37
        Me.btnFaltaDesqualificanteDC.Tag = "5f0f9f99-4bf0-4d89-9f0a-a902856fc797"
        Me.btnFaltaDesqualificanteDC.Text = "DC"
        Me.btnFaltaDesqualificanteDC.UseVisualStyleBackColor = True
        Me.btnFaltaDesqualificanteDC.Visible = False
        '
        'btnFaltaBancoB1
        '
        Me.btnFaltaBancoB1.BackgroundImage = My.Resources.Resources.Fundo_Botao_Padrao_Panel
        Me.btnFaltaBancoB1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFaltaBancoB1.FlatAppearance.BorderSize = 0
        Me.btnFaltaBancoB1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaBancoB1.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaBancoB1.ForeColor = System.Drawing.Color.Brown
        Me.btnFaltaBancoB1.Location = New System.Drawing.Point(90, 169)
        Me.btnFaltaBancoB1.Name = "btnFaltaBancoB1"
        Me.btnFaltaBancoB1.Size = New System.Drawing.Size(81, 77)
        Me.btnFaltaBancoB1.TabIndex = 38
        Me.btnFaltaBancoB1.Tag = "82982f46-4f41-452f-a217-ca90d73b48c6"
        Me.btnFaltaBancoB1.Text = "B1"
        Me.btnFaltaBancoB1.UseVisualStyleBackColor = True
        Me.btnFaltaBancoB1.Visible = False
        '
        'btnFaltaTecnicaC1
        '
        Me.btnFaltaTecnicaC1.BackgroundImage = My.Resources.Resources.Fundo_Botao_Padrao_Panel
        Me.btnFaltaTecnicaC1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFaltaTecnicaC1.FlatAppearance.BorderSize = 0
        Me.btnFaltaTecnicaC1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaTecnicaC1.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaTecnicaC1.ForeColor = System.Drawing.Color.Brown
        Me.btnFaltaTecnicaC1.Location = New System.Drawing.Point(177, 169)
        Me.btnFaltaTecnicaC1.Name = "btnFaltaTecnicaC1"
        Me.btnFaltaTecnicaC1.Size = New System.Drawing.Size(81, 77)
        Me.btnFaltaTecnicaC1.TabIndex = 39
        Me.btnFaltaTecnicaC1.Tag = "5a493874-0cb2-41c5-b226-cf2b45993dc2"
        Me.btnFaltaTecnicaC1.Text = "C1"
        Me.btnFaltaTecnicaC1.UseVisualStyleBackColor = True
        Me.btnFaltaTecnicaC1.Visible = False
        '
        'btnFaltaDesqualificanteD1
        '
        Me.btnFaltaDesqualificanteD1.BackgroundImage = My.Resources.Resources.Fundo_Botao_Padrao_Panel
        Me.btnFaltaDesqualificanteD1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFaltaDesqualificanteD1.FlatAppearance.BorderSize = 0
        Me.btnFaltaDesqualificanteD1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaDesqualificanteD1.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaDesqualificanteD1.ForeColor = System.Drawing.Color.Brown
        Me.btnFaltaDesqualificanteD1.Location = New System.Drawing.Point(264, 169)
        Me.btnFaltaDesqualificanteD1.Name = "btnFaltaDesqualificanteD1"
        Me.btnFaltaDesqualificanteD1.Size = New System.Drawing.Size(81, 77)
        Me.btnFaltaDesqualificanteD1.TabIndex = 40
        Me.btnFaltaDesqualificanteD1.Tag = "5a493874-0cb2-41c5-b226-cf2b45993dc2"
        Me.btnFaltaDesqualificanteD1.Text = "D1"
        Me.btnFaltaDesqualificanteD1.UseVisualStyleBackColor = True
        Me.btnFaltaDesqualificanteD1.Visible = False
        '
        'pnlFaltaTime
        '
        Me.pnlFaltaTime.Controls.Add(Me.BtnAcao11)
        Me.pnlFaltaTime.Controls.Add(Me.BtnAcao12)
        Me.pnlFaltaTime.Location = New System.Drawing.Point(5, 3)
        Me.pnlFaltaTime.Name = "pnlFaltaTime"
        Me.pnlFaltaTime.Size = New System.Drawing.Size(345, 100)
        Me.pnlFaltaTime.TabIndex = 41
        '
        'BtnAcao11
        '
        Me.BtnAcao11._PkFundamento = New System.Guid("f2258974-cc25-41e0-bcd2-ee9e44564fdb")
        Me.BtnAcao11._TipoBotao = CalroLix.btnAcao.tipoBotao.Falta
        Me.BtnAcao11._TipoFaltaEnum = Structures.EnumFundamento.FaltaBancoB2
        Me.BtnAcao11.BackgroundImage = My.Resources.Resources.botao_falta
        Me.BtnAcao11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAcao11.FlatAppearance.BorderSize = 0
        Me.BtnAcao11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAcao11.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.BtnAcao11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.BtnAcao11.Location = New System.Drawing.Point(3, 3)
        Me.BtnAcao11.Name = "BtnAcao11"
        Me.BtnAcao11.Size = New System.Drawing.Size(81, 77)
        Me.BtnAcao11.TabIndex = 6
        Me.BtnAcao11.Text = "Falta Banco"
        Me.BtnAcao11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAcao11.UseVisualStyleBackColor = True
        '
        'BtnAcao12
        '
        Me.BtnAcao12._PkFundamento = New System.Guid("f2258974-cc25-41e0-bcd2-ee9e44564fdb")
        Me.BtnAcao12._TipoBotao = CalroLix.btnAcao.tipoBotao.Falta
        Me.BtnAcao12._TipoFaltaEnum = Structures.EnumFundamento.FaltaBancoB2
        Me.BtnAcao12.BackgroundImage = My.Resources.Resources.botao_falta
        Me.BtnAcao12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAcao12.FlatAppearance.BorderSize = 0
        Me.BtnAcao12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAcao12.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.BtnAcao12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.BtnAcao12.Location = New System.Drawing.Point(90, 3)
        Me.BtnAcao12.Name = "BtnAcao12"
        Me.BtnAcao12.Size = New System.Drawing.Size(81, 77)
        Me.BtnAcao12.TabIndex = 6
        Me.BtnAcao12.Text = "Falta Anti-Jogo"
        Me.BtnAcao12.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAcao12.UseVisualStyleBackColor = True
        '
        'pnlEquipeCasa
        '
        Me.pnlEquipeCasa.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlEquipeCasa.Controls.Add(Me.btnFaltaEquipeCasa)
        Me.pnlEquipeCasa.Controls.Add(Me.flowLayoutPanel2)
        Me.pnlEquipeCasa.Controls.Add(Me.btnEquipeCasa)
        Me.pnlEquipeCasa.Controls.Add(Me.panel3)
        Me.pnlEquipeCasa.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlEquipeCasa.Location = New System.Drawing.Point(0, 43)
        Me.pnlEquipeCasa.Name = "pnlEquipeCasa"
        Me.pnlEquipeCasa.Size = New System.Drawing.Size(237, 539)
        Me.pnlEquipeCasa.TabIndex = 7
        '
        'btnFaltaEquipeCasa
        '
        Me.btnFaltaEquipeCasa._pkJogador = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnFaltaEquipeCasa._Valor = 0
        Me.btnFaltaEquipeCasa.BackgroundImage = My.Resources.Resources.fundo_faltas_jogador
        Me.btnFaltaEquipeCasa.FlatAppearance.BorderSize = 0
        Me.btnFaltaEquipeCasa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaEquipeCasa.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnFaltaEquipeCasa.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnFaltaEquipeCasa.Location = New System.Drawing.Point(199, 4)
        Me.btnFaltaEquipeCasa.Name = "btnFaltaEquipeCasa"
        Me.btnFaltaEquipeCasa.Size = New System.Drawing.Size(38, 44)
        Me.btnFaltaEquipeCasa.TabIndex = 4
        Me.btnFaltaEquipeCasa.Text = "F:0"
        Me.btnFaltaEquipeCasa.UseVisualStyleBackColor = True
        '
        'flowLayoutPanel2
        '
        Me.flowLayoutPanel2.Controls.Add(Me.pnlJogadorCasa1)
        Me.flowLayoutPanel2.Controls.Add(Me.pnlJogadorCasa2)
        Me.flowLayoutPanel2.Controls.Add(Me.pnlJogadorCasa3)
        Me.flowLayoutPanel2.Controls.Add(Me.pnlJogadorCasa4)
        Me.flowLayoutPanel2.Controls.Add(Me.pnlJogadorCasa5)
        Me.flowLayoutPanel2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flowLayoutPanel2.Location = New System.Drawing.Point(0, 50)
        Me.flowLayoutPanel2.Margin = New System.Windows.Forms.Padding(1, 1, 1, 0)
        Me.flowLayoutPanel2.Name = "flowLayoutPanel2"
        Me.flowLayoutPanel2.Size = New System.Drawing.Size(237, 347)
        Me.flowLayoutPanel2.TabIndex = 8
        '
        'pnlJogadorCasa1
        '
        Me.pnlJogadorCasa1.Controls.Add(Me.btnJogadorC1)
        Me.pnlJogadorCasa1.Controls.Add(Me.btnFaltaC1)
        Me.pnlJogadorCasa1.Location = New System.Drawing.Point(3, 3)
        Me.pnlJogadorCasa1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.pnlJogadorCasa1.Name = "pnlJogadorCasa1"
        Me.pnlJogadorCasa1.Size = New System.Drawing.Size(235, 66)
        Me.pnlJogadorCasa1.TabIndex = 9
        '
        'btnJogadorC1
        '
        Me.btnJogadorC1._CasaVisitante = Structures.EnumTipoEquipe.Casa
        Me.btnJogadorC1._Nome = ""
        Me.btnJogadorC1._Numero = 0
        Me.btnJogadorC1._PKEquipe = 0
        Me.btnJogadorC1.BackgroundImage = CType(resources.GetObject("btnJogadorC1.BackgroundImage"), System.Drawing.Image)
        Me.btnJogadorC1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnJogadorC1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnJogadorC1.FlatAppearance.BorderSize = 0
        Me.btnJogadorC1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnJogadorC1.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnJogadorC1.Location = New System.Drawing.Point(2, 0)
        Me.btnJogadorC1.Name = "btnJogadorC1"
        Me.btnJogadorC1.Selecionado = False
        Me.btnJogadorC1.Size = New System.Drawing.Size(193, 66)
        Me.btnJogadorC1.TabIndex = 2
        Me.btnJogadorC1.Tag = "btnFaltaC1"
        Me.btnJogadorC1.Text = "N/A"
        Me.btnJogadorC1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnJogadorC1.UseVisualStyleBackColor = True
        '
        'btnFaltaC1
        '
        Me.btnFaltaC1._pkJogador = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnFaltaC1._Valor = 0
        Me.btnFaltaC1.BackgroundImage = CType(resources.GetObject("btnFaltaC1.BackgroundImage"), System.Drawing.Image)
        Me.btnFaltaC1.FlatAppearance.BorderSize = 0
        Me.btnFaltaC1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaC1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnFaltaC1.ForeColor = System.Drawing.Color.White
        Me.btnFaltaC1.Location = New System.Drawing.Point(196, 0)
        Me.btnFaltaC1.Name = "btnFaltaC1"
        Me.btnFaltaC1.Size = New System.Drawing.Size(38, 66)
        Me.btnFaltaC1.TabIndex = 3
        Me.btnFaltaC1.Text = "F:0"
        Me.btnFaltaC1.UseVisualStyleBackColor = True
        '
        'pnlJogadorCasa2
        '
        Me.pnlJogadorCasa2.Controls.Add(Me.btnJogadorC2)
        Me.pnlJogadorCasa2.Controls.Add(Me.btnFaltaC2)
        Me.pnlJogadorCasa2.Location = New System.Drawing.Point(3, 72)
        Me.pnlJogadorCasa2.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.pnlJogadorCasa2.Name = "pnlJogadorCasa2"
        Me.pnlJogadorCasa2.Size = New System.Drawing.Size(232, 66)
        Me.pnlJogadorCasa2.TabIndex = 10
        '
        'btnJogadorC2
        '
        Me.btnJogadorC2._CasaVisitante = Structures.EnumTipoEquipe.Casa
        Me.btnJogadorC2._Nome = ""
        Me.btnJogadorC2._Numero = 0
        Me.btnJogadorC2._PKEquipe = 0
        Me.btnJogadorC2.BackgroundImage = CType(resources.GetObject("btnJogadorC2.BackgroundImage"), System.Drawing.Image)
        Me.btnJogadorC2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnJogadorC2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnJogadorC2.FlatAppearance.BorderSize = 0
        Me.btnJogadorC2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnJogadorC2.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnJogadorC2.Location = New System.Drawing.Point(2, 0)
        Me.btnJogadorC2.Name = "btnJogadorC2"
        Me.btnJogadorC2.Selecionado = False
        Me.btnJogadorC2.Size = New System.Drawing.Size(193, 66)
        Me.btnJogadorC2.TabIndex = 2
        Me.btnJogadorC2.Tag = "btnFaltaC2"
        Me.btnJogadorC2.Text = "N/A"
        Me.btnJogadorC2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnJogadorC2.UseVisualStyleBackColor = True
        '
        'btnFaltaC2
        '
        Me.btnFaltaC2._pkJogador = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnFaltaC2._Valor = 0
        Me.btnFaltaC2.BackgroundImage = CType(resources.GetObject("btnFaltaC2.BackgroundImage"), System.Drawing.Image)
        Me.btnFaltaC2.FlatAppearance.BorderSize = 0
        Me.btnFaltaC2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaC2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnFaltaC2.ForeColor = System.Drawing.Color.White
        Me.btnFaltaC2.Location = New System.Drawing.Point(196, 0)
        Me.btnFaltaC2.Name = "btnFaltaC2"
        Me.btnFaltaC2.Size = New System.Drawing.Size(38, 66)
        Me.btnFaltaC2.TabIndex = 4
        Me.btnFaltaC2.Text = "F:0"
        Me.btnFaltaC2.UseVisualStyleBackColor = True
        '
        'pnlJogadorCasa3
        '
        Me.pnlJogadorCasa3.Controls.Add(Me.btnJogadorC3)
        Me.pnlJogadorCasa3.Controls.Add(Me.btnFaltaC3)
        Me.pnlJogadorCasa3.Location = New System.Drawing.Point(3, 141)
        Me.pnlJogadorCasa3.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.pnlJogadorCasa3.Name = "pnlJogadorCasa3"
        Me.pnlJogadorCasa3.Size = New System.Drawing.Size(232, 66)
        Me.pnlJogadorCasa3.TabIndex = 11
        '
        'btnJogadorC3
        '
        Me.btnJogadorC3._CasaVisitante = Structures.EnumTipoEquipe.Casa
        Me.btnJogadorC3._Nome = ""
        Me.btnJogadorC3._Numero = 0
        Me.btnJogadorC3._PKEquipe = 0
        Me.btnJogadorC3.BackgroundImage = CType(resources.GetObject("btnJogadorC3.BackgroundImage"), System.Drawing.Image)
        Me.btnJogadorC3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnJogadorC3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnJogadorC3.FlatAppearance.BorderSize = 0
        Me.btnJogadorC3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnJogadorC3.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnJogadorC3.Location = New System.Drawing.Point(2, 0)
        Me.btnJogadorC3.Name = "btnJogadorC3"
        Me.btnJogadorC3.Selecionado = False
        Me.btnJogadorC3.Size = New System.Drawing.Size(193, 66)
        Me.btnJogadorC3.TabIndex = 2
        Me.btnJogadorC3.Tag = "btnFaltaC3"
        Me.btnJogadorC3.Text = "N/A"
        Me.btnJogadorC3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnJogadorC3.UseVisualStyleBackColor = True
        '
        'btnFaltaC3
        '
        Me.btnFaltaC3._pkJogador = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnFaltaC3._Valor = 0
        Me.btnFaltaC3.BackgroundImage = CType(resources.GetObject("btnFaltaC3.BackgroundImage"), System.Drawing.Image)
        Me.btnFaltaC3.FlatAppearance.BorderSize = 0
        Me.btnFaltaC3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaC3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnFaltaC3.ForeColor = System.Drawing.Color.White
        Me.btnFaltaC3.Location = New System.Drawing.Point(196, 0)
        Me.btnFaltaC3.Name = "btnFaltaC3"
        Me.btnFaltaC3.Size = New System.Drawing.Size(38, 66)
        Me.btnFaltaC3.TabIndex = 5
        Me.btnFaltaC3.Text = "F:0"
        Me.btnFaltaC3.UseVisualStyleBackColor = True
        '
        'pnlJogadorCasa4
        '
        Me.pnlJogadorCasa4.Controls.Add(Me.btnJogadorC4)
        Me.pnlJogadorCasa4.Controls.Add(Me.btnFaltaC4)
        Me.pnlJogadorCasa4.Location = New System.Drawing.Point(3, 210)
        Me.pnlJogadorCasa4.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.pnlJogadorCasa4.Name = "pnlJogadorCasa4"
        Me.pnlJogadorCasa4.Size = New System.Drawing.Size(232, 66)
        Me.pnlJogadorCasa4.TabIndex = 12
        '
        'btnJogadorC4
        '
        Me.btnJogadorC4._CasaVisitante = Structures.EnumTipoEquipe.Casa
        Me.btnJogadorC4._Nome = ""
        Me.btnJogadorC4._Numero = 0
        Me.btnJogadorC4._PKEquipe = 0
        Me.btnJogadorC4.BackgroundImage = CType(resources.GetObject("btnJogadorC4.BackgroundImage"), System.Drawing.Image)
        Me.btnJogadorC4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnJogadorC4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnJogadorC4.FlatAppearance.BorderSize = 0
        Me.btnJogadorC4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnJogadorC4.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnJogadorC4.Location = New System.Drawing.Point(2, 0)
        Me.btnJogadorC4.Name = "btnJogadorC4"
        Me.btnJogadorC4.Selecionado = False
        Me.btnJogadorC4.Size = New System.Drawing.Size(193, 66)
        Me.btnJogadorC4.TabIndex = 2
        Me.btnJogadorC4.Tag = "btnFaltaC4"
        Me.btnJogadorC4.Text = "N/A"
        Me.btnJogadorC4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnJogadorC4.UseVisualStyleBackColor = True
        '
        'btnFaltaC4
        '
        Me.btnFaltaC4._pkJogador = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnFaltaC4._Valor = 0
        Me.btnFaltaC4.BackgroundImage = CType(resources.GetObject("btnFaltaC4.BackgroundImage"), System.Drawing.Image)
        Me.btnFaltaC4.FlatAppearance.BorderSize = 0
        Me.btnFaltaC4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaC4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnFaltaC4.ForeColor = System.Drawing.Color.White
        Me.btnFaltaC4.Location = New System.Drawing.Point(196, 0)
        Me.btnFaltaC4.Name = "btnFaltaC4"
        Me.btnFaltaC4.Size = New System.Drawing.Size(38, 66)
        Me.btnFaltaC4.TabIndex = 6
        Me.btnFaltaC4.Text = "F:0"
        Me.btnFaltaC4.UseVisualStyleBackColor = True
        '
        'pnlJogadorCasa5
        '
        Me.pnlJogadorCasa5.Controls.Add(Me.btnJogadorC5)
        Me.pnlJogadorCasa5.Controls.Add(Me.btnFaltaC5)
        Me.pnlJogadorCasa5.Location = New System.Drawing.Point(3, 279)
        Me.pnlJogadorCasa5.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.pnlJogadorCasa5.Name = "pnlJogadorCasa5"
        Me.pnlJogadorCasa5.Size = New System.Drawing.Size(232, 66)
        Me.pnlJogadorCasa5.TabIndex = 13
        '
        'btnJogadorC5
        '
        Me.btnJogadorC5._CasaVisitante = Structures.EnumTipoEquipe.Casa
        Me.btnJogadorC5._Nome = ""
        Me.btnJogadorC5._Numero = 0
        Me.btnJogadorC5._PKEquipe = 0
        Me.btnJogadorC5.BackgroundImage = CType(resources.GetObject("btnJogadorC5.BackgroundImage"), System.Drawing.Image)
        Me.btnJogadorC5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnJogadorC5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnJogadorC5.FlatAppearance.BorderSize = 0
        Me.btnJogadorC5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnJogadorC5.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnJogadorC5.Location = New System.Drawing.Point(2, 0)
        Me.btnJogadorC5.Name = "btnJogadorC5"
        Me.btnJogadorC5.Selecionado = False
        Me.btnJogadorC5.Size = New System.Drawing.Size(193, 66)
        Me.btnJogadorC5.TabIndex = 2
        Me.btnJogadorC5.Tag = "btnFaltaC5"
        Me.btnJogadorC5.Text = "N/A"
        Me.btnJogadorC5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnJogadorC5.UseVisualStyleBackColor = True
        '
        'btnFaltaC5
        '
        Me.btnFaltaC5._pkJogador = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnFaltaC5._Valor = 0
        Me.btnFaltaC5.BackgroundImage = CType(resources.GetObject("btnFaltaC5.BackgroundImage"), System.Drawing.Image)
        Me.btnFaltaC5.FlatAppearance.BorderSize = 0
        Me.btnFaltaC5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaC5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnFaltaC5.ForeColor = System.Drawing.Color.White
        Me.btnFaltaC5.Location = New System.Drawing.Point(196, 0)
        Me.btnFaltaC5.Name = "btnFaltaC5"
        Me.btnFaltaC5.Size = New System.Drawing.Size(38, 66)
        Me.btnFaltaC5.TabIndex = 7
        Me.btnFaltaC5.Text = "F:0"
        Me.btnFaltaC5.UseVisualStyleBackColor = True
        '
        'panel3
        '
        Me.panel3.Controls.Add(Me.lblNomTecnicoCasa)
        Me.panel3.Controls.Add(Me.lblTitTecnicoCasa)
        Me.panel3.Controls.Add(Me.lblDelPedidoTempo1)
        Me.panel3.Controls.Add(Me.Panel4)
        Me.panel3.Controls.Add(Me.btnLbl1)
        Me.panel3.Controls.Add(Me.btnQtdPedidoTempoCasa)
        Me.panel3.Controls.Add(Me.BtnExcluirTempo1)
        Me.panel3.Controls.Add(Me.btnTotalPedidoTempoEquipeA)
        Me.panel3.Location = New System.Drawing.Point(1, 398)
        Me.panel3.Name = "panel3"
        Me.panel3.Size = New System.Drawing.Size(236, 141)
        Me.panel3.TabIndex = 7
        '
        'lblNomTecnicoCasa
        '
        Me.lblNomTecnicoCasa.AutoSize = True
        Me.lblNomTecnicoCasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomTecnicoCasa.ForeColor = System.Drawing.Color.White
        Me.lblNomTecnicoCasa.Location = New System.Drawing.Point(11, 21)
        Me.lblNomTecnicoCasa.Name = "lblNomTecnicoCasa"
        Me.lblNomTecnicoCasa.Size = New System.Drawing.Size(147, 17)
        Me.lblNomTecnicoCasa.TabIndex = 24
        Me.lblNomTecnicoCasa.Text = "Técnico não escalado"
        '
        'lblTitTecnicoCasa
        '
        Me.lblTitTecnicoCasa.AutoSize = True
        Me.lblTitTecnicoCasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitTecnicoCasa.ForeColor = System.Drawing.Color.White
        Me.lblTitTecnicoCasa.Location = New System.Drawing.Point(86, 1)
        Me.lblTitTecnicoCasa.Name = "lblTitTecnicoCasa"
        Me.lblTitTecnicoCasa.Size = New System.Drawing.Size(71, 20)
        Me.lblTitTecnicoCasa.TabIndex = 23
        Me.lblTitTecnicoCasa.Text = "Técnico"
        '
        'lblDelPedidoTempo1
        '
        Me.lblDelPedidoTempo1.AutoSize = True
        Me.lblDelPedidoTempo1.BackColor = System.Drawing.Color.DarkGray
        Me.lblDelPedidoTempo1.ForeColor = System.Drawing.Color.Black
        Me.lblDelPedidoTempo1.Location = New System.Drawing.Point(166, 45)
        Me.lblDelPedidoTempo1.Name = "lblDelPedidoTempo1"
        Me.lblDelPedidoTempo1.Size = New System.Drawing.Size(23, 13)
        Me.lblDelPedidoTempo1.TabIndex = 21
        Me.lblDelPedidoTempo1.Text = "Del"
        Me.lblDelPedidoTempo1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.BackgroundImage = My.Resources.Resources.logo_botao_faltas_coletivas
        Me.Panel4.Controls.Add(Me.lblFaltasAjC)
        Me.Panel4.Controls.Add(Me.lblFaltasColetivasC)
        Me.Panel4.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.Panel4.ForeColor = System.Drawing.Color.White
        Me.Panel4.Location = New System.Drawing.Point(3, 88)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(232, 50)
        Me.Panel4.TabIndex = 19
        '
        'lblFaltasAjC
        '
        Me.lblFaltasAjC.AutoSize = True
        Me.lblFaltasAjC.Location = New System.Drawing.Point(46, 27)
        Me.lblFaltasAjC.Name = "lblFaltasAjC"
        Me.lblFaltasAjC.Size = New System.Drawing.Size(140, 16)
        Me.lblFaltasAjC.TabIndex = 1
        Me.lblFaltasAjC.Text = "Faltas Anti-Jogo : 0"
        '
        'lblFaltasColetivasC
        '
        Me.lblFaltasColetivasC.AutoSize = True
        Me.lblFaltasColetivasC.Location = New System.Drawing.Point(46, 7)
        Me.lblFaltasColetivasC.Name = "lblFaltasColetivasC"
        Me.lblFaltasColetivasC.Size = New System.Drawing.Size(140, 16)
        Me.lblFaltasColetivasC.TabIndex = 0
        Me.lblFaltasColetivasC.Text = "Faltas Coletivas : 0"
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
        Me.btnLbl1.Location = New System.Drawing.Point(159, 45)
        Me.btnLbl1.Name = "btnLbl1"
        Me.btnLbl1.Size = New System.Drawing.Size(38, 13)
        Me.btnLbl1.TabIndex = 22
        Me.btnLbl1.UseVisualStyleBackColor = True
        '
        'btnQtdPedidoTempoCasa
        '
        Me.btnQtdPedidoTempoCasa._pkJogador = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnQtdPedidoTempoCasa._Valor = 0
        Me.btnQtdPedidoTempoCasa.BackgroundImage = My.Resources.Resources.fundo_faltas_jogador
        Me.btnQtdPedidoTempoCasa.FlatAppearance.BorderSize = 0
        Me.btnQtdPedidoTempoCasa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnQtdPedidoTempoCasa.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnQtdPedidoTempoCasa.ForeColor = System.Drawing.Color.White
        Me.btnQtdPedidoTempoCasa.Location = New System.Drawing.Point(197, 51)
        Me.btnQtdPedidoTempoCasa.Name = "btnQtdPedidoTempoCasa"
        Me.btnQtdPedidoTempoCasa.Size = New System.Drawing.Size(38, 35)
        Me.btnQtdPedidoTempoCasa.TabIndex = 8
        Me.btnQtdPedidoTempoCasa.Text = "0"
        Me.btnQtdPedidoTempoCasa.UseVisualStyleBackColor = True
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
        Me.BtnExcluirTempo1.Location = New System.Drawing.Point(159, 57)
        Me.BtnExcluirTempo1.Name = "BtnExcluirTempo1"
        Me.BtnExcluirTempo1.Size = New System.Drawing.Size(38, 29)
        Me.BtnExcluirTempo1.TabIndex = 20
        Me.BtnExcluirTempo1.UseVisualStyleBackColor = True
        '
        'btnTotalPedidoTempoEquipeA
        '
        Me.btnTotalPedidoTempoEquipeA.BackgroundImage = My.Resources.Resources.fundo_titulo_equipe1
        Me.btnTotalPedidoTempoEquipeA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTotalPedidoTempoEquipeA.FlatAppearance.BorderSize = 0
        Me.btnTotalPedidoTempoEquipeA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTotalPedidoTempoEquipeA.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnTotalPedidoTempoEquipeA.ForeColor = System.Drawing.SystemColors.Control
        Me.btnTotalPedidoTempoEquipeA.Location = New System.Drawing.Point(3, 51)
        Me.btnTotalPedidoTempoEquipeA.Name = "btnTotalPedidoTempoEquipeA"
        Me.btnTotalPedidoTempoEquipeA.Size = New System.Drawing.Size(154, 35)
        Me.btnTotalPedidoTempoEquipeA.TabIndex = 10
        Me.btnTotalPedidoTempoEquipeA.Text = "Pedir Tempo"
        Me.btnTotalPedidoTempoEquipeA.UseVisualStyleBackColor = True
        '
        'pnlEquipeVisitante
        '
        Me.pnlEquipeVisitante.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlEquipeVisitante.Controls.Add(Me.btnFaltaEquipeVisitante)
        Me.pnlEquipeVisitante.Controls.Add(Me.panel20)
        Me.pnlEquipeVisitante.Controls.Add(Me.flowLayoutPanel3)
        Me.pnlEquipeVisitante.Controls.Add(Me.btnEquipeVisitante)
        Me.pnlEquipeVisitante.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlEquipeVisitante.Location = New System.Drawing.Point(752, 43)
        Me.pnlEquipeVisitante.Name = "pnlEquipeVisitante"
        Me.pnlEquipeVisitante.Size = New System.Drawing.Size(245, 539)
        Me.pnlEquipeVisitante.TabIndex = 11
        '
        'btnFaltaEquipeVisitante
        '
        Me.btnFaltaEquipeVisitante._pkJogador = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnFaltaEquipeVisitante._Valor = 0
        Me.btnFaltaEquipeVisitante.BackgroundImage = My.Resources.Resources.fundo_faltas_jogador
        Me.btnFaltaEquipeVisitante.FlatAppearance.BorderSize = 0
        Me.btnFaltaEquipeVisitante.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaEquipeVisitante.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnFaltaEquipeVisitante.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnFaltaEquipeVisitante.Location = New System.Drawing.Point(199, 4)
        Me.btnFaltaEquipeVisitante.Name = "btnFaltaEquipeVisitante"
        Me.btnFaltaEquipeVisitante.Size = New System.Drawing.Size(38, 44)
        Me.btnFaltaEquipeVisitante.TabIndex = 17
        Me.btnFaltaEquipeVisitante.Text = "F:0"
        Me.btnFaltaEquipeVisitante.UseVisualStyleBackColor = True
        '
        'panel20
        '
        Me.panel20.Controls.Add(Me.lblNomTecnicoVisitante)
        Me.panel20.Controls.Add(Me.lblTitTecnicoVisitante)
        Me.panel20.Controls.Add(Me.Panel2)
        Me.panel20.Controls.Add(Me.lblDelPedidoTempo2)
        Me.panel20.Controls.Add(Me.btnLbl2)
        Me.panel20.Controls.Add(Me.BtnExcluirTempo2)
        Me.panel20.Controls.Add(Me.btnQtdPedidoTempoVisitante)
        Me.panel20.Controls.Add(Me.btnTotalPedidoTempoEquipeB)
        Me.panel20.Controls.Add(Me.txtClick)
        Me.panel20.Location = New System.Drawing.Point(1, 398)
        Me.panel20.Name = "panel20"
        Me.panel20.Size = New System.Drawing.Size(236, 141)
        Me.panel20.TabIndex = 7
        '
        'lblNomTecnicoVisitante
        '
        Me.lblNomTecnicoVisitante.AutoSize = True
        Me.lblNomTecnicoVisitante.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomTecnicoVisitante.ForeColor = System.Drawing.Color.White
        Me.lblNomTecnicoVisitante.Location = New System.Drawing.Point(16, 21)
        Me.lblNomTecnicoVisitante.Name = "lblNomTecnicoVisitante"
        Me.lblNomTecnicoVisitante.Size = New System.Drawing.Size(147, 17)
        Me.lblNomTecnicoVisitante.TabIndex = 25
        Me.lblNomTecnicoVisitante.Text = "Técnico não escalado"
        '
        'lblTitTecnicoVisitante
        '
        Me.lblTitTecnicoVisitante.AutoSize = True
        Me.lblTitTecnicoVisitante.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitTecnicoVisitante.ForeColor = System.Drawing.Color.White
        Me.lblTitTecnicoVisitante.Location = New System.Drawing.Point(87, 0)
        Me.lblTitTecnicoVisitante.Name = "lblTitTecnicoVisitante"
        Me.lblTitTecnicoVisitante.Size = New System.Drawing.Size(71, 20)
        Me.lblTitTecnicoVisitante.TabIndex = 24
        Me.lblTitTecnicoVisitante.Text = "Técnico"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImage = My.Resources.Resources.logo_botao_faltas_coletivas
        Me.Panel2.Controls.Add(Me.lblFaltasAjV)
        Me.Panel2.Controls.Add(Me.lblFaltasColetivasV)
        Me.Panel2.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.Panel2.ForeColor = System.Drawing.Color.White
        Me.Panel2.Location = New System.Drawing.Point(3, 88)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(232, 50)
        Me.Panel2.TabIndex = 18
        '
        'lblFaltasAjV
        '
        Me.lblFaltasAjV.AutoSize = True
        Me.lblFaltasAjV.Location = New System.Drawing.Point(47, 26)
        Me.lblFaltasAjV.Name = "lblFaltasAjV"
        Me.lblFaltasAjV.Size = New System.Drawing.Size(140, 16)
        Me.lblFaltasAjV.TabIndex = 1
        Me.lblFaltasAjV.Text = "Faltas Anti-Jogo : 0"
        '
        'lblFaltasColetivasV
        '
        Me.lblFaltasColetivasV.AutoSize = True
        Me.lblFaltasColetivasV.Location = New System.Drawing.Point(46, 7)
        Me.lblFaltasColetivasV.Name = "lblFaltasColetivasV"
        Me.lblFaltasColetivasV.Size = New System.Drawing.Size(140, 16)
        Me.lblFaltasColetivasV.TabIndex = 0
        Me.lblFaltasColetivasV.Text = "Faltas Coletivas : 0"
        '
        'lblDelPedidoTempo2
        '
        Me.lblDelPedidoTempo2.AutoSize = True
        Me.lblDelPedidoTempo2.BackColor = System.Drawing.Color.DarkGray
        Me.lblDelPedidoTempo2.ForeColor = System.Drawing.Color.Black
        Me.lblDelPedidoTempo2.Location = New System.Drawing.Point(166, 46)
        Me.lblDelPedidoTempo2.Name = "lblDelPedidoTempo2"
        Me.lblDelPedidoTempo2.Size = New System.Drawing.Size(23, 13)
        Me.lblDelPedidoTempo2.TabIndex = 19
        Me.lblDelPedidoTempo2.Text = "Del"
        Me.lblDelPedidoTempo2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnLbl2
        '
        Me.btnLbl2._pkJogador = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnLbl2._Valor = 0
        Me.btnLbl2.BackgroundImage = My.Resources.Resources.fundo_faltas_jogador
        Me.btnLbl2.Enabled = False
        Me.btnLbl2.FlatAppearance.BorderSize = 0
        Me.btnLbl2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLbl2.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLbl2.ForeColor = System.Drawing.Color.White
        Me.btnLbl2.Location = New System.Drawing.Point(159, 45)
        Me.btnLbl2.Name = "btnLbl2"
        Me.btnLbl2.Size = New System.Drawing.Size(38, 13)
        Me.btnLbl2.TabIndex = 19
        Me.btnLbl2.UseVisualStyleBackColor = True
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
        Me.BtnExcluirTempo2.Location = New System.Drawing.Point(159, 57)
        Me.BtnExcluirTempo2.Name = "BtnExcluirTempo2"
        Me.BtnExcluirTempo2.Size = New System.Drawing.Size(38, 29)
        Me.BtnExcluirTempo2.TabIndex = 18
        Me.BtnExcluirTempo2.UseVisualStyleBackColor = True
        '
        'btnQtdPedidoTempoVisitante
        '
        Me.btnQtdPedidoTempoVisitante._pkJogador = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnQtdPedidoTempoVisitante._Valor = 0
        Me.btnQtdPedidoTempoVisitante.BackgroundImage = My.Resources.Resources.fundo_faltas_jogador
        Me.btnQtdPedidoTempoVisitante.FlatAppearance.BorderSize = 0
        Me.btnQtdPedidoTempoVisitante.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnQtdPedidoTempoVisitante.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnQtdPedidoTempoVisitante.ForeColor = System.Drawing.Color.White
        Me.btnQtdPedidoTempoVisitante.Location = New System.Drawing.Point(197, 51)
        Me.btnQtdPedidoTempoVisitante.Name = "btnQtdPedidoTempoVisitante"
        Me.btnQtdPedidoTempoVisitante.Size = New System.Drawing.Size(38, 35)
        Me.btnQtdPedidoTempoVisitante.TabIndex = 11
        Me.btnQtdPedidoTempoVisitante.Text = "0"
        Me.btnQtdPedidoTempoVisitante.UseVisualStyleBackColor = True
        '
        'btnTotalPedidoTempoEquipeB
        '
        Me.btnTotalPedidoTempoEquipeB.BackgroundImage = My.Resources.Resources.fundo_titulo_equipe1
        Me.btnTotalPedidoTempoEquipeB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTotalPedidoTempoEquipeB.FlatAppearance.BorderSize = 0
        Me.btnTotalPedidoTempoEquipeB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTotalPedidoTempoEquipeB.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnTotalPedidoTempoEquipeB.ForeColor = System.Drawing.SystemColors.Control
        Me.btnTotalPedidoTempoEquipeB.Location = New System.Drawing.Point(4, 51)
        Me.btnTotalPedidoTempoEquipeB.Name = "btnTotalPedidoTempoEquipeB"
        Me.btnTotalPedidoTempoEquipeB.Size = New System.Drawing.Size(154, 35)
        Me.btnTotalPedidoTempoEquipeB.TabIndex = 10
        Me.btnTotalPedidoTempoEquipeB.Text = "Pedir Tempo"
        Me.btnTotalPedidoTempoEquipeB.UseVisualStyleBackColor = True
        '
        'txtClick
        '
        Me.txtClick.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.txtClick.Location = New System.Drawing.Point(26, 58)
        Me.txtClick.Name = "txtClick"
        Me.txtClick.Size = New System.Drawing.Size(10, 20)
        Me.txtClick.TabIndex = 0
        '
        'flowLayoutPanel3
        '
        Me.flowLayoutPanel3.Controls.Add(Me.pnlJogadorVisitante1)
        Me.flowLayoutPanel3.Controls.Add(Me.pnlJogadorVisitante2)
        Me.flowLayoutPanel3.Controls.Add(Me.pnlJogadorVisitante3)
        Me.flowLayoutPanel3.Controls.Add(Me.pnlJogadorVisitante4)
        Me.flowLayoutPanel3.Controls.Add(Me.pnlJogadorVisitante5)
        Me.flowLayoutPanel3.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flowLayoutPanel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.flowLayoutPanel3.Location = New System.Drawing.Point(0, 50)
        Me.flowLayoutPanel3.Margin = New System.Windows.Forms.Padding(1)
        Me.flowLayoutPanel3.Name = "flowLayoutPanel3"
        Me.flowLayoutPanel3.Size = New System.Drawing.Size(237, 345)
        Me.flowLayoutPanel3.TabIndex = 9
        '
        'pnlJogadorVisitante1
        '
        Me.pnlJogadorVisitante1.Controls.Add(Me.btnFaltaV1)
        Me.pnlJogadorVisitante1.Controls.Add(Me.btnJogadorV1)
        Me.pnlJogadorVisitante1.Location = New System.Drawing.Point(3, 3)
        Me.pnlJogadorVisitante1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.pnlJogadorVisitante1.Name = "pnlJogadorVisitante1"
        Me.pnlJogadorVisitante1.Size = New System.Drawing.Size(232, 66)
        Me.pnlJogadorVisitante1.TabIndex = 0
        '
        'btnFaltaV1
        '
        Me.btnFaltaV1._pkJogador = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnFaltaV1._Valor = 0
        Me.btnFaltaV1.BackgroundImage = CType(resources.GetObject("btnFaltaV1.BackgroundImage"), System.Drawing.Image)
        Me.btnFaltaV1.FlatAppearance.BorderSize = 0
        Me.btnFaltaV1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaV1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnFaltaV1.ForeColor = System.Drawing.Color.White
        Me.btnFaltaV1.Location = New System.Drawing.Point(196, 0)
        Me.btnFaltaV1.Name = "btnFaltaV1"
        Me.btnFaltaV1.Size = New System.Drawing.Size(38, 66)
        Me.btnFaltaV1.TabIndex = 4
        Me.btnFaltaV1.Text = "F:0"
        Me.btnFaltaV1.UseVisualStyleBackColor = True
        '
        'btnJogadorV1
        '
        Me.btnJogadorV1._CasaVisitante = Structures.EnumTipoEquipe.Visitante
        Me.btnJogadorV1._Nome = ""
        Me.btnJogadorV1._Numero = 0
        Me.btnJogadorV1._PKEquipe = 0
        Me.btnJogadorV1.BackgroundImage = CType(resources.GetObject("btnJogadorV1.BackgroundImage"), System.Drawing.Image)
        Me.btnJogadorV1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnJogadorV1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnJogadorV1.FlatAppearance.BorderSize = 0
        Me.btnJogadorV1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnJogadorV1.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnJogadorV1.Location = New System.Drawing.Point(2, 0)
        Me.btnJogadorV1.Name = "btnJogadorV1"
        Me.btnJogadorV1.Selecionado = False
        Me.btnJogadorV1.Size = New System.Drawing.Size(193, 66)
        Me.btnJogadorV1.TabIndex = 2
        Me.btnJogadorV1.Tag = "btnFaltaV1"
        Me.btnJogadorV1.Text = "N/A"
        Me.btnJogadorV1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnJogadorV1.UseVisualStyleBackColor = True
        '
        'pnlJogadorVisitante2
        '
        Me.pnlJogadorVisitante2.Controls.Add(Me.btnJogadorV2)
        Me.pnlJogadorVisitante2.Controls.Add(Me.btnFaltaV2)
        Me.pnlJogadorVisitante2.Location = New System.Drawing.Point(3, 72)
        Me.pnlJogadorVisitante2.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.pnlJogadorVisitante2.Name = "pnlJogadorVisitante2"
        Me.pnlJogadorVisitante2.Size = New System.Drawing.Size(232, 66)
        Me.pnlJogadorVisitante2.TabIndex = 1
        '
        'btnJogadorV2
        '
        Me.btnJogadorV2._CasaVisitante = Structures.EnumTipoEquipe.Visitante
        Me.btnJogadorV2._Nome = ""
        Me.btnJogadorV2._Numero = 0
        Me.btnJogadorV2._PKEquipe = 0
        Me.btnJogadorV2.BackgroundImage = CType(resources.GetObject("btnJogadorV2.BackgroundImage"), System.Drawing.Image)
        Me.btnJogadorV2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnJogadorV2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnJogadorV2.FlatAppearance.BorderSize = 0
        Me.btnJogadorV2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnJogadorV2.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnJogadorV2.Location = New System.Drawing.Point(2, 0)
        Me.btnJogadorV2.Name = "btnJogadorV2"
        Me.btnJogadorV2.Selecionado = False
        Me.btnJogadorV2.Size = New System.Drawing.Size(193, 66)
        Me.btnJogadorV2.TabIndex = 2
        Me.btnJogadorV2.Tag = "btnFaltaV2"
        Me.btnJogadorV2.Text = "N/A"
        Me.btnJogadorV2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnJogadorV2.UseVisualStyleBackColor = True
        '
        'btnFaltaV2
        '
        Me.btnFaltaV2._pkJogador = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnFaltaV2._Valor = 0
        Me.btnFaltaV2.BackgroundImage = CType(resources.GetObject("btnFaltaV2.BackgroundImage"), System.Drawing.Image)
        Me.btnFaltaV2.FlatAppearance.BorderSize = 0
        Me.btnFaltaV2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaV2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnFaltaV2.ForeColor = System.Drawing.Color.White
        Me.btnFaltaV2.Location = New System.Drawing.Point(196, 0)
        Me.btnFaltaV2.Name = "btnFaltaV2"
        Me.btnFaltaV2.Size = New System.Drawing.Size(38, 66)
        Me.btnFaltaV2.TabIndex = 5
        Me.btnFaltaV2.Text = "F:0"
        Me.btnFaltaV2.UseVisualStyleBackColor = True
        '
        'pnlJogadorVisitante3
        '
        Me.pnlJogadorVisitante3.Controls.Add(Me.btnJogadorV3)
        Me.pnlJogadorVisitante3.Controls.Add(Me.btnFaltaV3)
        Me.pnlJogadorVisitante3.Location = New System.Drawing.Point(3, 141)
        Me.pnlJogadorVisitante3.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.pnlJogadorVisitante3.Name = "pnlJogadorVisitante3"
        Me.pnlJogadorVisitante3.Size = New System.Drawing.Size(232, 66)
        Me.pnlJogadorVisitante3.TabIndex = 2
        '
        'btnJogadorV3
        '
        Me.btnJogadorV3._CasaVisitante = Structures.EnumTipoEquipe.Visitante
        Me.btnJogadorV3._Nome = ""
        Me.btnJogadorV3._Numero = 0
        Me.btnJogadorV3._PKEquipe = 0
        Me.btnJogadorV3.BackgroundImage = CType(resources.GetObject("btnJogadorV3.BackgroundImage"), System.Drawing.Image)
        Me.btnJogadorV3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnJogadorV3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnJogadorV3.FlatAppearance.BorderSize = 0
        Me.btnJogadorV3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnJogadorV3.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnJogadorV3.Location = New System.Drawing.Point(2, 0)
        Me.btnJogadorV3.Name = "btnJogadorV3"
        Me.btnJogadorV3.Selecionado = False
        Me.btnJogadorV3.Size = New System.Drawing.Size(193, 66)
        Me.btnJogadorV3.TabIndex = 2
        Me.btnJogadorV3.Tag = "btnFaltaV3"
        Me.btnJogadorV3.Text = "N/A"
        Me.btnJogadorV3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnJogadorV3.UseVisualStyleBackColor = True
        '
        'btnFaltaV3
        '
        Me.btnFaltaV3._pkJogador = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnFaltaV3._Valor = 0
        Me.btnFaltaV3.BackgroundImage = CType(resources.GetObject("btnFaltaV3.BackgroundImage"), System.Drawing.Image)
        Me.btnFaltaV3.FlatAppearance.BorderSize = 0
        Me.btnFaltaV3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaV3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnFaltaV3.ForeColor = System.Drawing.Color.White
        Me.btnFaltaV3.Location = New System.Drawing.Point(196, 0)
        Me.btnFaltaV3.Name = "btnFaltaV3"
        Me.btnFaltaV3.Size = New System.Drawing.Size(38, 66)
        Me.btnFaltaV3.TabIndex = 6
        Me.btnFaltaV3.Text = "F:0"
        Me.btnFaltaV3.UseVisualStyleBackColor = True
        '
        'pnlJogadorVisitante4
        '
        Me.pnlJogadorVisitante4.Controls.Add(Me.btnJogadorV4)
        Me.pnlJogadorVisitante4.Controls.Add(Me.btnFaltaV4)
        Me.pnlJogadorVisitante4.Location = New System.Drawing.Point(3, 210)
        Me.pnlJogadorVisitante4.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.pnlJogadorVisitante4.Name = "pnlJogadorVisitante4"
        Me.pnlJogadorVisitante4.Size = New System.Drawing.Size(232, 66)
        Me.pnlJogadorVisitante4.TabIndex = 3
        '
        'btnJogadorV4
        '
        Me.btnJogadorV4._CasaVisitante = Structures.EnumTipoEquipe.Visitante
        Me.btnJogadorV4._Nome = ""
        Me.btnJogadorV4._Numero = 0
        Me.btnJogadorV4._PKEquipe = 0
        Me.btnJogadorV4.BackgroundImage = CType(resources.GetObject("btnJogadorV4.BackgroundImage"), System.Drawing.Image)
        Me.btnJogadorV4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnJogadorV4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnJogadorV4.FlatAppearance.BorderSize = 0
        Me.btnJogadorV4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnJogadorV4.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnJogadorV4.Location = New System.Drawing.Point(2, 0)
        Me.btnJogadorV4.Name = "btnJogadorV4"
        Me.btnJogadorV4.Selecionado = False
        Me.btnJogadorV4.Size = New System.Drawing.Size(193, 66)
        Me.btnJogadorV4.TabIndex = 2
        Me.btnJogadorV4.Tag = "btnFaltaV4"
        Me.btnJogadorV4.Text = "N/A"
        Me.btnJogadorV4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnJogadorV4.UseVisualStyleBackColor = True
        '
        'btnFaltaV4
        '
        Me.btnFaltaV4._pkJogador = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnFaltaV4._Valor = 0
        Me.btnFaltaV4.BackgroundImage = CType(resources.GetObject("btnFaltaV4.BackgroundImage"), System.Drawing.Image)
        Me.btnFaltaV4.FlatAppearance.BorderSize = 0
        Me.btnFaltaV4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaV4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnFaltaV4.ForeColor = System.Drawing.Color.White
        Me.btnFaltaV4.Location = New System.Drawing.Point(196, 0)
        Me.btnFaltaV4.Name = "btnFaltaV4"
        Me.btnFaltaV4.Size = New System.Drawing.Size(38, 66)
        Me.btnFaltaV4.TabIndex = 7
        Me.btnFaltaV4.Text = "F:0"
        Me.btnFaltaV4.UseVisualStyleBackColor = True
        '
        'pnlJogadorVisitante5
        '
        Me.pnlJogadorVisitante5.Controls.Add(Me.btnJogadorV5)
        Me.pnlJogadorVisitante5.Controls.Add(Me.btnFaltaV5)
        Me.pnlJogadorVisitante5.Location = New System.Drawing.Point(3, 279)
        Me.pnlJogadorVisitante5.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.pnlJogadorVisitante5.Name = "pnlJogadorVisitante5"
        Me.pnlJogadorVisitante5.Size = New System.Drawing.Size(232, 66)
        Me.pnlJogadorVisitante5.TabIndex = 4
        '
        'btnJogadorV5
        '
        Me.btnJogadorV5._CasaVisitante = Structures.EnumTipoEquipe.Visitante
        Me.btnJogadorV5._Nome = ""
        Me.btnJogadorV5._Numero = 0
        Me.btnJogadorV5._PKEquipe = 0
        Me.btnJogadorV5.BackgroundImage = CType(resources.GetObject("btnJogadorV5.BackgroundImage"), System.Drawing.Image)
        Me.btnJogadorV5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnJogadorV5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnJogadorV5.FlatAppearance.BorderSize = 0
        Me.btnJogadorV5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnJogadorV5.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnJogadorV5.Location = New System.Drawing.Point(2, 0)
        Me.btnJogadorV5.Name = "btnJogadorV5"
        Me.btnJogadorV5.Selecionado = False
        Me.btnJogadorV5.Size = New System.Drawing.Size(193, 66)
        Me.btnJogadorV5.TabIndex = 2
        Me.btnJogadorV5.Tag = "btnFaltaV5"
        Me.btnJogadorV5.Text = "N/A"
        Me.btnJogadorV5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnJogadorV5.UseVisualStyleBackColor = True
        '
        'btnFaltaV5
        '
        Me.btnFaltaV5._pkJogador = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnFaltaV5._Valor = 0
        Me.btnFaltaV5.BackgroundImage = CType(resources.GetObject("btnFaltaV5.BackgroundImage"), System.Drawing.Image)
        Me.btnFaltaV5.FlatAppearance.BorderSize = 0
        Me.btnFaltaV5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaV5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnFaltaV5.ForeColor = System.Drawing.Color.White
        Me.btnFaltaV5.Location = New System.Drawing.Point(196, 0)
        Me.btnFaltaV5.Name = "btnFaltaV5"
        Me.btnFaltaV5.Size = New System.Drawing.Size(38, 66)
        Me.btnFaltaV5.TabIndex = 8
        Me.btnFaltaV5.Text = "F:0"
        Me.btnFaltaV5.UseVisualStyleBackColor = True
        '
        'panel22
        '
        Me.panel22.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.panel22.Controls.Add(Me.flowLayoutPanel1)
        Me.panel22.Controls.Add(Me.label1)
        Me.panel22.Controls.Add(Me.label6)
        Me.panel22.Dock = System.Windows.Forms.DockStyle.Top
        Me.panel22.Location = New System.Drawing.Point(237, 213)
        Me.panel22.Name = "panel22"
        Me.panel22.Size = New System.Drawing.Size(515, 76)
        Me.panel22.TabIndex = 13
        '
        'flowLayoutPanel1
        '
        Me.flowLayoutPanel1.Location = New System.Drawing.Point(51, 7)
        Me.flowLayoutPanel1.Name = "flowLayoutPanel1"
        Me.flowLayoutPanel1.Size = New System.Drawing.Size(458, 65)
        Me.flowLayoutPanel1.TabIndex = 18
        Me.flowLayoutPanel1.WrapContents = False
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.label1.Location = New System.Drawing.Point(27, 23)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(18, 14)
        Me.label1.TabIndex = 16
        Me.label1.Text = "A:"
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.label6.Location = New System.Drawing.Point(27, 42)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(17, 14)
        Me.label6.TabIndex = 17
        Me.label6.Text = "B:"
        '
        'panel23
        '
        Me.panel23.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel23.Controls.Add(Me.btnFaltas)
        Me.panel23.Controls.Add(Me.btnSubstituicao)
        Me.panel23.Controls.Add(Me.btnVisualizarResumoTecnico)
        Me.panel23.Controls.Add(Me.btnVisualizarSumula)
        Me.panel23.Controls.Add(Me.btnFinalizarJogo)
        Me.panel23.Controls.Add(Me.btnObservacao)
        Me.panel23.Controls.Add(Me.btnProtesto)
        Me.panel23.Controls.Add(Me.btnLanceALance)
        Me.panel23.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panel23.Location = New System.Drawing.Point(237, 503)
        Me.panel23.Name = "panel23"
        Me.panel23.Size = New System.Drawing.Size(515, 79)
        Me.panel23.TabIndex = 14
        '
        'btnFaltas
        '
        Me.btnFaltas.BackgroundImage = CType(resources.GetObject("btnFaltas.BackgroundImage"), System.Drawing.Image)
        Me.btnFaltas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFaltas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFaltas.FlatAppearance.BorderSize = 0
        Me.btnFaltas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltas.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnFaltas.ForeColor = System.Drawing.Color.White
        Me.btnFaltas.Location = New System.Drawing.Point(144, 44)
        Me.btnFaltas.Name = "btnFaltas"
        Me.btnFaltas.Size = New System.Drawing.Size(110, 28)
        Me.btnFaltas.TabIndex = 23
        Me.btnFaltas.Text = "Visualizar Faltas"
        Me.btnFaltas.UseVisualStyleBackColor = True
        '
        'btnSubstituicao
        '
        Me.btnSubstituicao.BackgroundImage = CType(resources.GetObject("btnSubstituicao.BackgroundImage"), System.Drawing.Image)
        Me.btnSubstituicao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSubstituicao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSubstituicao.FlatAppearance.BorderSize = 0
        Me.btnSubstituicao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSubstituicao.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnSubstituicao.ForeColor = System.Drawing.Color.White
        Me.btnSubstituicao.Location = New System.Drawing.Point(30, 10)
        Me.btnSubstituicao.Name = "btnSubstituicao"
        Me.btnSubstituicao.Size = New System.Drawing.Size(110, 28)
        Me.btnSubstituicao.TabIndex = 23
        Me.btnSubstituicao.Text = "Substituições"
        Me.btnSubstituicao.UseVisualStyleBackColor = True
        '
        'btnVisualizarResumoTecnico
        '
        Me.btnVisualizarResumoTecnico.BackgroundImage = CType(resources.GetObject("btnVisualizarResumoTecnico.BackgroundImage"), System.Drawing.Image)
        Me.btnVisualizarResumoTecnico.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVisualizarResumoTecnico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVisualizarResumoTecnico.FlatAppearance.BorderSize = 0
        Me.btnVisualizarResumoTecnico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVisualizarResumoTecnico.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnVisualizarResumoTecnico.ForeColor = System.Drawing.Color.White
        Me.btnVisualizarResumoTecnico.Location = New System.Drawing.Point(257, 44)
        Me.btnVisualizarResumoTecnico.Name = "btnVisualizarResumoTecnico"
        Me.btnVisualizarResumoTecnico.Size = New System.Drawing.Size(110, 28)
        Me.btnVisualizarResumoTecnico.TabIndex = 22
        Me.btnVisualizarResumoTecnico.Text = "Resumo Técnico"
        Me.btnVisualizarResumoTecnico.UseVisualStyleBackColor = True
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
        Me.btnVisualizarSumula.Location = New System.Drawing.Point(258, 10)
        Me.btnVisualizarSumula.Name = "btnVisualizarSumula"
        Me.btnVisualizarSumula.Size = New System.Drawing.Size(110, 28)
        Me.btnVisualizarSumula.TabIndex = 21
        Me.btnVisualizarSumula.Text = "Súmula"
        Me.btnVisualizarSumula.UseVisualStyleBackColor = True
        '
        'btnFinalizarJogo
        '
        Me.btnFinalizarJogo.BackgroundImage = CType(resources.GetObject("btnFinalizarJogo.BackgroundImage"), System.Drawing.Image)
        Me.btnFinalizarJogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFinalizarJogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinalizarJogo.FlatAppearance.BorderSize = 0
        Me.btnFinalizarJogo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinalizarJogo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnFinalizarJogo.ForeColor = System.Drawing.Color.White
        Me.btnFinalizarJogo.Location = New System.Drawing.Point(373, 44)
        Me.btnFinalizarJogo.Name = "btnFinalizarJogo"
        Me.btnFinalizarJogo.Size = New System.Drawing.Size(110, 28)
        Me.btnFinalizarJogo.TabIndex = 20
        Me.btnFinalizarJogo.Text = "Finalizar Jogo"
        Me.btnFinalizarJogo.UseVisualStyleBackColor = True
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
        Me.btnObservacao.Location = New System.Drawing.Point(373, 10)
        Me.btnObservacao.Name = "btnObservacao"
        Me.btnObservacao.Size = New System.Drawing.Size(110, 28)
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
        Me.btnProtesto.Location = New System.Drawing.Point(30, 44)
        Me.btnProtesto.Name = "btnProtesto"
        Me.btnProtesto.Size = New System.Drawing.Size(110, 28)
        Me.btnProtesto.TabIndex = 17
        Me.btnProtesto.Text = "Inserir Protesto"
        Me.btnProtesto.UseVisualStyleBackColor = True
        '
        'btnLanceALance
        '
        Me.btnLanceALance.BackgroundImage = CType(resources.GetObject("btnLanceALance.BackgroundImage"), System.Drawing.Image)
        Me.btnLanceALance.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLanceALance.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLanceALance.FlatAppearance.BorderSize = 0
        Me.btnLanceALance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLanceALance.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnLanceALance.ForeColor = System.Drawing.Color.White
        Me.btnLanceALance.Location = New System.Drawing.Point(144, 10)
        Me.btnLanceALance.Name = "btnLanceALance"
        Me.btnLanceALance.Size = New System.Drawing.Size(110, 28)
        Me.btnLanceALance.TabIndex = 13
        Me.btnLanceALance.Text = "Lance a Lance"
        Me.btnLanceALance.UseVisualStyleBackColor = True
        '
        'painelAcao2
        '
        Me.painelAcao2.BackColor = System.Drawing.Color.LightGray
        Me.painelAcao2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.painelAcao2.Controls.Add(Me.painelAcao)
        Me.painelAcao2.Controls.Add(Me.pnlAcaoValor)
        Me.painelAcao2.Dock = System.Windows.Forms.DockStyle.Top
        Me.painelAcao2.Location = New System.Drawing.Point(237, 43)
        Me.painelAcao2.Name = "painelAcao2"
        Me.painelAcao2.Size = New System.Drawing.Size(515, 170)
        Me.painelAcao2.TabIndex = 12
        '
        'painelAcao
        '
        Me.painelAcao.Controls.Add(Me.btnAcao1)
        Me.painelAcao.Controls.Add(Me.btnAcao2)
        Me.painelAcao.Controls.Add(Me.btnAcao3)
        Me.painelAcao.Controls.Add(Me.btnAcao7)
        Me.painelAcao.Controls.Add(Me.btnAcao10)
        Me.painelAcao.Controls.Add(Me.btnAcao4)
        Me.painelAcao.Controls.Add(Me.btnAcao5)
        Me.painelAcao.Controls.Add(Me.btnAcao6)
        Me.painelAcao.Controls.Add(Me.BtnAcao8)
        Me.painelAcao.Location = New System.Drawing.Point(0, 0)
        Me.painelAcao.Name = "painelAcao"
        Me.painelAcao.Padding = New System.Windows.Forms.Padding(35, 0, 0, 0)
        Me.painelAcao.Size = New System.Drawing.Size(515, 170)
        Me.painelAcao.TabIndex = 14
        '
        'btnAcao1
        '
        Me.btnAcao1._PkFundamento = New System.Guid("82982f46-4f41-452f-a217-ca90d73b48c2")
        Me.btnAcao1._TipoBotao = CalroLix.btnAcao.tipoBotao.Ponto
        Me.btnAcao1._TipoFaltaEnum = Structures.EnumFundamento.Arremesso1Ponto
        Me.btnAcao1.BackgroundImage = My.Resources.Resources.botao_arremesso_1pt
        Me.btnAcao1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAcao1.FlatAppearance.BorderSize = 0
        Me.btnAcao1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAcao1.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnAcao1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnAcao1.Location = New System.Drawing.Point(38, 3)
        Me.btnAcao1.Name = "btnAcao1"
        Me.btnAcao1.Size = New System.Drawing.Size(81, 77)
        Me.btnAcao1.TabIndex = 0
        Me.btnAcao1.Text = "Aremesso 1 Ponto"
        Me.btnAcao1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAcao1.UseVisualStyleBackColor = True
        '
        'btnAcao2
        '
        Me.btnAcao2._PkFundamento = New System.Guid("e0274499-1e75-4ecc-a70f-54791bab9263")
        Me.btnAcao2._TipoBotao = CalroLix.btnAcao.tipoBotao.Ponto
        Me.btnAcao2._TipoFaltaEnum = Structures.EnumFundamento.Arremesso2Pontos
        Me.btnAcao2.BackgroundImage = My.Resources.Resources.btn_2_pontos
        Me.btnAcao2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAcao2.FlatAppearance.BorderSize = 0
        Me.btnAcao2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAcao2.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnAcao2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnAcao2.Location = New System.Drawing.Point(125, 3)
        Me.btnAcao2.Name = "btnAcao2"
        Me.btnAcao2.Size = New System.Drawing.Size(81, 77)
        Me.btnAcao2.TabIndex = 1
        Me.btnAcao2.Text = "Aremesso 2 Ponto"
        Me.btnAcao2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAcao2.UseVisualStyleBackColor = True
        '
        'btnAcao3
        '
        Me.btnAcao3._PkFundamento = New System.Guid("82982f46-4f41-452f-a217-ca90d73b48c8")
        Me.btnAcao3._TipoBotao = CalroLix.btnAcao.tipoBotao.Ponto
        Me.btnAcao3._TipoFaltaEnum = Structures.EnumFundamento.Arremesso3Pontos
        Me.btnAcao3.BackgroundImage = My.Resources.Resources.botao_arremesso_3pts
        Me.btnAcao3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAcao3.FlatAppearance.BorderSize = 0
        Me.btnAcao3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAcao3.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnAcao3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnAcao3.Location = New System.Drawing.Point(212, 3)
        Me.btnAcao3.Name = "btnAcao3"
        Me.btnAcao3.Size = New System.Drawing.Size(81, 77)
        Me.btnAcao3.TabIndex = 2
        Me.btnAcao3.Text = "Aremesso 3 Ponto"
        Me.btnAcao3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAcao3.UseVisualStyleBackColor = True
        '
        'btnAcao7
        '
        Me.btnAcao7._PkFundamento = New System.Guid("f2258974-cc25-41e0-bcd2-ee9e44564fdb")
        Me.btnAcao7._TipoBotao = CalroLix.btnAcao.tipoBotao.Falta
        Me.btnAcao7._TipoFaltaEnum = Structures.EnumFundamento.FaltaPessoal
        Me.btnAcao7.BackgroundImage = My.Resources.Resources.botao_falta
        Me.btnAcao7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAcao7.FlatAppearance.BorderSize = 0
        Me.btnAcao7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAcao7.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnAcao7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnAcao7.Location = New System.Drawing.Point(299, 3)
        Me.btnAcao7.Name = "btnAcao7"
        Me.btnAcao7.Size = New System.Drawing.Size(81, 77)
        Me.btnAcao7.TabIndex = 6
        Me.btnAcao7.Text = "Falta Pessoal"
        Me.btnAcao7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAcao7.UseVisualStyleBackColor = True
        '
        'btnAcao10
        '
        Me.btnAcao10._PkFundamento = New System.Guid("954ae4b7-e909-48a3-ab94-338ac7009495")
        Me.btnAcao10._TipoBotao = CalroLix.btnAcao.tipoBotao.Falta
        Me.btnAcao10._TipoFaltaEnum = Structures.EnumFundamento.FaltaDesqualificatoria1
        Me.btnAcao10.BackgroundImage = My.Resources.Resources.botao_falta
        Me.btnAcao10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAcao10.FlatAppearance.BorderSize = 0
        Me.btnAcao10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAcao10.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnAcao10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnAcao10.Location = New System.Drawing.Point(386, 3)
        Me.btnAcao10.Name = "btnAcao10"
        Me.btnAcao10.Size = New System.Drawing.Size(81, 77)
        Me.btnAcao10.TabIndex = 9
        Me.btnAcao10.Text = "Falta Desqual."
        Me.btnAcao10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAcao10.UseVisualStyleBackColor = True
        '
        'btnAcao4
        '
        Me.btnAcao4._PkFundamento = New System.Guid("add97e35-d501-4b45-a7f7-342fbcde064b")
        Me.btnAcao4._TipoBotao = CalroLix.btnAcao.tipoBotao.Falta
        Me.btnAcao4._TipoFaltaEnum = Structures.EnumFundamento.FaltaAntidesportiva1
        Me.btnAcao4.BackgroundImage = My.Resources.Resources.botao_falta
        Me.btnAcao4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAcao4.FlatAppearance.BorderSize = 0
        Me.btnAcao4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAcao4.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnAcao4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnAcao4.Location = New System.Drawing.Point(38, 86)
        Me.btnAcao4.Name = "btnAcao4"
        Me.btnAcao4.Size = New System.Drawing.Size(81, 77)
        Me.btnAcao4.TabIndex = 3
        Me.btnAcao4.Text = "Falta Anti. Desp"
        Me.btnAcao4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAcao4.UseVisualStyleBackColor = True
        '
        'btnAcao5
        '
        Me.btnAcao5._PkFundamento = New System.Guid("82982f46-4f41-452f-a217-ca90d73b48c1")
        Me.btnAcao5._TipoBotao = CalroLix.btnAcao.tipoBotao.Falta
        Me.btnAcao5._TipoFaltaEnum = Structures.EnumFundamento.FaltaTecnica1
        Me.btnAcao5.BackgroundImage = My.Resources.Resources.botao_falta
        Me.btnAcao5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAcao5.FlatAppearance.BorderSize = 0
        Me.btnAcao5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAcao5.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnAcao5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnAcao5.Location = New System.Drawing.Point(125, 86)
        Me.btnAcao5.Name = "btnAcao5"
        Me.btnAcao5.Size = New System.Drawing.Size(81, 77)
        Me.btnAcao5.TabIndex = 4
        Me.btnAcao5.Text = "Falta Técnica"
        Me.btnAcao5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAcao5.UseVisualStyleBackColor = True
        '
        'btnAcao6
        '
        Me.btnAcao6._PkFundamento = New System.Guid("82982f46-4f41-452f-a217-ca90d73b48c6")
        Me.btnAcao6._TipoBotao = CalroLix.btnAcao.tipoBotao.Falta
        Me.btnAcao6._TipoFaltaEnum = Structures.EnumFundamento.FaltaBancoB2
        Me.btnAcao6.BackgroundImage = My.Resources.Resources.botao_falta
        Me.btnAcao6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAcao6.FlatAppearance.BorderSize = 0
        Me.btnAcao6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAcao6.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnAcao6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnAcao6.Location = New System.Drawing.Point(212, 86)
        Me.btnAcao6.Name = "btnAcao6"
        Me.btnAcao6.Size = New System.Drawing.Size(81, 77)
        Me.btnAcao6.TabIndex = 5
        Me.btnAcao6.Text = "Falta para Times"
        Me.btnAcao6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAcao6.UseVisualStyleBackColor = True
        '
        'BtnAcao8
        '
        Me.BtnAcao8._PkFundamento = New System.Guid("82982f46-4f41-452f-a217-ca90d73b48c6")
        Me.BtnAcao8._TipoBotao = CalroLix.btnAcao.tipoBotao.Falta
        Me.BtnAcao8._TipoFaltaEnum = Structures.EnumFundamento.FaltaBancoB2
        Me.BtnAcao8.BackgroundImage = My.Resources.Resources.botao_falta
        Me.BtnAcao8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAcao8.FlatAppearance.BorderSize = 0
        Me.BtnAcao8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAcao8.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.BtnAcao8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.BtnAcao8.Location = New System.Drawing.Point(299, 86)
        Me.BtnAcao8.Name = "BtnAcao8"
        Me.BtnAcao8.Size = New System.Drawing.Size(81, 77)
        Me.BtnAcao8.TabIndex = 10
        Me.BtnAcao8.Text = "Falta F"
        Me.BtnAcao8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAcao8.UseVisualStyleBackColor = True
        '
        'dataGridViewImageColumn1
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.White
        Me.dataGridViewImageColumn1.DefaultCellStyle = DataGridViewCellStyle1
        Me.dataGridViewImageColumn1.HeaderText = ""
        Me.dataGridViewImageColumn1.Name = "dataGridViewImageColumn1"
        Me.dataGridViewImageColumn1.ReadOnly = True
        Me.dataGridViewImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataGridViewImageColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dataGridViewImageColumn1.ToolTipText = "Excluir"
        Me.dataGridViewImageColumn1.Width = 22
        '
        'dvgAcoes
        '
        Me.dvgAcoes.AllowUserToAddRows = False
        Me.dvgAcoes.AllowUserToDeleteRows = False
        Me.dvgAcoes.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dvgAcoes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dvgAcoes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cod_atleta, Me.cod_acao_jogo, Me.Tempo, Me.btnDeletarAcao, Me.Nom_Fundamento, Me.Nom_Time, Me.Num_Camisa, Me.Nom_Atleta, Me.btnEditarAcao, Me.QTD_TEMPO_JOGO, Me.DAT_INCLUSAO})
        Me.dvgAcoes.Location = New System.Drawing.Point(241, 296)
        Me.dvgAcoes.MultiSelect = False
        Me.dvgAcoes.Name = "dvgAcoes"
        Me.dvgAcoes.ReadOnly = True
        Me.dvgAcoes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dvgAcoes.ShowCellToolTips = False
        Me.dvgAcoes.Size = New System.Drawing.Size(505, 201)
        Me.dvgAcoes.TabIndex = 17
        '
        'cod_atleta
        '
        Me.cod_atleta.DataPropertyName = "cod_atleta"
        Me.cod_atleta.HeaderText = "cod_atleta"
        Me.cod_atleta.Name = "cod_atleta"
        Me.cod_atleta.ReadOnly = True
        Me.cod_atleta.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cod_atleta.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cod_atleta.Visible = False
        '
        'cod_acao_jogo
        '
        Me.cod_acao_jogo.DataPropertyName = "cod_acao_jogo"
        Me.cod_acao_jogo.HeaderText = "cod_acao_jogo"
        Me.cod_acao_jogo.Name = "cod_acao_jogo"
        Me.cod_acao_jogo.ReadOnly = True
        Me.cod_acao_jogo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cod_acao_jogo.Visible = False
        '
        'Tempo
        '
        Me.Tempo.DataPropertyName = "tempo"
        Me.Tempo.FillWeight = 98.54015!
        Me.Tempo.HeaderText = "Tempo"
        Me.Tempo.Name = "Tempo"
        Me.Tempo.ReadOnly = True
        Me.Tempo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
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
        'Nom_Fundamento
        '
        Me.Nom_Fundamento.DataPropertyName = "Nom_Fundamento"
        Me.Nom_Fundamento.FillWeight = 100.365!
        Me.Nom_Fundamento.HeaderText = "Ação"
        Me.Nom_Fundamento.Name = "Nom_Fundamento"
        Me.Nom_Fundamento.ReadOnly = True
        Me.Nom_Fundamento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Nom_Time
        '
        Me.Nom_Time.DataPropertyName = "Nom_Time"
        Me.Nom_Time.FillWeight = 100.365!
        Me.Nom_Time.HeaderText = "Equipe"
        Me.Nom_Time.Name = "Nom_Time"
        Me.Nom_Time.ReadOnly = True
        Me.Nom_Time.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Num_Camisa
        '
        Me.Num_Camisa.DataPropertyName = "Num_Camisa"
        Me.Num_Camisa.FillWeight = 100.365!
        Me.Num_Camisa.HeaderText = "Camisa"
        Me.Num_Camisa.Name = "Num_Camisa"
        Me.Num_Camisa.ReadOnly = True
        Me.Num_Camisa.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Nom_Atleta
        '
        Me.Nom_Atleta.DataPropertyName = "Nom_Atleta"
        Me.Nom_Atleta.FillWeight = 100.365!
        Me.Nom_Atleta.HeaderText = "Nome"
        Me.Nom_Atleta.Name = "Nom_Atleta"
        Me.Nom_Atleta.ReadOnly = True
        Me.Nom_Atleta.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'btnEditarAcao
        '
        Me.btnEditarAcao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.btnEditarAcao.HeaderText = "Edit"
        Me.btnEditarAcao.Image = My.Resources.Resources.botao_editar
        Me.btnEditarAcao.Name = "btnEditarAcao"
        Me.btnEditarAcao.ReadOnly = True
        Me.btnEditarAcao.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.btnEditarAcao.Visible = False
        '
        'QTD_TEMPO_JOGO
        '
        Me.QTD_TEMPO_JOGO.DataPropertyName = "QTD_TEMPO_JOGO"
        Me.QTD_TEMPO_JOGO.HeaderText = "QTD_TEMPO_JOGO"
        Me.QTD_TEMPO_JOGO.Name = "QTD_TEMPO_JOGO"
        Me.QTD_TEMPO_JOGO.ReadOnly = True
        Me.QTD_TEMPO_JOGO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.QTD_TEMPO_JOGO.Visible = False
        '
        'DAT_INCLUSAO
        '
        Me.DAT_INCLUSAO.DataPropertyName = "DAT_INCLUSAO"
        Me.DAT_INCLUSAO.HeaderText = "DAT_INCLUSAO"
        Me.DAT_INCLUSAO.Name = "DAT_INCLUSAO"
        Me.DAT_INCLUSAO.ReadOnly = True
        Me.DAT_INCLUSAO.Visible = False
        '
        'frmInputBasquete
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(997, 582)
        Me.Controls.Add(Me.dvgAcoes)
        Me.Controls.Add(Me.panel23)
        Me.Controls.Add(Me.panel22)
        Me.Controls.Add(Me.painelAcao2)
        Me.Controls.Add(Me.pnlEquipeVisitante)
        Me.Controls.Add(Me.pnlEquipeCasa)
        Me.Controls.Add(Me.panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInputBasquete"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Input"
        Me.panel1.ResumeLayout(False)
        Me.panel5.ResumeLayout(False)
        Me.pnlCronometro.ResumeLayout(False)
        Me.pnlCronometro.PerformLayout()
        Me.pnlAcaoValor.ResumeLayout(False)
        Me.pnlAcoes.ResumeLayout(False)
        Me.pnlFaltaTime.ResumeLayout(False)
        Me.pnlEquipeCasa.ResumeLayout(False)
        Me.flowLayoutPanel2.ResumeLayout(False)
        Me.pnlJogadorCasa1.ResumeLayout(False)
        Me.pnlJogadorCasa2.ResumeLayout(False)
        Me.pnlJogadorCasa3.ResumeLayout(False)
        Me.pnlJogadorCasa4.ResumeLayout(False)
        Me.pnlJogadorCasa5.ResumeLayout(False)
        Me.panel3.ResumeLayout(False)
        Me.panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.pnlEquipeVisitante.ResumeLayout(False)
        Me.panel20.ResumeLayout(False)
        Me.panel20.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.flowLayoutPanel3.ResumeLayout(False)
        Me.pnlJogadorVisitante1.ResumeLayout(False)
        Me.pnlJogadorVisitante2.ResumeLayout(False)
        Me.pnlJogadorVisitante3.ResumeLayout(False)
        Me.pnlJogadorVisitante4.ResumeLayout(False)
        Me.pnlJogadorVisitante5.ResumeLayout(False)
        Me.panel22.ResumeLayout(False)
        Me.panel22.PerformLayout()
        Me.panel23.ResumeLayout(False)
        Me.painelAcao2.ResumeLayout(False)
        Me.painelAcao.ResumeLayout(False)
        CType(Me.dvgAcoes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
