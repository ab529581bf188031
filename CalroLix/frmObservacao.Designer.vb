<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmObservacao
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmObservacao))
        Me.panel2 = New System.Windows.Forms.Panel()
        Me.txtObservacao = New System.Windows.Forms.TextBox()
        Me.btnCancelar = New CalroLix.btnPadrao(Me.components)
        Me.btnInserir = New CalroLix.btnPadrao(Me.components)
        Me.label2 = New System.Windows.Forms.Label()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.lblCaracteres = New System.Windows.Forms.Label()
        Me.panel3 = New System.Windows.Forms.Panel()
        Me.chkRelArbitro = New System.Windows.Forms.CheckBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.shapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.lineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.panel2.SuspendLayout()
        Me.panel1.SuspendLayout()
        Me.panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'panel2
        '
        Me.panel2.BackgroundImage = Global.CalroLix.My.Resources.Resources.fundo_branco_observacao
        Me.panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panel2.Controls.Add(Me.txtObservacao)
        Me.panel2.Location = New System.Drawing.Point(3, 84)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(514, 120)
        Me.panel2.TabIndex = 18
        '
        'txtObservacao
        '
        Me.txtObservacao.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtObservacao.Location = New System.Drawing.Point(7, 7)
        Me.txtObservacao.MaxLength = 999999
        Me.txtObservacao.Multiline = True
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Size = New System.Drawing.Size(500, 108)
        Me.txtObservacao.TabIndex = 0
        '
        'btnCancelar
        '
        Me.btnCancelar.BackgroundImage = CType(resources.GetObject("btnCancelar.BackgroundImage"), System.Drawing.Image)
        Me.btnCancelar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.FlatAppearance.BorderSize = 0
        Me.btnCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelar.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.ForeColor = System.Drawing.Color.White
        Me.btnCancelar.Location = New System.Drawing.Point(3, 271)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(107, 28)
        Me.btnCancelar.TabIndex = 17
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnInserir
        '
        Me.btnInserir.BackgroundImage = CType(resources.GetObject("btnInserir.BackgroundImage"), System.Drawing.Image)
        Me.btnInserir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInserir.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnInserir.FlatAppearance.BorderSize = 0
        Me.btnInserir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInserir.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInserir.ForeColor = System.Drawing.Color.White
        Me.btnInserir.Location = New System.Drawing.Point(410, 271)
        Me.btnInserir.Name = "btnInserir"
        Me.btnInserir.Size = New System.Drawing.Size(107, 28)
        Me.btnInserir.TabIndex = 16
        Me.btnInserir.Text = "Salvar"
        Me.btnInserir.UseVisualStyleBackColor = True
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.label2.Location = New System.Drawing.Point(7, 60)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(409, 14)
        Me.label2.TabIndex = 8
        Me.label2.Text = "Digite no campo a seguir as observações adicionais deste jogo:"
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel1.Controls.Add(Me.lblCaracteres)
        Me.panel1.Controls.Add(Me.panel3)
        Me.panel1.Controls.Add(Me.panel2)
        Me.panel1.Controls.Add(Me.btnCancelar)
        Me.panel1.Controls.Add(Me.btnInserir)
        Me.panel1.Controls.Add(Me.label2)
        Me.panel1.Controls.Add(Me.label1)
        Me.panel1.Controls.Add(Me.shapeContainer1)
        Me.panel1.Location = New System.Drawing.Point(5, 6)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(521, 312)
        Me.panel1.TabIndex = 7
        '
        'lblCaracteres
        '
        Me.lblCaracteres.ForeColor = System.Drawing.Color.White
        Me.lblCaracteres.Location = New System.Drawing.Point(478, 61)
        Me.lblCaracteres.Name = "lblCaracteres"
        Me.lblCaracteres.Size = New System.Drawing.Size(39, 23)
        Me.lblCaracteres.TabIndex = 20
        Me.lblCaracteres.Text = "0"
        Me.lblCaracteres.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'panel3
        '
        Me.panel3.BackgroundImage = Global.CalroLix.My.Resources.Resources.fundo_cinza_inferior_observacao
        Me.panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panel3.Controls.Add(Me.chkRelArbitro)
        Me.panel3.Location = New System.Drawing.Point(3, 214)
        Me.panel3.Name = "panel3"
        Me.panel3.Size = New System.Drawing.Size(514, 44)
        Me.panel3.TabIndex = 19
        '
        'chkRelArbitro
        '
        Me.chkRelArbitro.AutoSize = True
        Me.chkRelArbitro.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.chkRelArbitro.ForeColor = System.Drawing.Color.White
        Me.chkRelArbitro.Location = New System.Drawing.Point(21, 10)
        Me.chkRelArbitro.Name = "chkRelArbitro"
        Me.chkRelArbitro.Size = New System.Drawing.Size(245, 17)
        Me.chkRelArbitro.TabIndex = 0
        Me.chkRelArbitro.Text = "O árbitro enviará um relatório físico deste jogo."
        Me.chkRelArbitro.UseVisualStyleBackColor = False
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.label1.Location = New System.Drawing.Point(176, 13)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(193, 18)
        Me.label1.TabIndex = 7
        Me.label1.Text = "Observações do jogo"
        '
        'shapeContainer1
        '
        Me.shapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.shapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.shapeContainer1.Name = "shapeContainer1"
        Me.shapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.lineShape2, Me.lineShape1})
        Me.shapeContainer1.Size = New System.Drawing.Size(521, 312)
        Me.shapeContainer1.TabIndex = 6
        Me.shapeContainer1.TabStop = False
        '
        'lineShape2
        '
        Me.lineShape2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.lineShape2.BorderWidth = 2
        Me.lineShape2.Name = "lineShape2"
        Me.lineShape2.X1 = -2
        Me.lineShape2.X2 = 522
        Me.lineShape2.Y1 = 209
        Me.lineShape2.Y2 = 209
        '
        'lineShape1
        '
        Me.lineShape1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.lineShape1.BorderWidth = 2
        Me.lineShape1.Name = "lineShape1"
        Me.lineShape1.X1 = -2
        Me.lineShape1.X2 = 522
        Me.lineShape1.Y1 = 47
        Me.lineShape1.Y2 = 47
        '
        'frmObservacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(530, 324)
        Me.ControlBox = False
        Me.Controls.Add(Me.panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmObservacao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Observação do árbitro"
        Me.panel2.ResumeLayout(False)
        Me.panel2.PerformLayout()
        Me.panel1.ResumeLayout(False)
        Me.panel1.PerformLayout()
        Me.panel3.ResumeLayout(False)
        Me.panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents panel2 As System.Windows.Forms.Panel
    Private WithEvents btnCancelar As btnPadrao
    Private WithEvents btnInserir As btnPadrao
    Private WithEvents txtObservacao As System.Windows.Forms.TextBox
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents lblCaracteres As System.Windows.Forms.Label
    Private WithEvents panel3 As System.Windows.Forms.Panel
    Private WithEvents chkRelArbitro As System.Windows.Forms.CheckBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents shapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents lineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents lineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
End Class
