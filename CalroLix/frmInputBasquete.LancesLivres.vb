' These are the foul and period-change button handlers of the basketball scoring form. Most foul
' handlers refuse to act while Timer1 is running. Otherwise they copy the selected athlete and
' team and call addFalta with a category letter. They then choose between salvaFalta and
' salvaFaltaTecnico, depending on whether the selected team's captain-coach flag is set. They
' share form state: CodAtletaSelecionado, CodTimeSelecionado, sTipoFalta and indSextaFalta. The 1
' and 2 variants end with AjustaFormConversao using that count, while the C variants skip it.
Imports DBEsumula
Imports DBEsumula.SumulaDataSetTableAdapters

Partial Public Class frmInputBasquete
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves a foul whose code is the current sTipoFalta plus "C". It has no category letter of its
    ''' own, so it depends on an earlier handler having set sTipoFalta.
    ''' </summary>
    Private Sub btnAcaoValorC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcaoValorC.Click
        If Timer1.Enabled = True Then
            MessageBox.Show("O cronometro está rodando. Por favor, pare-o e execute a ação novamente", "Tempo rodando", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtClick.Focus()
            Exit Sub
        End If

        ' The athlete code is copied before any call, so it can be restored before sextaFalta even
        ' if a call in between changes the selection.
        Dim iCodAtleta As Integer = CodAtletaSelecionado
        Dim rowIndex As Integer

        ' Unlike the other foul handlers, this passes an empty category string. rowIndex is a
        ' fresh local and starts at 0.
        addFalta("", rowIndex)
        ' sTipoFalta keeps the value assigned by the last captain branch below. For example, after
        ' btnFaltaBancoB1 took that branch, the code saved here is "BC".
        salvaFalta(sTipoFalta + "C", 0, 0, "", "", 0)
        If indSextaFalta Then
            ' Restores the selection captured at the start, so sextaFalta works on the athlete
            ' selected when the button was clicked.
            CodAtletaSelecionado = iCodAtleta
            sextaFalta()
        End If

        ' Reloads the action list for the current stage so the new foul appears. Passing 0 as the
        ' second argument is the same as in BtnAcao8_Click.
        CarregarAcoes(iNumEtapa, 0)

        txtClick.Focus()
    End Sub

#Region "Lances Livres"

    ''' <summary>
    ''' Records category C with count 2, then hands the same athlete, team and count 2 to
    ''' AjustaFormConversao.
    ''' </summary>
    Private Sub btnFaltaTecnicaC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaltaTecnicaC2.Click
        Try
            If Timer1.Enabled = True Then
                MessageBox.Show("O cronometro está rodando. Por favor, pare-o e execute a ação novamente", "Tempo rodando", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtClick.Focus()
                Exit Sub
            End If
            ' Both codes are copied here because AjustaFormConversao at the end must receive the
            ' athlete and team selected at click time.
            Dim iCodAtleta As Integer = CodAtletaSelecionado
            Dim iCodTime As Integer = CodTimeSelecionado
            Dim bCapitao As Boolean

            Dim rowIndex As Integer
            ' addFalta runs before the branch, so it is called on both the captain path and the
            ' salvaFaltaTecnico path.
            addFalta("C", rowIndex)

            ' bCapitao is true only when the selected team is team A with bCapitaoTecnicoA set, or
            ' team B with bCapitaoTecnicoB set. For example, if team B is selected and only
            ' bCapitaoTecnicoA is true, it stays False. If CodTimeA equals CodTimeB, only the team
            ' A flag is consulted. "And" evaluates both sides, which is harmless here because both
            ' are simple values.
            bCapitao = False
            If CodTimeSelecionado = CodTimeA And bCapitaoTecnicoA Then
                bCapitao = True
            ElseIf CodTimeSelecionado = CodTimeB And bCapitaoTecnicoB Then
                bCapitao = True
            End If

            If bCapitao Then
                ' Setting sTipoFalta here also affects the code that a later btnAcaoValorC_Click
                ' builds.
                sTipoFalta = "C"
                ' Builds the code "C2", the letter followed by the count.
                salvaFalta(sTipoFalta + "2", 0, 0, "", "", 0)
                ' The sixth-foul follow-up is reached only on the captain path. The
                ' salvaFaltaTecnico path never checks indSextaFalta here.
                If indSextaFalta Then
                    CodAtletaSelecionado = iCodAtleta
                    sextaFalta()
                End If
            Else
                ' Passes a literal code and leaves sTipoFalta untouched. A following
                ' btnAcaoValorC_Click therefore reuses whatever letter was set earlier.
                salvaFaltaTecnico("C2", False, 0, 0, "", "", 0)
            End If

            ' The first argument matches the count in the code (2 here, 1 in the "1" handlers).
            AjustaFormConversao(2, iCodAtleta, iCodTime)

        Catch ex As Exception
            ' Wraps the message with the handler name and Erl. Erl reports the last numbered
            ' source line, which is 0 when no lines carry numbers.
            MessageBox.Show(GALRANIA.Tools.TrataErro(New Exception(ex.Message & " - btnFaltaTecnicaC2_Click - linha: " & Erl)))
        End Try

    End Sub
    ''' <summary>
    ''' Same flow as the C2 handler, but with suffix "C". It does not capture the team code and does
    ''' not call AjustaFormConversao afterwards.
    ''' </summary>
    Private Sub btnFaltaTecnicaCC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaltaTecnicaCC.Click
        Try
            If Timer1.Enabled = True Then
                MessageBox.Show("O cronometro está rodando. Por favor, pare-o e execute a ação novamente", "Tempo rodando", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtClick.Focus()
                Exit Sub
            End If
            Dim iCodAtleta As Integer = CodAtletaSelecionado
            Dim bCapitao As Boolean

            Dim rowIndex As Integer
            addFalta("C", rowIndex)

            bCapitao = False
            If CodTimeSelecionado = CodTimeA And bCapitaoTecnicoA Then
                bCapitao = True
            ElseIf CodTimeSelecionado = CodTimeB And bCapitaoTecnicoB Then
                bCapitao = True
            End If

            If bCapitao Then
                sTipoFalta = "C"
                ' Produces "CC" on the captain path, the same code that salvaFaltaTecnico receives
                ' on the other path.
                salvaFalta(sTipoFalta + "C", 0, 0, "", "", 0)
                If indSextaFalta Then
                    CodAtletaSelecionado = iCodAtleta
                    sextaFalta()
                End If
            Else
                salvaFaltaTecnico("CC", False, 0, 0, "", "", 0)
            End If

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.TrataErro(New Exception(ex.Message & " - btnFaltaTecnicaCC_Click - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Category B with count 2. The captain path saves "B2", and both paths end with
    ''' AjustaFormConversao(2, …).
    ''' </summary>
    Private Sub btnFaltaBancoB2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaltaBancoB2.Click
        Try
            If Timer1.Enabled = True Then
                MessageBox.Show("O cronometro está rodando. Por favor, pare-o e execute a ação novamente", "Tempo rodando", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtClick.Focus()
                Exit Sub
            End If

            Dim iCodAtleta As Integer = CodAtletaSelecionado
            Dim iCodTime As Integer = CodTimeSelecionado

            Dim rowIndex As Integer
            addFalta("B", rowIndex)

            Dim bCapitao As Boolean
            bCapitao = False
            If CodTimeSelecionado = CodTimeA And bCapitaoTecnicoA Then
                bCapitao = True
            ElseIf CodTimeSelecionado = CodTimeB And bCapitaoTecnicoB Then
                bCapitao = True
            End If

            If bCapitao Then
                sTipoFalta = "B"
                ' Produces "B2". Any later btnAcaoValorC_Click will build "BC" from the sTipoFalta
                ' set just above.
                salvaFalta(sTipoFalta + "2", 0, 0, "", "", 0)
                If indSextaFalta Then
                    CodAtletaSelecionado = iCodAtleta
                    sextaFalta()
                End If
            Else
                salvaFaltaTecnico("B2", False, 0, 0, "", "", 0)
            End If

            AjustaFormConversao(2, iCodAtleta, iCodTime)
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.TrataErro(New Exception(ex.Message & " - btnFaltaBancoB2_Click - linha: " & Erl)))
        End Try

    End Sub
    ''' <summary>
    ''' Category B with count 1. It follows the same sequence as the count-2 handler, but passes 1
    ''' to AjustaFormConversao.
    ''' </summary>
    Private Sub btnFaltaBancoB1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaltaBancoB1.Click
        Try

            If Timer1.Enabled = True Then
                MessageBox.Show("O cronometro está rodando. Por favor, pare-o e execute a ação novamente", "Tempo rodando", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtClick.Focus()
                Exit Sub
            End If

            Dim iCodAtleta As Integer = CodAtletaSelecionado
            Dim iCodTime As Integer = CodTimeSelecionado

            Dim rowIndex As Integer
            addFalta("B", rowIndex)

            Dim bCapitao As Boolean
            bCapitao = False
            If CodTimeSelecionado = CodTimeA And bCapitaoTecnicoA Then
                bCapitao = True
            ElseIf CodTimeSelecionado = CodTimeB And bCapitaoTecnicoB Then
                bCapitao = True
            End If

            If bCapitao Then
                sTipoFalta = "B"
                salvaFalta(sTipoFalta + "1", 0, 0, "", "", 0)
                If indSextaFalta Then
                    CodAtletaSelecionado = iCodAtleta
                    sextaFalta()
                End If
            Else
                salvaFaltaTecnico("B1", False, 0, 0, "", "", 0)
            End If

            ' Count 1 here matches the "B1" code saved above.
            AjustaFormConversao(1, iCodAtleta, iCodTime)

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.TrataErro(New Exception(ex.Message & " - btnFaltaBancoB1_Click - linha: " & Erl)))
        End Try

    End Sub
    ''' <summary>
    ''' Category C with count 1. The captain path saves "C1", the other path passes "C1" to
    ''' salvaFaltaTecnico, and both end with AjustaFormConversao(1, …).
    ''' </summary>
    Private Sub btnFaltaTecnicaC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaltaTecnicaC1.Click
        Try

            If Timer1.Enabled = True Then
                MessageBox.Show("O cronometro está rodando. Por favor, pare-o e execute a ação novamente", "Tempo rodando", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtClick.Focus()
                Exit Sub
            End If

            Dim iCodAtleta As Integer = CodAtletaSelecionado
            Dim iCodTime As Integer = CodTimeSelecionado

            Dim rowIndex As Integer
            addFalta("C", rowIndex)

            Dim bCapitao As Boolean
            bCapitao = False
            If CodTimeSelecionado = CodTimeA And bCapitaoTecnicoA Then
                bCapitao = True
            ElseIf CodTimeSelecionado = CodTimeB And bCapitaoTecnicoB Then
                bCapitao = True
            End If

            If bCapitao Then
                sTipoFalta = "C"
                salvaFalta(sTipoFalta + "1", 0, 0, "", "", 0)
                If indSextaFalta Then
                    CodAtletaSelecionado = iCodAtleta
                    sextaFalta()
                End If
            Else
                salvaFaltaTecnico("C1", False, 0, 0, "", "", 0)
            End If

            AjustaFormConversao(1, iCodAtleta, iCodTime)

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.TrataErro(New Exception(ex.Message & " - btnFaltaTecnicaC1_Click - linha: " & Erl)))
        End Try

    End Sub
    ''' <summary>
    ''' Category D with count 1. It uses the same capture, addFalta, captain check and conversion
    ''' sequence as the other count handlers.
    ''' </summary>
    Private Sub btnFaltaDesqualificanteD1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaltaDesqualificanteD1.Click
        Try

            If Timer1.Enabled = True Then
                MessageBox.Show("O cronometro está rodando. Por favor, pare-o e execute a ação novamente", "Tempo rodando", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtClick.Focus()
                Exit Sub
            End If

            Dim iCodAtleta As Integer = CodAtletaSelecionado
            Dim iCodTime As Integer = CodTimeSelecionado

            Dim rowIndex As Integer
            addFalta("D", rowIndex)

            Dim bCapitao As Boolean
            bCapitao = False
            If CodTimeSelecionado = CodTimeA And bCapitaoTecnicoA Then
                bCapitao = True
            ElseIf CodTimeSelecionado = CodTimeB And bCapitaoTecnicoB Then
                bCapitao = True
            End If

            If bCapitao Then
                sTipoFalta = "D"
                ' Produces "D1" and leaves sTipoFalta as "D" for later use by btnAcaoValorC_Click.
                salvaFalta(sTipoFalta + "1", 0, 0, "", "", 0)
                If indSextaFalta Then
                    CodAtletaSelecionado = iCodAtleta
                    sextaFalta()
                End If
            Else
                salvaFaltaTecnico("D1", False, 0, 0, "", "", 0)
            End If

            AjustaFormConversao(1, iCodAtleta, iCodTime)

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.TrataErro(New Exception(ex.Message & " - btnFaltaDesqualificanteD1_Click - linha: " & Erl)))
        End Try

    End Sub

    ''' <summary>
    ''' Category B with suffix "C". Like the other C-suffix handlers, it saves the foul only and
    ''' makes no AjustaFormConversao call.
    ''' </summary>
    Private Sub btnFaltaBancoBC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaltaBancoBC.Click
        Try
            If Timer1.Enabled = True Then
                MessageBox.Show("O cronometro está rodando. Por favor, pare-o e execute a ação novamente", "Tempo rodando", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtClick.Focus()
                Exit Sub
            End If

            Dim iCodAtleta As Integer = CodAtletaSelecionado
            Dim bCapitao As Boolean
            Dim rowIndex As Integer
            addFalta("B", rowIndex)

            bCapitao = False
            If CodTimeSelecionado = CodTimeA And bCapitaoTecnicoA Then
                bCapitao = True
            ElseIf CodTimeSelecionado = CodTimeB And bCapitaoTecnicoB Then
                bCapitao = True
            End If

            If bCapitao Then
                sTipoFalta = "B"
                salvaFalta(sTipoFalta + "C", 0, 0, "", "", 0)
                If indSextaFalta Then
                    CodAtletaSelecionado = iCodAtleta
                    sextaFalta()
                End If
            Else
                salvaFaltaTecnico("BC", False, 0, 0, "", "", 0)
            End If

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.TrataErro(New Exception(ex.Message & " - btnFaltaTecnicaCC_Click - linha: " & Erl)))
        End Try
    End Sub


    ''' <summary>
    ''' Category D with count 2. The captain path saves "D2", and both paths end with
    ''' AjustaFormConversao(2, …).
    ''' </summary>
    Private Sub btnFaltaDesqualificanteD2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaltaDesqualificanteD2.Click
        Try
            If Timer1.Enabled = True Then
                MessageBox.Show("O cronometro está rodando. Por favor, pare-o e execute a ação novamente", "Tempo rodando", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtClick.Focus()
                Exit Sub
            End If

            Dim iCodAtleta As Integer = CodAtletaSelecionado
            Dim iCodTime As Integer = CodTimeSelecionado

            Dim rowIndex As Integer
            addFalta("D", rowIndex)

            Dim bCapitao As Boolean
            bCapitao = False
            If CodTimeSelecionado = CodTimeA And bCapitaoTecnicoA Then
                bCapitao = True
            ElseIf CodTimeSelecionado = CodTimeB And bCapitaoTecnicoB Then
                bCapitao = True
            End If

            If bCapitao Then
                sTipoFalta = "D"
                salvaFalta(sTipoFalta + "2", 0, 0, "", "", 0)
                If indSextaFalta Then
                    CodAtletaSelecionado = iCodAtleta
                    sextaFalta()
                End If
            Else
                salvaFaltaTecnico("D2", False, 0, 0, "", "", 0)
            End If

            ' Uses the athlete and team captured at the start, not the current selection, which
            ' sextaFalta may have changed on the captain path.
            AjustaFormConversao(2, iCodAtleta, iCodTime)

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.TrataErro(New Exception(ex.Message & " - btnFaltaDesqualificanteD2_Click - linha: " & Erl)))
        End Try
    End Sub
    ''' <summary>
    ''' Category D with suffix "C". It saves "DC" on either path and does not call
    ''' AjustaFormConversao.
    ''' </summary>
    Private Sub btnFaltaDesqualificanteDC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaltaDesqualificanteDC.Click
        Try
            If Timer1.Enabled = True Then
                MessageBox.Show("O cronometro está rodando. Por favor, pare-o e execute a ação novamente", "Tempo rodando", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtClick.Focus()
                Exit Sub
            End If

            Dim iCodAtleta As Integer = CodAtletaSelecionado
            Dim bCapitao As Boolean
            Dim rowIndex As Integer

            addFalta("D", rowIndex)

            bCapitao = False
            If CodTimeSelecionado = CodTimeA And bCapitaoTecnicoA Then
                bCapitao = True
            ElseIf CodTimeSelecionado = CodTimeB And bCapitaoTecnicoB Then
                bCapitao = True
            End If

            If bCapitao Then
                sTipoFalta = "D"
                salvaFalta(sTipoFalta + "C", 0, 0, "", "", 0)
                If indSextaFalta Then
                    CodAtletaSelecionado = iCodAtleta
                    sextaFalta()
                End If
            Else
                salvaFaltaTecnico("DC", False, 0, 0, "", "", 0)
            End If

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.TrataErro(New Exception(ex.Message & " - btnFaltaDesqualificanteDC_Click - linha: " & Erl)))
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Unlike the foul buttons above, this one has no Timer1 check and opens the dialog even while
    ''' the clock runs.
    ''' </summary>
    Private Sub BtnAcao8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAcao8.Click
        Try

            ' The dialog receives the current stage and both clock values at the moment of the
            ' click. ShowDialog blocks until it is closed.
            Dim frmFalta As FrmFaltaFBasquete = New FrmFaltaFBasquete(iNumEtapa, timeLeft, tempoCorrido)
            frmFalta.ShowDialog()

            ' Runs only after the modal dialog closes, so anything it recorded is included in the
            ' reload.
            CarregarAcoes(iNumEtapa, 0)
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.TrataErro(New Exception(ex.Message & " - BtnAcao8_Click - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Calls sextaFalta for whatever athlete is currently selected. It records no foul and skips
    ''' the Timer1 check.
    ''' </summary>
    Private Sub BtnAcao9_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            sextaFalta()
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.TrataErro(New Exception(ex.Message & " - BtnAcao9_Click - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Advances to the next period based on the current period button's label.
    ''' </summary>
    Private Sub btnProximoPeriodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProximoPeriodo.Click
        Try
            ' The remaining time must be exactly zero only when usarCronometro is True. With the
            ' clock disabled, the period can change at any time.
            If usarCronometro = True Then
                If Me.timeLeft <> 0 Then
                    MessageBox.Show("O período ainda não acabou. O tempo tem que estar em 0 para você poder trocar de período.", "Sobrando tempo", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.txtClick.Focus()
                    Exit Sub
                End If
            End If

            ' The first three periods are chosen from the button text, not from iNumEtapa. For
            ' example, "P2" always loads stage 3.
            Select Case btnPeriodoAtual1.Text
                Case "P1"
                    CarregarNovaEtapa(2)
                Case "P2"
                    CarregarNovaEtapa(3)
                Case "P3"
                    CarregarNovaEtapa(4)
                ' Any other label, such as a fourth period or an extra period, advances by one
                ' from iNumEtapa. For example, stage 4 goes to 5.
                Case Else
                    CarregarNovaEtapa(iNumEtapa + 1)
            End Select

        Catch ex As Exception
            ' Same error wrapping as the foul handlers, with the handler name and Erl appended to
            ' the message.
            MessageBox.Show(GALRANIA.Tools.TrataErro(New Exception(ex.Message & " btnProximoPeriodo_Click - linha: " & Erl)))
        End Try
    End Sub

End Class
