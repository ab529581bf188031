' Event handlers for the scoring form's home and visitor fault, delay and rotation buttons. They
' turn a click into actions stored through InserirAcao, into athlete punishments, or into a modal
' rotation-correction dialog. Most of them first find the teams on the left and right of the
' current set by querying csEtapa for iNumEtapa and __Parametros.CodJogo, then compare them with
' the match's CODEQUIPEA and CODEQUIPEB loaded through csJogo. The "Casa" handlers mostly work on
' the left team and the "Visitante" ones on the right. Handlers that award a point set bMontaTela
' around the sequence, clear bEsperaRallyA and bEsperaRallyB, then call trocarPosicao and
' ParadaTecnica in that order.
Imports GALRANIA.Dados
Imports GALRANIA.Tools.Properties

Partial Public Class frmInputVlb
    Inherits Form

    ''' <summary>
    ''' Records a fault for the selected athlete, reserve or technician and gives action 51 to the
    ''' other team of the match. The faulted team is found from the selected person's CODFILIADO, so
    ''' it does not depend on the side the button belongs to.
    ''' </summary>
    Private Sub btnFaltaPCasa_Click(sender As Object, e As EventArgs) Handles btnFaltaPCasa.Click
        Try
            ' One positive code among the three is enough. If all three are zero or negative, the
            ' handler shows a message and records nothing.
            If iCodAtletaSelecionado <= 0 And iCodReservaSelecionado <= 0 And iCodTecnicoSelecionado <= 0 Then
                MessageBox.Show("Você deve selecionar um atleta/profissional.", "Selecione um atleta/profissional!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            Dim objJogo As New csJogo
            Dim objTime As New csTime
            Dim objAtleta As New csAtleta
            Dim objProfissional As New csProfissionalfiliado
            objJogo.GetDetail(__Parametros.CodJogo)
            bMontaTela = True

            ' Only a technician is selected here, so the team comes from joining professionals to
            ' teams on CODFILIADO.
            If iCodAtletaSelecionado <= 0 And iCodReservaSelecionado <= 0 Then
                ' The join runs only when ElementAtOrDefault(0) enumerates it, after addFalta.
                ' With no match, that call yields the default value and objTime is loaded with it.
                Dim TimeTec = From PF In objProfissional.GetDetail() Join TI In objTime.GetDetail() On PF.CODFILIADO Equals TI.CODFILIADO Where PF.PKCODPROFISSIONALFILIADO = iCodTecnicoSelecionado Select TI.PKCODTIME
                Me.addFalta(iCodTecnicoSelecionado, False, 1)
                objTime.GetDetail(TimeTec.ElementAtOrDefault(0))
            Else
                ' A zero athlete code falls back to the reserve code, both in this filter and in
                ' addFalta. addFalta gets True in this branch and False in the technician branch.
                Dim TimeTec = From ATL In objAtleta.GetDetail() Join TI In objTime.GetDetail() On ATL.CODFILIADO Equals TI.CODFILIADO Where ATL.PKCODATLETA = IIf(iCodAtletaSelecionado = 0, iCodReservaSelecionado, iCodAtletaSelecionado) Select TI.PKCODTIME
                Me.addFalta(IIf(iCodAtletaSelecionado = 0, iCodReservaSelecionado, iCodAtletaSelecionado), True, 1)
                objTime.GetDetail(TimeTec.ElementAtOrDefault(0))
            End If

            ' Action 51 goes to the team that did not commit the fault. A faulted team equal to
            ' CODEQUIPEA gives it to CODEQUIPEB, and any other code, including the default from an
            ' empty join, gives it to CODEQUIPEA.
            If objTime.PKCODTIME = objJogo.CODEQUIPEA Then
                InserirAcao(51, objJogo.CODEQUIPEB)
            Else
                InserirAcao(51, objJogo.CODEQUIPEA)
            End If
            ' Both rally waits are cleared before trocarPosicao(False) and ParadaTecnica, the same
            ' sequence the delay handlers run after awarding a point.
            bEsperaRallyB = False
            bEsperaRallyA = False
            Me.trocarPosicao(False)
            Me.ParadaTecnica()

            bMontaTela = False
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - btnFaltaPCasa_Click - linha: " & Erl()))))
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the handler above, a selected reserve on its own is refused here. Action 50 is stored
    ''' with team 0 before the branch runs.
    ''' </summary>
    Private Sub btnFaltaECasa_Click(sender As Object, e As EventArgs) Handles btnFaltaECasa.Click
        Try
            If iCodAtletaSelecionado <= 0 And iCodTecnicoSelecionado <= 0 Then
                MessageBox.Show("Você deve selecionar um atleta/profissional.", "Selecione um atleta/profissional!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            Dim atleta As Integer = iCodAtletaSelecionado
            bMontaTela = True
            InserirAcao(50, 0)
            ' The Integer converts to Boolean, so any nonzero athlete code takes the punishment
            ' path: ModificaPorPunicao, then PuneAtleta with the same code 50. A zero code means
            ' only a technician is selected, so the professionals of the current set's left team
            ' are loaded instead.
            If atleta Then
                Me.ModificaPorPunicao(atleta, True)
                Me.PuneAtleta(atleta, 50)
            Else
                ' bMontaTela is cleared before carregaProfissional runs, not only at the end.
                bMontaTela = False
                Dim objEtapa As New csEtapa
                ' If no set row matches, ElementAtOrDefault(0) passes the default value to
                ' carregaProfissional.
                Dim ListaEtapa = From ET In objEtapa.GetDetail() Where ET.NUMETAPA = iNumEtapa And ET.CODJOGO = __Parametros.CodJogo Select ET.CODTIMEESQUERDA
                Call carregaProfissional(ListaEtapa.ElementAtOrDefault(0))
            End If

            bMontaTela = False
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - btnFaltaECasa_Click - linha: " & Erl()))))
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as the handler above, with code 49 used in both InserirAcao and PuneAtleta.
    ''' </summary>
    Private Sub btnFaltaDCasa_Click(sender As Object, e As EventArgs) Handles btnFaltaDCasa.Click
        Try
            If iCodAtletaSelecionado <= 0 And iCodTecnicoSelecionado <= 0 Then
                MessageBox.Show("Você deve selecionar um atleta/profissional.", "Selecione um atleta/profissional!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            Dim atleta As Integer = iCodAtletaSelecionado
            bMontaTela = True
            InserirAcao(49, 0)
            If atleta Then
                Me.ModificaPorPunicao(atleta, True)
                Me.PuneAtleta(atleta, 49)
            Else
                bMontaTela = False
                Dim objEtapa As New csEtapa
                Dim ListaEtapa = From ET In objEtapa.GetDetail() Where ET.NUMETAPA = iNumEtapa And ET.CODJOGO = __Parametros.CodJogo Select ET.CODTIMEESQUERDA
                Call carregaProfissional(ListaEtapa.ElementAtOrDefault(0))
            End If

            bMontaTela = False
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - btnFaltaDCasa_Click - linha: " & Erl()))))
        End Try
    End Sub
    Private Sub btnRetardoCasa_Click(sender As Object, e As EventArgs) Handles btnRetardoCasa.Click
        Try
            ' The left and right teams of the current set.
            Dim ListaEtapa = From ET In New csEtapa().GetDetail() Where ET.NUMETAPA = iNumEtapa And ET.CODJOGO = __Parametros.CodJogo Select ET.CODTIMEDIREITA, ET.CODTIMEESQUERDA
            ' The selected team is set to the left team before InserirAcao(54, -1), which receives
            ' -1 rather than a team code. If no set row matches, reading a field of the missing
            ' row throws and the catch reports it.
            Me.iCodTimeSelecionado = ListaEtapa(0).CODTIMEESQUERDA

            With New csAcaojogo
                Dim oJogo As New csJogo
                oJogo.GetDetail(__Parametros.CodJogo)
                ' The count runs before InserirAcao(54, -1), so it excludes the delay being
                ' recorded now. It spans every set of the match, not only the current one.
                ' Example: with one earlier delay for the left team, Pontos = 1 and the right team gets action
                ' 51. With none or with two, only the 54 is stored.
                Dim Pontos As Integer = (From ET In .GetDetail() Where ET.CODJOGO = oJogo.PKCODJOGO And ET.CODFUNDAMENTO = 54 And ET.CODTIME = ListaEtapa(0).CODTIMEESQUERDA).Count()
                InserirAcao(54, -1)

                ' Only a count of exactly one awards the opposing point, and the right team
                ' takes the serve.
                If Pontos = 1 Then
                    bMontaTela = True
                    InserirAcao(51, ListaEtapa(0).CODTIMEDIREITA)
                    bEsperaRallyB = False
                    bEsperaRallyA = False
                    Me.trocarPosicao(False)
                    Me.ParadaTecnica()
                    bMontaTela = False
                End If

            End With
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - btnRetardoCasa_Click - linha: " & Erl()))))
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of the home delay handler. The count, the selected team and the stored 54 all use the
    ''' right team of the current set.
    ''' </summary>
    Private Sub btnRetardoVisitante_Click(sender As Object, e As EventArgs) Handles btnRetardoVisitante.Click
        Try
            Dim ListaEtapa = From ET In New csEtapa().GetDetail() Where ET.NUMETAPA = iNumEtapa And ET.CODJOGO = __Parametros.CodJogo Select ET.CODTIMEDIREITA, ET.CODTIMEESQUERDA
            Me.iCodTimeSelecionado = ListaEtapa(0).CODTIMEDIREITA
            With New csAcaojogo
                Dim oJogo As New csJogo
                oJogo.GetDetail(__Parametros.CodJogo)
                Dim Pontos As Integer = (From ET In .GetDetail() Where ET.CODJOGO = oJogo.PKCODJOGO And ET.CODFUNDAMENTO = 54 And ET.CODTIME = ListaEtapa(0).CODTIMEDIREITA).Count()
                InserirAcao(54, -1)

                ' The point and the serve go to the left team.
                If Pontos = 1 Then
                    bMontaTela = True
                    InserirAcao(51, ListaEtapa(0).CODTIMEESQUERDA)
                    bEsperaRallyB = False
                    bEsperaRallyA = False
                    ' Here the point goes to the left team and trocarPosicao gets True. The home
                    ' delay handler gives the point to the right team and passes False.
                    Me.trocarPosicao(True)
                    Me.ParadaTecnica()
                    bMontaTela = False
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - btnRetardoVisitante_Click - linha: " & Erl()))))
        End Try
    End Sub
    ''' <summary>
    ''' Passes SolicitacaoIndevida the match team that is not on the left of the current set. A left
    ''' team equal to CODEQUIPEA gives CODEQUIPEB; any other gives CODEQUIPEA. ParadaTecnica follows
    ''' with no position change.
    ''' </summary>
    Private Sub btnSIcasa_Click(sender As Object, e As EventArgs) Handles btnSIcasa.Click
        Try
            Dim objEtapa As New csEtapa
            Dim objJogo As New csJogo
            Dim objTime As New csTime
            objJogo.GetDetail(__Parametros.CodJogo)
            bMontaTela = True
            Dim ListaEtapa = From ET In objEtapa.GetDetail() Where ET.NUMETAPA = iNumEtapa And ET.CODJOGO = __Parametros.CodJogo Select ET.CODTIMEDIREITA, ET.CODTIMEESQUERDA
            If ListaEtapa.ElementAtOrDefault(0).CODTIMEESQUERDA = objJogo.CODEQUIPEA Then
                Call SolicitacaoIndevida(objJogo.CODEQUIPEB)
            Else
                Call SolicitacaoIndevida(objJogo.CODEQUIPEA)
            End If

            Call ParadaTecnica()
            bMontaTela = False
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - btnSIcasa_Click - linha: " & Erl()))), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Same as the home version, but the comparison uses the right team, so the team passed is the
    ''' one not on the right.
    ''' </summary>
    Private Sub btnSIvisitante_Click(sender As Object, e As EventArgs) Handles btnSIvisitante.Click
        Try
            Dim objEtapa As New csEtapa
            Dim objJogo As New csJogo
            Dim objTime As New csTime
            objJogo.GetDetail(__Parametros.CodJogo)
            bMontaTela = True
            Dim ListaEtapa = From ET In objEtapa.GetDetail() Where ET.NUMETAPA = iNumEtapa And ET.CODJOGO = __Parametros.CodJogo Select ET.CODTIMEDIREITA, ET.CODTIMEESQUERDA
            If ListaEtapa.ElementAtOrDefault(0).CODTIMEDIREITA = objJogo.CODEQUIPEA Then
                Call SolicitacaoIndevida(objJogo.CODEQUIPEB)
            Else
                Call SolicitacaoIndevida(objJogo.CODEQUIPEA)
            End If

            Call ParadaTecnica()
            bMontaTela = False
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - btnSIvisitante_Click - linha: " & Erl()))), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the rotation-correction dialog for the left team of the current set. The athlete list
    ''' and colour come from the A or B fields, chosen by comparing the left team with CODEQUIPEA.
    ''' </summary>
    Private Sub btnARcasa_Click(sender As Object, e As EventArgs) Handles btnARcasa.Click
        Try
            Dim objJogo As New csJogo
            Dim objEtapa As New csEtapa
            objJogo.GetDetail(__Parametros.CodJogo)
            Dim ListaEtapa = From ET In objEtapa.GetDetail() Where ET.CODJOGO = objJogo.PKCODJOGO And ET.NUMETAPA = iNumEtapa Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA

            Dim lAtletas As List(Of clsAtletasVolei)
            Dim corTime As String
            If ListaEtapa.ElementAtOrDefault(0).CODTIMEESQUERDA = objJogo.CODEQUIPEA Then
                lAtletas = Me.lAtletasA
                corTime = Me.corTimeA
            Else
                lAtletas = Me.lAtletasB
                corTime = Me.corTimeB
            End If

            Dim telaAcerto As New frmAcertaRodizio(Me, ListaEtapa.ElementAtOrDefault(0).CODTIMEESQUERDA, lAtletas, Me.iNumEtapa, corTime)
            ' ShowDialog blocks this handler until the dialog closes, and nothing runs after it
            ' here.
            telaAcerto.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pbAcertaRodizioA_Click - linha: " & Erl()))), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of the handler above for the right team of the current set.
    ''' </summary>
    Private Sub btnARvisitante_Click(sender As Object, e As EventArgs) Handles btnARvisitante.Click
        Try
            Dim objJogo As New csJogo
            Dim objEtapa As New csEtapa
            objJogo.GetDetail(__Parametros.CodJogo)
            Dim ListaEtapa = From ET In objEtapa.GetDetail() Where ET.CODJOGO = objJogo.PKCODJOGO And ET.NUMETAPA = iNumEtapa Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA

            Dim lAtletas As List(Of clsAtletasVolei)
            Dim corTime As String
            If ListaEtapa.ElementAtOrDefault(0).CODTIMEDIREITA = objJogo.CODEQUIPEA Then
                lAtletas = Me.lAtletasA
                corTime = Me.corTimeA
            Else
                lAtletas = Me.lAtletasB
                corTime = Me.corTimeB
            End If

            Dim telaAcerto As New frmAcertaRodizio(Me, ListaEtapa.ElementAtOrDefault(0).CODTIMEDIREITA, lAtletas, Me.iNumEtapa, corTime)
            telaAcerto.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pbAcertaRodizioB_Click - linha: " & Erl()))), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The line label 10 on the VerificaRedLibero call gives Erl() a value, so an error raised
    ''' there is reported as linha 10. In the handlers above, which have no labels, Erl() returns 0.
    ''' This handler passes True, and the visitor handler below passes False.
    ''' </summary>
    Private Sub btnRedLiberoCasa_Click(sender As Object, e As EventArgs) Handles btnRedLiberoCasa.Click
        Try
10:         VerificaRedLibero(True)

        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - btnRedLiberoCasa_Click - linha: " & Erl()))), "Grid - Parciais", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnRedLiberoVisitante_Click(sender As Object, e As EventArgs) Handles btnRedLiberoVisitante.Click
        Try
10:         VerificaRedLibero(False)

        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - btnRedLiberoVisitante_Click - linha: " & Erl()))), "Grid - Parciais", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
