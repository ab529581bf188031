<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSubstituicao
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
        Me.pnlB = New System.Windows.Forms.Panel()
        Me.clReservas = New System.Windows.Forms.ListBox()
        Me.button4 = New System.Windows.Forms.Button()
        Me.shapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.rectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.btnSalvar = New System.Windows.Forms.Button()
        Me.pnlB.SuspendLayout()
        Me.panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlB
        '
        Me.pnlB.BackColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.pnlB.Controls.Add(Me.clReservas)
        Me.pnlB.Controls.Add(Me.button4)
        Me.pnlB.Controls.Add(Me.shapeContainer3)
        Me.pnlB.Location = New System.Drawing.Point(1, 41)
        Me.pnlB.Name = "pnlB"
        Me.pnlB.Size = New System.Drawing.Size(301, 157)
        Me.pnlB.TabIndex = 25
        '
        'clReservas
        '
        Me.clReservas.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.clReservas.FormattingEnabled = True
        Me.clReservas.Location = New System.Drawing.Point(10, 45)
        Me.clReservas.Name = "clReservas"
        Me.clReservas.Size = New System.Drawing.Size(281, 95)
        Me.clReservas.TabIndex = 23
        '
        'button4
        '
        Me.button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.button4.FlatAppearance.BorderSize = 0
        Me.button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.button4.ForeColor = System.Drawing.SystemColors.Control
        Me.button4.Location = New System.Drawing.Point(4, 3)
        Me.button4.Name = "button4"
        Me.button4.Size = New System.Drawing.Size(292, 30)
        Me.button4.TabIndex = 19
        Me.button4.Text = "Selecione quem vai entrar"
        Me.button4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.button4.UseVisualStyleBackColor = True
        '
        'shapeContainer3
        '
        Me.shapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.shapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.shapeContainer3.Name = "shapeContainer3"
        Me.shapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.rectangleShape3})
        Me.shapeContainer3.Size = New System.Drawing.Size(301, 157)
        Me.shapeContainer3.TabIndex = 18
        Me.shapeContainer3.TabStop = False
        '
        'rectangleShape3
        '
        Me.rectangleShape3.BorderColor = System.Drawing.Color.White
        Me.rectangleShape3.CornerRadius = 5
        Me.rectangleShape3.Cursor = System.Windows.Forms.Cursors.Default
        Me.rectangleShape3.Enabled = False
        Me.rectangleShape3.Location = New System.Drawing.Point(4, 39)
        Me.rectangleShape3.Name = "rectangleShape2"
        Me.rectangleShape3.Size = New System.Drawing.Size(291, 107)
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel1.Controls.Add(Me.lblTitulo)
        Me.panel1.Location = New System.Drawing.Point(1, 0)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(301, 40)
        Me.panel1.TabIndex = 22
        '
        'lblTitulo
        '
        Me.lblTitulo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitulo.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.lblTitulo.Location = New System.Drawing.Point(3, 7)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(294, 15)
        Me.lblTitulo.TabIndex = 20
        Me.lblTitulo.Text = "Substituição de Atletas"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSalvar
        '
        Me.btnSalvar.BackColor = System.Drawing.Color.White
        Me.btnSalvar.Location = New System.Drawing.Point(115, 206)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(75, 23)
        Me.btnSalvar.TabIndex = 26
        Me.btnSalvar.Text = "Salvar"
        Me.btnSalvar.UseVisualStyleBackColor = False
        '
        'frmSubstituicao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(303, 236)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnSalvar)
        Me.Controls.Add(Me.pnlB)
        Me.Controls.Add(Me.panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSubstituicao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Substituição"
        Me.pnlB.ResumeLayout(False)
        Me.panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents pnlB As System.Windows.Forms.Panel
    Friend WithEvents clReservas As System.Windows.Forms.ListBox
    Private WithEvents button4 As System.Windows.Forms.Button
    Private WithEvents shapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents rectangleShape3 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSalvar As System.Windows.Forms.Button
    Private WithEvents lblTitulo As System.Windows.Forms.Label
End Class
