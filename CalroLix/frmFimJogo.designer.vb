<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFimJogo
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
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtAtraso2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtAtrasoVisitante2 = New System.Windows.Forms.MaskedTextBox()
        Me.txtAtrasoMandante2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEntradaVisitante2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtEntradaMandante2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtHrTermino2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtHrInicio2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtAtraso1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtAtrasoVisitante1 = New System.Windows.Forms.MaskedTextBox()
        Me.txtAtrasoMandante1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtEntradaVisitante1 = New System.Windows.Forms.MaskedTextBox()
        Me.lblAtraso = New System.Windows.Forms.Label()
        Me.txtEntradaMandante1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtHrTermino1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtHrInicio1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblAcrescimos1 = New System.Windows.Forms.Label()
        Me.pnlProrrogacao = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtHrTermino4 = New System.Windows.Forms.MaskedTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtHrInicio4 = New System.Windows.Forms.MaskedTextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtHrTermino3 = New System.Windows.Forms.MaskedTextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtHrInicio3 = New System.Windows.Forms.MaskedTextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtMotivoAcréscimos = New System.Windows.Forms.TextBox()
        Me.lblMotivoAcrescimos = New System.Windows.Forms.Label()
        Me.panel3 = New System.Windows.Forms.Panel()
        Me.txtSenha = New System.Windows.Forms.TextBox()
        Me.lblSenha = New System.Windows.Forms.Label()
        Me.txtLogin = New System.Windows.Forms.TextBox()
        Me.lblLogin = New System.Windows.Forms.Label()
        Me.btnCancelar = New CalroLix.btnPadrao(Me.components)
        Me.btnInserir = New CalroLix.btnPadrao(Me.components)
        Me.txtAcrescimos1 = New System.Windows.Forms.MaskedTextBox()
        Me.txtAcrescimos2 = New System.Windows.Forms.MaskedTextBox()
        Me.txtAcrescimos3 = New System.Windows.Forms.MaskedTextBox()
        Me.txtAcrescimos4 = New System.Windows.Forms.MaskedTextBox()
        Me.panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlProrrogacao.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.panel1.Controls.Add(Me.label1)
        Me.panel1.Controls.Add(Me.GroupBox2)
        Me.panel1.Controls.Add(Me.GroupBox1)
        Me.panel1.Controls.Add(Me.pnlProrrogacao)
        Me.panel1.Controls.Add(Me.txtMotivoAcréscimos)
        Me.panel1.Controls.Add(Me.lblMotivoAcrescimos)
        Me.panel1.Controls.Add(Me.panel3)
        Me.panel1.Controls.Add(Me.btnCancelar)
        Me.panel1.Controls.Add(Me.btnInserir)
        Me.panel1.Location = New System.Drawing.Point(5, 6)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(453, 483)
        Me.panel1.TabIndex = 7
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.ForeColor = System.Drawing.Color.White
        Me.label1.Location = New System.Drawing.Point(126, 6)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(214, 18)
        Me.label1.TabIndex = 7
        Me.label1.Text = "Tempos de Fim de Jogo"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtAcrescimos2)
        Me.GroupBox2.Controls.Add(Me.txtAtraso2)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtAtrasoVisitante2)
        Me.GroupBox2.Controls.Add(Me.txtAtrasoMandante2)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtEntradaVisitante2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtEntradaMandante2)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtHrTermino2)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtHrInicio2)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(234, 35)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(209, 162)
        Me.GroupBox2.TabIndex = 77
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "2º Tempo"
        '
        'txtAtraso2
        '
        Me.txtAtraso2.Location = New System.Drawing.Point(108, 32)
        Me.txtAtraso2.Mask = "99"
        Me.txtAtraso2.Name = "txtAtraso2"
        Me.txtAtraso2.Size = New System.Drawing.Size(22, 20)
        Me.txtAtraso2.TabIndex = 11
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(105, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 13)
        Me.Label15.TabIndex = 77
        Me.Label15.Text = "Atraso:"
        '
        'txtAtrasoVisitante2
        '
        Me.txtAtrasoVisitante2.Location = New System.Drawing.Point(129, 125)
        Me.txtAtrasoVisitante2.Mask = "99"
        Me.txtAtrasoVisitante2.Name = "txtAtrasoVisitante2"
        Me.txtAtrasoVisitante2.Size = New System.Drawing.Size(22, 20)
        Me.txtAtrasoVisitante2.TabIndex = 16
        '
        'txtAtrasoMandante2
        '
        Me.txtAtrasoMandante2.Location = New System.Drawing.Point(129, 79)
        Me.txtAtrasoMandante2.Mask = "99"
        Me.txtAtrasoMandante2.Name = "txtAtrasoMandante2"
        Me.txtAtrasoMandante2.Size = New System.Drawing.Size(22, 20)
        Me.txtAtrasoMandante2.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(123, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 73
        Me.Label2.Text = "Atraso:"
        '
        'txtEntradaVisitante2
        '
        Me.txtEntradaVisitante2.Location = New System.Drawing.Point(13, 125)
        Me.txtEntradaVisitante2.Mask = "90:00"
        Me.txtEntradaVisitante2.Name = "txtEntradaVisitante2"
        Me.txtEntradaVisitante2.Size = New System.Drawing.Size(37, 20)
        Me.txtEntradaVisitante2.TabIndex = 15
        Me.txtEntradaVisitante2.ValidatingType = GetType(Date)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(123, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 71
        Me.Label3.Text = "Atraso:"
        '
        'txtEntradaMandante2
        '
        Me.txtEntradaMandante2.Location = New System.Drawing.Point(13, 79)
        Me.txtEntradaMandante2.Mask = "90:00"
        Me.txtEntradaMandante2.Name = "txtEntradaMandante2"
        Me.txtEntradaMandante2.Size = New System.Drawing.Size(37, 20)
        Me.txtEntradaMandante2.TabIndex = 13
        Me.txtEntradaMandante2.ValidatingType = GetType(Date)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(10, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.TabIndex = 69
        Me.Label4.Text = "Entrada Visitante:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(10, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 13)
        Me.Label6.TabIndex = 68
        Me.Label6.Text = "Entrada Mandante:"
        '
        'txtHrTermino2
        '
        Me.txtHrTermino2.Location = New System.Drawing.Point(59, 32)
        Me.txtHrTermino2.Mask = "90:00"
        Me.txtHrTermino2.Name = "txtHrTermino2"
        Me.txtHrTermino2.Size = New System.Drawing.Size(37, 20)
        Me.txtHrTermino2.TabIndex = 10
        Me.txtHrTermino2.ValidatingType = GetType(Date)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(56, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 13)
        Me.Label11.TabIndex = 66
        Me.Label11.Text = "Término:"
        '
        'txtHrInicio2
        '
        Me.txtHrInicio2.Location = New System.Drawing.Point(13, 32)
        Me.txtHrInicio2.Mask = "90:00"
        Me.txtHrInicio2.Name = "txtHrInicio2"
        Me.txtHrInicio2.Size = New System.Drawing.Size(37, 20)
        Me.txtHrInicio2.TabIndex = 9
        Me.txtHrInicio2.ValidatingType = GetType(Date)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(10, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 13)
        Me.Label12.TabIndex = 64
        Me.Label12.Text = "Início:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(148, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 13)
        Me.Label13.TabIndex = 62
        Me.Label13.Text = "Acréscimo:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtAcrescimos1)
        Me.GroupBox1.Controls.Add(Me.txtAtraso1)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtAtrasoVisitante1)
        Me.GroupBox1.Controls.Add(Me.txtAtrasoMandante1)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtEntradaVisitante1)
        Me.GroupBox1.Controls.Add(Me.lblAtraso)
        Me.GroupBox1.Controls.Add(Me.txtEntradaMandante1)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtHrTermino1)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtHrInicio1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.lblAcrescimos1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(10, 35)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(209, 162)
        Me.GroupBox1.TabIndex = 76
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "1º Tempo"
        '
        'txtAtraso1
        '
        Me.txtAtraso1.Location = New System.Drawing.Point(108, 32)
        Me.txtAtraso1.Mask = "99"
        Me.txtAtraso1.Name = "txtAtraso1"
        Me.txtAtraso1.Size = New System.Drawing.Size(22, 20)
        Me.txtAtraso1.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(105, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 13)
        Me.Label14.TabIndex = 75
        Me.Label14.Text = "Atraso:"
        '
        'txtAtrasoVisitante1
        '
        Me.txtAtrasoVisitante1.Location = New System.Drawing.Point(129, 125)
        Me.txtAtrasoVisitante1.Mask = "99"
        Me.txtAtrasoVisitante1.Name = "txtAtrasoVisitante1"
        Me.txtAtrasoVisitante1.Size = New System.Drawing.Size(22, 20)
        Me.txtAtrasoVisitante1.TabIndex = 8
        '
        'txtAtrasoMandante1
        '
        Me.txtAtrasoMandante1.Location = New System.Drawing.Point(129, 79)
        Me.txtAtrasoMandante1.Mask = "99"
        Me.txtAtrasoMandante1.Name = "txtAtrasoMandante1"
        Me.txtAtrasoMandante1.Size = New System.Drawing.Size(22, 20)
        Me.txtAtrasoMandante1.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(123, 110)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 13)
        Me.Label10.TabIndex = 73
        Me.Label10.Text = "Atraso:"
        '
        'txtEntradaVisitante1
        '
        Me.txtEntradaVisitante1.Location = New System.Drawing.Point(13, 125)
        Me.txtEntradaVisitante1.Mask = "90:00"
        Me.txtEntradaVisitante1.Name = "txtEntradaVisitante1"
        Me.txtEntradaVisitante1.Size = New System.Drawing.Size(37, 20)
        Me.txtEntradaVisitante1.TabIndex = 7
        Me.txtEntradaVisitante1.ValidatingType = GetType(Date)
        '
        'lblAtraso
        '
        Me.lblAtraso.AutoSize = True
        Me.lblAtraso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAtraso.ForeColor = System.Drawing.Color.White
        Me.lblAtraso.Location = New System.Drawing.Point(123, 63)
        Me.lblAtraso.Name = "lblAtraso"
        Me.lblAtraso.Size = New System.Drawing.Size(40, 13)
        Me.lblAtraso.TabIndex = 71
        Me.lblAtraso.Text = "Atraso:"
        '
        'txtEntradaMandante1
        '
        Me.txtEntradaMandante1.Location = New System.Drawing.Point(13, 79)
        Me.txtEntradaMandante1.Mask = "90:00"
        Me.txtEntradaMandante1.Name = "txtEntradaMandante1"
        Me.txtEntradaMandante1.Size = New System.Drawing.Size(37, 20)
        Me.txtEntradaMandante1.TabIndex = 5
        Me.txtEntradaMandante1.ValidatingType = GetType(Date)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(10, 110)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 13)
        Me.Label9.TabIndex = 69
        Me.Label9.Text = "Entrada Visitante:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(10, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(98, 13)
        Me.Label8.TabIndex = 68
        Me.Label8.Text = "Entrada Mandante:"
        '
        'txtHrTermino1
        '
        Me.txtHrTermino1.Location = New System.Drawing.Point(59, 32)
        Me.txtHrTermino1.Mask = "90:00"
        Me.txtHrTermino1.Name = "txtHrTermino1"
        Me.txtHrTermino1.Size = New System.Drawing.Size(37, 20)
        Me.txtHrTermino1.TabIndex = 2
        Me.txtHrTermino1.ValidatingType = GetType(Date)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(56, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 13)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "Término:"
        '
        'txtHrInicio1
        '
        Me.txtHrInicio1.Location = New System.Drawing.Point(13, 32)
        Me.txtHrInicio1.Mask = "90:00"
        Me.txtHrInicio1.Name = "txtHrInicio1"
        Me.txtHrInicio1.Size = New System.Drawing.Size(37, 20)
        Me.txtHrInicio1.TabIndex = 1
        Me.txtHrInicio1.ValidatingType = GetType(Date)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(10, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 13)
        Me.Label5.TabIndex = 64
        Me.Label5.Text = "Início:"
        '
        'lblAcrescimos1
        '
        Me.lblAcrescimos1.AutoSize = True
        Me.lblAcrescimos1.BackColor = System.Drawing.Color.Transparent
        Me.lblAcrescimos1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAcrescimos1.ForeColor = System.Drawing.Color.White
        Me.lblAcrescimos1.Location = New System.Drawing.Point(147, 16)
        Me.lblAcrescimos1.Name = "lblAcrescimos1"
        Me.lblAcrescimos1.Size = New System.Drawing.Size(59, 13)
        Me.lblAcrescimos1.TabIndex = 62
        Me.lblAcrescimos1.Text = "Acréscimo:"
        '
        'pnlProrrogacao
        '
        Me.pnlProrrogacao.Controls.Add(Me.GroupBox3)
        Me.pnlProrrogacao.Controls.Add(Me.GroupBox4)
        Me.pnlProrrogacao.Location = New System.Drawing.Point(3, 203)
        Me.pnlProrrogacao.Name = "pnlProrrogacao"
        Me.pnlProrrogacao.Size = New System.Drawing.Size(445, 91)
        Me.pnlProrrogacao.TabIndex = 44
        Me.pnlProrrogacao.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtAcrescimos4)
        Me.GroupBox3.Controls.Add(Me.txtHrTermino4)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.txtHrInicio4)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.White
        Me.GroupBox3.Location = New System.Drawing.Point(231, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(209, 70)
        Me.GroupBox3.TabIndex = 79
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "2º Tempo Prorrogação"
        '
        'txtHrTermino4
        '
        Me.txtHrTermino4.Location = New System.Drawing.Point(70, 32)
        Me.txtHrTermino4.Mask = "90:00"
        Me.txtHrTermino4.Name = "txtHrTermino4"
        Me.txtHrTermino4.Size = New System.Drawing.Size(37, 20)
        Me.txtHrTermino4.TabIndex = 21
        Me.txtHrTermino4.ValidatingType = GetType(Date)
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(67, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 13)
        Me.Label18.TabIndex = 66
        Me.Label18.Text = "Término:"
        '
        'txtHrInicio4
        '
        Me.txtHrInicio4.Location = New System.Drawing.Point(13, 32)
        Me.txtHrInicio4.Mask = "90:00"
        Me.txtHrInicio4.Name = "txtHrInicio4"
        Me.txtHrInicio4.Size = New System.Drawing.Size(37, 20)
        Me.txtHrInicio4.TabIndex = 20
        Me.txtHrInicio4.ValidatingType = GetType(Date)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(10, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(37, 13)
        Me.Label19.TabIndex = 64
        Me.Label19.Text = "Início:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(123, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 13)
        Me.Label20.TabIndex = 62
        Me.Label20.Text = "Acréscimo:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtAcrescimos3)
        Me.GroupBox4.Controls.Add(Me.txtHrTermino3)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.txtHrInicio3)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.White
        Me.GroupBox4.Location = New System.Drawing.Point(7, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(209, 70)
        Me.GroupBox4.TabIndex = 78
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "1º Tempo Prorrogação"
        '
        'txtHrTermino3
        '
        Me.txtHrTermino3.Location = New System.Drawing.Point(70, 32)
        Me.txtHrTermino3.Mask = "90:00"
        Me.txtHrTermino3.Name = "txtHrTermino3"
        Me.txtHrTermino3.Size = New System.Drawing.Size(37, 20)
        Me.txtHrTermino3.TabIndex = 18
        Me.txtHrTermino3.ValidatingType = GetType(Date)
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(67, 16)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(48, 13)
        Me.Label25.TabIndex = 66
        Me.Label25.Text = "Término:"
        '
        'txtHrInicio3
        '
        Me.txtHrInicio3.Location = New System.Drawing.Point(13, 32)
        Me.txtHrInicio3.Mask = "90:00"
        Me.txtHrInicio3.Name = "txtHrInicio3"
        Me.txtHrInicio3.Size = New System.Drawing.Size(37, 20)
        Me.txtHrInicio3.TabIndex = 17
        Me.txtHrInicio3.ValidatingType = GetType(Date)
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(10, 16)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(37, 13)
        Me.Label26.TabIndex = 64
        Me.Label26.Text = "Início:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(123, 16)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(59, 13)
        Me.Label27.TabIndex = 62
        Me.Label27.Text = "Acréscimo:"
        '
        'txtMotivoAcréscimos
        '
        Me.txtMotivoAcréscimos.Location = New System.Drawing.Point(8, 313)
        Me.txtMotivoAcréscimos.Multiline = True
        Me.txtMotivoAcréscimos.Name = "txtMotivoAcréscimos"
        Me.txtMotivoAcréscimos.Size = New System.Drawing.Size(437, 78)
        Me.txtMotivoAcréscimos.TabIndex = 23
        '
        'lblMotivoAcrescimos
        '
        Me.lblMotivoAcrescimos.AutoSize = True
        Me.lblMotivoAcrescimos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMotivoAcrescimos.ForeColor = System.Drawing.Color.White
        Me.lblMotivoAcrescimos.Location = New System.Drawing.Point(5, 297)
        Me.lblMotivoAcrescimos.Name = "lblMotivoAcrescimos"
        Me.lblMotivoAcrescimos.Size = New System.Drawing.Size(189, 13)
        Me.lblMotivoAcrescimos.TabIndex = 42
        Me.lblMotivoAcrescimos.Text = "Motivo dos Acréscimos/Atrasos:"
        '
        'panel3
        '
        Me.panel3.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panel3.Controls.Add(Me.txtSenha)
        Me.panel3.Controls.Add(Me.lblSenha)
        Me.panel3.Controls.Add(Me.txtLogin)
        Me.panel3.Controls.Add(Me.lblLogin)
        Me.panel3.Location = New System.Drawing.Point(8, 397)
        Me.panel3.Name = "panel3"
        Me.panel3.Size = New System.Drawing.Size(437, 44)
        Me.panel3.TabIndex = 19
        '
        'txtSenha
        '
        Me.txtSenha.Location = New System.Drawing.Point(213, 10)
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenha.Size = New System.Drawing.Size(100, 20)
        Me.txtSenha.TabIndex = 25
        Me.txtSenha.UseSystemPasswordChar = True
        '
        'lblSenha
        '
        Me.lblSenha.AutoSize = True
        Me.lblSenha.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSenha.ForeColor = System.Drawing.Color.White
        Me.lblSenha.Location = New System.Drawing.Point(161, 12)
        Me.lblSenha.Name = "lblSenha"
        Me.lblSenha.Size = New System.Drawing.Size(46, 15)
        Me.lblSenha.TabIndex = 21
        Me.lblSenha.Text = "Senha:"
        '
        'txtLogin
        '
        Me.txtLogin.Location = New System.Drawing.Point(55, 10)
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(100, 20)
        Me.txtLogin.TabIndex = 24
        '
        'lblLogin
        '
        Me.lblLogin.AutoSize = True
        Me.lblLogin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogin.ForeColor = System.Drawing.Color.White
        Me.lblLogin.Location = New System.Drawing.Point(8, 12)
        Me.lblLogin.Name = "lblLogin"
        Me.lblLogin.Size = New System.Drawing.Size(41, 15)
        Me.lblLogin.TabIndex = 19
        Me.lblLogin.Text = "Login:"
        '
        'btnCancelar
        '
        Me.btnCancelar.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnCancelar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.FlatAppearance.BorderSize = 0
        Me.btnCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelar.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.ForeColor = System.Drawing.Color.White
        Me.btnCancelar.Location = New System.Drawing.Point(8, 447)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(107, 28)
        Me.btnCancelar.TabIndex = 27
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = False
        '
        'btnInserir
        '
        Me.btnInserir.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnInserir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInserir.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnInserir.FlatAppearance.BorderSize = 0
        Me.btnInserir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInserir.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInserir.ForeColor = System.Drawing.Color.White
        Me.btnInserir.Location = New System.Drawing.Point(338, 447)
        Me.btnInserir.Name = "btnInserir"
        Me.btnInserir.Size = New System.Drawing.Size(107, 28)
        Me.btnInserir.TabIndex = 26
        Me.btnInserir.Text = "Salvar"
        Me.btnInserir.UseVisualStyleBackColor = False
        '
        'txtAcrescimos1
        '
        Me.txtAcrescimos1.Location = New System.Drawing.Point(150, 32)
        Me.txtAcrescimos1.Mask = "99"
        Me.txtAcrescimos1.Name = "txtAcrescimos1"
        Me.txtAcrescimos1.Size = New System.Drawing.Size(22, 20)
        Me.txtAcrescimos1.TabIndex = 76
        '
        'txtAcrescimos2
        '
        Me.txtAcrescimos2.Location = New System.Drawing.Point(151, 32)
        Me.txtAcrescimos2.Mask = "99"
        Me.txtAcrescimos2.Name = "txtAcrescimos2"
        Me.txtAcrescimos2.Size = New System.Drawing.Size(22, 20)
        Me.txtAcrescimos2.TabIndex = 78
        '
        'txtAcrescimos3
        '
        Me.txtAcrescimos3.Location = New System.Drawing.Point(137, 32)
        Me.txtAcrescimos3.Mask = "99"
        Me.txtAcrescimos3.Name = "txtAcrescimos3"
        Me.txtAcrescimos3.Size = New System.Drawing.Size(22, 20)
        Me.txtAcrescimos3.TabIndex = 67
        '
        'txtAcrescimos4
        '
        Me.txtAcrescimos4.Location = New System.Drawing.Point(137, 32)
        Me.txtAcrescimos4.Mask = "99"
        Me.txtAcrescimos4.Name = "txtAcrescimos4"
        Me.txtAcrescimos4.Size = New System.Drawing.Size(22, 20)
        Me.txtAcrescimos4.TabIndex = 67
        '
        'frmFimJogo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(463, 493)
        Me.ControlBox = False
        Me.Controls.Add(Me.panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFimJogo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tempos de Fim de Jogo"
        Me.panel1.ResumeLayout(False)
        Me.panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlProrrogacao.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.panel3.ResumeLayout(False)
        Me.panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents btnCancelar As btnPadrao
    Private WithEvents btnInserir As btnPadrao
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents panel3 As System.Windows.Forms.Panel
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents txtSenha As System.Windows.Forms.TextBox
    Private WithEvents lblSenha As System.Windows.Forms.Label
    Private WithEvents txtLogin As System.Windows.Forms.TextBox
    Private WithEvents lblLogin As System.Windows.Forms.Label
    Friend WithEvents pnlProrrogacao As System.Windows.Forms.Panel
    Friend WithEvents txtMotivoAcréscimos As System.Windows.Forms.TextBox
    Friend WithEvents lblMotivoAcrescimos As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAtrasoVisitante1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtAtrasoMandante1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtEntradaVisitante1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblAtraso As System.Windows.Forms.Label
    Friend WithEvents txtEntradaMandante1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtHrTermino1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtHrInicio1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblAcrescimos1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAtrasoVisitante2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtAtrasoMandante2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEntradaVisitante2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtEntradaMandante2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtHrTermino2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtHrInicio2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtHrTermino4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtHrInicio4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtHrTermino3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtHrInicio3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtAtraso2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtAtraso1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtAcrescimos1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtAcrescimos2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtAcrescimos4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtAcrescimos3 As System.Windows.Forms.MaskedTextBox
End Class
