' Builds a table summarising one game stage by stage, with one row per stage holding each team's
' substitutions, timeouts, points, a win flag and the stage duration. The game is read from
' __Parametros.CodJogo, and both teams come from its CODEQUIPEA and CODEQUIPEB fields. The stages
' are the distinct stage numbers found in that game's actions. At most five stages are filled, and
' blank rows pad the table up to index 5.
Imports GALRANIA.Dados
Imports System.Data
Imports System.Data.OleDb
Imports CB.Erros
Imports CB.BaseDados
Imports System.Drawing
Imports System.Drawing.Printing
Partial Public Module MRelatoriosBasquete


#Region "Funções de Dados"
    Function montaResultadosSets() As DataTable

        Dim TR_Basquete As DataTable = createTableResultadosSets()

        Dim Row As DataRow

        Dim __PedidoTempo As New csPedidotempo
        Dim __Substituicao As New csSubstituicao
        Dim __Fundamento As New csFundamento
        Dim __Acaojogo As New csAcaojogo
        Dim __Atleta As New csAtleta
        Dim __Etapa As New csEtapa
        Dim TimeA As New csTime
        Dim TimeB As New csTime
        Dim __Jogo As New csJogo

        __Jogo.GetDetail(__Parametros.CodJogo)

        TimeA.GetDetail(__Jogo.CODEQUIPEA)
        TimeB.GetDetail(__Jogo.CODEQUIPEB)

        ' Gathers the stage numbers that appear in this game's actions, sorted ascending and with
        ' duplicates removed, so each stage yields at most one row.
        Dim ETAPAS = (From AJ In __Acaojogo.GetDetail(String.Empty)
                      Where AJ.CODJOGO = __Jogo.PKCODJOGO
                      Select AJ.NUMETAPA, x = ""
                      Order By NUMETAPA).Distinct()

        Dim col As Integer = 1

        ' A libero replacement is no substitution: rows in which a libero of this game enters or
        ' leaves are not counted.
        Dim lLiberos = (From EJ In New csEscalacaojogo().GetDetail(String.Empty) Where EJ.CODJOGO = __Jogo.PKCODJOGO And EJ.INDLIBERO Select EJ.CODATLETA).ToList()

        For Each ETAPA In ETAPAS


            ' Caps the output at five data rows. For example, with seven stages only stages one to
            ' five are written, col ends at 6, and the padding loop below adds nothing.
            If col = 6 Then
                Exit For
            End If

            Row = TR_Basquete.NewRow
            Row("NrIndex") = col
            Row("NumEtapa") = ETAPA.NUMETAPA


            ' Credits a substitution to a team by joining the entering athlete to the athlete
            ' records and matching that athlete's CODFILIADO to the team's. A substitution whose
            ' entering athlete has no athlete record is therefore not counted for either team.
            Dim SubsA = (From SU In __Substituicao.GetDetail(String.Empty)
                         Join ATL In __Atleta.GetDetail(String.Empty) On SU.CODATLETAENTRADA Equals ATL.PKCODATLETA
                           Where SU.CODJOGO = __Jogo.PKCODJOGO And
                            ATL.CODFILIADO = TimeA.CODFILIADO And
                            SU.NUMETAPA = ETAPA.NUMETAPA And Not (lLiberos.Contains(SU.CODATLETAENTRADA) Or lLiberos.Contains(SU.CODATLETASAIDA))
                           Select SU.CODATLETAENTRADA).Count

            Dim SubsB = (From SU In __Substituicao.GetDetail(String.Empty)
                         Join ATL In __Atleta.GetDetail(String.Empty) On SU.CODATLETAENTRADA Equals ATL.PKCODATLETA
                           Where SU.CODJOGO = __Jogo.PKCODJOGO And
                            ATL.CODFILIADO = TimeB.CODFILIADO And
                            SU.NUMETAPA = ETAPA.NUMETAPA And Not (lLiberos.Contains(SU.CODATLETAENTRADA) Or lLiberos.Contains(SU.CODATLETASAIDA))
                           Select SU.CODATLETAENTRADA).Count

            Row("SubsA") = SubsA
            Row("SubsB") = SubsB

            ' Unlike substitutions, timeouts are credited through CODTIME directly, with no join
            ' to athletes.
            Dim TempoA = (From PT In __PedidoTempo.GetDetail(String.Empty)
                          Where PT.CODJOGO = __Jogo.PKCODJOGO And
                          PT.CODTIME = TimeA.PKCODTIME And
                          PT.NUMETAPA = ETAPA.NUMETAPA
                          Select PT.PKCODPEDIDOTEMPO).Count


            Dim TempoB = (From PT In __PedidoTempo.GetDetail(String.Empty)
                          Where PT.CODJOGO = __Jogo.PKCODJOGO And
                          PT.CODTIME = TimeB.PKCODTIME And
                          PT.NUMETAPA = ETAPA.NUMETAPA
                          Select PT.PKCODPEDIDOTEMPO).Count

            Row("TempoA") = TempoA
            Row("TempoB") = TempoB


            Row("PontosA") = CalculaPontosVolei(TimeA.PKCODTIME, ETAPA.NUMETAPA)
            Row("PontosB") = CalculaPontosVolei(TimeB.PKCODTIME, ETAPA.NUMETAPA)

            ' Only a strictly higher score sets a win flag. For example, 25 to 23 gives VitoriaA 1
            ' and VitoriaB 0, while 20 to 20 leaves both flags at 0.
            If (CInt(Row("PontosA")) > CInt(Row("PontosB"))) Then
                Row("VitoriaA") = 1
                Row("VitoriaB") = 0
            Else
                Row("VitoriaA") = 0
                Row("VitoriaB") = IIf(CInt(Row("PontosB")) > CInt(Row("PontosA")), 1, 0)
            End If


            '-------------------------------------------------------------------------------------
            ' Inserindo Duração da ETAPA
            Dim DurCol = (From ET In __Etapa.GetDetail(String.Empty)
                          Where ET.CODJOGO = __Jogo.PKCODJOGO And
                              ET.NUMETAPA = ETAPA.NUMETAPA
                          Take 1
                          Select ET.DATFIM, ET.DATINICIO)

            If (DurCol.Count > 0) Then

                ' The duration is the stage's end time minus its start time.
                Dim Dur = DurCol(0).DATFIM - DurCol(0).DATINICIO

                ' Pads hours, minutes and seconds to two digits each. For example, 0 h 5 min 7 s
                ' becomes "00:05:07". Whole days in the difference are not shown, because only the
                ' Hours component is used.
                Row("Duracao") = Microsoft.VisualBasic.IIf(Dur.Hours.ToString().Length < 2, _
                                                           "0" & Dur.Hours, Dur.Hours) & ":" & _
                                 Microsoft.VisualBasic.IIf(Dur.Minutes.ToString().Length < 2, _
                                                           "0" & Dur.Minutes, Dur.Minutes) & _
                                                           ":" & _
                                 Microsoft.VisualBasic.IIf((Dur.Seconds.ToString().Length < 2), _
                                                           ("0" & Dur.Seconds), Dur.Seconds)
            Else
                Row("Duracao") = ""
            End If
            TR_Basquete.Rows.Add(Row)
            ' col tracks the index of the next row, so after the loop it is one more than the
            ' number of stages written.
            col += 1
        Next

        ' Fills the remaining indexes up to 5 with empty strings so the table keeps a fixed
        ' five-row shape. For example, three stages leave col at 4, which adds blank rows 4 and 5.
        For i As Integer = col To 5
            Row = TR_Basquete.NewRow
            Row("NrIndex") = i
            Row("TempoA") = ""
            Row("SubsA") = ""
            Row("VitoriaA") = ""
            Row("PontosA") = ""
            Row("NumEtapa") = ""
            Row("Duracao") = ""
            Row("PontosB") = ""
            Row("VitoriaB") = ""
            Row("SubsB") = ""
            Row("TempoB") = ""

            TR_Basquete.Rows.Add(Row)
        Next

        montaResultadosSets = TR_Basquete

    End Function

#End Region

End Module
