' Fills a DataTable with the given team's running score per serving athlete. It loads game,
' competition, action, fundamento and athlete records, joins them in memory and keeps the
' requested action. It then walks the rows in recording order, moving one column right for each
' change of server and wrapping to the next row after six columns until the row limit is reached.
Imports GALRANIA.Dados
Imports GALRANIA

Partial Public Module MRelatoriosBasquete

    ''' <summary>
    ''' dtbRetorno must already have enough rows and columns Jogador1_2_PONTOS to Jogador6_2_PONTOS;
    ''' it is written in place and returned.
    ''' </summary>
    Private Function PontosSaque2ndFileira(ByVal iCodAcaoJogo As Integer, ByVal iNumEtapa As Integer, ByVal dtbRetorno As DataTable,
                                         ByVal dbTime As GALRANIA.Dados.csTime) As DataTable

        Dim poCompeticao As New GALRANIA.Dados.csCompeticao
        Dim soFundamento As New GALRANIA.Dados.csFundamento
        Dim poAcaojogo As New GALRANIA.Dados.csAcaojogo
        Dim poAtleta As New GALRANIA.Dados.csAtleta
        Dim poJogo As New GALRANIA.Dados.csJogo
        Dim iPlacar As Integer = 0

        poJogo.GetDetail(__Parametros.CodJogo)
        ' The competition comes from the current game, and its period count sets the row limit
        ' below.
        poCompeticao.GetDetail(poJogo.CODCOMPETICAO)

        Dim lAcaoJogoList = poAcaojogo.GetDetail(String.Empty)
        Dim lFundamentoList = soFundamento.GetDetail(String.Empty)

        Dim lFullAcaoJogo = From AJ In lAcaoJogoList
                            Join FU In lFundamentoList
                            On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO

        Dim lJogoList = poJogo.GetDetail(String.Empty)

        Dim lFullAcaoJogo1 = From b In lFullAcaoJogo
                             Join JO In lJogoList
                             On b.AJ.CODJOGO Equals JO.PKCODJOGO

        Dim lAtletaList = poAtleta.GetDetail(String.Empty)

        Dim lFullAcaoJogo2 = From b In lFullAcaoJogo1
                             Join ATL In lAtletaList
                             On b.b.AJ.CODATLETASAQUE Equals ATL.PKCODATLETA
                             Where b.b.AJ.PKCODACAOJOGO = iCodAcaoJogo

        Dim lAssit = lFullAcaoJogo2.OrderBy(Function(b) b.b.b.AJ.DATCTRINCLUSAO).
            Select(Function(b) New With {b.b.b.AJ.PKCODACAOJOGO,
                                         b.b.b.AJ.CODATLETASAQUE,
                                         b.b.b.AJ.QTDPLACAREQUIPEA,
                                         b.b.b.AJ.QTDPLACAREQUIPEB,
                                         b.b.JO.CODEQUIPEA,
                                         b.b.JO.CODEQUIPEB})

        ' With no matching action the table is returned untouched.
        If lAssit.Count = 0 Then : Return dtbRetorno : End If

        Dim iLinha As Integer = 1
        Dim iAtleta As Integer = lAssit(0).CODATLETASAQUE
        Dim iContador As Integer = 0
        ' With 4 rows allowed, cells go into rows 0 to 3, and the change that would open row 4
        ' returns instead.
        Dim iNumEtapas As Integer = IIf(iNumEtapa = poCompeticao.QTDPERIODOS, 3, 4) ''Pois depois de 3 quartos não da mais para pontuar.

        For Each eJogadores In lAssit
            ' The team's own score is taken: team A's if the team is CODEQUIPEA, otherwise team
            ' B's.
            iPlacar = IIf(dbTime.PKCODTIME = eJogadores.CODEQUIPEA, eJogadores.QTDPLACAREQUIPEA, eJogadores.QTDPLACAREQUIPEB)
            ' A new column starts only when the server differs from the previous row, so a server
            ' who returns later gets a fresh column.
            If Not iAtleta = eJogadores.CODATLETASAQUE Then
                iLinha += 1
                ' Example: six servers fill row 0, and the seventh wraps to row 1, column 1.
                If iLinha = 7 Then
                    If iContador + 1 = iNumEtapas Then
                        Return dtbRetorno
                    Else
                        iContador += 1
                        iLinha = 1
                        dtbRetorno.Rows(iContador).Item("Jogador" & iLinha & "_2_PONTOS") = iPlacar
                    End If
                Else
                    dtbRetorno.Rows(iContador).Item("Jogador" & iLinha & "_2_PONTOS") = iPlacar
                End If
            Else
                ' Consecutive actions by the same server overwrite one cell, leaving the latest
                ' score.
                dtbRetorno.Rows(iContador).Item("Jogador" & iLinha & "_2_PONTOS") = iPlacar
            End If

            iAtleta = eJogadores.CODATLETASAQUE
        Next

        Return dtbRetorno

    End Function
End Module
