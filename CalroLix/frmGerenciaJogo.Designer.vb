<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGerenciaJogo
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.fbdExport = New System.Windows.Forms.FolderBrowserDialog()
        Me.dgvJogo = New System.Windows.Forms.DataGridView()
        Me.pbUpload = New System.Windows.Forms.ProgressBar()
        Me.lblProgress = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.label4 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.btnUploadJogo = New System.Windows.Forms.Button()
        Me.pnlBackup = New System.Windows.Forms.Panel()
        Me.txtMotivo = New System.Windows.Forms.TextBox()
        Me.lblDesc = New System.Windows.Forms.Label()
        Me.ofdImportar = New System.Windows.Forms.OpenFileDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dgvExportar = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pbExporta = New System.Windows.Forms.ProgressBar()
        Me.lblExporta = New System.Windows.Forms.Label()
        Me.btnExportar = New System.Windows.Forms.Button()
        Me.pnlImporta = New System.Windows.Forms.Panel()
        Me.btnImportar = New System.Windows.Forms.Button()
        Me.lblImportar = New System.Windows.Forms.Label()
        Me.pbImportar = New System.Windows.Forms.ProgressBar()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlExporta = New System.Windows.Forms.Panel()
        Me.dataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FEDERACAO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CONFEDERACAO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DSC_DETALHE_JOGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvJogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.pnlBackup.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvExportar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlImporta.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.pnlExporta.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvJogo
        '
        Me.dgvJogo.AllowUserToAddRows = False
        Me.dgvJogo.AllowUserToDeleteRows = False
        Me.dgvJogo.BackgroundColor = System.Drawing.Color.White
        Me.dgvJogo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvJogo.ColumnHeadersHeight = 20
        Me.dgvJogo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvJogo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewTextBoxColumn1, Me.FEDERACAO, Me.CONFEDERACAO, Me.Data, Me.numero, Me.DSC_DETALHE_JOGO})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvJogo.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgvJogo.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvJogo.Location = New System.Drawing.Point(6, 42)
        Me.dgvJogo.MultiSelect = False
        Me.dgvJogo.Name = "dgvJogo"
        Me.dgvJogo.ReadOnly = True
        Me.dgvJogo.RowHeadersVisible = False
        Me.dgvJogo.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvJogo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvJogo.Size = New System.Drawing.Size(984, 256)
        Me.dgvJogo.TabIndex = 34
        '
        'pbUpload
        '
        Me.pbUpload.Location = New System.Drawing.Point(12, 421)
        Me.pbUpload.Name = "pbUpload"
        Me.pbUpload.Size = New System.Drawing.Size(978, 23)
        Me.pbUpload.TabIndex = 31
        Me.pbUpload.Visible = False
        '
        'lblProgress
        '
        Me.lblProgress.AutoSize = True
        Me.lblProgress.ForeColor = System.Drawing.Color.White
        Me.lblProgress.Location = New System.Drawing.Point(9, 404)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(112, 13)
        Me.lblProgress.TabIndex = 32
        Me.lblProgress.Text = "Progresso do Backup:"
        Me.lblProgress.Visible = False
        '
        'Panel2
        '
        Me.Panel2.AutoSize = True
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImage = My.Resources.Resources.fundo_area_titulo
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.label4)
        Me.Panel2.Controls.Add(Me.label1)
        Me.Panel2.Location = New System.Drawing.Point(5, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(996, 44)
        Me.Panel2.TabIndex = 30
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.label4.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.label4.Location = New System.Drawing.Point(455, 15)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(220, 15)
        Me.label4.TabIndex = 4
        Me.label4.Text = "Selecione um jogo para fazer o backup"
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
        'btnUploadJogo
        '
        Me.btnUploadJogo.BackgroundImage = My.Resources.Resources.fundo_btn_carregar
        Me.btnUploadJogo.FlatAppearance.BorderSize = 0
        Me.btnUploadJogo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUploadJogo.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnUploadJogo.Location = New System.Drawing.Point(388, 402)
        Me.btnUploadJogo.Name = "btnUploadJogo"
        Me.btnUploadJogo.Size = New System.Drawing.Size(177, 42)
        Me.btnUploadJogo.TabIndex = 33
        Me.btnUploadJogo.Text = "Backup do jogo"
        Me.btnUploadJogo.UseVisualStyleBackColor = True
        '
        'pnlBackup
        '
        Me.pnlBackup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlBackup.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlBackup.Controls.Add(Me.txtMotivo)
        Me.pnlBackup.Controls.Add(Me.lblDesc)
        Me.pnlBackup.Controls.Add(Me.btnUploadJogo)
        Me.pnlBackup.Controls.Add(Me.Panel2)
        Me.pnlBackup.Controls.Add(Me.lblProgress)
        Me.pnlBackup.Controls.Add(Me.pbUpload)
        Me.pnlBackup.Controls.Add(Me.dgvJogo)
        Me.pnlBackup.Location = New System.Drawing.Point(1, 1)
        Me.pnlBackup.Name = "pnlBackup"
        Me.pnlBackup.Size = New System.Drawing.Size(1003, 589)
        Me.pnlBackup.TabIndex = 16
        '
        'txtMotivo
        '
        Me.txtMotivo.Location = New System.Drawing.Point(12, 323)
        Me.txtMotivo.Multiline = True
        Me.txtMotivo.Name = "txtMotivo"
        Me.txtMotivo.Size = New System.Drawing.Size(978, 73)
        Me.txtMotivo.TabIndex = 36
        '
        'lblDesc
        '
        Me.lblDesc.AutoSize = True
        Me.lblDesc.ForeColor = System.Drawing.Color.White
        Me.lblDesc.Location = New System.Drawing.Point(9, 307)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(490, 13)
        Me.lblDesc.TabIndex = 35
        Me.lblDesc.Text = "Descreva o motivo para o este Backup; Este texto será encaminhado para o suporte " & _
            "junto com o jogo."
        '
        'ofdImportar
        '
        Me.ofdImportar.FileName = "OpenFileDialog1"
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = My.Resources.Resources.fundo_area_titulo
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(999, 50)
        Me.Panel1.TabIndex = 19
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Label3.Location = New System.Drawing.Point(424, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Jogos para Exportar"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dgvExportar
        '
        Me.dgvExportar.AllowUserToAddRows = False
        Me.dgvExportar.AllowUserToDeleteRows = False
        Me.dgvExportar.BackgroundColor = System.Drawing.Color.White
        Me.dgvExportar.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvExportar.ColumnHeadersHeight = 20
        Me.dgvExportar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvExportar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn4})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvExportar.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgvExportar.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvExportar.Location = New System.Drawing.Point(5, 50)
        Me.dgvExportar.MultiSelect = False
        Me.dgvExportar.Name = "dgvExportar"
        Me.dgvExportar.ReadOnly = True
        Me.dgvExportar.RowHeadersVisible = False
        Me.dgvExportar.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvExportar.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvExportar.Size = New System.Drawing.Size(991, 254)
        Me.dgvExportar.TabIndex = 30
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "cod_jogo"
        Me.DataGridViewTextBoxColumn2.HeaderText = "PK"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "data"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn3.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.Width = 110
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "num"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Número"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 65
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "detalhe"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn4.FillWeight = 200.0!
        Me.DataGridViewTextBoxColumn4.HeaderText = "Detalhe"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.Width = 810
        '
        'pbExporta
        '
        Me.pbExporta.Location = New System.Drawing.Point(6, 323)
        Me.pbExporta.Name = "pbExporta"
        Me.pbExporta.Size = New System.Drawing.Size(989, 23)
        Me.pbExporta.TabIndex = 32
        Me.pbExporta.Visible = False
        '
        'lblExporta
        '
        Me.lblExporta.AutoSize = True
        Me.lblExporta.ForeColor = System.Drawing.Color.White
        Me.lblExporta.Location = New System.Drawing.Point(6, 307)
        Me.lblExporta.Name = "lblExporta"
        Me.lblExporta.Size = New System.Drawing.Size(126, 13)
        Me.lblExporta.TabIndex = 33
        Me.lblExporta.Text = "Progresso do Exportação"
        Me.lblExporta.Visible = False
        '
        'btnExportar
        '
        Me.btnExportar.BackgroundImage = My.Resources.Resources.fundo_btn_carregar
        Me.btnExportar.FlatAppearance.BorderSize = 0
        Me.btnExportar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportar.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnExportar.Location = New System.Drawing.Point(410, 310)
        Me.btnExportar.Name = "btnExportar"
        Me.btnExportar.Size = New System.Drawing.Size(177, 42)
        Me.btnExportar.TabIndex = 31
        Me.btnExportar.Text = "Exportar Jogo"
        Me.btnExportar.UseVisualStyleBackColor = True
        '
        'pnlImporta
        '
        Me.pnlImporta.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.pnlImporta.Controls.Add(Me.btnImportar)
        Me.pnlImporta.Controls.Add(Me.lblImportar)
        Me.pnlImporta.Controls.Add(Me.pbImportar)
        Me.pnlImporta.Controls.Add(Me.Panel4)
        Me.pnlImporta.Location = New System.Drawing.Point(5, 358)
        Me.pnlImporta.Name = "pnlImporta"
        Me.pnlImporta.Size = New System.Drawing.Size(990, 219)
        Me.pnlImporta.TabIndex = 34
        '
        'btnImportar
        '
        Me.btnImportar.BackgroundImage = My.Resources.Resources.fundo_btn_carregar
        Me.btnImportar.FlatAppearance.BorderSize = 0
        Me.btnImportar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportar.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnImportar.Location = New System.Drawing.Point(411, 56)
        Me.btnImportar.Name = "btnImportar"
        Me.btnImportar.Size = New System.Drawing.Size(177, 42)
        Me.btnImportar.TabIndex = 38
        Me.btnImportar.Text = "Importar Jogo"
        Me.btnImportar.UseVisualStyleBackColor = True
        '
        'lblImportar
        '
        Me.lblImportar.AutoSize = True
        Me.lblImportar.ForeColor = System.Drawing.Color.White
        Me.lblImportar.Location = New System.Drawing.Point(7, 53)
        Me.lblImportar.Name = "lblImportar"
        Me.lblImportar.Size = New System.Drawing.Size(125, 13)
        Me.lblImportar.TabIndex = 40
        Me.lblImportar.Text = "Progresso de Importação"
        Me.lblImportar.Visible = False
        '
        'pbImportar
        '
        Me.pbImportar.Location = New System.Drawing.Point(7, 69)
        Me.pbImportar.Name = "pbImportar"
        Me.pbImportar.Size = New System.Drawing.Size(978, 23)
        Me.pbImportar.TabIndex = 39
        Me.pbImportar.Visible = False
        '
        'Panel4
        '
        Me.Panel4.AutoSize = True
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.BackgroundImage = My.Resources.Resources.fundo_area_titulo
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Location = New System.Drawing.Point(0, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(987, 44)
        Me.Panel4.TabIndex = 37
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Label2.Location = New System.Drawing.Point(437, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Importar Jogos"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlExporta
        '
        Me.pnlExporta.Controls.Add(Me.pnlImporta)
        Me.pnlExporta.Controls.Add(Me.btnExportar)
        Me.pnlExporta.Controls.Add(Me.lblExporta)
        Me.pnlExporta.Controls.Add(Me.pbExporta)
        Me.pnlExporta.Controls.Add(Me.dgvExportar)
        Me.pnlExporta.Controls.Add(Me.Panel1)
        Me.pnlExporta.Location = New System.Drawing.Point(1, 1)
        Me.pnlExporta.Name = "pnlExporta"
        Me.pnlExporta.Size = New System.Drawing.Size(1003, 592)
        Me.pnlExporta.TabIndex = 15
        '
        'dataGridViewTextBoxColumn1
        '
        Me.dataGridViewTextBoxColumn1.DataPropertyName = "cod_jogo"
        Me.dataGridViewTextBoxColumn1.HeaderText = "PK"
        Me.dataGridViewTextBoxColumn1.Name = "dataGridViewTextBoxColumn1"
        Me.dataGridViewTextBoxColumn1.ReadOnly = True
        Me.dataGridViewTextBoxColumn1.Visible = False
        '
        'FEDERACAO
        '
        Me.FEDERACAO.DataPropertyName = "COD_FEDERACAO"
        Me.FEDERACAO.HeaderText = "FEDERACAO"
        Me.FEDERACAO.Name = "FEDERACAO"
        Me.FEDERACAO.ReadOnly = True
        Me.FEDERACAO.Visible = False
        '
        'CONFEDERACAO
        '
        Me.CONFEDERACAO.DataPropertyName = "COD_CONFEDERACAO"
        Me.CONFEDERACAO.HeaderText = "CONFEDERACAO"
        Me.CONFEDERACAO.Name = "CONFEDERACAO"
        Me.CONFEDERACAO.ReadOnly = True
        Me.CONFEDERACAO.Visible = False
        '
        'Data
        '
        Me.Data.DataPropertyName = "data"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Data.DefaultCellStyle = DataGridViewCellStyle15
        Me.Data.HeaderText = "Data"
        Me.Data.Name = "Data"
        Me.Data.ReadOnly = True
        Me.Data.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'numero
        '
        Me.numero.DataPropertyName = "num"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.numero.DefaultCellStyle = DataGridViewCellStyle16
        Me.numero.HeaderText = "Número"
        Me.numero.Name = "numero"
        Me.numero.ReadOnly = True
        Me.numero.Width = 45
        '
        'DSC_DETALHE_JOGO
        '
        Me.DSC_DETALHE_JOGO.DataPropertyName = "detalhe"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DSC_DETALHE_JOGO.DefaultCellStyle = DataGridViewCellStyle17
        Me.DSC_DETALHE_JOGO.FillWeight = 200.0!
        Me.DSC_DETALHE_JOGO.HeaderText = "Detalhe"
        Me.DSC_DETALHE_JOGO.Name = "DSC_DETALHE_JOGO"
        Me.DSC_DETALHE_JOGO.ReadOnly = True
        Me.DSC_DETALHE_JOGO.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DSC_DETALHE_JOGO.Width = 838
        '
        'frmGerenciaJogo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1003, 590)
        Me.Controls.Add(Me.pnlBackup)
        Me.Controls.Add(Me.pnlExporta)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGerenciaJogo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.dgvJogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlBackup.ResumeLayout(False)
        Me.pnlBackup.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgvExportar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlImporta.ResumeLayout(False)
        Me.pnlImporta.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.pnlExporta.ResumeLayout(False)
        Me.pnlExporta.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents pictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents fbdExport As System.Windows.Forms.FolderBrowserDialog
    Private WithEvents dgvJogo As System.Windows.Forms.DataGridView
    Friend WithEvents pbUpload As System.Windows.Forms.ProgressBar
    Private WithEvents lblProgress As System.Windows.Forms.Label
    Private WithEvents Panel2 As System.Windows.Forms.Panel
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents btnUploadJogo As System.Windows.Forms.Button
    Private WithEvents pnlBackup As System.Windows.Forms.Panel
    Friend WithEvents ofdImportar As System.Windows.Forms.OpenFileDialog
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents dgvExportar As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pbExporta As System.Windows.Forms.ProgressBar
    Private WithEvents lblExporta As System.Windows.Forms.Label
    Private WithEvents btnExportar As System.Windows.Forms.Button
    Friend WithEvents pnlImporta As System.Windows.Forms.Panel
    Private WithEvents btnImportar As System.Windows.Forms.Button
    Private WithEvents lblImportar As System.Windows.Forms.Label
    Friend WithEvents pbImportar As System.Windows.Forms.ProgressBar
    Private WithEvents Panel4 As System.Windows.Forms.Panel
    Private WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlExporta As System.Windows.Forms.Panel
    Friend WithEvents txtMotivo As System.Windows.Forms.TextBox
    Private WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents dataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FEDERACAO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CONFEDERACAO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Data As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents numero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DSC_DETALHE_JOGO As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
