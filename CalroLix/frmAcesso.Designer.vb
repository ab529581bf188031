<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAcesso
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
        Me.lblSAIR = New System.Windows.Forms.Label()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnAcesso = New System.Windows.Forms.Button()
        Me.llEsqueciMinhaSenha = New System.Windows.Forms.LinkLabel()
        Me.label2 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.txtSenha = New System.Windows.Forms.TextBox()
        Me.txtLogin = New System.Windows.Forms.TextBox()
        Me.lblSenha = New System.Windows.Forms.Label()
        Me.lblLogin = New System.Windows.Forms.Label()
        Me.lblBanco = New System.Windows.Forms.Label()
        Me.cmbBanco = New System.Windows.Forms.ComboBox()
        Me.dgvJogo = New System.Windows.Forms.DataGridView()
        Me.dataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DSC_DETALHE_JOGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtProximo = New System.Windows.Forms.Button()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.pbPrint = New System.Windows.Forms.PictureBox()
        Me.pnlDigital = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblProxy = New System.Windows.Forms.Label()
        CType(Me.dgvJogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDigital.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblSAIR
        '
        Me.lblSAIR.AutoSize = True
        Me.lblSAIR.BackColor = System.Drawing.Color.Transparent
        Me.lblSAIR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSAIR.ForeColor = System.Drawing.Color.White
        Me.lblSAIR.Location = New System.Drawing.Point(784, 12)
        Me.lblSAIR.Name = "lblSAIR"
        Me.lblSAIR.Size = New System.Drawing.Size(34, 15)
        Me.lblSAIR.TabIndex = 20
        Me.lblSAIR.Tag = ""
        Me.lblSAIR.Text = "SAIR"
        '
        'btnCancelar
        '
        Me.btnCancelar.BackColor = System.Drawing.Color.Black
        Me.btnCancelar.BackgroundImage = My.Resources.Resources.ico_sair
        Me.btnCancelar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.FlatAppearance.BorderSize = 0
        Me.btnCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancelar.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancelar.Location = New System.Drawing.Point(817, 12)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(16, 16)
        Me.btnCancelar.TabIndex = 19
        Me.btnCancelar.UseVisualStyleBackColor = False
        '
        'btnAcesso
        '
        Me.btnAcesso.BackColor = System.Drawing.Color.Transparent
        Me.btnAcesso.BackgroundImage = My.Resources.Resources.login
        Me.btnAcesso.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAcesso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAcesso.FlatAppearance.BorderSize = 0
        Me.btnAcesso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAcesso.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnAcesso.ForeColor = System.Drawing.Color.White
        Me.btnAcesso.Location = New System.Drawing.Point(597, 209)
        Me.btnAcesso.Name = "btnAcesso"
        Me.btnAcesso.Size = New System.Drawing.Size(89, 32)
        Me.btnAcesso.TabIndex = 18
        Me.btnAcesso.Text = "Login"
        Me.btnAcesso.UseVisualStyleBackColor = False
        Me.btnAcesso.Visible = False
        '
        'llEsqueciMinhaSenha
        '
        Me.llEsqueciMinhaSenha.AutoSize = True
        Me.llEsqueciMinhaSenha.BackColor = System.Drawing.Color.Transparent
        Me.llEsqueciMinhaSenha.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.llEsqueciMinhaSenha.ForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.llEsqueciMinhaSenha.LinkColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.llEsqueciMinhaSenha.Location = New System.Drawing.Point(392, 213)
        Me.llEsqueciMinhaSenha.Name = "llEsqueciMinhaSenha"
        Me.llEsqueciMinhaSenha.Size = New System.Drawing.Size(106, 16)
        Me.llEsqueciMinhaSenha.TabIndex = 17
        Me.llEsqueciMinhaSenha.TabStop = True
        Me.llEsqueciMinhaSenha.Text = "Esqueci a minha senha"
        Me.llEsqueciMinhaSenha.Visible = False
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.BackColor = System.Drawing.Color.Transparent
        Me.label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.White
        Me.label2.Location = New System.Drawing.Point(664, 294)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(169, 11)
        Me.label2.TabIndex = 13
        Me.label2.Tag = ""
        Me.label2.Text = "Copyright Belmevel Jalvania © 2012"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.BackColor = System.Drawing.Color.Transparent
        Me.label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.label1.ForeColor = System.Drawing.Color.White
        Me.label1.Location = New System.Drawing.Point(302, 50)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(196, 15)
        Me.label1.TabIndex = 12
        Me.label1.Tag = ""
        Me.label1.Text = "Entre com seus dados de acesso:"
        '
        'txtSenha
        '
        Me.txtSenha.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtSenha.Location = New System.Drawing.Point(395, 176)
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.Size = New System.Drawing.Size(291, 27)
        Me.txtSenha.TabIndex = 11
        Me.txtSenha.UseSystemPasswordChar = True
        Me.txtSenha.Visible = False
        '
        'txtLogin
        '
        Me.txtLogin.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.txtLogin.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtLogin.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.txtLogin.Location = New System.Drawing.Point(395, 140)
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(291, 25)
        Me.txtLogin.TabIndex = 10
        Me.txtLogin.Visible = False
        '
        'lblSenha
        '
        Me.lblSenha.AutoSize = True
        Me.lblSenha.BackColor = System.Drawing.Color.Transparent
        Me.lblSenha.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.lblSenha.ForeColor = System.Drawing.Color.Silver
        Me.lblSenha.Location = New System.Drawing.Point(343, 182)
        Me.lblSenha.Name = "lblSenha"
        Me.lblSenha.Size = New System.Drawing.Size(46, 15)
        Me.lblSenha.TabIndex = 9
        Me.lblSenha.Text = "Senha:"
        Me.lblSenha.Visible = False
        '
        'lblLogin
        '
        Me.lblLogin.AutoSize = True
        Me.lblLogin.BackColor = System.Drawing.Color.Transparent
        Me.lblLogin.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.lblLogin.ForeColor = System.Drawing.Color.Silver
        Me.lblLogin.Location = New System.Drawing.Point(348, 146)
        Me.lblLogin.Name = "lblLogin"
        Me.lblLogin.Size = New System.Drawing.Size(41, 15)
        Me.lblLogin.TabIndex = 8
        Me.lblLogin.Tag = ""
        Me.lblLogin.Text = "Login:"
        Me.lblLogin.Visible = False
        '
        'lblBanco
        '
        Me.lblBanco.AutoSize = True
        Me.lblBanco.BackColor = System.Drawing.Color.Transparent
        Me.lblBanco.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.lblBanco.ForeColor = System.Drawing.Color.Silver
        Me.lblBanco.Location = New System.Drawing.Point(302, 80)
        Me.lblBanco.Name = "lblBanco"
        Me.lblBanco.Size = New System.Drawing.Size(97, 15)
        Me.lblBanco.TabIndex = 22
        Me.lblBanco.Tag = ""
        Me.lblBanco.Text = "Tipo de Acesso:"
        '
        'cmbBanco
        '
        Me.cmbBanco.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBanco.FormattingEnabled = True
        Me.cmbBanco.Items.AddRange(New Object() {"", "INTERNET", "JOGO"})
        Me.cmbBanco.Location = New System.Drawing.Point(417, 78)
        Me.cmbBanco.Name = "cmbBanco"
        Me.cmbBanco.Size = New System.Drawing.Size(113, 21)
        Me.cmbBanco.TabIndex = 23
        '
        'dgvJogo
        '
        Me.dgvJogo.AllowUserToAddRows = False
        Me.dgvJogo.AllowUserToDeleteRows = False
        Me.dgvJogo.AllowUserToResizeColumns = False
        Me.dgvJogo.AllowUserToResizeRows = False
        Me.dgvJogo.BackgroundColor = System.Drawing.Color.White
        Me.dgvJogo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvJogo.ColumnHeadersHeight = 20
        Me.dgvJogo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvJogo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewTextBoxColumn1, Me.Data, Me.DSC_DETALHE_JOGO})
        Me.dgvJogo.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(56, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvJogo.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvJogo.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvJogo.Location = New System.Drawing.Point(305, 105)
        Me.dgvJogo.MultiSelect = False
        Me.dgvJogo.Name = "dgvJogo"
        Me.dgvJogo.ReadOnly = True
        Me.dgvJogo.RowHeadersVisible = False
        Me.dgvJogo.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvJogo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvJogo.Size = New System.Drawing.Size(392, 136)
        Me.dgvJogo.TabIndex = 28
        Me.dgvJogo.Visible = False
        '
        'dataGridViewTextBoxColumn1
        '
        Me.dataGridViewTextBoxColumn1.DataPropertyName = "cod_jogo"
        Me.dataGridViewTextBoxColumn1.HeaderText = "PK"
        Me.dataGridViewTextBoxColumn1.Name = "dataGridViewTextBoxColumn1"
        Me.dataGridViewTextBoxColumn1.ReadOnly = True
        Me.dataGridViewTextBoxColumn1.Visible = False
        '
        'Data
        '
        Me.Data.DataPropertyName = "data"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Data.DefaultCellStyle = DataGridViewCellStyle2
        Me.Data.HeaderText = "Data"
        Me.Data.Name = "Data"
        Me.Data.ReadOnly = True
        Me.Data.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'DSC_DETALHE_JOGO
        '
        Me.DSC_DETALHE_JOGO.DataPropertyName = "detalhe"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DSC_DETALHE_JOGO.DefaultCellStyle = DataGridViewCellStyle3
        Me.DSC_DETALHE_JOGO.FillWeight = 200.0!
        Me.DSC_DETALHE_JOGO.HeaderText = "Detalhe"
        Me.DSC_DETALHE_JOGO.Name = "DSC_DETALHE_JOGO"
        Me.DSC_DETALHE_JOGO.ReadOnly = True
        Me.DSC_DETALHE_JOGO.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DSC_DETALHE_JOGO.Width = 290
        '
        'BtProximo
        '
        Me.BtProximo.BackColor = System.Drawing.Color.Transparent
        Me.BtProximo.BackgroundImage = My.Resources.Resources.login
        Me.BtProximo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtProximo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtProximo.FlatAppearance.BorderSize = 0
        Me.BtProximo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtProximo.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.BtProximo.ForeColor = System.Drawing.Color.White
        Me.BtProximo.Location = New System.Drawing.Point(305, 247)
        Me.BtProximo.Name = "BtProximo"
        Me.BtProximo.Size = New System.Drawing.Size(89, 32)
        Me.BtProximo.TabIndex = 29
        Me.BtProximo.Text = "Próximo"
        Me.BtProximo.UseVisualStyleBackColor = False
        Me.BtProximo.Visible = False
        '
        'timer1
        '
        Me.timer1.Interval = 1000
        '
        'lblInfo
        '
        Me.lblInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.White
        Me.lblInfo.Location = New System.Drawing.Point(3, 2)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(121, 21)
        Me.lblInfo.TabIndex = 30
        Me.lblInfo.Text = "Identificar Digital"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbPrint
        '
        Me.pbPrint.BackColor = System.Drawing.Color.Transparent
        Me.pbPrint.ImageLocation = ""
        Me.pbPrint.Location = New System.Drawing.Point(3, 24)
        Me.pbPrint.Name = "pbPrint"
        Me.pbPrint.Size = New System.Drawing.Size(124, 112)
        Me.pbPrint.TabIndex = 31
        Me.pbPrint.TabStop = False
        '
        'pnlDigital
        '
        Me.pnlDigital.BackColor = System.Drawing.Color.Transparent
        Me.pnlDigital.Controls.Add(Me.pbPrint)
        Me.pnlDigital.Controls.Add(Me.lblInfo)
        Me.pnlDigital.Location = New System.Drawing.Point(703, 105)
        Me.pnlDigital.Name = "pnlDigital"
        Me.pnlDigital.Size = New System.Drawing.Size(130, 136)
        Me.pnlDigital.TabIndex = 32
        Me.pnlDigital.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(664, 315)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 11)
        Me.Label3.TabIndex = 35
        Me.Label3.Tag = ""
        Me.Label3.Text = "Versão"
        '
        'lblProxy
        '
        Me.lblProxy.AutoSize = True
        Me.lblProxy.BackColor = System.Drawing.Color.Transparent
        Me.lblProxy.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProxy.ForeColor = System.Drawing.Color.White
        Me.lblProxy.Location = New System.Drawing.Point(732, 12)
        Me.lblProxy.Name = "lblProxy"
        Me.lblProxy.Size = New System.Drawing.Size(47, 15)
        Me.lblProxy.TabIndex = 37
        Me.lblProxy.Tag = ""
        Me.lblProxy.Text = "PROXY"
        '
        'frmAcesso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.Cartao_Greyhound
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(839, 342)
        Me.Controls.Add(Me.lblProxy)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.pnlDigital)
        Me.Controls.Add(Me.BtProximo)
        Me.Controls.Add(Me.cmbBanco)
        Me.Controls.Add(Me.lblBanco)
        Me.Controls.Add(Me.lblSAIR)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAcesso)
        Me.Controls.Add(Me.llEsqueciMinhaSenha)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.txtSenha)
        Me.Controls.Add(Me.txtLogin)
        Me.Controls.Add(Me.lblSenha)
        Me.Controls.Add(Me.lblLogin)
        Me.Controls.Add(Me.dgvJogo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAcesso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "E-Súmula Acesso"
        CType(Me.dgvJogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPrint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDigital.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents lblSAIR As System.Windows.Forms.Label
    Private WithEvents btnCancelar As System.Windows.Forms.Button
    Private WithEvents btnAcesso As System.Windows.Forms.Button
    Private WithEvents llEsqueciMinhaSenha As System.Windows.Forms.LinkLabel
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents txtSenha As System.Windows.Forms.TextBox
    Private WithEvents txtLogin As System.Windows.Forms.TextBox
    Private WithEvents lblSenha As System.Windows.Forms.Label
    Private WithEvents lblLogin As System.Windows.Forms.Label
    Private WithEvents lblBanco As System.Windows.Forms.Label
    Friend WithEvents cmbBanco As System.Windows.Forms.ComboBox
    Private WithEvents dgvJogo As System.Windows.Forms.DataGridView
    Private WithEvents BtProximo As System.Windows.Forms.Button
    Friend WithEvents dataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Data As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DSC_DETALHE_JOGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents pbPrint As System.Windows.Forms.PictureBox
    Friend WithEvents pnlDigital As System.Windows.Forms.Panel
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents lblProxy As System.Windows.Forms.Label

End Class
