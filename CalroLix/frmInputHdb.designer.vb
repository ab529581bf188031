Partial Class frmInputHdb
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInputHdb))
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.panel5 = New System.Windows.Forms.Panel()
        Me.btnPeriodoAtual = New System.Windows.Forms.Button()
        Me.btnEquipeCasa = New System.Windows.Forms.Button()
        Me.btnEquipeVisitante = New System.Windows.Forms.Button()
        Me.pnlCronometro = New System.Windows.Forms.Panel()
        Me.btnRetTempo = New System.Windows.Forms.Button()
        Me.lblTempo = New System.Windows.Forms.Label()
        Me.btnAddTempo = New System.Windows.Forms.Button()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.btnPontosEquipeB = New System.Windows.Forms.Button()
        Me.btnPontosEquipeA = New System.Windows.Forms.Button()
        Me.pnlEquipeCasa = New System.Windows.Forms.Panel()
        Me.DtgTimeA = New System.Windows.Forms.DataGridView()
        Me.codAtletaA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numAtletaA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomAtletaA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TempoA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panel3 = New System.Windows.Forms.Panel()
        Me.BtnFalta3 = New CalroLix.btnFalta(Me.components)
        Me.BtnCartoesA = New CalroLix.btnFalta(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.DtgProfissionalA = New System.Windows.Forms.DataGridView()
        Me.codProfissionalA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomProfissionalA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.funcaoProfissionalA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnQtdPedidoTempoCasa = New CalroLix.btnFalta(Me.components)
        Me.BtnExcluirTempo1 = New CalroLix.btnFalta(Me.components)
        Me.btnTotalPedidoTempoEquipeA = New System.Windows.Forms.Button()
        Me.pnlEquipeVisitante = New System.Windows.Forms.Panel()
        Me.DtgTimeB = New System.Windows.Forms.DataGridView()
        Me.codAtletaB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numAtletaB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomAtletaB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TempoB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panel20 = New System.Windows.Forms.Panel()
        Me.BtnFalta4 = New CalroLix.btnFalta(Me.components)
        Me.BtnCartoesB = New CalroLix.btnFalta(Me.components)
        Me.Button2 = New System.Windows.Forms.Button()
        Me.DtgProfissionalB = New System.Windows.Forms.DataGridView()
        Me.codProfissionalB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomProfissionalB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.funcaoProfissionalB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnExcluirTempo2 = New CalroLix.btnFalta(Me.components)
        Me.btnQtdPedidoTempoVisitante = New CalroLix.btnFalta(Me.components)
        Me.btnTotalPedidoTempoEquipeB = New System.Windows.Forms.Button()
        Me.panel23 = New System.Windows.Forms.Panel()
        Me.btnFaltas = New CalroLix.btnPadrao(Me.components)
        Me.BtnDisputa7Metros = New CalroLix.btnPadrao(Me.components)
        Me.BtnNovoAtleta = New CalroLix.btnPadrao(Me.components)
        Me.btnVisualizarSumula = New CalroLix.btnPadrao(Me.components)
        Me.btnFinalizarJogo = New CalroLix.btnPadrao(Me.components)
        Me.btnObservacao = New CalroLix.btnPadrao(Me.components)
        Me.btnProtesto = New CalroLix.btnPadrao(Me.components)
        Me.btnLanceALance = New CalroLix.btnPadrao(Me.components)
        Me.txtClick = New System.Windows.Forms.TextBox()
        Me.painelAcao2 = New System.Windows.Forms.Panel()
        Me.Pnl7Metros = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Btn7Errado = New System.Windows.Forms.Button()
        Me.Btn7Certo = New System.Windows.Forms.Button()
        Me.BtnGol = New System.Windows.Forms.Button()
        Me.BtnAdvertencia = New System.Windows.Forms.Button()
        Me.BtnExclusao = New System.Windows.Forms.Button()
        Me.BtnDesqualificacao = New System.Windows.Forms.Button()
        Me.dataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.dgvAcoes = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tempo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnDeletarAcao = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnEditarAcao = New System.Windows.Forms.DataGridViewImageColumn()
        Me.panel1.SuspendLayout()
        Me.panel5.SuspendLayout()
        Me.pnlCronometro.SuspendLayout()
        Me.pnlEquipeCasa.SuspendLayout()
        CType(Me.DtgTimeA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel3.SuspendLayout()
        CType(Me.DtgProfissionalA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEquipeVisitante.SuspendLayout()
        CType(Me.DtgTimeB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel20.SuspendLayout()
        CType(Me.DtgProfissionalB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel23.SuspendLayout()
        Me.painelAcao2.SuspendLayout()
        Me.Pnl7Metros.SuspendLayout()
        CType(Me.dgvAcoes, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.panel5.Controls.Add(Me.btnPeriodoAtual)
        Me.panel5.Controls.Add(Me.btnEquipeCasa)
        Me.panel5.Controls.Add(Me.btnEquipeVisitante)
        Me.panel5.Controls.Add(Me.pnlCronometro)
        Me.panel5.Controls.Add(Me.btnPontosEquipeB)
        Me.panel5.Controls.Add(Me.btnPontosEquipeA)
        Me.panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panel5.Location = New System.Drawing.Point(0, -1)
        Me.panel5.Name = "panel5"
        Me.panel5.Size = New System.Drawing.Size(997, 44)
        Me.panel5.TabIndex = 1
        '
        'btnPeriodoAtual
        '
        Me.btnPeriodoAtual.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.btnPeriodoAtual.BackgroundImage = CType(resources.GetObject("btnPeriodoAtual.BackgroundImage"), System.Drawing.Image)
        Me.btnPeriodoAtual.FlatAppearance.BorderSize = 0
        Me.btnPeriodoAtual.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPeriodoAtual.Font = New System.Drawing.Font("Arial", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnPeriodoAtual.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPeriodoAtual.Location = New System.Drawing.Point(351, 0)
        Me.btnPeriodoAtual.Name = "btnPeriodoAtual"
        Me.btnPeriodoAtual.Size = New System.Drawing.Size(60, 44)
        Me.btnPeriodoAtual.TabIndex = 17
        Me.btnPeriodoAtual.Text = "P1"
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
        Me.btnEquipeVisitante.Location = New System.Drawing.Point(755, 1)
        Me.btnEquipeVisitante.Name = "btnEquipeVisitante"
        Me.btnEquipeVisitante.Size = New System.Drawing.Size(239, 44)
        Me.btnEquipeVisitante.TabIndex = 7
        Me.btnEquipeVisitante.Text = "N/A"
        Me.btnEquipeVisitante.UseVisualStyleBackColor = True
        '
        'pnlCronometro
        '
        Me.pnlCronometro.BackgroundImage = CType(resources.GetObject("pnlCronometro.BackgroundImage"), System.Drawing.Image)
        Me.pnlCronometro.Controls.Add(Me.btnRetTempo)
        Me.pnlCronometro.Controls.Add(Me.lblTempo)
        Me.pnlCronometro.Controls.Add(Me.btnAddTempo)
        Me.pnlCronometro.Controls.Add(Me.btnStart)
        Me.pnlCronometro.Location = New System.Drawing.Point(413, 0)
        Me.pnlCronometro.Name = "pnlCronometro"
        Me.pnlCronometro.Size = New System.Drawing.Size(227, 42)
        Me.pnlCronometro.TabIndex = 12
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
        'btnPontosEquipeB
        '
        Me.btnPontosEquipeB.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnPontosEquipeB.BackColor = System.Drawing.Color.Transparent
        Me.btnPontosEquipeB.BackgroundImage = CType(resources.GetObject("btnPontosEquipeB.BackgroundImage"), System.Drawing.Image)
        Me.btnPontosEquipeB.FlatAppearance.BorderSize = 0
        Me.btnPontosEquipeB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPontosEquipeB.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnPontosEquipeB.ForeColor = System.Drawing.Color.Red
        Me.btnPontosEquipeB.Location = New System.Drawing.Point(678, 0)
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
        Me.btnPontosEquipeA.Location = New System.Drawing.Point(245, -1)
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
        Me.pnlEquipeCasa.Controls.Add(Me.DtgTimeA)
        Me.pnlEquipeCasa.Controls.Add(Me.panel3)
        Me.pnlEquipeCasa.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlEquipeCasa.Location = New System.Drawing.Point(0, 43)
        Me.pnlEquipeCasa.Name = "pnlEquipeCasa"
        Me.pnlEquipeCasa.Size = New System.Drawing.Size(237, 539)
        Me.pnlEquipeCasa.TabIndex = 7
        '
        'DtgTimeA
        '
        Me.DtgTimeA.AllowUserToAddRows = False
        Me.DtgTimeA.AllowUserToDeleteRows = False
        Me.DtgTimeA.AllowUserToOrderColumns = True
        Me.DtgTimeA.AllowUserToResizeColumns = False
        Me.DtgTimeA.AllowUserToResizeRows = False
        Me.DtgTimeA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtgTimeA.ColumnHeadersVisible = False
        Me.DtgTimeA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codAtletaA, Me.numAtletaA, Me.nomAtletaA, Me.TempoA})
        Me.DtgTimeA.Location = New System.Drawing.Point(0, 0)
        Me.DtgTimeA.MultiSelect = False
        Me.DtgTimeA.Name = "DtgTimeA"
        Me.DtgTimeA.ReadOnly = True
        Me.DtgTimeA.RowHeadersVisible = False
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.DtgTimeA.RowsDefaultCellStyle = DataGridViewCellStyle29
        Me.DtgTimeA.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DtgTimeA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DtgTimeA.Size = New System.Drawing.Size(237, 380)
        Me.DtgTimeA.TabIndex = 8
        '
        'codAtletaA
        '
        Me.codAtletaA.DataPropertyName = "codAtleta"
        Me.codAtletaA.HeaderText = "codigo"
        Me.codAtletaA.Name = "codAtletaA"
        Me.codAtletaA.ReadOnly = True
        Me.codAtletaA.Visible = False
        '
        'numAtletaA
        '
        Me.numAtletaA.DataPropertyName = "numAtleta"
        Me.numAtletaA.HeaderText = "Nº"
        Me.numAtletaA.Name = "numAtletaA"
        Me.numAtletaA.ReadOnly = True
        '
        'nomAtletaA
        '
        Me.nomAtletaA.DataPropertyName = "nomAtleta"
        Me.nomAtletaA.HeaderText = "Nome"
        Me.nomAtletaA.Name = "nomAtletaA"
        Me.nomAtletaA.ReadOnly = True
        '
        'TempoA
        '
        Me.TempoA.DataPropertyName = "Tempo"
        Me.TempoA.HeaderText = "Tempo"
        Me.TempoA.Name = "TempoA"
        Me.TempoA.ReadOnly = True
        '
        'panel3
        '
        Me.panel3.Controls.Add(Me.BtnFalta3)
        Me.panel3.Controls.Add(Me.BtnCartoesA)
        Me.panel3.Controls.Add(Me.Button1)
        Me.panel3.Controls.Add(Me.DtgProfissionalA)
        Me.panel3.Controls.Add(Me.btnQtdPedidoTempoCasa)
        Me.panel3.Controls.Add(Me.BtnExcluirTempo1)
        Me.panel3.Controls.Add(Me.btnTotalPedidoTempoEquipeA)
        Me.panel3.Location = New System.Drawing.Point(1, 378)
        Me.panel3.Name = "panel3"
        Me.panel3.Size = New System.Drawing.Size(236, 154)
        Me.panel3.TabIndex = 7
        '
        'BtnFalta3
        '
        Me.BtnFalta3._pkJogador = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.BtnFalta3._Valor = 0
        Me.BtnFalta3.BackgroundImage = My.Resources.Resources.fundo_faltas_jogador
        Me.BtnFalta3.FlatAppearance.BorderSize = 0
        Me.BtnFalta3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFalta3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.BtnFalta3.ForeColor = System.Drawing.Color.White
        Me.BtnFalta3.Image = My.Resources.Resources.botao_excluir
        Me.BtnFalta3.Location = New System.Drawing.Point(4, 130)
        Me.BtnFalta3.Name = "BtnFalta3"
        Me.BtnFalta3.Size = New System.Drawing.Size(30, 24)
        Me.BtnFalta3.TabIndex = 23
        Me.BtnFalta3.UseVisualStyleBackColor = True
        '
        'BtnCartoesA
        '
        Me.BtnCartoesA._pkJogador = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.BtnCartoesA._Valor = 0
        Me.BtnCartoesA.BackgroundImage = My.Resources.Resources.fundo_faltas_jogador
        Me.BtnCartoesA.FlatAppearance.BorderSize = 0
        Me.BtnCartoesA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCartoesA.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.BtnCartoesA.ForeColor = System.Drawing.Color.White
        Me.BtnCartoesA.Location = New System.Drawing.Point(197, 130)
        Me.BtnCartoesA.Name = "BtnCartoesA"
        Me.BtnCartoesA.Size = New System.Drawing.Size(38, 24)
        Me.BtnCartoesA.TabIndex = 21
        Me.BtnCartoesA.Text = "0"
        Me.BtnCartoesA.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImage = My.Resources.Resources.fundo_titulo_equipe1
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.Control
        Me.Button1.Location = New System.Drawing.Point(35, 130)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(161, 24)
        Me.Button1.TabIndex = 22
        Me.Button1.Text = "Cartões acumulados"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'DtgProfissionalA
        '
        Me.DtgProfissionalA.AllowUserToAddRows = False
        Me.DtgProfissionalA.AllowUserToDeleteRows = False
        Me.DtgProfissionalA.AllowUserToResizeColumns = False
        Me.DtgProfissionalA.AllowUserToResizeRows = False
        Me.DtgProfissionalA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtgProfissionalA.ColumnHeadersVisible = False
        Me.DtgProfissionalA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codProfissionalA, Me.nomProfissionalA, Me.funcaoProfissionalA})
        Me.DtgProfissionalA.Enabled = False
        Me.DtgProfissionalA.Location = New System.Drawing.Point(0, 1)
        Me.DtgProfissionalA.MultiSelect = False
        Me.DtgProfissionalA.Name = "DtgProfissionalA"
        Me.DtgProfissionalA.RowHeadersVisible = False
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.DtgProfissionalA.RowsDefaultCellStyle = DataGridViewCellStyle30
        Me.DtgProfissionalA.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DtgProfissionalA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DtgProfissionalA.Size = New System.Drawing.Size(237, 102)
        Me.DtgProfissionalA.TabIndex = 9
        '
        'codProfissionalA
        '
        Me.codProfissionalA.DataPropertyName = "codProfissionalA"
        Me.codProfissionalA.Frozen = True
        Me.codProfissionalA.HeaderText = "codigo"
        Me.codProfissionalA.Name = "codProfissionalA"
        Me.codProfissionalA.ReadOnly = True
        Me.codProfissionalA.Visible = False
        '
        'nomProfissionalA
        '
        Me.nomProfissionalA.DataPropertyName = "nomProfissionalA"
        Me.nomProfissionalA.Frozen = True
        Me.nomProfissionalA.HeaderText = "Nome"
        Me.nomProfissionalA.Name = "nomProfissionalA"
        Me.nomProfissionalA.ReadOnly = True
        '
        'funcaoProfissionalA
        '
        Me.funcaoProfissionalA.DataPropertyName = "funcaoProfissionalA"
        Me.funcaoProfissionalA.Frozen = True
        Me.funcaoProfissionalA.HeaderText = "Função"
        Me.funcaoProfissionalA.Name = "funcaoProfissionalA"
        Me.funcaoProfissionalA.ReadOnly = True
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
        Me.btnQtdPedidoTempoCasa.Location = New System.Drawing.Point(197, 105)
        Me.btnQtdPedidoTempoCasa.Name = "btnQtdPedidoTempoCasa"
        Me.btnQtdPedidoTempoCasa.Size = New System.Drawing.Size(38, 24)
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
        Me.BtnExcluirTempo1.Location = New System.Drawing.Point(4, 105)
        Me.BtnExcluirTempo1.Name = "BtnExcluirTempo1"
        Me.BtnExcluirTempo1.Size = New System.Drawing.Size(30, 24)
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
        Me.btnTotalPedidoTempoEquipeA.Location = New System.Drawing.Point(35, 105)
        Me.btnTotalPedidoTempoEquipeA.Name = "btnTotalPedidoTempoEquipeA"
        Me.btnTotalPedidoTempoEquipeA.Size = New System.Drawing.Size(161, 24)
        Me.btnTotalPedidoTempoEquipeA.TabIndex = 10
        Me.btnTotalPedidoTempoEquipeA.Text = "Pedir Tempo"
        Me.btnTotalPedidoTempoEquipeA.UseVisualStyleBackColor = True
        '
        'pnlEquipeVisitante
        '
        Me.pnlEquipeVisitante.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlEquipeVisitante.Controls.Add(Me.DtgTimeB)
        Me.pnlEquipeVisitante.Controls.Add(Me.panel20)
        Me.pnlEquipeVisitante.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlEquipeVisitante.Location = New System.Drawing.Point(754, 43)
        Me.pnlEquipeVisitante.Name = "pnlEquipeVisitante"
        Me.pnlEquipeVisitante.Size = New System.Drawing.Size(243, 539)
        Me.pnlEquipeVisitante.TabIndex = 11
        '
        'DtgTimeB
        '
        Me.DtgTimeB.AllowUserToAddRows = False
        Me.DtgTimeB.AllowUserToDeleteRows = False
        Me.DtgTimeB.AllowUserToOrderColumns = True
        Me.DtgTimeB.AllowUserToResizeColumns = False
        Me.DtgTimeB.AllowUserToResizeRows = False
        Me.DtgTimeB.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtgTimeB.ColumnHeadersVisible = False
        Me.DtgTimeB.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codAtletaB, Me.numAtletaB, Me.nomAtletaB, Me.TempoB})
        Me.DtgTimeB.Location = New System.Drawing.Point(0, 1)
        Me.DtgTimeB.MultiSelect = False
        Me.DtgTimeB.Name = "DtgTimeB"
        Me.DtgTimeB.ReadOnly = True
        Me.DtgTimeB.RowHeadersVisible = False
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.DtgTimeB.RowsDefaultCellStyle = DataGridViewCellStyle31
        Me.DtgTimeB.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DtgTimeB.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DtgTimeB.Size = New System.Drawing.Size(237, 379)
        Me.DtgTimeB.TabIndex = 9
        '
        'codAtletaB
        '
        Me.codAtletaB.DataPropertyName = "codAtleta"
        Me.codAtletaB.HeaderText = "codigo"
        Me.codAtletaB.Name = "codAtletaB"
        Me.codAtletaB.ReadOnly = True
        Me.codAtletaB.Visible = False
        '
        'numAtletaB
        '
        Me.numAtletaB.DataPropertyName = "numAtleta"
        Me.numAtletaB.HeaderText = "Nº"
        Me.numAtletaB.Name = "numAtletaB"
        Me.numAtletaB.ReadOnly = True
        '
        'nomAtletaB
        '
        Me.nomAtletaB.DataPropertyName = "nomAtleta"
        Me.nomAtletaB.HeaderText = "Nome"
        Me.nomAtletaB.Name = "nomAtletaB"
        Me.nomAtletaB.ReadOnly = True
        '
        'TempoB
        '
        Me.TempoB.DataPropertyName = "Tempo"
        Me.TempoB.HeaderText = "Tempo"
        Me.TempoB.Name = "TempoB"
        Me.TempoB.ReadOnly = True
        '
        'panel20
        '
        Me.panel20.Controls.Add(Me.BtnFalta4)
        Me.panel20.Controls.Add(Me.BtnCartoesB)
        Me.panel20.Controls.Add(Me.Button2)
        Me.panel20.Controls.Add(Me.DtgProfissionalB)
        Me.panel20.Controls.Add(Me.BtnExcluirTempo2)
        Me.panel20.Controls.Add(Me.btnQtdPedidoTempoVisitante)
        Me.panel20.Controls.Add(Me.btnTotalPedidoTempoEquipeB)
        Me.panel20.Location = New System.Drawing.Point(0, 378)
        Me.panel20.Name = "panel20"
        Me.panel20.Size = New System.Drawing.Size(239, 161)
        Me.panel20.TabIndex = 7
        '
        'BtnFalta4
        '
        Me.BtnFalta4._pkJogador = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.BtnFalta4._Valor = 0
        Me.BtnFalta4.BackgroundImage = My.Resources.Resources.fundo_faltas_jogador
        Me.BtnFalta4.FlatAppearance.BorderSize = 0
        Me.BtnFalta4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFalta4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.BtnFalta4.ForeColor = System.Drawing.Color.White
        Me.BtnFalta4.Image = My.Resources.Resources.botao_excluir
        Me.BtnFalta4.Location = New System.Drawing.Point(4, 130)
        Me.BtnFalta4.Name = "BtnFalta4"
        Me.BtnFalta4.Size = New System.Drawing.Size(30, 24)
        Me.BtnFalta4.TabIndex = 26
        Me.BtnFalta4.UseVisualStyleBackColor = True
        '
        'BtnCartoesB
        '
        Me.BtnCartoesB._pkJogador = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.BtnCartoesB._Valor = 0
        Me.BtnCartoesB.BackgroundImage = My.Resources.Resources.fundo_faltas_jogador
        Me.BtnCartoesB.FlatAppearance.BorderSize = 0
        Me.BtnCartoesB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCartoesB.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.BtnCartoesB.ForeColor = System.Drawing.Color.White
        Me.BtnCartoesB.Location = New System.Drawing.Point(197, 130)
        Me.BtnCartoesB.Name = "BtnCartoesB"
        Me.BtnCartoesB.Size = New System.Drawing.Size(38, 24)
        Me.BtnCartoesB.TabIndex = 24
        Me.BtnCartoesB.Text = "0"
        Me.BtnCartoesB.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackgroundImage = My.Resources.Resources.fundo_titulo_equipe1
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.Control
        Me.Button2.Location = New System.Drawing.Point(35, 130)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(161, 24)
        Me.Button2.TabIndex = 25
        Me.Button2.Text = "Cartões acumulados"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'DtgProfissionalB
        '
        Me.DtgProfissionalB.AllowUserToAddRows = False
        Me.DtgProfissionalB.AllowUserToDeleteRows = False
        Me.DtgProfissionalB.AllowUserToOrderColumns = True
        Me.DtgProfissionalB.AllowUserToResizeColumns = False
        Me.DtgProfissionalB.AllowUserToResizeRows = False
        Me.DtgProfissionalB.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtgProfissionalB.ColumnHeadersVisible = False
        Me.DtgProfissionalB.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codProfissionalB, Me.nomProfissionalB, Me.funcaoProfissionalB})
        Me.DtgProfissionalB.Enabled = False
        Me.DtgProfissionalB.Location = New System.Drawing.Point(0, 1)
        Me.DtgProfissionalB.MultiSelect = False
        Me.DtgProfissionalB.Name = "DtgProfissionalB"
        Me.DtgProfissionalB.RowHeadersVisible = False
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.Color.DarkOrange
        Me.DtgProfissionalB.RowsDefaultCellStyle = DataGridViewCellStyle32
        Me.DtgProfissionalB.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DtgProfissionalB.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DtgProfissionalB.Size = New System.Drawing.Size(237, 102)
        Me.DtgProfissionalB.TabIndex = 23
        '
        'codProfissionalB
        '
        Me.codProfissionalB.DataPropertyName = "codProfissionalB"
        Me.codProfissionalB.Frozen = True
        Me.codProfissionalB.HeaderText = "codigo"
        Me.codProfissionalB.Name = "codProfissionalB"
        Me.codProfissionalB.ReadOnly = True
        Me.codProfissionalB.Visible = False
        '
        'nomProfissionalB
        '
        Me.nomProfissionalB.DataPropertyName = "nomProfissionalB"
        Me.nomProfissionalB.Frozen = True
        Me.nomProfissionalB.HeaderText = "Nome"
        Me.nomProfissionalB.Name = "nomProfissionalB"
        Me.nomProfissionalB.ReadOnly = True
        '
        'funcaoProfissionalB
        '
        Me.funcaoProfissionalB.DataPropertyName = "funcaoProfissionalB"
        Me.funcaoProfissionalB.Frozen = True
        Me.funcaoProfissionalB.HeaderText = "Função"
        Me.funcaoProfissionalB.Name = "funcaoProfissionalB"
        Me.funcaoProfissionalB.ReadOnly = True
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
        Me.BtnExcluirTempo2.Location = New System.Drawing.Point(4, 105)
        Me.BtnExcluirTempo2.Name = "BtnExcluirTempo2"
        Me.BtnExcluirTempo2.Size = New System.Drawing.Size(30, 24)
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
        Me.btnQtdPedidoTempoVisitante.Location = New System.Drawing.Point(197, 105)
        Me.btnQtdPedidoTempoVisitante.Name = "btnQtdPedidoTempoVisitante"
        Me.btnQtdPedidoTempoVisitante.Size = New System.Drawing.Size(38, 24)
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
        Me.btnTotalPedidoTempoEquipeB.Location = New System.Drawing.Point(35, 105)
        Me.btnTotalPedidoTempoEquipeB.Name = "btnTotalPedidoTempoEquipeB"
        Me.btnTotalPedidoTempoEquipeB.Size = New System.Drawing.Size(161, 24)
        Me.btnTotalPedidoTempoEquipeB.TabIndex = 10
        Me.btnTotalPedidoTempoEquipeB.Text = "Pedir Tempo"
        Me.btnTotalPedidoTempoEquipeB.UseVisualStyleBackColor = True
        '
        'panel23
        '
        Me.panel23.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel23.Controls.Add(Me.btnFaltas)
        Me.panel23.Controls.Add(Me.BtnDisputa7Metros)
        Me.panel23.Controls.Add(Me.BtnNovoAtleta)
        Me.panel23.Controls.Add(Me.btnVisualizarSumula)
        Me.panel23.Controls.Add(Me.btnFinalizarJogo)
        Me.panel23.Controls.Add(Me.btnObservacao)
        Me.panel23.Controls.Add(Me.btnProtesto)
        Me.panel23.Controls.Add(Me.btnLanceALance)
        Me.panel23.Controls.Add(Me.txtClick)
        Me.panel23.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panel23.Location = New System.Drawing.Point(237, 447)
        Me.panel23.Name = "panel23"
        Me.panel23.Size = New System.Drawing.Size(517, 135)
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
        Me.btnFaltas.Location = New System.Drawing.Point(186, 44)
        Me.btnFaltas.Name = "btnFaltas"
        Me.btnFaltas.Size = New System.Drawing.Size(141, 28)
        Me.btnFaltas.TabIndex = 25
        Me.btnFaltas.Text = "Visualizar Punições"
        Me.btnFaltas.UseVisualStyleBackColor = True
        '
        'BtnDisputa7Metros
        '
        Me.BtnDisputa7Metros.BackgroundImage = My.Resources.Resources.fundo_botoes
        Me.BtnDisputa7Metros.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnDisputa7Metros.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDisputa7Metros.FlatAppearance.BorderSize = 0
        Me.BtnDisputa7Metros.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDisputa7Metros.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.BtnDisputa7Metros.ForeColor = System.Drawing.Color.White
        Me.BtnDisputa7Metros.Location = New System.Drawing.Point(281, 82)
        Me.BtnDisputa7Metros.Name = "BtnDisputa7Metros"
        Me.BtnDisputa7Metros.Size = New System.Drawing.Size(189, 41)
        Me.BtnDisputa7Metros.TabIndex = 24
        Me.BtnDisputa7Metros.Text = "Disputa 7 Metros"
        Me.BtnDisputa7Metros.UseVisualStyleBackColor = True
        '
        'BtnNovoAtleta
        '
        Me.BtnNovoAtleta.BackgroundImage = My.Resources.Resources.fundo_botoes
        Me.BtnNovoAtleta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnNovoAtleta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnNovoAtleta.FlatAppearance.BorderSize = 0
        Me.BtnNovoAtleta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNovoAtleta.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.BtnNovoAtleta.ForeColor = System.Drawing.Color.White
        Me.BtnNovoAtleta.Location = New System.Drawing.Point(45, 82)
        Me.BtnNovoAtleta.Name = "BtnNovoAtleta"
        Me.BtnNovoAtleta.Size = New System.Drawing.Size(189, 41)
        Me.BtnNovoAtleta.TabIndex = 23
        Me.BtnNovoAtleta.Text = "Inserir &Novo Atleta"
        Me.BtnNovoAtleta.UseVisualStyleBackColor = True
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
        Me.btnVisualizarSumula.Location = New System.Drawing.Point(186, 10)
        Me.btnVisualizarSumula.Name = "btnVisualizarSumula"
        Me.btnVisualizarSumula.Size = New System.Drawing.Size(141, 28)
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
        Me.btnFinalizarJogo.Location = New System.Drawing.Point(342, 44)
        Me.btnFinalizarJogo.Name = "btnFinalizarJogo"
        Me.btnFinalizarJogo.Size = New System.Drawing.Size(141, 28)
        Me.btnFinalizarJogo.TabIndex = 20
        Me.btnFinalizarJogo.Text = "Finalizar Jogo"
        Me.btnFinalizarJogo.UseVisualStyleBackColor = True
        '
        'btnObservacao
        '
        Me.btnObservacao.BackgroundImage = CType(resources.GetObject("btnObservacao.BackgroundImage"), System.Drawing.Image)
        Me.btnObservacao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnObservacao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnObservacao.FlatAppearance.BorderSize = 0
        Me.btnObservacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnObservacao.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnObservacao.ForeColor = System.Drawing.Color.White
        Me.btnObservacao.Location = New System.Drawing.Point(342, 10)
        Me.btnObservacao.Name = "btnObservacao"
        Me.btnObservacao.Size = New System.Drawing.Size(141, 28)
        Me.btnObservacao.TabIndex = 19
        Me.btnObservacao.Text = "Obs do Árbitro"
        Me.btnObservacao.UseVisualStyleBackColor = True
        '
        'btnProtesto
        '
        Me.btnProtesto.BackgroundImage = CType(resources.GetObject("btnProtesto.BackgroundImage"), System.Drawing.Image)
        Me.btnProtesto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnProtesto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProtesto.FlatAppearance.BorderSize = 0
        Me.btnProtesto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProtesto.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnProtesto.ForeColor = System.Drawing.Color.White
        Me.btnProtesto.Location = New System.Drawing.Point(30, 44)
        Me.btnProtesto.Name = "btnProtesto"
        Me.btnProtesto.Size = New System.Drawing.Size(141, 28)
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
        Me.btnLanceALance.Location = New System.Drawing.Point(30, 11)
        Me.btnLanceALance.Name = "btnLanceALance"
        Me.btnLanceALance.Size = New System.Drawing.Size(141, 28)
        Me.btnLanceALance.TabIndex = 13
        Me.btnLanceALance.Text = "Lance a Lance"
        Me.btnLanceALance.UseVisualStyleBackColor = True
        '
        'txtClick
        '
        Me.txtClick.Location = New System.Drawing.Point(441, 93)
        Me.txtClick.Name = "txtClick"
        Me.txtClick.Size = New System.Drawing.Size(10, 20)
        Me.txtClick.TabIndex = 3
        '
        'painelAcao2
        '
        Me.painelAcao2.BackColor = System.Drawing.Color.LightGray
        Me.painelAcao2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.painelAcao2.Controls.Add(Me.Pnl7Metros)
        Me.painelAcao2.Controls.Add(Me.BtnGol)
        Me.painelAcao2.Controls.Add(Me.BtnAdvertencia)
        Me.painelAcao2.Controls.Add(Me.BtnExclusao)
        Me.painelAcao2.Controls.Add(Me.BtnDesqualificacao)
        Me.painelAcao2.Dock = System.Windows.Forms.DockStyle.Top
        Me.painelAcao2.Location = New System.Drawing.Point(237, 43)
        Me.painelAcao2.Name = "painelAcao2"
        Me.painelAcao2.Size = New System.Drawing.Size(517, 190)
        Me.painelAcao2.TabIndex = 12
        '
        'Pnl7Metros
        '
        Me.Pnl7Metros.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Pnl7Metros.Controls.Add(Me.Label3)
        Me.Pnl7Metros.Controls.Add(Me.Btn7Errado)
        Me.Pnl7Metros.Controls.Add(Me.Btn7Certo)
        Me.Pnl7Metros.Location = New System.Drawing.Point(281, 7)
        Me.Pnl7Metros.Name = "Pnl7Metros"
        Me.Pnl7Metros.Size = New System.Drawing.Size(177, 95)
        Me.Pnl7Metros.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(40, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 26)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "7 Metros"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn7Errado
        '
        Me.Btn7Errado.BackgroundImage = CType(resources.GetObject("Btn7Errado.BackgroundImage"), System.Drawing.Image)
        Me.Btn7Errado.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Btn7Errado.FlatAppearance.BorderSize = 0
        Me.Btn7Errado.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn7Errado.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn7Errado.ForeColor = System.Drawing.Color.Black
        Me.Btn7Errado.Location = New System.Drawing.Point(102, 41)
        Me.Btn7Errado.Name = "Btn7Errado"
        Me.Btn7Errado.Size = New System.Drawing.Size(45, 45)
        Me.Btn7Errado.TabIndex = 17
        Me.Btn7Errado.Text = "E"
        Me.Btn7Errado.UseVisualStyleBackColor = True
        '
        'Btn7Certo
        '
        Me.Btn7Certo.BackgroundImage = CType(resources.GetObject("Btn7Certo.BackgroundImage"), System.Drawing.Image)
        Me.Btn7Certo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Btn7Certo.FlatAppearance.BorderSize = 0
        Me.Btn7Certo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn7Certo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn7Certo.ForeColor = System.Drawing.Color.Black
        Me.Btn7Certo.Location = New System.Drawing.Point(33, 41)
        Me.Btn7Certo.Name = "Btn7Certo"
        Me.Btn7Certo.Size = New System.Drawing.Size(45, 45)
        Me.Btn7Certo.TabIndex = 16
        Me.Btn7Certo.Text = "C"
        Me.Btn7Certo.UseVisualStyleBackColor = True
        '
        'BtnGol
        '
        Me.BtnGol.BackgroundImage = CType(resources.GetObject("BtnGol.BackgroundImage"), System.Drawing.Image)
        Me.BtnGol.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnGol.FlatAppearance.BorderSize = 0
        Me.BtnGol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnGol.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGol.ForeColor = System.Drawing.Color.Black
        Me.BtnGol.Image = CType(resources.GetObject("BtnGol.Image"), System.Drawing.Image)
        Me.BtnGol.Location = New System.Drawing.Point(51, 5)
        Me.BtnGol.Name = "BtnGol"
        Me.BtnGol.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.BtnGol.Size = New System.Drawing.Size(203, 97)
        Me.BtnGol.TabIndex = 14
        Me.BtnGol.Text = "&Gol"
        Me.BtnGol.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnGol.UseVisualStyleBackColor = True
        '
        'BtnAdvertencia
        '
        Me.BtnAdvertencia.BackgroundImage = CType(resources.GetObject("BtnAdvertencia.BackgroundImage"), System.Drawing.Image)
        Me.BtnAdvertencia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnAdvertencia.FlatAppearance.BorderSize = 0
        Me.BtnAdvertencia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAdvertencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdvertencia.ForeColor = System.Drawing.Color.Black
        Me.BtnAdvertencia.Image = CType(resources.GetObject("BtnAdvertencia.Image"), System.Drawing.Image)
        Me.BtnAdvertencia.Location = New System.Drawing.Point(4, 108)
        Me.BtnAdvertencia.Name = "BtnAdvertencia"
        Me.BtnAdvertencia.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.BtnAdvertencia.Size = New System.Drawing.Size(167, 77)
        Me.BtnAdvertencia.TabIndex = 13
        Me.BtnAdvertencia.Text = "&Advertência"
        Me.BtnAdvertencia.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAdvertencia.UseVisualStyleBackColor = True
        '
        'BtnExclusao
        '
        Me.BtnExclusao.BackgroundImage = CType(resources.GetObject("BtnExclusao.BackgroundImage"), System.Drawing.Image)
        Me.BtnExclusao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnExclusao.FlatAppearance.BorderSize = 0
        Me.BtnExclusao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExclusao.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExclusao.ForeColor = System.Drawing.Color.Black
        Me.BtnExclusao.Image = CType(resources.GetObject("BtnExclusao.Image"), System.Drawing.Image)
        Me.BtnExclusao.Location = New System.Drawing.Point(172, 108)
        Me.BtnExclusao.Name = "BtnExclusao"
        Me.BtnExclusao.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.BtnExclusao.Size = New System.Drawing.Size(171, 77)
        Me.BtnExclusao.TabIndex = 12
        Me.BtnExclusao.Text = "&Exclusão"
        Me.BtnExclusao.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExclusao.UseVisualStyleBackColor = True
        '
        'BtnDesqualificacao
        '
        Me.BtnDesqualificacao.BackgroundImage = CType(resources.GetObject("BtnDesqualificacao.BackgroundImage"), System.Drawing.Image)
        Me.BtnDesqualificacao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnDesqualificacao.FlatAppearance.BorderSize = 0
        Me.BtnDesqualificacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDesqualificacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDesqualificacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDesqualificacao.Image = CType(resources.GetObject("BtnDesqualificacao.Image"), System.Drawing.Image)
        Me.BtnDesqualificacao.Location = New System.Drawing.Point(344, 108)
        Me.BtnDesqualificacao.Name = "BtnDesqualificacao"
        Me.BtnDesqualificacao.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.BtnDesqualificacao.Size = New System.Drawing.Size(167, 77)
        Me.BtnDesqualificacao.TabIndex = 11
        Me.BtnDesqualificacao.Text = "&Desqualificação"
        Me.BtnDesqualificacao.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnDesqualificacao.UseVisualStyleBackColor = True
        '
        'dataGridViewImageColumn1
        '
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.Color.White
        Me.dataGridViewImageColumn1.DefaultCellStyle = DataGridViewCellStyle33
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
        Me.dgvAcoes.AllowUserToResizeRows = False
        Me.dgvAcoes.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvAcoes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvAcoes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.Tempo, Me.btnDeletarAcao, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.btnEditarAcao})
        Me.dgvAcoes.Location = New System.Drawing.Point(241, 239)
        Me.dgvAcoes.MultiSelect = False
        Me.dgvAcoes.Name = "dgvAcoes"
        Me.dgvAcoes.ReadOnly = True
        Me.dgvAcoes.RowHeadersVisible = False
        Me.dgvAcoes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAcoes.Size = New System.Drawing.Size(507, 202)
        Me.dgvAcoes.TabIndex = 18
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "cod_atleta"
        Me.DataGridViewTextBoxColumn1.HeaderText = "cod_atleta"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "cod_acao_jogo"
        Me.DataGridViewTextBoxColumn2.HeaderText = "cod_acao_jogo"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'Tempo
        '
        Me.Tempo.DataPropertyName = "tempo"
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
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Nom_Fundamento"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Ação"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Nom_Time"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Equipe"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Num_Camisa"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Camisa"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Nom_Atleta"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Nome"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'btnEditarAcao
        '
        Me.btnEditarAcao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.btnEditarAcao.HeaderText = "Edit"
        Me.btnEditarAcao.Image = My.Resources.Resources.botao_editar
        Me.btnEditarAcao.Name = "btnEditarAcao"
        Me.btnEditarAcao.ReadOnly = True
        Me.btnEditarAcao.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.btnEditarAcao.Width = 31
        '
        'frmInputHdb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(997, 582)
        Me.Controls.Add(Me.dgvAcoes)
        Me.Controls.Add(Me.panel23)
        Me.Controls.Add(Me.painelAcao2)
        Me.Controls.Add(Me.pnlEquipeVisitante)
        Me.Controls.Add(Me.pnlEquipeCasa)
        Me.Controls.Add(Me.panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInputHdb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Input"
        Me.panel1.ResumeLayout(False)
        Me.panel5.ResumeLayout(False)
        Me.pnlCronometro.ResumeLayout(False)
        Me.pnlCronometro.PerformLayout()
        Me.pnlEquipeCasa.ResumeLayout(False)
        CType(Me.DtgTimeA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel3.ResumeLayout(False)
        CType(Me.DtgProfissionalA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEquipeVisitante.ResumeLayout(False)
        CType(Me.DtgTimeB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel20.ResumeLayout(False)
        CType(Me.DtgProfissionalB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel23.ResumeLayout(False)
        Me.panel23.PerformLayout()
        Me.painelAcao2.ResumeLayout(False)
        Me.Pnl7Metros.ResumeLayout(False)
        Me.Pnl7Metros.PerformLayout()
        CType(Me.dgvAcoes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


End Class
