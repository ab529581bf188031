' Fills the dgvAcoes grid with the plays recorded for the current match, newest first, joining
' each play with its match, skill, athlete, lineup and team. Rows come from an in-memory join of
' the full GetDetail lists, are copied into a fresh DataTable and bound as the grid's data source.
' Rows whose text was red before the reload are remembered by their second cell's value and
' painted red again afterwards, so the marking survives the rebind. After binding, one row is
' selected by position, fixed column widths are applied, and focus returns to txtClick.
Partial Public Class frmInputHdb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' index is a zero-based row position in the new, newest-first list, so the default 0 selects
    ''' the latest play.
    ''' </summary>
    Private Sub carregaAcao(Optional index As Integer = 0)
        Try
            Dim Faltas As String = ""
            Dim oAcaoJogo As New GALRANIA.Dados.csAcaojogo
            Dim oJogo As New GALRANIA.Dados.csJogo
            Dim oEscalacao As New GALRANIA.Dados.csEscalacaojogo
            Dim oTime As New GALRANIA.Dados.csTime
            Dim oAtleta As New GALRANIA.Dados.csAtleta
            Dim oFundamento As New GALRANIA.Dados.csFundamento
            Dim Tabela As New DataTable

            ' A new table is built on every call, so the grid's rows are replaced rather than
            ' appended to; the column names must match the ones filled in the loop below.
            Tabela.Columns.Add("tempo", System.Type.GetType("System.String"))
            Tabela.Columns.Add("Cod_Acao_Jogo", System.Type.GetType("System.Int32"))
            Tabela.Columns.Add("Cod_Atleta", System.Type.GetType("System.Int32"))
            Tabela.Columns.Add("Nom_Time", System.Type.GetType("System.String"))
            Tabela.Columns.Add("Num_Camisa", System.Type.GetType("System.Int32"))
            Tabela.Columns.Add("Nom_Fundamento", System.Type.GetType("System.String"))
            Tabela.Columns.Add("Nom_Atleta", System.Type.GetType("System.String"))


            ' Only plays of the current match are kept, ordered by descending sequence so the
            ' newest play comes first; the shoot-out's shots are listed (and deleted) in frmSeteMetros.
            Dim lstAcao = From AJ In oAcaoJogo.GetDetail(String.Empty)
                          Join J In oJogo.GetDetail(String.Empty) _
                          On AJ.CODJOGO Equals J.PKCODJOGO
                          Join F In oFundamento.GetDetail(String.Empty) _
                          On AJ.CODFUNDAMENTO Equals F.PKCODFUNDAMENTO
                          Join A In oAtleta.GetDetail(String.Empty) _
                          On AJ.CODATLETA Equals A.PKCODATLETA
                          Join EJ In oEscalacao.GetDetail(String.Empty) _
                          On AJ.CODATLETA Equals EJ.CODATLETA
                          Join T In oTime.GetDetail(String.Empty) _
                          On EJ.CODTIME Equals T.PKCODTIME
                          Where J.PKCODJOGO = MGlobal.__Parametros.CodJogo And AJ.NOMCTRPROCESSO <> "frmSeteMetros" _
                          Select Tempo = Format(AJ.QTDTEMPOJOGO \ 60, "00") & ":" & Format(AJ.QTDTEMPOJOGO Mod 60, "00"), AJ.PKCODACAOJOGO, AJ.CODATLETA, T.NOMTIME, EJ.NUMCAMISA, F.NOMFUNDAMENTO, AJ.NUMSEQUENCIA, A.NOMATLETA _
                          Order By NUMSEQUENCIA Descending

            For Each c In lstAcao
                Dim LinhaTabela = Tabela.NewRow()
                ' Tempo turns the game-time seconds into mm:ss: for 125 seconds, 125 \ 60 = 2 and
                ' 125 Mod 60 = 5, giving "02:05".
                LinhaTabela("tempo") = c.Tempo
                LinhaTabela("Cod_Acao_Jogo") = c.PKCODACAOJOGO
                LinhaTabela("Cod_Atleta") = c.CODATLETA
                LinhaTabela("Nom_Time") = c.NOMTIME
                LinhaTabela("Num_Camisa") = c.NUMCAMISA
                LinhaTabela("Nom_Atleta") = c.NOMATLETA
                LinhaTabela("Nom_Fundamento") = c.NOMFUNDAMENTO
                Tabela.Rows.Add(LinhaTabela)
            Next

            ' Red marks must be read before the DataSource is replaced, because rebinding rebuilds
            ' the rows and drops their cell styles. Only the first cell's colour is checked here.
            For Each row In dgvAcoes.Rows
                If CType(row.Cells(0).Style.Forecolor, System.Drawing.Color) = Color.Red Then
                    ' The second cell's values (action codes) are joined with commas, then split again below to
                    ' find the same rows after the reload.
                    Faltas = Faltas & IIf(Faltas = String.Empty, row.cells(1).value, "," & row.cells(1).value)
                End If
            Next

            dgvAcoes.DataSource = Tabela
            ' Clearing first leaves the index row as the only selected row after binding.
            dgvAcoes.ClearSelection()

            If dgvAcoes.Rows.Count > 0 Then
                ' An index past the last row (the deleted last action) selects the new last row.
                dgvAcoes.Rows.Item(Math.Min(index, dgvAcoes.Rows.Count - 1)).Selected = True
            End If

            If Faltas <> String.Empty Then
                For Each row In dgvAcoes.Rows
                    For Each str As String In Faltas.Split(",")
                        ' Every row is compared with every saved code, and a match paints all of
                        ' that row's cells red, not just the first one.
                        If (row.cells(1).value = str) Then
                            For intColuna As Integer = 0 To dgvAcoes.ColumnCount - 1
                                row.Cells(intColuna).Style.ForeColor = Color.Red
                            Next
                        End If
                    Next
                Next
            End If

            With dgvAcoes
                .Columns(8).Width = 128
                .Columns(2).Width = 84
                .Columns(5).Width = 83
                .Columns(6).Width = 60
                .Columns(7).Width = 89
            End With
        Catch ex As Exception
            ' Only the message, tagged with the method name, reaches TrataErro; the caught
            ' exception object itself is not passed on.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - carregaAcao - linha: " & Erl)))
        End Try
        ' Reached only when no exception was rethrown.
        txtClick.Focus()
    End Sub
End Class
