' Reverses one rotation for a team during match entry. It reads the current set's row to learn
' which team plays left and which plays right, shifts each starter's stored position in the form's
' athlete list, and rotates the six court labels on that team's side. It then refreshes those
' labels' libero borders and restores the serve marker. The form fields lAtletasA/lAtletasB, the
' Lbl and pb controls, iNumEtapa and iCodSaque are the state it reads and writes.
Imports GALRANIA

Partial Public Class frmInputVlb
  Inherits System.Windows.Forms.Form

#Region "Metodos Particulares"
  Private Sub DesfazTrocaPosicao(ByVal iCodTime As Integer, ByVal bCasa As Boolean, ByVal iCodAJ As Integer)
    Try
      Dim Escalacao As New GALRANIA.Dados.csEscalacaojogo
      Dim Fundamento As New GALRANIA.Dados.csFundamento
      Dim AcaoJogo As New GALRANIA.Dados.csAcaojogo
      Dim Etapa As New GALRANIA.Dados.csEtapa
      Dim Time As New GALRANIA.Dados.csTime
      Dim jogo As New GALRANIA.Dados.csJogo

      Dim posicao As Integer = 0
      jogo.GetDetail(MGlobal.__Parametros.CodJogo)
      ' The current set's row gives the left team, the right team and the
      ' serving team. If the match has no stage row, reading lEscalacao(0) fails.
      Dim lEscalacao = (From ET In Etapa.GetDetail(String.Empty) Where ET.CODJOGO = jogo.PKCODJOGO And ET.NUMETAPA = iNumEtapa _
       Select ET.CODTIMEDIREITA, ET.CODTIMEESQUERDA, ET.CODTIMESAQUE)

      Time.GetDetail(iCodTime)

      Dim lAtletas As List(Of clsAtletasVolei)

      ' Any team whose code is not the match's team A uses list B.
      If Time.PKCODTIME = jogo.CODEQUIPEA Then
        lAtletas = Me.lAtletasA
      Else : lAtletas = Me.lAtletasB
      End If

      ' Only starters move, and a starter at 6 wraps to 1, so positions 1 to 5 become 2 to 6; for
      ' example, 3 becomes 4.
      For Each atl In lAtletas
        If atl.bTitular Then
          Select Case atl.numPosicao
            Case 6 : atl.numPosicao = 1
            Case Else : atl.numPosicao += 1
          End Select
        End If
      Next
      If Time.PKCODTIME = jogo.CODEQUIPEA Then
        Me.lAtletasA = lAtletas
      Else : Me.lAtletasB = lAtletas
      End If

      ' A team that is not the set's left team is treated as the right team and uses the V labels
      ' and pictures.
      If Time.PKCODTIME = lEscalacao(0).CODTIMEESQUERDA Then
        ' The label texts rotate in a cycle: C1 takes the old C6 and each other label takes its
        ' lower neighbour, so texts 1,2,3,4,5,6 become 6,1,2,3,4,5.
        posicao = LblC6.Text
        LblC6.Text = LblC5.Text
        LblC5.Text = LblC4.Text
        LblC4.Text = LblC3.Text
        LblC3.Text = LblC2.Text
        LblC2.Text = LblC1.Text
        LblC1.Text = posicao

        ' Each picture is re-bordered after the labels move, because DefineBordaLibero is given
        ' the label's new text.
        pb1C = DefineBordaLibero(pb1C, lEscalacao(0).CODTIMEESQUERDA, LblC1.Text)
        pb2C = DefineBordaLibero(pb2C, lEscalacao(0).CODTIMEESQUERDA, LblC2.Text)
        pb3C = DefineBordaLibero(pb3C, lEscalacao(0).CODTIMEESQUERDA, LblC3.Text)
        pb4C = DefineBordaLibero(pb4C, lEscalacao(0).CODTIMEESQUERDA, LblC4.Text)
        pb5C = DefineBordaLibero(pb5C, lEscalacao(0).CODTIMEESQUERDA, LblC5.Text)
        pb6C = DefineBordaLibero(pb6C, lEscalacao(0).CODTIMEESQUERDA, LblC6.Text)
      Else
        posicao = LblV6.Text
        LblV6.Text = LblV5.Text
        LblV5.Text = LblV4.Text
        LblV4.Text = LblV3.Text
        LblV3.Text = LblV2.Text
        LblV2.Text = LblV1.Text
        LblV1.Text = posicao

        pb1V = DefineBordaLibero(pb1V, lEscalacao(0).CODTIMEDIREITA, LblV1.Text)
        pb2V = DefineBordaLibero(pb2V, lEscalacao(0).CODTIMEDIREITA, LblV2.Text)
        pb3V = DefineBordaLibero(pb3V, lEscalacao(0).CODTIMEDIREITA, LblV3.Text)
        pb4V = DefineBordaLibero(pb4V, lEscalacao(0).CODTIMEDIREITA, LblV4.Text)
        pb5V = DefineBordaLibero(pb5V, lEscalacao(0).CODTIMEDIREITA, LblV5.Text)
        pb6V = DefineBordaLibero(pb6V, lEscalacao(0).CODTIMEDIREITA, LblV6.Text)
      End If

      AcaoJogo.GetDetail(iCodAJ)
      ' The undone point's server and its team serve again.
      Dim UltimoSaque = (From AJ In AcaoJogo.GetDetail(String.Empty) Join EJ In Escalacao.GetDetail(String.Empty) On AJ.CODATLETASAQUE Equals EJ.CODATLETA Where AJ.PKCODACAOJOGO = iCodAJ Select AJ.CODATLETASAQUE, EJ.CODTIME)

      ' With no matching action and lineup row, the set's serving team decides which side shows
      ' the serve marker.
      If UltimoSaque.Count > 0 Then
        Dim timeSaque As New GALRANIA.Dados.csTime
        timeSaque.GetDetail(UltimoSaque(0).CODTIME)
        If timeSaque.PKCODTIME = lEscalacao(0).CODTIMEESQUERDA Then
          pbSaqueEsquerda.Visible = True
          pbSaqueDireita.Visible = False
        Else
          pbSaqueDireita.Visible = True
          pbSaqueEsquerda.Visible = False
        End If
      Else
        If lEscalacao(0).CODTIMESAQUE = lEscalacao(0).CODTIMEESQUERDA Then
          pbSaqueEsquerda.Visible = True
          pbSaqueDireita.Visible = False
        Else
          pbSaqueDireita.Visible = True
          pbSaqueEsquerda.Visible = False
        End If
      End If

      ' iCodSaque changes only when the action's server was found; otherwise it keeps its earlier
      ' value.
      If UltimoSaque.Count > 0 Then
        iCodSaque = UltimoSaque(0).CODATLETASAQUE
      End If
    Catch ex As Exception
      ' The inner exception's message, when there is one, replaces the outer one, and the original
      ' stack trace is not carried over.
      Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message.ToString))
    End Try
  End Sub
#End Region
End Class
