' Asks whether one athlete's shots were converted and records a point for each one that was. The
' constructor stores the athlete, shot count, stage and timer values, and Load turns that count
' into either a yes/no question or up to three checkboxes. The button handlers set IndArremesso
' and call RegistrarCesta once per converted shot. Each call raises the athlete's lineup score,
' inserts a game action, attempts XML output and raises the team's scoreboard side.
Imports GALRANIA.Tools
Imports GALRANIA.Dados
Friend Class frmPontoConvertido

#Region "Variáveis"

  ''' <summary>
  ''' Set to True by Sim, Não or Confirmar and to False only by Cancelar, so the caller can tell
  ''' whether the shots were answered at all.
  ''' </summary>
  Private m_IndArremesso As Boolean = False
  Private iCodAtleta As Integer = 0
  Private iNumEtapa As Integer = 0
  Private iQtdArremesso As Integer = 0
  Private iTempoCronometro As Integer = 0
  Private iTempoCorrido As Integer = 0
#End Region

#Region "Propriedades"

  Public ReadOnly Property IndArremesso() As Boolean
    Get
      Return m_IndArremesso
    End Get
  End Property


#End Region

#Region "Construtor"

  ''' <summary>
  ''' timeLeft is later stored unchanged as the action's QTDTEMPOJOGO, while tempoCorrido is in
  ''' seconds and is turned into a clock time in RegistrarCesta.
  ''' </summary>
  Sub New(ByVal codJogador As Integer, ByVal QtdArremesso As Integer, ByVal NumEtapa As Integer, ByVal timeLeft As Integer, ByVal tempoCorrido As Integer)

    ' Esta chamada é requerida pelo designer.
    InitializeComponent()

    ' Adicione qualquer inicialização após a chamada InitializeComponent().
    iCodAtleta = codJogador
    iQtdArremesso = QtdArremesso
    iTempoCronometro = timeLeft
    iNumEtapa = NumEtapa
    iTempoCorrido = tempoCorrido
  End Sub

#End Region

#Region "Carregar"


  Private Sub frmEditarAcao_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try

      ' With zero shots, or when the athlete lookup returns key 0, every control keeps its
      ' designer state.
      If Not iQtdArremesso = 0 Then

        Dim fAtleta As New GALRANIA.Dados.csAtleta()
        fAtleta.GetDetail(iCodAtleta)

        If fAtleta.PKCODATLETA <> 0 Then

          lblNomJogadorSelecionado.Text = fAtleta.NOMATLETA
          ' Exactly one shot gets the Sim/Não pair. Any other count uses the checkbox groups with
          ' the confirm button.
          If iQtdArremesso = 1 Then
            lblAviso.Text = "O ponto foi convertido?"
            btnSim.Visible = True
            btnNao.Visible = True
            btnConfirmarArremessos.Visible = False
            gbArremesso1.Visible = False
          Else
            lblAviso.Text = "Marque somente os arremessos convertidos nas cobranças."
            btnSim.Visible = False
            btnNao.Visible = False
            btnConfirmarArremessos.Visible = True
            gbArremesso1.Visible = True
            ' Group 2 appears for two or more shots and group 3 for three or more, so a count
            ' above three still shows only three boxes.
            If Not iQtdArremesso < 2 Then
              gbArremesso2.Visible = True
            End If
            If Not iQtdArremesso < 3 Then
              gbArremesso3.Visible = True
            End If
          End If

        End If

      End If

    Catch ex As System.Exception
      MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - frmEditarAcao_Load - linha: " & Erl())))
    End Try
  End Sub

#End Region

