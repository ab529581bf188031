' Builds the per-team data tables for a match report from the GALRANIA.Dados classes, picking team
' A or B from __Parametros by the letter passed in. montarEquipe returns one row holding up to
' three timeout times, placed in slots Tempo1 to Tempo3 by game stage, plus counts of fundamento
' codes 35 and 36 for the team's athletes. montarComissao returns one row per staff member in the
' team's lineup, with a registration number and, depending on __Parametros.CodModalidade, either
' counts of fundamento codes 37 to 39 or the time of their first action. It then pads that table
' to four rows. Every query reads its data through GetDetail(String.Empty) and filters it in
' memory with LINQ.
Imports System.Data.SqlClient

Imports GALRANIA.Dados

Imports Microsoft.Reporting.WinForms

Imports CalroLix.MGlobal


Partial Public Module MRelatoriosBasquete

    Public Function montarEquipe(ByVal sCodEquipe As String)

        Dim tb As DataTable = createTableEquipes(sCodEquipe)
        Dim codEquipe As Integer = 0
        Dim faltas2minutos As Integer = 0
        Dim faltas7metros As Integer = 0
        Dim r As DataRow

        Dim objAcao As New GALRANIA.Dados.csAcaojogo
        Dim objEscalacao As New GALRANIA.Dados.csEscalacaojogo
        Dim objCompeticao As New GALRANIA.Dados.csCompeticao
        Dim objJogo As New GALRANIA.Dados.csJogo
        ' The date string converts back to a Date, so this holds today at midnight and is the base
        ' for the second-stage time threshold below.
        Dim horaPartida As Date = Format(Date.Today, "yyyy-MM-dd")

        ' Only an exact uppercase "A" selects team A; any other value, including "a", selects team
        ' B.
        If sCodEquipe = "A" Then
            codEquipe = __Parametros.CodEquipeA
        Else
            codEquipe = __Parametros.CodEquipeB
        End If

        ' Each action is joined to the lineup by athlete, so it counts only for athletes listed on
        ' the chosen team, and actions recorded by the frmSeteMetros process are left out.
        Dim dAcao = From AJ In objAcao.GetDetail(String.Empty) Join EJ In objEscalacao.GetDetail(String.Empty) On AJ.CODATLETA Equals EJ.CODATLETA Where EJ.CODTIME = codEquipe And AJ.NOMCTRPROCESSO <> "frmSeteMetros" Select AJ.CODFUNDAMENTO

        For Each cod In dAcao
            If cod = 35 Then
                faltas7metros += 1
            ElseIf cod = 36 Then
                faltas2minutos += 1
            End If
        Next

        Dim objPedTempo As New GALRANIA.Dados.csPedidotempo

        Dim pedidos = From P In objPedTempo.GetDetail(String.Empty)
                      Where P.CODTIME = codEquipe
                      Order By P.DATTEMPOJOGO
                      Select P.DATTEMPOJOGO, P.NUMETAPA

        r = tb.NewRow

        Dim etapa1 As Integer = 0
        Dim etapa2 As Integer = 0

        ' Timeouts with NUMETAPA 1 count toward etapa1, and every other stage counts toward
        ' etapa2. These counts decide the slot shifts below.
        For Each adados In pedidos
            If adados.NUMETAPA = 1 Then
                etapa1 += 1
            Else
                etapa2 += 1
            End If
        Next

        Dim nr As Integer = 0

        If pedidos.Count > 0 Then
            For Each adados In pedidos
                ' When the team called no first-stage timeout, slot Tempo1 is skipped once.
                ' Setting etapa1 to 1 stops a second skip.
                If adados.NUMETAPA > 1 Then

                    If etapa1 = 0 Then
                        etapa1 += 1
                        nr += 1
                    End If

                    Dim tempoTotalJogo = From C In objCompeticao.GetDetail(String.Empty)
                                         Join J In objJogo.GetDetail(String.Empty)
                                         On C.PKCODCOMPETICAO Equals J.CODCOMPETICAO
                                         Where J.PKCODJOGO = __Parametros.CodJogo
                                         Select C.QTDTEMPOPERIODO

                    ' Se só existe um tempo pedido e primeiro tempo já passou, força a apresentação do outro
                    If etapa2 = 1 And nr < 2 And adados.DATTEMPOJOGO > horaPartida.AddSeconds(tempoTotalJogo(0) - 300) Then
                        nr += 1
                        etapa2 += 1
                    End If

                End If

                nr += 1

                ' Only three slots exist, so any later timeouts are dropped.
                If nr > 3 Then
                    Exit For
                End If

                r("Tempo" & nr) = Format(adados.DATTEMPOJOGO, "mm:ss")
            Next
        End If

        r("Nr7Certo") = faltas7metros
        ' Nr7Metros is the sum of the code 35 and code 36 counts, and Nr7Certo is the code 35
        ' count alone.
        r("Nr7Metros") = faltas7metros + faltas2minutos

        tb.Rows.Add(r)

        montarEquipe = tb

    End Function

    Public Function montarComissao(ByVal sCodEquipe As String)

        Dim tb As DataTable = createTableComponenteBanco(sCodEquipe)
        Dim tt As New DataTable()
        Dim r, rX As DataRow
        Dim codEquipe As Integer = 0

        Dim objEscalacao As New GALRANIA.Dados.csEscalacaoprofissional
        Dim objFiliado As New GALRANIA.Dados.csProfissionalfiliado
        Dim objCartola As New GALRANIA.Dados.csOficial
        Dim objAcao As New CsAcaojogo

