<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInsereAtleta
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
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.btnSairPreSumula = New System.Windows.Forms.Button()
        Me.lblEquipe = New System.Windows.Forms.Label()
        Me.lblInformacoesGerais = New System.Windows.Forms.Label()
        Me.btnConvocar = New System.Windows.Forms.Button()
        Me.lblJogadoresJogam = New System.Windows.Forms.Label()
        Me.lblJogadoreNaoJogam = New System.Windows.Forms.Label()
        Me.panel7 = New System.Windows.Forms.Panel()
        Me.dgvJogadoresJogam = New System.Windows.Forms.DataGridView()
        Me.cod_atleta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NmProfissionalJogo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Numcamisa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PK1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panel8 = New System.Windows.Forms.Panel()
        Me.dgvJogadoresNaoJogam = New System.Windows.Forms.DataGridView()
        Me.PKProfissionalJogoNaoConvocado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NmProfissionalJogoNaoConvocado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.num_camisa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlJogadores = New System.Windows.Forms.Panel()
        Me.panel1.SuspendLayout()
        Me.panel7.SuspendLayout()
        CType(Me.dgvJogadoresJogam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel8.SuspendLayout()
        CType(Me.dgvJogadoresNaoJogam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlJogadores.SuspendLayout()
        Me.SuspendLayout()
        '
        'panel1
        '
        Me.panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.panel1.Controls.Add(Me.btnSairPreSumula)
        Me.panel1.Controls.Add(Me.lblEquipe)
        Me.panel1.Controls.Add(Me.lblInformacoesGerais)
        Me.panel1.Location = New System.Drawing.Point(0, 6)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(993, 40)
        Me.panel1.TabIndex = 11
        '
        'btnSairPreSumula
        '
        Me.btnSairPreSumula.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSairPreSumula.BackgroundImage = Global.CalroLix.My.Resources.Resources.btn_voltar
        Me.btnSairPreSumula.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSairPreSumula.FlatAppearance.BorderSize = 0
        Me.btnSairPreSumula.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSairPreSumula.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSairPreSumula.Location = New System.Drawing.Point(925, 0)
        Me.btnSairPreSumula.Name = "btnSairPreSumula"
        Me.btnSairPreSumula.Size = New System.Drawing.Size(61, 40)
        Me.btnSairPreSumula.TabIndex = 8
        Me.btnSairPreSumula.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSairPreSumula.UseVisualStyleBackColor = True
        '
        'lblEquipe
        '
        Me.lblEquipe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblEquipe.AutoSize = True
        Me.lblEquipe.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblEquipe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.lblEquipe.Location = New System.Drawing.Point(239, 10)
        Me.lblEquipe.Name = "lblEquipe"
        Me.lblEquipe.Size = New System.Drawing.Size(74, 16)
        Me.lblEquipe.TabIndex = 2
        Me.lblEquipe.Text = "lblEquipe"
        '
        'lblInformacoesGerais
        '
        Me.lblInformacoesGerais.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblInformacoesGerais.AutoSize = True
        Me.lblInformacoesGerais.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblInformacoesGerais.ForeColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.lblInformacoesGerais.Location = New System.Drawing.Point(6, 10)
        Me.lblInformacoesGerais.Name = "lblInformacoesGerais"
        Me.lblInformacoesGerais.Size = New System.Drawing.Size(236, 16)
        Me.lblInformacoesGerais.TabIndex = 1
        Me.lblInformacoesGerais.Text = "Edição da pré-súmula da equipe:"
        '
        'btnConvocar
        '
        Me.btnConvocar.BackgroundImage = Global.CalroLix.My.Resources.Resources.btn_seta_d
        Me.btnConvocar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnConvocar.FlatAppearance.BorderSize = 0
        Me.btnConvocar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConvocar.Location = New System.Drawing.Point(479, 215)
        Me.btnConvocar.Name = "btnConvocar"
        Me.btnConvocar.Size = New System.Drawing.Size(35, 28)
        Me.btnConvocar.TabIndex = 4
        Me.btnConvocar.UseVisualStyleBackColor = True
        '
        'lblJogadoresJogam
        '
        Me.lblJogadoresJogam.AutoSize = True
        Me.lblJogadoresJogam.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.lblJogadoresJogam.ForeColor = System.Drawing.Color.White
        Me.lblJogadoresJogam.Location = New System.Drawing.Point(655, 16)
        Me.lblJogadoresJogam.Name = "lblJogadoresJogam"
        Me.lblJogadoresJogam.Size = New System.Drawing.Size(181, 16)
        Me.lblJogadoresJogam.TabIndex = 3
        Me.lblJogadoresJogam.Text = "Jogadores selecionados"
        '
        'lblJogadoreNaoJogam
        '
        Me.lblJogadoreNaoJogam.AutoSize = True
        Me.lblJogadoreNaoJogam.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblJogadoreNaoJogam.ForeColor = System.Drawing.Color.White
        Me.lblJogadoreNaoJogam.Location = New System.Drawing.Point(146, 16)
        Me.lblJogadoreNaoJogam.Name = "lblJogadoreNaoJogam"
        Me.lblJogadoreNaoJogam.Size = New System.Drawing.Size(169, 16)
        Me.lblJogadoreNaoJogam.TabIndex = 2
        Me.lblJogadoreNaoJogam.Text = "Jogadores disponíveis"
        '
        'panel7
        '
        Me.panel7.BackgroundImage = Global.CalroLix.My.Resources.Resources.fundo_grids
        Me.panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panel7.Controls.Add(Me.dgvJogadoresJogam)
        Me.panel7.Location = New System.Drawing.Point(523, 39)
        Me.panel7.Name = "panel7"
        Me.panel7.Size = New System.Drawing.Size(470, 384)
        Me.panel7.TabIndex = 7
        '
        'dgvJogadoresJogam
        '
        Me.dgvJogadoresJogam.AllowUserToAddRows = False
        Me.dgvJogadoresJogam.AllowUserToDeleteRows = False
        Me.dgvJogadoresJogam.AllowUserToResizeColumns = False
        Me.dgvJogadoresJogam.AllowUserToResizeRows = False
        Me.dgvJogadoresJogam.BackgroundColor = System.Drawing.Color.White
        Me.dgvJogadoresJogam.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvJogadoresJogam.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvJogadoresJogam.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cod_atleta, Me.NmProfissionalJogo, Me.Numcamisa, Me.PK1})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvJogadoresJogam.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvJogadoresJogam.Location = New System.Drawing.Point(10, 10)
        Me.dgvJogadoresJogam.MultiSelect = False
        Me.dgvJogadoresJogam.Name = "dgvJogadoresJogam"
        Me.dgvJogadoresJogam.ReadOnly = True
        Me.dgvJogadoresJogam.RowHeadersVisible = False
        Me.dgvJogadoresJogam.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvJogadoresJogam.Size = New System.Drawing.Size(449, 354)
        Me.dgvJogadoresJogam.TabIndex = 0
        '
        'cod_atleta
        '
        Me.cod_atleta.DataPropertyName = "cod_atleta"
        Me.cod_atleta.HeaderText = "Codigo Atleta"
        Me.cod_atleta.Name = "cod_atleta"
        Me.cod_atleta.ReadOnly = True
        Me.cod_atleta.Visible = False
        '
        'NmProfissionalJogo
        '
        Me.NmProfissionalJogo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NmProfissionalJogo.DataPropertyName = "nom_atleta"
        Me.NmProfissionalJogo.HeaderText = "Nome Jogador"
        Me.NmProfissionalJogo.Name = "NmProfissionalJogo"
        Me.NmProfissionalJogo.ReadOnly = True
        '
        'Numcamisa
        '
        Me.Numcamisa.DataPropertyName = "Numcamisa"
        Me.Numcamisa.HeaderText = "Numero Camisa"
        Me.Numcamisa.Name = "Numcamisa"
        Me.Numcamisa.ReadOnly = True
        '
        'PK1
        '
        Me.PK1.DataPropertyName = "cod_escalacao_jogo"
        Me.PK1.HeaderText = "Codigo Escalacao"
        Me.PK1.Name = "PK1"
        Me.PK1.ReadOnly = True
        Me.PK1.Visible = False
        '
        'panel8
        '
        Me.panel8.BackgroundImage = Global.CalroLix.My.Resources.Resources.fundo_grids
        Me.panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panel8.Controls.Add(Me.dgvJogadoresNaoJogam)
        Me.panel8.Location = New System.Drawing.Point(-1, 39)
        Me.panel8.Name = "panel8"
        Me.panel8.Size = New System.Drawing.Size(470, 384)
        Me.panel8.TabIndex = 8
        '
        'dgvJogadoresNaoJogam
        '
        Me.dgvJogadoresNaoJogam.AllowUserToAddRows = False
        Me.dgvJogadoresNaoJogam.AllowUserToDeleteRows = False
        Me.dgvJogadoresNaoJogam.AllowUserToResizeColumns = False
        Me.dgvJogadoresNaoJogam.AllowUserToResizeRows = False
        Me.dgvJogadoresNaoJogam.BackgroundColor = System.Drawing.Color.White
        Me.dgvJogadoresNaoJogam.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvJogadoresNaoJogam.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvJogadoresNaoJogam.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PKProfissionalJogoNaoConvocado, Me.NmProfissionalJogoNaoConvocado, Me.num_camisa})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvJogadoresNaoJogam.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgvJogadoresNaoJogam.Location = New System.Drawing.Point(10, 11)
        Me.dgvJogadoresNaoJogam.Name = "dgvJogadoresNaoJogam"
        Me.dgvJogadoresNaoJogam.RowHeadersVisible = False
        Me.dgvJogadoresNaoJogam.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvJogadoresNaoJogam.Size = New System.Drawing.Size(449, 356)
        Me.dgvJogadoresNaoJogam.TabIndex = 1
        '
        'PKProfissionalJogoNaoConvocado
        '
        Me.PKProfissionalJogoNaoConvocado.DataPropertyName = "cod_atleta"
        Me.PKProfissionalJogoNaoConvocado.HeaderText = "Codigo Atleta"
        Me.PKProfissionalJogoNaoConvocado.Name = "PKProfissionalJogoNaoConvocado"
        Me.PKProfissionalJogoNaoConvocado.Visible = False
        Me.PKProfissionalJogoNaoConvocado.Width = 300
        '
        'NmProfissionalJogoNaoConvocado
        '
        Me.NmProfissionalJogoNaoConvocado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NmProfissionalJogoNaoConvocado.DataPropertyName = "nom_atleta"
        Me.NmProfissionalJogoNaoConvocado.HeaderText = "Nome Jogador"
        Me.NmProfissionalJogoNaoConvocado.Name = "NmProfissionalJogoNaoConvocado"
        Me.NmProfissionalJogoNaoConvocado.ReadOnly = True
        '
        'num_camisa
        '
        Me.num_camisa.HeaderText = "Numero Camisa"
        Me.num_camisa.Name = "num_camisa"
        '
        'pnlJogadores
        '
        Me.pnlJogadores.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pnlJogadores.Controls.Add(Me.panel8)
        Me.pnlJogadores.Controls.Add(Me.panel7)
        Me.pnlJogadores.Controls.Add(Me.lblJogadoreNaoJogam)
        Me.pnlJogadores.Controls.Add(Me.lblJogadoresJogam)
        Me.pnlJogadores.Controls.Add(Me.btnConvocar)
        Me.pnlJogadores.Location = New System.Drawing.Point(0, 52)
        Me.pnlJogadores.Name = "pnlJogadores"
        Me.pnlJogadores.Size = New System.Drawing.Size(993, 425)
        Me.pnlJogadores.TabIndex = 8
        '
        'frmInsereAtleta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(994, 481)
        Me.Controls.Add(Me.pnlJogadores)
        Me.Controls.Add(Me.panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInsereAtleta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PreSumula"
        Me.panel1.ResumeLayout(False)
        Me.panel1.PerformLayout()
        Me.panel7.ResumeLayout(False)
        CType(Me.dgvJogadoresJogam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel8.ResumeLayout(False)
        CType(Me.dgvJogadoresNaoJogam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlJogadores.ResumeLayout(False)
        Me.pnlJogadores.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents lblEquipe As System.Windows.Forms.Label
    Private WithEvents lblInformacoesGerais As System.Windows.Forms.Label
    Private WithEvents btnSairPreSumula As System.Windows.Forms.Button
    Private WithEvents btnConvocar As System.Windows.Forms.Button
    Private WithEvents lblJogadoresJogam As System.Windows.Forms.Label
    Private WithEvents lblJogadoreNaoJogam As System.Windows.Forms.Label
    Private WithEvents panel7 As System.Windows.Forms.Panel
    Private WithEvents dgvJogadoresJogam As System.Windows.Forms.DataGridView
    Private WithEvents panel8 As System.Windows.Forms.Panel
    Private WithEvents dgvJogadoresNaoJogam As System.Windows.Forms.DataGridView
    Private WithEvents pnlJogadores As System.Windows.Forms.Panel
    Friend WithEvents cod_atleta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NmProfissionalJogo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Numcamisa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PK1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PKProfissionalJogoNaoConvocado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NmProfissionalJogoNaoConvocado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents num_camisa As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
