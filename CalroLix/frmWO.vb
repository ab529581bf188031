' Lets the user award a walkover (WO) for a game that has not finished. On load the form finds the
' first game with no end date and writes a team's name into its label only if that team's
' validation user code is 0, so a filled label marks an absent team. btnSalvar_Click reads the
' labels and __Parametros.CodModalidade and calls the matching Wo method, passing which side is
' absent or bAmbos for both. Each Wo method reloads game __Parametros.CodJogo, flags it as a
' started WO, writes an observation and end time, sets a score where its modality has one, and
' submits it.
Imports GALRANIA.Dados
Imports System.Windows.Forms

Public Class frmWO

    ''' <summary>
    ''' Fills the team labels and decides whether a WO is possible, closing the form when it is not.
    ''' </summary>
    Private Sub frmWO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim oJogo As New GALRANIA.Dados.csJogo
            Dim oEquipe As New GALRANIA.Dados.csTime
            ' Joins each game to its two teams by code and keeps only games whose DATTERMINO is
            ' Nothing, meaning not yet finished. It projects each side's validation user and team
            ' name, and only the first row of the result is read below.
            Dim verificaJogo = From J In oJogo.GetDetail(String.Empty) _
                               Join TA In oEquipe.GetDetail(String.Empty) On J.CODEQUIPEA Equals TA.PKCODTIME _
                               Join TB In oEquipe.GetDetail(String.Empty) On J.CODEQUIPEB Equals TB.PKCODTIME _
                               Where J.DATTERMINO = Nothing _
                               Select J.CODUSUARIOVALIDACAOEQUIPEA, J.CODUSUARIOVALIDACAOEQUIPEB, timea = TA.NOMTIME, timeb = TB.NOMTIME
            ' With no unfinished game there is nothing to award, so the form shows a message and
            ' closes before any label is filled.
            If verificaJogo.Count > 0 Then
                ' A validation code of 0 means that side never validated, so its name is shown.
                ' For example, codes A=0 and B=12 fill only lblEquipeA, which makes team A the
                ' absent side.
                If verificaJogo(0).CODUSUARIOVALIDACAOEQUIPEA = 0 Then
                    lblEquipeA.Text = verificaJogo(0).timea
                End If
                If verificaJogo(0).CODUSUARIOVALIDACAOEQUIPEB = 0 Then
                    lblEquipeB.Text = verificaJogo(0).timeb
                End If
            Else
                MessageBox.Show("Jogo já finalizado.", "Wo Inválido.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If
            ' Both labels empty means both sides validated, so no team can be given a walkover.
            If lblEquipeA.Text = String.Empty And lblEquipeB.Text = String.Empty Then
                MessageBox.Show("As duas equipes compareceram.", "WO inválido", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            End If
            ' Only modalities 5 and 7 read txtObservacao (in WoFutebol and WoFut7), so the
            ' observation box is hidden for the others.
            If (__Parametros.CodModalidade <> 5 And __Parametros.CodModalidade <> 7) Then
                lblObservacao.Visible = False
                txtObservacao.Visible = False
            End If
        Catch ex As Exception
            MessageBox.Show("Erro ao carregar as equipes." & vbCrLf & "Erro: " & ex.Message.ToString, "Erro carregar WO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Turns the absent-team labels into a Wo call for the current modality. If a Wo method throws,
    ''' the catch below reports the error and the success message is not shown.
    ''' </summary>
    Private Sub btnSalvar_Click(sender As Object, e As EventArgs) Handles btnSalvar.Click
        Try
            ' Repeats the load-time check, because the form is still open at this point.
            If lblEquipeA.Text = String.Empty And lblEquipeB.Text = String.Empty Then
                MessageBox.Show("Ambas equipes validaram a pré-sumula.", "Inválido WO.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If
            ' Each case passes bCasa=True when only team A is absent and False when only B is
            ' absent. It passes (False, True) when both labels are filled, and in that case bAmbos
            ' makes the bCasa value irrelevant. A modality other than 1, 2, 3, 4, 5 or 7 matches
            ' no case, so nothing is saved, but the success message below is still shown.
            Select Case __Parametros.CodModalidade
                Case 1
                    If lblEquipeA.Text <> String.Empty And lblEquipeB.Text <> String.Empty Then
                        WoBasquete(False, True)
                    ElseIf lblEquipeA.Text <> String.Empty Then
                        WoBasquete(True)
                    ElseIf lblEquipeB.Text <> String.Empty Then
                        WoBasquete(False)
                    End If
                Case 2
                    If lblEquipeA.Text <> String.Empty And lblEquipeB.Text <> String.Empty Then
                        WoHandbol(False, True)
                    ElseIf lblEquipeA.Text <> String.Empty Then
                        WoHandbol(True)
                    ElseIf lblEquipeB.Text <> String.Empty Then
                        WoHandbol(False)
                    End If
                Case 3
                    If lblEquipeA.Text <> String.Empty And lblEquipeB.Text <> String.Empty Then
                        WoFutsal(False, True)
                    ElseIf lblEquipeA.Text <> String.Empty Then
                        WoFutsal(True)
                    ElseIf lblEquipeB.Text <> String.Empty Then
                        WoFutsal(False)
                    End If
                Case 4
                    If lblEquipeA.Text <> String.Empty And lblEquipeB.Text <> String.Empty Then
                        WoVolei(False, True)
                    ElseIf lblEquipeA.Text <> String.Empty Then
                        WoVolei(True)
                    ElseIf lblEquipeB.Text <> String.Empty Then
                        WoVolei(False)
                    End If
                Case 5
                    If lblEquipeA.Text <> String.Empty And lblEquipeB.Text <> String.Empty Then
                        WoFutebol(False, True)
                    ElseIf lblEquipeA.Text <> String.Empty Then
                        WoFutebol(True)
                    ElseIf lblEquipeB.Text <> String.Empty Then
                        WoFutebol(False)
                    End If
                Case 7
                    If lblEquipeA.Text <> String.Empty And lblEquipeB.Text <> String.Empty Then
                        WoFut7(False, True)
                    ElseIf lblEquipeA.Text <> String.Empty Then
                        WoFut7(True)
                    ElseIf lblEquipeB.Text <> String.Empty Then
                        WoFut7(False)
                    End If

            End Select
            MessageBox.Show("WO concedido.", "WO concedido", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("Erro ao conceder WO." & vbCrLf & "Erro: " & ex.Message.ToString, "Erro salvar WO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Futsal WO: the present team gets 1 goal. For example, WoFutsal(True) means A is absent, so
    ''' A=0 and B=1.
    ''' </summary>
    Private Sub WoFutsal(bCasa As Boolean, Optional bAmbos As Boolean = False)
        Try
            Dim oJogo As New GALRANIA.Dados.csJogo
            ' The game is loaded, LimpaVar is called, and the game is loaded again, so the fields
            ' set below start from the stored record of __Parametros.CodJogo.
            oJogo.GetDetail(__Parametros.CodJogo)
            With oJogo
                .LimpaVar()
                .GetDetail(__Parametros.CodJogo)
                .INDWO = True
                .INDJOGOINICIADO = True
                ' "HH" is a 24-hour clock, so 14:05 is written as 14:05:00.
                .DSCOBSERVACAO = IIf(bAmbos, "As duas equipes não apareceram para o jogo", "A equipe " & IIf(bCasa, lblEquipeA.Text, lblEquipeB.Text) & " não apareceu para o jogo") & ". WO concedido " & Date.Now.ToString("dd/MM/yyyy") & " " & Date.Now.ToString("HH:mm:ss") & "."
                .DATTERMINO = Date.Now
                ' When both teams are absent the score fields are not assigned and keep their
                ' loaded values.
                If bAmbos = False Then
                    .QTDPLACAREQUIPEA = IIf(bCasa = False, 1, 0)
                    .QTDPLACAREQUIPEB = IIf(bCasa = True, 1, 0)
                End If
                .Submit()
            End With
        Catch ex As Exception
            ' The exception is rethrown with only its message, which btnSalvar_Click's catch then
            ' shows.
            Throw New Exception(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Football WO: the present team gets 3, the absent one 0. Text typed by the user replaces the
    ''' generated observation.
    ''' </summary>
    Private Sub WoFutebol(bCasa As Boolean, Optional bAmbos As Boolean = False)
        Try
            Dim oJogo As New GALRANIA.Dados.csJogo
            oJogo.GetDetail(__Parametros.CodJogo)
            With oJogo
                .LimpaVar()
                .GetDetail(__Parametros.CodJogo)
                .INDWO = True
                .INDJOGOINICIADO = True
                If txtObservacao.Text.Trim <> String.Empty Then
                    ' Single quotes are removed from the typed text before it is stored.
                    .DSCOBSERVACAO = txtObservacao.Text.Trim.Replace("'", "")
                Else
                    .DSCOBSERVACAO = IIf(bAmbos, "As duas equipes não apareceram para o jogo", "A equipe " & IIf(bCasa, lblEquipeA.Text, lblEquipeB.Text) & " não apareceu para o jogo") & ". WO concedido " & Date.Now.ToString("dd/MM/yyyy") & " " & Date.Now.ToString("HH:mm:ss") & "."
                End If
                .DATTERMINO = Date.Now
                If bAmbos = False Then
                    .QTDPLACAREQUIPEA = IIf(bCasa = False, 3, 0)
                    .QTDPLACAREQUIPEB = IIf(bCasa = True, 3, 0)
                End If
                .Submit()
            End With
        Catch ex As Exception
            Throw New Exception(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Handball WO: the game is flagged, given an observation and closed, but no score field is
    ''' set, so the loaded score remains.
    ''' </summary>
    Private Sub WoHandbol(bCasa As Boolean, Optional bAmbos As Boolean = False)
        Try
            Dim oJogo As New GALRANIA.Dados.csJogo
            oJogo.GetDetail(__Parametros.CodJogo)
            With oJogo
                .LimpaVar()
                .GetDetail(__Parametros.CodJogo)
                .INDWO = True
                .INDJOGOINICIADO = True
                .DSCOBSERVACAO = IIf(bAmbos, "As duas equipes não apareceram para o jogo", "A equipe " & IIf(bCasa, lblEquipeA.Text, lblEquipeB.Text) & " não apareceu para o jogo") & ". WO concedido " & Date.Now.ToString("dd/MM/yyyy") & " " & Date.Now.ToString("HH:mm:ss") & "."
                .DATTERMINO = Date.Now
                .Submit()
            End With
        Catch ex As Exception
            Throw New Exception(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Volleyball WO: the winning score depends on the competition's number of periods, so the
    ''' competition is loaded from the game's CODCOMPETICAO first.
    ''' </summary>
    Private Sub WoVolei(bCasa As Boolean, Optional bAmbos As Boolean = False)
        Try
            Dim oComp As New GALRANIA.Dados.csCompeticao
            Dim oJogo As New GALRANIA.Dados.csJogo
            oJogo.GetDetail(__Parametros.CodJogo)
            oComp.GetDetail(oJogo.CODCOMPETICAO)
            ' Five periods means best of five, so the winner gets 3 sets. Any other count gives 2.
            ' For example, QTDPERIODOS=3 gives placar=2.
            Dim placar As Integer = If(oComp.QTDPERIODOS = 5, 3, 2)
            With oJogo
                .LimpaVar()
                .GetDetail(__Parametros.CodJogo)
                .INDWO = True
                .INDJOGOINICIADO = True
                .DSCOBSERVACAO = IIf(bAmbos, "As duas equipes não apareceram para o jogo", "A equipe " & IIf(bCasa, lblEquipeA.Text, lblEquipeB.Text) & " não apareceu para o jogo") & ". WO concedido " & Date.Now.ToString("dd/MM/yyyy") & " " & Date.Now.ToString("HH:mm:ss") & "."
                .DATTERMINO = Date.Now
                If bAmbos = False Then
                    .QTDPLACAREQUIPEA = IIf(bCasa = False, placar, 0)
                    .QTDPLACAREQUIPEB = IIf(bCasa = True, placar, 0)
                End If
                .Submit()
            End With
        Catch ex As Exception
            Throw New Exception(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Basketball WO: the present team gets 20 and the absent team 0. For example,
    ''' WoBasquete(False) gives A=20 and B=0.
    ''' </summary>
    Private Sub WoBasquete(bCasa As Boolean, Optional bAmbos As Boolean = False)
        Try
            Dim oJogo As New GALRANIA.Dados.csJogo
            oJogo.GetDetail(__Parametros.CodJogo)
            With oJogo
                .LimpaVar()
                .GetDetail(__Parametros.CodJogo)
                .INDWO = True
                .INDJOGOINICIADO = True
                .DSCOBSERVACAO = IIf(bAmbos, "As duas equipes não apareceram para o jogo", "A equipe " & IIf(bCasa, lblEquipeA.Text, lblEquipeB.Text) & " não apareceu para o jogo") & ". WO concedido " & Date.Now.ToString("dd/MM/yyyy") & " " & Date.Now.ToString("HH:mm:ss") & "."
                .DATTERMINO = Date.Now
                If bAmbos = False Then
                    .QTDPLACAREQUIPEA = IIf(bCasa = False, 20, 0)
                    .QTDPLACAREQUIPEB = IIf(bCasa = True, 20, 0)
                End If
                .Submit()
            End With
        Catch ex As Exception
            Throw New Exception(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Seven-a-side football WO follows the same rules as WoFutebol: the optional typed observation
    ''' with quotes stripped, and a 3 to 0 score for the present team.
    ''' </summary>
    Private Sub WoFut7(bCasa As Boolean, Optional bAmbos As Boolean = False)
        Try
            Dim oJogo As New GALRANIA.Dados.csJogo
            oJogo.GetDetail(__Parametros.CodJogo)
            With oJogo
                .LimpaVar()
                .GetDetail(__Parametros.CodJogo)
                .INDWO = True
                .INDJOGOINICIADO = True
                If txtObservacao.Text.Trim <> String.Empty Then
                    .DSCOBSERVACAO = txtObservacao.Text.Trim.Replace("'", "")
                Else
                    .DSCOBSERVACAO = IIf(bAmbos, "As duas equipes não apareceram para o jogo", "A equipe " & IIf(bCasa, lblEquipeA.Text, lblEquipeB.Text) & " não apareceu para o jogo") & ". WO concedido " & Date.Now.ToString("dd/MM/yyyy") & " " & Date.Now.ToString("HH:mm:ss") & "."
                End If

                .DATTERMINO = Date.Now
                If bAmbos = False Then
                    .QTDPLACAREQUIPEA = IIf(bCasa = False, 3, 0)
                    .QTDPLACAREQUIPEB = IIf(bCasa = True, 3, 0)
                End If
                .Submit()
            End With
        Catch ex As Exception
            Throw New Exception(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The four mouse handlers show a hand cursor while the pointer is over either button and
    ''' restore the default cursor when it leaves.
    ''' </summary>
    Private Sub btnCancelar_MouseEnter(sender As Object, e As EventArgs) Handles btnCancelar.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnCancelar_MouseLeave(sender As Object, e As EventArgs) Handles btnCancelar.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnSalvar_MouseEnter(sender As Object, e As EventArgs) Handles btnSalvar.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnSalvar_MouseLeave(sender As Object, e As EventArgs) Handles btnSalvar.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub
End Class
