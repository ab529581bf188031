<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFaltaDesqualificante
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFaltaDesqualificante))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.btnSair = New CalroLix.btnPadrao(Me.components)
        Me.panel2 = New System.Windows.Forms.Panel()
        Me.lblEquipeB = New System.Windows.Forms.Label()
        Me.lblEquipeA = New System.Windows.Forms.Label()
        Me.shapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.btnAcaoValor1 = New System.Windows.Forms.Button()
        Me.btnAcaoValor2 = New System.Windows.Forms.Button()
        Me.btnAcaoValor3 = New System.Windows.Forms.Button()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.dgvEquipeA = New System.Windows.Forms.DataGridView()
        Me.Camisa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NmJogador = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QtdeFaltas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DesqualificadoA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cod_atleta1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEquipeB = New System.Windows.Forms.DataGridView()
        Me.dataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DesqualificadoB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cod_atleta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAcaoValorC = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.panel2.SuspendLayout()
        Me.panel1.SuspendLayout()
        CType(Me.dgvEquipeA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvEquipeB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitulo
        '
        Me.lblTitulo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitulo.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.lblTitulo.Location = New System.Drawing.Point(7, 12)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(732, 20)
        Me.lblTitulo.TabIndex = 18
        Me.lblTitulo.Text = "Selecione o atleta do banco que cometeu a falta"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSair
        '
        Me.btnSair.BackgroundImage = CType(resources.GetObject("btnSair.BackgroundImage"), System.Drawing.Image)
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSair.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSair.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnSair.FlatAppearance.BorderSize = 0
        Me.btnSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSair.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.ForeColor = System.Drawing.Color.White
        Me.btnSair.Location = New System.Drawing.Point(8, 141)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(145, 35)
        Me.btnSair.TabIndex = 19
        Me.btnSair.Text = "Cancelar"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'panel2
        '
        Me.panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel2.Controls.Add(Me.lblEquipeB)
        Me.panel2.Controls.Add(Me.lblEquipeA)
        Me.panel2.Controls.Add(Me.shapeContainer1)
        Me.panel2.Location = New System.Drawing.Point(2, 52)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(746, 45)
        Me.panel2.TabIndex = 9
        '
        'lblEquipeB
        '
        Me.lblEquipeB.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.lblEquipeB.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquipeB.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblEquipeB.Location = New System.Drawing.Point(377, 13)
        Me.lblEquipeB.Name = "lblEquipeB"
        Me.lblEquipeB.Size = New System.Drawing.Size(364, 17)
        Me.lblEquipeB.TabIndex = 14
        Me.lblEquipeB.Text = "Equipe B"
        Me.lblEquipeB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEquipeA
        '
        Me.lblEquipeA.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.lblEquipeA.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquipeA.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblEquipeA.Location = New System.Drawing.Point(5, 13)
        Me.lblEquipeA.Name = "lblEquipeA"
        Me.lblEquipeA.Size = New System.Drawing.Size(361, 17)
        Me.lblEquipeA.TabIndex = 13
        Me.lblEquipeA.Text = "Equipe A"
        Me.lblEquipeA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'shapeContainer1
        '
        Me.shapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.shapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.shapeContainer1.Name = "shapeContainer1"
        Me.shapeContainer1.Size = New System.Drawing.Size(746, 45)
        Me.shapeContainer1.TabIndex = 0
        Me.shapeContainer1.TabStop = False
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel1.Controls.Add(Me.lblTitulo)
        Me.panel1.Location = New System.Drawing.Point(2, 3)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(746, 45)
        Me.panel1.TabIndex = 8
        '
        'btnAcaoValor1
        '
        Me.btnAcaoValor1.BackgroundImage = My.Resources.Resources.btn_1
        Me.btnAcaoValor1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAcaoValor1.FlatAppearance.BorderSize = 0
        Me.btnAcaoValor1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAcaoValor1.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAcaoValor1.ForeColor = System.Drawing.Color.Brown
        Me.btnAcaoValor1.Location = New System.Drawing.Point(205, 49)
        Me.btnAcaoValor1.Name = "btnAcaoValor1"
        Me.btnAcaoValor1.Size = New System.Drawing.Size(81, 77)
        Me.btnAcaoValor1.TabIndex = 23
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
        Me.btnAcaoValor2.Location = New System.Drawing.Point(292, 49)
        Me.btnAcaoValor2.Name = "btnAcaoValor2"
        Me.btnAcaoValor2.Size = New System.Drawing.Size(81, 77)
        Me.btnAcaoValor2.TabIndex = 24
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
        Me.btnAcaoValor3.Location = New System.Drawing.Point(379, 49)
        Me.btnAcaoValor3.Name = "btnAcaoValor3"
        Me.btnAcaoValor3.Size = New System.Drawing.Size(81, 77)
        Me.btnAcaoValor3.TabIndex = 25
        Me.btnAcaoValor3.UseVisualStyleBackColor = True
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "shapeContainer1"
        Me.ShapeContainer2.Size = New System.Drawing.Size(746, 356)
        Me.ShapeContainer2.TabIndex = 0
        Me.ShapeContainer2.TabStop = False
        '
        'dgvEquipeA
        '
        Me.dgvEquipeA.AllowUserToAddRows = False
        Me.dgvEquipeA.AllowUserToDeleteRows = False
        Me.dgvEquipeA.BackgroundColor = System.Drawing.Color.White
        Me.dgvEquipeA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvEquipeA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEquipeA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Camisa, Me.NmJogador, Me.QtdeFaltas, Me.DesqualificadoA, Me.cod_atleta1})
        Me.dgvEquipeA.Location = New System.Drawing.Point(10, 103)
        Me.dgvEquipeA.MultiSelect = False
        Me.dgvEquipeA.Name = "dgvEquipeA"
        Me.dgvEquipeA.ReadOnly = True
        Me.dgvEquipeA.RowHeadersVisible = False
        Me.dgvEquipeA.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvEquipeA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEquipeA.Size = New System.Drawing.Size(357, 167)
        Me.dgvEquipeA.TabIndex = 27
        '
        'Camisa
        '
        Me.Camisa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Camisa.DataPropertyName = "numero"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Camisa.DefaultCellStyle = DataGridViewCellStyle1
        Me.Camisa.HeaderText = "Camisa"
        Me.Camisa.Name = "Camisa"
        Me.Camisa.ReadOnly = True
        Me.Camisa.Width = 66
        '
        'NmJogador
        '
        Me.NmJogador.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NmJogador.DataPropertyName = "nome"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NmJogador.DefaultCellStyle = DataGridViewCellStyle2
        Me.NmJogador.HeaderText = "Atleta"
        Me.NmJogador.Name = "NmJogador"
        Me.NmJogador.ReadOnly = True
        '
        'QtdeFaltas
        '
        Me.QtdeFaltas.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.QtdeFaltas.DataPropertyName = "faltas"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.QtdeFaltas.DefaultCellStyle = DataGridViewCellStyle3
        Me.QtdeFaltas.HeaderText = "Faltas"
        Me.QtdeFaltas.Name = "QtdeFaltas"
        Me.QtdeFaltas.ReadOnly = True
        Me.QtdeFaltas.Width = 60
        '
        'DesqualificadoA
        '
        Me.DesqualificadoA.DataPropertyName = "desqualificado"
        Me.DesqualificadoA.HeaderText = "ind"
        Me.DesqualificadoA.Name = "DesqualificadoA"
        Me.DesqualificadoA.ReadOnly = True
        Me.DesqualificadoA.Visible = False
        '
        'cod_atleta1
        '
        Me.cod_atleta1.DataPropertyName = "cod_atleta"
        Me.cod_atleta1.HeaderText = "cod_atleta"
        Me.cod_atleta1.Name = "cod_atleta1"
        Me.cod_atleta1.ReadOnly = True
        Me.cod_atleta1.Visible = False
        '
        'dgvEquipeB
        '
        Me.dgvEquipeB.AllowUserToAddRows = False
        Me.dgvEquipeB.AllowUserToDeleteRows = False
        Me.dgvEquipeB.BackgroundColor = System.Drawing.Color.White
        Me.dgvEquipeB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvEquipeB.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEquipeB.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewTextBoxColumn1, Me.dataGridViewTextBoxColumn2, Me.dataGridViewTextBoxColumn3, Me.DesqualificadoB, Me.cod_atleta})
        Me.dgvEquipeB.Location = New System.Drawing.Point(386, 103)
        Me.dgvEquipeB.MultiSelect = False
        Me.dgvEquipeB.Name = "dgvEquipeB"
        Me.dgvEquipeB.ReadOnly = True
        Me.dgvEquipeB.RowHeadersVisible = False
        Me.dgvEquipeB.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvEquipeB.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEquipeB.Size = New System.Drawing.Size(357, 167)
        Me.dgvEquipeB.TabIndex = 27
        '
        'dataGridViewTextBoxColumn1
        '
        Me.dataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.dataGridViewTextBoxColumn1.DataPropertyName = "numero"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle4
        Me.dataGridViewTextBoxColumn1.HeaderText = "Camisa"
        Me.dataGridViewTextBoxColumn1.Name = "dataGridViewTextBoxColumn1"
        Me.dataGridViewTextBoxColumn1.ReadOnly = True
        Me.dataGridViewTextBoxColumn1.Width = 66
        '
        'dataGridViewTextBoxColumn2
        '
        Me.dataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dataGridViewTextBoxColumn2.DataPropertyName = "nome"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.dataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle5
        Me.dataGridViewTextBoxColumn2.HeaderText = "Atleta"
        Me.dataGridViewTextBoxColumn2.Name = "dataGridViewTextBoxColumn2"
        Me.dataGridViewTextBoxColumn2.ReadOnly = True
        '
        'dataGridViewTextBoxColumn3
        '
        Me.dataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.dataGridViewTextBoxColumn3.DataPropertyName = "faltas"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle6
        Me.dataGridViewTextBoxColumn3.HeaderText = "Faltas"
        Me.dataGridViewTextBoxColumn3.Name = "dataGridViewTextBoxColumn3"
        Me.dataGridViewTextBoxColumn3.ReadOnly = True
        Me.dataGridViewTextBoxColumn3.Width = 60
        '
        'DesqualificadoB
        '
        Me.DesqualificadoB.DataPropertyName = "desqualificado"
        Me.DesqualificadoB.HeaderText = "ind"
        Me.DesqualificadoB.Name = "DesqualificadoB"
        Me.DesqualificadoB.ReadOnly = True
        Me.DesqualificadoB.Visible = False
        '
        'cod_atleta
        '
        Me.cod_atleta.DataPropertyName = "cod_atleta"
        Me.cod_atleta.HeaderText = "cod_atleta"
        Me.cod_atleta.Name = "cod_atleta"
        Me.cod_atleta.ReadOnly = True
        Me.cod_atleta.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(-3, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(732, 35)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Tipo da Falta"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAcaoValorC
        '
        Me.btnAcaoValorC.BackgroundImage = My.Resources.Resources.btn_c
        Me.btnAcaoValorC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAcaoValorC.FlatAppearance.BorderSize = 0
        Me.btnAcaoValorC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAcaoValorC.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAcaoValorC.ForeColor = System.Drawing.Color.Brown
        Me.btnAcaoValorC.Location = New System.Drawing.Point(469, 49)
        Me.btnAcaoValorC.Name = "btnAcaoValorC"
        Me.btnAcaoValorC.Size = New System.Drawing.Size(81, 77)
        Me.btnAcaoValorC.TabIndex = 29
        Me.btnAcaoValorC.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Panel3.Controls.Add(Me.btnAcaoValorC)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.btnSair)
        Me.Panel3.Controls.Add(Me.btnAcaoValor1)
        Me.Panel3.Controls.Add(Me.btnAcaoValor3)
        Me.Panel3.Controls.Add(Me.btnAcaoValor2)
        Me.Panel3.Location = New System.Drawing.Point(2, 276)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(746, 184)
        Me.Panel3.TabIndex = 19
        '
        'frmFaltaDesqualificante
        '
        Me.AcceptButton = Me.btnSair
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(751, 464)
        Me.ControlBox = False
        Me.Controls.Add(Me.dgvEquipeB)
        Me.Controls.Add(Me.dgvEquipeA)
        Me.Controls.Add(Me.panel2)
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmFaltaDesqualificante"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Faltas desqualificatória para banco"
        Me.panel2.ResumeLayout(False)
        Me.panel1.ResumeLayout(False)
        CType(Me.dgvEquipeA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvEquipeB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents lblTitulo As System.Windows.Forms.Label
    Private WithEvents panel2 As System.Windows.Forms.Panel
    Private WithEvents lblEquipeB As System.Windows.Forms.Label
    Private WithEvents lblEquipeA As System.Windows.Forms.Label
    Private WithEvents shapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents btnSair As btnPadrao
    Private WithEvents btnAcaoValor1 As System.Windows.Forms.Button
    Private WithEvents btnAcaoValor2 As System.Windows.Forms.Button
    Private WithEvents btnAcaoValor3 As System.Windows.Forms.Button
    Private WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents dgvEquipeA As System.Windows.Forms.DataGridView
    Friend WithEvents Camisa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NmJogador As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtdeFaltas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DesqualificadoA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cod_atleta1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents dgvEquipeB As System.Windows.Forms.DataGridView
    Friend WithEvents dataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DesqualificadoB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cod_atleta As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents btnAcaoValorC As System.Windows.Forms.Button
    Private WithEvents Panel3 As System.Windows.Forms.Panel
End Class
