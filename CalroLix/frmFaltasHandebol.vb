' Shows per-player disciplinary counts for the two teams of one handball game in two grids. On
' load, action, athlete, team, fundamento and lineup records are joined in memory. They are
' filtered to fundamento codes 37, 38 and 39 and to the game in __Parametros.CodJogo, then counted
' per shirt, athlete, code and team. Those counts are folded into one DataTable per team, keyed by
' shirt number, and bound to dgvEquipeA and dgvEquipeB. The two SelectionChanged handlers then
' keep both grids free of any visible row selection.
Imports GALRANIA.Dados
Public Class frmFaltasHandebol

    Dim sSql As String = String.Empty
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub frmFaltasAtletas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            Dim _Fundamento As New csFundamento
            Dim _Atleta As New csAtleta
            Dim _AcaoJogo As New csAcaoJogo
            Dim _Time As New csTime
            Dim _EscalacaoAtleta As New csEscalacaoJogo

            ' Each source is fetched with an empty-string argument and joined in memory, and both
            ' the action and the lineup entry must match CodJogo, so lineup entries from other
            ' games do not join in. The grouping yields one element per shirt, athlete, code and
            ' team, with faltas holding how many actions fall into it.
            Dim __Faltas = From AJ In _AcaoJogo.GetDetail(String.Empty) Join A In _Atleta.GetDetail(String.Empty) On AJ.CODATLETA Equals A.PKCODATLETA _
                          Join T In _Time.GetDetail(String.Empty) On A.CODFILIADO Equals T.CODFILIADO _
                          Join F In _Fundamento.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals F.PKCODFUNDAMENTO _
                         Join EJ In _EscalacaoAtleta.GetDetail(String.Empty) On A.PKCODATLETA Equals EJ.CODATLETA _
                         Where (F.PKCODFUNDAMENTO = 37 Or F.PKCODFUNDAMENTO = 38 Or F.PKCODFUNDAMENTO = 39) And
                         AJ.CODJOGO = __Parametros.CodJogo And EJ.CODJOGO = __Parametros.CodJogo _
                         Order By EJ.NUMCAMISA Ascending _
                         Group By EJ.NUMCAMISA, A.NOMATLETA, F.PKCODFUNDAMENTO, T.PKCODTIME _
                         Into faltas = Count() _
                         Select NOMATLETA, NUMCAMISA, PKCODFUNDAMENTO, faltas, PKCODTIME

            ' Team A's table; __data2 has the same columns and receives every element whose team
            ' differs from CodEquipeA.
            Dim __data1 As New DataTable
            __data1.Columns.Add("num_camisa", Type.GetType("System.Int32"))
            __data1.Columns.Add("nom_atleta", Type.GetType("System.String"))
            __data1.Columns.Add("qtd_advertencia", Type.GetType("System.Int32"))
            __data1.Columns.Add("qtd_2minutos", Type.GetType("System.Int32"))
            __data1.Columns.Add("qtd_exclusao", Type.GetType("System.Int32"))

            Dim __data2 As New DataTable
            __data2.Columns.Add("num_camisa", Type.GetType("System.Int32"))
            __data2.Columns.Add("nom_atleta", Type.GetType("System.String"))
            __data2.Columns.Add("qtd_advertencia", Type.GetType("System.Int32"))
            __data2.Columns.Add("qtd_2minutos", Type.GetType("System.Int32"))
            __data2.Columns.Add("qtd_exclusao", Type.GetType("System.Int32"))


            ' A player with several codes arrives as several elements, so each element either
            ' creates that player's row or updates the one already made. For example, shirt 7 with
            ' two code-37 actions and one code-39 action gives (7, 37, 2) and (7, 39, 1): the
            ' first creates the row with qtd_advertencia 2, the second finds it through Select and
            ' sets qtd_exclusao to 1.
            For Each _Linha In __Faltas
                Dim __drs As DataRow()
                Dim __dr As DataRow
                If _Linha.PKCODTIME = MGlobal.__Parametros.CodEquipeA Then
                    ' The filter is built from the integer shirt number, so it needs no quoting.
                    __drs = __data1.Select("num_camisa = " & _Linha.NUMCAMISA)
                Else
                    __drs = __data2.Select("num_camisa = " & _Linha.NUMCAMISA)
                End If

                If __drs.Length > 0 Then
                    __dr = __drs(0)
                Else
                    If _Linha.PKCODTIME = MGlobal.__Parametros.CodEquipeA Then
                        __dr = __data1.NewRow()
                    Else
                        __dr = __data2.NewRow()
                    End If
                    __dr("num_camisa") = _Linha.NUMCAMISA
                    __dr("nom_atleta") = _Linha.NOMATLETA
                    ' New rows start at zero so codes a player never received show 0 rather than
                    ' DBNull.
                    __dr("qtd_advertencia") = 0
                    __dr("qtd_2minutos") = 0
                    __dr("qtd_exclusao") = 0
                End If

                ' Plain assignment is enough because the grouping already gives one total per code
                ' for each shirt.
                Select Case _Linha.PKCODFUNDAMENTO
                    Case 37 '//advertência
                        __dr("qtd_advertencia") = _Linha.faltas
                    Case 38
                        __dr("qtd_2minutos") = _Linha.faltas
                    Case 39
                        __dr("qtd_exclusao") = _Linha.faltas
                End Select

                ' Only rows created above are added; a row found by Select already belongs to its
                ' table and adding it again would throw.
                If __drs.Length = 0 Then
                    If _Linha.PKCODTIME = MGlobal.__Parametros.CodEquipeA Then
                        __data1.Rows.Add(__dr)
                    Else
                        __data2.Rows.Add(__dr)

                    End If
                End If
            Next

            dgvEquipeA.DataSource = __data1
            dgvEquipeB.DataSource = __data2

        Catch ex As Exception
            ' Binding happens only after the loop, so a failure here leaves both grids unbound and
            ' just reports the message with the handler name appended.
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - frmFaltasAtletas_Load" & " - linha: " & Erl())))

        End Try
    End Sub

    Private Sub btnSair_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnSair_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dgvEquipeA_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvEquipeA.SelectionChanged

        Try

            Dim i As Integer = 0

            ' The counter i mirrors the enumeration position, so each row is deselected by index,
            ' clearing any selection made by the user or by binding.
            For Each _Item In dgvEquipeA.Rows

                dgvEquipeA.Rows(i).Selected = False

                i += 1

            Next

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - dgvEquipeA_SelectionChanged" & " - linha: " & Erl())))
        End Try

    End Sub

    Private Sub dgvEquipeB_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvEquipeB.SelectionChanged

        Try

            Dim i As Integer = 0

            For Each _Item In dgvEquipeB.Rows

                dgvEquipeB.Rows(i).Selected = False

                i += 1

            Next

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - dgvEquipeB_SelectionChanged" & " - linha: " & Erl())))
        End Try
    End Sub
End Class
