' Records a basket for the selected athlete in the current game. It adds the points to the
' athlete's lineup row and inserts a play record with sequence, clock, timestamp and the
' fundamental matching the point value. It then adds the points to whichever team score column
' matches the athlete's team and redraws the current stage. Optional arguments let a caller supply
' its own athlete, sequence, clock and dates, and zero or empty values fall back to the form's own
' state.
Imports Tools
Imports GALRANIA

Partial Public Class frmInputBasquete
    Inherits Form

    'dados gerais

    Public Sub RegistrarCesta(ByVal iQuantidade As Integer, Optional ByVal iCod As Integer = 0, Optional ByVal iSequencia As Integer = 0, Optional ByVal iTempo As Integer = 0, Optional ByVal sData As String = "", Optional ByVal sDataInclusao As String = "")
        Try
            ' A nonzero iCod replaces the form's selected athlete, so that selection stays in
            ' place after this call returns.
            If iCod <> 0 Then
                CodAtletaSelecionado = iCod
            End If

            If CodAtletaSelecionado <> 0 Then

                Dim jgCapa As New GALRANIA.Dados.csJogo

                Dim oAcaoJogo As New GALRANIA.Dados.csAcaojogo
                Dim oAcaoJogoFund As New GALRANIA.Dados.csFundamento
                'lembrar de add na tabela escalacao, uma coluna para registrar a pontuação trabalhada
                'que veio direta do banco, pode ser situação também

                Dim oEscalacao As New GALRANIA.Dados.csEscalacaojogo

                jgCapa.GetDetail(__Parametros.CodJogo)

                ' The filter uses only the athlete code, and the first row returned is used; if no
                ' row comes back, the index below throws and the outer Catch rewraps the error.
                Dim oEscalacaoFields As List(Of GALRANIA.Dados.csEscalacaojogoFields) = oEscalacao.GetDetail("cod_atleta = " & CodAtletaSelecionado)
                Dim iCodEscalacaoAtleta As Integer

                iCodEscalacaoAtleta = oEscalacaoFields(0).PKCODESCALACAOJOGO
                With oEscalacao

                    .LimpaVar()
                    ' Reloading by primary key before the increment makes Submit save the full row
                    ' with QTDPONTUACAO raised by iQuantidade.
                    .GetDetail(iCodEscalacaoAtleta)
                    .QTDPONTUACAO += iQuantidade
                    .Submit()

                End With
                Dim iNumSequencia = 0
                ' Without a caller-given sequence, the next one is the game's highest NUMSEQUENCIA
                ' plus 10, so a maximum of 40 gives 50; a game with no plays yet keeps 0.
                If iSequencia = 0 Then
                    If oAcaoJogo.GetDetail().Where(Function(AJ) AJ.CODJOGO = jgCapa.PKCODJOGO).Count > 0 Then

                        Dim NumSeq = oAcaoJogo.GetDetail().Where(Function(AJ) AJ.CODJOGO = jgCapa.PKCODJOGO).Select(Function(AJ) AJ.NUMSEQUENCIA).Max()
                        iNumSequencia = IIf(IsDBNull(NumSeq), 0, NumSeq) + 10

                    End If
                Else
                    iNumSequencia = iSequencia

                End If
                iSequencia = 0
                Dim iTempoJogo As Integer

                If iTempo <> 0 Then
                    iTempoJogo = iTempo
                Else
                    ' With no caller-given clock, the form's timeLeft is stored as the game time.
                    iTempoJogo = timeLeft
                End If
                iTempo = 0
                Dim dataCointeiro As String
                If sData <> String.Empty Then
                    dataCointeiro = sData
                Else
                    ' Builds today's date plus the running clock as "yyyy-MM-dd HH:mm:ss", padding
                    ' single digits; 1 h, 5 min and 30 s give "01:05:30".
                    dataCointeiro = Format(Date.Today, "yyyy-MM-dd") & " " & IIf(horasCorridas.ToString.Length = 1, "0" & horasCorridas.ToString, horasCorridas) & ":" & IIf(minutosCorridos.ToString.Length = 1, "0" & minutosCorridos.ToString, minutosCorridos) & ":" & IIf(segundosCorridos.ToString.Length = 1, "0" & segundosCorridos.ToString, segundosCorridos)
                End If
                sData = String.Empty
                ' The fundamental is the one whose QTDPONTO equals the points scored. For example,
                ' a 3-point basket takes the fundamental with QTDPONTO 3.
                Dim ifundamento As IEnumerable(Of Integer) = oAcaoJogoFund.GetDetail("").Where(Function(FU) FU.QTDPONTO = iQuantidade).[Select](Function(FU) FU.PKCODFUNDAMENTO)

                With oAcaoJogo
                    .LimpaVar()
                    .CODJOGO = jgCapa.PKCODJOGO
                    .CODATLETA = CodAtletaSelecionado
                    .NUMETAPA = iNumEtapa
                    .NUMSEQUENCIA = iNumSequencia

                    .NOMCTRACESSO = __Parametros.NomAcesso
                    .NOMCTRPROCESSO = "Input"
                    .QTDTEMPOJOGO = iTempoJogo
                    If dataCointeiro <> String.Empty Then
                        .DATTEMPOCORRIDO = dataCointeiro
                    End If
                    ' Takes the first fundamental with this point value; if none matches, indexing
                    ' throws and the outer handler reports it.
                    .CODFUNDAMENTO = ifundamento(0)
                    ' Inclusion date priority is the argument, then the form's sTempoFaltas, then
                    ' the current time; sTempoFaltas is cleared below so a later play does not
                    ' reuse it.
                    If sDataInclusao <> String.Empty Then
                        .DATCTRINCLUSAO = sDataInclusao
                    ElseIf sTempoFaltas <> String.Empty Then
                        .DATCTRINCLUSAO = sTempoFaltas
                    Else
                        .DATCTRINCLUSAO = Date.Now
                    End If
                    sDataInclusao = String.Empty
                    sTempoFaltas = String.Empty

                    .Submit()
                End With
                Try
                    Dim iCodAcaoJogo As Integer
                    ' The play just submitted is taken to be the one with the game's highest key,
                    ' and it is exported as "Lance" XML; any failure here is swallowed so the
                    ' score update still runs.
                    iCodAcaoJogo = oAcaoJogo.GetDetail().Where(Function(AJ) AJ.CODJOGO = jgCapa.PKCODJOGO).[Select](Function(AJ) AJ.PKCODACAOJOGO).Max()
                    FuncoesPublicas.GerarXML(iCodAcaoJogo, "Lance")
                Catch ex As Exception

                End Try

                Dim iCodTimeEquipeA As IEnumerable(Of Integer) = oEscalacao.GetDetail().Where(Function(EJ) EJ.CODATLETA = Me.CodAtletaSelecionado).[Select](Function(EJ) EJ.CODTIME)
                Dim oJogoFields As List(Of GALRANIA.Dados.csJogoFields)


                ' The team comes from the athlete's lineup rows. The game is searched once with
                ' that team as side A and once as side B, and only the matching side's score
                ' column gets the points.
                If iCodTimeEquipeA.Count > 0 Then
                    oJogoFields = jgCapa.GetDetail("cod_equipe_a = " & iCodTimeEquipeA(0) & " and cod_jogo = " & __Parametros.CodJogo)
                    If oJogoFields.Count > 0 Then
                        With jgCapa
                            .LimpaVar()
                            .GetDetail(oJogoFields(0).PKCODJOGO)
                            .QTDPLACAREQUIPEA += iQuantidade
                            .Submit()
                        End With

                    End If
                    oJogoFields = jgCapa.GetDetail("cod_equipe_b = " & iCodTimeEquipeA(0) & " and cod_jogo = " & __Parametros.CodJogo)

                    If oJogoFields.Count > 0 Then

                        With jgCapa
                            .LimpaVar()
                            .GetDetail(oJogoFields(0).PKCODJOGO)
                            .QTDPLACAREQUIPEB += iQuantidade
                            .Submit()
                        End With

                    End If
                Else
                    Throw New Exception("Por favor, contate o suporte. Problema ao gravar cesta do time.")
                End If
                ' Redraws the current stage so the new play and scores appear.
                MontarFormularioEtapa(iNumEtapa)
            Else
                MsgBox("É preciso selecionar um atleta!")
            End If
        Catch ex As Exception
            ' Any error is rethrown after passing through TrataErro, with the method name and Erl
            ' added to its message.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - RegistrarCesta - linha: " & Erl)))
        End Try

        ' Runs after a success or the missing-athlete message, returning focus to txtClick, but is
        ' skipped when an exception propagates.
        txtClick.Focus()

    End Sub

End Class
