' Builds a one-row futsal summary for team A or B: how many csPedidotempo records the team has in
' stages 1 and 2, and the game-clock times of up to five of its actions with CODFUNDAMENTO 45 in
' each stage. Every query filters on ceTime.PKCODTIME, so the team is loaded first. The queries
' are LINQ over the full GetDetail(String.Empty) lists and run only when counted or looped.
Option Strict Off
Imports GALRANIA.Dados
Partial Public Module MRelatoriosBasquete

    Public Function EstatisticasFutsal(ByVal sTime As String) As DataTable
        Dim dtRetorno As DataTable = createTableEstatisticasFutsal()

        Dim drLinha As DataRow

        Dim cePedidos As New csPedidotempo
        Dim ceAcoes As New csAcaojogo
        Dim ceAtleta As New csAtleta

        Dim ceTime As New csTime
        ' sTime is matched ignoring case; any value other than A or B skips GetDetail, so the
        ' filters use an unloaded PKCODTIME.
        If sTime.ToUpper = "A" Then
            ceTime.GetDetail(__Parametros.CodEquipeA)
        ElseIf sTime.ToUpper = "B" Then
            ceTime.GetDetail(__Parametros.CodEquipeB)
        End If


        Dim lsPedidoTempo1 = From b In cePedidos.GetDetail(String.Empty)
                             Where (b.NUMETAPA = 1 And b.CODTIME = ceTime.PKCODTIME)


        Dim lsPedidoTempo2 = From b In cePedidos.GetDetail(String.Empty)
                             Where (b.NUMETAPA = 2 And b.CODTIME = ceTime.PKCODTIME)


        'PRIMEIRO TEMPO
        Dim lsAcoes2 = From b In ceAcoes.GetDetail(String.Empty)
              Join a In ceAtleta.GetDetail(String.Empty)
              On b.CODATLETA Equals a.PKCODATLETA
              Where (b.NUMETAPA = 1) And
                      (b.CODFUNDAMENTO = 45) And
                      b.CODTIME = ceTime.PKCODTIME
                      Select AJ = b, ATL = a Take 5
                      Order By AJ.DATCTRINCLUSAO Ascending


        ' Take 5 comes before Order By, so five matches are kept in source order and only then
        ' sorted by DATCTRINCLUSAO.
        Dim lsFaltaEquipe = From b In lsAcoes2
                            Select b.AJ.PKCODACAOJOGO, b.AJ.QTDTEMPOJOGO


        'SEGUNDO TEMPO
        Dim lsAcoes3 = From b In ceAcoes.GetDetail(String.Empty)
              Join a In ceAtleta.GetDetail(String.Empty)
              On b.CODATLETA Equals a.PKCODATLETA
              Where (b.NUMETAPA = 2) And
                      b.CODFUNDAMENTO = 45 And
                      b.CODTIME = ceTime.PKCODTIME
                      Select AJ = b, ATL = a Take 5
                      Order By AJ.DATCTRINCLUSAO Ascending


        Dim lsFaltaEquipe2 = From b In lsAcoes3
                             Select b.AJ.PKCODACAOJOGO, b.AJ.QTDTEMPOJOGO

        Dim dtHora As Date
        Dim iRow As Integer = 0


        drLinha = dtRetorno.NewRow


        ' Count runs each deferred query at this point.
        drLinha.Item("PedidosTempo1") = lsPedidoTempo1.Count
        drLinha.Item("PedidosTempo2") = lsPedidoTempo2.Count

        iRow = 0
        For Each lsR In lsFaltaEquipe
            If iRow = 5 Then
                Exit For
            End If
            dtHora = New Date
            ' Seconds are added to the zero Date and formatted as mm:ss, so QTDTEMPOJOGO 125 gives
            ' "02:05"; hours are dropped, so 3725 also gives "02:05".
            drLinha.Item("FaltaPrimeiroPeriodo" & (iRow + 1)) = Format(dtHora.AddSeconds(lsR.QTDTEMPOJOGO), "mm:ss")
            iRow = iRow + 1
        Next


        iRow = 0
        For Each lsR In lsFaltaEquipe2
            If iRow = 5 Then
                Exit For
            End If
            dtHora = New Date
            drLinha.Item("FaltaSegundoPeriodo" & (iRow + 1)) = Format(dtHora.AddSeconds(lsR.QTDTEMPOJOGO), "mm:ss")
            iRow = iRow + 1
        Next


        ' The row must be added before dtRetorno(0) can read it below.
        dtRetorno.Rows.Add(drLinha)

        Dim iCol As Integer = 0
        For Each col In dtRetorno.Columns
            ' An empty first cell is shown as "-".
            If dtRetorno(0).Item(0).ToString = String.Empty Then
                dtRetorno(0).Item(0) = "-"
            End If
            iCol = iCol + 1
        Next

        Return dtRetorno
    End Function


End Module
