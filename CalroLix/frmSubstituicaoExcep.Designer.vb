<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSubstituicaoExcep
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
        Me.pnlB = New System.Windows.Forms.Panel
        Me.clReservas = New System.Windows.Forms.ListBox
        Me.button4 = New System.Windows.Forms.Button
        Me.shapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.rectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.panel1 = New System.Windows.Forms.Panel
        Me.lblTime = New System.Windows.Forms.Label
        Me.btnSalvar = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.clTitulares = New System.Windows.Forms.ListBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.lblArbitro = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtUserArbitro = New System.Windows.Forms.TextBox
        Me.txtSenhaArbitro = New System.Windows.Forms.TextBox
        Me.pnlB.SuspendLayout()
        Me.panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlB
        '
        Me.pnlB.BackColor = System.Drawing.Color.Gray
        Me.pnlB.Controls.Add(Me.clReservas)
        Me.pnlB.Controls.Add(Me.button4)
        Me.pnlB.Controls.Add(Me.shapeContainer3)
        Me.pnlB.Location = New System.Drawing.Point(303, 41)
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
        Me.button4.Enabled = False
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
        Me.panel1.Controls.Add(Me.lblTime)
        Me.panel1.Location = New System.Drawing.Point(1, 0)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(603, 40)
        Me.panel1.TabIndex = 22
        '
        'lblTime
        '
        Me.lblTime.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTime.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.lblTime.Location = New System.Drawing.Point(3, 7)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(596, 15)
        Me.lblTime.TabIndex = 20
        Me.lblTime.Text = "Time"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSalvar
        '
        Me.btnSalvar.BackColor = System.Drawing.Color.White
        Me.btnSalvar.Location = New System.Drawing.Point(524, 205)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(75, 23)
        Me.btnSalvar.TabIndex = 26
        Me.btnSalvar.Text = "Salvar"
        Me.btnSalvar.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gray
        Me.Panel2.Controls.Add(Me.clTitulares)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.ShapeContainer1)
        Me.Panel2.Location = New System.Drawing.Point(1, 41)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(301, 157)
        Me.Panel2.TabIndex = 27
        '
        'clTitulares
        '
        Me.clTitulares.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.clTitulares.FormattingEnabled = True
        Me.clTitulares.Location = New System.Drawing.Point(10, 45)
        Me.clTitulares.Name = "clTitulares"
        Me.clTitulares.Size = New System.Drawing.Size(281, 95)
        Me.clTitulares.TabIndex = 23
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.Enabled = False
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.Control
        Me.Button1.Location = New System.Drawing.Point(4, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(292, 30)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "Selecione quem vai sair"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(301, 157)
        Me.ShapeContainer1.TabIndex = 18
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BorderColor = System.Drawing.Color.White
        Me.RectangleShape1.CornerRadius = 5
        Me.RectangleShape1.Cursor = System.Windows.Forms.Cursors.Default
        Me.RectangleShape1.Enabled = False
        Me.RectangleShape1.Location = New System.Drawing.Point(4, 39)
        Me.RectangleShape1.Name = "rectangleShape2"
        Me.RectangleShape1.Size = New System.Drawing.Size(291, 107)
        '
        'lblArbitro
        '
        Me.lblArbitro.AutoSize = True
        Me.lblArbitro.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblArbitro.ForeColor = System.Drawing.Color.White
        Me.lblArbitro.Location = New System.Drawing.Point(4, 209)
        Me.lblArbitro.Name = "lblArbitro"
        Me.lblArbitro.Size = New System.Drawing.Size(124, 15)
        Me.lblArbitro.TabIndex = 28
        Me.lblArbitro.Text = "Validação do Árbitro:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Silver
        Me.Label1.Location = New System.Drawing.Point(319, 209)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 15)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Senha:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Silver
        Me.Label2.Location = New System.Drawing.Point(144, 209)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 15)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Login:"
        '
        'txtUserArbitro
        '
        Me.txtUserArbitro.Location = New System.Drawing.Point(191, 207)
        Me.txtUserArbitro.Name = "txtUserArbitro"
        Me.txtUserArbitro.Size = New System.Drawing.Size(120, 20)
        Me.txtUserArbitro.TabIndex = 31
        '
        'txtSenhaArbitro
        '
        Me.txtSenhaArbitro.Location = New System.Drawing.Point(371, 207)
        Me.txtSenhaArbitro.Name = "txtSenhaArbitro"
        Me.txtSenhaArbitro.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenhaArbitro.Size = New System.Drawing.Size(120, 20)
        Me.txtSenhaArbitro.TabIndex = 32
        Me.txtSenhaArbitro.UseSystemPasswordChar = True
        '
        'frmSubstituicaoExcep
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(605, 236)
        Me.Controls.Add(Me.txtSenhaArbitro)
        Me.Controls.Add(Me.txtUserArbitro)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblArbitro)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnSalvar)
        Me.Controls.Add(Me.pnlB)
        Me.Controls.Add(Me.panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSubstituicaoExcep"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Substituição Excepcional"
        Me.pnlB.ResumeLayout(False)
        Me.panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents pnlB As System.Windows.Forms.Panel
    Friend WithEvents clReservas As System.Windows.Forms.ListBox
    Private WithEvents button4 As System.Windows.Forms.Button
    Private WithEvents shapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents rectangleShape3 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSalvar As System.Windows.Forms.Button
    Private WithEvents lblTime As System.Windows.Forms.Label
    Private WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents clTitulares As System.Windows.Forms.ListBox
    Private WithEvents Button1 As System.Windows.Forms.Button
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents lblArbitro As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents txtUserArbitro As System.Windows.Forms.TextBox
    Private WithEvents txtSenhaArbitro As System.Windows.Forms.TextBox
End Class
