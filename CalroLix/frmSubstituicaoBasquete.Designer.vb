<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSubstituicaoBasquete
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
    'Não o modifique usando o editor do código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSubstituicaoBasquete))
        Me.panel2 = New System.Windows.Forms.Panel()
        Me.clTitularesCasa = New System.Windows.Forms.ListBox()
        Me.clReservasCasa = New System.Windows.Forms.ListBox()
        Me.button3 = New System.Windows.Forms.Button()
        Me.button2 = New System.Windows.Forms.Button()
        Me.button1 = New System.Windows.Forms.Button()
        Me.shapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.rectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.rectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.panel4 = New System.Windows.Forms.Panel()
        Me.clTitularesVisitante = New System.Windows.Forms.ListBox()
        Me.clReservasVisitante = New System.Windows.Forms.ListBox()
        Me.button4 = New System.Windows.Forms.Button()
        Me.button5 = New System.Windows.Forms.Button()
        Me.button6 = New System.Windows.Forms.Button()
        Me.shapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.rectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.rectangleShape4 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.btnSubstituir = New CalroLix.btnPadrao(Me.components)
        Me.txtTempo = New System.Windows.Forms.MaskedTextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.panel6 = New System.Windows.Forms.Panel()
        Me.BtnCancelar = New CalroLix.btnPadrao(Me.components)
        Me.shapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.rectangleShape5 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.panel2.SuspendLayout()
        Me.panel1.SuspendLayout()
        Me.panel4.SuspendLayout()
        Me.panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'panel2
        '
        Me.panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(92, Byte), Integer), CType(CType(143, Byte), Integer), CType(CType(93, Byte), Integer))
        Me.panel2.Controls.Add(Me.clTitularesCasa)
        Me.panel2.Controls.Add(Me.clReservasCasa)
        Me.panel2.Controls.Add(Me.button3)
        Me.panel2.Controls.Add(Me.button2)
        Me.panel2.Controls.Add(Me.button1)
        Me.panel2.Controls.Add(Me.shapeContainer1)
        Me.panel2.Location = New System.Drawing.Point(7, 55)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(301, 372)
        Me.panel2.TabIndex = 20
        '
        'clTitularesCasa
        '
        Me.clTitularesCasa.FormattingEnabled = True
        Me.clTitularesCasa.Location = New System.Drawing.Point(10, 87)
        Me.clTitularesCasa.Name = "clTitularesCasa"
        Me.clTitularesCasa.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.clTitularesCasa.Size = New System.Drawing.Size(277, 95)
        Me.clTitularesCasa.TabIndex = 21
        '
        'clReservasCasa
        '
        Me.clReservasCasa.FormattingEnabled = True
        Me.clReservasCasa.Location = New System.Drawing.Point(10, 249)
        Me.clReservasCasa.Name = "clReservasCasa"
        Me.clReservasCasa.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.clReservasCasa.Size = New System.Drawing.Size(277, 95)
        Me.clReservasCasa.TabIndex = 20
        '
        'button3
        '
        Me.button3.BackgroundImage = My.Resources.Resources.fundo_subtitulo_jogadores_eq_a
        Me.button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.button3.FlatAppearance.BorderSize = 0
        Me.button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.button3.ForeColor = System.Drawing.SystemColors.Control
        Me.button3.Location = New System.Drawing.Point(4, 211)
        Me.button3.Name = "button3"
        Me.button3.Size = New System.Drawing.Size(292, 30)
        Me.button3.TabIndex = 19
        Me.button3.Text = "Selecione quem vai entrar"
        Me.button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.button3.UseVisualStyleBackColor = True
        '
        'button2
        '
        Me.button2.BackgroundImage = My.Resources.Resources.fundo_subtitulo_jogadores_eq_a
        Me.button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.button2.FlatAppearance.BorderSize = 0
        Me.button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.button2.ForeColor = System.Drawing.SystemColors.Control
        Me.button2.Location = New System.Drawing.Point(4, 49)
        Me.button2.Name = "button2"
        Me.button2.Size = New System.Drawing.Size(292, 30)
        Me.button2.TabIndex = 17
        Me.button2.Text = "Selecione quem vai sair"
        Me.button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.button2.UseVisualStyleBackColor = True
        '
        'button1
        '
        Me.button1.BackgroundImage = My.Resources.Resources.fundo_titulo_jogadores_eq_b
        Me.button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.button1.FlatAppearance.BorderSize = 0
        Me.button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button1.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.button1.ForeColor = System.Drawing.SystemColors.Control
        Me.button1.Location = New System.Drawing.Point(0, 1)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(301, 44)
        Me.button1.TabIndex = 16
        Me.button1.Text = "Jogadores da equipe A"
        Me.button1.UseVisualStyleBackColor = True
        '
        'shapeContainer1
        '
        Me.shapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.shapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.shapeContainer1.Name = "shapeContainer1"
        Me.shapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.rectangleShape2, Me.rectangleShape1})
        Me.shapeContainer1.Size = New System.Drawing.Size(301, 372)
        Me.shapeContainer1.TabIndex = 18
        Me.shapeContainer1.TabStop = False
        '
        'rectangleShape2
        '
        Me.rectangleShape2.BackgroundImage = My.Resources.Resources.FundoBranco
        Me.rectangleShape2.BorderColor = System.Drawing.Color.White
        Me.rectangleShape2.CornerRadius = 5
        Me.rectangleShape2.Cursor = System.Windows.Forms.Cursors.Default
        Me.rectangleShape2.Enabled = False
        Me.rectangleShape2.Location = New System.Drawing.Point(4, 243)
        Me.rectangleShape2.Name = "rectangleShape2"
        Me.rectangleShape2.Size = New System.Drawing.Size(291, 122)
        '
        'rectangleShape1
        '
        Me.rectangleShape1.BackgroundImage = My.Resources.Resources.FundoBranco
        Me.rectangleShape1.BorderColor = System.Drawing.Color.White
        Me.rectangleShape1.CornerRadius = 5
        Me.rectangleShape1.Enabled = False
        Me.rectangleShape1.Location = New System.Drawing.Point(4, 80)
        Me.rectangleShape1.Name = "rectangleShape1"
        Me.rectangleShape1.Size = New System.Drawing.Size(291, 122)
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel1.Controls.Add(Me.lblTitulo)
        Me.panel1.Location = New System.Drawing.Point(7, 7)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(607, 45)
        Me.panel1.TabIndex = 0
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
        Me.lblTitulo.Size = New System.Drawing.Size(593, 20)
        Me.lblTitulo.TabIndex = 18
        Me.lblTitulo.Text = "Substituição de Atletas"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panel4
        '
        Me.panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.panel4.Controls.Add(Me.clTitularesVisitante)
        Me.panel4.Controls.Add(Me.clReservasVisitante)
        Me.panel4.Controls.Add(Me.button4)
        Me.panel4.Controls.Add(Me.button5)
        Me.panel4.Controls.Add(Me.button6)
        Me.panel4.Controls.Add(Me.shapeContainer3)
        Me.panel4.Location = New System.Drawing.Point(313, 55)
        Me.panel4.Name = "panel4"
        Me.panel4.Size = New System.Drawing.Size(301, 372)
        Me.panel4.TabIndex = 21
        '
        'clTitularesVisitante
        '
        Me.clTitularesVisitante.FormattingEnabled = True
        Me.clTitularesVisitante.Location = New System.Drawing.Point(13, 87)
        Me.clTitularesVisitante.Name = "clTitularesVisitante"
        Me.clTitularesVisitante.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.clTitularesVisitante.Size = New System.Drawing.Size(281, 95)
        Me.clTitularesVisitante.TabIndex = 24
        '
        'clReservasVisitante
        '
        Me.clReservasVisitante.FormattingEnabled = True
        Me.clReservasVisitante.Location = New System.Drawing.Point(13, 249)
        Me.clReservasVisitante.Name = "clReservasVisitante"
        Me.clReservasVisitante.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.clReservasVisitante.Size = New System.Drawing.Size(281, 95)
        Me.clReservasVisitante.TabIndex = 23
        '
        'button4
        '
        Me.button4.BackgroundImage = My.Resources.Resources.fundo_subtitulo_jogadores_eq_b
        Me.button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.button4.FlatAppearance.BorderSize = 0
        Me.button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.button4.ForeColor = System.Drawing.SystemColors.Control
        Me.button4.Location = New System.Drawing.Point(4, 211)
        Me.button4.Name = "button4"
        Me.button4.Size = New System.Drawing.Size(292, 30)
        Me.button4.TabIndex = 19
        Me.button4.Text = "Selecione quem vai entrar"
        Me.button4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.button4.UseVisualStyleBackColor = True
        '
        'button5
        '
        Me.button5.BackgroundImage = My.Resources.Resources.fundo_subtitulo_jogadores_eq_b
        Me.button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.button5.FlatAppearance.BorderSize = 0
        Me.button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.button5.ForeColor = System.Drawing.SystemColors.Control
        Me.button5.Location = New System.Drawing.Point(4, 49)
        Me.button5.Name = "button5"
        Me.button5.Size = New System.Drawing.Size(292, 30)
        Me.button5.TabIndex = 17
        Me.button5.Text = "Selecione quem vai sair"
        Me.button5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.button5.UseVisualStyleBackColor = True
        '
        'button6
        '
        Me.button6.BackgroundImage = My.Resources.Resources.fundo_titulo_jogadores_eq_b
        Me.button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.button6.FlatAppearance.BorderSize = 0
        Me.button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button6.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.button6.ForeColor = System.Drawing.SystemColors.Control
        Me.button6.Location = New System.Drawing.Point(0, 1)
        Me.button6.Name = "button6"
        Me.button6.Size = New System.Drawing.Size(301, 44)
        Me.button6.TabIndex = 16
        Me.button6.Text = "Jogadores da equipe B"
        Me.button6.UseVisualStyleBackColor = True
        '
        'shapeContainer3
        '
        Me.shapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.shapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.shapeContainer3.Name = "shapeContainer3"
        Me.shapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.rectangleShape3, Me.rectangleShape4})
        Me.shapeContainer3.Size = New System.Drawing.Size(301, 372)
        Me.shapeContainer3.TabIndex = 18
        Me.shapeContainer3.TabStop = False
        '
        'rectangleShape3
        '
        Me.rectangleShape3.BackgroundImage = My.Resources.Resources.FundoBranco
        Me.rectangleShape3.BorderColor = System.Drawing.Color.White
        Me.rectangleShape3.CornerRadius = 5
        Me.rectangleShape3.Cursor = System.Windows.Forms.Cursors.Default
        Me.rectangleShape3.Enabled = False
        Me.rectangleShape3.Location = New System.Drawing.Point(4, 243)
        Me.rectangleShape3.Name = "rectangleShape2"
        Me.rectangleShape3.Size = New System.Drawing.Size(291, 122)
        '
        'rectangleShape4
        '
        Me.rectangleShape4.BackgroundImage = My.Resources.Resources.FundoBranco
        Me.rectangleShape4.BorderColor = System.Drawing.Color.White
        Me.rectangleShape4.CornerRadius = 5
        Me.rectangleShape4.Enabled = False
        Me.rectangleShape4.Location = New System.Drawing.Point(4, 80)
        Me.rectangleShape4.Name = "rectangleShape1"
        Me.rectangleShape4.Size = New System.Drawing.Size(291, 122)
        '
        'btnSubstituir
        '
        Me.btnSubstituir.BackgroundImage = CType(resources.GetObject("btnSubstituir.BackgroundImage"), System.Drawing.Image)
        Me.btnSubstituir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSubstituir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSubstituir.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnSubstituir.FlatAppearance.BorderSize = 0
        Me.btnSubstituir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSubstituir.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSubstituir.ForeColor = System.Drawing.Color.White
        Me.btnSubstituir.Location = New System.Drawing.Point(493, 46)
        Me.btnSubstituir.Name = "btnSubstituir"
        Me.btnSubstituir.Size = New System.Drawing.Size(107, 28)
        Me.btnSubstituir.TabIndex = 19
        Me.btnSubstituir.Text = "Substituir"
        Me.btnSubstituir.UseVisualStyleBackColor = True
        '
        'txtTempo
        '
        Me.txtTempo.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTempo.Location = New System.Drawing.Point(256, 14)
        Me.txtTempo.Mask = "00:00"
        Me.txtTempo.Name = "txtTempo"
        Me.txtTempo.Size = New System.Drawing.Size(100, 24)
        Me.txtTempo.TabIndex = 18
        Me.txtTempo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtTempo.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.label3.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.label3.Location = New System.Drawing.Point(20, 14)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(230, 17)
        Me.label3.TabIndex = 9
        Me.label3.Text = "Digite o tempo da substituição:"
        '
        'panel6
        '
        Me.panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel6.Controls.Add(Me.BtnCancelar)
        Me.panel6.Controls.Add(Me.btnSubstituir)
        Me.panel6.Controls.Add(Me.txtTempo)
        Me.panel6.Controls.Add(Me.label3)
        Me.panel6.Controls.Add(Me.shapeContainer4)
        Me.panel6.Location = New System.Drawing.Point(7, 433)
        Me.panel6.Name = "panel6"
        Me.panel6.Size = New System.Drawing.Size(607, 82)
        Me.panel6.TabIndex = 19
        '
        'BtnCancelar
        '
        Me.BtnCancelar.BackgroundImage = CType(resources.GetObject("BtnCancelar.BackgroundImage"), System.Drawing.Image)
        Me.BtnCancelar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCancelar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.BtnCancelar.FlatAppearance.BorderSize = 0
        Me.BtnCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCancelar.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancelar.ForeColor = System.Drawing.Color.White
        Me.BtnCancelar.Location = New System.Drawing.Point(10, 47)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(107, 28)
        Me.BtnCancelar.TabIndex = 22
        Me.BtnCancelar.Text = "Cancelar"
        Me.BtnCancelar.UseVisualStyleBackColor = True
        '
        'shapeContainer4
        '
        Me.shapeContainer4.Location = New System.Drawing.Point(0, 0)
        Me.shapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.shapeContainer4.Name = "shapeContainer4"
        Me.shapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.rectangleShape5})
        Me.shapeContainer4.Size = New System.Drawing.Size(607, 82)
        Me.shapeContainer4.TabIndex = 21
        Me.shapeContainer4.TabStop = False
        '
        'rectangleShape5
        '
        Me.rectangleShape5.BackgroundImage = My.Resources.Resources.FundoPanelArredondadoProtesto
        Me.rectangleShape5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.rectangleShape5.CornerRadius = 5
        Me.rectangleShape5.Enabled = False
        Me.rectangleShape5.Location = New System.Drawing.Point(7, 3)
        Me.rectangleShape5.Name = "rectangleShape5"
        Me.rectangleShape5.Size = New System.Drawing.Size(595, 39)
        '
        'frmSubstituicao
        '
        Me.AcceptButton = Me.btnSubstituir
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(621, 520)
        Me.ControlBox = False
        Me.Controls.Add(Me.panel4)
        Me.Controls.Add(Me.panel2)
        Me.Controls.Add(Me.panel6)
        Me.Controls.Add(Me.panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSubstituicao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Substituição de membros da equipe"
        Me.panel2.ResumeLayout(False)
        Me.panel1.ResumeLayout(False)
        Me.panel4.ResumeLayout(False)
        Me.panel6.ResumeLayout(False)
        Me.panel6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents panel2 As System.Windows.Forms.Panel
    Private WithEvents button3 As System.Windows.Forms.Button
    Private WithEvents button2 As System.Windows.Forms.Button
    Private WithEvents button1 As System.Windows.Forms.Button
    Private WithEvents btnSubstituir As btnPadrao
    Private WithEvents shapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents rectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents rectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents lblTitulo As System.Windows.Forms.Label
    Private WithEvents panel4 As System.Windows.Forms.Panel
    Private WithEvents button4 As System.Windows.Forms.Button
    Private WithEvents button5 As System.Windows.Forms.Button
    Private WithEvents button6 As System.Windows.Forms.Button
    Private WithEvents shapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents rectangleShape3 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents rectangleShape4 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents txtTempo As System.Windows.Forms.MaskedTextBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents panel6 As System.Windows.Forms.Panel
    Private WithEvents shapeContainer4 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents rectangleShape5 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents clTitularesCasa As System.Windows.Forms.ListBox
    Friend WithEvents clReservasCasa As System.Windows.Forms.ListBox
    Friend WithEvents clTitularesVisitante As System.Windows.Forms.ListBox
    Friend WithEvents clReservasVisitante As System.Windows.Forms.ListBox
    Private WithEvents BtnCancelar As CalroLix.btnPadrao
End Class
