' Holds image, name and clock helpers, period filters for game actions, and the súmula and PDF
' exports. Each export fills the module's shared BindingSources, either from montar functions or
' by running ucSumula or frmRelLibero and copying their same-named BindingSources through
' reflection. GravaPdf then renders an RDLC file from those sources into a PDF beside the program
' and returns its path. The sources must be filled before GravaPdf is called, and because they are
' module-level, each export replaces the data left by the previous one.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports GALRANIA.Dados
Imports Microsoft.Reporting.WinForms

Partial Public Module MRelatoriosBasquete

#Region "Auxiliares"

    ''' <summary>The image resized to the given size (rounded up), as PNG; bProporcional keeps its aspect ratio inside it.</summary>
    Public Function redimensionarImagem(ByVal bImagem As Byte(), ByVal dLargura As Double, ByVal dAltura As Double, ByVal bProporcional As Boolean) As Byte()
        ' Always proportional and always PNG; the other overload stretches the image instead.
        Return Redimensiona(bImagem, dLargura, dAltura, bProporcional, ImageFormat.Png)
    End Function

    ''' <summary>The image stretched to the given size (rounded up), saved in oFormato.</summary>
    Public Function redimensionarImagem(ByVal bImagem As Byte(), ByVal dLargura As Double, ByVal dAltura As Double, ByVal oFormato As ImageFormat) As Byte()
        Return Redimensiona(bImagem, dLargura, dAltura, False, oFormato)
    End Function

    Private Function Redimensiona(ByVal bImagem As Byte(), ByVal dLargura As Double, ByVal dAltura As Double, ByVal bProporcional As Boolean, ByVal oFormato As ImageFormat) As Byte()
        ' GDI+ needs the source stream open for the image's whole lifetime, so msEntrada is
        ' disposed only after drawing finishes.
        Using msEntrada As New MemoryStream(bImagem), oImagem As Image = Image.FromStream(msEntrada)
            ' Sizes round up and are at least 1, so 99.2 gives 100 and a zero or negative size
            ' gives 1.
            Dim iLargura As Integer = Math.Max(1, CInt(Math.Ceiling(dLargura)))
            Dim iAltura As Integer = Math.Max(1, CInt(Math.Ceiling(dAltura)))
            If bProporcional Then
                ' The smaller ratio makes the image fit inside the box: 400×200 into 100×100 gives
                ' a factor of 0.25, which yields 100×50.
                Dim dFator As Double = Math.Min(dLargura / oImagem.Width, dAltura / oImagem.Height)
                iLargura = Math.Max(1, CInt(oImagem.Width * dFator))
                iAltura = Math.Max(1, CInt(oImagem.Height * dFator))
            End If
            Using oBitmap As New Bitmap(iLargura, iAltura), g As Graphics = Graphics.FromImage(oBitmap), msSaida As New MemoryStream()
                g.InterpolationMode = InterpolationMode.HighQualityBicubic
                g.DrawImage(oImagem, 0, 0, iLargura, iAltura)
                oBitmap.Save(msSaida, oFormato)
                ' The bytes are copied out before the Using block disposes the stream.
                Return msSaida.ToArray()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' A name that fits iMaximo characters: middle names become initials ("Maria Aparecida Souza"
    ''' with 15 gives "Maria A. Souza"), then only first and last name, then the text is cut.
    ''' </summary>
    Public Function AbreviaNome(ByVal sNome As String, ByVal iMaximo As Integer) As String
        ' A null name counts as empty, and repeated spaces collapse because empty parts are
        ' removed.
        Dim sPartes As String() = If(sNome, "").Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        Dim sRetorno As String = String.Join(" ", sPartes)
        If sRetorno.Length > iMaximo AndAlso sPartes.Length > 2 Then
            ' Middle parts of 3 letters or fewer are dropped, not abbreviated: "Ana de Souza Lima"
            ' with a maximum of 12 gives "Ana S. Lima".
            Dim sMeio = From p In sPartes.Skip(1).Take(sPartes.Length - 2) Where p.Length > 3 Select p.Substring(0, 1) & "."
            sRetorno = String.Join(" ", {sPartes(0)}.Concat(sMeio).Concat({sPartes.Last()}))
            If sRetorno.Length > iMaximo Then sRetorno = sPartes(0) & " " & sPartes.Last()
        End If
        ' Names of one or two parts skip abbreviation and are only cut to iMaximo characters.
        Return Left(sRetorno, iMaximo)
    End Function

    ''' <summary>Football period label: 1 and 2 give "1T" and "2T", extra periods "3E", "4E".</summary>
    Public Function RetornaStringEtapa(ByVal iNumEtapa As Integer) As String
        ' Only values above 2 get "E", so 0 gives "0T".
        Return iNumEtapa & If(iNumEtapa > 2, "E", "T")
    End Function

    ''' <summary>Game clock in seconds from minutes and seconds only: 00:07:25 gives 445.</summary>
    Public Function RetornaQtdTempoJogo(ByVal dDataTempoJogo As DateTime) As Integer
        ' Hours are ignored, so 01:07:25 also gives 445.
        Return Minute(dDataTempoJogo) * 60 + Second(dDataTempoJogo)
    End Function

    ''' <summary>A "mm:ss" time moved by iSegundos, never below "00:00": ("02:00", -1) gives "01:59".</summary>
    Public Function ModificaTempo(ByVal sTempo As String, ByVal iSegundos As Integer) As String
        Dim sPartes As String() = sTempo.Split(":"c)
        ' Needs at least two colon-separated numeric parts, otherwise CInt or the index fails.
        ' Going below zero clamps: ("00:05", -10) gives "00:00". Minutes are not capped, so 6000
        ' seconds shows as "100:00".
        Dim iTotal As Integer = Math.Max(0, CInt(sPartes(0)) * 60 + CInt(sPartes(1)) + iSegundos)
        Return (iTotal \ 60).ToString("00") & ":" & (iTotal Mod 60).ToString("00")
    End Function

    ''' <summary>Shoot-out actions are recorded by frmSeteMetros; the period filters leave them out.</summary>
    Private Function EhDisputa(ByVal oAcao As csAcaojogoFields) As Boolean
        Return oAcao.NOMCTRPROCESSO = "frmSeteMetros"
    End Function

    ''' <summary>
    ''' Together, the four filters split actions into period 1, period 2, periods above 2 and
    ''' shoot-out. A shoot-out action matches only filtroTDS, whatever its NUMETAPA.
    ''' </summary>
    <Extension()>
    Public Function filtroTempoNormal(ByVal oJogo As csJogo, ByVal oAcao As csAcaojogoFields) As Boolean
        Return oAcao.NUMETAPA = 1 AndAlso Not EhDisputa(oAcao)
    End Function

    <Extension()>
    Public Function filtroTempoSegundo(ByVal oJogo As csJogo, ByVal oAcao As csAcaojogoFields) As Boolean
        Return oAcao.NUMETAPA = 2 AndAlso Not EhDisputa(oAcao)
    End Function

    <Extension()>
    Public Function filtroTempoExtra(ByVal oJogo As csJogo, ByVal oAcao As csAcaojogoFields) As Boolean
        Return oAcao.NUMETAPA > 2 AndAlso Not EhDisputa(oAcao)
    End Function

    <Extension()>
    Public Function filtroTDS(ByVal oJogo As csJogo, ByVal oAcao As csAcaojogoFields) As Boolean
        Return EhDisputa(oAcao)
    End Function

