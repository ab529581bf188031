<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFaltaBancoBasquete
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFaltaBancoBasquete))
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.cmbAtletas = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnFaltaBancoB2 = New System.Windows.Forms.Button()
        Me.btnFaltaBancoBC = New System.Windows.Forms.Button()
        Me.btnFaltaDesqualificanteD2 = New System.Windows.Forms.Button()
        Me.btnFaltaDesqualificanteDC = New System.Windows.Forms.Button()
        Me.lblTipo = New System.Windows.Forms.Label()
        Me.cmbEquipes = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnCancelar = New CalroLix.btnPadrao(Me.components)
        Me.btnFaltaF = New System.Windows.Forms.Button()
        Me.btnFaltaDesqualificanteD1 = New System.Windows.Forms.Button()
        Me.panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.panel1.Controls.Add(Me.btnFaltaDesqualificanteD1)
        Me.panel1.Controls.Add(Me.btnFaltaF)
        Me.panel1.Controls.Add(Me.cmbAtletas)
        Me.panel1.Controls.Add(Me.btnCancelar)
        Me.panel1.Controls.Add(Me.Label1)
        Me.panel1.Controls.Add(Me.btnFaltaBancoB2)
        Me.panel1.Controls.Add(Me.btnFaltaBancoBC)
        Me.panel1.Controls.Add(Me.btnFaltaDesqualificanteD2)
        Me.panel1.Controls.Add(Me.btnFaltaDesqualificanteDC)
        Me.panel1.Controls.Add(Me.lblTipo)
        Me.panel1.Controls.Add(Me.cmbEquipes)
        Me.panel1.Controls.Add(Me.Label5)
        Me.panel1.Location = New System.Drawing.Point(2, 1)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(517, 387)
        Me.panel1.TabIndex = 13
        '
        'cmbAtletas
        '
        Me.cmbAtletas.Enabled = False
        Me.cmbAtletas.FormattingEnabled = True
        Me.cmbAtletas.Location = New System.Drawing.Point(150, 87)
        Me.cmbAtletas.Name = "cmbAtletas"
        Me.cmbAtletas.Size = New System.Drawing.Size(352, 21)
        Me.cmbAtletas.TabIndex = 37
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(10, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 28)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Jogador:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnFaltaBancoB2
        '
        Me.btnFaltaBancoB2.BackgroundImage = My.Resources.Resources.Fundo_Botao_Padrao_Panel
        Me.btnFaltaBancoB2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFaltaBancoB2.FlatAppearance.BorderSize = 0
        Me.btnFaltaBancoB2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaBancoB2.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaBancoB2.ForeColor = System.Drawing.Color.Brown
        Me.btnFaltaBancoB2.Location = New System.Drawing.Point(237, 154)
        Me.btnFaltaBancoB2.Name = "btnFaltaBancoB2"
        Me.btnFaltaBancoB2.Size = New System.Drawing.Size(81, 77)
        Me.btnFaltaBancoB2.TabIndex = 32
        Me.btnFaltaBancoB2.Tag = "82982f46-4f41-452f-a217-ca90d73b48c6"
        Me.btnFaltaBancoB2.Text = "T2"
        Me.btnFaltaBancoB2.UseVisualStyleBackColor = True
        '
        'btnFaltaBancoBC
        '
        Me.btnFaltaBancoBC.BackgroundImage = My.Resources.Resources.Fundo_Botao_Padrao_Panel
        Me.btnFaltaBancoBC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFaltaBancoBC.FlatAppearance.BorderSize = 0
        Me.btnFaltaBancoBC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaBancoBC.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaBancoBC.ForeColor = System.Drawing.Color.Brown
        Me.btnFaltaBancoBC.Location = New System.Drawing.Point(324, 154)
        Me.btnFaltaBancoBC.Name = "btnFaltaBancoBC"
        Me.btnFaltaBancoBC.Size = New System.Drawing.Size(81, 77)
        Me.btnFaltaBancoBC.TabIndex = 33
        Me.btnFaltaBancoBC.Tag = "d1e8323c-bc67-4c22-a504-3155d9a1a238"
        Me.btnFaltaBancoBC.Text = "TC"
        Me.btnFaltaBancoBC.UseVisualStyleBackColor = True
        '
        'btnFaltaDesqualificanteD2
        '
        Me.btnFaltaDesqualificanteD2.BackgroundImage = My.Resources.Resources.Fundo_Botao_Padrao_Panel
        Me.btnFaltaDesqualificanteD2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFaltaDesqualificanteD2.FlatAppearance.BorderSize = 0
        Me.btnFaltaDesqualificanteD2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaDesqualificanteD2.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaDesqualificanteD2.ForeColor = System.Drawing.Color.Brown
        Me.btnFaltaDesqualificanteD2.Location = New System.Drawing.Point(237, 235)
        Me.btnFaltaDesqualificanteD2.Name = "btnFaltaDesqualificanteD2"
        Me.btnFaltaDesqualificanteD2.Size = New System.Drawing.Size(81, 77)
        Me.btnFaltaDesqualificanteD2.TabIndex = 34
        Me.btnFaltaDesqualificanteD2.Tag = "5a493874-0cb2-41c5-b226-cf2b45993dc2"
        Me.btnFaltaDesqualificanteD2.Text = "D2"
        Me.btnFaltaDesqualificanteD2.UseVisualStyleBackColor = True
        '
        'btnFaltaDesqualificanteDC
        '
        Me.btnFaltaDesqualificanteDC.BackgroundImage = My.Resources.Resources.Fundo_Botao_Padrao_Panel
        Me.btnFaltaDesqualificanteDC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFaltaDesqualificanteDC.FlatAppearance.BorderSize = 0
        Me.btnFaltaDesqualificanteDC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaDesqualificanteDC.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaDesqualificanteDC.ForeColor = System.Drawing.Color.Brown
        Me.btnFaltaDesqualificanteDC.Location = New System.Drawing.Point(324, 235)
        Me.btnFaltaDesqualificanteDC.Name = "btnFaltaDesqualificanteDC"
        Me.btnFaltaDesqualificanteDC.Size = New System.Drawing.Size(81, 77)
        Me.btnFaltaDesqualificanteDC.TabIndex = 35
        Me.btnFaltaDesqualificanteDC.Tag = "5f0f9f99-4bf0-4d89-9f0a-a902856fc797"
        Me.btnFaltaDesqualificanteDC.Text = "DC"
        Me.btnFaltaDesqualificanteDC.UseVisualStyleBackColor = True
        '
        'lblTipo
        '
        Me.lblTipo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTipo.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.lblTipo.Location = New System.Drawing.Point(38, 154)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(106, 30)
        Me.lblTipo.TabIndex = 31
        Me.lblTipo.Text = "Tipo Falta:"
        Me.lblTipo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbEquipes
        '
        Me.cmbEquipes.FormattingEnabled = True
        Me.cmbEquipes.Location = New System.Drawing.Point(150, 17)
        Me.cmbEquipes.Name = "cmbEquipes"
        Me.cmbEquipes.Size = New System.Drawing.Size(352, 21)
        Me.cmbEquipes.TabIndex = 30
        '
        'Label5
        '
        Me.Label5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(10, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(134, 30)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Equipe:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.btnCancelar.Location = New System.Drawing.Point(13, 346)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(107, 28)
        Me.btnCancelar.TabIndex = 14
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnFaltaF
        '
        Me.btnFaltaF.BackgroundImage = My.Resources.Resources.Fundo_Botao_Padrao_Panel
        Me.btnFaltaF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFaltaF.FlatAppearance.BorderSize = 0
        Me.btnFaltaF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaF.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaF.ForeColor = System.Drawing.Color.Brown
        Me.btnFaltaF.Location = New System.Drawing.Point(150, 154)
        Me.btnFaltaF.Name = "btnFaltaF"
        Me.btnFaltaF.Size = New System.Drawing.Size(81, 77)
        Me.btnFaltaF.TabIndex = 38
        Me.btnFaltaF.Tag = "82982f46-4f41-452f-a217-ca90d73b48c6"
        Me.btnFaltaF.Text = "F"
        Me.btnFaltaF.UseVisualStyleBackColor = True
        '
        'btnFaltaDesqualificanteD1
        '
        Me.btnFaltaDesqualificanteD1.BackgroundImage = My.Resources.Resources.Fundo_Botao_Padrao_Panel
        Me.btnFaltaDesqualificanteD1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFaltaDesqualificanteD1.FlatAppearance.BorderSize = 0
        Me.btnFaltaDesqualificanteD1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaltaDesqualificanteD1.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaltaDesqualificanteD1.ForeColor = System.Drawing.Color.Brown
        Me.btnFaltaDesqualificanteD1.Location = New System.Drawing.Point(150, 235)
        Me.btnFaltaDesqualificanteD1.Name = "btnFaltaDesqualificanteD1"
        Me.btnFaltaDesqualificanteD1.Size = New System.Drawing.Size(81, 77)
        Me.btnFaltaDesqualificanteD1.TabIndex = 39
        Me.btnFaltaDesqualificanteD1.Tag = "5a493874-0cb2-41c5-b226-cf2b45993dc2"
        Me.btnFaltaDesqualificanteD1.Text = "D1"
        Me.btnFaltaDesqualificanteD1.UseVisualStyleBackColor = True
        '
        'frmFaltaBancoBasquete
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(516, 387)
        Me.Controls.Add(Me.panel1)
        Me.Name = "frmFaltaBancoBasquete"
        Me.Text = "Falta Banco"
        Me.panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents btnCancelar As CalroLix.btnPadrao
    Friend WithEvents cmbEquipes As System.Windows.Forms.ComboBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents lblTipo As System.Windows.Forms.Label
    Private WithEvents btnFaltaBancoB2 As System.Windows.Forms.Button
    Private WithEvents btnFaltaBancoBC As System.Windows.Forms.Button
    Private WithEvents btnFaltaDesqualificanteD2 As System.Windows.Forms.Button
    Private WithEvents btnFaltaDesqualificanteDC As System.Windows.Forms.Button
    Friend WithEvents cmbAtletas As System.Windows.Forms.ComboBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents btnFaltaDesqualificanteD1 As System.Windows.Forms.Button
    Private WithEvents btnFaltaF As System.Windows.Forms.Button
End Class
