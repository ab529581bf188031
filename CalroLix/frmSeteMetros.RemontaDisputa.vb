' Rebuilds a dispute that was already under way from the game actions stored under the process
' name "frmSeteMetros", then puts the form back into dispute mode. Players who already have a
' recorded action are listed first in the order they were recorded, followed by the rest of each
' team's non-disqualified line-up in shirt-number order. Stored point values give each team's
' score and shot count, and the difference in counts decides whose turn it is. The shared form
' fields (dtbTimeA/B, sCodsA/B, iQntBatidasA/B, bDecisivoA/B, bVezMandante) must be set before
' DefineProximoBatedor and MontaGridLanceJogo run, which happens at the end.
Imports GALRANIA.Dados

Partial Public Class frmSeteMetros
    Inherits Form

#Region " Métodos "
    ''' <summary>
    ''' Returns True once lists, scores and turn are restored and the dispute panel is shown. On any
    ''' exception it returns False, and fields, tables or grids already changed stay as they are.
    ''' </summary>
    Private Function RemontaDisputa() As Boolean

        Try
            Dim _clsEscalacao As New csEscalacaojogo
            Dim _clsFundamento As New csFundamento
            Dim _clsAcoes As New csAcaojogo
            Dim _clsAtleta As New csAtleta
            Dim _clsTime As New csTime
            Dim nPontosB, pontosA As Integer

            Dim _tA = From _escal In _clsEscalacao.GetDetail(String.Empty)
                        Join _a In _clsAtleta.GetDetail(String.Empty)
                        On _escal.CODATLETA Equals _a.PKCODATLETA
                Join _t In _clsTime.GetDetail(String.Empty)
                On _a.CODFILIADO Equals _t.CODFILIADO
                Where _t.PKCODTIME = __Parametros.CodEquipeA
                Select _a

            Dim _tB = From _escal In _clsEscalacao.GetDetail(String.Empty)
                        Join _a In _clsAtleta.GetDetail(String.Empty)
                        On _escal.CODATLETA Equals _a.PKCODATLETA
                Join _t In _clsTime.GetDetail(String.Empty)
                On _a.CODFILIADO Equals _t.CODFILIADO
                Where _t.PKCODTIME = __Parametros.CodEquipeB
                Select _a

            ' New tables replace any earlier ones on each call. The ind_batedor column holds each
            ' player's place in the shooting order and is the only column the views sort by.
            dtbTimeA = New DataTable
            dtbTimeB = New DataTable
            dtbTimeA.Columns.Add("cod_atleta", Type.GetType("System.Int32"))
            dtbTimeA.Columns.Add("nom_atleta", Type.GetType("System.String"))
            dtbTimeA.Columns.Add("ind_batedor", Type.GetType("System.Int32"))

            dtbTimeB.Columns.Add("cod_atleta", Type.GetType("System.Int32"))
            dtbTimeB.Columns.Add("nom_atleta", Type.GetType("System.String"))
            dtbTimeB.Columns.Add("ind_batedor", Type.GetType("System.Int32"))

            ' This yields one row per recorded action of a team A player, in NUMSEQUENCIA order,
            ' so a player with two recorded shots appears twice.
            Dim auxA = From _a In _clsAcoes.GetDetail(String.Empty)
                        Join _at In _clsAtleta.GetDetail(String.Empty)
                        On _a.CODATLETA Equals _at.PKCODATLETA
                Join _t In _clsTime.GetDetail(String.Empty)
                On _at.CODFILIADO Equals _t.CODFILIADO
                Where _a.NOMCTRPROCESSO = "frmSeteMetros" And
                      _t.PKCODTIME = __Parametros.CodEquipeA
                Order By _a.NUMSEQUENCIA
                Select _at.PKCODATLETA, _at.NOMATLETA, _a.PKCODACAOJOGO
            Dim auxB = From _a In _clsAcoes.GetDetail(String.Empty)
                        Join _at In _clsAtleta.GetDetail(String.Empty)
                        On _a.CODATLETA Equals _at.PKCODATLETA
                Join _t In _clsTime.GetDetail(String.Empty)
                On _at.CODFILIADO Equals _t.CODFILIADO
                Where _a.NOMCTRPROCESSO = "frmSeteMetros" And
                      _t.PKCODTIME = __Parametros.CodEquipeB
                Order By _a.NUMSEQUENCIA
                Select _at.PKCODATLETA, _at.NOMATLETA, _a.PKCODACAOJOGO

            ' Recorded shooters get positions 0, 1, 2, … in the order their actions were recorded.
            Dim nRow As Integer = 0
            For Each itemA In auxA

                ' sCodsA is a form field that is appended to here and not cleared. For example,
                ' ids 12 and then 7 give "12,7", which feeds the "not in" filter below.
                sCodsA += IIf(sCodsA = String.Empty, String.Empty, ",") & itemA.PKCODATLETA
                'SCODSA SERÁ USADO PARA BUSCAR JOGADOR QUE NÃO FORAM USADOS ORDENADAMENTE PARA DEPOIS
                Dim newRowA As DataRow = dtbTimeA.NewRow
                newRowA.Item("cod_atleta") = itemA.PKCODATLETA
                newRowA.Item("nom_atleta") = itemA.NOMATLETA
                newRowA.Item("ind_batedor") = nRow
                dtbTimeA.Rows.Add(newRowA)
                nRow += 1
            Next
            ' This is reset so that team B's recorded shooters also start at position 0.
            nRow = 0
            For Each itemB In auxB
                sCodsB += IIf(sCodsB = String.Empty, String.Empty, ",") & itemB.PKCODATLETA
                'SCODSB SERÁ USADO PARA BUSCAR JOGADOR QUE NÃO FORAM USADOS ORDENADAMENTE PARA DEPOIS
                Dim newRowB As DataRow = dtbTimeB.NewRow
                newRowB.Item("cod_atleta") = itemB.PKCODATLETA
                newRowB.Item("nom_atleta") = itemB.NOMATLETA
                newRowB.Item("ind_batedor") = nRow
                dtbTimeB.Rows.Add(newRowB)
                nRow += 1
            Next

            dtbTimeA.DefaultView.Sort = "ind_batedor asc"
            dtbTimeB.DefaultView.Sort = "ind_batedor asc"

            'RECUPERAR todos OS JOGADORES QUE AINDA NAO BATERAM NO TIME A, ESTABELECIDOS PELO TÉCNICO
            Dim _tA_ As List(Of csAtletaFields) = _clsAtleta.GetDetail("cod_atleta not in(" & If(sCodsA, "0") & ")")
            ' This holds team A's line-up of this game (not disqualified, as ListaAtletas) minus the
            ' players listed in sCodsA, ordered by shirt number.
            Dim _tA_Escalados = From _a In _tA_
                Join _escal In _clsEscalacao.GetDetail(String.Empty)
                On _a.PKCODATLETA Equals _escal.CODATLETA
            Join _t In _clsTime.GetDetail(String.Empty)
            On _a.CODFILIADO Equals _t.CODFILIADO
            Where _t.PKCODTIME = __Parametros.CodEquipeA And _escal.CODJOGO = __Parametros.CodJogo And Not _escal.INDDESQUALIFICADO
            Order By _escal.NUMCAMISA
            Select _a.PKCODATLETA, _a.NOMATLETA
            '***************************************

            Dim _tB_ As List(Of csAtletaFields) = _clsAtleta.GetDetail("cod_atleta not in(" & If(sCodsB, "0") & ")")
            ' Team B's line-up minus the players in sCodsB, built the same way as team A's, in
            ' shirt-number order.
            Dim _tB_Escalados = From _a In _tB_
                Join _escal In _clsEscalacao.GetDetail(String.Empty)
                On _a.PKCODATLETA Equals _escal.CODATLETA
            Join _t In _clsTime.GetDetail(String.Empty)
            On _a.CODFILIADO Equals _t.CODFILIADO
            Where _t.PKCODTIME = __Parametros.CodEquipeB And _escal.CODJOGO = __Parametros.CodJogo And Not _escal.INDDESQUALIFICADO
            Order By _escal.NUMCAMISA
            Select _a.PKCODATLETA, _a.NOMATLETA

            ' Players who have not shot yet are placed after the recorded ones using Rows.Count +
            ' 1. With three recorded rows (0, 1, 2), the first added row gets 4 and the next gets
            ' 5, so the ascending sort keeps them below the recorded shooters.
            For Each itemA In _tA_Escalados
                Dim newRowA As DataRow = dtbTimeA.NewRow
                newRowA.Item("cod_atleta") = itemA.PKCODATLETA
                newRowA.Item("nom_atleta") = itemA.NOMATLETA
                newRowA.Item("ind_batedor") = dtbTimeA.Rows.Count + 1
                dtbTimeA.Rows.Add(newRowA)
            Next
            For Each itemB In _tB_Escalados
                Dim newRowB As DataRow = dtbTimeB.NewRow
                newRowB.Item("cod_atleta") = itemB.PKCODATLETA
                newRowB.Item("nom_atleta") = itemB.NOMATLETA
                newRowB.Item("ind_batedor") = dtbTimeB.Rows.Count + 1
                dtbTimeB.Rows.Add(newRowB)
            Next

            ' Lists declared in this run of the program keep the coach's order.
            If oListasDeclaradas IsNot Nothing AndAlso oListasDeclaradas.Item1 = __Parametros.CodJogo Then dtbTimeA = oListasDeclaradas.Item2 : dtbTimeB = oListasDeclaradas.Item3
            ' The sort is applied again because the preceding line may have replaced both tables
            ' with the declared lists, and the grids bind to whichever tables are current.
            dtbTimeA.DefaultView.Sort = "ind_batedor asc"
            dtbTimeB.DefaultView.Sort = "ind_batedor asc"

            ' Both counters are set to 4 every time a dispute is resumed.
            iVezesA = 4
            iVezesB = 4

            ' Binding to the sorted DefaultView makes the grids show players in ind_batedor order
            ' rather than insertion order.
            dgvListaA.DataSource = dtbTimeA.DefaultView
            dgvListaB.DataSource = dtbTimeB.DefaultView


            'CARREGA A PONTUAÇÃO JÁ EFETUADA EM DISPUTAS JÁ INICIALIZADAS
            Dim qA As IEnumerable(Of Global.GALRANIA.Dados.csFundamentoFields) = From _a In _clsAcoes.GetDetail(String.Empty)
                                                                    Join _at In _clsAtleta.GetDetail(String.Empty)
                                                                    On _a.CODATLETA Equals _at.PKCODATLETA
        Join _t In _clsTime.GetDetail(String.Empty)
        On _at.CODFILIADO Equals _t.CODFILIADO
        Join _f In _clsFundamento.GetDetail(String.Empty)
        On _a.CODFUNDAMENTO Equals _f.PKCODFUNDAMENTO
        Where _a.NOMCTRPROCESSO = "frmSeteMetros" And
              _t.PKCODTIME = __Parametros.CodEquipeA
        Order By _a.NUMSEQUENCIA
        Select _f

            ' Despite its name, qTimeA selects the fundamentos of team B's actions. It mirrors qA
            ' and is used for team B's score.
            Dim qTimeA As IEnumerable(Of Global.GALRANIA.Dados.csFundamentoFields) = From _a In _clsAcoes.GetDetail(String.Empty)
                                                                        Join _at In _clsAtleta.GetDetail(String.Empty)
                                                                        On _a.CODATLETA Equals _at.PKCODATLETA
        Join _t In _clsTime.GetDetail(String.Empty)
        On _at.CODFILIADO Equals _t.CODFILIADO
        Join _f In _clsFundamento.GetDetail(String.Empty)
        On _a.CODFUNDAMENTO Equals _f.PKCODFUNDAMENTO
        Where _a.NOMCTRPROCESSO = "frmSeteMetros" And
              _t.PKCODTIME = __Parametros.CodEquipeB
        Order By _a.NUMSEQUENCIA
        Select _f

            ' Team A's points are summed into nPontosB, which is shown in lblPlacarA. iQntBatidasA
            ' is added to the field's current value. bDecisivoA ends up reflecting only the last
            ' action (True when its QTDPONTO is 1) and is left unchanged if team A has no actions.
            For Each item In qA
                nPontosB += item.QTDPONTO
                iQntBatidasA += 1
                bDecisivoA = IIf(item.QTDPONTO = 1, True, False)
            Next

            ' Team B's points go into pontosA, which is shown in lblPlacarB. iQntBatidasB and
            ' bDecisivoB follow the same rules as team A's fields.
            For Each item In qTimeA
                pontosA += item.QTDPONTO
                iQntBatidasB += 1
                bDecisivoB = IIf(item.QTDPONTO = 1, True, False)
            Next

            dgvListaA.Enabled = True
            dgvListaB.Enabled = True

            lblPlacarB.Text = pontosA.ToString
            lblPlacarA.Text = nPontosB.ToString

            ' The team with fewer shots goes next. With A at 3 and B at 2, bVezMandante becomes
            ' False; if B is ahead or the counts are equal, it becomes True.
            If iQntBatidasA > iQntBatidasB Then
                bVezMandante = False
            ElseIf iQntBatidasB > iQntBatidasA Then
                bVezMandante = True
            Else
                'ESTABELECER DE ALTERNADA
                bVezMandante = True
            End If


            ' The modal message blocks until it is closed, so the next shooter and the grid are
            ' prepared only after the user acknowledges the resume.
            MessageBox.Show("Existem registros de uma disputa já iniciada, por isso ela será retomada.", "Disputa Já Iniciada", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' This call must come after bVezMandante has been decided above, because that value is
            ' passed to it to choose the next shooter.
            DefineProximoBatedor(bVezMandante)
            MontaGridLanceJogo()

            ' Hiding the player-selection panel and showing the dispute panel lets play continue
            ' directly from the restored state.
            pnlJogadores.Visible = False
            pnlDisputa.Visible = True

            Return True
        Catch ex As Exception
            ' The exception is discarded, so the caller only sees False and gets no detail about
            ' what failed.
            Return False
        End Try
    End Function
#End Region

End Class
