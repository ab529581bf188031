' Builds the list of events for the current match and shows it in dgvAcoes. A DataTable with fixed
' columns is filled first with substitution rows and then with in-game action rows. Each row
' carries a shirt or role label, team name, "mm:ss" time, a display name, a numeric period key and
' a period label. Substitutions come from joining substitutions to lineup entries twice (incoming
' and outgoing athlete) and then to teams; actions come from joining to fundamentals and teams.
' The table is bound through its sorted DefaultView, and any failure is rethrown keeping only a
' message.
Imports GALRANIA.Dados
Imports DPUruNet
Imports CalroLix.Funcoes
Imports CalroLix.MGlobal
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports CalroLix.frmManutencaoCredenciais

Partial Public Class frmInputFutebol
    Inherits System.Windows.Forms.Form

    Private Sub carregaAcao()
        Try

            Dim csp As New csEscalacaoprofissional
            Dim cse As New csEscalacaojogo
            Dim cs As New csSubstituicao
            Dim csf As New csFundamento
            Dim cft As New csFuncaotecnica
            Dim csa As New csAcaojogo
            Dim cst As New csTime
            Dim ds As New DataTable

            ' GetDetail loads the match into this object, so .PKCODJOGO is available for the
            ' action filter further down.
            With New csJogo
                .GetDetail(__Parametros.CodJogo)
                With ds.Columns
                    .Add("Cod_Acao", Type.GetType("System.Int32"))
                    .Add("tempo", Type.GetType("System.String"))
                    .Add("Nom_Fundamento", Type.GetType("System.String"))
                    .Add("Num_Camisa", Type.GetType("System.String"))
                    .Add("Nom_Time", Type.GetType("System.String"))
                    .Add("Num_Tipo_Acao", Type.GetType("System.String"))
                    .Add("Nom_Etapa", Type.GetType("System.String"))
                    .Add("Num_Etapa", Type.GetType("System.Int32"))
                End With

                With cs
                    Dim lstSub = .GetDetail
                    Dim lstEsc = cse.GetDetail
                    ' The first join matches the incoming athlete and the second matches the
                    ' outgoing one against a fresh lineup list. The team is taken from the
                    ' incoming athlete's lineup entry. Substitutions with CODATLETASAIDA equal to
                    ' 0 are dropped, so every row shown has both shirt numbers.
                    For Each item In (From S In lstSub Join EJE In lstEsc On S.CODATLETAENTRADA Equals EJE.CODATLETA).Join(cse.GetDetail,
                                                                                                                       Function(b) b.S.CODATLETASAIDA,
                                                                                                                       Function(EJS) EJS.CODATLETA,
                                                                                                                       Function(b, EJS) New With {b, EJS}) _
                    .Join(cst.GetDetail,
                          Function(b) CInt(b.b.EJE.CODTIME),
                          Function(T) CInt(T.PKCODTIME),
                          Function(b, T) New With {b, T}) _
                    .Where(Function(b) b.b.b.S.CODJOGO = __Parametros.CodJogo And b.b.b.S.CODATLETASAIDA <> 0) _
                    .Select(Function(b) New With {b.b.b.S.DATTEMPOCORRIDO, b.b.b.S.PKCODSUBSTITUICAO, b.T.NOMTIME, .atletaEntrada = b.b.b.EJE.NUMCAMISA, .atletaSaida = b.b.EJS.NUMCAMISA, b.b.b.S.NUMETAPA}) _
                    .OrderByDescending(Function(b) b.DATTEMPOCORRIDO)
                        Dim novo As DataRow

                        novo = ds.NewRow
                        novo("Num_Camisa") = item.atletaEntrada & " / " & item.atletaSaida
                        novo("tempo") = Format(item.DATTEMPOCORRIDO, "mm:ss")
                        novo("Nom_Time") = item.NOMTIME
                        novo("Cod_Acao") = item.PKCODSUBSTITUICAO
                        novo("Nom_Fundamento") = "SUBSTITUIÇÃO"
                        ' "1" marks a substitution row, and action rows get "0", so the grid can
                        ' tell the two kinds apart.
                        novo("Num_Tipo_Acao") = "1"
                        ' Num_Etapa is a sort key. Period 0 becomes 15, which falls between period
                        ' 1 (10) and period 2 (20). Period 3 gives 30 with the label "3E", and
                        ' period 2 gives 20 with the label "2T".
                        novo("Num_Etapa") = IIf(item.NUMETAPA = 0, 15, item.NUMETAPA * 10)
                        novo("Nom_Etapa") = IIf(item.NUMETAPA = 0, "INT", item.NUMETAPA & IIf(item.NUMETAPA > 2, "E", "T"))
                        ds.Rows.Add(novo)
                    Next
                End With

                For Each item In (From AJ In csa.GetDetail
                                  Join FU In csf.GetDetail
                               On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO) _
                                .Join(cst.GetDetail,
                                Function(b) CInt(b.AJ.CODTIME),
                                Function(TI) CInt(TI.PKCODTIME),
                                Function(b, TI) New With {b, TI}) _
                                .Where(Function(b) b.b.AJ.CODJOGO = .PKCODJOGO) _
                                .OrderByDescending(Function(b) b.b.AJ.NUMSEQUENCIA) _
                                .Select(Function(b) New With {b.b.FU.NOMFUNDAMENTO, b.b.AJ.CODATLETA, b.b.AJ.DATTEMPOCORRIDO, b.TI.NOMTIME _
                                                        , b.b.AJ.CODPROFISSIONALFILIADO, b.b.AJ.CODTIME, b.b.AJ.NUMETAPA _
                                                        , b.b.AJ.PKCODACAOJOGO, b.b.FU.INDPONTO, b.b.FU.PKCODFUNDAMENTO})
                    Dim novo As DataRow
                    novo = ds.NewRow
                    ' An athlete gets their lineup shirt number. Otherwise a filiated professional
                    ' gets the name of their technical function. If neither is set, or the lookup
                    ' finds nothing, Num_Camisa stays DBNull.
                    If item.CODATLETA <> 0 Then
                        With cse.GetDetail("cod_atleta = " & item.CODATLETA)
                            If .Count > 0 Then novo("Num_Camisa") = .Item(0).NUMCAMISA
                        End With
                    ElseIf item.CODPROFISSIONALFILIADO <> 0 Then
                        With csp.GetDetail("cod_profissional_filiado = " & item.CODPROFISSIONALFILIADO)
                            If .Count > 0 Then
                                ' cft is reused for every row: GetDetail loads its properties,
                                ' which are read on the next line.
                                cft.GetDetail(.Item(0).CODFUNCAOTECNICA)
                                novo("Num_Camisa") = cft.NOMFUNCAOTECNICA
                            End If
                        End With
                    End If
                    novo("tempo") = Format(item.DATTEMPOCORRIDO, "mm:ss")
                    novo("Nom_Time") = item.NOMTIME
                    novo("Cod_Acao") = item.PKCODACAOJOGO
                    ' Fundamental 71 always keeps its own name. Any other scoring fundamental is
                    ' shown as "GOL", except 67, which is shown as "GOL CONTRA".
                    novo("Nom_Fundamento") = IIf(item.PKCODFUNDAMENTO = 71, item.NOMFUNDAMENTO, _
                        IIf(item.INDPONTO, IIf(item.PKCODFUNDAMENTO = 67, "GOL CONTRA", "GOL"), item.NOMFUNDAMENTO))
                    novo("Num_Tipo_Acao") = "0"
                    ' Unlike substitutions, there is no special case for period 0 here. Periods 7,
                    ' 8 and 9 give keys 70, 80 and 90, labelled ANT, INT and TER.
                    novo("Num_Etapa") = item.NUMETAPA * 10
                    novo("Nom_Etapa") = IIf(item.NUMETAPA = 7, "ANT", _
                                        IIf(item.NUMETAPA = 8, "INT", _
                                            IIf(item.NUMETAPA = 9, "TER", item.NUMETAPA & _
                                                                  IIf(item.NUMETAPA > 2, "E", _
                                                                  "T"))))
                    ds.Rows.Add(novo)
                Next
            End With

            ' tempo is compared as text, but "mm:ss" is zero-padded, so within a period the text
            ' order matches the time order.
            ds.DefaultView.Sort = ("Num_Etapa desc, tempo desc")

            dgvAcoes.DataSource = ds.DefaultView
            dgvAcoes.ClearSelection()
        Catch ex As Exception
            ' Only a message survives the rethrow: the inner exception's message when there is
            ' one, otherwise the outer one.
            If ex.InnerException IsNot Nothing Then
                Throw New Exception(ex.InnerException.Message.ToString)
            End If
            Throw New Exception(ex.Message)
        End Try
        ' This is reached only when loading succeeded, and it returns focus to txtClick.
        txtClick.Focus()
    End Sub

End Class
