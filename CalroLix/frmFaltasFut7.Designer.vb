<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFaltasFut7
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFaltasFut7))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.panel2 = New System.Windows.Forms.Panel()
        Me.lblEquipeB = New System.Windows.Forms.Label()
        Me.lblEquipeA = New System.Windows.Forms.Label()
        Me.shapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.rectangleShape4 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.rectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.dgvEquipeB = New System.Windows.Forms.DataGridView()
        Me.dgvEquipeA = New System.Windows.Forms.DataGridView()
        Me.Camisa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NmJogador = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCAC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCVC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCFIC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCFVC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCFDC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panel3 = New System.Windows.Forms.Panel()
        Me.btnSair = New btnPadrao(Me.components)
        Me.shapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.rectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.rectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.dataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCAV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCVV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCFIV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCFVV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCFDV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panel2.SuspendLayout()
        Me.panel1.SuspendLayout()
        CType(Me.dgvEquipeB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvEquipeA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel3.SuspendLayout()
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
        Me.lblTitulo.Text = "Faltas cometidas pelos atletas"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panel2
        '
        Me.panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel2.Controls.Add(Me.lblEquipeB)
        Me.panel2.Controls.Add(Me.lblEquipeA)
        Me.panel2.Controls.Add(Me.shapeContainer1)
        Me.panel2.Location = New System.Drawing.Point(2, 51)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(746, 45)
        Me.panel2.TabIndex = 12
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
        Me.shapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.rectangleShape4, Me.rectangleShape3})
        Me.shapeContainer1.Size = New System.Drawing.Size(746, 45)
        Me.shapeContainer1.TabIndex = 0
        Me.shapeContainer1.TabStop = False
        '
        'rectangleShape4
        '
        Me.rectangleShape4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.rectangleShape4.CornerRadius = 5
        Me.rectangleShape4.Location = New System.Drawing.Point(377, 4)
        Me.rectangleShape4.Name = "rectangleShape4"
        Me.rectangleShape4.Size = New System.Drawing.Size(365, 37)
        '
        'rectangleShape3
        '
        Me.rectangleShape3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.rectangleShape3.CornerRadius = 5
        Me.rectangleShape3.Location = New System.Drawing.Point(3, 4)
        Me.rectangleShape3.Name = "rectangleShape3"
        Me.rectangleShape3.Size = New System.Drawing.Size(368, 37)
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel1.Controls.Add(Me.lblTitulo)
        Me.panel1.Location = New System.Drawing.Point(2, 2)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(746, 45)
        Me.panel1.TabIndex = 11
        '
        'dgvEquipeB
        '
        Me.dgvEquipeB.AllowUserToAddRows = False
        Me.dgvEquipeB.AllowUserToDeleteRows = False
        Me.dgvEquipeB.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvEquipeB.BackgroundColor = System.Drawing.Color.White
        Me.dgvEquipeB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvEquipeB.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEquipeB.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewTextBoxColumn1, Me.dataGridViewTextBoxColumn2, Me.dgvCAV, Me.dgvCVV, Me.dgvCFIV, Me.dgvCFVV, Me.dgvCFDV})
        Me.dgvEquipeB.Location = New System.Drawing.Point(380, 11)
        Me.dgvEquipeB.MultiSelect = False
        Me.dgvEquipeB.Name = "dgvEquipeB"
        Me.dgvEquipeB.ReadOnly = True
        Me.dgvEquipeB.RowHeadersVisible = False
        Me.dgvEquipeB.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvEquipeB.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEquipeB.Size = New System.Drawing.Size(357, 288)
        Me.dgvEquipeB.TabIndex = 21
        '
        'dgvEquipeA
        '
        Me.dgvEquipeA.AllowUserToAddRows = False
        Me.dgvEquipeA.AllowUserToDeleteRows = False
        Me.dgvEquipeA.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvEquipeA.BackgroundColor = System.Drawing.Color.White
        Me.dgvEquipeA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvEquipeA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEquipeA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Camisa, Me.NmJogador, Me.dgvCAC, Me.dgvCVC, Me.dgvCFIC, Me.dgvCFVC, Me.dgvCFDC})
        Me.dgvEquipeA.Location = New System.Drawing.Point(9, 11)
        Me.dgvEquipeA.MultiSelect = False
        Me.dgvEquipeA.Name = "dgvEquipeA"
        Me.dgvEquipeA.ReadOnly = True
        Me.dgvEquipeA.RowHeadersVisible = False
        Me.dgvEquipeA.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvEquipeA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEquipeA.Size = New System.Drawing.Size(357, 288)
        Me.dgvEquipeA.TabIndex = 20
        '
        'Camisa
        '
        Me.Camisa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Camisa.DataPropertyName = "num_camisa"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Camisa.DefaultCellStyle = DataGridViewCellStyle1
        Me.Camisa.FillWeight = 50.0!
        Me.Camisa.HeaderText = "Camisa"
        Me.Camisa.Name = "Camisa"
        Me.Camisa.ReadOnly = True
        '
        'NmJogador
        '
        Me.NmJogador.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NmJogador.DataPropertyName = "nom_atleta"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NmJogador.DefaultCellStyle = DataGridViewCellStyle2
        Me.NmJogador.FillWeight = 300.0!
        Me.NmJogador.HeaderText = "Atleta"
        Me.NmJogador.Name = "NmJogador"
        Me.NmJogador.ReadOnly = True
        '
        'dgvCAC
        '
        Me.dgvCAC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgvCAC.DataPropertyName = "qtd_amarelo"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvCAC.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvCAC.FillWeight = 50.0!
        Me.dgvCAC.HeaderText = "A"
        Me.dgvCAC.Name = "dgvCAC"
        Me.dgvCAC.ReadOnly = True
        '
        'dgvCVC
        '
        Me.dgvCVC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgvCVC.DataPropertyName = "qtd_vermelho"
        Me.dgvCVC.FillWeight = 50.0!
        Me.dgvCVC.HeaderText = "V"
        Me.dgvCVC.Name = "dgvCVC"
        Me.dgvCVC.ReadOnly = True
        '
        'dgvCFIC
        '
        Me.dgvCFIC.DataPropertyName = "qtd_FI"
        Me.dgvCFIC.HeaderText = "FI"
        Me.dgvCFIC.Name = "dgvCFIC"
        Me.dgvCFIC.ReadOnly = True
        '
        'dgvCFVC
        '
        Me.dgvCFVC.DataPropertyName = "qtd_FV"
        Me.dgvCFVC.HeaderText = "FV"
        Me.dgvCFVC.Name = "dgvCFVC"
        Me.dgvCFVC.ReadOnly = True
        '
        'dgvCFDC
        '
        Me.dgvCFDC.DataPropertyName = "qtd_FD"
        Me.dgvCFDC.HeaderText = "FD"
        Me.dgvCFDC.Name = "dgvCFDC"
        Me.dgvCFDC.ReadOnly = True
        '
        'panel3
        '
        Me.panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel3.Controls.Add(Me.btnSair)
        Me.panel3.Controls.Add(Me.dgvEquipeB)
        Me.panel3.Controls.Add(Me.dgvEquipeA)
        Me.panel3.Controls.Add(Me.shapeContainer2)
        Me.panel3.Location = New System.Drawing.Point(2, 100)
        Me.panel3.Name = "panel3"
        Me.panel3.Size = New System.Drawing.Size(746, 358)
        Me.panel3.TabIndex = 13
        '
        'btnSair
        '
        Me.btnSair.BackgroundImage = CType(resources.GetObject("btnSair.BackgroundImage"), System.Drawing.Image)
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSair.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnSair.FlatAppearance.BorderSize = 0
        Me.btnSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSair.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.ForeColor = System.Drawing.Color.White
        Me.btnSair.Location = New System.Drawing.Point(313, 319)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(107, 28)
        Me.btnSair.TabIndex = 22
        Me.btnSair.Text = "Sair"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'shapeContainer2
        '
        Me.shapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.shapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.shapeContainer2.Name = "shapeContainer2"
        Me.shapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.rectangleShape2, Me.rectangleShape1})
        Me.shapeContainer2.Size = New System.Drawing.Size(746, 358)
        Me.shapeContainer2.TabIndex = 0
        Me.shapeContainer2.TabStop = False
        '
        'rectangleShape2
        '
        Me.rectangleShape2.BorderColor = System.Drawing.Color.White
        Me.rectangleShape2.CornerRadius = 5
        Me.rectangleShape2.Cursor = System.Windows.Forms.Cursors.Default
        Me.rectangleShape2.Enabled = False
        Me.rectangleShape2.Location = New System.Drawing.Point(377, 5)
        Me.rectangleShape2.Name = "rectangleShape2"
        Me.rectangleShape2.Size = New System.Drawing.Size(363, 298)
        '
        'rectangleShape1
        '
        Me.rectangleShape1.BorderColor = System.Drawing.Color.White
        Me.rectangleShape1.CornerRadius = 5
        Me.rectangleShape1.Enabled = False
        Me.rectangleShape1.Location = New System.Drawing.Point(6, 5)
        Me.rectangleShape1.Name = "rectangleShape1"
        Me.rectangleShape1.Size = New System.Drawing.Size(363, 298)
        '
        'dataGridViewTextBoxColumn1
        '
        Me.dataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dataGridViewTextBoxColumn1.DataPropertyName = "num_camisa"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle4
        Me.dataGridViewTextBoxColumn1.FillWeight = 50.0!
        Me.dataGridViewTextBoxColumn1.HeaderText = "Camisa"
        Me.dataGridViewTextBoxColumn1.Name = "dataGridViewTextBoxColumn1"
        Me.dataGridViewTextBoxColumn1.ReadOnly = True
        '
        'dataGridViewTextBoxColumn2
        '
        Me.dataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dataGridViewTextBoxColumn2.DataPropertyName = "nom_atleta"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.dataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle5
        Me.dataGridViewTextBoxColumn2.FillWeight = 300.0!
        Me.dataGridViewTextBoxColumn2.HeaderText = "Atleta"
        Me.dataGridViewTextBoxColumn2.Name = "dataGridViewTextBoxColumn2"
        Me.dataGridViewTextBoxColumn2.ReadOnly = True
        '
        'dgvCAV
        '
        Me.dgvCAV.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgvCAV.DataPropertyName = "qtd_amarelo"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvCAV.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvCAV.FillWeight = 50.0!
        Me.dgvCAV.HeaderText = "A"
        Me.dgvCAV.Name = "dgvCAV"
        Me.dgvCAV.ReadOnly = True
        '
        'dgvCVV
        '
        Me.dgvCVV.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgvCVV.DataPropertyName = "qtd_vermelho"
        Me.dgvCVV.FillWeight = 50.0!
        Me.dgvCVV.HeaderText = "V"
        Me.dgvCVV.Name = "dgvCVV"
        Me.dgvCVV.ReadOnly = True
        '
        'dgvCFIV
        '
        Me.dgvCFIV.DataPropertyName = "qtd_FI"
        Me.dgvCFIV.HeaderText = "FI"
        Me.dgvCFIV.Name = "dgvCFIV"
        Me.dgvCFIV.ReadOnly = True
        '
        'dgvCFVV
        '
        Me.dgvCFVV.DataPropertyName = "qtd_FV"
        Me.dgvCFVV.HeaderText = "FV"
        Me.dgvCFVV.Name = "dgvCFVV"
        Me.dgvCFVV.ReadOnly = True
        '
        'dgvCFDV
        '
        Me.dgvCFDV.DataPropertyName = "qtd_FD"
        Me.dgvCFDV.HeaderText = "FD"
        Me.dgvCFDV.Name = "dgvCFDV"
        Me.dgvCFDV.ReadOnly = True
        '
        'frmFaltasFut7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(747, 459)
        Me.Controls.Add(Me.panel2)
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.panel3)
        Me.Name = "frmFaltasFut7"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmFaltas"
        Me.panel2.ResumeLayout(False)
        Me.panel1.ResumeLayout(False)
        CType(Me.dgvEquipeB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvEquipeA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents lblTitulo As System.Windows.Forms.Label
    Private WithEvents panel2 As System.Windows.Forms.Panel
    Private WithEvents lblEquipeB As System.Windows.Forms.Label
    Private WithEvents lblEquipeA As System.Windows.Forms.Label
    Private WithEvents shapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents rectangleShape4 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents rectangleShape3 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents dgvEquipeB As System.Windows.Forms.DataGridView
    Private WithEvents dgvEquipeA As System.Windows.Forms.DataGridView
    Private WithEvents panel3 As System.Windows.Forms.Panel
    Private WithEvents shapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents rectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents rectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents btnSair As btnPadrao
    Friend WithEvents Camisa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NmJogador As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCAC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCVC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCFIC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCFVC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCFDC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCAV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCVV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCFIV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCFVV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCFDV As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
