' Sets up the match-entry form and records per-athlete actions for the current game. On load it
' restores the game, finalises it if it already has an end date, and wires Timer1's Elapsed
' handler. It then either resumes the clock from a per-game text file or starts fresh using the
' competition's period count. Each action button needs a selected athlete (iCodAtletaSelecionado >
' 0) and finds the fundamento whose code starts with a fixed prefix. It passes that key to
' InserirAcao and refreshes line-up, score or grids as the action requires. The exclusion button
' also refuses to run while Timer1 is enabled, and every handler shows exceptions in a message box
' and returns focus to txtClick.
Imports GALRANIA
Imports CB.Tools.Scanner
Imports System.Collections.Generic
Imports System.Media
Imports System.Threading
Imports System.Timers
Partial Public Class frmInputHdb
    Inherits System.Windows.Forms.Form

#Region " Variaveis "

#End Region

#Region " Load "

    Private Sub frmInput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Flags that the screen is being built. The reset at the end of the sub sits outside
            ' the Try, so an exception here still clears it.
            bMontaTela = True

            carregarJogo()

            'Monta o título do grid
            limparGrids()

            Dim jvh As New GALRANIA.Dados.csJogo
            jvh.GetDetail(__Parametros.CodJogo)
            ' A game with an end date is finalised at once, but loading carries on and still wires
            ' the timer and clock below.
            If jvh.DATTERMINO <> Nothing Then
                finalizarJogo()
            End If

            ' The handler is attached on each load of the form, so the Elapsed event reaches
            ' Timer1_Tick.
            AddHandler Timer1.Elapsed, New System.Timers.ElapsedEventHandler(AddressOf Timer1_Tick)

            ' When running from the build folder, the clock file goes in the project folder
            ' instead. For example, base "C:\app\bin\Debug\" and game 15 give
            ' "C:\app\Tempo_Jogo_15.txt".
            If InStr(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                filename = Replace(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Tempo_Jogo_" & __Parametros.CodJogo & ".txt")

            Else
                filename = (System.AppDomain.CurrentDomain.BaseDirectory & "\Tempo_Jogo_" & __Parametros.CodJogo & ".txt")

            End If

            ' The saved clock file takes priority over starting a new period. Its text must have
            ' at least three dash-separated parts: part 0 is the period label (P1, E2), part 1 is the clock and part
            ' 2 is the period. Fewer parts, or non-numeric ones, throw and end up in the error box
            ' below.
            If System.IO.File.Exists(filename) Then
                Dim str As String = System.IO.File.ReadAllText(filename)
                Dim splitchr As Char() = {"-"c}

                ' For example, the text "P1-300-1" gives iTempo 300 and iNumEtapa 1, so the
                ' regular period length is used below.
                iTempo = str.Split(splitchr)(1)
                iNumEtapa = str.Split(splitchr)(2)

                ' Periods 1 and 2 count against the regular period length; period 3 and above
                ' count against the overtime length.
                If iNumEtapa > 2 Then
                    iTempoTotal = __Parametros.iTempoProrrogacao
                Else
                    iTempoTotal = __Parametros.iTempoPeriodo
                End If

                btnPeriodoAtual.Text = str.Split(splitchr)(0)
                ' iTempo is lowered by one before Timer1_Tick is called directly with Nothing
                ' arguments, so the handler runs once at load instead of waiting for the first
                ' Elapsed event.
                iTempo -= 1
                Timer1_Tick(Nothing, Nothing)
            Else
                ' Carrega o jogo
                jvh.LimpaVar()
                Dim comp As New GALRANIA.Dados.csCompeticao
                Dim lstc = comp.GetDetail("")
                ' Cross-joins every competition with every game and keeps only the current game's
                ' competition. If nothing matches, lst(0) throws and the error box is shown.
                Dim lst = From C In lstc _
                          From J In jvh.GetDetail("") _
                          Where C.PKCODCOMPETICAO = J.CODCOMPETICAO _
                          And J.PKCODJOGO = __Parametros.CodJogo _
                          Select QTDTEMPOPERIODO = C.QTDTEMPOPERIODO, QTDPERIODOS = C.QTDPERIODOS

                iNumMaxEtapa = lst(0).QTDPERIODOS
                ' The period length comes from __Parametros, not from the queried QTDTEMPOPERIODO.
                iTempoTotal = __Parametros.iTempoPeriodo
                iTempo -= 1
                Timer1_Tick(Nothing, Nothing)
            End If


        Catch ex As Exception
            ' The original message is wrapped with the handler name and the Erl() value before
            ' TrataErro formats it for display.
            MessageBox.Show(Tools.Properties.TrataErro(New Exception(ex.Message & " - frmInput_Load - linha: " & Erl())), "Load", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
        bMontaTela = False
    End Sub

#End Region


    Private Sub BtnGol_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnGol.Click
        Try
            ' Zero or a negative value means no athlete is selected.
            If iCodAtletaSelecionado > 0 Then
                ' A True result from VerificaPunicao blocks the action entirely, and nothing is
                ' recorded.
                If Not VerificaPunicao(iCodAtletaSelecionado, False) Then
                    Dim fdm As New GALRANIA.Dados.csFundamento
                    ' LIKE 'P1%' matches any code starting with P1, and the first row returned is
                    ' used. With no match, lst(0) throws into the Catch below.
                    Dim lst = From F In fdm.GetDetail("SGL_FUNDAMENTO like 'P1%'") Select F
                    InserirAcao(lst(0).PKCODFUNDAMENTO, False)

                    ' Scoring actions pass True to AtualizaEscalacao; the warning and exclusion
                    ' pass False.
                    AtualizaEscalacao(iCodAtletaSelecionado, True)

                    ' The score is reloaded only for the team currently selected.
                    carregaPontos(iCodTimeSelecionado)
                    limparGrids()
                End If
            Else
                MessageBox.Show("Você deve selecionar um atleta primeiro.", "Selecione o atleta!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(Tools.Properties.TrataErro(New Exception(ex.Message & " - btnGol.Click - linha: " & Erl())), "Gol", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    Private Sub Btn7Certo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn7Certo.Click
        Try
            If iCodAtletaSelecionado > 0 Then
                If Not VerificaPunicao(iCodAtletaSelecionado, False) Then
                    Dim fdm As New GALRANIA.Dados.csFundamento
                    Dim lst = From F In fdm.GetDetail("SGL_FUNDAMENTO like '7C%'") Select F
                    InserirAcao(lst(0).PKCODFUNDAMENTO, False)
                    AtualizaEscalacao(iCodAtletaSelecionado, True)
                    carregaPontos(iCodTimeSelecionado)
                    limparGrids()
                End If
            Else
                MessageBox.Show("Você deve selecionar um atleta primeiro.", "Selecione o atleta!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(Tools.Properties.TrataErro(New Exception(ex.Message & " - Btn7Certo.Click - linha: " & Erl())), "7 certo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    Private Sub Btn7Errado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn7Errado.Click
        Try
            If iCodAtletaSelecionado > 0 Then
                If Not VerificaPunicao(iCodAtletaSelecionado, False) Then
                    Dim fdm As New GALRANIA.Dados.csFundamento
                    Dim lst = From F In fdm.GetDetail("SGL_FUNDAMENTO like '7E%'") Select F
                    ' A missed 7-metre throw only records the action and clears the grids, with no
                    ' line-up update or score reload.
                    InserirAcao(lst(0).PKCODFUNDAMENTO, False)
                    limparGrids()
                End If
            Else
                MessageBox.Show("Você deve selecionar um atleta primeiro.", "Selecione o atleta!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(Tools.Properties.TrataErro(New Exception(ex.Message & " - Btn7Errado.Click - linha: " & Erl())), "7 errado", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    Private Sub BtnAdvertencia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdvertencia.Click
        Try
            If iCodAtletaSelecionado > 0 Then
                If Not VerificaPunicao(iCodAtletaSelecionado, False) Then
                    Dim fdm As New GALRANIA.Dados.csFundamento
                    Dim atleta As New GALRANIA.Dados.csAtleta
                    Dim tim As New GALRANIA.Dados.csTime
                    Dim lst = From F In fdm.GetDetail("SGL_FUNDAMENTO like 'A1%'") Select F
                    InserirAcao(lst(0).PKCODFUNDAMENTO, False)

                    AtualizaEscalacao(iCodAtletaSelecionado, False)

                    Dim lstatl As List(Of GALRANIA.Dados.csAtletaFields) = atleta.GetDetail("")
                    Dim lsttime As List(Of GALRANIA.Dados.csTimeFields) = tim.GetDetail("")
                    ' Finds the athlete's team by joining athletes and teams on CODFILIADO. The
                    ' first match is passed to GridCartaoAmarelo.
                    Dim statl = From ATL In lstatl Join TI In lsttime On ATL.CODFILIADO Equals TI.CODFILIADO Where ATL.PKCODATLETA = iCodAtletaSelecionado
                                Select PKCODTIME = TI.PKCODTIME

                    GridCartaoAmarelo(iCodAtletaSelecionado, statl(0), False)
                    ' The second argument is True only when the selected team is team A.
                    If __Parametros.CodEquipeA = iCodTimeSelecionado Then
                        VerificaFaltas(iCodAtletaSelecionado, True)
                    Else
                        VerificaFaltas(iCodAtletaSelecionado, False)
                    End If
                End If
            Else
                MessageBox.Show("Você deve selecionar um atleta primeiro.", "Selecione o atleta!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' Unlike the other buttons, the grids are cleared even when no athlete is selected.
            limparGrids()
        Catch ex As Exception
            MessageBox.Show(Tools.Properties.TrataErro(New Exception(ex.Message & " - BtnAdvertencia_Click - linha: " & Erl())), "Exclusão", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

    Private Sub BtnExclusao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExclusao.Click
        Try

            ' An exclusion can only be recorded with the clock stopped.
            If Timer1.Enabled = True Then
                MessageBox.Show("O cronometro está rodando. Por favor, pare-o e execute a ação novamente", "Tempo rodando", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtClick.Focus()
                Exit Sub
            End If

            If iCodAtletaSelecionado > 0 Then

                ' Salva relatório (falta + de 2 min)
                Dim v2 As New GALRANIA.Dados.csEscalacaojogo
                ' The filter is built by concatenating the two numeric codes. Both branches below
                ' use ESC(0), so a missing line-up row throws into the Catch.
                Dim ESC = v2.GetDetail("cod_atleta = " & iCodAtletaSelecionado & " and cod_jogo = " & __Parametros.CodJogo)

                ' The two branches differ only in the last argument to AtualizaAtletas, which
                ' carries the result of VerificaPunicao(..., True).
                If Not VerificaPunicao(iCodAtletaSelecionado, True) Then
                    ' Reloading the line-up row by its key loads its fields into v2, so Submit
                    ' writes back that same row.
                    v2.GetDetail(ESC(0).PKCODESCALACAOJOGO)
                    If (MessageBox.Show("Essa falta possui relatório?", "Relatório", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                        v2.INDRELATORIO = True
                    End If

                    ' The disqualification flag is set whatever the answer. INDRELATORIO is only
                    ' ever set to True here, never cleared.
                    v2.INDDESQUALIFICADOSET = True
                    v2.Submit()

                    Dim fdm As New GALRANIA.Dados.csFundamento
                    Dim lst = From F In fdm.GetDetail("SGL_FUNDAMENTO like 'A2%'") Select F
                    InserirAcao(lst(0).PKCODFUNDAMENTO, False)
                    ' TimerAtleta is called with False for the excluded athlete straight after the
                    ' action is recorded.
                    TimerAtleta(iCodAtletaSelecionado, False)

                    AtualizaAtletas(iCodAtletaSelecionado, iCodTimeSelecionado, False, False)
                    AtualizaEscalacao(iCodAtletaSelecionado, False)

                    ' mudancaCronometro(True) runs last, after the action, athlete list and
                    ' line-up are updated.
                    mudancaCronometro(True)
                Else

                    v2.GetDetail(ESC(0).PKCODESCALACAOJOGO)
                    If (MessageBox.Show("Essa falta possui relatório?", "Relatório", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                        v2.INDRELATORIO = True
                    End If

                    v2.INDDESQUALIFICADOSET = True
                    v2.Submit()

                    Dim fdm As New GALRANIA.Dados.csFundamento
                    Dim lst = From F In fdm.GetDetail("SGL_FUNDAMENTO like 'A2%'") Select F
                    InserirAcao(lst(0).PKCODFUNDAMENTO, False)
                    TimerAtleta(iCodAtletaSelecionado, False)
                    ' Passes True here, where the other branch passes False.
                    AtualizaAtletas(iCodAtletaSelecionado, iCodTimeSelecionado, False, True)
                    AtualizaEscalacao(iCodAtletaSelecionado, False)
                    mudancaCronometro(True)
                End If

                limparGrids()
            Else
                MessageBox.Show("Você deve selecionar um atleta primeiro.", "Selecione o atleta!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(Tools.Properties.TrataErro(New Exception(ex.Message & " - BtnExclusao_Click - linha: " & Erl())), "Advertencia", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        txtClick.Focus()
    End Sub

End Class
