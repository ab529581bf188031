<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdicionaAtleta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdicionaAtleta))
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.lblData = New System.Windows.Forms.Label()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.lblNome = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.lblEquipe = New System.Windows.Forms.Label()
        Me.btnCancelar = New CalroLix.btnPadrao(Me.components)
        Me.btnSalvar = New CalroLix.btnPadrao(Me.components)
        Me.shapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.lineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.rectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.txtData = New System.Windows.Forms.MaskedTextBox()
        Me.panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel1.Controls.Add(Me.txtData)
        Me.panel1.Controls.Add(Me.lblData)
        Me.panel1.Controls.Add(Me.txtNome)
        Me.panel1.Controls.Add(Me.lblNome)
        Me.panel1.Controls.Add(Me.label2)
        Me.panel1.Controls.Add(Me.lblEquipe)
        Me.panel1.Controls.Add(Me.btnCancelar)
        Me.panel1.Controls.Add(Me.btnSalvar)
        Me.panel1.Controls.Add(Me.shapeContainer1)
        Me.panel1.Location = New System.Drawing.Point(4, 4)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(498, 191)
        Me.panel1.TabIndex = 8
        '
        'lblData
        '
        Me.lblData.AutoSize = True
        Me.lblData.BackColor = System.Drawing.Color.White
        Me.lblData.Location = New System.Drawing.Point(18, 122)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(66, 13)
        Me.lblData.TabIndex = 28
        Me.lblData.Text = "Nascimento:"
        '
        'txtNome
        '
        Me.txtNome.Location = New System.Drawing.Point(60, 92)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(249, 20)
        Me.txtNome.TabIndex = 26
        '
        'lblNome
        '
        Me.lblNome.AutoSize = True
        Me.lblNome.BackColor = System.Drawing.Color.White
        Me.lblNome.Location = New System.Drawing.Point(18, 95)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(38, 13)
        Me.lblNome.TabIndex = 23
        Me.lblNome.Text = "Nome:"
        '
        'label2
        '
        Me.label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.White
        Me.label2.Location = New System.Drawing.Point(4, 47)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(486, 31)
        Me.label2.TabIndex = 22
        Me.label2.Text = "Informe os dados do Atleta. Ele poderá ser incluído na súmula, e será inserido na" & _
    " base assim que o jogo for exportado."
        '
        'lblEquipe
        '
        Me.lblEquipe.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblEquipe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.lblEquipe.Location = New System.Drawing.Point(5, 14)
        Me.lblEquipe.Name = "lblEquipe"
        Me.lblEquipe.Size = New System.Drawing.Size(489, 18)
        Me.lblEquipe.TabIndex = 18
        Me.lblEquipe.Text = "lblEquipe"
        Me.lblEquipe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.btnCancelar.Location = New System.Drawing.Point(5, 154)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(107, 28)
        Me.btnCancelar.TabIndex = 17
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnSalvar
        '
        Me.btnSalvar.BackgroundImage = CType(resources.GetObject("btnSalvar.BackgroundImage"), System.Drawing.Image)
        Me.btnSalvar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSalvar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnSalvar.FlatAppearance.BorderSize = 0
        Me.btnSalvar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalvar.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalvar.ForeColor = System.Drawing.Color.White
        Me.btnSalvar.Location = New System.Drawing.Point(387, 154)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(107, 28)
        Me.btnSalvar.TabIndex = 16
        Me.btnSalvar.Text = "Salvar"
        Me.btnSalvar.UseVisualStyleBackColor = True
        '
        'shapeContainer1
        '
        Me.shapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.shapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.shapeContainer1.Name = "shapeContainer1"
        Me.shapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.lineShape1, Me.rectangleShape1})
        Me.shapeContainer1.Size = New System.Drawing.Size(498, 191)
        Me.shapeContainer1.TabIndex = 6
        Me.shapeContainer1.TabStop = False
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
        'rectangleShape1
        '
        Me.rectangleShape1.BackColor = System.Drawing.Color.White
        Me.rectangleShape1.BackgroundImage = My.Resources.Resources.FundoBranco
        Me.rectangleShape1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.rectangleShape1.CornerRadius = 10
        Me.rectangleShape1.Enabled = False
        Me.rectangleShape1.Location = New System.Drawing.Point(5, 84)
        Me.rectangleShape1.Name = "rectangleShape1"
        Me.rectangleShape1.Size = New System.Drawing.Size(486, 64)
        '
        'txtData
        '
        Me.txtData.Location = New System.Drawing.Point(87, 119)
        Me.txtData.Mask = "00/00/0000"
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(73, 20)
        Me.txtData.TabIndex = 29
        Me.txtData.ValidatingType = GetType(Date)
        '
        'frmAdicionaAtleta
        '
        Me.AcceptButton = Me.btnSalvar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(506, 200)
        Me.ControlBox = False
        Me.Controls.Add(Me.panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdicionaAtleta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Atleta"
        Me.panel1.ResumeLayout(False)
        Me.panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents lblEquipe As System.Windows.Forms.Label
    Private WithEvents btnCancelar As btnPadrao
    Private WithEvents btnSalvar As btnPadrao
    Private WithEvents shapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents lineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents rectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents lblNome As System.Windows.Forms.Label
    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents txtData As System.Windows.Forms.MaskedTextBox
End Class
