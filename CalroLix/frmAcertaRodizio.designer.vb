<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAcertaRodizio
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAcertaRodizio))
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.btnSalvar = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnRedefinir = New System.Windows.Forms.Button()
        Me.dgvTitulares = New System.Windows.Forms.DataGridView()
        Me.cod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.num = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quadra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblArbitro = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtUserArbitro = New System.Windows.Forms.TextBox()
        Me.txtSenhaArbitro = New System.Windows.Forms.TextBox()
        Me.PnlQuadra = New System.Windows.Forms.Panel()
        Me.LblC1 = New System.Windows.Forms.Label()
        Me.pb1C = New System.Windows.Forms.PictureBox()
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
        Me.panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgvTitulares, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlQuadra.SuspendLayout()
        CType(Me.pb1C, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.SuspendLayout()
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel1.Controls.Add(Me.lblTime)
        Me.panel1.Location = New System.Drawing.Point(1, 0)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(644, 35)
        Me.panel1.TabIndex = 22
        '
        'lblTime
        '
        Me.lblTime.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTime.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.lblTime.Location = New System.Drawing.Point(3, 7)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(637, 28)
        Me.lblTime.TabIndex = 20
        Me.lblTime.Text = "Time"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSalvar
        '
        Me.btnSalvar.BackColor = System.Drawing.Color.White
        Me.btnSalvar.Location = New System.Drawing.Point(524, 357)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(75, 23)
        Me.btnSalvar.TabIndex = 26
        Me.btnSalvar.Text = "Salvar"
        Me.btnSalvar.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gray
        Me.Panel2.Controls.Add(Me.btnRedefinir)
        Me.Panel2.Controls.Add(Me.dgvTitulares)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Location = New System.Drawing.Point(1, 37)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(228, 315)
        Me.Panel2.TabIndex = 27
        '
        'btnRedefinir
        '
        Me.btnRedefinir.BackColor = System.Drawing.Color.White
        Me.btnRedefinir.Location = New System.Drawing.Point(3, 237)
        Me.btnRedefinir.Name = "btnRedefinir"
        Me.btnRedefinir.Size = New System.Drawing.Size(220, 23)
        Me.btnRedefinir.TabIndex = 21
        Me.btnRedefinir.Text = "Redefinir"
        Me.btnRedefinir.UseVisualStyleBackColor = False
        '
        'dgvTitulares
        '
        Me.dgvTitulares.AllowUserToAddRows = False
        Me.dgvTitulares.AllowUserToDeleteRows = False
        Me.dgvTitulares.AllowUserToResizeColumns = False
        Me.dgvTitulares.AllowUserToResizeRows = False
        Me.dgvTitulares.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTitulares.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cod, Me.num, Me.Nome, Me.Quadra})
        Me.dgvTitulares.Location = New System.Drawing.Point(3, 31)
        Me.dgvTitulares.Name = "dgvTitulares"
        Me.dgvTitulares.RowHeadersVisible = False
        Me.dgvTitulares.Size = New System.Drawing.Size(220, 203)
        Me.dgvTitulares.TabIndex = 20
        '
        'cod
        '
        Me.cod.DataPropertyName = "cod"
        Me.cod.HeaderText = "cod"
        Me.cod.Name = "cod"
        Me.cod.ReadOnly = True
        Me.cod.Visible = False
        '
        'num
        '
        Me.num.DataPropertyName = "num"
        Me.num.HeaderText = "Nº"
        Me.num.Name = "num"
        Me.num.ReadOnly = True
        Me.num.Width = 24
        '
        'Nome
        '
        Me.Nome.DataPropertyName = "nome"
        Me.Nome.HeaderText = "Nome"
        Me.Nome.Name = "Nome"
        Me.Nome.ReadOnly = True
        Me.Nome.Width = 145
        '
        'Quadra
        '
        Me.Quadra.DataPropertyName = "posicao"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Quadra.DefaultCellStyle = DataGridViewCellStyle1
        Me.Quadra.HeaderText = "Quadra"
        Me.Quadra.Name = "Quadra"
        Me.Quadra.Width = 48
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.Enabled = False
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.Control
        Me.Button1.Location = New System.Drawing.Point(78, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(78, 30)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "Titulares"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lblArbitro
        '
        Me.lblArbitro.AutoSize = True
        Me.lblArbitro.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblArbitro.ForeColor = System.Drawing.Color.White
        Me.lblArbitro.Location = New System.Drawing.Point(4, 361)
        Me.lblArbitro.Name = "lblArbitro"
        Me.lblArbitro.Size = New System.Drawing.Size(124, 15)
        Me.lblArbitro.TabIndex = 28
        Me.lblArbitro.Text = "Validação do Árbitro:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Silver
        Me.Label1.Location = New System.Drawing.Point(319, 361)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 15)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Senha:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Silver
        Me.Label2.Location = New System.Drawing.Point(144, 361)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 15)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Login:"
        '
        'txtUserArbitro
        '
        Me.txtUserArbitro.Location = New System.Drawing.Point(191, 359)
        Me.txtUserArbitro.Name = "txtUserArbitro"
        Me.txtUserArbitro.Size = New System.Drawing.Size(120, 20)
        Me.txtUserArbitro.TabIndex = 31
        '
        'txtSenhaArbitro
        '
        Me.txtSenhaArbitro.Location = New System.Drawing.Point(371, 359)
        Me.txtSenhaArbitro.Name = "txtSenhaArbitro"
        Me.txtSenhaArbitro.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenhaArbitro.Size = New System.Drawing.Size(120, 20)
        Me.txtSenhaArbitro.TabIndex = 32
        Me.txtSenhaArbitro.UseSystemPasswordChar = True
        '
        'PnlQuadra
        '
        Me.PnlQuadra.BackgroundImage = CType(resources.GetObject("PnlQuadra.BackgroundImage"), System.Drawing.Image)
        Me.PnlQuadra.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlQuadra.Controls.Add(Me.LblC1)
        Me.PnlQuadra.Controls.Add(Me.pb1C)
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
        Me.PnlQuadra.Location = New System.Drawing.Point(230, 37)
        Me.PnlQuadra.Name = "PnlQuadra"
        Me.PnlQuadra.Size = New System.Drawing.Size(415, 315)
        Me.PnlQuadra.TabIndex = 33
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
        'frmAcertaRodizio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(647, 385)
        Me.Controls.Add(Me.PnlQuadra)
        Me.Controls.Add(Me.txtSenhaArbitro)
        Me.Controls.Add(Me.txtUserArbitro)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblArbitro)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnSalvar)
        Me.Controls.Add(Me.panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAcertaRodizio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Acerto de Rodizio"
        Me.panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.dgvTitulares, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlQuadra.ResumeLayout(False)
        Me.PnlQuadra.PerformLayout()
        CType(Me.pb1C, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#Region "Componentes Visuais"
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSalvar As System.Windows.Forms.Button
    Private WithEvents lblTime As System.Windows.Forms.Label
    Private WithEvents Panel2 As System.Windows.Forms.Panel
    Private WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblArbitro As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents txtUserArbitro As System.Windows.Forms.TextBox
    Private WithEvents txtSenhaArbitro As System.Windows.Forms.TextBox
    Friend WithEvents PnlQuadra As System.Windows.Forms.Panel
    Friend WithEvents LblC1 As System.Windows.Forms.Label
    Friend WithEvents pb1C As System.Windows.Forms.PictureBox
    Friend WithEvents LblC6 As System.Windows.Forms.Label
    Friend WithEvents LblC5 As System.Windows.Forms.Label
    Friend WithEvents LblC4 As System.Windows.Forms.Label
    Friend WithEvents LblC3 As System.Windows.Forms.Label
    Friend WithEvents LblC2 As System.Windows.Forms.Label
    Friend WithEvents LblV6 As System.Windows.Forms.Label
    Friend WithEvents LblV5 As System.Windows.Forms.Label
    Friend WithEvents LblV4 As System.Windows.Forms.Label
    Friend WithEvents LblV3 As System.Windows.Forms.Label
    Friend WithEvents LblV2 As System.Windows.Forms.Label
    Friend WithEvents LblV1 As System.Windows.Forms.Label
    Friend WithEvents pb5C As System.Windows.Forms.PictureBox
    Friend WithEvents pb6C As System.Windows.Forms.PictureBox
    Friend WithEvents pb4C As System.Windows.Forms.PictureBox
    Friend WithEvents pb2C As System.Windows.Forms.PictureBox
    Friend WithEvents pb3C As System.Windows.Forms.PictureBox
    Friend WithEvents pb5V As System.Windows.Forms.PictureBox
    Friend WithEvents pb1V As System.Windows.Forms.PictureBox
    Friend WithEvents pb6V As System.Windows.Forms.PictureBox
    Friend WithEvents pb2V As System.Windows.Forms.PictureBox
    Friend WithEvents pb3V As System.Windows.Forms.PictureBox
    Friend WithEvents pb4V As System.Windows.Forms.PictureBox
    Friend WithEvents dgvTitulares As System.Windows.Forms.DataGridView
    Friend WithEvents btnRedefinir As System.Windows.Forms.Button
    Friend WithEvents cod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents num As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nome As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quadra As System.Windows.Forms.DataGridViewTextBoxColumn
#End Region
End Class
