<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAtletasInicioPeriodoBasquete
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAtletasInicioPeriodoBasquete))
        Me.lblEquipeA = New System.Windows.Forms.Label()
        Me.lblRestanteEquipeCasa = New System.Windows.Forms.Label()
        Me.lblRestanteEquipeVisitante = New System.Windows.Forms.Label()
        Me.panel2 = New System.Windows.Forms.Panel()
        Me.lblEquipeB = New System.Windows.Forms.Label()
        Me.shapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.rectangleShape4 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.rectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.panel3 = New System.Windows.Forms.Panel()
        Me.clAtletasEquipeVisitante = New System.Windows.Forms.ListBox()
        Me.clAtletasEquipeCasa = New System.Windows.Forms.ListBox()
        Me.shapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.rectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.rectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.btnCancelar = New CalroLix.btnPadrao(Me.components)
        Me.btnAlterar = New CalroLix.btnPadrao(Me.components)
        Me.panel2.SuspendLayout()
        Me.panel3.SuspendLayout()
        Me.panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblEquipeA
        '
        Me.lblEquipeA.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.lblEquipeA.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquipeA.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblEquipeA.Location = New System.Drawing.Point(8, 13)
        Me.lblEquipeA.Name = "lblEquipeA"
        Me.lblEquipeA.Size = New System.Drawing.Size(281, 17)
        Me.lblEquipeA.TabIndex = 13
        Me.lblEquipeA.Text = "Equipe A"
        Me.lblEquipeA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRestanteEquipeCasa
        '
        Me.lblRestanteEquipeCasa.AutoSize = True
        Me.lblRestanteEquipeCasa.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.lblRestanteEquipeCasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRestanteEquipeCasa.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblRestanteEquipeCasa.Location = New System.Drawing.Point(257, 361)
        Me.lblRestanteEquipeCasa.Name = "lblRestanteEquipeCasa"
        Me.lblRestanteEquipeCasa.Size = New System.Drawing.Size(14, 13)
        Me.lblRestanteEquipeCasa.TabIndex = 23
        Me.lblRestanteEquipeCasa.Text = "5"
        '
        'lblRestanteEquipeVisitante
        '
        Me.lblRestanteEquipeVisitante.AutoSize = True
        Me.lblRestanteEquipeVisitante.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.lblRestanteEquipeVisitante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRestanteEquipeVisitante.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblRestanteEquipeVisitante.Location = New System.Drawing.Point(345, 361)
        Me.lblRestanteEquipeVisitante.Name = "lblRestanteEquipeVisitante"
        Me.lblRestanteEquipeVisitante.Size = New System.Drawing.Size(14, 13)
        Me.lblRestanteEquipeVisitante.TabIndex = 22
        Me.lblRestanteEquipeVisitante.Text = "5"
        '
        'panel2
        '
        Me.panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel2.Controls.Add(Me.lblEquipeB)
        Me.panel2.Controls.Add(Me.lblEquipeA)
        Me.panel2.Controls.Add(Me.shapeContainer1)
        Me.panel2.Location = New System.Drawing.Point(2, 52)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(585, 45)
        Me.panel2.TabIndex = 8
        '
        'lblEquipeB
        '
        Me.lblEquipeB.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.lblEquipeB.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquipeB.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblEquipeB.Location = New System.Drawing.Point(297, 13)
        Me.lblEquipeB.Name = "lblEquipeB"
        Me.lblEquipeB.Size = New System.Drawing.Size(281, 17)
        Me.lblEquipeB.TabIndex = 14
        Me.lblEquipeB.Text = "Equipe B"
        Me.lblEquipeB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'shapeContainer1
        '
        Me.shapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.shapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.shapeContainer1.Name = "shapeContainer1"
        Me.shapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.rectangleShape4, Me.rectangleShape3})
        Me.shapeContainer1.Size = New System.Drawing.Size(585, 45)
        Me.shapeContainer1.TabIndex = 0
        Me.shapeContainer1.TabStop = False
        '
        'rectangleShape4
        '
        Me.rectangleShape4.BackgroundImage = My.Resources.Resources.FundoPanelArredondadoProtesto
        Me.rectangleShape4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.rectangleShape4.CornerRadius = 5
        Me.rectangleShape4.Location = New System.Drawing.Point(295, 4)
        Me.rectangleShape4.Name = "rectangleShape4"
        Me.rectangleShape4.Size = New System.Drawing.Size(282, 37)
        '
        'rectangleShape3
        '
        Me.rectangleShape3.BackgroundImage = My.Resources.Resources.FundoPanelArredondadoProtesto
        Me.rectangleShape3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.rectangleShape3.CornerRadius = 5
        Me.rectangleShape3.Location = New System.Drawing.Point(6, 4)
        Me.rectangleShape3.Name = "rectangleShape3"
        Me.rectangleShape3.Size = New System.Drawing.Size(282, 37)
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
        Me.lblTitulo.Size = New System.Drawing.Size(571, 20)
        Me.lblTitulo.TabIndex = 18
        Me.lblTitulo.Text = "Atletas que iniciarão o período"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.label1.ForeColor = System.Drawing.Color.White
        Me.label1.Location = New System.Drawing.Point(209, 360)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(53, 13)
        Me.label1.TabIndex = 21
        Me.label1.Text = "Restante:"
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.label3.ForeColor = System.Drawing.Color.White
        Me.label3.Location = New System.Drawing.Point(297, 360)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(53, 13)
        Me.label3.TabIndex = 15
        Me.label3.Text = "Restante:"
        '
        'panel3
        '
        Me.panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel3.Controls.Add(Me.btnCancelar)
        Me.panel3.Controls.Add(Me.lblRestanteEquipeCasa)
        Me.panel3.Controls.Add(Me.lblRestanteEquipeVisitante)
        Me.panel3.Controls.Add(Me.label1)
        Me.panel3.Controls.Add(Me.label3)
        Me.panel3.Controls.Add(Me.btnAlterar)
        Me.panel3.Controls.Add(Me.clAtletasEquipeVisitante)
        Me.panel3.Controls.Add(Me.clAtletasEquipeCasa)
        Me.panel3.Controls.Add(Me.shapeContainer2)
        Me.panel3.Location = New System.Drawing.Point(2, 103)
        Me.panel3.Name = "panel3"
        Me.panel3.Size = New System.Drawing.Size(585, 402)
        Me.panel3.TabIndex = 9
        '
        'clAtletasEquipeVisitante
        '
        Me.clAtletasEquipeVisitante.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.clAtletasEquipeVisitante.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clAtletasEquipeVisitante.FormattingEnabled = True
        Me.clAtletasEquipeVisitante.Location = New System.Drawing.Point(302, 11)
        Me.clAtletasEquipeVisitante.Name = "clAtletasEquipeVisitante"
        Me.clAtletasEquipeVisitante.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.clAtletasEquipeVisitante.Size = New System.Drawing.Size(270, 325)
        Me.clAtletasEquipeVisitante.TabIndex = 4
        '
        'clAtletasEquipeCasa
        '
        Me.clAtletasEquipeCasa.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.clAtletasEquipeCasa.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clAtletasEquipeCasa.FormattingEnabled = True
        Me.clAtletasEquipeCasa.Location = New System.Drawing.Point(12, 11)
        Me.clAtletasEquipeCasa.Name = "clAtletasEquipeCasa"
        Me.clAtletasEquipeCasa.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.clAtletasEquipeCasa.Size = New System.Drawing.Size(270, 325)
        Me.clAtletasEquipeCasa.TabIndex = 1
        '
        'shapeContainer2
        '
        Me.shapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.shapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.shapeContainer2.Name = "shapeContainer2"
        Me.shapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.rectangleShape2, Me.rectangleShape1})
        Me.shapeContainer2.Size = New System.Drawing.Size(585, 402)
        Me.shapeContainer2.TabIndex = 0
        Me.shapeContainer2.TabStop = False
        '
        'rectangleShape2
        '
        Me.rectangleShape2.BackgroundImage = My.Resources.Resources.FundoBranco
        Me.rectangleShape2.BorderColor = System.Drawing.Color.White
        Me.rectangleShape2.CornerRadius = 5
        Me.rectangleShape2.Cursor = System.Windows.Forms.Cursors.Default
        Me.rectangleShape2.Enabled = False
        Me.rectangleShape2.Location = New System.Drawing.Point(295, 5)
        Me.rectangleShape2.Name = "rectangleShape2"
        Me.rectangleShape2.Size = New System.Drawing.Size(282, 346)
        '
        'rectangleShape1
        '
        Me.rectangleShape1.BackgroundImage = My.Resources.Resources.FundoBranco
        Me.rectangleShape1.BorderColor = System.Drawing.Color.White
        Me.rectangleShape1.CornerRadius = 5
        Me.rectangleShape1.Enabled = False
        Me.rectangleShape1.Location = New System.Drawing.Point(6, 5)
        Me.rectangleShape1.Name = "rectangleShape1"
        Me.rectangleShape1.Size = New System.Drawing.Size(282, 346)
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel1.Controls.Add(Me.lblTitulo)
        Me.panel1.Location = New System.Drawing.Point(2, 3)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(585, 45)
        Me.panel1.TabIndex = 7
        '
        'btnCancelar
        '
        Me.btnCancelar.BackgroundImage = CType(resources.GetObject("btnCancelar.BackgroundImage"), System.Drawing.Image)
        Me.btnCancelar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancelar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnCancelar.FlatAppearance.BorderSize = 0
        Me.btnCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelar.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.ForeColor = System.Drawing.Color.White
        Me.btnCancelar.Location = New System.Drawing.Point(10, 360)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(145, 35)
        Me.btnCancelar.TabIndex = 24
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnAlterar
        '
        Me.btnAlterar.BackgroundImage = CType(resources.GetObject("btnAlterar.BackgroundImage"), System.Drawing.Image)
        Me.btnAlterar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAlterar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnAlterar.FlatAppearance.BorderSize = 0
        Me.btnAlterar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAlterar.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlterar.ForeColor = System.Drawing.Color.White
        Me.btnAlterar.Location = New System.Drawing.Point(433, 360)
        Me.btnAlterar.Name = "btnAlterar"
        Me.btnAlterar.Size = New System.Drawing.Size(145, 35)
        Me.btnAlterar.TabIndex = 19
        Me.btnAlterar.Text = "Alterar Jogadores"
        Me.btnAlterar.UseVisualStyleBackColor = True
        '
        'frmAtletasInicioPeriodoBasquete
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(589, 508)
        Me.ControlBox = False
        Me.Controls.Add(Me.panel3)
        Me.Controls.Add(Me.panel2)
        Me.Controls.Add(Me.panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAtletasInicioPeriodoBasquete"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Retorno dos atletas"
        Me.panel2.ResumeLayout(False)
        Me.panel3.ResumeLayout(False)
        Me.panel3.PerformLayout()
        Me.panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents lblEquipeA As System.Windows.Forms.Label
    Private WithEvents lblRestanteEquipeCasa As System.Windows.Forms.Label
    Private WithEvents lblRestanteEquipeVisitante As System.Windows.Forms.Label
    Private WithEvents panel2 As System.Windows.Forms.Panel
    Private WithEvents lblEquipeB As System.Windows.Forms.Label
    Private WithEvents btnAlterar As btnPadrao
    Private WithEvents shapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents rectangleShape4 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents rectangleShape3 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents lblTitulo As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents panel3 As System.Windows.Forms.Panel
    Private WithEvents shapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents rectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents rectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents clAtletasEquipeVisitante As System.Windows.Forms.ListBox
    Private WithEvents clAtletasEquipeCasa As System.Windows.Forms.ListBox
    Private WithEvents btnCancelar As btnPadrao
End Class
