''' <summary>
''' Shows a volleyball libero-control report in a local report viewer, feeding its datasets from the
''' current game and its competition before the report is drawn. On load the form finds the RDLC
''' file, calls CarregaDataSources to bind every dataset, then sets the path, a custom landscape
''' page and 100% zoom before refreshing. CarregaDataSources reads the game from
''' __Parametros.CodJogo, then the competition from that game. It binds stages 1 to 4 to two-column
''' sets and the final stage to a three-column set. Any set left unbound gets a placeholder
''' sequence. Numeric line labels feed Erl in the error messages.
''' </summary>
Public Class frmRelLibero

  Private Sub frmRelLibero_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    Try
      Dim caminho As String

      ' The case-sensitive Replace turns a debug base folder such as "C:\app\bin\Debug\" into
      ' "C:\app\Voleibol\RelLibero.rdlc", reading the report from the project folder.
      If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then

        caminho = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Voleibol\RelLibero.rdlc", , , CompareMethod.Binary)
      Else
        ' Outside a debug build the report is expected in a Voleibol folder under the executable's
        ' folder.
        caminho = AppDomain.CurrentDomain.BaseDirectory + "Voleibol\RelLibero.rdlc"
      End If

10:   CarregaDataSources()

20:   rvLibero.LocalReport.ReportPath = caminho

      Dim paper As New System.Drawing.Printing.PageSettings
      With paper
        ' PaperSize takes hundredths of an inch, so 1600 by 1200 gives a 16 by 12 inch page.
        .PaperSize = New System.Drawing.Printing.PaperSize("Custom", 16 * 100, 12 * 100)
        .Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
        .Landscape = True

      End With

30:   rvLibero.SetPageSettings(paper)

50:   rvLibero.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent

60:   rvLibero.ZoomPercent = 100

70:   rvLibero.RefreshReport()

    Catch ex As Exception
      ' Erl returns the last numeric label reached, such as 20 if setting the report path failed.
      ' Only the message and that label are carried forward.
      Throw New Exception(ex.Message + " - CarregarRelatorio - linha: " + CStr(Erl()))
    End Try
  End Sub

  Private Sub frmRelLibero_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' The viewer is disposed when the form closes.
    rvLibero.Dispose()
  End Sub

  ''' <summary>
  ''' Fills every dataset the report uses. Each of the eleven set and column sources ends up with a
  ''' value, either real stage data or the placeholder.
  ''' </summary>
  Friend Sub CarregaDataSources()
    Dim objCompeticao As GALRANIA.Dados.csCompeticao
    Dim objEtapa As GALRANIA.Dados.csEtapa
    Dim objJogo As GALRANIA.Dados.csJogo

    Dim vlNumEtapas As IEnumerable(Of Integer)

    Try
      objCompeticao = New GALRANIA.Dados.csCompeticao()
      objEtapa = New GALRANIA.Dados.csEtapa()
      ' The competition can only be read after the game, because its key comes from the game's
      ' CODCOMPETICAO.
      objJogo = New GALRANIA.Dados.csJogo()
      '***carrega dados do jogo
      objJogo.GetDetail(__Parametros.CodJogo)
      '***carrega dados da competição
      objCompeticao.GetDetail(objJogo.CODCOMPETICAO)

10:   dsCabecalho.DataSource = MRelatoriosBasquete.montarCabecalhoJogo(58.583055118, 116.291527559)

20:   dsSiglasSet.DataSource = MRelatoriosBasquete.montaSiglasSetsLibero()

30:   dsObsControleLibero.DataSource = MRelatoriosBasquete.montaObservacoesCtrlLibero()

      ' Every set source is cleared first, so the IsNothing checks below see only what this call
      ' assigned.
      dsSet1Coluna1.DataSource = Nothing
      dsSet1Coluna2.DataSource = Nothing
      dsSet2Coluna1.DataSource = Nothing
      dsSet2Coluna2.DataSource = Nothing
      dsSet3Coluna1.DataSource = Nothing
      dsSet3Coluna2.DataSource = Nothing
      dsSet4Coluna1.DataSource = Nothing
      dsSet4Coluna2.DataSource = Nothing
      dsSet5Coluna1.DataSource = Nothing
      dsSet5Coluna2.DataSource = Nothing
      dsSet5Coluna3.DataSource = Nothing
      '***carrega os DataSources das sumulas com numero máximo de sets de acordo com competição
40:   vlNumEtapas = (From ET In objEtapa.GetDetail("") _
                    Where ET.CODJOGO = __Parametros.CodJogo _
                    Select ET.NUMETAPA).Distinct.OrderBy(Function(NUMETAPA) NUMETAPA).Take(5)
      ' Take 5 runs after Distinct and ordering, so it keeps the five lowest distinct stages.
      For Each item In vlNumEtapas
        ' Select Case takes the first matching branch. If QTDPERIODOS is 3, stage 3 fills the set
        ' 5 columns and the set 3 slots get placeholders. A stage above 4 that is not QTDPERIODOS
        ' matches no branch.
        Select Case item
          ' The final stage uses three columns, passing 1 to 3 with an empty team letter. Stages 1
          ' to 4 pass "A" and "B" with 0.
          Case objCompeticao.QTDPERIODOS

50:         dsSet5Coluna1.DataSource = MRelatoriosBasquete.montaSequenciaLibero(item, "", 1)
60:         dsSet5Coluna2.DataSource = MRelatoriosBasquete.montaSequenciaLibero(item, "", 2)
70:         dsSet5Coluna3.DataSource = MRelatoriosBasquete.montaSequenciaLibero(item, "", 3)

          Case 1
80:         dsSet1Coluna1.DataSource = MRelatoriosBasquete.montaSequenciaLibero(item, "A", 0)
90:         dsSet1Coluna2.DataSource = MRelatoriosBasquete.montaSequenciaLibero(item, "B", 0)
          Case 2
100:        dsSet2Coluna1.DataSource = MRelatoriosBasquete.montaSequenciaLibero(item, "A", 0)
110:        dsSet2Coluna2.DataSource = MRelatoriosBasquete.montaSequenciaLibero(item, "B", 0)
          Case 3
120:        dsSet3Coluna1.DataSource = MRelatoriosBasquete.montaSequenciaLibero(item, "A", 0)
130:        dsSet3Coluna2.DataSource = MRelatoriosBasquete.montaSequenciaLibero(item, "B", 0)
          Case 4
140:        dsSet4Coluna1.DataSource = MRelatoriosBasquete.montaSequenciaLibero(item, "A", 0)
150:        dsSet4Coluna2.DataSource = MRelatoriosBasquete.montaSequenciaLibero(item, "B", 0)
        End Select

      Next

160:  If IsNothing(dsSet1Coluna1.DataSource) Then
        ' Each unbound set gets a sequence for a stage one past the competition's period count.
        dsSet1Coluna1.DataSource = MRelatoriosBasquete.montaSequenciaLibero(objCompeticao.QTDPERIODOS + 1, "", 0)
      End If

170:  If IsNothing(dsSet1Coluna2.DataSource) Then
        dsSet1Coluna2.DataSource = MRelatoriosBasquete.montaSequenciaLibero(objCompeticao.QTDPERIODOS + 1, "", 0)
      End If

180:  If IsNothing(dsSet2Coluna1.DataSource) Then
        dsSet2Coluna1.DataSource = MRelatoriosBasquete.montaSequenciaLibero(objCompeticao.QTDPERIODOS + 1, "", 0)
      End If

190:  If IsNothing(dsSet2Coluna2.DataSource) Then
        dsSet2Coluna2.DataSource = MRelatoriosBasquete.montaSequenciaLibero(objCompeticao.QTDPERIODOS + 1, "", 0)
      End If

200:  If IsNothing(dsSet3Coluna1.DataSource) Then
        dsSet3Coluna1.DataSource = MRelatoriosBasquete.montaSequenciaLibero(objCompeticao.QTDPERIODOS + 1, "", 0)
      End If

210:  If IsNothing(dsSet3Coluna2.DataSource) Then
        dsSet3Coluna2.DataSource = MRelatoriosBasquete.montaSequenciaLibero(objCompeticao.QTDPERIODOS + 1, "", 0)
      End If

220:  If IsNothing(dsSet4Coluna1.DataSource) Then
        dsSet4Coluna1.DataSource = MRelatoriosBasquete.montaSequenciaLibero(objCompeticao.QTDPERIODOS + 1, "", 0)
      End If

230:  If IsNothing(dsSet4Coluna2.DataSource) Then
        dsSet4Coluna2.DataSource = MRelatoriosBasquete.montaSequenciaLibero(objCompeticao.QTDPERIODOS + 1, "", 0)
      End If

240:  If IsNothing(dsSet5Coluna1.DataSource) Then
        dsSet5Coluna1.DataSource = MRelatoriosBasquete.montaSequenciaLibero(objCompeticao.QTDPERIODOS + 1, "", 0)
      End If

250:  If IsNothing(dsSet5Coluna2.DataSource) Then
        dsSet5Coluna2.DataSource = MRelatoriosBasquete.montaSequenciaLibero(objCompeticao.QTDPERIODOS + 1, "", 0)
      End If

260:  If IsNothing(dsSet5Coluna3.DataSource) Then
        dsSet5Coluna3.DataSource = MRelatoriosBasquete.montaSequenciaLibero(objCompeticao.QTDPERIODOS + 1, "", 0)
      End If

    Catch ex As Exception
      ' When an inner exception exists, its message replaces the outer one.
      If ex.InnerException IsNot Nothing Then
        Throw New Exception(ex.InnerException.Message.ToString())
      End If
      Throw New Exception(ex.Message)
    End Try
  End Sub

End Class
