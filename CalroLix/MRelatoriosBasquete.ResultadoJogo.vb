' Builds the one-row game result table for the basketball report, with both team names, their
' scores, the winner and the walkover flag. The game is loaded from __Parametros.CodJogo, and its
' two team codes load the team records. A game with no end date gets scores summed from the point
' values of the fundamentos of recorded actions; a finished game uses its stored scores. These
' values go into an intermediate table, and its first row is then copied into the table that
' createTableResultadoJogo builds.
Imports System.Drawing.Printing
Imports System.Data.SqlClient


Imports System.Data.OleDb
Imports GALRANIA.Dados

Partial Public Module MRelatoriosBasquete


#Region "Resultado do Jogo"
    Public Function montarResultadoJogo() As DataTable

        Dim oResultadoJogo As New DataTable

        Dim DaTab As DataTable = createTableResultadoJogo()

        Dim row As DataRow
        Dim Newrow As DataRow

        Dim oFundamento As New csFundamento
        Dim oAcaojogo As New csAcaojogo
        Dim oAtleta As New csAtleta

        Dim oTimeA As New csTime
        Dim oTimeB As New csTime

        Dim oJogo As New csJogo

        ' The game must be loaded first, because its team codes drive the team lookups and its end
        ' date chooses where the score comes from.
        oJogo.GetDetail(__Parametros.CodJogo)

        oTimeA.GetDetail(oJogo.CODEQUIPEA)
        oTimeB.GetDetail(oJogo.CODEQUIPEB)

        oResultadoJogo.Columns.Add("dsc_time_a", System.Type.GetType("System.String"))
        oResultadoJogo.Columns.Add("dsc_time_b", System.Type.GetType("System.String"))
        oResultadoJogo.Columns.Add("qtd_placar_equipe_a", System.Type.GetType("System.Int32"))
        oResultadoJogo.Columns.Add("qtd_placar_equipe_b", System.Type.GetType("System.Int32"))
        oResultadoJogo.Columns.Add("dat_termino", System.Type.GetType("System.DateTime"))

        Dim oRow As DataRow
        oRow = oResultadoJogo.NewRow
        oRow("dsc_time_a") = oTimeA.NOMTIME
        oRow("dsc_time_b") = oTimeB.NOMTIME

        ' A missing end date marks the game as still open, so the score is computed from the
        ' recorded actions.
        If oJogo.DATTERMINO = Nothing Then

            Dim Acao = oAcaojogo.GetDetail(String.Empty)
            Dim Fund = oFundamento.GetDetail(String.Empty)

            Dim Temp = From AJ As csAcaojogoFields In Acao
                       Join FU As csFundamentoFields In Fund On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO

            Dim Ata = oAtleta.GetDetail(String.Empty)

            ' Inner joins mean an action counts only if its fundamento and its athlete are both
            ' found; with no matching action the Sum is 0. An own goal (fundamento 53) counts for
            ' the other team.
            Dim ResultTempoA = (From b In Temp
                               Join ATL As csAtletaFields In Ata On b.AJ.CODATLETA Equals ATL.PKCODATLETA
                               Where b.AJ.CODTIME = If(b.AJ.CODFUNDAMENTO = 53, oJogo.CODEQUIPEB, oJogo.CODEQUIPEA)
                               Select b.FU.QTDPONTO).Sum()

            ' Team B repeats the same loads and joins on fresh lists, and its Where swaps which
            ' team an action must belong to.
            Dim AcaoB = oAcaojogo.GetDetail(String.Empty)
            Dim FundB = oFundamento.GetDetail(String.Empty)

            Dim TempB = From AJ As csAcaojogoFields In AcaoB
                        Join FU As csFundamentoFields In FundB On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO

            Dim AtaB = oAtleta.GetDetail(String.Empty)

            ' For example, two team B actions whose fundamentos are worth 2 and 3 points give a
            ' score of 5.
            Dim ResultTempoB = (From b In TempB
                              Join ATL As csAtletaFields In AtaB On b.AJ.CODATLETA Equals ATL.PKCODATLETA
                              Where b.AJ.CODTIME = If(b.AJ.CODFUNDAMENTO = 53, oJogo.CODEQUIPEA, oJogo.CODEQUIPEB)
                              Select b.FU.QTDPONTO).Sum()


            oRow("qtd_placar_equipe_a") = ResultTempoA
            oRow("qtd_placar_equipe_b") = ResultTempoB

        Else
            oRow("qtd_placar_equipe_a") = oJogo.QTDPLACAREQUIPEA
            oRow("qtd_placar_equipe_b") = oJogo.QTDPLACAREQUIPEB
        End If

        ' This is set in both branches, so an open game stores its empty end date here.
        oRow("dat_termino") = oJogo.DATTERMINO

        oResultadoJogo.Rows.Add(oRow)

        If oResultadoJogo.Rows.Count = 0 Then
            Return Nothing
        End If


        row = oResultadoJogo.Rows(0)

        Newrow = DaTab.NewRow()

        Newrow("NmEquipeCasa") = row("dsc_time_a")
        Newrow("NmEquipeVisitante") = row("dsc_time_b")

        ' An open game leaves the winner blank even when one side is ahead, because its score is
        ' provisional.
        If oJogo.DATTERMINO = Nothing Then
            Newrow("NmEquipeVencedora") = ""
        Else
            ' For example, 80 to 75 names team A, and equal scores fall through to a blank winner.
            If row("qtd_placar_equipe_a") > row("qtd_placar_equipe_b") Then
                Newrow("NmEquipeVencedora") = row("dsc_time_a")
            ElseIf row("qtd_placar_equipe_b") > row("qtd_placar_equipe_a") Then
                Newrow("NmEquipeVencedora") = row("dsc_time_b")
            Else
                Newrow("NmEquipeVencedora") = ""
            End If
        End If

        Newrow("NrPlacarEquipeCasa") = row("qtd_placar_equipe_a")
        Newrow("NrPlacarEquipeVisitante") = row("qtd_placar_equipe_b")

        ' IIf turns the walkover indicator into a plain True or False for the bWO column.
        Newrow("bWO") = IIf(oJogo.INDWO = True, True, False)

        DaTab.Rows.Add(Newrow)

        Return DaTab

    End Function

#End Region


End Module
