' Builds the match's action list grid and marks which timeout buttons have been used. carregaAcao
' merges substitution records and game-action records into one DataTable. Each row gets a display
' label for the period and a numeric period key. It then binds a view sorted newest-first to
' dgvAcoes. carregaPedidoTempo resets one team's two timeout buttons and lights those whose period
' has a recorded request. Both methods rethrow any failure as a new Exception holding only a
' message, and on success both move focus to txtClick.
Imports GALRANIA.Dados

Partial Public Class frmInputFutebol7
    Inherits System.Windows.Forms.Form

    Private Sub carregaAcao()
        Try
            Dim ocsEscalacaojogo As New csEscalacaojogo
            Dim osb As New csSubstituicao
            Dim ofundamento As New csFundamento
            Dim oAcao As New csAcaojogo
            Dim ocstime As New csTime
            Dim ocsJogo As New csJogo
            Dim dt As New DataTable
            ' Loads the current match so its PKCODJOGO can filter the game-action query further
            ' down.
            ocsJogo.GetDetail(__Parametros.CodJogo)
            ' Num_Etapa is a numeric period sort key and Nom_Etapa its display label. tempo is
            ' stored as "mm:ss" text, so sorting it is textual, which orders correctly while
            ' minutes stay two digits.
            With dt.Columns
                .Add("Cod_Acao", Type.GetType("System.Int32"))
                .Add("tempo", Type.GetType("System.String"))
                .Add("Nom_Fundamento", Type.GetType("System.String"))
                .Add("Num_Camisa", Type.GetType("System.String"))
                .Add("Nom_Time", Type.GetType("System.String"))
                .Add("Num_Tipo_Acao", Type.GetType("System.String"))
                .Add("Nom_Etapa", Type.GetType("System.String"))
                .Add("Num_Etapa", Type.GetType("System.Int32"))
            End With
            ' Both lists are loaded unfiltered; restricting to this match happens in the Where
            ' clause of the query.
            Dim LstSubstituicao = osb.GetDetail(String.Empty)
            Dim LstEscala = ocsEscalacaojogo.GetDetail(String.Empty)

            ' The lineup is joined twice, once for the entering and once for the leaving athlete,
            ' to get both shirt numbers. The team comes from the entering athlete. Rows with
            ' CODATLETASAIDA = 0 are dropped.
            Dim substituicao = From S In LstSubstituicao
                               Join EJE In LstEscala On S.CODATLETAENTRADA Equals EJE.CODATLETA
                               Join EJS In ocsEscalacaojogo.GetDetail(String.Empty) On S.CODATLETASAIDA Equals EJS.CODATLETA
                               Join T In ocstime.GetDetail(String.Empty) On EJE.CODTIME Equals T.PKCODTIME
                               Where S.CODJOGO = __Parametros.CodJogo And S.CODATLETASAIDA <> 0
                               Select
                               S.DATTEMPOCORRIDO, S.PKCODSUBSTITUICAO, T.NOMTIME, atletaEntrada = EJE.NUMCAMISA, atletaSaida = EJS.NUMCAMISA, S.NUMETAPA
                               Order By DATTEMPOCORRIDO Descending
            For Each acao In substituicao
                With dt
                    Dim nLinha As DataRow = dt.NewRow
                    ' Shows the shirt numbers as "entering / leaving", e.g. "10 / 7".
                    nLinha("Num_Camisa") = acao.atletaEntrada & " / " & acao.atletaSaida
                    nLinha("tempo") = Format(acao.DATTEMPOCORRIDO, "mm:ss")
                    nLinha("Nom_Time") = acao.NOMTIME
                    nLinha("Cod_Acao") = acao.PKCODSUBSTITUICAO
                    nLinha("Nom_Fundamento") = "SUBSTITUIÇÃO"
                    ' "1" tags substitution rows and "0" tags game-action rows, so the grid can
                    ' tell the two sources apart.
                    nLinha("Num_Tipo_Acao") = "1"
                    ' The sort key is period × 10, except period 0, which gets 15 and so sorts
                    ' between period 1 (10) and period 2 (20). Labels: 0 → "INT", 1 → "1T", 2 →
                    ' "2T", 3 → "3E".
                    nLinha("Num_Etapa") = IIf(acao.NUMETAPA = 0, 15, acao.NUMETAPA * 10)
                    nLinha("Nom_Etapa") = IIf(acao.NUMETAPA = 0, "INT", acao.NUMETAPA & IIf(acao.NUMETAPA > 2, "E", "T"))
                    dt.Rows.Add(nLinha)
                End With
            Next

            Dim ObjList = oAcao.GetDetail(String.Empty)
            Dim objlistFund = ofundamento.GetDetail(String.Empty)
            Dim obj = From AJ In ObjList
                      Join FU In objlistFund On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                      Join TI In ocstime.GetDetail(String.Empty) On AJ.CODTIME Equals TI.PKCODTIME
                      Where AJ.CODJOGO = ocsJogo.PKCODJOGO
                      Order By AJ.NUMSEQUENCIA Descending
                      Select
                      FU.NOMFUNDAMENTO, AJ.CODATLETA, AJ.DATTEMPOCORRIDO, TI.NOMTIME, AJ.CODPROFISSIONALFILIADO, AJ.CODTIME, AJ.NUMETAPA, AJ.PKCODACAOJOGO, FU.INDPONTO, FU.PKCODFUNDAMENTO

            For Each Acao In obj
                With dt
                    Dim nLinha As DataRow = dt.NewRow

                    ' The shirt number is looked up only for actions with an athlete, with one
                    ' filtered query per row; otherwise, or if no lineup entry is found,
                    ' Num_Camisa stays DBNull.
                    If Acao.CODATLETA <> 0 Then
                        Dim ocsescala = ocsEscalacaojogo.GetDetail("cod_atleta = " & Acao.CODATLETA)
                        If ocsescala.Count > 0 Then
                            nLinha("Num_Camisa") = ocsescala(0).NUMCAMISA
                        End If
                    End If

                    nLinha("tempo") = Format(Acao.DATTEMPOCORRIDO, "mm:ss")
                    nLinha("Nom_Time") = Acao.NOMTIME
                    nLinha("Cod_Acao") = Acao.PKCODACAOJOGO
                    ' Fundamento 71 always keeps its own name. Any other scoring fundamento
                    ' (INDPONTO) shows "GOL CONTRA" for 67 or 79 and "GOL" otherwise. Non-scoring
                    ' fundamentos keep their name.
                    nLinha("Nom_Fundamento") = IIf(Acao.PKCODFUNDAMENTO = 71, Acao.NOMFUNDAMENTO, IIf(Acao.INDPONTO, IIf(Acao.PKCODFUNDAMENTO = 67 Or Acao.PKCODFUNDAMENTO = 79, "GOL CONTRA", "GOL"), Acao.NOMFUNDAMENTO))
                    nLinha("Num_Tipo_Acao") = "0"
                    ' The key is always period × 10, with no special case for 0. Periods 7, 8 and
                    ' 9 are labelled "ANT", "INT" and "TER"; others follow the "1T"/"3E" pattern.
                    ' For example, period 8 gives key 80 and label "INT", unlike the substitution
                    ' "INT" key of 15.
                    nLinha("Num_Etapa") = Acao.NUMETAPA * 10
                    nLinha("Nom_Etapa") = IIf(Acao.NUMETAPA = 7, "ANT", IIf(Acao.NUMETAPA = 8, "INT", IIf(Acao.NUMETAPA = 9, "TER", Acao.NUMETAPA & IIf(Acao.NUMETAPA > 2, "E", "T"))))
                    .Rows.Add(nLinha)
                End With
            Next

            ' The view, not the table, is sorted: by period key, then time text, both descending,
            ' so insertion order in dt does not matter.
            dt.DefaultView.Sort = "Num_Etapa desc, tempo desc"
            dgvAcoes.DataSource = dt.DefaultView
            dgvAcoes.ClearSelection()

        Catch ex As Exception
            ' Only the inner or outer message survives; the original type and stack trace are
            ' lost, and focus is not moved.
            Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message).ToString)
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' bEquipeCasa chooses the home or visitor button pair, and iCodTime selects whose timeout
    ''' requests are read.
    ''' </summary>
    Private Sub carregaPedidoTempo(ByVal iCodTime As Integer, ByVal bEquipeCasa As Boolean)
        Try
            Dim objPedidoTempo As New csPedidotempo
            ' Both buttons are cleared first, so a button ends lit only if a matching request is
            ' found on this call.
            If bEquipeCasa Then
                btnTempoCasa1.BackColor = Color.Transparent
                btnTempoCasa2.BackColor = Color.Transparent
                btnTempoCasa1.ForeColor = Color.Transparent
                btnTempoCasa2.ForeColor = Color.Transparent
            Else
                btnTempoVisitante1.BackColor = Color.Transparent
                btnTempoVisitante2.BackColor = Color.Transparent
                btnTempoVisitante1.ForeColor = Color.Transparent
                btnTempoVisitante2.ForeColor = Color.Transparent
            End If

            ' All requests are loaded and filtered to the team in memory. The newest-first order
            ' does not affect the result, since each period always sets the same colours.
            Dim obj = From PT In objPedidoTempo.GetDetail(String.Empty)
                      Where PT.CODTIME = iCodTime
                      Order By PT.DATCTRINCLUSAO Descending Select PT

            For Each oPedidoTempo As csPedidotempoFields In obj
                If bEquipeCasa Then
                    ' Only periods 1 and 2 have buttons; requests with any other NUMETAPA are
                    ' ignored.
                    If oPedidoTempo.NUMETAPA = 1 Then
                        btnTempoCasa1.BackColor = Color.Green
                        btnTempoCasa1.ForeColor = Color.White
                    ElseIf oPedidoTempo.NUMETAPA = 2 Then
                        btnTempoCasa2.BackColor = Color.Green
                        btnTempoCasa2.ForeColor = Color.White
                    End If
                Else
                    If oPedidoTempo.NUMETAPA = 1 Then
                        btnTempoVisitante1.BackColor = Color.Green
                        btnTempoVisitante1.ForeColor = Color.White
                    ElseIf oPedidoTempo.NUMETAPA = 2 Then
                        btnTempoVisitante2.BackColor = Color.Green
                        btnTempoVisitante2.ForeColor = Color.White
                    End If
                End If

            Next
        Catch ex As Exception
            Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message).ToString)
        End Try
        txtClick.Focus()
    End Sub

End Class
