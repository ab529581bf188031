<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.gbAlteracao = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbFederacao = New System.Windows.Forms.ComboBox()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.lblCodigo = New System.Windows.Forms.Label()
        Me.btnSalvar = New System.Windows.Forms.Button()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtRazaoSocial = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbListar = New System.Windows.Forms.GroupBox()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.lvRegistros = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnDeletar = New System.Windows.Forms.Button()
        Me.btnAlterar = New System.Windows.Forms.Button()
        Me.gbAlteracao.SuspendLayout()
        Me.gbListar.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbAlteracao
        '
        Me.gbAlteracao.Controls.Add(Me.Label3)
        Me.gbAlteracao.Controls.Add(Me.cmbFederacao)
        Me.gbAlteracao.Controls.Add(Me.btnCancelar)
        Me.gbAlteracao.Controls.Add(Me.lblCodigo)
        Me.gbAlteracao.Controls.Add(Me.btnSalvar)
        Me.gbAlteracao.Controls.Add(Me.txtNome)
        Me.gbAlteracao.Controls.Add(Me.Label2)
        Me.gbAlteracao.Controls.Add(Me.txtRazaoSocial)
        Me.gbAlteracao.Controls.Add(Me.Label1)
        Me.gbAlteracao.Location = New System.Drawing.Point(12, 12)
        Me.gbAlteracao.Name = "gbAlteracao"
        Me.gbAlteracao.Size = New System.Drawing.Size(833, 458)
        Me.gbAlteracao.TabIndex = 9
        Me.gbAlteracao.TabStop = False
        Me.gbAlteracao.Text = "Alterar Registro"
        Me.gbAlteracao.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 140)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Federação:"
        '
        'cmbFederacao
        '
        Me.cmbFederacao.FormattingEnabled = True
        Me.cmbFederacao.Location = New System.Drawing.Point(16, 163)
        Me.cmbFederacao.Name = "cmbFederacao"
        Me.cmbFederacao.Size = New System.Drawing.Size(374, 28)
        Me.cmbFederacao.TabIndex = 20
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(609, 403)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(106, 51)
        Me.btnCancelar.TabIndex = 19
        Me.btnCancelar.Text = "&Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'lblCodigo
        '
        Me.lblCodigo.AutoSize = True
        Me.lblCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 25.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodigo.Location = New System.Drawing.Point(687, 22)
        Me.lblCodigo.Name = "lblCodigo"
        Me.lblCodigo.Size = New System.Drawing.Size(109, 58)
        Me.lblCodigo.TabIndex = 18
        Me.lblCodigo.Text = "123"
        '
        'btnSalvar
        '
        Me.btnSalvar.Location = New System.Drawing.Point(721, 401)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(106, 51)
        Me.btnSalvar.TabIndex = 17
        Me.btnSalvar.Text = "&Salvar"
        Me.btnSalvar.UseVisualStyleBackColor = True
        '
        'txtNome
        '
        Me.txtNome.Location = New System.Drawing.Point(16, 101)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(374, 26)
        Me.txtNome.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 20)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Nome Fantasia:"
        '
        'txtRazaoSocial
        '
        Me.txtRazaoSocial.Location = New System.Drawing.Point(16, 47)
        Me.txtRazaoSocial.Name = "txtRazaoSocial"
        Me.txtRazaoSocial.Size = New System.Drawing.Size(374, 26)
        Me.txtRazaoSocial.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 20)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Razão Social:"
        '
        'gbListar
        '
        Me.gbListar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbListar.Controls.Add(Me.btnNovo)
        Me.gbListar.Controls.Add(Me.lvRegistros)
        Me.gbListar.Controls.Add(Me.btnDeletar)
        Me.gbListar.Controls.Add(Me.btnAlterar)
        Me.gbListar.Location = New System.Drawing.Point(12, 13)
        Me.gbListar.Name = "gbListar"
        Me.gbListar.Size = New System.Drawing.Size(833, 457)
        Me.gbListar.TabIndex = 11
        Me.gbListar.TabStop = False
        Me.gbListar.Text = "Listar Registros"
        '
        'btnNovo
        '
        Me.btnNovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNovo.Location = New System.Drawing.Point(721, 36)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(106, 51)
        Me.btnNovo.TabIndex = 21
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = True
        '
        'lvRegistros
        '
        Me.lvRegistros.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvRegistros.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader3, Me.ColumnHeader2})
        Me.lvRegistros.FullRowSelect = True
        Me.lvRegistros.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvRegistros.Location = New System.Drawing.Point(16, 36)
        Me.lvRegistros.MultiSelect = False
        Me.lvRegistros.Name = "lvRegistros"
        Me.lvRegistros.Size = New System.Drawing.Size(699, 415)
        Me.lvRegistros.TabIndex = 20
        Me.lvRegistros.UseCompatibleStateImageBehavior = False
        Me.lvRegistros.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Codigo"
        Me.ColumnHeader1.Width = 132
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Filiado"
        Me.ColumnHeader3.Width = 410
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Federação"
        Me.ColumnHeader2.Width = 120
        '
        'btnDeletar
        '
        Me.btnDeletar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeletar.Enabled = False
        Me.btnDeletar.Location = New System.Drawing.Point(721, 400)
        Me.btnDeletar.Name = "btnDeletar"
        Me.btnDeletar.Size = New System.Drawing.Size(106, 51)
        Me.btnDeletar.TabIndex = 19
        Me.btnDeletar.Text = "&Deletar"
        Me.btnDeletar.UseVisualStyleBackColor = True
        '
        'btnAlterar
        '
        Me.btnAlterar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAlterar.Enabled = False
        Me.btnAlterar.Location = New System.Drawing.Point(721, 343)
        Me.btnAlterar.Name = "btnAlterar"
        Me.btnAlterar.Size = New System.Drawing.Size(106, 51)
        Me.btnAlterar.TabIndex = 17
        Me.btnAlterar.Text = "&Alterar"
        Me.btnAlterar.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(857, 482)
        Me.Controls.Add(Me.gbListar)
        Me.Controls.Add(Me.gbAlteracao)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "Teste SQL LITE"
        Me.gbAlteracao.ResumeLayout(False)
        Me.gbAlteracao.PerformLayout()
        Me.gbListar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbAlteracao As System.Windows.Forms.GroupBox
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtRazaoSocial As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSalvar As System.Windows.Forms.Button
    Friend WithEvents lblCodigo As System.Windows.Forms.Label
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents gbListar As System.Windows.Forms.GroupBox
    Friend WithEvents btnNovo As System.Windows.Forms.Button
    Friend WithEvents lvRegistros As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnDeletar As System.Windows.Forms.Button
    Friend WithEvents btnAlterar As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbFederacao As System.Windows.Forms.ComboBox

End Class
