' Validates and records player substitutions for the match in __Parametros.CodJogo, undoes them,
' and clears the lineup grid selections. Substituicao checks that the selected starter
' (iCodAtletaSelecionado) and reserve (iCodReservaSelecionado) have lineup rows for the same team,
' enforces the competition's QTDSUBSTITUICAO limit, and blocks an athlete who already went off;
' only then does it open frmDefineTempo. The predicates itt and itu read these form fields, so
' Substituicao must set iCodTimeSelecionado before filtering. DesfazSubstituicao restores both
' athletes' starter flags, deletes the substitution and reloads the grids. limparGrids resets all
' selection codes to 0.
Imports System.ServiceModel
Imports GALRANIA.Tools
Imports GALRANIA.Dados
Imports System.Collections.Generic
Imports System.Linq
Partial Public Class frmInputFutebol
    Inherits System.Windows.Forms.Form

    Private Sub Substituicao()
        Try
            Dim itensRAtl As New csEscalacaojogo
            Dim itensSubs As New csSubstituicao
            Dim itensCompeticao As New csCompeticao
            Dim itens_TAtl As New GALRANIA.Dados.csAtleta
            Dim itens_AtlTit As New csAtleta
            Dim itens_Fil As New csFiliado
            Dim itens_Time As New csTime
            Dim itens_Jogo As New csJogo
            Dim itens_rAtl As List(Of csEscalacaojogoFields)
            Dim itens_rAtlres As List(Of csEscalacaojogoFields)

            itens_Jogo.GetDetail(__Parametros.CodJogo)
            itensCompeticao.GetDetail(itens_Jogo.CODCOMPETICAO)

            itens_rAtlres = itensRAtl.GetDetail("cod_atleta = " & iCodReservaSelecionado)
            ' Set before the filters below because itt compares against it; 0 when the reserve has
            ' no lineup row.
            iCodTimeSelecionado = If(itens_rAtlres.Count > 0, itens_rAtlres(0).CODTIME, 0)
            itens_rAtl = itensRAtl.GetDetail("cod_atleta = " & iCodAtletaSelecionado)

            ' Leaves when either athlete lacks a lineup row or the two rows belong to different
            ' teams, so the (0) indexing further down always has a row on both lists.
            If itens_rAtlres.Count = 0 Or itens_rAtl.Count = 0 Then
                limparGrids()
                Exit Sub
            ElseIf Not itens_rAtlres(0).CODTIME = itens_rAtl(0).CODTIME Then
                limparGrids()
                Exit Sub
            End If

            itens_TAtl.GetDetail(itens_rAtlres(0).CODATLETA)
            itens_AtlTit.GetDetail(itens_rAtl(0).CODATLETA)

            ' Joins every substitution to its entering and leaving athletes, then to the affiliate
            ' and team of the entering athlete, so that itt can read the team through late binding
            ' on the SU and TI members.
            Dim itens_Campeonato_Atl_Titu4 = (From SU In itensSubs.GetDetail(String.Empty)
                                              Join ATLentr In itens_TAtl.GetDetail(String.Empty) On SU.CODATLETAENTRADA Equals ATLentr.PKCODATLETA
                                              Join ATLsai In itens_AtlTit.GetDetail(String.Empty) On SU.CODATLETASAIDA Equals ATLsai.PKCODATLETA
                                              Join FI In itens_Fil.GetDetail(String.Empty) On ATLentr.CODFILIADO Equals FI.PKCODFILIADO
                                              Join TI In itens_Time.GetDetail(String.Empty) On FI.PKCODFILIADO Equals TI.CODFILIADO)

            ' With QTDSUBSTITUICAO = 3 and three matching rows for this team in this game, 3 >= 3
            ' blocks a fourth substitution.
            If itens_Campeonato_Atl_Titu4.Where(AddressOf itt).Count >= itensCompeticao.QTDSUBSTITUICAO Then
                MessageBox.Show("Este time já fez todas as substituições possíveis.", "Limite de Substituições", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                limparGrids()
            ElseIf itensSubs.GetDetail(String.Empty).Where(AddressOf itu).Select(Function(SU) SU.PKCODSUBSTITUICAO).Count > 0 Then
                MessageBox.Show("Este jogador já foi substituido.", "Limite de Substituições", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                limparGrids()
            Else
                If MessageBox.Show("Deseja substituir: " & itens_AtlTit.NOMATLETA & vbNewLine & " por: " & itens_TAtl.NOMATLETA, "Substituição", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' Arguments are the team, then the entering reserve, then the leaving starter.
                    Dim Frm As New frmDefineTempo(Me, Nothing, itens_rAtlres(0).CODTIME, itens_rAtlres(0).CODATLETA, itens_rAtl(0).CODATLETA)
                    Frm.ShowDialog()
                Else
                    limparGrids()
                End If
            End If
        Catch ex As Exception
            ' Rethrows with the inner exception's message when there is one, otherwise with the
            ' outer message.
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try
    End Sub

    ''' <summary>
    ''' A substitution of this game (not a start-of-match row) whose entering athlete plays for the
    ''' reserve's team (iCodTimeSelecionado, set by Substituicao).
    ''' </summary>
    Private Function itt(ByVal b As Object) As Boolean
        Return b.SU.CODJOGO = __Parametros.CodJogo And b.SU.CODATLETASAIDA <> 0 And b.TI.PKCODTIME = iCodTimeSelecionado
    End Function

    ''' <summary>
    ''' A substitution of this game in which the selected starter or the selected reserve went off.
    ''' </summary>
    Private Function itu(ByVal SU As csSubstituicaoFields) As Boolean
        Return SU.CODJOGO = __Parametros.CodJogo And SU.CODATLETASAIDA <> 0 And (SU.CODATLETASAIDA = iCodAtletaSelecionado Or SU.CODATLETASAIDA = iCodReservaSelecionado)
    End Function

    Private Sub DesfazSubstituicao(ByVal iCodSubstituicao As Integer)
        Dim iCodTime As Integer

        Try
            Dim itensSubs As New csSubstituicao
            Dim itensRAtl As New csEscalacaojogo
            Dim itens_Jogo As New csJogo

            itens_Jogo.GetDetail(__Parametros.CodJogo)

            itensSubs.GetDetail(iCodSubstituicao)
            Dim itens_rAtlEntrada As List(Of csEscalacaojogoFields) = itensRAtl.GetDetail("cod_atleta = " & itensSubs.CODATLETAENTRADA)
            Dim itens_rAtlSaida As List(Of csEscalacaojogoFields) = itensRAtl.GetDetail("cod_atleta = " & itensSubs.CODATLETASAIDA)

            ' The athlete who came on goes back to the reserves.
            If itens_rAtlEntrada.Count > 0 Then
                iCodTime = itens_rAtlEntrada(0).CODTIME
                With itensRAtl
                    .GetDetail(itens_rAtlEntrada(0).PKCODESCALACAOJOGO)
                    .INDTITULAR = False
                    .Submit()
                End With
            End If

            ' The athlete who went off becomes a starter again. When both rows exist, iCodTime
            ' ends up as this athlete's team, and it stays 0 if neither row exists.
            If itens_rAtlSaida.Count > 0 Then
                iCodTime = itens_rAtlSaida(0).CODTIME
                With itensRAtl
                    .GetDetail(itens_rAtlSaida(0).PKCODESCALACAOJOGO)
                    .INDTITULAR = True
                    .Submit()
                End With
            End If

            ' The delete is followed by Submit, the same call that saves the lineup edits above.
            itensSubs.DeleteRecord()
            itensSubs.Submit()

            ' Reloads the athletes of the affected team, then the actions and substitutions, so
            ' the grids show the restored lineup.
            carregaAtleta(iCodTime)

            carregaAcao()

            carregaSubs()
        Catch ex As Exception
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try
    End Sub

    Sub limparGrids()
        Try
            ' 0 means no selection, and itt and itu compare against these values.
            iCodAtletaSelecionado = 0
            iCodTimeSelecionado = 0
            iCodTecnicoSelecionado = 0
            iCodReservaSelecionado = 0

            ' The Count guards avoid indexing Rows(0) on an empty grid. Only the first row of each
            ' grid is deselected.
            If dgvReservaCasa.Rows.Count > 0 Then dgvReservaCasa.Rows(0).Selected = False
            If dgvTitularVisitante.Rows.Count > 0 Then dgvTitularVisitante.Rows(0).Selected = False
            If dgvTitularCasa.Rows.Count > 0 Then dgvTitularCasa.Rows(0).Selected = False
            If dgvReservaVisitante.Rows.Count > 0 Then dgvReservaVisitante.Rows(0).Selected = False
            If dgvComissaoCasa.Rows.Count > 0 Then dgvComissaoCasa.Rows(0).Selected = False
            If dgvComissaoVisitante.Rows.Count > 0 Then dgvComissaoVisitante.Rows(0).Selected = False
        Catch ex As Exception
            ' Appends the method name and Erl() to the message before passing it through
            ' Properties.TrataErro.
            Throw New Exception(CStr(Properties.TrataErro(New Exception(ex.Message & " - limparGrids - linha: " & Erl()))))
        End Try
    End Sub

End Class
