' Loads the current game into the form: it reads the game record, fills athletes, staff, time-outs
' and collective fouls for both teams, puts the team names on the team buttons, recomputes both
' scores and reloads the match actions. carregaPontos builds each score from the full action and
' lineup lists. Each team's own goals are added to the point values of fundamentals 67 or 79
' recorded against the opposing team. Both methods wrap any error with the method name and Erl()
' and rethrow it.
Imports GALRANIA
Imports Logica
Imports DBEsumula
Imports CB.ConnectionBD.AccessData
Imports System.Data.SqlClient
Partial Public Class frmInputFutebol7
    Inherits System.Windows.Forms.Form

    Private WithEvents btnTempoB As btnPadrao
    Private WithEvents btnTempoA As btnPadrao
    Private WithEvents btnFaltaColetivaA As btnPadrao
    Private WithEvents btnFaltaColetivaB As btnPadrao

#Region "[Carregamentos]"

    Public Sub carregarJogo()
        Try

            Dim jogo As New Dados.csJogo
            jogo.GetDetail(MGlobal.__Parametros.CodJogo)

            carregaAtleta(jogo.CODEQUIPEA)
            carregaProfissional(jogo.CODEQUIPEA)
            carregaAtleta(jogo.CODEQUIPEB)
            carregaProfissional(jogo.CODEQUIPEB)
            ' The flag is True for team A and False for team B, so each count goes to that side's
            ' buttons.
            carregaPedidoTempo(jogo.CODEQUIPEA, True)
            carregaPedidoTempo(jogo.CODEQUIPEB, False)
            carregaFaltaColetiva(jogo.CODEQUIPEA, True)
            carregaFaltaColetiva(jogo.CODEQUIPEB, False)

            Dim time As New Dados.csTime
            time.GetDetail(jogo.CODEQUIPEA)
            btnEquipeCasa.Text = time.NOMTIME

            ' LimpaVar is called before the same csTime object is reused for team B's lookup.
            time.LimpaVar()

            time.GetDetail(jogo.CODEQUIPEB)
            btnEquipeVisitante.Text = time.NOMTIME

            ' The scores take their team codes from MGlobal.__Parametros, not from the game
            ' record. carregaPontos writes a label only when a code matches CodEquipeA or
            ' CodEquipeB.
            carregaPontos(MGlobal.__Parametros.CodEquipeA)
            carregaPontos(MGlobal.__Parametros.CodEquipeB)

            'carregar sumula
            carregaAcao()

            ' limparGrids runs after carregaAcao, and then focus returns to txtClick.
            limparGrids()
            txtClick.Focus()
        Catch ex As Exception
            ' The new exception's message is whatever TrataErro returns for the method name plus
            ' the Erl() value.
            Throw New Exception(CStr(Tools.Properties.TrataErro(New Exception(ex.Message & " - carregarJogo - linha: " & CStr(Erl())))))
        End Try
    End Sub


#End Region


#Region "[Metodos]"
    ''' <summary>
    ''' Example: 3 goals for team A plus two opponent actions with fundamental 67 worth 1 point each
    ''' gives a label of 5.
    ''' </summary>
    Private Sub carregaPontos(ByVal iCodTime As Integer)
        Try
            Dim cs As New Dados.csEscalacaojogo
            Dim eq As New Dados.csFundamento
            Dim acao As New Dados.csAcaojogo
            Dim prof As New Dados.csAtleta
            Dim tim As New Dados.csTime
            Dim jogo As New Dados.csJogo
            jogo.GetDetail(MGlobal.__Parametros.CodJogo)

            ' The queries below filter only by team, fundamental code and process name, never by
            ' game code.
            Dim lista As List(Of Dados.csAcaojogoFields) = acao.GetDetail(String.Empty)
            Dim lEsc As List(Of Dados.csEscalacaojogoFields) = cs.GetDetail(String.Empty)

            ' Each goal (80, 82) of this team outside the shoot-out whose athlete has a lineup row
            ' counts as one point; a goal is counted once per matching lineup row.
            Dim ljoin = From AJ In lista Join EJ In lEsc On AJ.CODATLETA Equals EJ.CODATLETA Where AJ.CODTIME = iCodTime And (AJ.CODFUNDAMENTO = 80 Or AJ.CODFUNDAMENTO = 82) And AJ.NOMCTRPROCESSO <> "frmSeteMetros" Select AJ

            Dim iPontc As Integer = ljoin.Count
            Dim iPontv As Object


            If (iCodTime = MGlobal.__Parametros.CodEquipeA) Then
                Dim lACAO As List(Of Dados.csAcaojogoFields) = acao.GetDetail(String.Empty), lFUND As List(Of Dados.csFundamentoFields) = eq.GetDetail(String.Empty)
                Dim j = From AJ In lACAO Join FU In lFUND On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO Where (AJ.CODFUNDAMENTO = 67 Or AJ.CODFUNDAMENTO = 79) And AJ.CODTIME = MGlobal.__Parametros.CodEquipeB

                ' Sum over an empty join yields 0, so the label then shows only the goal count.
                iPontv = (From t In j Select t.FU.QTDPONTO).Sum

                btnPontosEquipeA.Text = CStr(iPontc)
                If Not IsNothing(iPontv) Then
                    btnPontosEquipeA.Text = CStr(iPontc + CInt(iPontv))
                End If

            ElseIf (iCodTime = MGlobal.__Parametros.CodEquipeB) Then
                Dim lACAO As List(Of Dados.csAcaojogoFields) = acao.GetDetail(String.Empty), lFUND As List(Of Dados.csFundamentoFields) = eq.GetDetail(String.Empty)
                ' This is the mirror case: team B's extra points come from team A's 67 or 79
                ' actions.
                Dim j = From AJ In lACAO Join FU In lFUND On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO Where (AJ.CODFUNDAMENTO = 67 Or AJ.CODFUNDAMENTO = 79) And AJ.CODTIME = MGlobal.__Parametros.CodEquipeA
                'sum() pontos adversários 

                iPontv = (From t In j Select t.FU.QTDPONTO).Sum

                btnPontosEquipeB.Text = CStr(iPontc)
                If Not IsNothing(iPontv) Then
                    btnPontosEquipeB.Text = CStr(iPontc + CInt(iPontv))
                End If
            End If

        Catch ex As Exception
            Throw New Exception(CStr(Tools.Properties.TrataErro(New Exception(ex.Message & " - carregaPontos - linha: " & CStr(Erl())))))
        End Try
        ' This runs only when no exception was thrown, because the Catch always rethrows.
        txtClick.Focus()
    End Sub
#End Region
End Class