#Region "Outs Registros"

  ''' <summary>
  ''' Each call adds exactly one point. Any failure is rethrown with the method name, for the button
  ''' handlers to display.
  ''' </summary>
  Public Sub RegistrarCesta()

    Try
      Dim fJogo As New GALRANIA.Dados.csJogo
      Dim fEscalacaoJogo As New GALRANIA.Dados.csEscalacaojogo
      Dim fFundamento As New GALRANIA.Dados.csFundamento
      Dim fAcaojogo As New GALRANIA.Dados.csAcaojogo

      Dim numSeq As Integer

      Dim min As Integer = 0
      Dim seg As Integer = 0
      Dim hor As Integer = 0
      ' min ends as seconds, seg as minutes and hor as hours. For example, 3725 gives min = 5, seg
      ' = 3725 \ 60 = 62, then hor = 1 and seg = 62 Mod 60 = 2.
      min = iTempoCorrido Mod 60
      seg = iTempoCorrido \ 60
      hor = seg \ 60
      seg = seg Mod 60

      fJogo.GetDetail(__Parametros.CodJogo)

      ' Only the first lineup row for the athlete is used. If there is none, indexing (0) throws
      ' into the Catch below.
      Dim filterAtleta = fEscalacaoJogo.GetDetail("cod_atleta = " & iCodAtleta)
      Dim codTime As IEnumerable(Of Integer)

      With fEscalacaoJogo
        ' LimpaVar clears the object before the row is reloaded by its key, so the increment is
        ' applied to that row's current score.
        .LimpaVar()
        .GetDetail(filterAtleta(0).PKCODESCALACAOJOGO)
        .QTDPONTUACAO += 1
        .Submit()
      End With

      ' numSeq stays 0 when the game has no actions yet. Otherwise it is the game's highest
      ' sequence plus 10, e.g. 40 becomes 50.
      If fAcaojogo.GetDetail(String.Empty).Where(Function(AJ) AJ.CODJOGO = fJogo.PKCODJOGO).Count > 0 Then
        Dim maxSeq As Integer = fAcaojogo.GetDetail(String.Empty).Where(Function(AJ) AJ.CODJOGO = fJogo.PKCODJOGO).Max(Function(AJ) AJ.NUMSEQUENCIA)
        numSeq = IIf(IsDBNull(maxSeq), 0, maxSeq) + 10
      End If

      Dim qtdTempoJogo As Integer = iTempoCronometro
      ' Each part is padded to two digits after today's date, so the 3725-second example becomes
      ' today's date followed by 01:02:05.
      Dim horaCorrida As String = Format(Date.Today, "yyyy-MM-dd") & " " & IIf(hor.ToString.Length = 1, "0" & hor.ToString, hor) & ":" & IIf(seg.ToString.Length = 1, "0" & seg.ToString, seg) & ":" & IIf(min.ToString.Length = 1, "0" & min.ToString, min)

      ' The fundamento is matched on the trimmed code "A1". codFund(0) below throws if no such row
      ' exists.
      Dim codFund As IEnumerable(Of Integer) = fFundamento.GetDetail(String.Empty).Where(Function(FU) Trim(FU.SGLFUNDAMENTO) = "A1").Select(Function(FU) FU.PKCODFUNDAMENTO)

      With fAcaojogo
        .LimpaVar()
        .CODJOGO = fJogo.PKCODJOGO
        .CODATLETA = iCodAtleta
        .NUMETAPA = iNumEtapa
        .NUMSEQUENCIA = numSeq
        .NOMCTRACESSO = __Parametros.NomAcesso
        .NOMCTRPROCESSO = "Input"
        .QTDTEMPOJOGO = qtdTempoJogo
        If Not horaCorrida = String.Empty Then .DATTEMPOCORRIDO = horaCorrida
        .CODFUNDAMENTO = codFund(0)
        .DATCTRINCLUSAO = Date.Now

        .Submit()
      End With
      ' The new action is taken to be the game's highest PKCODACAOJOGO. An XML failure is
      ' swallowed so the scoreboard update still runs.
      Try
        Dim codAcaoJogo As Integer = fAcaojogo.GetDetail(String.Empty).Where(Function(AJ) AJ.CODJOGO = fJogo.PKCODJOGO).Max(Function(AJ) AJ.PKCODACAOJOGO)
        Call FuncoesPublicas.GerarXML(codAcaoJogo, "Lance")
      Catch ex As Exception

      End Try

      codTime = fEscalacaoJogo.GetDetail(String.Empty).Where(Function(EJ) EJ.CODATLETA = iCodAtleta).Select(Function(EJ) EJ.CODTIME)

      If codTime.Count > 0 Then

        ' The team is checked against both the A and B sides of the current game, and each side it
        ' matches gets its score raised by one.
        Dim filterTime = fJogo.GetDetail("cod_equipe_a = " & codTime(0) & " and cod_jogo = " & __Parametros.CodJogo)
        If filterTime.Count > 0 Then
          With fJogo
            .LimpaVar()
            .GetDetail(filterTime(0).PKCODJOGO)
            .QTDPLACAREQUIPEA += 1
            .Submit()
          End With
        End If

        filterTime = fJogo.GetDetail("cod_equipe_b = " & codTime(0) & " and cod_jogo = " & __Parametros.CodJogo)
        If filterTime.Count > 0 Then
          With fJogo
            .LimpaVar()
            .GetDetail(filterTime(0).PKCODJOGO)
            .QTDPLACAREQUIPEB += 1
            .Submit()
          End With
        End If
      Else
        ' Reached after the lineup and action rows were already submitted, when the athlete has no
        ' lineup team.
        Throw New Exception("Por favor, contate o suporte. Problema ao gravar cesta do time.")
      End If

    Catch ex As System.Exception
      Throw New System.Exception(Properties.TrataErro(New Exception(ex.Message & " - RegistrarCesta - linha: " & Erl())))
    End Try
  End Sub