#Region "Definir Equipe"
        If sCodEquipe.ToUpper = "A" Then
            codEquipe = __Parametros.CodEquipeA
        Else
            codEquipe = __Parametros.CodEquipeB
        End If
#End Region

        ' Each selected row is a staff member in the team's lineup, joined to their filiado record
        ' for name and registration numbers.
        Dim rDados = From EP In objEscalacao.GetDetail(String.Empty)
                     Join PF In objFiliado.GetDetail(String.Empty)
                     On EP.CODPROFISSIONALFILIADO Equals PF.PKCODPROFISSIONALFILIADO
                     Where EP.CODTIME = codEquipe
                     Select PF.NOMPROFISSIONALFILIADO, PF.PKCODPROFISSIONALFILIADO, PF.NUMREGISTROFEDERACAO, PF.NUMREGISTROPROFISSIONAL

        tt.Columns.Add("Reg_Profissional", Type.GetType("System.String"))
        tt.Columns.Add("nom_profissional", Type.GetType("System.String"))
        tt.Columns.Add("qtd_faltaAdvertencia", Type.GetType("System.Int32"))
        tt.Columns.Add("qtd_falta2minutos", Type.GetType("System.Int32"))
        tt.Columns.Add("qtd_faltaDesqualificante", Type.GetType("System.Int32"))
        tt.Columns.Add("HrExpulsao", Type.GetType("System.String"))

        Dim qtdFaltas As Integer = 0
        Dim eExp As Integer = 0
        Dim rFDesq As Integer = 0

        For Each dado In rDados
            qtdFaltas = 0
            eExp = 0
            rFDesq = 0
            rX = tt.NewRow

            rX("nom_profissional") = dado.NOMPROFISSIONALFILIADO
            ' The federation number is used unless it is zero, in which case the professional
            ' number is used. An empty result is shown as "N/D".
            rX("Reg_Profissional") = IIf(dado.NUMREGISTROFEDERACAO = 0, dado.NUMREGISTROPROFISSIONAL, dado.NUMREGISTROFEDERACAO)

            If rX("Reg_Profissional") = String.Empty Then
                rX("Reg_Profissional") = "N/D"
            End If

            If __Parametros.CodModalidade = 2 Then

                ' In modality 2, each action by this professional adds to one counter: code 37 to
                ' warnings, 38 to two-minute, 39 to disqualifying.
                For Each a In (From AJ In objAcao.GetDetail(String.Empty) Where AJ.CODPROFISSIONALFILIADO = dado.PKCODPROFISSIONALFILIADO)
                    If a.CODFUNDAMENTO = 37 Then
                        qtdFaltas += 1
                    ElseIf a.CODFUNDAMENTO = 38 Then
                        eExp += 1
                    ElseIf a.CODFUNDAMENTO = 39 Then
                        rFDesq += 1
                    End If
                Next

            ElseIf __Parametros.CodModalidade = 3 Then

                Dim acoes = From AJ In objAcao.GetDetail(String.Empty) Where AJ.CODPROFISSIONALFILIADO = dado.PKCODPROFISSIONALFILIADO
                Dim hrExpulsao As Date = Nothing

                ' In modality 3 the counters stay zero. The first action's QTDTEMPOJOGO is taken
                ' as seconds from a zero Date, and only minutes and seconds are shown, so 754
                ' becomes 12:34. Above an hour the hour is dropped, so 3700 shows as 01:40.
                If acoes.Count <> 0 Then
                    hrExpulsao = hrExpulsao.AddSeconds(acoes(0).QTDTEMPOJOGO)
                    rX("HrExpulsao") = Format(hrExpulsao, "mm:ss")
                End If

            End If

            rX("qtd_faltaAdvertencia") = qtdFaltas
            rX("qtd_falta2minutos") = eExp
            rX("qtd_faltaDesqualificante") = rFDesq

            tt.Rows.Add(rX)
        Next


        ' Copies the working rows into the report table's own column names. HrExpulsao is carried
        ' over unset when modality 3 did not fill it.
        For Each linha In tt.Rows
            r = tb.NewRow
            r("RegProfissional") = linha("Reg_Profissional")
            r("NmProfissional") = linha("nom_profissional")
            r("FltProAdvertencia") = linha("qtd_faltaAdvertencia")
            r("FltPro2Minutos") = linha("qtd_falta2minutos")
            r("FltProDesqualificante") = linha("qtd_faltaDesqualificante")
            r("HrExpulsao") = linha("HrExpulsao")

            tb.Rows.Add(r)
        Next

        'Aproveitando a situação... Regra para impedir quebra no relatório
        For i As Integer = tb.Rows.Count + 1 To 4
            r = tb.NewRow

            r("RegProfissional") = 0
            r("NmProfissional") = i
            r("FltProAdvertencia") = 0
            r("FltPro2Minutos") = 0
            r("FltProDesqualificante") = 0
            r("HrExpulsao") = String.Empty

            tb.Rows.Add(r)
        Next


        montarComissao = tb

    End Function
End Module
