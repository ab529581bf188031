' Builds the goals report table for the current game by loading all actions, fundamentals,
' athletes, lineups and teams, then joining them in memory. Only actions whose fundamental is
' marked as a point are kept, and only for the game's two teams. Rows are sorted by stage and
' elapsed time, and each one is numbered in that order.
Imports System.ServiceModel
Imports GALRANIA.Dados
Imports DBEsumula
Imports System.Windows.Forms
Partial Public Module MRelatoriosBasquete

    Function montaGolsFutebol()
        Dim dt = createTableGolsFutebol()
        Dim cls = New csEscalacaojogo
        Dim clsf = New csFundamento
        Dim clsAj = New csAcaojogo
        Dim clsAtleta = New csAtleta
        Dim tim = New csTime
        Dim cls2 = New csJogo
        Dim dr As DataRow
        Dim i As Integer = 1
        ' Loads the current game so CODEQUIPEA and CODEQUIPEB are set before the queries below run in
        ' the For Each.
        cls2.GetDetail(__Parametros.CodJogo)

        Dim acoes = clsAj.GetDetail(String.Empty)
        Dim fund = clsf.GetDetail(String.Empty)

        ' This is an inner join, so actions without a matching fundamental are dropped, as are
        ' fundamentals whose INDPONTO is false.
        Dim joinAcaoFundamento = From AJ In acoes
                                 Join FU In fund
                                 On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                                 Where FU.INDPONTO
                                 Select AJ, FU

        Dim atleta = clsAtleta.GetDetail(String.Empty)

        Dim joinAtleta = From AJ In joinAcaoFundamento
                         Join ATL In atleta
                         On AJ.AJ.CODATLETA Equals ATL.PKCODATLETA
                         Select AJ, ATL

        Dim esc = cls.GetDetail(String.Empty)
        Dim times = tim.GetDetail(String.Empty)

        ' Lineup rows are matched by athlete code alone, so an athlete who appears in several
        ' lineup rows produces one output row for each of them.
        Dim joinEscalacao = From TIJ In joinAtleta
                            Join EJ In esc
                            On TIJ.ATL.PKCODATLETA Equals EJ.CODATLETA
                            Select TIJ, EJ

        ' The filter relies on CODEQUIPEA and CODEQUIPEB, which are only set by the earlier
        ' cls2.GetDetail call.
        Dim joinTime = From EJ In joinEscalacao
                       Join TI In times
                       On EJ.EJ.CODTIME Equals TI.PKCODTIME
                       Where TI.PKCODTIME = cls2.CODEQUIPEA Or TI.PKCODTIME = cls2.CODEQUIPEB
                       Select EJ, TI

        ' Sorting by stage and then by elapsed time keeps goals in the order they happened within
        ' each stage.
        Dim dfgd = From a In joinTime
                   Order By a.EJ.TIJ.AJ.AJ.NUMETAPA, a.EJ.TIJ.AJ.AJ.DATTEMPOCORRIDO
                   Select a.EJ.TIJ.AJ.AJ.NUMETAPA, a.EJ.TIJ.AJ.AJ.DATTEMPOCORRIDO, a.EJ.TIJ.ATL.NOMATLETA, a.TI.NOMTIME, a.EJ.EJ.NUMCAMISA, a.EJ.TIJ.AJ.FU.SGLFUNDAMENTO

        For Each joinTimeRecord In dfgd
            dr = dt.NewRow
            With dr
                ' i starts at 1 and grows after each added row, so the third goal in sorted order
                ' gets Index 3.
                .Item("Index") = i
                .Item("Tipo") = joinTimeRecord.SGLFUNDAMENTO
                .Item("Tempo") = Format(joinTimeRecord.DATTEMPOCORRIDO, "mm:ss")
                .Item("Etapa") = RetornaStringEtapa(joinTimeRecord.NUMETAPA)
                .Item("Camisa") = joinTimeRecord.NUMCAMISA
                .Item("Atleta") = RetornaStringPrimeiraUpper(joinTimeRecord.NOMATLETA)
                .Item("Time") = joinTimeRecord.NOMTIME
                dt.Rows.Add(dr)
                i += 1
            End With
        Next
        Return dt
    End Function

End Module
