<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBordero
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
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.lblQtd = New System.Windows.Forms.Label()
        Me.lblVlr = New System.Windows.Forms.Label()
        Me.lblCadeira = New System.Windows.Forms.Label()
        Me.txtQtdCadeira = New System.Windows.Forms.TextBox()
        Me.txtVlrCadeira = New System.Windows.Forms.TextBox()
        Me.lblCadeiraMeia = New System.Windows.Forms.Label()
        Me.txtQtdCadeiraMeia = New System.Windows.Forms.TextBox()
        Me.txtVlrCadeiraMeia = New System.Windows.Forms.TextBox()
        Me.lblArquibancada = New System.Windows.Forms.Label()
        Me.txtQtdArquibancada = New System.Windows.Forms.TextBox()
        Me.txtVlrArquibancada = New System.Windows.Forms.TextBox()
        Me.lblArquibancadaMeia = New System.Windows.Forms.Label()
        Me.txtQtdArquibancadaMeia = New System.Windows.Forms.TextBox()
        Me.txtVlrArquibancadaMeia = New System.Windows.Forms.TextBox()
        Me.lblVendaAntecipada = New System.Windows.Forms.Label()
        Me.txtQtdVendaAntecipada = New System.Windows.Forms.TextBox()
        Me.txtVlrVendaAntecipada = New System.Windows.Forms.TextBox()
        Me.lblSocios = New System.Windows.Forms.Label()
        Me.txtQtdSocios = New System.Windows.Forms.TextBox()
        Me.txtVlrSocios = New System.Windows.Forms.TextBox()
        Me.lblOutros = New System.Windows.Forms.Label()
        Me.txtQtdOutros = New System.Windows.Forms.TextBox()
        Me.txtVlrOutros = New System.Windows.Forms.TextBox()
        Me.lblVlrTotalBruto = New System.Windows.Forms.Label()
        Me.txtVlrTotalBruto = New System.Windows.Forms.TextBox()
        Me.lblConvidados = New System.Windows.Forms.Label()
        Me.txtQtdConvidados = New System.Windows.Forms.TextBox()
        Me.lblCredenciados = New System.Windows.Forms.Label()
        Me.txtQtdCredenciados = New System.Windows.Forms.TextBox()
        Me.lblImprensa = New System.Windows.Forms.Label()
        Me.txtQtdImprensa = New System.Windows.Forms.TextBox()
        Me.btnSalvar = New System.Windows.Forms.Button()
        Me.btnValidar = New System.Windows.Forms.Button()
        Me.btnVisualizar = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitulo
        '
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitulo.Location = New System.Drawing.Point(12, 10)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(300, 16)
        Me.lblTitulo.Text = "Borderô do jogo"
        '
        'lblQtd
        '
        Me.lblQtd.ForeColor = System.Drawing.Color.White
        Me.lblQtd.Location = New System.Drawing.Point(160, 40)
        Me.lblQtd.Name = "lblQtd"
        Me.lblQtd.Size = New System.Drawing.Size(80, 16)
        Me.lblQtd.Text = "Quantidade"
        '
        'lblVlr
        '
        Me.lblVlr.ForeColor = System.Drawing.Color.White
        Me.lblVlr.Location = New System.Drawing.Point(250, 40)
        Me.lblVlr.Name = "lblVlr"
        Me.lblVlr.Size = New System.Drawing.Size(80, 16)
        Me.lblVlr.Text = "Valor (R$)"
        '
        'lblCadeira
        '
        Me.lblCadeira.ForeColor = System.Drawing.Color.White
        Me.lblCadeira.Location = New System.Drawing.Point(12, 65)
        Me.lblCadeira.Name = "lblCadeira"
        Me.lblCadeira.Size = New System.Drawing.Size(140, 16)
        Me.lblCadeira.Text = "Cadeira:"
        '
        'txtQtdCadeira
        '
        Me.txtQtdCadeira.Location = New System.Drawing.Point(160, 62)
        Me.txtQtdCadeira.Name = "txtQtdCadeira"
        Me.txtQtdCadeira.Size = New System.Drawing.Size(80, 20)
        Me.txtQtdCadeira.TabIndex = 1
        Me.txtQtdCadeira.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVlrCadeira
        '
        Me.txtVlrCadeira.Location = New System.Drawing.Point(250, 62)
        Me.txtVlrCadeira.Name = "txtVlrCadeira"
        Me.txtVlrCadeira.Size = New System.Drawing.Size(80, 20)
        Me.txtVlrCadeira.TabIndex = 2
        Me.txtVlrCadeira.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCadeiraMeia
        '
        Me.lblCadeiraMeia.ForeColor = System.Drawing.Color.White
        Me.lblCadeiraMeia.Location = New System.Drawing.Point(12, 91)
        Me.lblCadeiraMeia.Name = "lblCadeiraMeia"
        Me.lblCadeiraMeia.Size = New System.Drawing.Size(140, 16)
        Me.lblCadeiraMeia.Text = "Cadeira (meia):"
        '
        'txtQtdCadeiraMeia
        '
        Me.txtQtdCadeiraMeia.Location = New System.Drawing.Point(160, 88)
        Me.txtQtdCadeiraMeia.Name = "txtQtdCadeiraMeia"
        Me.txtQtdCadeiraMeia.Size = New System.Drawing.Size(80, 20)
        Me.txtQtdCadeiraMeia.TabIndex = 3
        Me.txtQtdCadeiraMeia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVlrCadeiraMeia
        '
        Me.txtVlrCadeiraMeia.Location = New System.Drawing.Point(250, 88)
        Me.txtVlrCadeiraMeia.Name = "txtVlrCadeiraMeia"
        Me.txtVlrCadeiraMeia.Size = New System.Drawing.Size(80, 20)
        Me.txtVlrCadeiraMeia.TabIndex = 4
        Me.txtVlrCadeiraMeia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblArquibancada
        '
        Me.lblArquibancada.ForeColor = System.Drawing.Color.White
        Me.lblArquibancada.Location = New System.Drawing.Point(12, 117)
        Me.lblArquibancada.Name = "lblArquibancada"
        Me.lblArquibancada.Size = New System.Drawing.Size(140, 16)
        Me.lblArquibancada.Text = "Arquibancada:"
        '
        'txtQtdArquibancada
        '
        Me.txtQtdArquibancada.Location = New System.Drawing.Point(160, 114)
        Me.txtQtdArquibancada.Name = "txtQtdArquibancada"
        Me.txtQtdArquibancada.Size = New System.Drawing.Size(80, 20)
        Me.txtQtdArquibancada.TabIndex = 5
        Me.txtQtdArquibancada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVlrArquibancada
        '
        Me.txtVlrArquibancada.Location = New System.Drawing.Point(250, 114)
        Me.txtVlrArquibancada.Name = "txtVlrArquibancada"
        Me.txtVlrArquibancada.Size = New System.Drawing.Size(80, 20)
        Me.txtVlrArquibancada.TabIndex = 6
        Me.txtVlrArquibancada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblArquibancadaMeia
        '
        Me.lblArquibancadaMeia.ForeColor = System.Drawing.Color.White
        Me.lblArquibancadaMeia.Location = New System.Drawing.Point(12, 143)
        Me.lblArquibancadaMeia.Name = "lblArquibancadaMeia"
        Me.lblArquibancadaMeia.Size = New System.Drawing.Size(140, 16)
        Me.lblArquibancadaMeia.Text = "Arquibancada (meia):"
        '
        'txtQtdArquibancadaMeia
        '
        Me.txtQtdArquibancadaMeia.Location = New System.Drawing.Point(160, 140)
        Me.txtQtdArquibancadaMeia.Name = "txtQtdArquibancadaMeia"
        Me.txtQtdArquibancadaMeia.Size = New System.Drawing.Size(80, 20)
        Me.txtQtdArquibancadaMeia.TabIndex = 7
        Me.txtQtdArquibancadaMeia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVlrArquibancadaMeia
        '
        Me.txtVlrArquibancadaMeia.Location = New System.Drawing.Point(250, 140)
        Me.txtVlrArquibancadaMeia.Name = "txtVlrArquibancadaMeia"
        Me.txtVlrArquibancadaMeia.Size = New System.Drawing.Size(80, 20)
        Me.txtVlrArquibancadaMeia.TabIndex = 8
        Me.txtVlrArquibancadaMeia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblVendaAntecipada
        '
        Me.lblVendaAntecipada.ForeColor = System.Drawing.Color.White
        Me.lblVendaAntecipada.Location = New System.Drawing.Point(12, 169)
        Me.lblVendaAntecipada.Name = "lblVendaAntecipada"
        Me.lblVendaAntecipada.Size = New System.Drawing.Size(140, 16)
        Me.lblVendaAntecipada.Text = "Venda antecipada:"
        '
        'txtQtdVendaAntecipada
        '
        Me.txtQtdVendaAntecipada.Location = New System.Drawing.Point(160, 166)
        Me.txtQtdVendaAntecipada.Name = "txtQtdVendaAntecipada"
        Me.txtQtdVendaAntecipada.Size = New System.Drawing.Size(80, 20)
        Me.txtQtdVendaAntecipada.TabIndex = 9
        Me.txtQtdVendaAntecipada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVlrVendaAntecipada
        '
        Me.txtVlrVendaAntecipada.Location = New System.Drawing.Point(250, 166)
        Me.txtVlrVendaAntecipada.Name = "txtVlrVendaAntecipada"
        Me.txtVlrVendaAntecipada.Size = New System.Drawing.Size(80, 20)
        Me.txtVlrVendaAntecipada.TabIndex = 10
        Me.txtVlrVendaAntecipada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSocios
        '
        Me.lblSocios.ForeColor = System.Drawing.Color.White
        Me.lblSocios.Location = New System.Drawing.Point(12, 195)
        Me.lblSocios.Name = "lblSocios"
        Me.lblSocios.Size = New System.Drawing.Size(140, 16)
        Me.lblSocios.Text = "Sócios:"
        '
        'txtQtdSocios
        '
        Me.txtQtdSocios.Location = New System.Drawing.Point(160, 192)
        Me.txtQtdSocios.Name = "txtQtdSocios"
        Me.txtQtdSocios.Size = New System.Drawing.Size(80, 20)
        Me.txtQtdSocios.TabIndex = 11
        Me.txtQtdSocios.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVlrSocios
        '
        Me.txtVlrSocios.Location = New System.Drawing.Point(250, 192)
        Me.txtVlrSocios.Name = "txtVlrSocios"
        Me.txtVlrSocios.Size = New System.Drawing.Size(80, 20)
        Me.txtVlrSocios.TabIndex = 12
        Me.txtVlrSocios.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOutros
        '
        Me.lblOutros.ForeColor = System.Drawing.Color.White
        Me.lblOutros.Location = New System.Drawing.Point(12, 221)
        Me.lblOutros.Name = "lblOutros"
        Me.lblOutros.Size = New System.Drawing.Size(140, 16)
        Me.lblOutros.Text = "Outros:"
        '
        'txtQtdOutros
        '
        Me.txtQtdOutros.Location = New System.Drawing.Point(160, 218)
        Me.txtQtdOutros.Name = "txtQtdOutros"
        Me.txtQtdOutros.Size = New System.Drawing.Size(80, 20)
        Me.txtQtdOutros.TabIndex = 13
        Me.txtQtdOutros.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVlrOutros
        '
        Me.txtVlrOutros.Location = New System.Drawing.Point(250, 218)
        Me.txtVlrOutros.Name = "txtVlrOutros"
        Me.txtVlrOutros.Size = New System.Drawing.Size(80, 20)
        Me.txtVlrOutros.TabIndex = 14
        Me.txtVlrOutros.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblVlrTotalBruto
        '
        Me.lblVlrTotalBruto.ForeColor = System.Drawing.Color.White
        Me.lblVlrTotalBruto.Location = New System.Drawing.Point(12, 247)
        Me.lblVlrTotalBruto.Name = "lblVlrTotalBruto"
        Me.lblVlrTotalBruto.Size = New System.Drawing.Size(140, 16)
        Me.lblVlrTotalBruto.Text = "Total bruto (R$):"
        '
        'txtVlrTotalBruto
        '
        Me.txtVlrTotalBruto.Location = New System.Drawing.Point(250, 244)
        Me.txtVlrTotalBruto.Name = "txtVlrTotalBruto"
        Me.txtVlrTotalBruto.ReadOnly = True
        Me.txtVlrTotalBruto.Size = New System.Drawing.Size(80, 20)
        Me.txtVlrTotalBruto.TabIndex = 15
        Me.txtVlrTotalBruto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConvidados
        '
        Me.lblConvidados.ForeColor = System.Drawing.Color.White
        Me.lblConvidados.Location = New System.Drawing.Point(12, 283)
        Me.lblConvidados.Name = "lblConvidados"
        Me.lblConvidados.Size = New System.Drawing.Size(140, 16)
        Me.lblConvidados.Text = "Convidados:"
        '
        'txtQtdConvidados
        '
        Me.txtQtdConvidados.Location = New System.Drawing.Point(160, 280)
        Me.txtQtdConvidados.Name = "txtQtdConvidados"
        Me.txtQtdConvidados.Size = New System.Drawing.Size(80, 20)
        Me.txtQtdConvidados.TabIndex = 16
        Me.txtQtdConvidados.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCredenciados
        '
        Me.lblCredenciados.ForeColor = System.Drawing.Color.White
        Me.lblCredenciados.Location = New System.Drawing.Point(12, 309)
        Me.lblCredenciados.Name = "lblCredenciados"
        Me.lblCredenciados.Size = New System.Drawing.Size(140, 16)
        Me.lblCredenciados.Text = "Credenciados:"
        '
        'txtQtdCredenciados
        '
        Me.txtQtdCredenciados.Location = New System.Drawing.Point(160, 306)
        Me.txtQtdCredenciados.Name = "txtQtdCredenciados"
        Me.txtQtdCredenciados.Size = New System.Drawing.Size(80, 20)
        Me.txtQtdCredenciados.TabIndex = 17
        Me.txtQtdCredenciados.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblImprensa
        '
        Me.lblImprensa.ForeColor = System.Drawing.Color.White
        Me.lblImprensa.Location = New System.Drawing.Point(12, 335)
        Me.lblImprensa.Name = "lblImprensa"
        Me.lblImprensa.Size = New System.Drawing.Size(140, 16)
        Me.lblImprensa.Text = "Imprensa:"
        '
        'txtQtdImprensa
        '
        Me.txtQtdImprensa.Location = New System.Drawing.Point(160, 332)
        Me.txtQtdImprensa.Name = "txtQtdImprensa"
        Me.txtQtdImprensa.Size = New System.Drawing.Size(80, 20)
        Me.txtQtdImprensa.TabIndex = 18
        Me.txtQtdImprensa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSalvar
        '
        Me.btnSalvar.BackColor = System.Drawing.Color.White
        Me.btnSalvar.Location = New System.Drawing.Point(12, 368)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(100, 25)
        Me.btnSalvar.TabIndex = 19
        Me.btnSalvar.Text = "Salvar"
        Me.btnSalvar.UseVisualStyleBackColor = False
        '
        'btnValidar
        '
        Me.btnValidar.BackColor = System.Drawing.Color.White
        Me.btnValidar.Location = New System.Drawing.Point(120, 368)
        Me.btnValidar.Name = "btnValidar"
        Me.btnValidar.Size = New System.Drawing.Size(100, 25)
        Me.btnValidar.TabIndex = 20
        Me.btnValidar.Text = "Assinaturas"
        Me.btnValidar.UseVisualStyleBackColor = False
        '
        'btnVisualizar
        '
        Me.btnVisualizar.BackColor = System.Drawing.Color.White
        Me.btnVisualizar.Location = New System.Drawing.Point(228, 368)
        Me.btnVisualizar.Name = "btnVisualizar"
        Me.btnVisualizar.Size = New System.Drawing.Size(100, 25)
        Me.btnVisualizar.TabIndex = 21
        Me.btnVisualizar.Text = "Visualizar"
        Me.btnVisualizar.UseVisualStyleBackColor = False
        '
        'btnSair
        '
        Me.btnSair.BackColor = System.Drawing.Color.White
        Me.btnSair.Location = New System.Drawing.Point(336, 368)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(100, 25)
        Me.btnSair.TabIndex = 22
        Me.btnSair.Text = "Sair"
        Me.btnSair.UseVisualStyleBackColor = False
        '
        'FrmBordero
        '
        Me.AcceptButton = Me.btnSalvar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.CancelButton = Me.btnSair
        Me.ClientSize = New System.Drawing.Size(448, 405)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnVisualizar)
        Me.Controls.Add(Me.btnValidar)
        Me.Controls.Add(Me.btnSalvar)
        Me.Controls.Add(Me.txtQtdImprensa)
        Me.Controls.Add(Me.lblImprensa)
        Me.Controls.Add(Me.txtQtdCredenciados)
        Me.Controls.Add(Me.lblCredenciados)
        Me.Controls.Add(Me.txtQtdConvidados)
        Me.Controls.Add(Me.lblConvidados)
        Me.Controls.Add(Me.txtVlrTotalBruto)
        Me.Controls.Add(Me.lblVlrTotalBruto)
        Me.Controls.Add(Me.txtVlrOutros)
        Me.Controls.Add(Me.txtQtdOutros)
        Me.Controls.Add(Me.lblOutros)
        Me.Controls.Add(Me.txtVlrSocios)
        Me.Controls.Add(Me.txtQtdSocios)
        Me.Controls.Add(Me.lblSocios)
        Me.Controls.Add(Me.txtVlrVendaAntecipada)
        Me.Controls.Add(Me.txtQtdVendaAntecipada)
        Me.Controls.Add(Me.lblVendaAntecipada)
        Me.Controls.Add(Me.txtVlrArquibancadaMeia)
        Me.Controls.Add(Me.txtQtdArquibancadaMeia)
        Me.Controls.Add(Me.lblArquibancadaMeia)
        Me.Controls.Add(Me.txtVlrArquibancada)
        Me.Controls.Add(Me.txtQtdArquibancada)
        Me.Controls.Add(Me.lblArquibancada)
        Me.Controls.Add(Me.txtVlrCadeiraMeia)
        Me.Controls.Add(Me.txtQtdCadeiraMeia)
        Me.Controls.Add(Me.lblCadeiraMeia)
        Me.Controls.Add(Me.txtVlrCadeira)
        Me.Controls.Add(Me.txtQtdCadeira)
        Me.Controls.Add(Me.lblCadeira)
        Me.Controls.Add(Me.lblVlr)
        Me.Controls.Add(Me.lblQtd)
        Me.Controls.Add(Me.lblTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmBordero"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Borderô"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents lblTitulo As System.Windows.Forms.Label
    Private WithEvents lblQtd As System.Windows.Forms.Label
    Private WithEvents lblVlr As System.Windows.Forms.Label
    Private WithEvents lblCadeira As System.Windows.Forms.Label
    Friend WithEvents txtQtdCadeira As System.Windows.Forms.TextBox
    Friend WithEvents txtVlrCadeira As System.Windows.Forms.TextBox
    Private WithEvents lblCadeiraMeia As System.Windows.Forms.Label
    Friend WithEvents txtQtdCadeiraMeia As System.Windows.Forms.TextBox
    Friend WithEvents txtVlrCadeiraMeia As System.Windows.Forms.TextBox
    Private WithEvents lblArquibancada As System.Windows.Forms.Label
    Friend WithEvents txtQtdArquibancada As System.Windows.Forms.TextBox
    Friend WithEvents txtVlrArquibancada As System.Windows.Forms.TextBox
    Private WithEvents lblArquibancadaMeia As System.Windows.Forms.Label
    Friend WithEvents txtQtdArquibancadaMeia As System.Windows.Forms.TextBox
    Friend WithEvents txtVlrArquibancadaMeia As System.Windows.Forms.TextBox
    Private WithEvents lblVendaAntecipada As System.Windows.Forms.Label
    Friend WithEvents txtQtdVendaAntecipada As System.Windows.Forms.TextBox
    Friend WithEvents txtVlrVendaAntecipada As System.Windows.Forms.TextBox
    Private WithEvents lblSocios As System.Windows.Forms.Label
    Friend WithEvents txtQtdSocios As System.Windows.Forms.TextBox
    Friend WithEvents txtVlrSocios As System.Windows.Forms.TextBox
    Private WithEvents lblOutros As System.Windows.Forms.Label
    Friend WithEvents txtQtdOutros As System.Windows.Forms.TextBox
    Friend WithEvents txtVlrOutros As System.Windows.Forms.TextBox
    Private WithEvents lblVlrTotalBruto As System.Windows.Forms.Label
    Friend WithEvents txtVlrTotalBruto As System.Windows.Forms.TextBox
    Private WithEvents lblConvidados As System.Windows.Forms.Label
    Friend WithEvents txtQtdConvidados As System.Windows.Forms.TextBox
    Private WithEvents lblCredenciados As System.Windows.Forms.Label
    Friend WithEvents txtQtdCredenciados As System.Windows.Forms.TextBox
    Private WithEvents lblImprensa As System.Windows.Forms.Label
    Friend WithEvents txtQtdImprensa As System.Windows.Forms.TextBox
    Friend WithEvents btnSalvar As System.Windows.Forms.Button
    Friend WithEvents btnValidar As System.Windows.Forms.Button
    Friend WithEvents btnVisualizar As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class
