' Handles a foul entered on the basketball scoring form: it counts the fouls already recorded and
' decides whether the coach or a player must leave the game. When only a team is selected, the
' foul is charged to that team's coach. If the team's coach-captain flag is set, the captain's
' athlete code replaces the selection and the player path runs instead. The player path counts the
' athlete's fouls, marks the line-up row disqualified on the fifth, and may open substitution.
' Results are left in form fields such as bCoachEx, indSextaFalta and sCodAtletaExcluido.
Imports GALRANIA.Dados

Partial Public Class frmInputBasquete
    Inherits System.Windows.Forms.Form

#Region "Falta substituição"

#Region "Function Addfaltas"

    Public Sub addFalta(Optional ByVal tipo As String = "", Optional ByRef cod As Integer = 0)
        ' A nonzero cod overrides the current selection. With the default 0 the athlete already
        ' selected on the form is used, and 0 there means the foul belongs to the team's coach or
        ' bench.
        If cod <> 0 Then CodAtletaSelecionado = cod
        Dim ES As New csEscalacaoprofissional
        Dim escJogo As New csEscalacaojogo
        Dim fundamento As New csFundamento
        Dim acaoJogo As New csAcaojogo
        Dim at As New csAtleta
        Dim jogo As New csJogo
        jogo.GetDetail(__Parametros.CodJogo)
        ' Coach and bench path: it needs a team but no athlete. Counts come from existing action
        ' records, and the foul being added is not yet among them, hence the +1 in each test
        ' below.
        If CodAtletaSelecionado = 0 And CodTimeSelecionado <> 0 Then
            Dim CodTecnico As Integer
            If CodTimeSelecionado = CodTimeA Then
                CodTecnico = CodTecnicoA
            Else
                CodTecnico = CodTecnicoB
            End If
            'CONTABILIZA FALTA DO TÉCNICO POR SÚMULA SEM DESQUALIFICAÇÃO
            Dim listAJ As List(Of csAcaojogoFields) = acaoJogo.GetDetail()
            Dim listEJ As List(Of csFundamentoFields) = fundamento.GetDetail()

            ' Joins actions to their fundamento so the foul code SGLFUNDAMENTO can be tested.
            Dim listTecnico = (From AJ In listAJ Join FU In listEJ On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO)

            Dim lista As List(Of csEscalacaoprofissionalFields) = ES.GetDetail()
            ' Keeps the coach's actions whose fundamento code starts with C. The join with the
            ' professional line-up only matches actions whose professional appears there.
            Dim listEscalados = From b In listTecnico Join EP In lista On b.AJ.CODPROFISSIONALFILIADO Equals EP.CODPROFISSIONALFILIADO Where b.FU.SGLFUNDAMENTO Like "C*" And EP.CODPROFISSIONALFILIADO = CodTecnico
            Dim TotFaltaTec As Integer = ( _
                From b In listEscalados _
                Select b.b.AJ.PKCODACAOJOGO).Count

            Dim listAJbanco As List(Of csAcaojogoFields) = acaoJogo.GetDetail()
            Dim listEJbanco As List(Of csFundamentoFields) = fundamento.GetDetail()

            Dim listbanco = (From AJ In listAJbanco Join FU In listEJbanco On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO)

            Dim listabanco1 As List(Of csEscalacaoprofissionalFields) = ES.GetDetail()
            ' Same count for codes starting with B, the bench fouls charged to the coach.
            Dim listEscaladosbanco = From b In listbanco Join EP In listabanco1 On b.AJ.CODPROFISSIONALFILIADO Equals EP.CODPROFISSIONALFILIADO Where b.FU.SGLFUNDAMENTO Like "B*" And EP.CODPROFISSIONALFILIADO = CodTecnico
            Dim TotFaltaBanco As Integer = ( _
                From b In listEscaladosbanco _
                Select b.b.AJ.PKCODACAOJOGO).Count
            If (CodTimeSelecionado = CodTimeA And bCapitaoTecnicoA) Or (CodTimeSelecionado = CodTimeB And bCapitaoTecnicoB) Then
                ' bCapitaoTecnicoA -> é mandatório (o indicador de capitão estar setado para com se escalado para um time. 
                ' Caso o técnico o representará apenas se não houver capitão (indicador de capitão setado) 
                Dim lsCapitaoSelecionado As IEnumerable(Of Integer) = (From EJ In escJogo.GetDetail() _
                                                                     Where EJ.INDCAPITAO = True And EJ.CODTIME = CodTimeSelecionado).Select(Function(EJ) EJ.CODATLETA)
                ' If no captain row matches, the selection stays 0 and the player path below is
                ' skipped.
                If lsCapitaoSelecionado.Count > 0 Then
                    CodAtletaSelecionado = lsCapitaoSelecionado(0)
                End If
            Else
                ' A disqualifying foul excludes the coach at once, whatever the counts. bCoachEx
                ' signals the exclusion, and the early Return skips the player path.
                If tipo = "D" Then 'Técnico cometeu falta Desqualificante
                    MsgBox("O técnico cometeu uma falta desqualificante, é preciso exclui-lo do jogo!")
                    bCoachEx = True
                    Me.txtClick.Focus()
                    Return
                End If
                If tipo = "C" Then
                    ' Example: with one C foul already recorded, 1 + 1 = 2 and the coach is
                    ' excluded.
                    If TotFaltaTec + 1 = 2 Then
                        MsgBox("Tecnico cometeu 2 faltas, é preciso exclui-lo do jogo!")
                        bCoachEx = True
                        Me.txtClick.Focus()
                        Return
                    End If
                End If
                If tipo = "B" Then
                    ' Third bench foul: two recorded B fouls plus this one.
                    If TotFaltaBanco + 1 = 3 Then
                        MsgBox("O Banco cometeu 3 faltas, é preciso excluir o tecnico do jogo!")
                        bCoachEx = True
                        Me.txtClick.Focus()
                        Return
                    End If
                End If
                ' Mixed limit, tested whatever tipo is. With 0 coach and 2 bench fouls, 0 + 1 = 1
                ' and 2 = 2 match. With 1 coach and 1 bench foul, 1 = 1 and 1 + 1 = 2 match.
                If (TotFaltaTec + 1 = 1 And TotFaltaBanco = 2) Or (TotFaltaTec = 1 And TotFaltaBanco + 1 = 2) Then
                    MsgBox("O Tecnico cometeu 1 falta e o banco 2 faltas, é preciso excluir o tecnico do jogo!")
                    bCoachEx = True
                    Me.txtClick.Focus()
                    Return
                End If
            End If
        End If
        'sexta falta
        If CodAtletaSelecionado <> 0 Then
            Dim listESJ As List(Of csEscalacaojogoFields) = escJogo.GetDetail()
            Dim listATL As List(Of csAtletaFields) = at.GetDetail()

            ' Restricts the line-up to the selected athlete in the current game, so listEscalados
            ' then holds that athlete's code.
            Dim listJ = From EJ In listESJ Join ATL In listATL On EJ.CODATLETA Equals ATL.PKCODATLETA Where EJ.CODATLETA = CodAtletaSelecionado And EJ.CODJOGO = __Parametros.CodJogo

            Dim listEscalados As IEnumerable(Of Integer) = listJ.Select(Function(b) b.ATL.PKCODATLETA)

            Dim listAJ As List(Of csAcaojogoFields) = acaoJogo.GetDetail()
            Dim listEJ As List(Of csFundamentoFields) = fundamento.GetDetail()

            Dim listAcao1 = (From AJ In listAJ Join FU In listEJ On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO)
            ' Keeps every action of this athlete whose fundamento is flagged INDFALTA.
            Dim listAcao = From Falta In listAcao1 Where Falta.AJ.CODATLETA = CodAtletaSelecionado And Falta.FU.INDFALTA

            Dim TotFaltasCod As Integer = ( _
                From b In listAcao _
                Select b.AJ.PKCODACAOJOGO).Count

            ' Equality fires only on the fifth foul: four recorded fouls plus this one. With five
            ' or more already recorded it does not fire again.
            If TotFaltasCod + 1 = 5 Then 'Jogador chegou no limite de faltas?
                sCodAtletaExcluido = listEscalados(0)
                Dim es1s As List(Of csEscalacaojogoFields)
                ' Finds the athlete's line-up row for this game by filter string, then reloads it
                ' by key so the disqualified flag can be set and saved. LimpaVar runs after
                ' Submit.
                es1s = escJogo.GetDetail("cod_atleta = " & CodAtletaSelecionado & " and cod_jogo = " & __Parametros.CodJogo)
                If es1s.Count > 0 Then
                    With escJogo
                        .GetDetail(es1s.Item(0).PKCODESCALACAOJOGO)
                        .INDDESQUALIFICADO = True
                        .Submit()
                        .LimpaVar()
                    End With
                End If
                If indFaltaBanco Then
                    MessageBox.Show("Este Jogador cometeu 5 Faltas!", "Exclusão", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Este Jogador cometeu 5 Faltas, é preciso substitui-lo!", "Exclusão", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                ' Two confirmations are required before indSextaFalta is set.
                If MessageBox.Show("Cometeu a sexta falta?", "Falta", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If MessageBox.Show("O jogador realmente cometeu a sexta falta?", "Falta", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        indSextaFalta = True
                    End If
                End If

                ' Substitution is opened only when the foul was not flagged as a bench foul.
                ' sCodAtletaExcluido holds the excluded athlete during that call and is cleared
                ' afterwards.
                If Not indFaltaBanco Then
                    btnSubstituicao_Click(Nothing, Nothing)
                End If

                sCodAtletaExcluido = 0
            End If
        End If
        ' Every exit path, including the early returns, gives focus back to txtClick.
        Me.txtClick.Focus()
    End Sub

#End Region

#End Region

End Class