#End Region

#Region "Metodos Botoes"

  ''' <summary>
  ''' Não still marks the shots as answered, but records no point and closes the form.
  ''' </summary>
  Private Sub btnNao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNao.Click
    m_IndArremesso = True
    Me.Close()
  End Sub

  Private Sub btnNao_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNao.MouseEnter
    Me.Cursor = Cursors.Hand
  End Sub

  Private Sub btnNao_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNao.MouseLeave
    Me.Cursor = Cursors.Default
  End Sub

  ''' <summary>
  ''' Clicking anywhere on a group box toggles its checkbox, not just the box itself.
  ''' </summary>
  Private Sub gbArremesso1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gbArremesso1.MouseClick
    chkArremesso1.Checked = Not chkArremesso1.Checked
  End Sub

  Private Sub gbArremesso2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gbArremesso2.MouseClick
    chkArremesso2.Checked = Not chkArremesso2.Checked
  End Sub

  Private Sub gbArremesso3_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gbArremesso3.MouseClick
    chkArremesso3.Checked = Not chkArremesso3.Checked
  End Sub

  ''' <summary>
  ''' Sim records one point without closing the form.
  ''' </summary>
  Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSim.Click
    Try
      m_IndArremesso = True

      RegistrarCesta()
    Catch ex As System.Exception
      MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - btnOk_Click - linha: " & Erl())))
    End Try
  End Sub

  Private Sub btnOk_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSim.MouseEnter
    Me.Cursor = Cursors.Hand
  End Sub

  Private Sub btnOk_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSim.MouseLeave
    Me.Cursor = Cursors.Default
  End Sub

  Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
    m_IndArremesso = False
    Me.Close()
  End Sub

  Private Sub btnCancelar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseEnter
    Me.Cursor = Cursors.Hand
  End Sub

  Private Sub btnCancelar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseLeave
    Me.Cursor = Cursors.Default
  End Sub
  ''' <summary>
  ''' The number of checked boxes decides how many times RegistrarCesta runs, e.g. two checked boxes
  ''' add two points. If a call throws, the remaining calls are skipped.
  ''' </summary>
  Private Sub btnConfirmarArremessos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConfirmarArremessos.Click
    Try
      m_IndArremesso = True
      Dim qtdArremesso As Integer = 0
      If chkArremesso1.Checked Then
        qtdArremesso += 1
      End If
      If chkArremesso2.Checked Then
        qtdArremesso += 1
      End If
      If chkArremesso3.Checked Then
        qtdArremesso += 1
      End If
      For index As Integer = 1 To qtdArremesso
        RegistrarCesta()
      Next
    Catch ex As Exception
      MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - btnConfirmarArremessos_Click - linha: " & Erl())))
    End Try
  End Sub

  Private Sub btnConfirmarArremessos_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConfirmarArremessos.MouseEnter
    Me.Cursor = Cursors.Hand
  End Sub

  Private Sub btnConfirmarArremessos_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConfirmarArremessos.MouseLeave
    Me.Cursor = Cursors.Default
  End Sub

#End Region


End Class
