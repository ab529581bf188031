' Builds the event log of the current game and set for the actions grid. It reads every stored
' action, substitution, time-out and libero redesignation through the GALRANIA.Dados GetDetail
' lists, joins them in memory with LINQ against lineups, fundamentos and teams, and keeps only
' rows whose game is __Parametros.codjogo and whose set is iNumEtapa. Each source writes into one
' staging table with a shared column layout and a Num_Tipo_Acao code: 0 for actions and
' redesignations, 1 for substitutions, 2 for time-outs. The staging table is sorted newest first,
' copied into a numbered table bound to dgvAcoes, and CarregaSubstituicoes then runs; the home and
' visitor time-out counters are rebuilt along the way.
Option Explicit On
Option Strict Off

Imports CB.ModuleGeral

Partial Public Class frmInputVlb
    Inherits System.Windows.Forms.Form

    Private Sub carregaAcao()
        Try

            Dim aux As String = ""
            ' Some of these objects are used both ways: GetDetail("") returns a list, while
            ' GetDetail with a single code is followed by reads of the object's own fields, so
            ' ObjTim's fields change as the loop runs.
            Dim objEscProf As New GALRANIA.Dados.csEscalacaoprofissional, objProfFil As New GALRANIA.Dados.csProfissionalfiliado, objRedLibero As New GALRANIA.Dados.csRedesignacaolibero
            Dim ObjEscJogo As New GALRANIA.Dados.csEscalacaojogo, objFunTec As New GALRANIA.Dados.csFuncaotecnica
            Dim ObjSub As New GALRANIA.Dados.csSubstituicao, ObjPedTempo As New GALRANIA.Dados.csPedidotempo
            Dim objFun As New GALRANIA.Dados.csFundamento, objAcaJogo As New GALRANIA.Dados.csAcaojogo
            Dim objAta As New GALRANIA.Dados.csAtleta, objJogo As New GALRANIA.Dados.csJogo, ObjTim As New GALRANIA.Dados.csTime
            Dim dtData As Date = Date.Today

            ' Staging table in insertion order; the final order comes only from the view sort
            ' applied after all sources are added.
            Dim dt As New System.Data.DataTable

            dt.Columns.Add("Cod_Acao", Type.GetType("System.Int32"))
            dt.Columns.Add("tempo", Type.GetType("System.String"))
            dt.Columns.Add("Nom_Fundamento", Type.GetType("System.String"))
            dt.Columns.Add("Num_Camisa", Type.GetType("System.String"))
            dt.Columns.Add("Nom_Time", Type.GetType("System.String"))
            dt.Columns.Add("Num_Tipo_Acao", Type.GetType("System.String"))
            dt.Columns.Add("Num_Etapa", Type.GetType("System.Int32"))


            '___ PROCESSO DE REORDENAÇÃO DAS AÇÕES EM ORDEM DECRESCENTE ___
            Dim listInlcusao2020 = _
                (From AJ In objAcaJogo.GetDetail("") _
                 Join F In objFun.GetDetail("") _
                 On AJ.CODFUNDAMENTO Equals F.PKCODFUNDAMENTO _
                 Where AJ.CODJOGO = __Parametros.codjogo And _
                 AJ.NUMETAPA = iNumEtapa And (F.INDFALTA Or F.INDPONTO) Select Tempo = AJ.DATCTRINCLUSAO, PKCODACAOJOGO = AJ.PKCODACAOJOGO, NOMFUNDAMENTO = F.NOMFUNDAMENTO, NUMSEQUENCIA = AJ.NUMSEQUENCIA, NUMETAPA = AJ.NUMETAPA, CODATLETA = AJ.CODATLETA, CODTIME = AJ.CODTIME, CODPROFISSIONALFILIADO = AJ.CODPROFISSIONALFILIADO, F.PKCODFUNDAMENTO).OrderByDescending(Function(b) b.NUMSEQUENCIA)
            '_______________________________________________________________


            '' PROCESSO PARA CARREGAR SUBISTITUIÇÕES JOGADORES OFICIAIS, LIBEROS, JOGADORES EM ADDX.
            '_______________________________________

            Dim ListSubstituicoes As List(Of GALRANIA.Dados.csSubstituicaoFields) = ObjSub.GetDetail("")
            ' Two separate lineup lists are fetched so the substitution can be joined once for the
            ' entering athlete and once for the leaving athlete.
            Dim ListsEscJogo As List(Of GALRANIA.Dados.csEscalacaojogoFields) = ObjEscJogo.GetDetail("")

            Dim SubstituiaoEsEscJogo = From S In ListSubstituicoes
                                       Join EJE In ListsEscJogo On S.CODATLETAENTRADA Equals EJE.CODATLETA
                                       Select S, EJE

            Dim ListsEscJogo2 As List(Of GALRANIA.Dados.csEscalacaojogoFields) = ObjEscJogo.GetDetail("")

            Dim Substituicao = From b In SubstituiaoEsEscJogo Join EJS In ListsEscJogo2 On b.S.CODATLETASAIDA Equals EJS.CODATLETA
                                   Select b, EJS

            Dim ListTime As List(Of GALRANIA.Dados.csTimeFields) = ObjTim.GetDetail("")

            ' The team shown is the one on the entering athlete's lineup row, and the game and set
            ' filter is applied only here, after both lineup joins.
            Dim lista = From b In Substituicao Join T In ListTime On b.b.EJE.CODTIME Equals T.PKCODTIME
                Where b.b.S.CODJOGO = __Parametros.codjogo And b.b.S.NUMETAPA = iNumEtapa _
                            Select Tempo = b.b.S.DATCTRINCLUSAO, DATTEMPOJOGO = b.b.S.DATTEMPOJOGO, PKCODSUBSTITUICAO = b.b.S.PKCODSUBSTITUICAO, NOMTIME = T.NOMTIME, atletaEntrada = b.b.EJE.NUMCAMISA, atletaSaida = b.EJS.NUMCAMISA, NUMETAPA = b.b.S.NUMETAPA _
                            Order By DATTEMPOJOGO Descending

            '________________________________________
            ''Fim do processo de carregar substituições envolvendo jogadores oficiais, liberos, jogadores em Adds.

            '_______________ PROCESSO PARA CARREGAR TEMPOS ________________________________

            Dim ListPedidoTempo As List(Of GALRANIA.Dados.csPedidotempoFields) = ObjPedTempo.GetDetail("")
            ' A fresh team list per source keeps each join independent of the others.
            Dim ListTime2 As List(Of GALRANIA.Dados.csTimeFields) = ObjTim.GetDetail("")

            Dim pedidoTempoTime = From PT In ListPedidoTempo _
            Join T In ListTime2 On PT.CODTIME Equals T.PKCODTIME _
            Where PT.CODJOGO = __Parametros.codjogo And PT.NUMETAPA = iNumEtapa Select Tempo = PT.DATCTRINCLUSAO, DATTEMPOJOGO = PT.DATTEMPOJOGO, PKCODPEDIDOTEMPO = PT.PKCODPEDIDOTEMPO, NOMTIME = T.NOMTIME, NUMETAPA = PT.NUMETAPA _
            Order By DATTEMPOJOGO Descending
            '______________________________________________

            '________________________________ PROCESSO DE REDESIGNAÇÃO DO LIBERO ___________________

            Dim listRedLibero As List(Of GALRANIA.Dados.csRedesignacaoliberoFields) = objRedLibero.GetDetail("")
            Dim times As List(Of GALRANIA.Dados.csTimeFields) = ObjTim.GetDetail("")
            Dim auxrl = From RL In listRedLibero Join TI In times On RL.CODTIME Equals TI.PKCODTIME

            Dim ListsEscJogo3 As List(Of GALRANIA.Dados.csEscalacaojogoFields) = ObjEscJogo.GetDetail("")

            ' The old libero's lineup is joined here and the new libero's lineup in the next
            ' query, so both shirt numbers are available.
            Dim EscJogoJunionAux = From b In auxrl Join EJantigo In ListsEscJogo3 On b.RL.CODANTIGOLIBERO Equals EJantigo.CODATLETA

            Dim ListsEscJogo4 As List(Of GALRANIA.Dados.csEscalacaojogoFields) = ObjEscJogo.GetDetail("")

            ' NumCamisa puts the new libero first: new shirt 12 and old shirt 7 give "12/7".
            Dim ListMostrar = From b In EscJogoJunionAux _
                 Join EJnovo In ListsEscJogo4 On b.b.RL.CODNOVOLIBERO Equals EJnovo.CODATLETA _
                 Where b.b.RL.CODJOGO = __Parametros.codjogo And b.b.RL.NUMETAPA = iNumEtapa _
                 Select Tempo = b.b.RL.DATCTRINCLUSAO, NOMTIME = b.b.TI.NOMTIME, NUMETAPA = b.b.RL.NUMETAPA, PKCODREDESIGNACAOLIBERO = b.b.RL.PKCODREDESIGNACAOLIBERO, NumCamisa = (EJnovo.NUMCAMISA & "/" & b.EJantigo.NUMCAMISA) _
                 Order By Tempo Descending


            ' Redesignations are added first, but their position in the grid is decided by the
            ' later sort on set and time.
            For Each _Item In ListMostrar
                Dim row As System.Data.DataRow = dt.NewRow
                row("tempo") = Format(_Item.Tempo, "yyyy-MM-dd HH:mm:ss")
                row("Cod_Acao") = _Item.PKCODREDESIGNACAOLIBERO
                row("Nom_Time") = _Item.NOMTIME
                row("Num_Camisa") = _Item.NumCamisa
                row("Nom_Fundamento") = "REDESIGNAÇÃO DE LIBERO"
                row("Num_Tipo_Acao") = 0
                row("Num_Etapa") = _Item.NUMETAPA
                dt.Rows.Add(row)
            Next

            ''_______________ FIM DO PROCESSO DE REDESIGNAÇÃO DE LIBERO __________________________

            ''____________________ PROCESSO PARA CARREGAR AÇÕES JOGADAS NA SUMULA ______________


            Dim ListAcaoJogo As List(Of GALRANIA.Dados.csAcaojogoFields) = objAcaJogo.GetDetail("")
            Dim ListFundamento As List(Of GALRANIA.Dados.csFundamentoFields) = objFun.GetDetail("")

            ' Only actions whose fundamento code is 63 are taken here, and they are listed with
            ' empty team and shirt.
            Dim tabsestsJaj = From AJ In ListAcaoJogo _
                Join FU In ListFundamento On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
                Where AJ.CODJOGO = __Parametros.codjogo And AJ.NUMETAPA = iNumEtapa And AJ.CODFUNDAMENTO = 63 _
                Select AJ.PKCODACAOJOGO, AJ.DATCTRINCLUSAO, AJ.NUMSEQUENCIA, AJ.NUMETAPA, FU.NOMFUNDAMENTO


            For Each _Item In tabsestsJaj
                Dim row As System.Data.DataRow = dt.NewRow
                row("tempo") = Format(_Item.DATCTRINCLUSAO, "yyyy-MM-dd HH:mm:ss")
                row("Cod_Acao") = _Item.PKCODACAOJOGO
                row("Nom_Time") = ""
                row("Num_Camisa") = ""
                row("Nom_Fundamento") = _Item.NOMFUNDAMENTO
                row("Num_Tipo_Acao") = 0
                row("Num_Etapa") = _Item.NUMETAPA
                dt.Rows.Add(row)
            Next

            ''________________ PROCESSO DOS LIBEROS OU OFICIAIS NAS SUMULAS ___________

            For Each _Item In listInlcusao2020  'LISTA DE AÇÕES JOGADAS

                ' Team and shirt are filled by the branch below; if professional, athlete and team
                ' codes are all zero, both stay DBNull.
                Dim row As System.Data.DataRow = dt.NewRow
                row("tempo") = Format(_Item.Tempo, "yyyy-MM-dd HH:mm:ss")
                row("Cod_Acao") = _Item.PKCODACAOJOGO
                row("Nom_Fundamento") = _Item.NOMFUNDAMENTO
                row("Num_Tipo_Acao") = 0
                row("Num_Etapa") = _Item.NUMETAPA

                ' The professional code is checked first, so an action carrying both a
                ' professional and an athlete is shown as the professional's.
                If _Item.CODPROFISSIONALFILIADO <> 0 Then 'SE FOR TREINADOR OU AUX TECNICO

                    Dim RegEscProf = From PF In objProfFil.GetDetail("") Where PF.CODFILIADO = _Item.CODPROFISSIONALFILIADO Select PF.CODFILIADO
                    Dim RegTime = From TI In ObjTim.GetDetail("") Where TI.PKCODTIME = _Item.CODTIME Select TI.NOMTIME
                    ' The filter text is built by concatenating the numeric codes. The
                    ' professional needs an escalation row for this game, because index 0 on an
                    ' empty list throws and the catch below wraps the error.
                    Dim RegEscProfMostrar As List(Of GALRANIA.Dados.csEscalacaoprofissionalFields) = objEscProf.GetDetail("cod_profissional_filiado = " & _Item.CODPROFISSIONALFILIADO & " and cod_jogo = " & __Parametros.codjogo)
                    objFunTec.GetDetail(RegEscProfMostrar(0).CODFUNCAOTECNICA)

                    row("Nom_Time") = RegTime(0)
                    ' The function name is trimmed, stripped of accents and lowercased before
                    ' comparison. "Técnico" becomes "tecnico" and shows "T"; any other function
                    ' shows "AT".
                    row("Num_Camisa") = IIf(MRelatoriosBasquete.RetiraAcentuacao(Trim(objFunTec.NOMFUNCAOTECNICA)).ToLower = "tecnico", "T", "AT")

                ElseIf _Item.CODATLETA <> 0 Then

                    Dim RegAtleta = From ATL In objAta.GetDetail("") Where ATL.CODFILIADO = _Item.CODATLETA Select ATL.CODFILIADO
                    Dim RegTime = From TI In ObjTim.GetDetail("") Where TI.PKCODTIME = _Item.CODTIME Select TI.NOMTIME
                    ' As with professionals, the athlete must have a lineup row in this game for
                    ' index 0 to exist.
                    Dim RegEscAtl As List(Of GALRANIA.Dados.csEscalacaojogoFields) = ObjEscJogo.GetDetail("cod_atleta = " & _Item.CODATLETA & " and cod_jogo = " & __Parametros.codjogo)

                    row("Nom_Time") = RegTime(0)
                    row("Num_Camisa") = RegEscAtl(0).NUMCAMISA
                ElseIf _Item.CODTIME <> 0 Then
                    ' GetDetail with the team code loads that team into ObjTim, whose NOMTIME is
                    ' read right after.
                    ObjTim.GetDetail(_Item.CODTIME)
                    row("Nom_Time") = ObjTim.NOMTIME
                End If

                dt.Rows.Add(row)

            Next

            '_______________ PROCESSO DE COLOCAR JUNTAS AS SUBSTITUIÇÕETS COM JOGADORES OFICIAIS E JOGADORES COM JOGADORES EM ADDX

            For Each _Item In lista
                Dim row As System.Data.DataRow = dt.NewRow
                row("tempo") = Format(_Item.Tempo, "yyyy-MM-dd HH:mm:ss")
                row("Cod_Acao") = _Item.PKCODSUBSTITUICAO
                row("Nom_Time") = _Item.NOMTIME
                ' Entering shirt first, then leaving shirt: entry 10 and exit 4 give "10 / 4".
                row("Num_Camisa") = _Item.atletaEntrada & " / " & _Item.atletaSaida
                row("Nom_Fundamento") = "SUBSTITUIÇÃO"
                row("Num_Tipo_Acao") = 1
                row("Num_Etapa") = _Item.NUMETAPA
                dt.Rows.Add(row)
            Next

            '_____________ PROCESSO PARA CARREGAR TEMPOS COM ACAO NA Table acao 

            btnQtdPedidoTempoCasa.Text = 0
            ' Both counters are reset before counting, so reloading the grid does not add on top
            ' of earlier totals.
            btnQtdPedidoTempoVisitante.Text = 0

            For Each _Item In pedidoTempoTime
                Dim row As System.Data.DataRow = dt.NewRow
                row("tempo") = Format(_Item.Tempo, "yyyy-MM-dd HH:mm:ss")
                row("Cod_Acao") = _Item.PKCODPEDIDOTEMPO
                row("Nom_Time") = _Item.NOMTIME
                row("Num_Camisa") = ""
                row("Nom_Fundamento") = "TEMPO"
                row("Num_Tipo_Acao") = 2
                row("Num_Etapa") = _Item.NUMETAPA
                dt.Rows.Add(row)

                ' Home is recognised only by an exact match of the team name with btnEquipeCasa's
                ' text; every other name counts as a visitor time-out.
                If _Item.NOMTIME = btnEquipeCasa.Text Then
                    btnQtdPedidoTempoCasa.Text = CInt(btnQtdPedidoTempoCasa.Text) + 1
                Else
                    btnQtdPedidoTempoVisitante.Text = CInt(btnQtdPedidoTempoVisitante.Text) + 1
                End If
            Next

            ' Tempo is text in "yyyy-MM-dd HH:mm:ss" form (a hidden column), so this text sort follows the clock,
            ' also across an hour. Rows with the same set and time fall
            ' back to the fundamental name in ascending order.
            dt.DefaultView.Sort = "Num_Etapa desc, tempo desc, Nom_Fundamento"

            Dim dt2 As System.Data.DataTable
            ' ToTable copies the rows in the view's sorted order, which the numbering loop below
            ' relies on.
            dt2 = dt.DefaultView.ToTable()
            Dim dt3 As New System.Data.DataTable
            ' Numbering counts down from the row count, so the newest row gets the highest number
            ' and the oldest gets 1: with 5 rows the numbers are 5, 4, 3, 2, 1.
            Dim i As Integer = dt2.Rows.Count

            ' Same layout as the staging table plus the Num column, which sits at index 1 and
            ' shifts the other columns one place right.
            dt3.Columns.Add("Cod_Acao", Type.GetType("System.Int32"))
            dt3.Columns.Add("Num", Type.GetType("System.Int32"))
            dt3.Columns.Add("tempo", Type.GetType("System.String"))
            dt3.Columns.Add("Nom_Fundamento", Type.GetType("System.String"))
            dt3.Columns.Add("Num_Camisa", Type.GetType("System.String"))
            dt3.Columns.Add("Nom_Time", Type.GetType("System.String"))
            dt3.Columns.Add("Num_Tipo_Acao", Type.GetType("System.String"))
            dt3.Columns.Add("Num_Etapa", Type.GetType("System.Int32"))

            For Each drAUX In dt2.Rows
                Dim row As System.Data.DataRow = dt3.NewRow
                row("Cod_Acao") = drAUX("Cod_Acao")
                row("Num") = i
                row("tempo") = drAUX("tempo")
                row("Nom_Fundamento") = drAUX("Nom_Fundamento")
                row("Num_Camisa") = drAUX("Num_Camisa")
                row("Nom_Time") = drAUX("Nom_Time")
                row("Num_Tipo_Acao") = drAUX("Num_Tipo_Acao")
                row("Num_Etapa") = drAUX("Num_Etapa")
                dt3.Rows.Add(row)
                i = i - 1
            Next

            ' The bound table is replaced on each call rather than updated.
            dgvAcoes.DataSource = dt3
            dgvAcoes.ClearSelection()

            ' Widths are set by column index, so adding or reordering columns in dt3 or in the
            ' grid changes which column gets which width.
            With dgvAcoes
                .Columns(2).Width = 37
                .Columns(8).Width = 43
                .Columns(7).Width = 60
                .Columns(6).Width = 140
                .Columns(4).Width = 290
            End With

            ' Runs only when everything above has succeeded.
            CarregaSubstituicoes()

        Catch ex As Exception
            ' Only the original message is carried over, with the method name and Erl appended.
            ' The result of TrataErro is thrown, so the caller gets a new exception without the
            ' original stack trace.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - carregaAcao - linha: " & Erl)))
        End Try

        ' Sits outside the Try, and since the catch always throws, focus moves to txtClick only
        ' after a successful load.
        txtClick.Focus()

    End Sub
End Class
