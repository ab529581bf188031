<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucSumula
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim DsJogo As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsEquipeCasa As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsJogadoresCasa As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsEquipeVisitante As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsJogadoresVisitante As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsResultadoJogo As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsComissaoCasa As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsComissaoVisitante As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsGolsCasa As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsGolsVisitante As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsIniciantesCasa As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsIniciantesVisitante As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsPedidoTempoVisitante As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsPedidoTempo As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsPontuacaoPeriodo As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsInfoCasa As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsInfoVisitante As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsCabecalho As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim PontosSaqueA1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim PontosSaqueA2 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim PontosSaqueA3 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim PontosSaqueA4 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim PontosSaqueXX5 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim PontosSaqueB1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim PontosSaqueB2 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim PontosSaqueB3 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim PontosSaqueB4 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim PontosSaqueXXX5 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim PontosSaqueX5 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim SubsSets1A As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim SubsSets1B As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim SubsSets2A As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim SubsSets2B As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim SubsSets3A As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim SubsSets3B As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim SubsSets4A As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim SubsSets4B As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim SubsSets5X As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim SubsSets5XX As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim SubsSets5XXX As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsSancoes As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsObservacao As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsComissao As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsLiberoCasa As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsLiberoVisitante As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsResultadoSet As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsPedidoTempoVolei As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ContagemPontosA1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ContagemPontosA2 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ContagemPontosA3 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ContagemPontosA4 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ContagemPontosB1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ContagemPontosB2 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ContagemPontosB3 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ContagemPontosB4 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ContagemPontosX As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ContagemPontosXX As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ContagemPontosXXX As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsContagemPontosCasa1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsContagemPontosVisitante1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsContagemPontosCasa2 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsContagemPontosVisitante2 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsContagemPontosCasa3 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsContagemPontosVisitante3 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsContagemPontosCasa4 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsContagemPontosVisitante4 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsArbitragem As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsCronologia As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsSubstitutosMandante As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsSubstitutosVisitante As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsComissaoTecnica As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsGols As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsCartoesAmarelos As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsCartoesVermelhos As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsObsFutebol As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsSubstituicoes As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsColetivaMandante As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsColetivaVisitante As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsFaltasIndividuais As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsComissaoCasaFut7 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DsComissaoVisitanteFut7 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Me.JogoCampeonatoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EquipeCasaBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.JogadorCasaBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EquipeVisitanteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.JogadorVisitanteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ResultadoJogoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ComissaoCasa = New System.Windows.Forms.BindingSource(Me.components)
        Me.ComissaoVisitante = New System.Windows.Forms.BindingSource(Me.components)
        Me.PedidoTempoVisitantebindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PedidoTempobindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PontuacaoPeriodobindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GolsCasa = New System.Windows.Forms.BindingSource(Me.components)
        Me.GolsVisitante = New System.Windows.Forms.BindingSource(Me.components)
        Me.IniciantesCasa = New System.Windows.Forms.BindingSource(Me.components)
        Me.IniciantesVisitante = New System.Windows.Forms.BindingSource(Me.components)
        Me.InfoCasa = New System.Windows.Forms.BindingSource(Me.components)
        Me.InfoVisitante = New System.Windows.Forms.BindingSource(Me.components)
        Me.Cabecalho = New System.Windows.Forms.BindingSource(Me.components)
        Me.PontosSaqueA1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.PontosSaqueA2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.PontosSaqueA3 = New System.Windows.Forms.BindingSource(Me.components)
        Me.PontosSaqueA4 = New System.Windows.Forms.BindingSource(Me.components)
        Me.PontosSaqueXX5 = New System.Windows.Forms.BindingSource(Me.components)
        Me.PontosSaqueB1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.PontosSaqueB2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.PontosSaqueB3 = New System.Windows.Forms.BindingSource(Me.components)
        Me.PontosSaqueB4 = New System.Windows.Forms.BindingSource(Me.components)
        Me.PontosSaqueXXX5 = New System.Windows.Forms.BindingSource(Me.components)
        Me.PontosSaqueX5 = New System.Windows.Forms.BindingSource(Me.components)
        Me.SubsSets1A = New System.Windows.Forms.BindingSource(Me.components)
        Me.SubsSets1B = New System.Windows.Forms.BindingSource(Me.components)
        Me.SubsSets2A = New System.Windows.Forms.BindingSource(Me.components)
        Me.SubsSets2B = New System.Windows.Forms.BindingSource(Me.components)
        Me.SubsSets3A = New System.Windows.Forms.BindingSource(Me.components)
        Me.SubsSets3B = New System.Windows.Forms.BindingSource(Me.components)
        Me.SubsSets4A = New System.Windows.Forms.BindingSource(Me.components)
        Me.SubsSets4B = New System.Windows.Forms.BindingSource(Me.components)
        Me.SubsSets5X = New System.Windows.Forms.BindingSource(Me.components)
        Me.SubsSets5XX = New System.Windows.Forms.BindingSource(Me.components)
        Me.SubsSets5XXX = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsSancoes = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsObservacao = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsComissao = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsLiberoCasa = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsLiberoVisitante = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsResultadoSet = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsPedidoTempoVolei = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContagemPontosA1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContagemPontosA2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContagemPontosA3 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContagemPontosA4 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContagemPontosB1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContagemPontosB2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContagemPontosB3 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContagemPontosB4 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContagemPontosX = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContagemPontosXX = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContagemPontosXXX = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContagemPontosCasa1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContagemPontosVisitante1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContagemPontosCasa2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContagemPontosVisitante2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContagemPontosCasa3 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContagemPontosVisitante3 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContagemPontosCasa4 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContagemPontosVisitante4 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ArbitragemBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CronologiaBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SubstitutosMandanteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SubstitutosVisitanteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ComissaoTecnicaFutebolBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GolsFutebolBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CartoesAmarelosFutebolBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CartoesVermelhosFutebolBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ObservacoesFutebolBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SubstituicoesFutebolBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ColetivaMandanteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ColetivaVisitanteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.FaltasIndividuaisBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ComissaoTecnicaMandanteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ComissaoTecnicaVisitanteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.rvSumula = New Microsoft.Reporting.WinForms.ReportViewer()
        CType(Me.JogoCampeonatoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EquipeCasaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.JogadorCasaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EquipeVisitanteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.JogadorVisitanteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResultadoJogoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComissaoCasa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComissaoVisitante, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PedidoTempoVisitantebindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PedidoTempobindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PontuacaoPeriodobindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GolsCasa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GolsVisitante, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IniciantesCasa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IniciantesVisitante, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InfoCasa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InfoVisitante, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cabecalho, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PontosSaqueA1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PontosSaqueA2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PontosSaqueA3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PontosSaqueA4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PontosSaqueXX5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PontosSaqueB1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PontosSaqueB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PontosSaqueB3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PontosSaqueB4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PontosSaqueXXX5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PontosSaqueX5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SubsSets1A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SubsSets1B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SubsSets2A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SubsSets2B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SubsSets3A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SubsSets3B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SubsSets4A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SubsSets4B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SubsSets5X, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SubsSets5XX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SubsSets5XXX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsSancoes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsObservacao, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsComissao, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsLiberoCasa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsLiberoVisitante, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsResultadoSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsPedidoTempoVolei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContagemPontosA1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContagemPontosA2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContagemPontosA3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContagemPontosA4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContagemPontosB1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContagemPontosB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContagemPontosB3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContagemPontosB4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContagemPontosX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContagemPontosXX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContagemPontosXXX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContagemPontosCasa1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContagemPontosVisitante1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContagemPontosCasa2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContagemPontosVisitante2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContagemPontosCasa3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContagemPontosVisitante3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContagemPontosCasa4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContagemPontosVisitante4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArbitragemBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CronologiaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SubstitutosMandanteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SubstitutosVisitanteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComissaoTecnicaFutebolBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GolsFutebolBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CartoesAmarelosFutebolBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CartoesVermelhosFutebolBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ObservacoesFutebolBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SubstituicoesFutebolBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColetivaMandanteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColetivaVisitanteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FaltasIndividuaisBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComissaoTecnicaMandanteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComissaoTecnicaVisitanteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rvSumula
        '
        Me.rvSumula.Dock = System.Windows.Forms.DockStyle.Fill
        DsJogo.Name = "DsJogo"
        DsJogo.Value = Me.JogoCampeonatoBindingSource
        DsEquipeCasa.Name = "DsEquipeCasa"
        DsEquipeCasa.Value = Me.EquipeCasaBindingSource
        DsJogadoresCasa.Name = "DsJogadoresCasa"
        DsJogadoresCasa.Value = Me.JogadorCasaBindingSource
        DsEquipeVisitante.Name = "DsEquipeVisitante"
        DsEquipeVisitante.Value = Me.EquipeVisitanteBindingSource
        DsJogadoresVisitante.Name = "DsJogadoresVisitante"
        DsJogadoresVisitante.Value = Me.JogadorVisitanteBindingSource
        DsResultadoJogo.Name = "DsResultadoJogo"
        DsResultadoJogo.Value = Me.ResultadoJogoBindingSource
        DsComissaoCasa.Name = "DsComissaoCasa"
        DsComissaoCasa.Value = Me.ComissaoCasa
        DsComissaoVisitante.Name = "DsComissaoVisitante"
        DsComissaoVisitante.Value = Me.ComissaoVisitante
        DsGolsCasa.Name = "DsGolsCasa"
        DsGolsCasa.Value = Me.GolsCasa
        DsGolsVisitante.Name = "DsGolsVisitante"
        DsGolsVisitante.Value = Me.GolsVisitante
        DsIniciantesCasa.Name = "DsIniciantesCasa"
        DsIniciantesCasa.Value = Me.IniciantesCasa
        DsIniciantesVisitante.Name = "DsIniciantesVisitante"
        DsIniciantesVisitante.Value = Me.IniciantesVisitante
        DsPedidoTempoVisitante.Name = "DsPedidoTempoVisitante"
        DsPedidoTempoVisitante.Value = Me.PedidoTempoVisitantebindingSource
        DsPedidoTempo.Name = "DsPedidoTempo"
        DsPedidoTempo.Value = Me.PedidoTempobindingSource
        DsPontuacaoPeriodo.Name = "DsPontuacaoPeriodo"
        DsPontuacaoPeriodo.Value = Me.PontuacaoPeriodobindingSource
        DsInfoCasa.Name = "DsInfoCasa"
        DsInfoCasa.Value = Me.InfoCasa
        DsInfoVisitante.Name = "DsInfoVisitante"
        DsInfoVisitante.Value = Me.InfoVisitante
        DsCabecalho.Name = "DsCabecalho"
        DsCabecalho.Value = Me.Cabecalho
        PontosSaqueA1.Name = "PontosSaqueA1"
        PontosSaqueA1.Value = Me.PontosSaqueA1
        PontosSaqueA2.Name = "PontosSaqueA2"
        PontosSaqueA2.Value = Me.PontosSaqueA2
        PontosSaqueA3.Name = "PontosSaqueA3"
        PontosSaqueA3.Value = Me.PontosSaqueA3
        PontosSaqueA4.Name = "PontosSaqueA4"
        PontosSaqueA4.Value = Me.PontosSaqueA4
        PontosSaqueXX5.Name = "PontosSaqueXX5"
        PontosSaqueXX5.Value = Me.PontosSaqueXX5
        PontosSaqueB1.Name = "PontosSaqueB1"
        PontosSaqueB1.Value = Me.PontosSaqueB1
        PontosSaqueB2.Name = "PontosSaqueB2"
        PontosSaqueB2.Value = Me.PontosSaqueB2
        PontosSaqueB3.Name = "PontosSaqueB3"
        PontosSaqueB3.Value = Me.PontosSaqueB3
        PontosSaqueB4.Name = "PontosSaqueB4"
        PontosSaqueB4.Value = Me.PontosSaqueB4
        PontosSaqueXXX5.Name = "PontosSaqueXXX5"
        PontosSaqueXXX5.Value = Me.PontosSaqueXXX5
        PontosSaqueX5.Name = "PontosSaqueX5"
        PontosSaqueX5.Value = Me.PontosSaqueX5
        SubsSets1A.Name = "SubsSets1A"
        SubsSets1A.Value = Me.SubsSets1A
        SubsSets1B.Name = "SubsSets1B"
        SubsSets1B.Value = Me.SubsSets1B
        SubsSets2A.Name = "SubsSets2A"
        SubsSets2A.Value = Me.SubsSets2A
        SubsSets2B.Name = "SubsSets2B"
        SubsSets2B.Value = Me.SubsSets2B
        SubsSets3A.Name = "SubsSets3A"
        SubsSets3A.Value = Me.SubsSets3A
        SubsSets3B.Name = "SubsSets3B"
        SubsSets3B.Value = Me.SubsSets3B
        SubsSets4A.Name = "SubsSets4A"
        SubsSets4A.Value = Me.SubsSets4A
        SubsSets4B.Name = "SubsSets4B"
        SubsSets4B.Value = Me.SubsSets4B
        SubsSets5X.Name = "SubsSets5X"
        SubsSets5X.Value = Me.SubsSets5X
        SubsSets5XX.Name = "SubsSets5XX"
        SubsSets5XX.Value = Me.SubsSets5XX
        SubsSets5XXX.Name = "SubsSets5XXX"
        SubsSets5XXX.Value = Me.SubsSets5XXX
        DsSancoes.Name = "DsSancoes"
        DsSancoes.Value = Me.DsSancoes
        DsObservacao.Name = "DsObservacao"
        DsObservacao.Value = Me.DsObservacao
        DsComissao.Name = "DsComissao"
        DsComissao.Value = Me.DsComissao
        DsLiberoCasa.Name = "DsLiberoCasa"
        DsLiberoCasa.Value = Me.DsLiberoCasa
        DsLiberoVisitante.Name = "DsLiberoVisitante"
        DsLiberoVisitante.Value = Me.DsLiberoVisitante
        DsResultadoSet.Name = "DsResultadoSet"
        DsResultadoSet.Value = Me.DsResultadoSet
        DsPedidoTempoVolei.Name = "DsPedidoTempoVolei"
        DsPedidoTempoVolei.Value = Me.DsPedidoTempoVolei
        ContagemPontosA1.Name = "ContagemPontosA1"
        ContagemPontosA1.Value = Me.ContagemPontosA1
        ContagemPontosA2.Name = "ContagemPontosA2"
        ContagemPontosA2.Value = Me.ContagemPontosA2
        ContagemPontosA3.Name = "ContagemPontosA3"
        ContagemPontosA3.Value = Me.ContagemPontosA3
        ContagemPontosA4.Name = "ContagemPontosA4"
        ContagemPontosA4.Value = Me.ContagemPontosA4
        ContagemPontosB1.Name = "ContagemPontosB1"
        ContagemPontosB1.Value = Me.ContagemPontosB1
        ContagemPontosB2.Name = "ContagemPontosB2"
        ContagemPontosB2.Value = Me.ContagemPontosB2
        ContagemPontosB3.Name = "ContagemPontosB3"
        ContagemPontosB3.Value = Me.ContagemPontosB3
        ContagemPontosB4.Name = "ContagemPontosB4"
        ContagemPontosB4.Value = Me.ContagemPontosB4
        ContagemPontosX.Name = "ContagemPontosX"
        ContagemPontosX.Value = Me.ContagemPontosX
        ContagemPontosXX.Name = "ContagemPontosXX"
        ContagemPontosXX.Value = Me.ContagemPontosXX
        ContagemPontosXXX.Name = "ContagemPontosXXX"
        ContagemPontosXXX.Value = Me.ContagemPontosXXX
        DsContagemPontosCasa1.Name = "DsContagemPontosCasa1"
        DsContagemPontosCasa1.Value = Me.ContagemPontosCasa1
        DsContagemPontosVisitante1.Name = "DsContagemPontosVisitante1"
        DsContagemPontosVisitante1.Value = Me.ContagemPontosVisitante1
        DsContagemPontosCasa2.Name = "DsContagemPontosCasa2"
        DsContagemPontosCasa2.Value = Me.ContagemPontosCasa2
        DsContagemPontosVisitante2.Name = "DsContagemPontosVisitante2"
        DsContagemPontosVisitante2.Value = Me.ContagemPontosVisitante2
        DsContagemPontosCasa3.Name = "DsContagemPontosCasa3"
        DsContagemPontosCasa3.Value = Me.ContagemPontosCasa3
        DsContagemPontosVisitante3.Name = "DsContagemPontosVisitante3"
        DsContagemPontosVisitante3.Value = Me.ContagemPontosVisitante3
        DsContagemPontosCasa4.Name = "DsContagemPontosCasa4"
        DsContagemPontosCasa4.Value = Me.ContagemPontosCasa4
        DsContagemPontosVisitante4.Name = "DsContagemPontosVisitante4"
        DsContagemPontosVisitante4.Value = Me.ContagemPontosVisitante4
        DsArbitragem.Name = "DsArbitragem"
        DsArbitragem.Value = Me.ArbitragemBindingSource
        DsCronologia.Name = "DsCronologia"
        DsCronologia.Value = Me.CronologiaBindingSource
        DsSubstitutosMandante.Name = "DsSubstitutosMandante"
        DsSubstitutosMandante.Value = Me.SubstitutosMandanteBindingSource
        DsSubstitutosVisitante.Name = "DsSubstitutosVisitante"
        DsSubstitutosVisitante.Value = Me.SubstitutosVisitanteBindingSource
        DsComissaoTecnica.Name = "DsComissaoTecnica"
        DsComissaoTecnica.Value = Me.ComissaoTecnicaFutebolBindingSource
        DsGols.Name = "DsGols"
        DsGols.Value = Me.GolsFutebolBindingSource
        DsCartoesAmarelos.Name = "DsCartoesAmarelos"
        DsCartoesAmarelos.Value = Me.CartoesAmarelosFutebolBindingSource
        DsCartoesVermelhos.Name = "DsCartoesVermelhos"
        DsCartoesVermelhos.Value = Me.CartoesVermelhosFutebolBindingSource
        DsObsFutebol.Name = "DsObsFutebol"
        DsObsFutebol.Value = Me.ObservacoesFutebolBindingSource
        DsSubstituicoes.Name = "DsSubstituicoes"
        DsSubstituicoes.Value = Me.SubstituicoesFutebolBindingSource
        DsColetivaMandante.Name = "DsColetivaMandante"
        DsColetivaMandante.Value = Me.ColetivaMandanteBindingSource
        DsColetivaVisitante.Name = "DsColetivaVisitante"
        DsColetivaVisitante.Value = Me.ColetivaVisitanteBindingSource
        DsFaltasIndividuais.Name = "DsFaltasIndividuais"
        DsFaltasIndividuais.Value = Me.FaltasIndividuaisBindingSource
        DsComissaoCasaFut7.Name = "DsComissaoCasaFut7"
        DsComissaoCasaFut7.Value = Me.ComissaoTecnicaMandanteBindingSource
        DsComissaoVisitanteFut7.Name = "DsComissaoVisitanteFut7"
        DsComissaoVisitanteFut7.Value = Me.ComissaoTecnicaVisitanteBindingSource
        Me.rvSumula.LocalReport.DataSources.Add(DsJogo)
        Me.rvSumula.LocalReport.DataSources.Add(DsEquipeCasa)
        Me.rvSumula.LocalReport.DataSources.Add(DsJogadoresCasa)
        Me.rvSumula.LocalReport.DataSources.Add(DsEquipeVisitante)
        Me.rvSumula.LocalReport.DataSources.Add(DsJogadoresVisitante)
        Me.rvSumula.LocalReport.DataSources.Add(DsResultadoJogo)
        Me.rvSumula.LocalReport.DataSources.Add(DsComissaoCasa)
        Me.rvSumula.LocalReport.DataSources.Add(DsComissaoVisitante)
        Me.rvSumula.LocalReport.DataSources.Add(DsGolsCasa)
        Me.rvSumula.LocalReport.DataSources.Add(DsGolsVisitante)
        Me.rvSumula.LocalReport.DataSources.Add(DsIniciantesCasa)
        Me.rvSumula.LocalReport.DataSources.Add(DsIniciantesVisitante)
        Me.rvSumula.LocalReport.DataSources.Add(DsPedidoTempoVisitante)
        Me.rvSumula.LocalReport.DataSources.Add(DsPedidoTempo)
        Me.rvSumula.LocalReport.DataSources.Add(DsPontuacaoPeriodo)
        Me.rvSumula.LocalReport.DataSources.Add(DsInfoCasa)
        Me.rvSumula.LocalReport.DataSources.Add(DsInfoVisitante)
        Me.rvSumula.LocalReport.DataSources.Add(DsCabecalho)
        Me.rvSumula.LocalReport.DataSources.Add(PontosSaqueA1)
        Me.rvSumula.LocalReport.DataSources.Add(PontosSaqueA2)
        Me.rvSumula.LocalReport.DataSources.Add(PontosSaqueA3)
        Me.rvSumula.LocalReport.DataSources.Add(PontosSaqueA4)
        Me.rvSumula.LocalReport.DataSources.Add(PontosSaqueXX5)
        Me.rvSumula.LocalReport.DataSources.Add(PontosSaqueB1)
        Me.rvSumula.LocalReport.DataSources.Add(PontosSaqueB2)
        Me.rvSumula.LocalReport.DataSources.Add(PontosSaqueB3)
        Me.rvSumula.LocalReport.DataSources.Add(PontosSaqueB4)
        Me.rvSumula.LocalReport.DataSources.Add(PontosSaqueXXX5)
        Me.rvSumula.LocalReport.DataSources.Add(PontosSaqueX5)
        Me.rvSumula.LocalReport.DataSources.Add(SubsSets1A)
        Me.rvSumula.LocalReport.DataSources.Add(SubsSets1B)
        Me.rvSumula.LocalReport.DataSources.Add(SubsSets2A)
        Me.rvSumula.LocalReport.DataSources.Add(SubsSets2B)
        Me.rvSumula.LocalReport.DataSources.Add(SubsSets3A)
        Me.rvSumula.LocalReport.DataSources.Add(SubsSets3B)
        Me.rvSumula.LocalReport.DataSources.Add(SubsSets4A)
        Me.rvSumula.LocalReport.DataSources.Add(SubsSets4B)
        Me.rvSumula.LocalReport.DataSources.Add(SubsSets5X)
        Me.rvSumula.LocalReport.DataSources.Add(SubsSets5XX)
        Me.rvSumula.LocalReport.DataSources.Add(SubsSets5XXX)
        Me.rvSumula.LocalReport.DataSources.Add(DsSancoes)
        Me.rvSumula.LocalReport.DataSources.Add(DsObservacao)
        Me.rvSumula.LocalReport.DataSources.Add(DsComissao)
        Me.rvSumula.LocalReport.DataSources.Add(DsLiberoCasa)
        Me.rvSumula.LocalReport.DataSources.Add(DsLiberoVisitante)
        Me.rvSumula.LocalReport.DataSources.Add(DsResultadoSet)
        Me.rvSumula.LocalReport.DataSources.Add(DsPedidoTempoVolei)
        Me.rvSumula.LocalReport.DataSources.Add(ContagemPontosA1)
        Me.rvSumula.LocalReport.DataSources.Add(ContagemPontosA2)
        Me.rvSumula.LocalReport.DataSources.Add(ContagemPontosA3)
        Me.rvSumula.LocalReport.DataSources.Add(ContagemPontosA4)
        Me.rvSumula.LocalReport.DataSources.Add(ContagemPontosB1)
        Me.rvSumula.LocalReport.DataSources.Add(ContagemPontosB2)
        Me.rvSumula.LocalReport.DataSources.Add(ContagemPontosB3)
        Me.rvSumula.LocalReport.DataSources.Add(ContagemPontosB4)
        Me.rvSumula.LocalReport.DataSources.Add(ContagemPontosX)
        Me.rvSumula.LocalReport.DataSources.Add(ContagemPontosXX)
        Me.rvSumula.LocalReport.DataSources.Add(ContagemPontosXXX)
        Me.rvSumula.LocalReport.DataSources.Add(DsContagemPontosCasa1)
        Me.rvSumula.LocalReport.DataSources.Add(DsContagemPontosVisitante1)
        Me.rvSumula.LocalReport.DataSources.Add(DsContagemPontosCasa2)
        Me.rvSumula.LocalReport.DataSources.Add(DsContagemPontosVisitante2)
        Me.rvSumula.LocalReport.DataSources.Add(DsContagemPontosCasa3)
        Me.rvSumula.LocalReport.DataSources.Add(DsContagemPontosVisitante3)
        Me.rvSumula.LocalReport.DataSources.Add(DsContagemPontosCasa4)
        Me.rvSumula.LocalReport.DataSources.Add(DsContagemPontosVisitante4)
        Me.rvSumula.LocalReport.DataSources.Add(DsArbitragem)
        Me.rvSumula.LocalReport.DataSources.Add(DsCronologia)
        Me.rvSumula.LocalReport.DataSources.Add(DsSubstitutosMandante)
        Me.rvSumula.LocalReport.DataSources.Add(DsSubstitutosVisitante)
        Me.rvSumula.LocalReport.DataSources.Add(DsComissaoTecnica)
        Me.rvSumula.LocalReport.DataSources.Add(DsGols)
        Me.rvSumula.LocalReport.DataSources.Add(DsCartoesAmarelos)
        Me.rvSumula.LocalReport.DataSources.Add(DsCartoesVermelhos)
        Me.rvSumula.LocalReport.DataSources.Add(DsObsFutebol)
        Me.rvSumula.LocalReport.DataSources.Add(DsSubstituicoes)
        Me.rvSumula.LocalReport.DataSources.Add(DsColetivaMandante)
        Me.rvSumula.LocalReport.DataSources.Add(DsColetivaVisitante)
        Me.rvSumula.LocalReport.DataSources.Add(DsFaltasIndividuais)
        Me.rvSumula.LocalReport.DataSources.Add(DsComissaoCasaFut7)
        Me.rvSumula.LocalReport.DataSources.Add(DsComissaoVisitanteFut7)
        Me.rvSumula.Location = New System.Drawing.Point(0, 0)
        Me.rvSumula.Name = "rvSumula"
        Me.rvSumula.Size = New System.Drawing.Size(854, 471)
        Me.rvSumula.TabIndex = 1
        '
        'ucSumula
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.Controls.Add(Me.rvSumula)
        Me.Name = "ucSumula"
        Me.Size = New System.Drawing.Size(854, 471)
        CType(Me.JogoCampeonatoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EquipeCasaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.JogadorCasaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EquipeVisitanteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.JogadorVisitanteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResultadoJogoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComissaoCasa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComissaoVisitante, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PedidoTempoVisitantebindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PedidoTempobindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PontuacaoPeriodobindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GolsCasa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GolsVisitante, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IniciantesCasa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IniciantesVisitante, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InfoCasa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InfoVisitante, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cabecalho, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PontosSaqueA1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PontosSaqueA2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PontosSaqueA3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PontosSaqueA4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PontosSaqueXX5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PontosSaqueB1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PontosSaqueB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PontosSaqueB3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PontosSaqueB4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PontosSaqueXXX5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PontosSaqueX5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SubsSets1A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SubsSets1B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SubsSets2A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SubsSets2B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SubsSets3A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SubsSets3B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SubsSets4A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SubsSets4B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SubsSets5X, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SubsSets5XX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SubsSets5XXX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsSancoes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsObservacao, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsComissao, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsLiberoCasa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsLiberoVisitante, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsResultadoSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsPedidoTempoVolei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContagemPontosA1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContagemPontosA2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContagemPontosA3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContagemPontosA4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContagemPontosB1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContagemPontosB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContagemPontosB3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContagemPontosB4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContagemPontosX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContagemPontosXX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContagemPontosXXX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContagemPontosCasa1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContagemPontosVisitante1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContagemPontosCasa2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContagemPontosVisitante2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContagemPontosCasa3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContagemPontosVisitante3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContagemPontosCasa4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContagemPontosVisitante4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArbitragemBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CronologiaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SubstitutosMandanteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SubstitutosVisitanteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComissaoTecnicaFutebolBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GolsFutebolBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CartoesAmarelosFutebolBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CartoesVermelhosFutebolBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ObservacoesFutebolBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SubstituicoesFutebolBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColetivaMandanteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColetivaVisitanteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FaltasIndividuaisBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComissaoTecnicaMandanteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComissaoTecnicaVisitanteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private JogoCampeonatoBindingSource As System.Windows.Forms.BindingSource
    Private EquipeCasaBindingSource As System.Windows.Forms.BindingSource
    Private JogadorCasaBindingSource As System.Windows.Forms.BindingSource
    Private EquipeVisitanteBindingSource As System.Windows.Forms.BindingSource
    Private JogadorVisitanteBindingSource As System.Windows.Forms.BindingSource
    Private ResultadoJogoBindingSource As System.Windows.Forms.BindingSource
    Private ComissaoCasa As System.Windows.Forms.BindingSource
    Private ComissaoVisitante As System.Windows.Forms.BindingSource
    Private rvSumula As Microsoft.Reporting.WinForms.ReportViewer
    Private PontuacaoPeriodobindingSource As System.Windows.Forms.BindingSource
    Private PedidoTempobindingSource As System.Windows.Forms.BindingSource
    Private PedidoTempoVisitantebindingSource As System.Windows.Forms.BindingSource
    Private GolsCasa As System.Windows.Forms.BindingSource
    Private GolsVisitante As System.Windows.Forms.BindingSource
    Private IniciantesCasa As System.Windows.Forms.BindingSource
    Private IniciantesVisitante As System.Windows.Forms.BindingSource
    Private InfoCasa As System.Windows.Forms.BindingSource
    Private InfoVisitante As System.Windows.Forms.BindingSource
    Private Cabecalho As System.Windows.Forms.BindingSource
    Private PontosSaqueA1 As System.Windows.Forms.BindingSource
    Private PontosSaqueA2 As System.Windows.Forms.BindingSource
    Private PontosSaqueA3 As System.Windows.Forms.BindingSource
    Private PontosSaqueA4 As System.Windows.Forms.BindingSource
    Private PontosSaqueXX5 As System.Windows.Forms.BindingSource
    Private PontosSaqueB1 As System.Windows.Forms.BindingSource
    Private PontosSaqueB2 As System.Windows.Forms.BindingSource
    Private PontosSaqueB3 As System.Windows.Forms.BindingSource
    Private PontosSaqueB4 As System.Windows.Forms.BindingSource
    Private PontosSaqueXXX5 As System.Windows.Forms.BindingSource
    Private PontosSaqueX5 As System.Windows.Forms.BindingSource
    Private SubsSets1A As System.Windows.Forms.BindingSource
    Private SubsSets1B As System.Windows.Forms.BindingSource
    Private SubsSets2A As System.Windows.Forms.BindingSource
    Private SubsSets2B As System.Windows.Forms.BindingSource
    Private SubsSets3A As System.Windows.Forms.BindingSource
    Private SubsSets3B As System.Windows.Forms.BindingSource
    Private SubsSets4A As System.Windows.Forms.BindingSource
    Private SubsSets4B As System.Windows.Forms.BindingSource
    Private SubsSets5X As System.Windows.Forms.BindingSource
    Private SubsSets5XX As System.Windows.Forms.BindingSource
    Private SubsSets5XXX As System.Windows.Forms.BindingSource
    Private DsSancoes As System.Windows.Forms.BindingSource
    Private DsObservacao As System.Windows.Forms.BindingSource
    Private DsComissao As System.Windows.Forms.BindingSource
    Private DsLiberoCasa As System.Windows.Forms.BindingSource
    Private DsLiberoVisitante As System.Windows.Forms.BindingSource
    Private DsResultadoSet As System.Windows.Forms.BindingSource
    Private DsPedidoTempoVolei As System.Windows.Forms.BindingSource
    Private ContagemPontosA1 As System.Windows.Forms.BindingSource
    Private ContagemPontosA2 As System.Windows.Forms.BindingSource
    Private ContagemPontosA3 As System.Windows.Forms.BindingSource
    Private ContagemPontosA4 As System.Windows.Forms.BindingSource
    Private ContagemPontosB1 As System.Windows.Forms.BindingSource
    Private ContagemPontosB2 As System.Windows.Forms.BindingSource
    Private ContagemPontosB3 As System.Windows.Forms.BindingSource
    Private ContagemPontosB4 As System.Windows.Forms.BindingSource
    Private ContagemPontosX As System.Windows.Forms.BindingSource
    Private ContagemPontosXX As System.Windows.Forms.BindingSource
    Private ContagemPontosXXX As System.Windows.Forms.BindingSource
    Private ContagemPontosCasa1 As System.Windows.Forms.BindingSource
    Private ContagemPontosVisitante1 As System.Windows.Forms.BindingSource
    Private ContagemPontosCasa2 As System.Windows.Forms.BindingSource
    Private ContagemPontosVisitante2 As System.Windows.Forms.BindingSource
    Private ContagemPontosCasa3 As System.Windows.Forms.BindingSource
    Private ContagemPontosVisitante3 As System.Windows.Forms.BindingSource
    Private ContagemPontosCasa4 As System.Windows.Forms.BindingSource
    Private ContagemPontosVisitante4 As System.Windows.Forms.BindingSource
    Private ArbitragemBindingSource As System.Windows.Forms.BindingSource
    Private CronologiaBindingSource As System.Windows.Forms.BindingSource
    Private SubstitutosMandanteBindingSource As System.Windows.Forms.BindingSource
    Private SubstitutosVisitanteBindingSource As System.Windows.Forms.BindingSource
    Private ComissaoTecnicaFutebolBindingSource As System.Windows.Forms.BindingSource
    Private GolsFutebolBindingSource As System.Windows.Forms.BindingSource
    Private CartoesAmarelosFutebolBindingSource As System.Windows.Forms.BindingSource
    Private CartoesVermelhosFutebolBindingSource As System.Windows.Forms.BindingSource
    Private ObservacoesFutebolBindingSource As System.Windows.Forms.BindingSource
    Private SubstituicoesFutebolBindingSource As System.Windows.Forms.BindingSource
    Private ColetivaMandanteBindingSource As System.Windows.Forms.BindingSource
    Private ColetivaVisitanteBindingSource As System.Windows.Forms.BindingSource
    Private FaltasIndividuaisBindingSource As System.Windows.Forms.BindingSource
    Private ComissaoTecnicaMandanteBindingSource As System.Windows.Forms.BindingSource
    Private ComissaoTecnicaVisitanteBindingSource As System.Windows.Forms.BindingSource
End Class
