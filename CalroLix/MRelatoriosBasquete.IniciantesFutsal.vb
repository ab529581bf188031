' Builds a futsal lineup grid for team A or B of the current game from the GALRANIA.Dados lineup,
' athlete and substitution lists, using the game and team codes in __Parametros. The first row
' holds the five starters' shirt numbers. Each later substitution is written into the column of
' the player it replaces, so every column reads downward as the successive occupants of one
' position. Positions share rows. A full lineup is padded with dash rows up to 19 rows.
Imports System.Math
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Reflection

Partial Public Module MRelatoriosBasquete
    
#Region "Funções de Exibição"
#Region "Exportações"

        ''' <summary>
        ''' Returns rows with Index and Jogador1 to Jogador5. A cell holds either a shirt number or
        ''' "-".
        ''' </summary>
        Public Function IniciantesFutsal(ByVal sTime As String) As DataTable
            ' create a new data table to display the results in
            Dim dtFaltas As DataTable = CType(createTableIniciantesFutsal(), DataTable)
            Dim dr As DataRow

            ' These data objects are reused below. Each GetDetail(String.Empty) call returns a
            ' full list that the LINQ joins then filter in memory.
            Dim objEscalacao As New GALRANIA.Dados.csEscalacaojogo()
            Dim objSubts As New GALRANIA.Dados.csSubstituicao()
            Dim objatleta As New GALRANIA.Dados.csAtleta()

            Dim objtime As New GALRANIA.Dados.csTime
            ' The team letter is matched case-insensitively. Any value other than "A" or "B" skips
            ' the GetDetail call, so objtime is filtered on without being loaded.
            If sTime.ToUpper = "A" Then
                objtime.GetDetail(__Parametros.CodEquipeA)
            ElseIf sTime.ToUpper = "B" Then
                objtime.GetDetail(__Parametros.CodEquipeB)
            End If

            Dim dadosEscalacao As List(Of GALRANIA.Dados.csEscalacaojogoFields) = objEscalacao.GetDetail(String.Empty)
            Dim dadosAtleta As List(Of GALRANIA.Dados.csAtletaFields) = objatleta.GetDetail(String.Empty)

            ' Take 5 comes before Order By, so the first five matching starters in list order are
            ' kept, and only those five are sorted by inclusion time. Jogador1 to Jogador5
            ' therefore follow that sorted order.
            Dim dado = (From EJ In dadosEscalacao Join ATL In dadosAtleta On EJ.CODATLETA Equals ATL.PKCODATLETA Where EJ.CODTIME = objtime.PKCODTIME And EJ.CODJOGO = CInt(__Parametros.CodJogo) And EJ.INDTITULARENTRADA Take 5 Order By EJ.DATCTRINCLUSAO Select EJ.NUMCAMISA, ATL.PKCODATLETA)

            ' Because Take 5 caps the result, this branch runs only with exactly five starters.
            If dado.Count > 4 Then
                ' These five variables hold the current occupant of each position. They start as
                ' the starters and are replaced as substitutions are applied.
                Dim IniciantesIncio1 As Integer = CInt(dado(0).NUMCAMISA)
                Dim IniciantesIncio2 As Integer = CInt(dado(1).NUMCAMISA)
                Dim IniciantesIncio3 As Integer = CInt(dado(2).NUMCAMISA)
                Dim IniciantesIncio4 As Integer = CInt(dado(3).NUMCAMISA)
                Dim IniciantesIncio5 As Integer = CInt(dado(4).NUMCAMISA)

                dr = dtFaltas.NewRow
                dr("Index") = 1
                dr("Jogador1") = IniciantesIncio1
                dr("Jogador2") = IniciantesIncio2
                dr("Jogador3") = IniciantesIncio3
                dr("Jogador4") = IniciantesIncio4
                dr("Jogador5") = IniciantesIncio5

                ' Each counter holds the row index of the last entry in its column, so the next
                ' entry for that position goes one row below it. Row 0 is the starters' row.
                Dim linha1 As Integer = 0
                Dim linha2 As Integer = 0
                Dim linha3 As Integer = 0
                Dim linha4 As Integer = 0
                Dim linha5 As Integer = 0

                dtFaltas.Rows.Add(dr)

                Dim ObjSubstituicao = objSubts.GetDetail(String.Empty)
                Dim ObjEsc1 = (objEscalacao.GetDetail(String.Empty))


                ' Pairs every substitution with the incoming and outgoing players' lineup entries,
                ' filtered by the incoming player's team and this game. Ordering by inclusion time
                ' means substitutions are replayed in the order they were recorded, which the slot
                ' tracking below depends on.
                Dim dado2 = From SU In ObjSubstituicao Join ATLEntr In ObjEsc1 _
                                        On SU.CODATLETAENTRADA _
                                        Equals ATLEntr.CODATLETA _
                            Join ATLSai In objEscalacao.GetDetail(String.Empty) _
                                         On SU.CODATLETASAIDA _
                                         Equals ATLSai.CODATLETA _
                            Join ATL1 In objatleta.GetDetail(String.Empty) _
                                        On ATLEntr.CODATLETA Equals ATL1.PKCODATLETA _
                            Join ATL2 In objatleta.GetDetail(String.Empty) _
                                        On ATLSai.CODATLETA Equals ATL2.PKCODATLETA _
                            Where ATLEntr.CODTIME = objtime.PKCODTIME _
                                        And SU.CODJOGO = CInt(__Parametros.CodJogo) _
                            Order By SU.DATCTRINCLUSAO _
                            Select CamisaEntra = ATLEntr.NUMCAMISA, CamisaSai = ATLSai.NUMCAMISA

                ' Example: starters 4, 7, 9, 10, 12. The substitution 7 out, 15 in adds row Index
                ' 2 with 15 under Jogador2. Then 9 out, 3 in finds that row already exists and
                ' writes 3 into its Jogador3 cell. An outgoing shirt that matches no current
                ' occupant is ignored.
                For Each linha In dado2
                    ' Cases are tested in order and only the first match runs. If two slots hold
                    ' the same shirt, the lower-numbered position takes the substitution.
                    Select Case linha.CamisaSai
                        Case IniciantesIncio1
                            ' The position's last entry is in the final row, so a new row is
                            ' appended. It carries the incoming shirt in this column and dashes
                            ' elsewhere, and its Index is one past the first-column value of the
                            ' last row.
                            If dtFaltas.Rows.Count - 1 = linha1 Then
                                dr = dtFaltas.NewRow
                                dr("Index") = dtFaltas.Rows.Item(dtFaltas.Rows.Count - 1).Item(0) + 1
                                dr("Jogador1") = linha.CamisaEntra
                                dr("Jogador2") = "-"
                                dr("Jogador3") = "-"
                                dr("Jogador4") = "-"
                                dr("Jogador5") = "-"

                                dtFaltas.Rows.Add(dr)
                            Else
                                ' A deeper row already exists because another position filled it,
                                ' so the dash in this column is overwritten rather than a row
                                ' being added.
                                If dtFaltas.Rows.Count - 1 > linha1 Then
                                    dtFaltas.Rows(linha1 + 1).Item("Jogador1") = linha.CamisaEntra
                                End If
                            End If
                            ' Advancing the counter and recording the incoming shirt lets a later
                            ' substitution of that same player match this position again. The next
                            ' entry then lands one row lower.
                            linha1 += 1
                            IniciantesIncio1 = linha.CamisaEntra

                        ' The same append-or-fill logic as position 1, applied to the Jogador2
                        ' column and its linha2 counter.
                        Case IniciantesIncio2
                            If dtFaltas.Rows.Count - 1 = linha2 Then
                                dr = dtFaltas.NewRow
                                dr("Index") = dtFaltas.Rows.Item(dtFaltas.Rows.Count - 1).Item(0) + 1
                                dr("Jogador1") = "-"
                                dr("Jogador2") = linha.CamisaEntra
                                dr("Jogador3") = "-"
                                dr("Jogador4") = "-"
                                dr("Jogador5") = "-"

                                dtFaltas.Rows.Add(dr)
                            Else
                                If dtFaltas.Rows.Count - 1 > linha2 Then
                                    dtFaltas.Rows(linha2 + 1).Item("Jogador2") = linha.CamisaEntra
                                End If
                            End If
                            linha2 += 1
                            IniciantesIncio2 = linha.CamisaEntra

                        ' The same append-or-fill logic applied to the Jogador3 column and its
                        ' linha3 counter.
                        Case IniciantesIncio3
                            If dtFaltas.Rows.Count - 1 = linha3 Then
                                dr = dtFaltas.NewRow
                                dr("Index") = dtFaltas.Rows.Item(dtFaltas.Rows.Count - 1).Item(0) + 1
                                dr("Jogador1") = "-"
                                dr("Jogador2") = "-"
                                dr("Jogador3") = linha.CamisaEntra
                                dr("Jogador4") = "-"
                                dr("Jogador5") = "-"

                                dtFaltas.Rows.Add(dr)
                            Else
                                If dtFaltas.Rows.Count - 1 > linha3 Then
                                    dtFaltas.Rows(linha3 + 1).Item("Jogador3") = linha.CamisaEntra
                                End If
                            End If
                            linha3 += 1
                            IniciantesIncio3 = linha.CamisaEntra

                        ' The same append-or-fill logic applied to the Jogador4 column and its
                        ' linha4 counter.
                        Case IniciantesIncio4
                            If dtFaltas.Rows.Count - 1 = linha4 Then
                                dr = dtFaltas.NewRow
                                dr("Index") = dtFaltas.Rows.Item(dtFaltas.Rows.Count - 1).Item(0) + 1
                                dr("Jogador1") = "-"
                                dr("Jogador2") = "-"
                                dr("Jogador3") = "-"
                                dr("Jogador4") = linha.CamisaEntra
                                dr("Jogador5") = "-"

                                dtFaltas.Rows.Add(dr)
                            Else
                                If dtFaltas.Rows.Count - 1 > linha4 Then
                                    dtFaltas.Rows(linha4 + 1).Item("Jogador4") = linha.CamisaEntra
                                End If
                            End If
                            linha4 += 1
                            IniciantesIncio4 = linha.CamisaEntra

                        ' The same append-or-fill logic applied to the Jogador5 column and its
                        ' linha5 counter.
                        Case IniciantesIncio5
                            If dtFaltas.Rows.Count - 1 = linha5 Then
                                dr = dtFaltas.NewRow
                                dr("Index") = dtFaltas.Rows.Item(dtFaltas.Rows.Count - 1).Item(0) + 1
                                dr("Jogador1") = "-"
                                dr("Jogador2") = "-"
                                dr("Jogador3") = "-"
                                dr("Jogador4") = "-"
                                dr("Jogador5") = linha.CamisaEntra

                                dtFaltas.Rows.Add(dr)
                            Else
                                If dtFaltas.Rows.Count - 1 > linha5 Then
                                    dtFaltas.Rows(linha5 + 1).Item("Jogador5") = linha.CamisaEntra
                                End If
                            End If
                            linha5 += 1
                            IniciantesIncio5 = linha.CamisaEntra
                    End Select
                Next

                ' The loop bounds are evaluated once, so this adds 19 minus the current count
                ' rows. For example, 3 rows get 16 dash rows, for 19 in total. A table that
                ' already has 19 or more rows is left as is.
                For i = dtFaltas.Rows.Count + 1 To 19
                    dr = dtFaltas.NewRow
                    dr("Index") = dtFaltas.Rows.Item(dtFaltas.Rows.Count - 1).Item(0) + 1
                    dr("Jogador1") = "-"
                    dr("Jogador2") = "-"
                    dr("Jogador3") = "-"
                    dr("Jogador4") = "-"
                    dr("Jogador5") = "-"

                    dtFaltas.Rows.Add(dr)
                Next
            Else
                ' With fewer than five starters, the result is a single dash row and is not padded.
                dr = dtFaltas.NewRow
                dr("Index") = 1
                dr("Jogador1") = "-"
                dr("Jogador2") = "-"
                dr("Jogador3") = "-"
                dr("Jogador4") = "-"
                dr("Jogador5") = "-"

                dtFaltas.Rows.Add(dr)
            End If

            ' The grid comes back with either a single dash row or at least 19 rows.
            Return dtFaltas
        End Function

#End Region
#End Region
End Module
