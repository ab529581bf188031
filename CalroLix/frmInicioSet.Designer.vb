<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInicioSet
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvAtletasA = New System.Windows.Forms.DataGridView()
        Me.dgvCcod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCnom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Libero = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgvAtletasB = New System.Windows.Forms.DataGridView()
        Me.dgvVcod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvVnom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LiberoB = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.lblEquipeA = New System.Windows.Forms.Label()
        Me.lblEquipeB = New System.Windows.Forms.Label()
        Me.chkEquipeA = New System.Windows.Forms.CheckBox()
        Me.chkEquipeB = New System.Windows.Forms.CheckBox()
        Me.brnSalvar = New System.Windows.Forms.Button()
        Me.btnTrocar = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTimeA = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblTimeB = New System.Windows.Forms.Label()
        Me.btnAddA = New System.Windows.Forms.Button()
        Me.btnDelA = New System.Windows.Forms.Button()
        Me.btnDelB = New System.Windows.Forms.Button()
        Me.btnAddB = New System.Windows.Forms.Button()
        Me.dgvTitularesA = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgvTitularesB = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        CType(Me.dgvAtletasA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAtletasB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgvTitularesA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTitularesB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvAtletasA
        '
        Me.dgvAtletasA.AllowUserToAddRows = False
        Me.dgvAtletasA.AllowUserToDeleteRows = False
        Me.dgvAtletasA.AllowUserToResizeColumns = False
        Me.dgvAtletasA.AllowUserToResizeRows = False
        Me.dgvAtletasA.BackgroundColor = System.Drawing.Color.White
        Me.dgvAtletasA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvAtletasA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAtletasA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvCcod, Me.dgvCnom, Me.Libero})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAtletasA.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvAtletasA.Location = New System.Drawing.Point(12, 66)
        Me.dgvAtletasA.MultiSelect = False
        Me.dgvAtletasA.Name = "dgvAtletasA"
        Me.dgvAtletasA.ReadOnly = True
        Me.dgvAtletasA.RowHeadersVisible = False
        Me.dgvAtletasA.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvAtletasA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAtletasA.Size = New System.Drawing.Size(458, 231)
        Me.dgvAtletasA.TabIndex = 9
        '
        'dgvCcod
        '
        Me.dgvCcod.DataPropertyName = "codAtleta"
        Me.dgvCcod.HeaderText = "cod"
        Me.dgvCcod.Name = "dgvCcod"
        Me.dgvCcod.ReadOnly = True
        Me.dgvCcod.Visible = False
        '
        'dgvCnom
        '
        Me.dgvCnom.DataPropertyName = "nomAtleta"
        Me.dgvCnom.HeaderText = "Nome Jogador"
        Me.dgvCnom.Name = "dgvCnom"
        Me.dgvCnom.ReadOnly = True
        Me.dgvCnom.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvCnom.Width = 391
        '
        'Libero
        '
        Me.Libero.DataPropertyName = "ind_libero"
        Me.Libero.FalseValue = "false"
        Me.Libero.HeaderText = "Libero"
        Me.Libero.Name = "Libero"
        Me.Libero.ReadOnly = True
        Me.Libero.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Libero.TrueValue = "true"
        Me.Libero.Width = 65
        '
        'dgvAtletasB
        '
        Me.dgvAtletasB.AllowUserToAddRows = False
        Me.dgvAtletasB.AllowUserToDeleteRows = False
        Me.dgvAtletasB.AllowUserToResizeColumns = False
        Me.dgvAtletasB.AllowUserToResizeRows = False
        Me.dgvAtletasB.BackgroundColor = System.Drawing.Color.White
        Me.dgvAtletasB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvAtletasB.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAtletasB.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvVcod, Me.dgvVnom, Me.LiberoB})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAtletasB.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvAtletasB.Location = New System.Drawing.Point(585, 66)
        Me.dgvAtletasB.MultiSelect = False
        Me.dgvAtletasB.Name = "dgvAtletasB"
        Me.dgvAtletasB.ReadOnly = True
        Me.dgvAtletasB.RowHeadersVisible = False
        Me.dgvAtletasB.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvAtletasB.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAtletasB.Size = New System.Drawing.Size(458, 231)
        Me.dgvAtletasB.TabIndex = 10
        '
        'dgvVcod
        '
        Me.dgvVcod.DataPropertyName = "codAtleta"
        Me.dgvVcod.HeaderText = "cod"
        Me.dgvVcod.Name = "dgvVcod"
        Me.dgvVcod.ReadOnly = True
        Me.dgvVcod.Visible = False
        '
        'dgvVnom
        '
        Me.dgvVnom.DataPropertyName = "nomAtleta"
        Me.dgvVnom.HeaderText = "Nome Jogador"
        Me.dgvVnom.Name = "dgvVnom"
        Me.dgvVnom.ReadOnly = True
        Me.dgvVnom.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvVnom.Width = 391
        '
        'LiberoB
        '
        Me.LiberoB.DataPropertyName = "ind_libero"
        Me.LiberoB.FalseValue = "false"
        Me.LiberoB.HeaderText = "Libero"
        Me.LiberoB.Name = "LiberoB"
        Me.LiberoB.ReadOnly = True
        Me.LiberoB.TrueValue = "true"
        Me.LiberoB.Width = 65
        '
        'lblEquipeA
        '
        Me.lblEquipeA.AutoSize = True
        Me.lblEquipeA.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblEquipeA.Location = New System.Drawing.Point(221, 9)
        Me.lblEquipeA.Name = "lblEquipeA"
        Me.lblEquipeA.Size = New System.Drawing.Size(40, 13)
        Me.lblEquipeA.TabIndex = 11
        Me.lblEquipeA.Text = "Time A"
        '
        'lblEquipeB
        '
        Me.lblEquipeB.AutoSize = True
        Me.lblEquipeB.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblEquipeB.Location = New System.Drawing.Point(800, 9)
        Me.lblEquipeB.Name = "lblEquipeB"
        Me.lblEquipeB.Size = New System.Drawing.Size(40, 13)
        Me.lblEquipeB.TabIndex = 12
        Me.lblEquipeB.Text = "Time B"
        '
        'chkEquipeA
        '
        Me.chkEquipeA.AutoSize = True
        Me.chkEquipeA.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.chkEquipeA.Location = New System.Drawing.Point(162, 506)
        Me.chkEquipeA.Name = "chkEquipeA"
        Me.chkEquipeA.Size = New System.Drawing.Size(114, 17)
        Me.chkEquipeA.TabIndex = 14
        Me.chkEquipeA.Text = "Começar Sacando"
        Me.chkEquipeA.UseVisualStyleBackColor = True
        '
        'chkEquipeB
        '
        Me.chkEquipeB.AutoSize = True
        Me.chkEquipeB.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.chkEquipeB.Location = New System.Drawing.Point(790, 506)
        Me.chkEquipeB.Name = "chkEquipeB"
        Me.chkEquipeB.Size = New System.Drawing.Size(114, 17)
        Me.chkEquipeB.TabIndex = 15
        Me.chkEquipeB.Text = "Começar Sacando"
        Me.chkEquipeB.UseVisualStyleBackColor = True
        '
        'brnSalvar
        '
        Me.brnSalvar.BackColor = System.Drawing.Color.White
        Me.brnSalvar.Location = New System.Drawing.Point(968, 527)
        Me.brnSalvar.Name = "brnSalvar"
        Me.brnSalvar.Size = New System.Drawing.Size(75, 23)
        Me.brnSalvar.TabIndex = 18
        Me.brnSalvar.Text = "Salvar"
        Me.brnSalvar.UseVisualStyleBackColor = False
        '
        'btnTrocar
        '
        Me.btnTrocar.BackColor = System.Drawing.Color.White
        Me.btnTrocar.Location = New System.Drawing.Point(490, 25)
        Me.btnTrocar.Name = "btnTrocar"
        Me.btnTrocar.Size = New System.Drawing.Size(75, 23)
        Me.btnTrocar.TabIndex = 21
        Me.btnTrocar.Text = "Trocar"
        Me.btnTrocar.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblTimeA)
        Me.Panel1.Location = New System.Drawing.Point(162, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(165, 35)
        Me.Panel1.TabIndex = 22
        '
        'lblTimeA
        '
        Me.lblTimeA.AutoSize = True
        Me.lblTimeA.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeA.Location = New System.Drawing.Point(4, 6)
        Me.lblTimeA.Name = "lblTimeA"
        Me.lblTimeA.Size = New System.Drawing.Size(0, 22)
        Me.lblTimeA.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel2.Controls.Add(Me.lblTimeB)
        Me.Panel2.Location = New System.Drawing.Point(739, 25)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(165, 35)
        Me.Panel2.TabIndex = 23
        '
        'lblTimeB
        '
        Me.lblTimeB.AutoSize = True
        Me.lblTimeB.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeB.Location = New System.Drawing.Point(4, 6)
        Me.lblTimeB.Name = "lblTimeB"
        Me.lblTimeB.Size = New System.Drawing.Size(0, 22)
        Me.lblTimeB.TabIndex = 0
        '
        'btnAddA
        '
        Me.btnAddA.BackgroundImage = My.Resources.Resources.arrow_down
        Me.btnAddA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.btnAddA.Location = New System.Drawing.Point(192, 303)
        Me.btnAddA.Name = "btnAddA"
        Me.btnAddA.Size = New System.Drawing.Size(34, 30)
        Me.btnAddA.TabIndex = 24
        Me.btnAddA.UseVisualStyleBackColor = True
        '
        'btnDelA
        '
        Me.btnDelA.BackgroundImage = My.Resources.Resources.arrow_up
        Me.btnDelA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDelA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.btnDelA.Location = New System.Drawing.Point(232, 303)
        Me.btnDelA.Name = "btnDelA"
        Me.btnDelA.Size = New System.Drawing.Size(34, 30)
        Me.btnDelA.TabIndex = 26
        Me.btnDelA.UseVisualStyleBackColor = True
        '
        'btnDelB
        '
        Me.btnDelB.BackgroundImage = My.Resources.Resources.arrow_up
        Me.btnDelB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDelB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.btnDelB.Location = New System.Drawing.Point(827, 303)
        Me.btnDelB.Name = "btnDelB"
        Me.btnDelB.Size = New System.Drawing.Size(34, 30)
        Me.btnDelB.TabIndex = 28
        Me.btnDelB.UseVisualStyleBackColor = True
        '
        'btnAddB
        '
        Me.btnAddB.BackgroundImage = My.Resources.Resources.arrow_down
        Me.btnAddB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.btnAddB.Location = New System.Drawing.Point(787, 303)
        Me.btnAddB.Name = "btnAddB"
        Me.btnAddB.Size = New System.Drawing.Size(34, 30)
        Me.btnAddB.TabIndex = 27
        Me.btnAddB.UseVisualStyleBackColor = True
        '
        'dgvTitularesA
        '
        Me.dgvTitularesA.AllowUserToAddRows = False
        Me.dgvTitularesA.AllowUserToDeleteRows = False
        Me.dgvTitularesA.AllowUserToResizeColumns = False
        Me.dgvTitularesA.AllowUserToResizeRows = False
        Me.dgvTitularesA.BackgroundColor = System.Drawing.Color.White
        Me.dgvTitularesA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvTitularesA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTitularesA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewCheckBoxColumn3})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTitularesA.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvTitularesA.Location = New System.Drawing.Point(92, 344)
        Me.dgvTitularesA.MultiSelect = False
        Me.dgvTitularesA.Name = "dgvTitularesA"
        Me.dgvTitularesA.ReadOnly = True
        Me.dgvTitularesA.RowHeadersVisible = False
        Me.dgvTitularesA.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvTitularesA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTitularesA.Size = New System.Drawing.Size(378, 150)
        Me.dgvTitularesA.TabIndex = 29
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "codAtleta"
        Me.DataGridViewTextBoxColumn1.HeaderText = "cod"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "nomAtleta"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Nome Jogador"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 312
        '
        'DataGridViewCheckBoxColumn3
        '
        Me.DataGridViewCheckBoxColumn3.DataPropertyName = "ind_libero"
        Me.DataGridViewCheckBoxColumn3.FalseValue = "false"
        Me.DataGridViewCheckBoxColumn3.HeaderText = "Libero"
        Me.DataGridViewCheckBoxColumn3.Name = "DataGridViewCheckBoxColumn3"
        Me.DataGridViewCheckBoxColumn3.ReadOnly = True
        Me.DataGridViewCheckBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn3.TrueValue = "true"
        Me.DataGridViewCheckBoxColumn3.Width = 65
        '
        'dgvTitularesB
        '
        Me.dgvTitularesB.AllowUserToAddRows = False
        Me.dgvTitularesB.AllowUserToDeleteRows = False
        Me.dgvTitularesB.AllowUserToResizeColumns = False
        Me.dgvTitularesB.AllowUserToResizeRows = False
        Me.dgvTitularesB.BackgroundColor = System.Drawing.Color.White
        Me.dgvTitularesB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvTitularesB.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTitularesB.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn6, Me.DataGridViewCheckBoxColumn2})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTitularesB.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvTitularesB.Location = New System.Drawing.Point(665, 344)
        Me.dgvTitularesB.MultiSelect = False
        Me.dgvTitularesB.Name = "dgvTitularesB"
        Me.dgvTitularesB.ReadOnly = True
        Me.dgvTitularesB.RowHeadersVisible = False
        Me.dgvTitularesB.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvTitularesB.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTitularesB.Size = New System.Drawing.Size(378, 150)
        Me.dgvTitularesB.TabIndex = 30
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "codAtleta"
        Me.DataGridViewTextBoxColumn4.HeaderText = "cod"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "nomAtleta"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Nome Jogador"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 312
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.DataPropertyName = "ind_libero"
        Me.DataGridViewCheckBoxColumn2.FalseValue = "false"
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Libero"
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.ReadOnly = True
        Me.DataGridViewCheckBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn2.TrueValue = "true"
        Me.DataGridViewCheckBoxColumn2.Width = 65
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Panel14)
        Me.Panel3.Controls.Add(Me.Panel12)
        Me.Panel3.Controls.Add(Me.Panel10)
        Me.Panel3.Controls.Add(Me.Panel8)
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Location = New System.Drawing.Point(12, 344)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(80, 150)
        Me.Panel3.TabIndex = 31
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Location = New System.Drawing.Point(0, 17)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(80, 1)
        Me.Panel4.TabIndex = 32
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel5.Location = New System.Drawing.Point(0, 28)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(80, 1)
        Me.Panel5.TabIndex = 33
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "POSIÇÃO"
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel14.Controls.Add(Me.Panel15)
        Me.Panel14.Location = New System.Drawing.Point(0, 127)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(80, 1)
        Me.Panel14.TabIndex = 42
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel15.Location = New System.Drawing.Point(0, 28)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(80, 1)
        Me.Panel15.TabIndex = 33
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel12.Controls.Add(Me.Panel13)
        Me.Panel12.Location = New System.Drawing.Point(0, 105)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(80, 1)
        Me.Panel12.TabIndex = 41
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel13.Location = New System.Drawing.Point(0, 28)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(80, 1)
        Me.Panel13.TabIndex = 33
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel10.Controls.Add(Me.Panel11)
        Me.Panel10.Location = New System.Drawing.Point(0, 83)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(80, 1)
        Me.Panel10.TabIndex = 40
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel11.Location = New System.Drawing.Point(0, 28)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(80, 1)
        Me.Panel11.TabIndex = 33
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel8.Controls.Add(Me.Panel9)
        Me.Panel8.Location = New System.Drawing.Point(0, 61)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(80, 1)
        Me.Panel8.TabIndex = 39
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel9.Location = New System.Drawing.Point(0, 28)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(80, 1)
        Me.Panel9.TabIndex = 33
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Location = New System.Drawing.Point(0, 39)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(80, 1)
        Me.Panel6.TabIndex = 38
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel7.Location = New System.Drawing.Point(0, 28)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(80, 1)
        Me.Panel7.TabIndex = 33
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(27, 130)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 20)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "VI"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(29, 107)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 20)
        Me.Label5.TabIndex = 36
        Me.Label5.Text = "V"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(27, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 20)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "IV"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(28, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 20)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "III"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(31, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 20)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "II"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(34, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 20)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "I"
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.White
        Me.Panel16.Controls.Add(Me.Panel27)
        Me.Panel16.Controls.Add(Me.Label8)
        Me.Panel16.Controls.Add(Me.Panel17)
        Me.Panel16.Controls.Add(Me.Panel19)
        Me.Panel16.Controls.Add(Me.Panel21)
        Me.Panel16.Controls.Add(Me.Panel23)
        Me.Panel16.Controls.Add(Me.Panel25)
        Me.Panel16.Controls.Add(Me.Label9)
        Me.Panel16.Controls.Add(Me.Label10)
        Me.Panel16.Controls.Add(Me.Label11)
        Me.Panel16.Controls.Add(Me.Label12)
        Me.Panel16.Controls.Add(Me.Label13)
        Me.Panel16.Controls.Add(Me.Label14)
        Me.Panel16.Location = New System.Drawing.Point(585, 344)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(80, 150)
        Me.Panel16.TabIndex = 32
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel27.Controls.Add(Me.Panel28)
        Me.Panel27.Location = New System.Drawing.Point(0, 17)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(80, 1)
        Me.Panel27.TabIndex = 32
        '
        'Panel28
        '
        Me.Panel28.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel28.Location = New System.Drawing.Point(0, 28)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(80, 1)
        Me.Panel28.TabIndex = 33
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 13)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "POSIÇÃO"
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel17.Controls.Add(Me.Panel18)
        Me.Panel17.Location = New System.Drawing.Point(0, 127)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(80, 1)
        Me.Panel17.TabIndex = 42
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel18.Location = New System.Drawing.Point(0, 28)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(80, 1)
        Me.Panel18.TabIndex = 33
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel19.Controls.Add(Me.Panel20)
        Me.Panel19.Location = New System.Drawing.Point(0, 105)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(80, 1)
        Me.Panel19.TabIndex = 41
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel20.Location = New System.Drawing.Point(0, 28)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(80, 1)
        Me.Panel20.TabIndex = 33
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel21.Controls.Add(Me.Panel22)
        Me.Panel21.Location = New System.Drawing.Point(0, 83)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(80, 1)
        Me.Panel21.TabIndex = 40
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel22.Location = New System.Drawing.Point(0, 28)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(80, 1)
        Me.Panel22.TabIndex = 33
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel23.Controls.Add(Me.Panel24)
        Me.Panel23.Location = New System.Drawing.Point(0, 61)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(80, 1)
        Me.Panel23.TabIndex = 39
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel24.Location = New System.Drawing.Point(0, 28)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(80, 1)
        Me.Panel24.TabIndex = 33
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel25.Controls.Add(Me.Panel26)
        Me.Panel25.Location = New System.Drawing.Point(0, 39)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(80, 1)
        Me.Panel25.TabIndex = 38
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel26.Location = New System.Drawing.Point(0, 28)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(80, 1)
        Me.Panel26.TabIndex = 33
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(27, 130)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(25, 20)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "VI"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(29, 107)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(20, 20)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "V"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(27, 86)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(25, 20)
        Me.Label11.TabIndex = 35
        Me.Label11.Text = "IV"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(28, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 20)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "III"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(31, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(19, 20)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "II"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(34, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(14, 20)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "I"
        '
        'frmInicioSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1055, 562)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel16)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.dgvTitularesB)
        Me.Controls.Add(Me.dgvTitularesA)
        Me.Controls.Add(Me.btnDelB)
        Me.Controls.Add(Me.btnAddB)
        Me.Controls.Add(Me.btnDelA)
        Me.Controls.Add(Me.btnAddA)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnTrocar)
        Me.Controls.Add(Me.brnSalvar)
        Me.Controls.Add(Me.chkEquipeB)
        Me.Controls.Add(Me.chkEquipeA)
        Me.Controls.Add(Me.lblEquipeB)
        Me.Controls.Add(Me.lblEquipeA)
        Me.Controls.Add(Me.dgvAtletasB)
        Me.Controls.Add(Me.dgvAtletasA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInicioSet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inicio do Set"
        CType(Me.dgvAtletasA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAtletasB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.dgvTitularesA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTitularesB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        Me.Panel19.ResumeLayout(False)
        Me.Panel21.ResumeLayout(False)
        Me.Panel23.ResumeLayout(False)
        Me.Panel25.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents dgvAtletasB As System.Windows.Forms.DataGridView
    Friend WithEvents lblEquipeA As System.Windows.Forms.Label
    Friend WithEvents lblEquipeB As System.Windows.Forms.Label
    Friend WithEvents chkEquipeA As System.Windows.Forms.CheckBox
    Friend WithEvents chkEquipeB As System.Windows.Forms.CheckBox
    Friend WithEvents brnSalvar As System.Windows.Forms.Button
    Private WithEvents dgvAtletasA As System.Windows.Forms.DataGridView
    Friend WithEvents btnTrocar As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTimeA As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblTimeB As System.Windows.Forms.Label
    Friend WithEvents btnAddA As System.Windows.Forms.Button
    Friend WithEvents btnDelA As System.Windows.Forms.Button
    Friend WithEvents btnDelB As System.Windows.Forms.Button
    Friend WithEvents btnAddB As System.Windows.Forms.Button
    Private WithEvents dgvTitularesA As System.Windows.Forms.DataGridView
    Private WithEvents dgvTitularesB As System.Windows.Forms.DataGridView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents Panel25 As System.Windows.Forms.Panel
    Friend WithEvents Panel26 As System.Windows.Forms.Panel
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgvCcod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCnom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Libero As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgvVcod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvVnom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LiberoB As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
