Imports GALRANIA.Dados
Imports GALRANIA.Tools
Imports CB.Business
Partial Public Class frmInputFutebol
    Inherits System.Windows.Forms.Form

#Region "Carregar"

    Public Sub carregarJogo()
        Try
            Dim oJogo As New csJogo
            Call oJogo.GetDetail(__Parametros.CodJogo)
            Call carregaAtleta(oJogo.CODEQUIPEA)
            Call carregaProfissional(oJogo.CODEQUIPEA)
            Call carregaAtleta(oJogo.CODEQUIPEB)
            Call carregaProfissional(oJogo.CODEQUIPEB)

            Dim oTime As New csTime
            Call oTime.GetDetail(oJogo.CODEQUIPEA)
            btnEquipeCasa.Text = oTime.NOMTIME
            ' oTime is reused for the away team after LimpaVar.
            oTime.LimpaVar()

            Call oTime.GetDetail(oJogo.CODEQUIPEB)
            btnEquipeVisitante.Text = oTime.NOMTIME

            'carrega pontos
            Call carregaPontos(__Parametros.CodEquipeA)
            Call carregaPontos(__Parametros.CodEquipeB)
            'fim pontos

            Call carregaAcao()

            Call carregaSubs()

            Call limparGrids()

            txtClick.Focus()

        Catch ex As Exception
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - carregarJogo - linha: " & Erl)))
        End Try
    End Sub


    ''' <summary>
    ''' Carrega as substituições ja feitas no jogo, e descobre se já estorou a quantidade . 
    ''' O campeonato possui regras tbm que devem ser cumpridas para ter a quantidade de subs correta
    ''' </summary>
    Private Sub carregaSubs()
        Try

            Dim oJogo As csJogo
            Dim oSubs As New csSubstituicao
            Dim oCompeticao As New csCompeticao
            Dim oJuca As New csAtleta
            Dim oTime As New csTime

            oJogo = New csJogo
            oJogo.GetDetail(__Parametros.CodJogo)
            oCompeticao.GetDetail(oJogo.CODCOMPETICAO)

            ' Counts substitutions whose entering athlete's CODFILIADO matches the home team's,
            ' in this game only; the start-of-match rows (CODATLETASAIDA = 0) are not counted.
            Dim lstSubsCasa = (From SU In oSubs.GetDetail(String.Empty) Join ATL In oJuca.GetDetail(String.Empty) On SU.CODATLETAENTRADA Equals ATL.PKCODATLETA _
                              Join TI In oTime.GetDetail(String.Empty) On ATL.CODFILIADO Equals TI.CODFILIADO _
                              Where TI.PKCODTIME = __Parametros.CodEquipeA And SU.CODJOGO = oJogo.PKCODJOGO And SU.CODATLETASAIDA <> 0).Count

            Dim lstSubsFora = (From SU In oSubs.GetDetail(String.Empty) Join ATL In oJuca.GetDetail(String.Empty) On SU.CODATLETAENTRADA Equals ATL.PKCODATLETA _
                              Join TI In oTime.GetDetail(String.Empty) On ATL.CODFILIADO Equals TI.CODFILIADO _
                              Where TI.PKCODTIME = __Parametros.CodEquipeB And SU.CODJOGO = oJogo.PKCODJOGO And SU.CODATLETASAIDA <> 0).Count


            lblSubsCasa.Text = "Substituições: " & lstSubsCasa
            lblSubsVisitante.Text = "Substituições: " & lstSubsFora

            'VERIFICA SE A SUBS DA EQUIPE A ja atingiu o limite
            If lstSubsCasa >= oCompeticao.QTDSUBSTITUICAO Then
                Me.lblSubsCasa.ForeColor = Color.DarkRed

            Else
                Me.lblSubsCasa.ForeColor = Color.White
            End If

            'VERIFICA SE A SUBS DA EQUIPE B ja atingiu o limite
            If lstSubsFora >= oCompeticao.QTDSUBSTITUICAO Then
                Me.lblSubsVisitante.ForeColor = Color.DarkRed

            Else
                Me.lblSubsVisitante.ForeColor = Color.White
            End If


        Catch ex As Exception
            ' Only the inner message is kept when there is one; the original exception type is not
            ' passed on.
            Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message))
        End Try
        txtClick.Focus()
    End Sub

    ''' <summary>
    ''' Score for iCodTime: its goals (68, 70, 71) in this game outside the shoot-out, plus the
    ''' QTDPONTO of fundamento 67 actions recorded for the opposing team.
    ''' </summary>
    Private Sub carregaPontos(ByVal iCodTime As Integer)
        Try

            Dim oJogo As csJogo
            Dim oEJ As New csEscalacaojogo
            Dim oFU As New csFundamento
            Dim oAJ As New csAcaojogo
            Dim oAtleta As New csAtleta
            Dim oTime As New csTime


            oJogo = New csJogo
            oJogo.GetDetail(__Parametros.CodJogo)


            ' Each goal counts once per lineup row with the same CODATLETA.
            Dim lstCasa = From AJ In oAJ.GetDetail(String.Empty) Join EJ In oEJ.GetDetail(String.Empty) On AJ.CODATLETA Equals EJ.CODATLETA
                              Where AJ.CODTIME = iCodTime And AJ.CODJOGO = oJogo.PKCODJOGO And (AJ.CODFUNDAMENTO = 68 Or AJ.CODFUNDAMENTO = 70 Or AJ.CODFUNDAMENTO = 71) And AJ.NOMCTRPROCESSO <> "frmSeteMetros"
            Dim SumAcao = (From b In lstCasa Select b.AJ).Count
            Dim SomaAjustefora As Object

            ' A code matching neither team leaves both score buttons unchanged.
            If iCodTime = __Parametros.CodEquipeA Then

                Dim lstAjuste = From AJ In oAJ.GetDetail(String.Empty) Join FU In oFU.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                                Where AJ.CODFUNDAMENTO = 67 And AJ.CODTIME = __Parametros.CodEquipeB
                ' Example: 3 goals plus two opponent rows of QTDPONTO 1 shows 5.
                SomaAjustefora = (From b In lstAjuste Select b.FU.QTDPONTO).Sum()
                btnPontosEquipeA.Text = SumAcao
                ' When the sum is Nothing, the score is the action count alone.
                If IsNothing(SomaAjustefora) = False Then
                    btnPontosEquipeA.Text = SumAcao + CInt(SomaAjustefora)
                End If

            ElseIf iCodTime = __Parametros.CodEquipeB Then

                Dim lstAjuste = From AJ In oAJ.GetDetail(String.Empty) Join FU In oFU.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                                Where AJ.CODFUNDAMENTO = 67 And AJ.CODTIME = __Parametros.CodEquipeA
                SomaAjustefora = (From b In lstAjuste Select b.FU.QTDPONTO).Sum()
                btnPontosEquipeB.Text = SumAcao
                If IsNothing(SomaAjustefora) = False Then
                    btnPontosEquipeB.Text = SumAcao + CInt(SomaAjustefora)
                End If

            End If

        Catch ex As Exception
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - carregaPontos - linha: " & Erl)))
        End Try

        txtClick.Focus()


    End Sub

#End Region

End Class
