' Builds a one-row DataTable with each team's points per period of the game named in __Parametros,
' plus clock times of each phase when the modality code is 3. The game is loaded first because its
' two team codes decide which side each action's points go to. Actions are joined to line-ups by
' athlete and game, and to fundamentals by fundamento code, to get QTDPONTO, then summed once per
' distinct NUMETAPA. In the timing block, objJogo's filter methods select the actions of each
' phase, and the first and last of them give that phase's start and end.
Partial Public Module MRelatoriosBasquete
    Function montarPontuacaoPeriodo() As DataTable
        ' The table's schema comes from createTablePontuacaoPeriodo; every value below goes into
        ' the single row created before the loop and added just before returning.
        Dim out As DataTable = createTablePontuacaoPeriodo()
        Dim objAJ As New GALRANIA.Dados.csAcaojogo
        Dim objEJ As New GALRANIA.Dados.csEscalacaojogo
        Dim objFND As New GALRANIA.Dados.csFundamento
        Dim objJogo As New GALRANIA.Dados.csJogo
        ' Ea and Ei take only periods 1 to 4, so extra-time points never reach the totals. For
        ' example, home periods of 10, 12, 8 and 15 plus 6 in period 5 give EquipeCasaT 45 and
        ' EquipeCasaPE 6.
        Dim Ea As Integer = 0
        Dim Ei As Integer = 0

        ' CODEQUIPEA and CODEQUIPEB, read in both point queries, come from this load, so it must
        ' run before the loop.
        objJogo.GetDetail(__Parametros.CodJogo)
        If IsNothing(objJogo) Then Throw New Exception("Não foi possível localizar o jogo.")

        Dim row = out.NewRow
        ' Each distinct NUMETAPA, in ascending order, picks which columns its points go to. Values
        ' 1 to 4 use the numbered columns and any higher value adds into the extra-time columns.
        For Each p In From AJ In objAJ.GetDetail(String.Empty) Order By AJ.NUMETAPA Select AJ.NUMETAPA Distinct
            ' Home points add up QTDPONTO for this period's actions of team A's athletes (an own goal,
            ' fundamento 53, counts for the other side); shoot-out kicks are left out.
            Dim ptEC As Integer = (From b In (
                                                From b In (From AJ In objAJ.GetDetail(String.Empty)
                                                Join EJ In objEJ.GetDetail(String.Empty)
                                                On AJ.CODATLETA Equals EJ.CODATLETA And AJ.CODJOGO Equals EJ.CODJOGO
                                                Select New With {.AJ = AJ, .EJ = EJ})
                                                Join FU In objFND.GetDetail(String.Empty)
                                                On b.AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                                                Select New With {.b = b, .FU = FU}) Where _
                                                b.b.AJ.NUMETAPA = p AndAlso (b.b.EJ.CODTIME = objJogo.CODEQUIPEA) <> (b.b.AJ.CODFUNDAMENTO = 53) AndAlso Not EhDisputa(b.b.AJ)).Select(Function(b) b.FU.QTDPONTO).Sum()
            ' Visiting points are those of team B in the same period.
            Dim ptEV As Integer = (From b In (
                                                From b In (From AJ In objAJ.GetDetail(String.Empty)
                                                Join EJ In objEJ.GetDetail(String.Empty)
                                                On AJ.CODATLETA Equals EJ.CODATLETA And AJ.CODJOGO Equals EJ.CODJOGO
                                                Select New With {.AJ = AJ, .EJ = EJ})
                                                Join FU In objFND.GetDetail(String.Empty)
                                                On b.AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                                                Select New With {.b = b, .FU = FU}) Where _
                                                b.b.AJ.NUMETAPA = p AndAlso (b.b.EJ.CODTIME = objJogo.CODEQUIPEB) <> (b.b.AJ.CODFUNDAMENTO = 53) AndAlso Not EhDisputa(b.b.AJ)).Select(Function(b) b.FU.QTDPONTO).Sum()

            ' The column name is built from the period number, so p = 3 writes EquipeCasaP3 and
            ' EquipeVisitanteP3.
            If p < 5 Then
                row("EquipeCasaP" & p) = IIf(IsNothing(ptEC), 0, ptEC)
                row("EquipeVisitanteP" & p) = IIf(IsNothing(ptEV), 0, ptEV)
                Ea += IIf(IsNothing(ptEC), 0, ptEC)
                Ei += IIf(IsNothing(ptEV), 0, ptEV)
            Else
                ' A new row's PE columns start as DBNull, so the first extra period counts from 0
                ' and later ones add on. Periods 5 and 6 with 3 and 2 home points leave
                ' EquipeCasaPE at 5.
                row("EquipeCasaPE") = If(IsDBNull(row("EquipeCasaPE")), 0, row("EquipeCasaPE")) + IIf(IsNothing(ptEC), 0, ptEC)
                row("EquipeVisitantePE") = If(IsDBNull(row("EquipeVisitantePE")), 0, row("EquipeVisitantePE")) + IIf(IsNothing(ptEV), 0, ptEV)
            End If
        Next
        ' Totals are written once after every period has been seen, from the regular-period sums
        ' only.
        row("EquipeCasaT") = Ea
        row("EquipeVisitanteT") = Ei

        '<----------- INICIO - Calculo dos horários para Futsal
        If __Parametros.CodModalidade = 3 Then
            ' The game is read again and LimpaVar is called on the fundamental and action objects
            ' before their GetDetail calls are reused for the timing queries.
            objJogo.GetDetail(__Parametros.CodJogo)
            objFND.LimpaVar()
            objAJ.LimpaVar()
            'Calculo TempoNormal - HorarioInicio e Horario Fim
            Dim dt = (From b In (From AJ In objAJ.GetDetail(String.Empty)
                       Join FU In objFND.GetDetail(String.Empty)
                       On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                       Select New With {.AJ = AJ, .FU = FU}) Where _
                       objJogo.filtroTempoNormal(b.AJ) Order By b.AJ.DATCTRINCLUSAO).Select(Function(b) b.AJ)
            ' Ordering by DATCTRINCLUSAO makes the first action the start and the last the end of
            ' regular time. The game start is the same value as the first-half start.
            If Not IsNothing(dt(0)) Then 'HorarioInicioJogo, HorarioInicioPrimeiroTempo
                row("HorarioInicioJogo") = dt(0).DATCTRINCLUSAO.ToString("HH:mm")
                row("HorarioInicioPrimeiroTempo") = dt(0).DATCTRINCLUSAO.ToString("HH:mm")
                row("HorarioFimPrimeiroTempo") = dt(dt.Count - 1).DATCTRINCLUSAO.ToString("HH:mm") 'HorarioFimPrimeiroTempo
            Else
                row("HorarioInicioJogo") = "-" 'HorarioInicioJogo, HorarioInicioPrimeiroTempo
                row("HorarioInicioPrimeiroTempo") = "-" 'HorarioInicioPrimeiroTempo
                row("HorarioFimPrimeiroTempo") = "-" 'HorarioFimPrimeiroTempo
            End If

            'HorarioInicioSegundoTempo, HorarioFimSegundoTempo, HorarioFimJogo
            dt = (From b In (From AJ In objAJ.GetDetail(String.Empty)
                       Join FU In objFND.GetDetail(String.Empty)
                       On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                       Select New With {.AJ = AJ, .FU = FU}) Where _
                       objJogo.filtroTempoSegundo(b.AJ) Order By b.AJ.DATCTRINCLUSAO).Select(Function(b) b.AJ)
            If Not IsNothing(dt(0)) Then
                row("HorarioInicioSegundoTempo") = dt(0).DATCTRINCLUSAO.ToString("HH:mm")
                row("HorarioFimSegundoTempo") = dt(dt.Count - 1).DATCTRINCLUSAO.ToString("HH:mm")
                ' This end-of-game time holds only when no later phase has actions. The extra-time
                ' block and then the shoot-out block overwrite it, so the latest phase with
                ' actions wins, and that depends on the blocks running in this order.
                row("HorarioFimJogo") = dt(dt.Count - 1).DATCTRINCLUSAO.ToString("HH:mm")
            Else
                row("HorarioInicioSegundoTempo") = "-"
                row("HorarioFimSegundoTempo") = "-"
                row("HorarioFimJogo") = "-"
            End If

            'HorarioInicioTempoExtra, HorarioFimTempoExtra
            dt = (From b In (From AJ In objAJ.GetDetail(String.Empty)
                       Join FU In objFND.GetDetail(String.Empty)
                       On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                       Select New With {.AJ = AJ, .FU = FU}) Where _
                       objJogo.filtroTempoExtra(b.AJ) Order By b.AJ.DATCTRINCLUSAO).Select(Function(b) b.AJ)
            If Not IsNothing(dt(0)) Then
                row("HorarioInicioTempoExtra") = dt(0).DATCTRINCLUSAO.ToString("HH:mm")
                row("HorarioFimTempoExtra") = dt(dt.Count - 1).DATCTRINCLUSAO.ToString("HH:mm")
                'HorarioFimJogo - caso tenha tempoextra o horarioFimJogo deve ser filrado pelo ultimo acaoJogo do tempoextra
                row("HorarioFimJogo") = dt(dt.Count - 1).DATCTRINCLUSAO.ToString("HH:mm")
            Else
                ' With no extra-time actions, HorarioFimJogo keeps the second-half value set
                ' above.
                row("HorarioInicioTempoExtra") = "-"
                row("HorarioFimTempoExtra") = "-"
            End If

            'HorarioInicioPenaltys, HorarioFimPenaltys
            Dim dtP = (From AJ In objAJ.GetDetail(String.Empty)
                Where objJogo.filtroTDS(AJ) Order By AJ.NUMSEQUENCIA Select _
               AJ.DATCTRINCLUSAO, AJ.DATTEMPOCORRIDO)
            If Not IsNothing(dtP(0)) Then
                row("HorarioInicioPenaltys") = dtP(0).DATCTRINCLUSAO.ToString("HH:mm")
                row("HorarioFimPenaltys") = dtP(dtP.Count - 1).DATCTRINCLUSAO.ToString("HH:mm")
                row("HorarioFimJogo") = dtP(dtP.Count - 1).DATCTRINCLUSAO.ToString("HH:mm")
            Else
                ' With no shoot-out actions, HorarioFimJogo keeps the end of extra time, or of the
                ' second half if there was no extra time.
                row("HorarioInicioPenaltys") = "-"
                row("HorarioFimPenaltys") = "-"
            End If
        End If
        '----------> FIM - Calculo dos horários para Futsal

        out.Rows.Add(row)
        ' The returned table always holds exactly one row. Timing columns stay DBNull unless the
        ' modality code is 3.
        Return out
    End Function
End Module
