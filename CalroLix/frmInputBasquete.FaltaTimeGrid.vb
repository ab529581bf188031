' Records a team foul as a game action and rebuilds the grid of actions and substitutions for a
' stage. salvaFaltaTime resolves the fundamento from the foul type, picks the next sequence number
' for the team, fills and submits a csAcaojogo record, then refreshes the action grid, the
' per-team foul counts and the accumulated fouls. CarregarAcoes merges actions and substitutions
' of one stage into the table built by ObterDtbAcao and binds it to dvgAcoes. The save path reads
' and clears form state such as CodTimeSelecionado, iNumEtapa and sTempoFaltas.
Imports GALRANIA.Dados
Imports GALRANIA.Tools.Properties

Partial Public Class frmInputBasquete
    Inherits System.Windows.Forms.Form

#Region "Salvar Falta"

    Public Sub salvaFaltaTime(ByVal tipo As String, Optional ByVal iSequencia As Integer = 0, _
                              Optional ByVal iTempo As Integer = 0, Optional ByVal sData As String = "", _
                              Optional ByVal sDataInclusao As String = "", Optional ByVal iCodTime As Integer = 0)
        Try
            Dim iSeq As Integer
            Dim iTimeJogo As Integer
            Dim sTime As String

            ' A nonzero team code replaces the selected team, and every later query and the saved
            ' record use it.
            If iCodTime <> 0 Then CodTimeSelecionado = iCodTime


            Dim cEscPr As New csEscalacaoprofissional
            Dim cEscJog As New csEscalacaojogo
            Dim cFundamento As New csFundamento
            Dim cAcao As New csAcaojogo
            Dim cAtle As New csAtleta
            Dim cTime As New csTime

            Dim cJogo As New csJogo
            cJogo.GetDetail(__Parametros.CodJogo)

            ' The fundamento is found by matching its name to tipo without regard to case; if
            ' nothing matches, iCodFund stays 0 and that code is saved.
            Dim aCodFund = From FU As csFundamentoFields In cFundamento.GetDetail(String.Empty) _
                        Where FU.NOMFUNDAMENTO.ToUpper = tipo.ToUpper _
                        Select FU.PKCODFUNDAMENTO
            Dim iCodFund As Integer
            If aCodFund.Count > 0 Then iCodFund = aCodFund(0)

            ' With no sequence given, the next one is the team's highest sequence in this game
            ' plus 10, e.g. 30 becomes 40; if the team has no actions yet, iSeq stays 0.
            If iSequencia = 0 Then
                Dim aSeq = From AJ As csAcaojogoFields In cAcao.GetDetail(String.Empty) _
                        Where AJ.CODJOGO = cJogo.PKCODJOGO _
                        And AJ.CODTIME = CodTimeSelecionado _
                        Select AJ.NUMSEQUENCIA
                If aSeq.Count > 0 Then
                    Dim aSeqMax = From AJ As csAcaojogoFields In cAcao.GetDetail(String.Empty) _
                        Where AJ.CODJOGO = cJogo.PKCODJOGO _
                        And AJ.CODTIME = CodTimeSelecionado _
                        Select AJ.NUMSEQUENCIA
                    Dim iSeqMax As Integer = aSeqMax.Max()
                    iSeq = IIf(IsDBNull(iSeqMax), 0, iSeqMax) + 10
                End If
            Else
                ' The foul type letter is only set when a caller supplies the sequence.
                sTipoFalta = tipo.Substring(0, 1).ToUpper
                iSeq = iSequencia
            End If
            iSequencia = Nothing

            ' A zero iTempo means none was given, so the current timeLeft is used as the game
            ' time.
            iTimeJogo = If(iTempo <> Nothing, iTempo, timeLeft)
            iTempo = Nothing
            sTime = If(sData <> String.Empty, sData, tempoFaltas)

            sData = String.Empty
            With cAcao
                .LimpaVar()
                .CODJOGO = cJogo.PKCODJOGO
                .CODTIME = CodTimeSelecionado
                .CODFUNDAMENTO = iCodFund
                .NUMETAPA = iNumEtapa
                .NUMSEQUENCIA = iSeq
                .NOMCTRACESSO = __Parametros.NomAcesso
                .NOMCTRPROCESSO = "Input"
                .QTDTEMPOJOGO = iTimeJogo
                If sTime <> String.Empty Then
                    .DATTEMPOCORRIDO = sTime
                End If
                ' The inclusion date comes from the argument first, then from sTempoFaltas, and
                ' only otherwise from the current clock.
                If sDataInclusao <> String.Empty Then
                    .DATCTRINCLUSAO = CDate(sDataInclusao)
                Else
                    If sTempoFaltas <> String.Empty Then
                        .DATCTRINCLUSAO = CDate(sTempoFaltas)
                    Else
                        .DATCTRINCLUSAO = Date.Now()
                    End If
                End If
                sDataInclusao = String.Empty
                ' sTempoFaltas is cleared so a stored time serves only one save.
                sTempoFaltas = String.Empty
                .Submit()
            End With

            Try
                ' The highest action key for this game and team is taken as the record just
                ' submitted; any error while building the XML is ignored so the screens below are
                ' still refreshed.
                Dim ID As Integer = (From AJ As csAcaojogoFields In cAcao.GetDetail(String.Empty) _
                             Where AJ.CODJOGO = cJogo.PKCODJOGO _
                             And AJ.CODTIME = CodTimeSelecionado _
                             Select AJ.PKCODACAOJOGO).Max()

                GerarXML(ID, "Lance")
            Catch ex As Exception

            End Try

            ' Reloads the grid and both teams' foul counters so they show the new foul.
            CarregarAcoes(iNumEtapa)
            carregaFaltaEquipe(__Parametros.CodEquipeA)
            carregaFaltaEquipe(__Parametros.CodEquipeB)
            carregaFaltaAcumulada(iNumEtapa, CodTimeA)
            carregaFaltaAcumulada(iNumEtapa, CodTimeB)
            limpaJogadores(Nothing)

            txtClick.Focus()
        Catch ex As Exception
            ' Wraps the error with the method name and the Erl line before passing it to
            ' TrataErro.
            Throw New Exception(TrataErro(New Exception(ex.Message & " - salvaFaltaTime - linha: " & Erl())))
        End Try
    End Sub