#End Region

#Region "Súmulas e exportações"

    ' The súmula data code lives in ucSumula; these run it on a fresh control and take over its data.
    Private Sub SumulaBasquete(ByVal dHeight As Double, ByVal dWidth As Double)
        CopiaSumula(Sub(uc) uc.SumulaBasquete(dHeight, dWidth))
    End Sub

    Private Sub SumulaHandebol(ByVal dHeight As Double, ByVal dWidth As Double)
        CopiaSumula(Sub(uc) uc.SumulaHandebol(dHeight, dWidth))
    End Sub

    Private Sub SumulaFutsal(ByVal dHeight As Double, ByVal dWidth As Double)
        CopiaSumula(Sub(uc) uc.SumulaFutsal(dHeight, dWidth))
    End Sub

    Private Sub SumulaVolei(ByVal dHeight As Double, ByVal dWidth As Double)
        CopiaSumula(Sub(uc) uc.SumulaVolei(dHeight, dWidth))
    End Sub

    Private Sub SumulaFutebol(ByVal dHeight As Double, ByVal dWidth As Double)
        CopiaSumula(Sub(uc) uc.SumulaFutebol(dHeight, dWidth))
    End Sub

    Private Sub SumulaFut7(ByVal dHeight As Double, ByVal dWidth As Double)
        CopiaSumula(Sub(uc) uc.SumulaFut7(dHeight, dWidth))
    End Sub

    Private Sub CopiaSumula(ByVal preenche As Action(Of ucSumula))
        ' The BindingSources' DataSource objects are taken before the control is disposed.
        Using uc As New ucSumula
            preenche(uc)
            CopiaFontes(uc)
        End Using
    End Sub

    ''' <summary>Each BindingSource of the module takes the data of the same-named one of oOrigem.</summary>
    Private Sub CopiaFontes(ByVal oOrigem As Object)
        ' Fields are matched by name, ignoring case, and only when both sides hold a
        ' BindingSource. An unmatched field is skipped silently and keeps whatever data it had
        ' before.
        For Each oCampo As FieldInfo In GetType(MRelatoriosBasquete).GetFields(BindingFlags.NonPublic Or BindingFlags.Static)
            Dim oCampoOrigem As FieldInfo = oOrigem.GetType().GetField(oCampo.Name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
            If oCampoOrigem IsNot Nothing AndAlso TypeOf oCampo.GetValue(Nothing) Is BindingSource AndAlso TypeOf oCampoOrigem.GetValue(oOrigem) Is BindingSource Then
                ' The same data object is assigned, so the module's source and the control's
                ' source point to one object.
                CType(oCampo.GetValue(Nothing), BindingSource).DataSource = CType(oCampoOrigem.GetValue(oOrigem), BindingSource).DataSource
            End If
        Next
    End Sub

    ''' <summary>
    ''' Renders the (dataset name, BindingSource) pairs as a PDF named sArquivo &amp; CodJogo beside the
    ''' program (the project folder under bin\Debug, as ExportarSumula) and returns its path.
    ''' </summary>
    Private Function GravaPdf(ByVal sRelatorio As String, ByVal sArquivo As String, ByVal ParamArray oFontes() As Object) As String
        Dim sPasta As String = AppDomain.CurrentDomain.BaseDirectory
        ' When run from the build folder, the files are read from and written to the project
        ' folder: ...\Proj\bin\Debug\ becomes ...\Proj\.
        If InStr(sPasta, "\bin\Debug\") > 0 Then sPasta = Replace(sPasta, "\bin\Debug\", "\")
        ' For example, "Lance_Jogo_" for game 15 gives Lance_Jogo_15.pdf, and an existing file of
        ' that name is overwritten.
        Dim sPdf As String = sPasta & sArquivo & __Parametros.CodJogo & ".pdf"
        Using report As New ReportViewer
            ' oFontes must alternate name and source; an odd count fails at i + 1. Each name must
            ' match a dataset name in the RDLC file.
            For i As Integer = 0 To oFontes.Length - 1 Step 2
                report.LocalReport.DataSources.Add(New ReportDataSource With {.Name = oFontes(i), .Value = oFontes(i + 1)})
            Next
            report.LocalReport.ReportPath = sPasta & sRelatorio
            File.WriteAllBytes(sPdf, report.LocalReport.Render("PDF"))
        End Using
        Return sPdf
    End Function

    Public Function ExportarLance(ByVal dHeight As Double, ByVal dWidth As Double) As String
        ' Both sources are set before rendering, because GravaPdf reads them as they are at that
        ' moment.
        JogoCampeonatoVisaoBindingSource.DataSource = montarCabecalhoJogo(dHeight, dWidth)
        LanceALanceVisaoBindingSource.DataSource = montarLanceALance()
        Return GravaPdf("RelLanceALance.rdlc", "Lance_Jogo_", "DsJogo", JogoCampeonatoVisaoBindingSource, "DsLanceALance", LanceALanceVisaoBindingSource)
    End Function

    Public Function ExportarResumo(ByVal dHeight As Double, ByVal dWidth As Double) As String
        JogoCampeonatoBindingSource.DataSource = montarCabecalhoJogo(dHeight, dWidth)
        JogadorCasaBindingSource.DataSource = montarAtletasEquipeBasquete("A")
        JogadorVisitanteBindingSource.DataSource = montarAtletasEquipeBasquete("B")
        ComponenteBancoCasaBindingSource.DataSource = montarComponenteBancoBasquete("A")
        ComponenteBancoVisitanteBindingSource.DataSource = montarComponenteBancoBasquete("B")
        PontuacaoPorPeriodoBindingSource.DataSource = montarPontuacaoPeriodo()
        PedidoTempoCasaBindingSource.DataSource = montarPedidoTempo("A")
        PedidoTempoVisitanteBindingSource.DataSource = montarPedidoTempo("B")
        Return GravaPdf("RelResumoTecnico.rdlc", "Resumo_Tecnico_", "DsJogo", JogoCampeonatoBindingSource,
                        "DsJogadoresCasa", JogadorCasaBindingSource, "DsJogadoresVisitante", JogadorVisitanteBindingSource,
                        "DsComponenteBancoCasa", ComponenteBancoCasaBindingSource, "DsComponenteBancoVisitante", ComponenteBancoVisitanteBindingSource,
                        "DsPedidoTempoCasa", PedidoTempoCasaBindingSource, "DsPedidoTempoVisitante", PedidoTempoVisitanteBindingSource,
                        "DsPontuacaoPorPeriodo", PontuacaoPorPeriodoBindingSource)
    End Function

    Public Function ExportarBordero(ByVal dHeight As Double, ByVal dWidth As Double) As String
        JogoCampeonatoVisaoBindingSource.DataSource = montarCabecalhoJogo(dHeight, dWidth)
        BorderoVisaoBindingSource.DataSource = montarBordero()
        Return GravaPdf("RelBordero.rdlc", "Bordero_Jogo_", "DsJogo", JogoCampeonatoVisaoBindingSource, "DsBordero", BorderoVisaoBindingSource)
    End Function

    ''' <summary>The shoot-out sheet: "SeteMetros_Jogo_" for handball, "Penaltis_Jogo_" for the other sports.</summary>
    Public Function ExportarDisputaFinal(ByVal dHeight As Double, ByVal dWidth As Double) As String
        Dim ds As DataSet = montarSeteMetros()
        JogoCampeonatoVisaoBindingSource.DataSource = montarCabecalhoJogo(dHeight, dWidth)
        TimeA.DataSource = ds.Tables("TIMEA")
        TimeB.DataSource = ds.Tables("TIMEB")
        Dados.DataSource = ds.Tables("DADOS")
        ' Modality 2 names the file SeteMetros; every other modality names it Penaltis.
        Return GravaPdf("RelSeteMetros.rdlc", If(__Parametros.CodModalidade = 2, "SeteMetros", "Penaltis") & "_Jogo_",
                        "DsJogo", JogoCampeonatoVisaoBindingSource, "DsEquipeCasa", TimeA, "DsEquipeVisitante", TimeB, "DsDados", Dados)
    End Function

    ''' <summary>The libero control sheet, filled by frmRelLibero's own code (CarregaDataSources).</summary>
    Public Function ExportaControleLibero(ByVal dHeight As Double, ByVal dWidth As Double) As String
        Using frm As New frmRelLibero
            ' The form fills its own sources, and they are copied into the module's same-named
            ' fields before the form is disposed.
            frm.CarregaDataSources()
            CopiaFontes(frm)
        End Using
        Return GravaPdf("Voleibol\RelLibero.rdlc", "ControleLibero_", "dsCabecalho", dsCabecalho, "dsSiglasSet", dsSiglasSet,
                        "dsSet1Coluna1", dsSet1Coluna1, "dsSet1Coluna2", dsSet1Coluna2, "dsSet2Coluna1", dsSet2Coluna1, "dsSet2Coluna2", dsSet2Coluna2,
                        "dsSet3Coluna1", dsSet3Coluna1, "dsSet3Coluna2", dsSet3Coluna2, "dsSet4Coluna1", dsSet4Coluna1, "dsSet4Coluna2", dsSet4Coluna2,
                        "dsSet5Coluna1", dsSet5Coluna1, "dsSet5Coluna2", dsSet5Coluna2, "dsSet5Coluna3", dsSet5Coluna3, "dsObsControleLibero", dsObsControleLibero)
    End Function

#End Region

End Module
