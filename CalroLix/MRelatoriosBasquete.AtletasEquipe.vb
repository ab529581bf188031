' Builds the per-player table for one team's basketball report. The team code comes from
' __Parametros. The team's lineup is joined to athlete records, and each player's actions in the
' current game are counted into goal and foul columns using action codes that depend on the
' modality. The rows are then copied into the table created by createTableAtletasEquipe. Finally,
' placeholder rows pad the table up to the maximum squad size for the modality, or the
' federation's own limit when one is set.
Imports CB.MGlobal
Imports System.Windows.Forms
Imports GALRANIA
Imports System.ServiceModel
Imports System.Data.Objects

Partial Module MRelatoriosBasquete


    ''' <summary>
    ''' Returns the DataTable from createTableAtletasEquipe, filled with one row per lineup player
    ''' and then the padding rows.
    ''' </summary>
    Public Function montarAtletasEquipe(ByVal sCodEquipe As String)
        Dim dt As DataTable = createTableAtletasEquipe(sCodEquipe)
        Dim codEquipe As Integer = 0
        Dim dtAtletas As New DataTable
        Dim drAtletas As DataRow
        Dim leg As New GALRANIA.Dados.csModalidadeesportiva
        Dim escala As New GALRANIA.Dados.csEscalacaojogo
        Dim acoes As New GALRANIA.Dados.csAcaojogo
        Dim oficiais As New GALRANIA.Dados.csOficial
        Dim atleta As New GALRANIA.Dados.csAtleta

        ' Any value other than "A" selects team B.
        If sCodEquipe = "A" Then
            codEquipe = __Parametros.CodEquipeA
        Else
            codEquipe = __Parametros.CodEquipeB
        End If

        ' The team's players, sorted by shirt number; qtd_relatorio marks those flagged for a report.
        Dim lstenum = From EJ In escala.GetDetail()
                      Join A In atleta.GetDetail() On EJ.CODATLETA Equals A.PKCODATLETA
                      Where EJ.CODTIME = codEquipe
                      Order By EJ.NUMCAMISA
                      Select A.NOMATLETA, A.CODREGISTROFMB, A.PKCODATLETA, EJ.NUMCAMISA, EJ.INDRELATORIO

        dtAtletas.Columns.Add("nom_atleta", Type.GetType("System.String"))
        dtAtletas.Columns.Add("num_registro", Type.GetType("System.String"))
        dtAtletas.Columns.Add("num_camisa", Type.GetType("System.Int32"))
        dtAtletas.Columns.Add("qtd_gols", Type.GetType("System.Int32"))
        dtAtletas.Columns.Add("qtd_faltaAdvertencia", Type.GetType("System.Int32"))
        dtAtletas.Columns.Add("qtd_falta2minutos", Type.GetType("System.Int32"))
        dtAtletas.Columns.Add("qtd_faltaDesqualificante", Type.GetType("System.Int32"))
        dtAtletas.Columns.Add("qtd_relatorio", Type.GetType("System.Int32"))

        'Contadores
        Dim qtd_FA As Integer = 0
        Dim qtd_F2 As Integer = 0
        Dim qtd_FD As Integer = 0
        Dim qtd_GL As Integer = 0

        For Each row_1 In lstenum
            ' The counters are reset for each player; without this, totals would carry over from
            ' the previous player.
            qtd_FA = 0 : qtd_F2 = 0 : qtd_FD = 0 : qtd_GL = 0
            ' A player with registration 0 gets a registration of shirt number times 999, so shirt
            ' 7 becomes 6993. qtd_relatorio is 1 only when INDRELATORIO is true.
            drAtletas = dtAtletas.NewRow : drAtletas("nom_atleta") = row_1.NOMATLETA : drAtletas("num_registro") = IIf(row_1.CODREGISTROFMB = 0, (row_1.NUMCAMISA * 999), row_1.CODREGISTROFMB) : drAtletas("num_camisa") = row_1.NUMCAMISA : drAtletas("qtd_relatorio") = IIf(row_1.INDRELATORIO = False, 0, 1)

            ' Only modalities 2 and 3 are counted. For any other modality, every counter stays 0.
            If __Parametros.CodModalidade = 2 Then

                ' Only the current game's actions for this athlete are counted. Actions recorded
                ' with NOMCTRPROCESSO "frmSeteMetros" are skipped.
                Dim lstacoes = acoes.GetDetail.Where(Function(b) b.CODATLETA = row_1.PKCODATLETA And b.CODJOGO = __Parametros.CodJogo And b.NOMCTRPROCESSO <> "frmSeteMetros")
                For Each ele In lstacoes

                    If ele.CODFUNDAMENTO = 37 Then
                        qtd_FA = qtd_FA + 1
                    ElseIf ele.CODFUNDAMENTO = 38 Then
                        qtd_F2 = qtd_F2 + 1
                    ElseIf ele.CODFUNDAMENTO = 39 Then
                        qtd_FD = qtd_FD + 1
                    ElseIf ele.CODFUNDAMENTO = 34 Or ele.CODFUNDAMENTO = 35 Then
                        qtd_GL = qtd_GL + 1
                    End If
                Next

            ElseIf __Parametros.CodModalidade = 3 Then

                Dim lstacoes = acoes.GetDetail.Where(Function(b) b.CODATLETA = row_1.PKCODATLETA And b.CODJOGO = __Parametros.CodJogo And b.NOMCTRPROCESSO <> "frmSeteMetros")
                For Each ele In lstacoes

                    ' Modality 3 has no code for qtd_F2, so its 2-minute column stays 0.
                    If ele.CODFUNDAMENTO = 41 Then
                        qtd_FA = qtd_FA + 1
                    ElseIf ele.CODFUNDAMENTO = 42 Then
                        qtd_FD = qtd_FD + 1
                    ElseIf ele.CODFUNDAMENTO = 46 Then
                        qtd_GL = qtd_GL + 1
                    End If
                Next

            End If

            drAtletas("qtd_faltaAdvertencia") = qtd_FA
            drAtletas("qtd_falta2minutos") = qtd_F2
            drAtletas("qtd_faltaDesqualificante") = qtd_FD
            drAtletas("qtd_gols") = qtd_GL
            dtAtletas.Rows.Add(drAtletas)
        Next

        Dim dr As DataRow
        Dim rowAtleta
        ' Copies the intermediate rows into the report table's column names, keeping the
        ' shirt-number order.
        For Each rowAtleta In dtAtletas.Rows
            dr = dt.NewRow
            dr("NmJogador") = rowAtleta("nom_atleta")
            dr("NrCamisa") = rowAtleta("num_camisa")
            dr("NrRegistro") = rowAtleta("num_registro")
            dr("NrGols") = rowAtleta("qtd_gols")
            dr("NrAdvertencia") = rowAtleta("qtd_faltaAdvertencia")
            dr("Nr2Minutos") = rowAtleta("qtd_falta2minutos")
            dr("NrDesqualificacao") = rowAtleta("qtd_faltaDesqualificante")
            dr("NrRelatorio") = rowAtleta("qtd_relatorio")
            dt.Rows.Add(dr)
        Next

        Dim objFMod As New GALRANIA.Dados.csFederacaormodalidade
        leg.GetDetail(__Parametros.CodModalidade)
        ' The modality's QTDMAXJOGADORES is the default squad size.
        Dim qtd_jogadores As Integer = leg.QTDMAXJOGADORES

        Dim lst = objFMod.GetDetail("").Where(Function(FM) FM.CODMODALIDADEESPORTIVA = __Parametros.CodModalidade And FM.CODFEDERACAO = __Parametros.CodFederacao).Select(Function(FM) FM.QTDMAXJOGADORES)
        ' The federation's value replaces the default only when a matching record exists and its
        ' value is above 0.
        If lst.Count > 0 Then
            If lst(0) > 0 Then
                qtd_jogadores = lst(0)
            End If
        End If

        ' Suppose 9 players are listed and qtd_jogadores is 14. Then i runs from 10 to 14 and adds
        ' 5 "-" rows, with NrRegistro values from 999990 to 1399986. If the team already fills the
        ' limit, no rows are added.
        For i As Integer = dt.Rows.Count + 1 To qtd_jogadores
            dr = dt.NewRow
            dr("NmJogador") = "-"
            dr("NrCamisa") = 0
            dr("NrRegistro") = i * 99999
            dr("NrGols") = 0
            dr("NrAdvertencia") = 0
            dr("Nr2Minutos") = 0
            dr("NrDesqualificacao") = 0
            dr("NrRelatorio") = 0
            dt.Rows.Add(dr)
        Next
        Return dt
    End Function


End Module
