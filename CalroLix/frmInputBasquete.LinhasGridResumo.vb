' Fills summary-grid rows for a basketball game input form and redraws the per-period score panel.
' ObterDataRowAcao and ObterDataRowSubstituicao each write into a caller-supplied DataRow, join
' lineup records with teams to find team names and shirt numbers, and return that same row.
' ResumoPontuacao rebuilds the score controls, and sextaFalta records a foul chosen in a dialog
' and then clears the selection fields. Both subs rethrow errors with the procedure name and Erl
' appended.
Imports GALRANIA.Dados.csUtil
Imports GALRANIA.Tools.Properties
Imports CB.Tools.Enumeracoes

Partial Public Class frmInputBasquete
    Inherits System.Windows.Forms.Form

    Private Function ObterDataRowAcao(drwNew As DataRow, acao As Object) As DataRow

        Dim _time As New GALRANIA.Dados.csTime
        Dim _atleta As GALRANIA.Dados.csAtleta
        Dim _escalacaojogo As New GALRANIA.Dados.csEscalacaojogo
        Dim _escalacaoprofissional As New GALRANIA.Dados.csEscalacaoprofissional

        ' QTDTEMPOJOGO is read as seconds: 754 gives 754 \ 60 = 12 and 754 Mod 60 = 34, so
        ' "12:34". Prefixing "00" and keeping the last two characters pads 5 to "05".
        Dim sTempo As String = Strings.Right("00" & acao.QTDTEMPOJOGO \ 60, 2)
        Dim sTempoMilissegundo As String = Strings.Right("00" & acao.QTDTEMPOJOGO Mod 60, 2)
        drwNew("TEMPO") = sTempo + ":" + sTempoMilissegundo

        drwNew("COD_ACAO_JOGO") = acao.PKCODACAOJOGO
        drwNew("NOM_FUNDAMENTO") = acao.NOMFUNDAMENTO
        drwNew("QTD_TEMPO_JOGO") = acao.QTDTEMPOJOGO
        drwNew("DAT_INCLUSAO") = acao.DATCTRINCLUSAO

        ' Only the first non-zero code among athlete, affiliated professional and team is used. If
        ' all three are zero, only the time and fundament columns are filled.
        If acao.CODATLETA <> 0 Then

            _atleta = New GALRANIA.Dados.csAtleta
            _atleta.GetDetail(acao.CODATLETA)

            ' Loads every lineup and team record on each call. The athlete columns are set only if
            ' the athlete appears in some lineup, and the first match supplies the team and shirt.
            Dim objEscalacao = From EJ In _escalacaojogo.GetDetail(String.Empty) Join TI In _time.GetDetail(String.Empty)
                               On EJ.CODTIME Equals TI.PKCODTIME
                               Where EJ.CODATLETA = _atleta.PKCODATLETA
                               Select b = New With {.NOMTIME = TI.NOMTIME, .NUMCAMISA = EJ.NUMCAMISA}

            If objEscalacao.Count > 0 Then

                drwNew("COD_ATLETA") = _atleta.PKCODATLETA
                drwNew("NOM_ATLETA") = _atleta.NOMATLETA
                drwNew("NOM_TIME") = objEscalacao(0).NOMTIME
                drwNew("NUM_CAMISA") = objEscalacao(0).NUMCAMISA

            End If

        ElseIf acao.CODPROFISSIONALFILIADO <> 0 Then

            ' A professional's action shows only the team name, taken from the first matching
            ' lineup.
            Dim objEscalacao = From EP In _escalacaoprofissional.GetDetail(String.Empty) Join TI In _time.GetDetail(String.Empty) On EP.CODTIME Equals TI.PKCODTIME _
            Where EP.CODPROFISSIONALFILIADO = acao.CODPROFISSIONALFILIADO Select TI.NOMTIME
            If objEscalacao.Count > 0 Then

                drwNew("NOM_TIME") = objEscalacao(0)

            End If

        ElseIf acao.CODTIME <> 0 Then

            ' GetDetail fills _time in place, so a non-zero PKCODTIME shows the team was found.
            _time.GetDetail(acao.CODTIME)
            If _time.PKCODTIME <> 0 Then

                drwNew("NOM_TIME") = _time.NOMTIME

            End If

        End If

        Return drwNew

    End Function

    Private Function ObterDataRowSubstituicao(drwNew As DataRow, substituicao As Object)

        Dim _time As New GALRANIA.Dados.csTime
        Dim _escalacaojogo As New GALRANIA.Dados.csEscalacaojogo

        Dim NumeroCamisaEntrou = String.Empty
        Dim NumeroCamisaSaiu = String.Empty

        ' One query fetches the lineup rows for both the entering and the leaving athlete. The
        ' loop below then separates their shirt numbers.
        Dim objEscalacao = From EJ In _escalacaojogo.GetDetail(String.Empty) Join TI In _time.GetDetail(String.Empty) _
                          On EJ.CODTIME Equals TI.PKCODTIME _
                          Where EJ.CODATLETA = substituicao.CODATLETAENTRADA OrElse EJ.CODATLETA = substituicao.CODATLETASAIDA _
                          Select b = New With {.NOMTIME = TI.NOMTIME, .NUMCAMISA = EJ.NUMCAMISA, .CODATLETA = EJ.CODATLETA}

        For Each e In objEscalacao
            If e.CODATLETA = substituicao.CODATLETAENTRADA Then
                NumeroCamisaEntrou = e.NUMCAMISA
            ElseIf e.CODATLETA = substituicao.CODATLETASAIDA Then
                NumeroCamisaSaiu = e.NUMCAMISA
            End If

        Next

        ' Unlike actions, the substitution time comes from the minute and second parts of a date
        ' value.
        drwNew("TEMPO") = CDate(substituicao.DATTEMPOJOGO).ToString("mm:ss")
        drwNew("COD_ACAO_JOGO") = substituicao.PKCODSUBSTITUICAO
        drwNew("NOM_FUNDAMENTO") = ("SUBSTITUIÇÃO")
        ' The team name comes from the first joined row, whichever of the two athletes it belongs
        ' to.
        drwNew("NOM_TIME") = objEscalacao(0).NOMTIME
        ' Entering 7 and leaving 12 give "7 / 12" and "Entrou / Saiu ". If the leaving athlete's
        ' shirt was not found, the row shows only "7" and "Entrou".
        drwNew("NUM_CAMISA") = NumeroCamisaEntrou & IIf(NumeroCamisaSaiu <> String.Empty, " / " + NumeroCamisaSaiu, String.Empty)
        drwNew("NOM_ATLETA") = "Entrou" & IIf(NumeroCamisaSaiu <> String.Empty, " / Saiu ", String.Empty)
        drwNew("QTD_TEMPO_JOGO") = RetornaQtdTempoJogo(CDate(substituicao.DATTEMPOJOGO))
        drwNew("DAT_INCLUSAO") = substituicao.DATCTRINCLUSAO

        Return drwNew

    End Function

    Private Sub ResumoPontuacao(etapa As Integer)

        Try
            Me.flowLayoutPanel1.Controls.Clear()

            ' Adds one control per period from 1 to etapa. An etapa below 1 leaves the panel
            ' empty.
            For i As Integer = 1 To etapa

                Dim _acao As New GALRANIA.Dados.csAcaojogo
                Dim _fundamento As New GALRANIA.Dados.csFundamento
                Dim _escalacaojogo As New GALRANIA.Dados.csEscalacaojogo

                Dim numPontosTimeA = ObterTotalPontosEtapaTime(i, CodTimeA)
                Dim numPontosTimeB = ObterTotalPontosEtapaTime(i, CodTimeB)

                Dim _pontosEtapa As New PontosPorPeriodo("P" & i, numPontosTimeA, numPontosTimeB)
                _pontosEtapa._Periodo = i
                _pontosEtapa.Width = _pontosEtapa.Width - 5

                flowLayoutPanel1.Controls.Add(_pontosEtapa)

            Next

            txtClick.Focus()

        Catch ex As Exception
            Throw New Exception(TrataErro(New Exception(ex.Message & " ResumoPontuacao - linha: " & Erl)))

        End Try

    End Sub

    Private Sub sextaFalta()

        Try

            ' The dialog opens with the current athlete. When it returns a CodJogador of 0, the
            ' foul is dropped and the sixth-foul flag is cleared.
            Using frmTmp As New frmFaltaBancoBasquete(CodAtletaSelecionado)
            frmTmp.ShowDialog()

            CodAtletaSelecionado = frmTmp.CodJogador

            If CodAtletaSelecionado = 0 Then
                indSextaFalta = False
                txtClick.Focus()
                Return
            End If

            sTipoFalta = frmTmp.SglFalta
            ' The foul code is SglFalta followed by QtdFalta. Type "B" is saved through the
            ' technical-foul path, and all other types through salvaFalta.
            If sTipoFalta = "B" Then
                salvaFaltaTecnico(sTipoFalta & frmTmp.QtdFalta, True, 0, 0, "", "", 0)
            Else
                salvaFalta(sTipoFalta & frmTmp.QtdFalta, 0, 0, "", "", 0)
            End If

            ' Clears the selected athlete and the sixth-foul flag so the next input starts without
            ' a selection.
            CodAtletaSelecionado = 0
            indSextaFalta = False

            txtClick.Focus()
            End Using

        Catch ex As Exception
            Throw New Exception(TrataErro(New Exception(ex.Message & " - sextaFalta - linha: " & Erl)))

        End Try

    End Sub

End Class