#End Region

#Region "Grid de Acoes"

    ''' <summary>
    ''' Turns the minute and second parts of the date into seconds, e.g. 08:35 gives 8*60+35 = 515;
    ''' the hour part is not counted.
    ''' </summary>
    Private Function RetornaQtdTempoJogo(ByVal dDataTempoJogo As DateTime) As Integer
        Dim iTempoJogo = CInt(Minute(dDataTempoJogo) * 60 + Second(dDataTempoJogo))

        Return iTempoJogo
    End Function

    ''' <summary>
    ''' Lists every action and substitution of the stage for the current game, then reselects a row
    ''' by index.
    ''' </summary>
    Sub CarregarAcoes(ByVal etapa As Integer, Optional ByVal indexLinhaSelecionada As Integer = 0)
        Try

            'Variável utilizada nas lambdas dos selects
            Dim iCodEtapa = etapa

            Dim cAcaoJogo As New csAcaojogo
            Dim csFund As New csFundamento
            Dim cSubstituicao As New csSubstituicao
            Dim cPtf As New csProfissionalfiliado


            'Geração do grid
            Dim dtb As DataTable = ObterDtbAcao()

            ' Inner join, so actions whose fundamento code has no matching fundamento are left
            ' out.
            Dim query =
                From AJ In cAcaoJogo.GetDetail(String.Empty)
                 Join FU In csFund.GetDetail(String.Empty)
                    On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                 Where AJ.CODJOGO = __Parametros.CodJogo _
                 And AJ.NUMETAPA = iCodEtapa
                 Order By AJ.QTDTEMPOJOGO Descending
                 Select _
                     AJ.QTDTEMPOJOGO, _
                     AJ.PKCODACAOJOGO, _
                     AJ.CODATLETA, _
                     FU.NOMFUNDAMENTO, _
                     AJ.CODPROFISSIONALFILIADO, _
                     AJ.CODTIME, _
                     AJ.DATCTRINCLUSAO

            For Each Tempo As Object In query
                Dim row As DataRow = dtb.NewRow()
                row = ObterDataRowAcao(row, Tempo)
                dtb.Rows.Add(row)
            Next

            Dim queryS =
                From S In cSubstituicao.GetDetail(String.Empty)
                Where S.CODJOGO = __Parametros.CodJogo _
                And S.NUMETAPA = iCodEtapa
                Order By S.DATTEMPOJOGO Descending
                Select _
                    S.DATTEMPOJOGO, _
                    S.PKCODSUBSTITUICAO, _
                    S.CODATLETAENTRADA, _
                    S.CODATLETASAIDA, _
                    S.DATCTRINCLUSAO

            ' Substitutions go into the same table as actions, so the grid shows both in one list.
            For Each Tempo As Object In queryS
                Dim row As DataRow = dtb.NewRow()
                row = ObterDataRowSubstituicao(row, Tempo)
                dtb.Rows.Add(row)
            Next

            'Ordenação do dtg
            dtb.DefaultView.Sort = "QTD_TEMPO_JOGO, DAT_INCLUSAO DESC"

            dvgAcoes.DataSource = dtb
            ' Selection is cleared first so that only the chosen row ends up selected.
            dvgAcoes.ClearSelection()

            If dtb.Rows.Count > 0 Then
                ' An index past the end selects the last row, e.g. index 5 with 3 rows selects row
                ' 2.
                If indexLinhaSelecionada <= (dvgAcoes.RowCount - 1) Then
                    dvgAcoes.Rows(indexLinhaSelecionada).Selected = True
                Else
                    dvgAcoes.Rows(dvgAcoes.RowCount - 1).Selected = True
                End If
            End If
            txtClick.Focus()

        Catch ex As Exception
            Throw New Exception(TrataErro(New Exception(ex.Message & " CarregarAcoes - linha: " & Erl())))
        End Try
    End Sub

    ''' <summary>
    ''' Defines the columns shared by action and substitution rows; TEMPO is text, while
    ''' QTD_TEMPO_JOGO and DAT_INCLUSAO are the sort keys.
    ''' </summary>
    Private Function ObterDtbAcao() As DataTable

        Dim dtb As New DataTable

        With dtb.Columns
            .Add("TEMPO", Type.GetType("System.String"))
            .Add("COD_ACAO_JOGO", Type.GetType("System.Int32"))
            .Add("COD_ATLETA", Type.GetType("System.Int32"))
            .Add("NOM_TIME", Type.GetType("System.String"))
            .Add("NUM_CAMISA", Type.GetType("System.String"))
            .Add("NOM_FUNDAMENTO", Type.GetType("System.String"))
            .Add("NOM_ATLETA", Type.GetType("System.String"))
            .Add("QTD_TEMPO_JOGO", Type.GetType("System.Int32"))
            .Add("DAT_INCLUSAO", Type.GetType("System.DateTime"))
        End With

        Return dtb

    End Function

#End Region

End Class
