' Builds a one-row DataTable with a basketball game's team names, scores and winner, loading the
' game from __Parametros.CodJogo and then each team from the game's team codes.
Imports System.Data.SqlClient
Imports GALRANIA.Dados

Partial Public Module MRelatoriosBasquete


#Region "Pranchas"

    Function montarResultadoJogoBasquete() As DataTable

        Dim __TimeA As New GALRANIA.Dados.csTime
        Dim __TimeB As New GALRANIA.Dados.csTime
        Dim __Jogo As New csJogo
        Dim dt As DataTable

        dt = createTableResultadoJogo()

        ' Must run before the team lookups, which read CODEQUIPEA and CODEQUIPEB from this game.
        __Jogo.GetDetail(__Parametros.CodJogo)

        __TimeA.GetDetail(__Jogo.CODEQUIPEA)
        __TimeB.GetDetail(__Jogo.CODEQUIPEB)

        Dim DR As DataRow = dt.NewRow()

        DR("NmEquipeCasa") = __TimeA.NOMTIME
        DR("NmEquipeVisitante") = __TimeB.NOMTIME
        ' Without an end date no winner is named; with one, equal scores such as 80 to 80 pass
        ' both checks and leave this column unassigned.
        If __Jogo.DATTERMINO = Nothing Then
            DR("NmEquipeVencedora") = ""
        Else
            If __Jogo.QTDPLACAREQUIPEA > __Jogo.QTDPLACAREQUIPEB Then
                DR("NmEquipeVencedora") = __TimeA.NOMTIME
            Else
                If __Jogo.QTDPLACAREQUIPEB > __Jogo.QTDPLACAREQUIPEA Then
                    DR("NmEquipeVencedora") = __TimeB.NOMTIME
                End If
            End If
        End If
        DR("NrPlacarEquipeCasa") = __Jogo.QTDPLACAREQUIPEA
        DR("NrPlacarEquipeVisitante") = __Jogo.QTDPLACAREQUIPEB
        dt.Rows.Add(DR)

        Return dt

    End Function
    
#End Region


End Module
