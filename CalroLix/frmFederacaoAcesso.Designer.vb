<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFederacaoAcesso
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
        Me.cmbFederacao = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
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
        Me.pnlB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pnlB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlB.Controls.Add(Me.cmbFederacao)
        Me.pnlB.Controls.Add(Me.Label1)
        Me.pnlB.Controls.Add(Me.shapeContainer3)
        Me.pnlB.Location = New System.Drawing.Point(1, 41)
        Me.pnlB.Name = "pnlB"
        Me.pnlB.Size = New System.Drawing.Size(301, 82)
        Me.pnlB.TabIndex = 25
        '
        'cmbFederacao
        '
        Me.cmbFederacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFederacao.FormattingEnabled = True
        Me.cmbFederacao.Location = New System.Drawing.Point(9, 49)
        Me.cmbFederacao.Name = "cmbFederacao"
        Me.cmbFederacao.Size = New System.Drawing.Size(281, 21)
        Me.cmbFederacao.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.Label1.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Label1.Location = New System.Drawing.Point(6, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(284, 37)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Mais de um usuário foi encontrado com este Login. Por favor, informe qual a sua f" & _
            "ederação."
        '
        'shapeContainer3
        '
        Me.shapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.shapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.shapeContainer3.Name = "shapeContainer3"
        Me.shapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.rectangleShape3})
        Me.shapeContainer3.Size = New System.Drawing.Size(301, 82)
        Me.shapeContainer3.TabIndex = 18
        Me.shapeContainer3.TabStop = False
        '
        'rectangleShape3
        '
        Me.rectangleShape3.BorderColor = System.Drawing.Color.White
        Me.rectangleShape3.CornerRadius = 5
        Me.rectangleShape3.Cursor = System.Windows.Forms.Cursors.Default
        Me.rectangleShape3.Enabled = False
        Me.rectangleShape3.Location = New System.Drawing.Point(4, 44)
        Me.rectangleShape3.Name = "rectangleShape2"
        Me.rectangleShape3.Size = New System.Drawing.Size(291, 30)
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
        Me.lblTitulo.Text = "Federação"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSalvar
        '
        Me.btnSalvar.BackColor = System.Drawing.Color.White
        Me.btnSalvar.Location = New System.Drawing.Point(115, 129)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(75, 23)
        Me.btnSalvar.TabIndex = 26
        Me.btnSalvar.Text = "Ok"
        Me.btnSalvar.UseVisualStyleBackColor = False
        '
        'frmFederacaoAcesso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(303, 162)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnSalvar)
        Me.Controls.Add(Me.pnlB)
        Me.Controls.Add(Me.panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFederacaoAcesso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pnlB.ResumeLayout(False)
        Me.panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents pnlB As System.Windows.Forms.Panel
    Private WithEvents shapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents rectangleShape3 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSalvar As System.Windows.Forms.Button
    Private WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents cmbFederacao As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
