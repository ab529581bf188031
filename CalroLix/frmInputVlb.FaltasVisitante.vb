' Handles the sanction buttons of the scoring form. Each click handler first requires a selected
' athlete, reserve or staff member, raises the shared bMontaTela flag while it works, records a
' game action through InserirAcao and then applies follow-up steps such as ModificaPorPunicao,
' PuneAtleta or carregaProfissional. The A handlers count existing action records tied to the
' offender's CODFILIADO, then either log action 52 or escalate by calling the matching P handler
' directly. The P handler logs action 51 for the team opposite the offender, clears the rally
' waits and forces a position change and a technical stop. The E and D handlers log actions 50 and
' 49 and punish the athlete or, with no athlete chosen, reload the professionals of the stage's
' right-side team.
Imports GALRANIA.Tools.Properties

Partial Public Class frmInputVlb
    Inherits System.Windows.Forms.Form

    Private Sub btnFaltaAVisitante_Click(sender As System.Object, e As System.EventArgs) Handles btnFaltaAVisitante.Click
        Try
            If iCodAtletaSelecionado <= 0 And iCodReservaSelecionado <= 0 And iCodTecnicoSelecionado <= 0 Then
                MessageBox.Show("Você deve selecionar um atleta/profissional.", "Selecione um atleta/profissional!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim ocsP As New GALRANIA.Dados.csProfissionalfiliado
            Dim ocsAcaoJogo As New GALRANIA.Dados.csAcaojogo
            Dim ocsAtleta As New GALRANIA.Dados.csAtleta
            Dim iQtdeFaltas As Integer

            Dim iCodProfissional As Integer

            bMontaTela = True

            ' IIf treats a nonzero Integer as True, so the first nonzero code wins in the order
            ' athlete, reserve, technician; for example athlete 0, reserve 7 and technician 3 give
            ' 7.
            Dim iCodAtleta As Integer = IIf(iCodAtletaSelecionado, iCodAtletaSelecionado, IIf(iCodReservaSelecionado, iCodReservaSelecionado, iCodTecnicoSelecionado))

            ' With neither athlete nor reserve chosen, the code came from the technician, so it is
            ' looked up as a professional; otherwise it is looked up as an athlete, and in both
            ' cases only its CODFILIADO is kept for the counts below.
            If iCodAtletaSelecionado <= 0 And iCodReservaSelecionado <= 0 Then
                ocsP.GetDetail(iCodAtleta)
                iCodProfissional = ocsP.CODFILIADO
            Else
                ocsAtleta.GetDetail(iCodAtleta)
                iCodProfissional = ocsAtleta.CODFILIADO
            End If

            ' Counts every action record whose athlete shares that CODFILIADO; the action list is
            ' not filtered by game or action code here.
            Dim difs = From AJ In ocsAcaoJogo.GetDetail() _
                       Join ATL In ocsAtleta.GetDetail() On AJ.CODATLETA Equals ATL.PKCODATLETA
                       Where ATL.CODFILIADO = iCodProfissional

            iQtdeFaltas = difs.Count

            'Pode ser tecnico ou assistente
            Dim ocstecnicos = From AJ In ocsAcaoJogo.GetDetail() _
                Join PF In ocsP.GetDetail() On AJ.CODPROFISSIONALFILIADO Equals PF.PKCODPROFISSIONALFILIADO
                Where PF.CODFILIADO = iCodProfissional

            ' Adds actions tied to professionals with the same CODFILIADO, so athletes and staff
            ' of that affiliation share one count; for example 0 athlete rows plus 1 staff row
            ' gives 1, which escalates.
            iQtdeFaltas = iQtdeFaltas + ocstecnicos.Count

            ' A zero count logs action 52 with no team; any existing record instead runs the P
            ' handler, which repeats its own selection check and team lookup.
            If iQtdeFaltas = 0 Then
                InserirAcao(52, 0)
            Else
                btnFaltaPVisitante_Click(Nothing, Nothing)
            End If

            ' Runs after either branch with False, the value every visitor handler here passes;
            ' the home handler passes True.
            ModificaPorPunicao(iCodAtleta, False)

            bMontaTela = False

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnFaltaAVisitante_Click - linha: " & Erl())))
        End Try
    End Sub
    Private Sub btnFaltaPVisitante_Click(sender As System.Object, e As System.EventArgs) Handles btnFaltaPVisitante.Click
        Try
            If iCodAtletaSelecionado <= 0 And iCodReservaSelecionado <= 0 And iCodTecnicoSelecionado <= 0 Then
                MessageBox.Show("Você deve selecionar um atleta/profissional.", "Selecione um atleta/profissional!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim ocsJogo As New GALRANIA.Dados.csJogo
            Dim ocsTime As New GALRANIA.Dados.csTime
            Dim ocsAtleta As New GALRANIA.Dados.csAtleta
            Dim ocspfilia As New GALRANIA.Dados.csProfissionalfiliado

            ' Loads the current game so CODEQUIPEA and CODEQUIPEB are available to decide which
            ' team receives the action.
            ocsJogo.GetDetail(__Parametros.CodJogo)
            bMontaTela = True

            If iCodAtletaSelecionado <= 0 And iCodReservaSelecionado <= 0 Then

                ' The team is found by matching the technician's CODFILIADO to a team's
                ' CODFILIADO; addFalta runs first, then ocsTime.GetDetail loads the first match
                ' into ocsTime, whose PKCODTIME is compared below.
                Dim codProf = From PF In ocspfilia.GetDetail()
                              Join TI In ocsTime.GetDetail _
                                 On PF.CODFILIADO Equals TI.CODFILIADO
                              Where PF.PKCODPROFISSIONALFILIADO = iCodTecnicoSelecionado
                              Select TI.PKCODTIME

                addFalta(iCodTecnicoSelecionado, False, 1)
                ocsTime.GetDetail(codProf(0))

            Else

                ' Same lookup for a player: the athlete code takes precedence and the reserve is
                ' used only when the athlete code is 0; addFalta receives True here and False in
                ' the technician branch.
                Dim codProf = From ATL In ocsAtleta.GetDetail()
                              Join TI In ocsTime.GetDetail _
                                 On ATL.CODFILIADO Equals TI.CODFILIADO
                              Where ATL.PKCODATLETA = IIf(iCodAtletaSelecionado = 0, iCodReservaSelecionado, iCodAtletaSelecionado)
                              Select TI.PKCODTIME

                addFalta(IIf(iCodAtletaSelecionado = 0, iCodReservaSelecionado, iCodAtletaSelecionado), True, 1)
                ocsTime.GetDetail(codProf(0))
            End If

            ' Action 51 goes to the opposing team: if the offender's team is CODEQUIPEA, team B's
            ' code is passed, and any other team code sends team A's.
            If ocsTime.PKCODTIME = ocsJogo.CODEQUIPEA Then
                InserirAcao(51, ocsJogo.CODEQUIPEB)
            Else
                InserirAcao(51, ocsJogo.CODEQUIPEA)
            End If

            'Forçando Saque
            bEsperaRallyB = False
            ' Both rally waits are cleared before trocarPosicao(True) and ParadaTecnica run, in
            ' that order.
            bEsperaRallyA = False
            trocarPosicao(True)
            ParadaTecnica()

            bMontaTela = False

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnFaltaPVisitante_Click - linha: " & Erl())))
        End Try
    End Sub
    Private Sub btnFaltaEVisitante_Click(sender As System.Object, e As System.EventArgs) Handles btnFaltaEVisitante.Click
        Try
            ' Unlike the A and P handlers, this check ignores the reserve selection, so a reserve
            ' alone shows the message and stops.
            If iCodAtletaSelecionado <= 0 And iCodTecnicoSelecionado <= 0 Then
                MessageBox.Show("Você deve selecionar um atleta/profissional.", "Selecione um atleta/profissional!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Only the athlete selection decides the branch below: any nonzero value punishes that
            ' athlete, and zero falls back to the technician path.
            Dim PraPunirAtleta As Integer = iCodAtletaSelecionado

            bMontaTela = True

            ' Action 50 is logged before either branch, with no team code.
            InserirAcao(50, 0)

            If PraPunirAtleta Then

                ModificaPorPunicao(PraPunirAtleta, False)
                PuneAtleta(PraPunirAtleta, 50)

            Else

                ' bMontaTela is lowered before carregaProfissional runs, while the athlete branch
                ' keeps it raised until the end.
                bMontaTela = False
                Dim ocsetapa As New GALRANIA.Dados.csEtapa

                ' Takes CODTIMEDIREITA from the first stage row matching the current stage number
                ' and game, and reloads that team's professionals.
                Dim codprof = From ET In ocsetapa.GetDetail() _
                             Where ET.NUMETAPA = iNumEtapa And ET.CODJOGO = __Parametros.CodJogo Select ET.CODTIMEDIREITA

                carregaProfissional(codprof(0))

            End If


            bMontaTela = False

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnFaltaEVisitante_Click - linha: " & Erl())))
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as btnFaltaEVisitante_Click, but with action 49, and ModificaPorPunicao receives
    ''' False.
    ''' </summary>
    Private Sub btnFaltaDVisitante_Click(sender As System.Object, e As System.EventArgs) Handles btnFaltaDVisitante.Click
        Try
            If iCodAtletaSelecionado <= 0 And iCodTecnicoSelecionado <= 0 Then
                MessageBox.Show("Você deve selecionar um atleta/profissional.", "Selecione um atleta/profissional!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim PraPunirAtleta As Integer = iCodAtletaSelecionado

            bMontaTela = True

            InserirAcao(49, 0)

            ' As in the E handler, the action code passed to PuneAtleta equals the one just
            ' logged, so the punishment and the action stay paired.
            If PraPunirAtleta Then
                ModificaPorPunicao(PraPunirAtleta, False)
                PuneAtleta(PraPunirAtleta, 49)
            Else

                bMontaTela = False
                Dim ocsetapa As New GALRANIA.Dados.csEtapa

                ' Uses the right-side team of the current stage, the same choice the E handler
                ' makes.
                Dim codprof = From ET In ocsetapa.GetDetail() _
                             Where ET.NUMETAPA = iNumEtapa And ET.CODJOGO = __Parametros.CodJogo Select ET.CODTIMEDIREITA

                carregaProfissional(codprof(0))

            End If

            bMontaTela = False

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnFaltaDVisitante_Click - linha: " & Erl())))
        End Try
    End Sub
    Private Sub btnFaltaACasa_Click(sender As System.Object, e As System.EventArgs) Handles btnFaltaACasa.Click
        Try
            If iCodAtletaSelecionado <= 0 And iCodReservaSelecionado <= 0 And iCodTecnicoSelecionado <= 0 Then
                MessageBox.Show("Você deve selecionar um atleta/profissional.", "Selecione um atleta/profissional!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim ocsP As New GALRANIA.Dados.csProfissionalfiliado
            Dim ocsAcaoJogo As New GALRANIA.Dados.csAcaojogo
            Dim ocsAtleta As New GALRANIA.Dados.csAtleta
            Dim iQtdeFaltas As Integer

            Dim iCodProfissional As Integer

            bMontaTela = True

            ' Same first-nonzero choice as the visitor version; only the escalation target and the
            ' ModificaPorPunicao side flag differ.
            Dim iCodAtleta As Integer = IIf(iCodAtletaSelecionado, iCodAtletaSelecionado, IIf(iCodReservaSelecionado, iCodReservaSelecionado, iCodTecnicoSelecionado))

            If iCodAtletaSelecionado <= 0 And iCodReservaSelecionado <= 0 Then
                ocsP.GetDetail(iCodAtleta)
                iCodProfissional = ocsP.CODFILIADO
            Else
                ocsAtleta.GetDetail(iCodAtleta)
                iCodProfissional = ocsAtleta.CODFILIADO
            End If

            Dim difs = From AJ In ocsAcaoJogo.GetDetail() _
                       Join ATL In ocsAtleta.GetDetail() On AJ.CODATLETA Equals ATL.PKCODATLETA
                       Where ATL.CODFILIADO = iCodProfissional

            ' Same count as the visitor handler: athlete-linked actions first, staff-linked
            ' actions added below.
            iQtdeFaltas = difs.Count

            'Pode ser tecnico ou assistente
            Dim ocstecnicos = From AJ In ocsAcaoJogo.GetDetail() _
                Join PF In ocsP.GetDetail() On AJ.CODPROFISSIONALFILIADO Equals PF.PKCODPROFISSIONALFILIADO
                Where PF.CODFILIADO = iCodProfissional

            iQtdeFaltas = iQtdeFaltas + ocstecnicos.Count

            If iQtdeFaltas = 0 Then
                InserirAcao(52, 0)
            Else
                ' Escalates to the home P handler rather than the visitor one.
                btnFaltaPCasa_Click(Nothing, Nothing)
            End If

            ' True here, where the visitor handlers pass False.
            ModificaPorPunicao(iCodAtleta, True)

            bMontaTela = False
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnFaltaACasa_Click - linha: " & Erl())))
        End Try
    End Sub

End Class
