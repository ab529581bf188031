<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAtletaConversao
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAtletaConversao))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.btnSair = New CalroLix.btnPadrao(Me.components)
        Me.panel2 = New System.Windows.Forms.Panel()
        Me.lblEquipe = New System.Windows.Forms.Label()
        Me.shapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.dgvEquipe = New System.Windows.Forms.DataGridView()
        Me.Camisa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NmJogador = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cod_atleta1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnProsseguir = New CalroLix.btnPadrao(Me.components)
        Me.panel2.SuspendLayout()
        Me.panel1.SuspendLayout()
        CType(Me.dgvEquipe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitulo
        '
        Me.lblTitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblTitulo.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.lblTitulo.Location = New System.Drawing.Point(7, 12)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(732, 20)
        Me.lblTitulo.TabIndex = 18
        Me.lblTitulo.Text = "Selecione o atleta que cobrará a falta"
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
        Me.btnSair.Location = New System.Drawing.Point(8, 44)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(183, 35)
        Me.btnSair.TabIndex = 19
        Me.btnSair.Text = "Cancelar Arremesso"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'panel2
        '
        Me.panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel2.Controls.Add(Me.lblEquipe)
        Me.panel2.Controls.Add(Me.shapeContainer1)
        Me.panel2.Location = New System.Drawing.Point(2, 52)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(746, 45)
        Me.panel2.TabIndex = 9
        '
        'lblEquipe
        '
        Me.lblEquipe.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.lblEquipe.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquipe.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblEquipe.Location = New System.Drawing.Point(5, 13)
        Me.lblEquipe.Name = "lblEquipe"
        Me.lblEquipe.Size = New System.Drawing.Size(741, 17)
        Me.lblEquipe.TabIndex = 13
        Me.lblEquipe.Text = "Equipe"
        Me.lblEquipe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "shapeContainer1"
        Me.ShapeContainer2.Size = New System.Drawing.Size(746, 356)
        Me.ShapeContainer2.TabIndex = 0
        Me.ShapeContainer2.TabStop = False
        '
        'dgvEquipe
        '
        Me.dgvEquipe.AllowUserToAddRows = False
        Me.dgvEquipe.AllowUserToDeleteRows = False
        Me.dgvEquipe.AllowUserToResizeRows = False
        Me.dgvEquipe.BackgroundColor = System.Drawing.Color.White
        Me.dgvEquipe.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvEquipe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEquipe.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Camisa, Me.NmJogador, Me.cod_atleta1})
        Me.dgvEquipe.Location = New System.Drawing.Point(10, 103)
        Me.dgvEquipe.MultiSelect = False
        Me.dgvEquipe.Name = "dgvEquipe"
        Me.dgvEquipe.ReadOnly = True
        Me.dgvEquipe.RowHeadersVisible = False
        Me.dgvEquipe.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvEquipe.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEquipe.Size = New System.Drawing.Size(738, 167)
        Me.dgvEquipe.TabIndex = 27
        '
        'Camisa
        '
        Me.Camisa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Camisa.DataPropertyName = "numero"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Camisa.DefaultCellStyle = DataGridViewCellStyle3
        Me.Camisa.HeaderText = "Camisa"
        Me.Camisa.Name = "Camisa"
        Me.Camisa.ReadOnly = True
        Me.Camisa.Width = 66
        '
        'NmJogador
        '
        Me.NmJogador.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NmJogador.DataPropertyName = "nome"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NmJogador.DefaultCellStyle = DataGridViewCellStyle4
        Me.NmJogador.HeaderText = "Atleta"
        Me.NmJogador.Name = "NmJogador"
        Me.NmJogador.ReadOnly = True
        '
        'cod_atleta1
        '
        Me.cod_atleta1.DataPropertyName = "cod_atleta"
        Me.cod_atleta1.HeaderText = "cod_atleta"
        Me.cod_atleta1.Name = "cod_atleta1"
        Me.cod_atleta1.ReadOnly = True
        Me.cod_atleta1.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.btnProsseguir)
        Me.Panel3.Controls.Add(Me.btnSair)
        Me.Panel3.Location = New System.Drawing.Point(2, 276)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(746, 94)
        Me.Panel3.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(10, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(638, 17)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "A falta já foi salva com sucesso, este passo é somente para a cobrança do lance l" & _
            "ivre."
        '
        'btnProsseguir
        '
        Me.btnProsseguir.BackgroundImage = CType(resources.GetObject("btnProsseguir.BackgroundImage"), System.Drawing.Image)
        Me.btnProsseguir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnProsseguir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProsseguir.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnProsseguir.FlatAppearance.BorderSize = 0
        Me.btnProsseguir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProsseguir.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProsseguir.ForeColor = System.Drawing.Color.White
        Me.btnProsseguir.Location = New System.Drawing.Point(594, 44)
        Me.btnProsseguir.Name = "btnProsseguir"
        Me.btnProsseguir.Size = New System.Drawing.Size(145, 35)
        Me.btnProsseguir.TabIndex = 20
        Me.btnProsseguir.Text = "Prosseguir"
        Me.btnProsseguir.UseVisualStyleBackColor = True
        '
        'frmAtletaConversao
        '
        Me.AcceptButton = Me.btnSair
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(751, 378)
        Me.ControlBox = False
        Me.Controls.Add(Me.dgvEquipe)
        Me.Controls.Add(Me.panel2)
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmAtletaConversao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Faltas com lance livre"
        Me.panel2.ResumeLayout(False)
        Me.panel1.ResumeLayout(False)
        CType(Me.dgvEquipe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents lblTitulo As System.Windows.Forms.Label
    Private WithEvents panel2 As System.Windows.Forms.Panel
    Private WithEvents lblEquipe As System.Windows.Forms.Label
    Private WithEvents shapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents btnSair As CalroLix.btnPadrao
    Private WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents dgvEquipe As System.Windows.Forms.DataGridView
    Friend WithEvents Camisa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NmJogador As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtdeFaltas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DesqualificadoA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cod_atleta1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Panel3 As System.Windows.Forms.Panel
    Private WithEvents btnProsseguir As CalroLix.btnPadrao
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
