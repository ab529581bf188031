<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlteracaoCapitao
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAlteracaoCapitao))
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.label2 = New System.Windows.Forms.Label()
        Me.lblCapitaoAtual = New System.Windows.Forms.Label()
        Me.lblLabelCapitaoAtual = New System.Windows.Forms.Label()
        Me.lblEquipe = New System.Windows.Forms.Label()
        Me.btnCancelar = New CalroLix.btnPadrao(Me.components)
        Me.btnSalvar = New CalroLix.btnPadrao(Me.components)
        Me.label1 = New System.Windows.Forms.Label()
        Me.shapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.lineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.rectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.lbCap = New System.Windows.Forms.ListBox()
        Me.panel1.SuspendLayout()
        Me.SuspendLayout()
        'panel1
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel1.Controls.Add(Me.lbCap)
        Me.panel1.Controls.Add(Me.label2)
        Me.panel1.Controls.Add(Me.lblCapitaoAtual)
        Me.panel1.Controls.Add(Me.lblLabelCapitaoAtual)
        Me.panel1.Controls.Add(Me.lblEquipe)
        Me.panel1.Controls.Add(Me.btnCancelar)
        Me.panel1.Controls.Add(Me.btnSalvar)
        Me.panel1.Controls.Add(Me.label1)
        Me.panel1.Controls.Add(Me.shapeContainer1)
        Me.panel1.Location = New System.Drawing.Point(4, 4)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(520, 357)
        Me.panel1.TabIndex = 8
        'label2
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.White
        Me.label2.Location = New System.Drawing.Point(8, 91)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(169, 14)
        Me.label2.TabIndex = 22
        Me.label2.Text = "Selecione o novo capitão:"
        'lblCapitaoAtual
        Me.lblCapitaoAtual.AutoSize = True
        Me.lblCapitaoAtual.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCapitaoAtual.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCapitaoAtual.Location = New System.Drawing.Point(128, 54)
        Me.lblCapitaoAtual.Name = "lblCapitaoAtual"
        Me.lblCapitaoAtual.Size = New System.Drawing.Size(125, 17)
        Me.lblCapitaoAtual.TabIndex = 20
        Me.lblCapitaoAtual.Text = "lblCapitaoAtual"
        'lblLabelCapitaoAtual
        Me.lblLabelCapitaoAtual.AutoSize = True
        Me.lblLabelCapitaoAtual.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabelCapitaoAtual.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblLabelCapitaoAtual.Location = New System.Drawing.Point(10, 54)
        Me.lblLabelCapitaoAtual.Name = "lblLabelCapitaoAtual"
        Me.lblLabelCapitaoAtual.Size = New System.Drawing.Size(118, 17)
        Me.lblLabelCapitaoAtual.TabIndex = 19
        Me.lblLabelCapitaoAtual.Text = "Capitão Atual:"
        'lblEquipe
        Me.lblEquipe.AutoSize = True
        Me.lblEquipe.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblEquipe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.lblEquipe.Location = New System.Drawing.Point(301, 14)
        Me.lblEquipe.Name = "lblEquipe"
        Me.lblEquipe.Size = New System.Drawing.Size(86, 18)
        Me.lblEquipe.TabIndex = 18
        Me.lblEquipe.Text = "lblEquipe"
        'btnCancelar
        Me.btnCancelar.BackgroundImage = CType(resources.GetObject("btnCancelar.BackgroundImage"), System.Drawing.Image)
        Me.btnCancelar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.FlatAppearance.BorderSize = 0
        Me.btnCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelar.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.ForeColor = System.Drawing.Color.White
        Me.btnCancelar.Location = New System.Drawing.Point(5, 320)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(107, 28)
        Me.btnCancelar.TabIndex = 17
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        'btnSalvar
        Me.btnSalvar.BackgroundImage = CType(resources.GetObject("btnSalvar.BackgroundImage"), System.Drawing.Image)
        Me.btnSalvar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSalvar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnSalvar.FlatAppearance.BorderSize = 0
        Me.btnSalvar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalvar.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalvar.ForeColor = System.Drawing.Color.White
        Me.btnSalvar.Location = New System.Drawing.Point(406, 320)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(107, 28)
        Me.btnSalvar.TabIndex = 16
        Me.btnSalvar.Text = "Salvar"
        Me.btnSalvar.UseVisualStyleBackColor = True
        'label1
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.label1.Location = New System.Drawing.Point(96, 14)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(209, 18)
        Me.label1.TabIndex = 7
        Me.label1.Text = "Alteração de Capitão - "
        'shapeContainer1
        Me.shapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.shapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.shapeContainer1.Name = "shapeContainer1"
        Me.shapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.lineShape1, Me.rectangleShape1})
        Me.shapeContainer1.Size = New System.Drawing.Size(520, 357)
        Me.shapeContainer1.TabIndex = 6
        Me.shapeContainer1.TabStop = False
        'lineShape1
        Me.lineShape1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.lineShape1.BorderWidth = 2
        Me.lineShape1.Name = "lineShape1"
        Me.lineShape1.X1 = -2
        Me.lineShape1.X2 = 522
        Me.lineShape1.Y1 = 47
        Me.lineShape1.Y2 = 47
        'rectangleShape1
        Me.rectangleShape1.BackgroundImage = Global.CalroLix.My.Resources.Resources.FundoBranco
        Me.rectangleShape1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.rectangleShape1.CornerRadius = 10
        Me.rectangleShape1.Enabled = False
        Me.rectangleShape1.Location = New System.Drawing.Point(5, 109)
        Me.rectangleShape1.Name = "rectangleShape1"
        Me.rectangleShape1.Size = New System.Drawing.Size(509, 204)
        'lbCap
        Me.lbCap.FormattingEnabled = True
        Me.lbCap.Location = New System.Drawing.Point(13, 119)
        Me.lbCap.Name = "lbCap"
        Me.lbCap.Size = New System.Drawing.Size(487, 173)
        Me.lbCap.TabIndex = 23
        'frmAlteracaoCapitao
        Me.AcceptButton = Me.btnSalvar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(529, 367)
        Me.ControlBox = False
        Me.Controls.Add(Me.panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAlteracaoCapitao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alteração de Capitão"
        Me.panel1.ResumeLayout(False)
        Me.panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents lblCapitaoAtual As System.Windows.Forms.Label
    Private WithEvents lblLabelCapitaoAtual As System.Windows.Forms.Label
    Private WithEvents lblEquipe As System.Windows.Forms.Label
    Private WithEvents btnCancelar As CalroLix.btnPadrao
    Private WithEvents btnSalvar As CalroLix.btnPadrao
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents shapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents lineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents rectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents lbCap As System.Windows.Forms.ListBox
End Class
