' Builds, for the match in __Parametros.CodJogo, a per-set score and duration grid and the
' substitution counts for the current set. MontaParciais fills a DataTable with rows for team A,
' team B and duration and one column per set, then binds it to dgvParcial. CarregaSubstituicoes
' counts non-libero substitutions per court side in set iNumEtapa and writes them into two button
' captions. Both read the shared iNumEtapa and match sets in either left/right orientation of the
' two teams. Both rethrow any error as a plain Exception carrying only a message.
Imports GALRANIA.Dados
Partial Public Class frmInputVlb
    Inherits System.Windows.Forms.Form

    Private Sub MontaParciais()
        Try
            ' With iNumEtapa equal to 1 the panel is hidden and no grid is built, even when
            ' bJogoFinalizado is True.
            If iNumEtapa = 1 Then
                pnlPlacar.Visible = False
                Exit Sub
            Else
                pnlPlacar.Visible = True
            End If

            Dim dt As New DataTable
            Dim dr As DataRow
            Dim Jogo As New csJogo
            Dim time As New csTime
            Dim oEtapa As New csEtapa
            Dim oAcao As New csAcaojogo
            Jogo.GetDetail(__Parametros.CodJogo)

            dt.Columns.Add("Times", Type.GetType("System.String"))
            ' The set in progress gets no column until the match ends: iNumEtapa 3 gives Set 1 and
            ' Set 2 while playing, and Set 1 to Set 3 once finished.
            For c As Integer = 1 To iNumEtapa - IIf(bJogoFinalizado = False, 1, 0)
                With dt.Columns
                    .Add("Set " & c, Type.GetType("System.String"))
                End With
            Next
            ' Row order is fixed because the loop below writes by index: row 0 is team A, row 1
            ' team B, row 2 duration.
            dr = dt.NewRow
            time.GetDetail(Jogo.CODEQUIPEA)
            dr.Item("Times") = time.NOMTIME
            dt.Rows.Add(dr)
            dr = dt.NewRow
            time.GetDetail(Jogo.CODEQUIPEB)
            dr.Item("Times") = time.NOMTIME
            dt.Rows.Add(dr)
            dr = dt.NewRow
            dr.Item("Times") = "Duração"
            dt.Rows.Add(dr)

            ' Column 0 is "Times", so i walks set numbers 1 to Count - 1, matching the "Set i"
            ' column names.
            For i As Integer = 1 To dt.Columns.Count - 1

                oAcao.LimpaVar()

                ' etapas is read only through etapas(0) in the next query, whose team condition
                ' does not involve AJ; it either keeps every action of set i or none.
                Dim etapas = From ET In oEtapa.GetDetail(String.Empty) _
                             Where ((ET.CODTIMEESQUERDA = Jogo.CODEQUIPEA And ET.CODTIMEDIREITA = Jogo.CODEQUIPEB) Or _
                                   (ET.CODTIMEESQUERDA = Jogo.CODEQUIPEB And ET.CODTIMEDIREITA = Jogo.CODEQUIPEA)) And _
                                   ET.NUMETAPA = i _
                             Select CODTIMEESQUERDA = ET.CODTIMEESQUERDA, CODTIMEDIREITA = ET.CODTIMEDIREITA

                ' Sorting by NUMSEQUENCIA descending makes scores(0) the last recorded action of
                ' set i, which holds the set's final score (0 to 0 while the set has no action).
                Dim query As IOrderedEnumerable(Of csAcaojogoFields) = _
                      From AJ In oAcao.GetDetail(String.Empty) _
                      Where ((etapas(0).CODTIMEDIREITA = Jogo.CODEQUIPEA And etapas(0).CODTIMEESQUERDA = Jogo.CODEQUIPEB) Or _
                             (etapas(0).CODTIMEDIREITA = Jogo.CODEQUIPEB And etapas(0).CODTIMEESQUERDA = Jogo.CODEQUIPEA)) And _
                             AJ.NUMETAPA = i _
                      Order By AJ.NUMSEQUENCIA Descending
                Dim scores = From AJ In query _
                             Select QTDPLACAREQUIPEA = AJ.QTDPLACAREQUIPEA, _
                                    QTDPLACAREQUIPEB = AJ.QTDPLACAREQUIPEB

                ' Indexing a VB query calls ElementAtOrDefault, so scores(0) is Nothing when the
                ' set has no actions and the null-conditional falls back to 0.
                dt.Rows(0)("Set " & i) = If(scores(0)?.QTDPLACAREQUIPEA, 0)
                dt.Rows(1)("Set " & i) = If(scores(0)?.QTDPLACAREQUIPEB, 0)

                ' Unlike etapas, this takes the first etapa numbered i without any team filter.
                Dim queryTempo = From ET In oEtapa.GetDetail(String.Empty) _
                                 Where ET.NUMETAPA = i _
                                 Take (1)

                Dim ph = From ET In queryTempo _
                         Select DATFIM = ET.DATFIM, _
                                DATINICIO = ET.DATINICIO
                If ph.Count > 0 Then
                    Dim Duracaoi As TimeSpan = ph(0).DATFIM - ph(0).DATINICIO
                    ' Each part is zero-padded to two digits, so 1 h 5 min 30 s becomes
                    ' "01:05:30"; TimeSpan.Hours excludes whole days, so 26 hours shows as "02".
                    dt.Rows(2)("Set " & i) = IIf(Duracaoi.Hours.ToString().Length < 2, "0" & Duracaoi.Hours, Duracaoi.Hours) & ":" & _
                                             IIf(Duracaoi.Minutes.ToString().Length < 2, "0" & Duracaoi.Minutes, Duracaoi.Minutes) & ":" & _
                                             IIf(Duracaoi.Seconds.ToString().Length < 2, "0" & Duracaoi.Seconds, Duracaoi.Seconds)
                Else
                    ' A set with no etapa record gets an empty duration cell.
                    dt.Rows(2)("Set " & i) = ""
                End If

            Next
            ' Binding a new table replaces whatever the grid showed before.
            dgvParcial.DataSource = dt
        Catch ex As Exception
            ' Only the message survives; the original exception type and stack trace are not kept.
            Throw New Exception(ex.Message.ToString)
        End Try
    End Sub

    Private Sub CarregaSubstituicoes()
        Try
            Dim Escl As New csEscalacaojogo
            Dim Sub1 As New csSubstituicao
            Dim oEtapa As New csEtapa
            Dim Jogo As New csJogo
            Jogo.GetDetail(__Parametros.CodJogo)
            ' Unlike MontaParciais, only the current set iNumEtapa is looked up here.
            Dim etapas = From ET In oEtapa.GetDetail(String.Empty) _
                         Where (ET.CODTIMEESQUERDA = Jogo.CODEQUIPEA And ET.CODTIMEDIREITA = Jogo.CODEQUIPEB) Or _
                               (ET.CODTIMEESQUERDA = Jogo.CODEQUIPEB And ET.CODTIMEDIREITA = Jogo.CODEQUIPEA) _
                         Where ET.NUMETAPA = iNumEtapa _
                         Select CODTIMEDIREITA = ET.CODTIMEDIREITA, CODTIMEESQUERDA = ET.CODTIMEESQUERDA
            ' With no matching etapa both captions keep their previous text.
            If etapas.Count > 0 Then
                ' The team of the outgoing athlete decides which side a substitution counts for.
                ' Only substitutions in the current set are counted; libero replacements are not substitutions.
                Dim VisitanteEntra As Integer = (From SU In Sub1.GetDetail(String.Empty) _
                                                 Join EJentr In Escl.GetDetail(String.Empty) On SU.CODATLETAENTRADA Equals EJentr.CODATLETA _
                                                 Join EJsai In Escl.GetDetail(String.Empty) On SU.CODATLETASAIDA Equals EJsai.CODATLETA _
                                                 Where EJsai.CODTIME = etapas(0).CODTIMEDIREITA And SU.NUMETAPA = iNumEtapa And Not (EJentr.INDLIBERO Or EJsai.INDLIBERO)).Count

                ' Casa is the left-side team of the set, not necessarily team A; sides come from
                ' the etapa, so a side swap between sets changes which team each button counts.
                Dim CasaEntra As Integer = (From SU In Sub1.GetDetail(String.Empty) _
                                            Join EJentr In Escl.GetDetail(String.Empty) On SU.CODATLETAENTRADA Equals EJentr.CODATLETA _
                                            Join EJsai In Escl.GetDetail(String.Empty) On SU.CODATLETASAIDA Equals EJsai.CODATLETA _
                                            Where EJsai.CODTIME = etapas(0).CODTIMEESQUERDA And SU.NUMETAPA = iNumEtapa And Not (EJentr.INDLIBERO Or EJsai.INDLIBERO)).Count

                btnSubstituicoesCasa.Text = "Substituições neste Set: " & CasaEntra
                btnSubstituicoesVisitante.Text = "Substituições neste Set: " & VisitanteEntra

            End If
        Catch ex As Exception
            ' One level of InnerException is unwrapped, so its message is preferred over the outer
            ' one.
            Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message).ToString)
        End Try
    End Sub

End Class
