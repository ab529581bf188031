' Loads one game chosen through __Parametros.CodJogo into this form. It builds two grids (home and
' visitor) listing athletes ordered by shirt number, followed by technical staff, then shows both
' teams' pre-report validation state and switches the start, continue or view wording from data
' already recorded for the game. The game record must be read first because both teams and every
' query are keyed by its codes. xmlCor separately reads per-game colours from a local XML file.
Imports System.IO
Imports GALRANIA

Partial Public Class frmListarJogos
    Inherits System.Windows.Forms.Form

    Sub CarregarJogo()
        Try
            ' Each data object is reused for several GetDetail calls, with LimpaVar between them
            ' to reset its state.
            Dim jogo As New GALRANIA.Dados.csJogo
            Dim equipeA As New GALRANIA.Dados.csTime
            Dim equipeB As New GALRANIA.Dados.csTime
            Dim escalacaojogoA As New GALRANIA.Dados.csEscalacaojogo
            Dim escalacaojogoB As New GALRANIA.Dados.csEscalacaojogo
            Dim atleta As New GALRANIA.Dados.csAtleta
            Dim profissionaltime As New GALRANIA.Dados.csProfissionalfiliado
            Dim funcao As New GALRANIA.Dados.csFuncaotecnica
            Dim escalProf As New GALRANIA.Dados.csEscalacaoprofissional
            Dim escalProfB As New GALRANIA.Dados.csEscalacaoprofissional
            Dim tblAtletas As New DataTable
            Dim tblAtletasB As New DataTable

            Dim L As DataRow


            ' Both tables share one schema so both grids show the same columns; staff rows reuse
            ' it, leaving the flag columns empty.
            tblAtletas.Columns.Add("cod", Type.GetType("System.Int32"))
            tblAtletas.Columns.Add("Nome", Type.GetType("System.String"))
            tblAtletas.Columns.Add("Funcao", Type.GetType("System.String"))
            tblAtletas.Columns.Add("numero", Type.GetType("System.Int32"))
            tblAtletas.Columns.Add("ind_titular_entrada", Type.GetType("System.Boolean"))
            tblAtletas.Columns.Add("ind_capitao", Type.GetType("System.Boolean"))
            tblAtletas.Columns.Add("libero", Type.GetType("System.Boolean"))
            tblAtletasB.Columns.Add("cod", Type.GetType("System.Int32"))
            tblAtletasB.Columns.Add("Nome", Type.GetType("System.String"))
            tblAtletasB.Columns.Add("Funcao", Type.GetType("System.String"))
            tblAtletasB.Columns.Add("numero", Type.GetType("System.Int32"))
            tblAtletasB.Columns.Add("ind_titular_entrada", Type.GetType("System.Boolean"))
            tblAtletasB.Columns.Add("ind_capitao", Type.GetType("System.Boolean"))
            tblAtletasB.Columns.Add("libero", Type.GetType("System.Boolean"))


            ' Everything below depends on this call, since the team codes and the game key come
            ' from the loaded record.
            jogo.GetDetail(__Parametros.CodJogo)

            equipeA.GetDetail(jogo.CODEQUIPEA)
            equipeB.GetDetail(jogo.CODEQUIPEB)

            ' Joins the game line-up to all athletes by athlete code, so a line-up entry without a
            ' matching athlete is dropped; ordering by shirt number sets the grid order.
            Dim listaAtletasA = From EJ In escalacaojogoA.GetDetail("cod_jogo = " & jogo.PKCODJOGO & " and cod_time = " & equipeA.PKCODTIME) _
                                Join A In atleta.GetDetail(String.Empty) On EJ.CODATLETA Equals A.PKCODATLETA _
                                Select EJ, A Order By EJ.NUMCAMISA

            Dim listaAtletasB = From EJ In escalacaojogoA.GetDetail("cod_jogo = " & jogo.PKCODJOGO & " and cod_time = " & equipeB.PKCODTIME) _
                                Join A In atleta.GetDetail(String.Empty) On EJ.CODATLETA Equals A.PKCODATLETA _
                                Select EJ, A Order By EJ.NUMCAMISA


            ' Staff line-ups for the game are filtered by team code, one query per side.
            Dim listaProfissionais = escalProf.GetDetail("cod_jogo = " & jogo.PKCODJOGO & " and cod_time = " & equipeA.PKCODTIME)
            Dim listaProfissionaisB = escalProfB.GetDetail("cod_jogo = " & jogo.PKCODJOGO & " and cod_time = " & equipeB.PKCODTIME)


            If listaAtletasA.Count > 0 Then
                For Each r In listaAtletasA
                    escalacaojogoA.LimpaVar()
                    L = tblAtletas.NewRow
                    L("cod") = r.A.PKCODATLETA
                    L("Nome") = r.A.NOMATLETA
                    ' The role text comes from the libero flag alone, so a libero shows "LIBERO"
                    ' and anyone else "ATLETA".
                    L("Funcao") = IIf(r.EJ.INDLIBERO = False, "ATLETA", "LIBERO")
                    L("numero") = r.EJ.NUMCAMISA
                    ' The flags are written as 1 or 0 into the Boolean columns rather than copied
                    ' directly.
                    L("ind_titular_entrada") = IIf(r.EJ.INDTITULAR = True, 1, 0)
                    L("ind_capitao") = IIf(r.EJ.INDCAPITAO = True, 1, 0)
                    L("libero") = IIf(r.EJ.INDLIBERO = True, 1, 0)
                    tblAtletas.Rows.Add(L)
                Next
            End If

            If listaAtletasB.Count > 0 Then
                For Each r In listaAtletasB
                    escalacaojogoB.LimpaVar()
                    L = tblAtletasB.NewRow
                    L("cod") = r.A.PKCODATLETA
                    L("Nome") = r.A.NOMATLETA
                    L("Funcao") = IIf(r.EJ.INDLIBERO = False, "ATLETA", "LIBERO")
                    L("numero") = r.EJ.NUMCAMISA
                    L("ind_titular_entrada") = IIf(r.EJ.INDTITULAR = True, 1, 0)
                    L("ind_capitao") = IIf(r.EJ.INDCAPITAO = True, 1, 0)
                    L("libero") = IIf(r.EJ.INDLIBERO = True, 1, 0)
                    tblAtletasB.Rows.Add(L)
                Next
            End If

            ' Staff rows are added after the athletes, so each grid lists players first and staff
            ' below.
            If listaProfissionais.Count > 0 Then
                For Each r In listaProfissionais
                    ' Looks up the affiliated professional named on this line-up entry to get the
                    ' name shown in the grid.
                    Dim profissionalfiliados = profissionaltime.GetDetail("cod_profissional_filiado = " & r.CODPROFISSIONALFILIADO)
                    profissionaltime.LimpaVar()
                    escalProf.LimpaVar()
                    For Each pf In profissionalfiliados
                        ' Reads the line-up again for this professional, game and team; only the
                        ' first row's technical function code is used for the role.
                        Dim listaEscalacao = escalProf.GetDetail("cod_jogo = " & jogo.PKCODJOGO & " and cod_profissional_filiado = " & pf.PKCODPROFISSIONALFILIADO & " and cod_time = " & equipeA.PKCODTIME)
                        Dim listafuncao = funcao.GetDetail("cod_funcao_tecnica = " & listaEscalacao(0).CODFUNCAOTECNICA)
                        L = tblAtletas.NewRow
                        ' Code 0 and shirt number 0 mark staff rows, as opposed to athletes, which
                        ' carry their real code and number.
                        L("cod") = 0
                        L("Nome") = pf.NOMPROFISSIONALFILIADO
                        ' With no matching function the role cell stays empty instead of holding a
                        ' name.
                        If Not listafuncao.Count = 0 Then
                            L("Funcao") = listafuncao(0).NOMFUNCAOTECNICA
                        End If
                        L("numero") = 0
                        tblAtletas.Rows.Add(L)
                        funcao.LimpaVar()
                    Next
                Next
            End If

            If listaProfissionaisB.Count > 0 Then
                For Each r In listaProfissionaisB
                    Dim profissionalfiliadosB = profissionaltime.GetDetail("cod_profissional_filiado = " & r.CODPROFISSIONALFILIADO)
                    profissionaltime.LimpaVar()
                    escalProfB.LimpaVar()
                    For Each pf In profissionalfiliadosB
                        ' Same as the home side, keyed on team B.
                        Dim listaEscalacao = escalProfB.GetDetail("cod_jogo = " & jogo.PKCODJOGO & " and cod_profissional_filiado = " & pf.PKCODPROFISSIONALFILIADO & " and cod_time = " & equipeB.PKCODTIME)
                        Dim listafuncao = funcao.GetDetail("cod_funcao_tecnica = " & listaEscalacao(0).CODFUNCAOTECNICA)
                        L = tblAtletasB.NewRow
                        L("cod") = 0
                        L("Nome") = pf.NOMPROFISSIONALFILIADO
                        If Not listafuncao.Count = 0 Then
                            L("Funcao") = listafuncao(0).NOMFUNCAOTECNICA
                        End If
                        L("numero") = 0
                        tblAtletasB.Rows.Add(L)
                        funcao.LimpaVar()
                    Next
                Next
            End If

            ' Stores both team codes for other screens, which read them from __Parametros once the
            ' game is loaded.
            __Parametros.CodEquipeA = equipeA.PKCODTIME
            __Parametros.CodEquipeB = equipeB.PKCODTIME
            dgvProfissionaisCasa.DataSource = tblAtletas
            dgvProfissionaisVisitante.DataSource = tblAtletasB
            pnlListaJogadores.Visible = True
            pnlBotoes.Visible = True

            lblEquipeA.Text = "Equipe A - " & equipeA.NOMTIME
            lblEquipeB.Text = "Equipe B - " & equipeB.NOMTIME

            Dim newSize As New Size()
            newSize.Height = 24
            newSize.Width = 24

            ' The X icon is resized to 24 by 24 pixels for the unvalidated state; both sides share
            ' this bitmap.
            Dim imageprincipal As New Bitmap(My.Resources.x_icon, newSize)


            ' A nonzero validating-user code means team A's pre-report is already validated, so
            ' the button is disabled and the validated image is shown.
            If jogo.CODUSUARIOVALIDACAOEQUIPEA <> 0 Then
                imgValidaPreSumulaA.BackgroundImage = My.Resources.img_sumula_validada
                btnValidarPreSumulaA.Enabled = False
            Else
                imgValidaPreSumulaA.BackgroundImage = imageprincipal
                btnValidarPreSumulaA.Enabled = True
            End If

            ' Same check for team B, independent of team A.
            If jogo.CODUSUARIOVALIDACAOEQUIPEB <> 0 Then
                imgValidaPreSumulaB.BackgroundImage = My.Resources.img_sumula_validada
                btnValidarPreSumulaB.Enabled = False
            Else
                imgValidaPreSumulaB.BackgroundImage = imageprincipal
                btnValidarPreSumulaB.Enabled = True
            End If

            Dim substituicoes As New Dados.csSubstituicao
            ' Any substitution or action already recorded for the game shows that it has started.
            Dim countCasa = substituicoes.GetDetail("cod_jogo = " & __Parametros.CodJogo)
            Dim acoes As New Dados.csAcaojogo
            Dim countAcoes = acoes.GetDetail("cod_jogo = " & __Parametros.CodJogo)
            ' Walkover starts enabled and is switched off below once the game has started or its
            ' report is validated.
            btnWO.Enabled = True

            ' Example: 0 actions and 2 substitutions still count as started, so the button reads
            ' "Continuar Jogo".
            If countAcoes.Count > 0 Or countCasa.Count > 0 Then
                Call desabilitarbotoes()
                btnIniciarJogo.Text = "Continuar Jogo"
                btnWO.Enabled = False
            End If

            ' Runs after the started check, so a validated report overrides the caption with
            ' "Visualizar Jogo" even when the game has recorded events.
            If __Parametros.SumulaValidada = True Then
                Call desabilitarbotoes()
                btnIniciarJogo.Text = "Visualizar Jogo"
                btnWO.Enabled = False
            End If

        Catch ex As Exception
            ' Rewraps the error with the method name through TrataErro; the original exception
            ' type and stack trace are lost.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - CarregarJogo - linha: " & Erl)))
        End Try

    End Sub

    Private Function xmlCor(ByVal bTimeCasa As Boolean, ByVal bLibero As Boolean) As String
        Try
            Dim strXml As String
            ' When running from a bin\Debug folder, the file is looked for in the project folder
            ' instead; for example "C:\app\bin\Debug\" with game 15 becomes
            ' "C:\app\Tempo_Jogo_15.xml".
            If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                strXml = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Tempo_Jogo_" & __Parametros.CodJogo & ".xml")
            Else
                strXml = AppDomain.CurrentDomain.BaseDirectory & "Tempo_Jogo_" & __Parametros.CodJogo & ".xml"
            End If

            ' A missing file or an empty DataSet yields an empty string instead of an error.
            If Not File.Exists(strXml) Then Return String.Empty
            Dim mDs As New DataSet
            mDs.ReadXml(strXml)
            If mDs.Tables.Count = 0 Then Return String.Empty
            If bTimeCasa = True Then
                ' Only the first row of the first table is read; the team side picks the a or b
                ' column and the libero flag picks the libero colour.
                Return IIf(bLibero = False, mDs.Tables(0).Rows(0).Item("cor_a"), mDs.Tables(0).Rows(0).Item("cor_libero_a"))
            Else
                Return IIf(bLibero = False, mDs.Tables(0).Rows(0).Item("cor_b"), mDs.Tables(0).Rows(0).Item("cor_libero_b"))
            End If
        Catch ex As Exception
            ' Rethrows with only the inner message when there is one, otherwise the exception's
            ' own message.
            Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message).ToString)
        End Try
    End Function

End Class
