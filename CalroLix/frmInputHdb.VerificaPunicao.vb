Imports GALRANIA.Dados

Partial Public Class frmInputHdb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True while the athlete's 2-minute timer runs or he is disqualified. With bSilencioso False
    ''' the user is told why the action is refused.
    ''' </summary>
    Private Function VerificaPunicao(ByVal iCodAtleta As Integer, ByVal bSilencioso As Boolean) As Boolean
        Dim bSuspenso As Boolean = timerFaltaTimeA.Concat(timerFaltaTimeB).Any(Function(t) t.iCodAtleta = iCodAtleta And t.bAtivo)
        Dim bDesqualificado As Boolean = New csEscalacaojogo().GetDetail(String.Empty).Any(Function(EJ) EJ.CODATLETA = iCodAtleta And EJ.CODJOGO = __Parametros.CodJogo And EJ.INDDESQUALIFICADO)
        If (bSuspenso Or bDesqualificado) And Not bSilencioso Then
            MessageBox.Show("O atleta está " & IIf(bDesqualificado, "desqualificado.", "cumprindo exclusão de 2 minutos."), "Atleta punido", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Return bSuspenso Or bDesqualificado
    End Function

    ''' <summary>
    ''' After a warning: refreshes the team's warning count and tells the user when the athlete
    ''' already had one or the team has passed three.
    ''' </summary>
    Private Sub VerificaFaltas(ByVal iCodAtleta As Integer, ByVal bEquipeA As Boolean)
        FaltasAcumulada(IIf(bEquipeA, __Parametros.CodEquipeA, __Parametros.CodEquipeB), bEquipeA)
        Dim lAdvertencias = New csAcaojogo().GetDetail(String.Empty).Where(Function(AJ) AJ.CODJOGO = __Parametros.CodJogo And AJ.CODFUNDAMENTO = 37)
        If lAdvertencias.Count(Function(AJ) AJ.CODATLETA = iCodAtleta) > 1 Then
            MessageBox.Show("Este atleta já havia recebido uma advertência.", "Advertência", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf CInt(IIf(bEquipeA, BtnCartoesA.Text, BtnCartoesB.Text)) > 3 Then
            MessageBox.Show("A equipe já recebeu 3 advertências.", "Advertência", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>True when another handle holds the file, so it cannot be opened for writing.</summary>
    Private Function IsFileOpen(ByVal file As System.IO.FileInfo) As Boolean
        If Not file.Exists Then Return False
        Try
            file.Open(System.IO.FileMode.Open, System.IO.FileAccess.ReadWrite, System.IO.FileShare.None).Close()
            Return False
        Catch ex As System.IO.IOException
            Return True
        End Try
    End Function

End Class
