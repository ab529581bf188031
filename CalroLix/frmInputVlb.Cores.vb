' Manages the visual state of a scoring form that uses GALRANIA data objects keyed by
' __Parametros.CodJogo. After the first stage it swaps team icons between the six C and six V
' picture boxes. It highlights one picture box and picks jersey images according to the INDLIBERO
' flag. It also recolors grid rows for one athlete, clears grid selections and selected codes, and
' pushes label text onto the UI thread. MudaBackColor and limparGrids reset the same twelve
' picture boxes, so a new box added to the court must be added to both.
Imports System.Data.SqlClient
Imports System.Timers
Imports CB = GALRANIA
Imports System.Threading

Partial Public Class frmInputVlb
    Inherits System.Windows.Forms.Form

    Private WithEvents btnResumoTecnico As btnPadrao
    Private WithEvents btnPontoAPonto As btnPadrao
    Private WithEvents btnLbl1 As btnFalta
    Private WithEvents BtnExcluirTempo1 As btnFalta
    Private WithEvents BtnFalta1 As btnFalta
    Private WithEvents BtnExcluirTempo2 As btnFalta

    ''' <summary>
    ''' Starts at 1. MudaCorIcones swaps the side images only when this is any other value.
    ''' </summary>
    Dim iNumEtapa As Integer = 1
    Dim filename As String = String.Empty
    Private b1ParadaTec As Boolean = False
    Private b2ParadaTec As Boolean = False
    Private bMontaTela As Boolean = True
    Private bJogoFinalizado As Boolean = False

    Private lAtletasA As New List(Of clsAtletasVolei)
    Private lAtletasB As New List(Of clsAtletasVolei)
    Private lProfissionaisA As New List(Of clsProfissionaisVolei)
    Private lProfissionaisB As New List(Of clsProfissionaisVolei)

    ''' <summary>
    ''' Ticks every 1000 ms. A System.Timers.Timer raises Elapsed on a thread-pool thread unless
    ''' SynchronizingObject is set, so label updates from it need marshalling like UpdateLabelState
    ''' does.
    ''' </summary>
    Private TimerJogo As New System.Timers.Timer(1000)
    Private minutos As String = String.Empty
    Private segundos As String = String.Empty

    Private bEsperaRallyA As Boolean = False
    Private bEsperaRallyB As Boolean = False

    ''' <summary>
    ''' The four color keys passed in here are later given to RetornaImagemResource by
    ''' DefineBordaLibero to choose each team's normal and libero images.
    ''' </summary>
    Public Sub New(ByVal sCorA As String, ByVal sCorB As String, ByVal sCorLiberoA As String, ByVal sCorLiberoB As String)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        corTimeA = sCorA
        corTimeB = sCorB
        corLiberoA = sCorLiberoA
        corLiberoB = sCorLiberoB
    End Sub

    ''' <summary>
    ''' Scales both dimensions by 1.1 and returns a new Bitmap, which the caller then owns. For
    ''' example, 100x50 becomes 110x55. The Double products are converted implicitly to Integer when
    ''' assigned to Size.
    ''' </summary>
    Private Function ResizeImage(ByVal imgToResize As Image) As Image
        Try
            Dim sizeT As New Size
            Dim sU As Double = 1.1

            sizeT.Height = (imgToResize.Size.Height * sU)
            sizeT.Width = (imgToResize.Size.Width * sU)
            Return (New Bitmap(imgToResize, sizeT))
        Catch ex As Exception
            ' Surfaces the inner message when there is one, while still attaching the caught
            ' exception as the inner exception.
            Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), ex)
        End Try
    End Function

    Private Sub MudaCorIcones()
        Try
            Dim oCompet As New CB.Dados.csCompeticao
            Dim oJg As New CB.Dados.csJogo

            oJg.GetDetail(__Parametros.CodJogo)
            oCompet.GetDetail(oJg.CodCompeticao)
            If iNumEtapa <> 1 Then

                ' Both images are read before any assignment. Without that, overwriting pb1C first
                ' would lose the C-side image. Only pb1C and pb1V are sampled, so all six boxes
                ' per side are assumed to share one image.
                Dim imgTempA As Image = pb1C.BackgroundImage
                Dim imgTempB As Image = pb1V.BackgroundImage

                pb1C.BackgroundImage = imgTempB
                pb2C.BackgroundImage = imgTempB
                pb3C.BackgroundImage = imgTempB
                pb4C.BackgroundImage = imgTempB
                pb5C.BackgroundImage = imgTempB
                pb6C.BackgroundImage = imgTempB

                pb1V.BackgroundImage = imgTempA
                pb2V.BackgroundImage = imgTempA
                pb3V.BackgroundImage = imgTempA
                pb4V.BackgroundImage = imgTempA
                pb5V.BackgroundImage = imgTempA
                pb6V.BackgroundImage = imgTempA


            End If

        Catch ex As Exception
            Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), ex)
        End Try
    End Sub

    ''' <summary>
    ''' Clears all twelve boxes first, so at most one of them ends up highlighted. The argument can
    ''' be any PictureBox, including one outside the twelve.
    ''' </summary>
    Private Sub MudaBackColor(ByVal pbLilas As PictureBox)
        pb1C.BackColor = System.Drawing.Color.Transparent
        pb2C.BackColor = System.Drawing.Color.Transparent
        pb3C.BackColor = System.Drawing.Color.Transparent
        pb4C.BackColor = System.Drawing.Color.Transparent
        pb5C.BackColor = System.Drawing.Color.Transparent
        pb6C.BackColor = System.Drawing.Color.Transparent

        pb1V.BackColor = System.Drawing.Color.Transparent
        pb2V.BackColor = System.Drawing.Color.Transparent
        pb3V.BackColor = System.Drawing.Color.Transparent
        pb4V.BackColor = System.Drawing.Color.Transparent
        pb5V.BackColor = System.Drawing.Color.Transparent
        pb6V.BackColor = System.Drawing.Color.Transparent

        pbLilas.BackColor = System.Drawing.Color.MediumPurple
    End Sub

    ''' <summary>
    ''' Mutates and returns the same PictureBox. Team A colors apply only when iCodTime equals
    ''' oJg.CodEquipeA, and any other code gets the B colors.
    ''' </summary>
    Private Function DefineBordaLibero(ByVal pbAtleta As PictureBox, ByVal iCodTime As Integer, ByVal iNumCamisa As Integer) As PictureBox

        Try
            Dim oJg As New CB.Dados.csJogo
            Dim oAtl As New CB.Dados.csAtleta
            Dim oEsc As New CB.Dados.csEscalacaojogo

            oJg.GetDetail(__Parametros.CodJogo)

            ' Filters the lineup rows to the given team and shirt number. If several rows match,
            ' only the first one's INDLIBERO flag is used.
            Dim rst = (From en In oEsc.GetDetail(String.Empty)
                    Where en.CODTIME = iCodTime AndAlso en.NUMCAMISA = iNumCamisa Select en.INDLIBERO, en.CODATLETA)
            If rst.Count > 0 Then
                If rst(0).INDLIBERO Then
                    pbAtleta.BackgroundImage = RetornaImagemResource(IIf(iCodTime = oJg.CodEquipeA, corLiberoA, corLiberoB))
                Else
                    pbAtleta.BackgroundImage = RetornaImagemResource(IIf(iCodTime = oJg.CodEquipeA, corTimeA, corTimeB))
                End If

            Else
                ' A shirt number with no lineup row falls back to the normal team color, the same
                ' as a non-libero player.
                pbAtleta.BackgroundImage = RetornaImagemResource(IIf(iCodTime = oJg.CodEquipeA, corTimeA, corTimeB))
            End If

            Return pbAtleta

        Catch ex As Exception
            ' Only the message is kept here, and the caught exception is not attached as inner.
            Throw New Exception(ex.Message.ToString)
        End Try

    End Function

    Private Sub MudarCorGrid(ByVal iCodAtleta As Integer, ByVal iCodTime As Integer, ByVal iPreto As Boolean)
        ' The home grid is used only for __Parametros.CodEquipeA, and every other team code goes
        ' to the visitor grid.
        If iCodTime = __Parametros.CodEquipeA Then
            For Each row In dgvTitularCasa.Rows
                ' Column 0 holds the athlete code, compared late-bound. Every matching row is
                ' recolored across all its columns: black when iPreto is True, red otherwise.
                If row.cells(0).value = iCodAtleta Then
                    For i = 0 To dgvTitularCasa.ColumnCount - 1
                        If iPreto Then
                            row.Cells(i).Style.Forecolor = Color.Black
                        Else
                            row.Cells(i).Style.Forecolor = Color.Red
                        End If
                    Next
                End If
            Next
        Else
            For Each row In dgvTitularVisitante.Rows
                If row.cells(0).value = iCodAtleta Then
                    For i = 0 To dgvTitularVisitante.ColumnCount - 1
                        If iPreto Then
                            row.Cells(i).Style.Forecolor = Color.Black
                        Else
                            row.Cells(i).Style.Forecolor = Color.Red
                        End If
                    Next
                End If
            Next
        End If
    End Sub

    Private Sub limparGrids()
        ' Zeroing these codes means nothing is selected. Only row 0 of each grid is deselected,
        ' and the Count checks avoid an index error on empty grids.
        iCodAtletaSelecionado = 0
        iCodTimeSelecionado = 0
        iCodTecnicoSelecionado = 0

        If dgvComissaoCasa.Rows.Count > 0 Then
            dgvComissaoCasa.Rows(0).Selected = False
        End If

        If dgvComissaoVisitante.Rows.Count > 0 Then
            dgvComissaoVisitante.Rows(0).Selected = False
        End If
        If dgvTitularCasa.Rows.Count > 0 Then
            dgvTitularCasa.Rows(0).Selected = False
        End If
        If dgvTitularVisitante.Rows.Count > 0 Then
            dgvTitularVisitante.Rows(0).Selected = False
        End If
        pb1C.BackColor = System.Drawing.Color.Transparent
        pb2C.BackColor = System.Drawing.Color.Transparent
        pb3C.BackColor = System.Drawing.Color.Transparent
        pb4C.BackColor = System.Drawing.Color.Transparent
        pb5C.BackColor = System.Drawing.Color.Transparent
        pb6C.BackColor = System.Drawing.Color.Transparent

        pb1V.BackColor = System.Drawing.Color.Transparent
        pb2V.BackColor = System.Drawing.Color.Transparent
        pb3V.BackColor = System.Drawing.Color.Transparent
        pb4V.BackColor = System.Drawing.Color.Transparent
        pb5V.BackColor = System.Drawing.Color.Transparent
        pb6V.BackColor = System.Drawing.Color.Transparent

        ' The captain grids are checked for Nothing before use, unlike the other four grids.
        If Not IsNothing(dgvCapitaoCasa) Then
            If dgvCapitaoCasa.Rows.Count > 0 Then
                dgvCapitaoCasa.Rows(0).Selected = False
            End If
        End If

        If Not IsNothing(dgvCapitaoVisitante) Then
            If dgvCapitaoVisitante.Rows.Count > 0 Then
                dgvCapitaoVisitante.Rows(0).Selected = False
            End If
        End If
    End Sub

    Public Sub UpdateLabelState(ByVal message As String)
        Dim d As New MethodInvoker(Sub()
                                       lblTempo.Text = message
                                   End Sub)
        If Me.InvokeRequired Then
            ' EndInvoke blocks the worker thread until the UI thread has run the delegate, so the
            ' label is set before this method returns.
            Dim result As IAsyncResult = Me.BeginInvoke(d)
            Me.EndInvoke(result)
        Else
            d()
        End If
    End Sub
End Class
