<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCorVolei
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
        Me.brnSalvar = New System.Windows.Forms.Button()
        Me.pnlTimeA = New System.Windows.Forms.Panel()
        Me.pbVermelhoA = New System.Windows.Forms.PictureBox()
        Me.pbVerdeClaroA = New System.Windows.Forms.PictureBox()
        Me.pbVerdeA = New System.Windows.Forms.PictureBox()
        Me.pbRoxoA = New System.Windows.Forms.PictureBox()
        Me.pbRosaA = New System.Windows.Forms.PictureBox()
        Me.pbPretoA = New System.Windows.Forms.PictureBox()
        Me.pbMarromA = New System.Windows.Forms.PictureBox()
        Me.pbLaranjaA = New System.Windows.Forms.PictureBox()
        Me.pbCinzaA = New System.Windows.Forms.PictureBox()
        Me.pbBrancoA = New System.Windows.Forms.PictureBox()
        Me.pbAzulClaroA = New System.Windows.Forms.PictureBox()
        Me.pbAzulA = New System.Windows.Forms.PictureBox()
        Me.pbAmareloA = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pbVermelhoB = New System.Windows.Forms.PictureBox()
        Me.pbVerdeClaroB = New System.Windows.Forms.PictureBox()
        Me.pbVerdeB = New System.Windows.Forms.PictureBox()
        Me.pbRoxoB = New System.Windows.Forms.PictureBox()
        Me.pbRosaB = New System.Windows.Forms.PictureBox()
        Me.pbPretoB = New System.Windows.Forms.PictureBox()
        Me.pbMarromB = New System.Windows.Forms.PictureBox()
        Me.pbLaranjaB = New System.Windows.Forms.PictureBox()
        Me.pbCinzaB = New System.Windows.Forms.PictureBox()
        Me.pbBrancoB = New System.Windows.Forms.PictureBox()
        Me.pbAzulClaroB = New System.Windows.Forms.PictureBox()
        Me.pbAzulB = New System.Windows.Forms.PictureBox()
        Me.pbAmareloB = New System.Windows.Forms.PictureBox()
        Me.lblTimeA = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblTimeB = New System.Windows.Forms.Label()
        Me.pnlEscolhaA = New System.Windows.Forms.Panel()
        Me.pbTimeA = New System.Windows.Forms.PictureBox()
        Me.pbLiberoA = New System.Windows.Forms.PictureBox()
        Me.lblTimePnlA = New System.Windows.Forms.Label()
        Me.lblLiberoPnlA = New System.Windows.Forms.Label()
        Me.pnlEscolhaB = New System.Windows.Forms.Panel()
        Me.lblLiberoPnlB = New System.Windows.Forms.Label()
        Me.pbLiberoB = New System.Windows.Forms.PictureBox()
        Me.lblTimePnlB = New System.Windows.Forms.Label()
        Me.pbTimeB = New System.Windows.Forms.PictureBox()
        Me.lblInstr = New System.Windows.Forms.Label()
        Me.pnlTimeA.SuspendLayout()
        CType(Me.pbVermelhoA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbVerdeClaroA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbVerdeA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbRoxoA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbRosaA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPretoA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbMarromA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLaranjaA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCinzaA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBrancoA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbAzulClaroA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbAzulA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbAmareloA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.pbVermelhoB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbVerdeClaroB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbVerdeB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbRoxoB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbRosaB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPretoB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbMarromB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLaranjaB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCinzaB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBrancoB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbAzulClaroB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbAzulB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbAmareloB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlEscolhaA.SuspendLayout()
        CType(Me.pbTimeA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLiberoA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEscolhaB.SuspendLayout()
        CType(Me.pbLiberoB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTimeB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'brnSalvar
        '
        Me.brnSalvar.BackColor = System.Drawing.Color.White
        Me.brnSalvar.Location = New System.Drawing.Point(927, 549)
        Me.brnSalvar.Name = "brnSalvar"
        Me.brnSalvar.Size = New System.Drawing.Size(75, 23)
        Me.brnSalvar.TabIndex = 18
        Me.brnSalvar.Text = "Salvar"
        Me.brnSalvar.UseVisualStyleBackColor = False
        '
        'pnlTimeA
        '
        Me.pnlTimeA.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlTimeA.Controls.Add(Me.pbVermelhoA)
        Me.pnlTimeA.Controls.Add(Me.pbVerdeClaroA)
        Me.pnlTimeA.Controls.Add(Me.pbVerdeA)
        Me.pnlTimeA.Controls.Add(Me.pbRoxoA)
        Me.pnlTimeA.Controls.Add(Me.pbRosaA)
        Me.pnlTimeA.Controls.Add(Me.pbPretoA)
        Me.pnlTimeA.Controls.Add(Me.pbMarromA)
        Me.pnlTimeA.Controls.Add(Me.pbLaranjaA)
        Me.pnlTimeA.Controls.Add(Me.pbCinzaA)
        Me.pnlTimeA.Controls.Add(Me.pbBrancoA)
        Me.pnlTimeA.Controls.Add(Me.pbAzulClaroA)
        Me.pnlTimeA.Controls.Add(Me.pbAzulA)
        Me.pnlTimeA.Controls.Add(Me.pbAmareloA)
        Me.pnlTimeA.Location = New System.Drawing.Point(6, 121)
        Me.pnlTimeA.Name = "pnlTimeA"
        Me.pnlTimeA.Size = New System.Drawing.Size(495, 425)
        Me.pnlTimeA.TabIndex = 19
        '
        'pbVermelhoA
        '
        Me.pbVermelhoA.BackColor = System.Drawing.Color.Silver
        Me.pbVermelhoA.BackgroundImage = My.Resources.Resources.Vermelho
        Me.pbVermelhoA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbVermelhoA.Location = New System.Drawing.Point(8, 320)
        Me.pbVermelhoA.Name = "pbVermelhoA"
        Me.pbVermelhoA.Size = New System.Drawing.Size(105, 100)
        Me.pbVermelhoA.TabIndex = 12
        Me.pbVermelhoA.TabStop = False
        '
        'pbVerdeClaroA
        '
        Me.pbVerdeClaroA.BackColor = System.Drawing.Color.Silver
        Me.pbVerdeClaroA.BackgroundImage = My.Resources.Resources.VerdeClaro
        Me.pbVerdeClaroA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbVerdeClaroA.Location = New System.Drawing.Point(381, 215)
        Me.pbVerdeClaroA.Name = "pbVerdeClaroA"
        Me.pbVerdeClaroA.Size = New System.Drawing.Size(105, 100)
        Me.pbVerdeClaroA.TabIndex = 11
        Me.pbVerdeClaroA.TabStop = False
        '
        'pbVerdeA
        '
        Me.pbVerdeA.BackColor = System.Drawing.Color.Silver
        Me.pbVerdeA.BackgroundImage = My.Resources.Resources.Verde
        Me.pbVerdeA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbVerdeA.Location = New System.Drawing.Point(256, 215)
        Me.pbVerdeA.Name = "pbVerdeA"
        Me.pbVerdeA.Size = New System.Drawing.Size(105, 100)
        Me.pbVerdeA.TabIndex = 10
        Me.pbVerdeA.TabStop = False
        '
        'pbRoxoA
        '
        Me.pbRoxoA.BackColor = System.Drawing.Color.Silver
        Me.pbRoxoA.BackgroundImage = My.Resources.Resources.Roxo
        Me.pbRoxoA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbRoxoA.Location = New System.Drawing.Point(133, 215)
        Me.pbRoxoA.Name = "pbRoxoA"
        Me.pbRoxoA.Size = New System.Drawing.Size(105, 100)
        Me.pbRoxoA.TabIndex = 9
        Me.pbRoxoA.TabStop = False
        '
        'pbRosaA
        '
        Me.pbRosaA.BackColor = System.Drawing.Color.Silver
        Me.pbRosaA.BackgroundImage = My.Resources.Resources.Rosa
        Me.pbRosaA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbRosaA.Location = New System.Drawing.Point(8, 215)
        Me.pbRosaA.Name = "pbRosaA"
        Me.pbRosaA.Size = New System.Drawing.Size(105, 100)
        Me.pbRosaA.TabIndex = 8
        Me.pbRosaA.TabStop = False
        '
        'pbPretoA
        '
        Me.pbPretoA.BackColor = System.Drawing.Color.Silver
        Me.pbPretoA.BackgroundImage = My.Resources.Resources.Preto
        Me.pbPretoA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbPretoA.Location = New System.Drawing.Point(381, 110)
        Me.pbPretoA.Name = "pbPretoA"
        Me.pbPretoA.Size = New System.Drawing.Size(105, 100)
        Me.pbPretoA.TabIndex = 7
        Me.pbPretoA.TabStop = False
        '
        'pbMarromA
        '
        Me.pbMarromA.BackColor = System.Drawing.Color.Silver
        Me.pbMarromA.BackgroundImage = My.Resources.Resources.Marrom
        Me.pbMarromA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbMarromA.Location = New System.Drawing.Point(256, 110)
        Me.pbMarromA.Name = "pbMarromA"
        Me.pbMarromA.Size = New System.Drawing.Size(105, 100)
        Me.pbMarromA.TabIndex = 6
        Me.pbMarromA.TabStop = False
        '
        'pbLaranjaA
        '
        Me.pbLaranjaA.BackColor = System.Drawing.Color.Silver
        Me.pbLaranjaA.BackgroundImage = My.Resources.Resources.Laranja
        Me.pbLaranjaA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbLaranjaA.Location = New System.Drawing.Point(133, 110)
        Me.pbLaranjaA.Name = "pbLaranjaA"
        Me.pbLaranjaA.Size = New System.Drawing.Size(105, 100)
        Me.pbLaranjaA.TabIndex = 5
        Me.pbLaranjaA.TabStop = False
        '
        'pbCinzaA
        '
        Me.pbCinzaA.BackColor = System.Drawing.Color.Silver
        Me.pbCinzaA.BackgroundImage = My.Resources.Resources.Cinza
        Me.pbCinzaA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbCinzaA.Location = New System.Drawing.Point(8, 110)
        Me.pbCinzaA.Name = "pbCinzaA"
        Me.pbCinzaA.Size = New System.Drawing.Size(105, 100)
        Me.pbCinzaA.TabIndex = 4
        Me.pbCinzaA.TabStop = False
        '
        'pbBrancoA
        '
        Me.pbBrancoA.BackColor = System.Drawing.Color.Silver
        Me.pbBrancoA.BackgroundImage = My.Resources.Resources.Branco
        Me.pbBrancoA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbBrancoA.Location = New System.Drawing.Point(381, 5)
        Me.pbBrancoA.Name = "pbBrancoA"
        Me.pbBrancoA.Size = New System.Drawing.Size(105, 100)
        Me.pbBrancoA.TabIndex = 3
        Me.pbBrancoA.TabStop = False
        '
        'pbAzulClaroA
        '
        Me.pbAzulClaroA.BackColor = System.Drawing.Color.Silver
        Me.pbAzulClaroA.BackgroundImage = My.Resources.Resources.AzulClaro
        Me.pbAzulClaroA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbAzulClaroA.Location = New System.Drawing.Point(256, 5)
        Me.pbAzulClaroA.Name = "pbAzulClaroA"
        Me.pbAzulClaroA.Size = New System.Drawing.Size(105, 100)
        Me.pbAzulClaroA.TabIndex = 2
        Me.pbAzulClaroA.TabStop = False
        '
        'pbAzulA
        '
        Me.pbAzulA.BackColor = System.Drawing.Color.Silver
        Me.pbAzulA.BackgroundImage = My.Resources.Resources.Azul
        Me.pbAzulA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbAzulA.Location = New System.Drawing.Point(133, 5)
        Me.pbAzulA.Name = "pbAzulA"
        Me.pbAzulA.Size = New System.Drawing.Size(105, 100)
        Me.pbAzulA.TabIndex = 1
        Me.pbAzulA.TabStop = False
        '
        'pbAmareloA
        '
        Me.pbAmareloA.BackColor = System.Drawing.Color.Silver
        Me.pbAmareloA.BackgroundImage = My.Resources.Resources.Amarelo
        Me.pbAmareloA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbAmareloA.Location = New System.Drawing.Point(8, 5)
        Me.pbAmareloA.Name = "pbAmareloA"
        Me.pbAmareloA.Size = New System.Drawing.Size(105, 100)
        Me.pbAmareloA.TabIndex = 0
        Me.pbAmareloA.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Controls.Add(Me.pbVermelhoB)
        Me.Panel1.Controls.Add(Me.pbVerdeClaroB)
        Me.Panel1.Controls.Add(Me.pbVerdeB)
        Me.Panel1.Controls.Add(Me.pbRoxoB)
        Me.Panel1.Controls.Add(Me.pbRosaB)
        Me.Panel1.Controls.Add(Me.pbPretoB)
        Me.Panel1.Controls.Add(Me.pbMarromB)
        Me.Panel1.Controls.Add(Me.pbLaranjaB)
        Me.Panel1.Controls.Add(Me.pbCinzaB)
        Me.Panel1.Controls.Add(Me.pbBrancoB)
        Me.Panel1.Controls.Add(Me.pbAzulClaroB)
        Me.Panel1.Controls.Add(Me.pbAzulB)
        Me.Panel1.Controls.Add(Me.pbAmareloB)
        Me.Panel1.Location = New System.Drawing.Point(507, 121)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(495, 425)
        Me.Panel1.TabIndex = 20
        '
        'pbVermelhoB
        '
        Me.pbVermelhoB.BackColor = System.Drawing.Color.Silver
        Me.pbVermelhoB.BackgroundImage = My.Resources.Resources.Vermelho
        Me.pbVermelhoB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbVermelhoB.Location = New System.Drawing.Point(8, 320)
        Me.pbVermelhoB.Name = "pbVermelhoB"
        Me.pbVermelhoB.Size = New System.Drawing.Size(105, 100)
        Me.pbVermelhoB.TabIndex = 25
        Me.pbVermelhoB.TabStop = False
        '
        'pbVerdeClaroB
        '
        Me.pbVerdeClaroB.BackColor = System.Drawing.Color.Silver
        Me.pbVerdeClaroB.BackgroundImage = My.Resources.Resources.VerdeClaro
        Me.pbVerdeClaroB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbVerdeClaroB.Location = New System.Drawing.Point(381, 215)
        Me.pbVerdeClaroB.Name = "pbVerdeClaroB"
        Me.pbVerdeClaroB.Size = New System.Drawing.Size(105, 100)
        Me.pbVerdeClaroB.TabIndex = 24
        Me.pbVerdeClaroB.TabStop = False
        '
        'pbVerdeB
        '
        Me.pbVerdeB.BackColor = System.Drawing.Color.Silver
        Me.pbVerdeB.BackgroundImage = My.Resources.Resources.Verde
        Me.pbVerdeB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbVerdeB.Location = New System.Drawing.Point(256, 215)
        Me.pbVerdeB.Name = "pbVerdeB"
        Me.pbVerdeB.Size = New System.Drawing.Size(105, 100)
        Me.pbVerdeB.TabIndex = 23
        Me.pbVerdeB.TabStop = False
        '
        'pbRoxoB
        '
        Me.pbRoxoB.BackColor = System.Drawing.Color.Silver
        Me.pbRoxoB.BackgroundImage = My.Resources.Resources.Roxo
        Me.pbRoxoB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbRoxoB.Location = New System.Drawing.Point(133, 215)
        Me.pbRoxoB.Name = "pbRoxoB"
        Me.pbRoxoB.Size = New System.Drawing.Size(105, 100)
        Me.pbRoxoB.TabIndex = 22
        Me.pbRoxoB.TabStop = False
        '
        'pbRosaB
        '
        Me.pbRosaB.BackColor = System.Drawing.Color.Silver
        Me.pbRosaB.BackgroundImage = My.Resources.Resources.Rosa
        Me.pbRosaB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbRosaB.Location = New System.Drawing.Point(8, 215)
        Me.pbRosaB.Name = "pbRosaB"
        Me.pbRosaB.Size = New System.Drawing.Size(105, 100)
        Me.pbRosaB.TabIndex = 21
        Me.pbRosaB.TabStop = False
        '
        'pbPretoB
        '
        Me.pbPretoB.BackColor = System.Drawing.Color.Silver
        Me.pbPretoB.BackgroundImage = My.Resources.Resources.Preto
        Me.pbPretoB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbPretoB.Location = New System.Drawing.Point(381, 110)
        Me.pbPretoB.Name = "pbPretoB"
        Me.pbPretoB.Size = New System.Drawing.Size(105, 100)
        Me.pbPretoB.TabIndex = 20
        Me.pbPretoB.TabStop = False
        '
        'pbMarromB
        '
        Me.pbMarromB.BackColor = System.Drawing.Color.Silver
        Me.pbMarromB.BackgroundImage = My.Resources.Resources.Marrom
        Me.pbMarromB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbMarromB.Location = New System.Drawing.Point(256, 110)
        Me.pbMarromB.Name = "pbMarromB"
        Me.pbMarromB.Size = New System.Drawing.Size(105, 100)
        Me.pbMarromB.TabIndex = 19
        Me.pbMarromB.TabStop = False
        '
        'pbLaranjaB
        '
        Me.pbLaranjaB.BackColor = System.Drawing.Color.Silver
        Me.pbLaranjaB.BackgroundImage = My.Resources.Resources.Laranja
        Me.pbLaranjaB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbLaranjaB.Location = New System.Drawing.Point(133, 110)
        Me.pbLaranjaB.Name = "pbLaranjaB"
        Me.pbLaranjaB.Size = New System.Drawing.Size(105, 100)
        Me.pbLaranjaB.TabIndex = 18
        Me.pbLaranjaB.TabStop = False
        '
        'pbCinzaB
        '
        Me.pbCinzaB.BackColor = System.Drawing.Color.Silver
        Me.pbCinzaB.BackgroundImage = My.Resources.Resources.Cinza
        Me.pbCinzaB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbCinzaB.Location = New System.Drawing.Point(8, 110)
        Me.pbCinzaB.Name = "pbCinzaB"
        Me.pbCinzaB.Size = New System.Drawing.Size(105, 100)
        Me.pbCinzaB.TabIndex = 17
        Me.pbCinzaB.TabStop = False
        '
        'pbBrancoB
        '
        Me.pbBrancoB.BackColor = System.Drawing.Color.Silver
        Me.pbBrancoB.BackgroundImage = My.Resources.Resources.Branco
        Me.pbBrancoB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbBrancoB.Location = New System.Drawing.Point(381, 5)
        Me.pbBrancoB.Name = "pbBrancoB"
        Me.pbBrancoB.Size = New System.Drawing.Size(105, 100)
        Me.pbBrancoB.TabIndex = 16
        Me.pbBrancoB.TabStop = False
        '
        'pbAzulClaroB
        '
        Me.pbAzulClaroB.BackColor = System.Drawing.Color.Silver
        Me.pbAzulClaroB.BackgroundImage = My.Resources.Resources.AzulClaro
        Me.pbAzulClaroB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbAzulClaroB.Location = New System.Drawing.Point(256, 5)
        Me.pbAzulClaroB.Name = "pbAzulClaroB"
        Me.pbAzulClaroB.Size = New System.Drawing.Size(105, 100)
        Me.pbAzulClaroB.TabIndex = 15
        Me.pbAzulClaroB.TabStop = False
        '
        'pbAzulB
        '
        Me.pbAzulB.BackColor = System.Drawing.Color.Silver
        Me.pbAzulB.BackgroundImage = My.Resources.Resources.Azul
        Me.pbAzulB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbAzulB.Location = New System.Drawing.Point(133, 5)
        Me.pbAzulB.Name = "pbAzulB"
        Me.pbAzulB.Size = New System.Drawing.Size(105, 100)
        Me.pbAzulB.TabIndex = 14
        Me.pbAzulB.TabStop = False
        '
        'pbAmareloB
        '
        Me.pbAmareloB.BackColor = System.Drawing.Color.Silver
        Me.pbAmareloB.BackgroundImage = My.Resources.Resources.Amarelo
        Me.pbAmareloB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbAmareloB.Location = New System.Drawing.Point(8, 5)
        Me.pbAmareloB.Name = "pbAmareloB"
        Me.pbAmareloB.Size = New System.Drawing.Size(105, 100)
        Me.pbAmareloB.TabIndex = 13
        Me.pbAmareloB.TabStop = False
        '
        'lblTimeA
        '
        Me.lblTimeA.Font = New System.Drawing.Font("Microsoft Sans Serif", 17.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeA.ForeColor = System.Drawing.Color.White
        Me.lblTimeA.Location = New System.Drawing.Point(0, 1)
        Me.lblTimeA.Name = "lblTimeA"
        Me.lblTimeA.Size = New System.Drawing.Size(276, 29)
        Me.lblTimeA.TabIndex = 21
        Me.lblTimeA.Text = "lblTimeA"
        Me.lblTimeA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblTimeA)
        Me.Panel2.Location = New System.Drawing.Point(117, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(276, 32)
        Me.Panel2.TabIndex = 23
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblTimeB)
        Me.Panel3.Location = New System.Drawing.Point(619, 1)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(276, 32)
        Me.Panel3.TabIndex = 24
        '
        'lblTimeB
        '
        Me.lblTimeB.Font = New System.Drawing.Font("Microsoft Sans Serif", 17.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeB.ForeColor = System.Drawing.Color.White
        Me.lblTimeB.Location = New System.Drawing.Point(0, 1)
        Me.lblTimeB.Name = "lblTimeB"
        Me.lblTimeB.Size = New System.Drawing.Size(276, 29)
        Me.lblTimeB.TabIndex = 21
        Me.lblTimeB.Text = "lblTimeB"
        Me.lblTimeB.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlEscolhaA
        '
        Me.pnlEscolhaA.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlEscolhaA.Controls.Add(Me.lblLiberoPnlA)
        Me.pnlEscolhaA.Controls.Add(Me.pbLiberoA)
        Me.pnlEscolhaA.Controls.Add(Me.lblTimePnlA)
        Me.pnlEscolhaA.Controls.Add(Me.pbTimeA)
        Me.pnlEscolhaA.Location = New System.Drawing.Point(184, 39)
        Me.pnlEscolhaA.Name = "pnlEscolhaA"
        Me.pnlEscolhaA.Size = New System.Drawing.Size(140, 78)
        Me.pnlEscolhaA.TabIndex = 20
        '
        'pbTimeA
        '
        Me.pbTimeA.BackColor = System.Drawing.Color.Silver
        Me.pbTimeA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbTimeA.Location = New System.Drawing.Point(4, 1)
        Me.pbTimeA.Name = "pbTimeA"
        Me.pbTimeA.Size = New System.Drawing.Size(60, 60)
        Me.pbTimeA.TabIndex = 0
        Me.pbTimeA.TabStop = False
        '
        'pbLiberoA
        '
        Me.pbLiberoA.BackColor = System.Drawing.Color.Silver
        Me.pbLiberoA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbLiberoA.Location = New System.Drawing.Point(76, 1)
        Me.pbLiberoA.Name = "pbLiberoA"
        Me.pbLiberoA.Size = New System.Drawing.Size(60, 60)
        Me.pbLiberoA.TabIndex = 1
        Me.pbLiberoA.TabStop = False
        '
        'lblTimePnlA
        '
        Me.lblTimePnlA.AutoSize = True
        Me.lblTimePnlA.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimePnlA.ForeColor = System.Drawing.Color.White
        Me.lblTimePnlA.Location = New System.Drawing.Point(13, 62)
        Me.lblTimePnlA.Name = "lblTimePnlA"
        Me.lblTimePnlA.Size = New System.Drawing.Size(35, 13)
        Me.lblTimePnlA.TabIndex = 25
        Me.lblTimePnlA.Text = "TIME"
        '
        'lblLiberoPnlA
        '
        Me.lblLiberoPnlA.AutoSize = True
        Me.lblLiberoPnlA.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLiberoPnlA.ForeColor = System.Drawing.Color.White
        Me.lblLiberoPnlA.Location = New System.Drawing.Point(80, 62)
        Me.lblLiberoPnlA.Name = "lblLiberoPnlA"
        Me.lblLiberoPnlA.Size = New System.Drawing.Size(51, 13)
        Me.lblLiberoPnlA.TabIndex = 26
        Me.lblLiberoPnlA.Text = "LIBERO"
        '
        'pnlEscolhaB
        '
        Me.pnlEscolhaB.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlEscolhaB.Controls.Add(Me.lblLiberoPnlB)
        Me.pnlEscolhaB.Controls.Add(Me.pbLiberoB)
        Me.pnlEscolhaB.Controls.Add(Me.lblTimePnlB)
        Me.pnlEscolhaB.Controls.Add(Me.pbTimeB)
        Me.pnlEscolhaB.Location = New System.Drawing.Point(684, 39)
        Me.pnlEscolhaB.Name = "pnlEscolhaB"
        Me.pnlEscolhaB.Size = New System.Drawing.Size(140, 78)
        Me.pnlEscolhaB.TabIndex = 27
        '
        'lblLiberoPnlB
        '
        Me.lblLiberoPnlB.AutoSize = True
        Me.lblLiberoPnlB.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLiberoPnlB.ForeColor = System.Drawing.Color.White
        Me.lblLiberoPnlB.Location = New System.Drawing.Point(80, 62)
        Me.lblLiberoPnlB.Name = "lblLiberoPnlB"
        Me.lblLiberoPnlB.Size = New System.Drawing.Size(51, 13)
        Me.lblLiberoPnlB.TabIndex = 26
        Me.lblLiberoPnlB.Text = "LIBERO"
        '
        'pbLiberoB
        '
        Me.pbLiberoB.BackColor = System.Drawing.Color.Silver
        Me.pbLiberoB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbLiberoB.Location = New System.Drawing.Point(76, 1)
        Me.pbLiberoB.Name = "pbLiberoB"
        Me.pbLiberoB.Size = New System.Drawing.Size(60, 60)
        Me.pbLiberoB.TabIndex = 1
        Me.pbLiberoB.TabStop = False
        '
        'lblTimePnlB
        '
        Me.lblTimePnlB.AutoSize = True
        Me.lblTimePnlB.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimePnlB.ForeColor = System.Drawing.Color.White
        Me.lblTimePnlB.Location = New System.Drawing.Point(13, 62)
        Me.lblTimePnlB.Name = "lblTimePnlB"
        Me.lblTimePnlB.Size = New System.Drawing.Size(35, 13)
        Me.lblTimePnlB.TabIndex = 25
        Me.lblTimePnlB.Text = "TIME"
        '
        'pbTimeB
        '
        Me.pbTimeB.BackColor = System.Drawing.Color.Silver
        Me.pbTimeB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbTimeB.Location = New System.Drawing.Point(4, 1)
        Me.pbTimeB.Name = "pbTimeB"
        Me.pbTimeB.Size = New System.Drawing.Size(60, 60)
        Me.pbTimeB.TabIndex = 0
        Me.pbTimeB.TabStop = False
        '
        'lblInstr
        '
        Me.lblInstr.ForeColor = System.Drawing.Color.Red
        Me.lblInstr.Location = New System.Drawing.Point(403, 40)
        Me.lblInstr.Name = "lblInstr"
        Me.lblInstr.Size = New System.Drawing.Size(209, 41)
        Me.lblInstr.TabIndex = 28
        Me.lblInstr.Text = "Clique na imagem selecionada para desfazer uma escolha de Time/Libero"
        Me.lblInstr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmCorVolei
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1008, 575)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblInstr)
        Me.Controls.Add(Me.pnlEscolhaB)
        Me.Controls.Add(Me.pnlEscolhaA)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlTimeA)
        Me.Controls.Add(Me.brnSalvar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCorVolei"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cores"
        Me.pnlTimeA.ResumeLayout(False)
        CType(Me.pbVermelhoA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbVerdeClaroA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbVerdeA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRoxoA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRosaA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPretoA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbMarromA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLaranjaA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCinzaA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBrancoA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbAzulClaroA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbAzulA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbAmareloA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.pbVermelhoB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbVerdeClaroB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbVerdeB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRoxoB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRosaB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPretoB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbMarromB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLaranjaB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCinzaB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBrancoB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbAzulClaroB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbAzulB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbAmareloB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.pnlEscolhaA.ResumeLayout(False)
        Me.pnlEscolhaA.PerformLayout()
        CType(Me.pbTimeA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLiberoA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEscolhaB.ResumeLayout(False)
        Me.pnlEscolhaB.PerformLayout()
        CType(Me.pbLiberoB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTimeB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents brnSalvar As System.Windows.Forms.Button
    Friend WithEvents pnlTimeA As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pbVermelhoA As System.Windows.Forms.PictureBox
    Friend WithEvents pbVerdeClaroA As System.Windows.Forms.PictureBox
    Friend WithEvents pbVerdeA As System.Windows.Forms.PictureBox
    Friend WithEvents pbRoxoA As System.Windows.Forms.PictureBox
    Friend WithEvents pbRosaA As System.Windows.Forms.PictureBox
    Friend WithEvents pbPretoA As System.Windows.Forms.PictureBox
    Friend WithEvents pbMarromA As System.Windows.Forms.PictureBox
    Friend WithEvents pbLaranjaA As System.Windows.Forms.PictureBox
    Friend WithEvents pbCinzaA As System.Windows.Forms.PictureBox
    Friend WithEvents pbBrancoA As System.Windows.Forms.PictureBox
    Friend WithEvents pbAzulClaroA As System.Windows.Forms.PictureBox
    Friend WithEvents pbAzulA As System.Windows.Forms.PictureBox
    Friend WithEvents pbAmareloA As System.Windows.Forms.PictureBox
    Friend WithEvents pbVermelhoB As System.Windows.Forms.PictureBox
    Friend WithEvents pbVerdeClaroB As System.Windows.Forms.PictureBox
    Friend WithEvents pbVerdeB As System.Windows.Forms.PictureBox
    Friend WithEvents pbRoxoB As System.Windows.Forms.PictureBox
    Friend WithEvents pbRosaB As System.Windows.Forms.PictureBox
    Friend WithEvents pbPretoB As System.Windows.Forms.PictureBox
    Friend WithEvents pbMarromB As System.Windows.Forms.PictureBox
    Friend WithEvents pbLaranjaB As System.Windows.Forms.PictureBox
    Friend WithEvents pbCinzaB As System.Windows.Forms.PictureBox
    Friend WithEvents pbBrancoB As System.Windows.Forms.PictureBox
    Friend WithEvents pbAzulClaroB As System.Windows.Forms.PictureBox
    Friend WithEvents pbAzulB As System.Windows.Forms.PictureBox
    Friend WithEvents pbAmareloB As System.Windows.Forms.PictureBox
    Friend WithEvents lblTimeA As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblTimeB As System.Windows.Forms.Label
    Friend WithEvents pnlEscolhaA As System.Windows.Forms.Panel
    Friend WithEvents pbLiberoA As System.Windows.Forms.PictureBox
    Friend WithEvents pbTimeA As System.Windows.Forms.PictureBox
    Friend WithEvents lblTimePnlA As System.Windows.Forms.Label
    Friend WithEvents lblLiberoPnlA As System.Windows.Forms.Label
    Friend WithEvents pnlEscolhaB As System.Windows.Forms.Panel
    Friend WithEvents lblLiberoPnlB As System.Windows.Forms.Label
    Friend WithEvents pbLiberoB As System.Windows.Forms.PictureBox
    Friend WithEvents lblTimePnlB As System.Windows.Forms.Label
    Friend WithEvents pbTimeB As System.Windows.Forms.PictureBox
    Friend WithEvents lblInstr As System.Windows.Forms.Label
End Class
