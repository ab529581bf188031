' Recomputes one athlete's penalty level from the recorded punishment actions, refreshes a bench
' grid, and starts the game clock. ModificaPorPunicao finds the current stage's left or right team
' and picks the matching in-memory roster (lAtletasA or lAtletasB) by comparing it with the game's
' team A code. It then updates iPenalidade on that athlete and rebinds the home or visitor grid.
' IniciaCronometro locks most scoring and fault buttons, stores the duration in iTempoParada and
' starts TimerJogo, forcing one tick at once. Both methods rethrow failures with the method name
' appended.
#Region "Imports"

Imports System.IO.Ports
Imports System.Threading
Imports System.Timers
Imports System.Data.SqlClient
Imports System.Xml.XPath
Imports CalroLix.CB
Imports CalroLix.CB.NET
Imports CalroLix.clsAtletasVolei

#End Region


Partial Public Class frmInputVlb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When bCasa is true the left-side team of the current stage (iNumEtapa) is used, otherwise
    ''' the right-side one. Only the athlete whose code is iCodAtleta in that team's roster is
    ''' changed.
    ''' </summary>
    Private Sub ModificaPorPunicao(ByVal iCodAtleta As Integer, ByVal bCasa As Boolean)
        Try
            Dim EscJ As New GALRANIA.Dados.csEscalacaojogo

            Dim Fundamento As New GALRANIA.Dados.csFundamento
            Dim Acao As New GALRANIA.Dados.csAcaojogo
            Dim Atleta As New GALRANIA.Dados.csAtleta
            Dim Etapa As New GALRANIA.Dados.csEtapa
            Dim DadosJogo As New GALRANIA.Dados.csJogo
            Dim TimeDao As New GALRANIA.Dados.csTime
            Dim lsAtleta As New List(Of clsAtletasVolei)
            DadosJogo.GetDetail(__Parametros.CodJogo)
            ' Filters every stage down to the current game and stage and keeps only the two side
            ' team codes. The code below reads the first match, so a stage row must exist.
            Dim eTimes = (From ET In Etapa.GetDetail(String.Empty)
                          Where ET.CODJOGO = DadosJogo.PKCODJOGO And ET.NUMETAPA = iNumEtapa).Select(Function(ET) New With {ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA})

            'VErifica qual é o time que vai verificar
            If bCasa Then
                TimeDao.GetDetail(eTimes(0).CODTIMEESQUERDA)
            Else
                TimeDao.GetDetail(eTimes(0).CODTIMEDIREITA)
            End If

            ' Side and roster are independent: the left-side team may be team A or team B, so the
            ' roster is chosen by comparing the team with CODEQUIPEA.
            If TimeDao.PKCODTIME = DadosJogo.CODEQUIPEA Then
                lsAtleta = lAtletasA
            Else
                lsAtleta = lAtletasB
            End If
            'SE QUALQUER DESTES OCORRER A PUNIÇÃO QUE PREVALE É A DESQUALIFICAÇÃO, EXCETO PARA OUTROS DO
            'MESMO TIPO (ADVERTENCIA, EXCLUSÃO, PENALIDADE ETC) QUE DEVEM PERMANECER, POIS SERVEM 
            'PARA FICAR REGISTRADO QUEM RECEBEU ADVERTENCIA E OUTRAS AH, CLARO, E COMO DIRIAM OS MAIS 
            'JOVENS: ELA TBM! OU SEJA OS LIBEROS
            For Each at In lsAtleta
                ' The query takes every point-type action of this athlete across all stages whose
                ' fundamento is disqualification, exclusion, penalty or delay.
                If at.codAtleta = iCodAtleta Then
                    'Atleta foi retardado

                    Dim ePunicao = From AJ In Acao.GetDetail(String.Empty)
                                   Join ATL In Atleta.GetDetail(String.Empty)
                                   On AJ.CODATLETA Equals ATL.PKCODATLETA
                                   Join FU In Fundamento.GetDetail(String.Empty)
                                   On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                                   Where AJ.CODATLETA = iCodAtleta And FU.INDPONTO = True And (FU.NOMFUNDAMENTO = "DESQUALIFICAÇÃO" Or FU.NOMFUNDAMENTO = "EXCLUSÃO" Or FU.NOMFUNDAMENTO = "PENALIDADE" Or FU.NOMFUNDAMENTO = "RETARDO")
                                   Select FU.INDPONTO, FU.NOMFUNDAMENTO, AJ.NUMETAPA


                    ' Levels are 3 for disqualified, 2 for excluded in the current stage and 1 for
                    ' a warning. Example: an EXCLUSÃO in this stage followed by a DESQUALIFICAÇÃO
                    ' gives 2, then 3, and the loop stops. A lone RETARDO leaves the level
                    ' unchanged.
                    For Each ft In ePunicao
                        If ft.NOMFUNDAMENTO = "DESQUALIFICAÇÃO" Then
                            at.iPenalidade = 3 'desqualificado está derrotado!
                            Exit For
                        ElseIf ft.NOMFUNDAMENTO = "ADVERTÊNCIA" And at.iPenalidade <= 1 Then
                            at.iPenalidade = 1
                        ElseIf (ft.NOMFUNDAMENTO = "PENALIDADE" Or ft.NOMFUNDAMENTO = "RETARDO") And at.iPenalidade <= 1 Then
                            Continue For
                        ElseIf ft.NOMFUNDAMENTO = "EXCLUSÃO" And ft.NUMETAPA = iNumEtapa Then
                            at.iPenalidade = 2 'EXCLUIDO: PODE AINDA JOGAR NO DEUCE
                        End If
                    Next 'VErifica se foi desqualificado

                    ' Stops scanning the roster once the athlete is found.
                    Exit For
                End If
            Next

            If TimeDao.PKCODTIME = DadosJogo.CODEQUIPEA Then
                lAtletasA = lsAtleta
            Else
                lAtletasB = lsAtleta
            End If

            ' The grid follows the side: the left team goes to the home grid and the right team to
            ' the visitor grid. Each grid lists players with bTitular False, ordered by numAtleta.
            If TimeDao.PKCODTIME = eTimes(0).CODTIMEESQUERDA Then
                'Verifca se o time da casa é o time a
                dgvTitularCasa.DataSource = IIf(TimeDao.PKCODTIME = DadosJogo.CODEQUIPEA, (From x In lAtletasA.FindAll(Function(x) x.bTitular = False) Order By x.numAtleta).ToList, (From x In lAtletasB.FindAll(Function(x) x.bTitular = False) Order By x.numAtleta).ToList)
            Else
                'Verifica se o time da casa é o time 2
                dgvTitularVisitante.DataSource = IIf(TimeDao.PKCODTIME = DadosJogo.CODEQUIPEA, (From x In lAtletasA.FindAll(Function(x) x.bTitular = False) Order By x.numAtleta).ToList, (From x In lAtletasB.FindAll(Function(x) x.bTitular = False) Order By x.numAtleta).ToList)
            End If


        Catch ex As Exception
            ' Appends the method name and Erl() to the message and passes it through TrataErro
            ' before rethrowing.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - ModificaPorPunicao - linha: " & Erl())))
        End Try
    End Sub
    ''' <summary>
    ''' Inicia o cronometro do jogo
    ''' </summary>
    ''' <param name="iTempoTotal">Tempo que será durar o cronometro</param>
    '''<param name="bParadaTecnica">Quando for parada técnica ele não desabiltita todos botões</param>
    Private Sub IniciaCronometro(ByVal iTempoTotal As Int32, Optional ByVal bParadaTecnica As Boolean = False)
        ' Locks the scoring, fault, timeout and side buttons while the clock runs. Undo stays
        ' available during a technical stop.
        Try
            'Botao para trocar de periodo
            btnPeriodoAtual.Visible = False

            btnEquipeCasa.Enabled = False
            btnEquipeVisitante.Enabled = False

            btnTotalPedidoTempoEquipeA.Enabled = False
            btnTotalPedidoTempoEquipeB.Enabled = False
            btnPontoCasa.Enabled = False
            If bParadaTecnica = False Then
                btnDesfazerAcao.Enabled = False
            End If

            btnPontoVisitante.Enabled = False
            btnRedLiberoCasa.Enabled = False
            btnRedLiberoVisitante.Enabled = False
            btnPeriodoAtual.Enabled = False

            btnFaltaACasa.Enabled = False
            btnFaltaPCasa.Enabled = False
            btnFaltaECasa.Enabled = False
            btnFaltaDCasa.Enabled = False
            btnSIcasa.Enabled = False
            btnSIvisitante.Enabled = False
            btnARcasa.Enabled = False
            btnARvisitante.Enabled = False
            btnFaltaAVisitante.Enabled = False
            btnFaltaPVisitante.Enabled = False
            btnFaltaEVisitante.Enabled = False
            btnFaltaDVisitante.Enabled = False
            btnRetardoCasa.Enabled = False
            btnRetardoVisitante.Enabled = False

            ' Relabels the start button so the next press resumes the game.
            btnIniciarJogo.Text = "Continuar Jogo"

            ' The duration is stored before the timer starts. The direct TimerJogo_Tick call
            ' passes Nothing for sender and event args and runs the handler once right away
            ' instead of after the first interval.
            iTempoParada = iTempoTotal
            TimerJogo.Start()

            TimerJogo_Tick(Nothing, Nothing)
            btnStart.Image = My.Resources.btn_stop

            ' Manual time adjustment stays disabled while the clock runs, and pnlCronometro is
            ' then shown.
            btnAddTempo.Enabled = False
            btnRetTempo.Enabled = False

            pnlCronometro.Visible = True

        Catch ex As Exception

            ' Unlike ModificaPorPunicao, the error is rethrown without going through TrataErro.
            Throw New Exception(ex.Message & " - IniciaCronometro - linha: " & Erl())

        End Try
    End Sub
End Class
