' Fills the starter and substitute grids for one team of the current match. The team code decides
' which form-level list, lAtletasA or lAtletasB, is rebuilt; the rest of the form shares these
' lists. Two passes over the line-up then append starters and substitutes to that list, each with
' a penalty score summed from its actions. After each pass the list is filtered by bTitular,
' sorted by shirt number and bound to the home grids when the team is CodEquipeA and to the
' visitor grids otherwise. Any failure is rethrown as a new exception, and focus moves to txtClick
' only when loading succeeds.
Imports System.Windows.Forms
Imports eSumula

Partial Public Class frmInputFutebol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads one team's players. iCodTime is compared only to __Parametros.CodEquipeA, so any other
    ''' code is treated as team B and fills the visitor grids.
    ''' </summary>
    Public Sub carregaAtleta(ByVal iCodTime As Integer)
        Try
            Dim ejo As New GALRANIA.Dados.csEscalacaojogo
            Dim ao As New GALRANIA.Dados.csAcaojogo
            Dim ato As New GALRANIA.Dados.csAtleta
            Dim tmo As New GALRANIA.Dados.csTime
            Dim jgo As New GALRANIA.Dados.csJogo

            ' Running penalty total, reset to zero for each athlete before its actions are
            ' scanned.
            Dim iPenalidade As Integer = 0

            jgo.GetDetail(__Parametros.CodJogo)

            ' Replacing the list rather than clearing it drops any rows from an earlier load of
            ' the same team. The other team's list is untouched, so loading A and then B keeps
            ' both.
            If iCodTime = __Parametros.CodEquipeA Then
                lAtletasA = New List(Of clsAtletasFutebol)
            Else
                lAtletasB = New List(Of clsAtletasFutebol)
            End If

            ' Starters only: line-up rows for this team with INDTITULAR set, joined to the athlete
            ' for its name and to the team, ordered by shirt number. The team join adds no fields
            ' but drops line-up rows whose team code has no team record.
            For Each EJ In (From ESC In ejo.GetDetail(String.Empty)
                            Join A In ato.GetDetail(String.Empty)
                            On ESC.CODATLETA Equals A.PKCODATLETA
                            Join T In tmo.GetDetail(String.Empty)
                            On ESC.CODTIME Equals T.PKCODTIME
                            Where ESC.CODTIME = iCodTime And ESC.INDTITULAR
                            Select ESC.NUMCAMISA, CODATLETA = A.PKCODATLETA, A.NOMATLETA
                            Order By NUMCAMISA)

                Dim clAtletasFutebol As New clsAtletasFutebol
                iPenalidade = 0
                clAtletasFutebol.codAtleta = EJ.CODATLETA
                clAtletasFutebol.nomAtleta = EJ.NOMATLETA
                clAtletasFutebol.numAtleta = EJ.NUMCAMISA
                clAtletasFutebol.bTitular = True
                ' Sums the penalty score over every action recorded for this athlete: fundamento
                ' 65 adds 1, 66 adds 2 and any other code adds nothing. For example, codes 65, 65
                ' and 66 give 1 + 1 + 2 = 4, and an athlete with no actions keeps 0.
                For Each AJ In (From ACJ In ao.GetDetail(String.Empty)
                                Where ACJ.CODATLETA = EJ.CODATLETA
                                Select ACJ.CODFUNDAMENTO)
                    Select Case AJ
                        Case 65
                            iPenalidade += 1
                        Case 66
                            iPenalidade += 2
                    End Select
                Next
                clAtletasFutebol.iPenalidade = iPenalidade

                ' Uses the same team test as when the list was created, so rows go into the list
                ' just rebuilt.
                If iCodTime = __Parametros.CodEquipeA Then
                    lAtletasA.Add(clAtletasFutebol)
                Else
                    lAtletasB.Add(clAtletasFutebol)
                End If

            Next

            ' Inside each branch the IIf condition repeats the outer test, so the first argument
            ' (lAtletasA) is the one bound for team A and the second (lAtletasB) for team B.
            ' ToList makes the bound data a new sorted list of starters only, so later additions
            ' to lAtletasA or lAtletasB do not show in the grid until the next load.
            If iCodTime = __Parametros.CodEquipeA Then
                dgvTitularCasa.DataSource = IIf(__Parametros.CodEquipeA = iCodTime, (From x As clsAtletasFutebol In lAtletasA.FindAll(Function(x As clsAtletasFutebol)
                                                                                                                                           Return x.bTitular = True
                                                                                                                                       End Function).ToList Order By x.numAtleta).ToList,
                                                     (From x As clsAtletasFutebol In lAtletasB.FindAll(Function(x As clsAtletasFutebol)
                                                                                                           Return x.bTitular = True
                                                                                                       End Function).ToList Order By x.numAtleta).ToList)
            Else
                ' Visitor starters use the same filter and sort, here resolving to the lAtletasB
                ' argument.
                dgvTitularVisitante.DataSource = IIf(__Parametros.CodEquipeA = iCodTime, (From x As clsAtletasFutebol In lAtletasA.FindAll(Function(x As clsAtletasFutebol)
                                                                                                                                               Return x.bTitular = True
                                                                                                                                           End Function).ToList Order By x.numAtleta).ToList,
                                                     (From x As clsAtletasFutebol In lAtletasB.FindAll(Function(x As clsAtletasFutebol)
                                                                                                           Return x.bTitular = True
                                                                                                       End Function).ToList Order By x.numAtleta).ToList)
            End If

            ' Same query as the first loop for the line-up rows that are not starters, flagged as
            ' substitutes.
            For Each EJ In (From ESC In ejo.GetDetail(String.Empty)
                                Join A In ato.GetDetail(String.Empty)
                                On ESC.CODATLETA Equals A.PKCODATLETA
                                Join T In tmo.GetDetail(String.Empty)
                                On ESC.CODTIME Equals T.PKCODTIME
                                Where ESC.CODTIME = iCodTime And Not ESC.INDTITULAR
                                Select ESC.NUMCAMISA, CODATLETA = A.PKCODATLETA, A.NOMATLETA
                                Order By NUMCAMISA)


                ' Appends substitutes to the list that already holds this call's starters, so the
                ' list ends with starters followed by substitutes. The grids below separate them
                ' again by bTitular, not by position in the list.
                Dim clAtletasFutebol As New clsAtletasFutebol
                iPenalidade = 0
                clAtletasFutebol.codAtleta = EJ.CODATLETA
                clAtletasFutebol.nomAtleta = EJ.NOMATLETA
                clAtletasFutebol.numAtleta = EJ.NUMCAMISA
                clAtletasFutebol.bTitular = False
                ' Substitutes are scored with the same 65/66 weights as starters, so totals are
                ' comparable across both grids.
                For Each AJ In (From ACJ In ao.GetDetail(String.Empty)
                                Where ACJ.CODATLETA = EJ.CODATLETA
                                Select ACJ.CODFUNDAMENTO)
                    Select Case AJ
                        Case 65
                            iPenalidade += 1
                        Case 66
                            iPenalidade += 2
                    End Select
                Next
                clAtletasFutebol.iPenalidade = iPenalidade

                If iCodTime = __Parametros.CodEquipeA Then
                    lAtletasA.Add(clAtletasFutebol)
                Else
                    lAtletasB.Add(clAtletasFutebol)
                End If
            Next

            ' Binds only the rows with bTitular = False, sorted by shirt number, to the home or
            ' visitor substitute grid, chosen by the same team test.
            If iCodTime = __Parametros.CodEquipeA Then
                dgvReservaCasa.DataSource = IIf(__Parametros.CodEquipeA = iCodTime, (From x As clsAtletasFutebol In lAtletasA.FindAll(Function(x As clsAtletasFutebol)
                                                                                                                                         Return x.bTitular = False
                                                                                                                                     End Function).ToList Order By x.numAtleta).ToList,
                                                     (From x As clsAtletasFutebol In lAtletasB.FindAll(Function(x As clsAtletasFutebol)
                                                                                                           Return x.bTitular = False
                                                                                                       End Function).ToList Order By x.numAtleta).ToList)
            Else
                dgvReservaVisitante.DataSource = IIf(__Parametros.CodEquipeA = iCodTime, (From x As clsAtletasFutebol In lAtletasA.FindAll(Function(x As clsAtletasFutebol)
                                                                                                                                               Return x.bTitular = False
                                                                                                                                           End Function).ToList Order By x.numAtleta).ToList,
                                                     (From x As clsAtletasFutebol In lAtletasB.FindAll(Function(x As clsAtletasFutebol)
                                                                                                                    Return x.bTitular = False
                                                                                                                End Function).ToList Order By x.numAtleta).ToList)
            End If
        Catch ex As Exception
            ' Only the message of the caught exception is passed on, wrapped through TrataErro in
            ' a new exception tagged with the method label. The caught exception's type and stack
            ' trace are not carried into the new one.
            Throw New Exception((GALRANIA.Tools.TrataErro(New Exception(ex.Message & " - carregaAtletaA - linha: " & Erl()))))
        End Try

        ' Runs only when no exception escaped, since the Catch block always rethrows.
        txtClick.Focus()
    End Sub

End Class
