' Loads one team's players for the current match into either the team A list or the team B list,
' then shows that team's starters in the home or visitor grid. Player rows come from joining
' lineup entries with athlete and team records, filtered by the given team code and ordered by
' shirt number. Each player's penalty total is summed from the action records of the match loaded
' from __Parametros.CodJogo.
Partial Public Class frmInputFutebol7
    Inherits System.Windows.Forms.Form

#Region "CARREGAR ATLETAS"
    Public Sub carregaAtleta(ByVal iCodTime As Integer)
        Try
            Dim ecj As New GALRANIA.Dados.csEscalacaojogo
            Dim acao As New GALRANIA.Dados.csAcaojogo
            Dim atleta As New GALRANIA.Dados.csAtleta
            Dim time As New GALRANIA.Dados.csTime
            With New GALRANIA.Dados.csJogo
                Dim iPen As Integer = 0
                ' The loaded match supplies PKCODJOGO, which limits the action query below to this
                ' match.
                .GetDetail(__Parametros.CodJogo) ' - UTIL PARA TRABALHAR COM A PENALIDADE

                ' Any code other than team A's is treated as team B, and the chosen list is
                ' replaced, so a repeat call discards earlier entries.
                If iCodTime = __Parametros.CodEquipeA Then
                    lAtletasA = New List(Of clsAtletasFutebol)
                Else
                    lAtletasB = New List(Of clsAtletasFutebol)
                End If

                ' Lineup rows are selected by team code alone, and the team join keeps only rows
                ' whose team record exists.
                For Each atl In (From EJ In ecj.GetDetail(String.Empty)
                                Join A In atleta.GetDetail(String.Empty) On EJ.CODATLETA Equals A.PKCODATLETA
                                Join T In time.GetDetail(String.Empty) On EJ.CODTIME Equals T.PKCODTIME
                                Where EJ.CODTIME = iCodTime
                                Select EJ.NUMCAMISA, CODATLETA = A.PKCODATLETA, A.NOMATLETA
                                Order By NUMCAMISA)
                    Dim atletaAux As New clsAtletasFutebol
                    ' Reset for each athlete so one player's penalties never carry into the next.
                    iPen = 0
                    atletaAux.codAtleta = atl.CODATLETA
                    atletaAux.nomAtleta = atl.NOMATLETA
                    atletaAux.numAtleta = atl.NUMCAMISA
                    ' Every loaded athlete is marked as a starter, so the grid filter below keeps
                    ' the whole roster.
                    atletaAux.bTitular = True
                    For Each lanc In (From AJ In acao.GetDetail(String.Empty) Where AJ.CODJOGO = .PKCODJOGO And AJ.CODATLETA = atl.CODATLETA
                                      Select AJ.CODFUNDAMENTO)
                        ' Codes 65 and 77 add one and codes 66 and 78 add two, so one 65 plus one
                        ' 78 gives 3; all other codes add nothing.
                        Select Case lanc
                            Case 65, 77
                                iPen += 1
                            Case 66, 78
                                iPen += 2
                        End Select
                    Next
                    atletaAux.iPenalidade = iPen
                    If iCodTime = __Parametros.CodEquipeA Then
                        lAtletasA.Add(atletaAux)
                    Else
                        lAtletasB.Add(atletaAux)
                    End If
                Next
            End With

            If iCodTime = __Parametros.CodEquipeA Then
                dgvTitularCasa.DataSource = IIf(MGlobal.__Parametros.CodEquipeA = iCodTime, _
                                                (From at In lAtletasA.FindAll(Function(x) x.bTitular) Order By at.numAtleta Select at).ToList, _
                                                (From at In lAtletasB.FindAll(Function(x) x.bTitular) Order By at.numAtleta Select at).ToList)
            Else
                dgvTitularVisitante.DataSource = IIf(MGlobal.__Parametros.CodEquipeA = iCodTime, _
                                (From at In lAtletasA.FindAll(Function(x) x.bTitular) Order By at.numAtleta Select at).ToList, _
                                (From at In lAtletasB.FindAll(Function(x) x.bTitular) Order By at.numAtleta Select at).ToList)
            End If
        Catch ex As Exception
            ' The failure is rethrown with its message tagged with this method's name.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - carregaAtletaA - linha: " & Erl)))
        End Try
        ' Runs only when no exception escaped, since the catch block always throws.
        txtClick.Focus()
    End Sub

#End Region

End Class
