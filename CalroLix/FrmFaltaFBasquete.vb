''' <summary>
''' Records a disqualifying foul against bench athletes and staff of both teams in the current game.
''' The constructor keeps the stage number and the remaining-time text, and splits the elapsed
''' seconds into hours, minutes and seconds. The Load handler fills one list per team: eligible
''' bench athletes first, then staff other than the head coach. On Save, each selected entry becomes
''' an action under the fundamento with code 'F', and its lineup record is flagged disqualified with
''' its foul count raised by one. The game's newest action is then passed to the XML generator, home
''' selections before visitor ones, with one shared sequence counter.
''' </summary>
Public Class FrmFaltaFBasquete

    ''' <summary>
    ''' Remaining-clock text from the caller; Save converts it with CInt into QTDTEMPOJOGO on every
    ''' action it writes.
    ''' </summary>
    Private TempoPausado As String


    ''' <summary>
    ''' Stage number written as NUMETAPA on each saved action.
    ''' </summary>
    Private iNumEtapa As Integer

    Private tempo As Integer = 0
    ''' <summary>
    ''' Filled by the constructor from the elapsed time; Save formats these three as the time part
    ''' of DATTEMPOCORRIDO.
    ''' </summary>
    Private horas As Integer = 0
    Private minutos As Integer = 0
    Private segundos As Integer = 0


    ''' <summary>
    ''' Takes the stage, the remaining time and the elapsed time in seconds, the last two as text;
    ''' the elapsed text is converted implicitly to a number for the arithmetic below.
    ''' </summary>
    Public Sub New(ByVal iEtapa As Integer, Optional ByVal TempoFalta As String = "null", Optional ByVal TempoCorrido As String = "null")
        InitializeComponent()
        iNumEtapa = iEtapa
        TempoPausado = TempoFalta
        ' Example: TempoCorrido 3725 gives segundos 5, then minutos Fix(62.08) = 62, horas 62 \ 60
        ' = 1 and minutos 62 Mod 60 = 2, i.e. 1:02:05.
        segundos = TempoCorrido Mod 60
        minutos = CInt(Fix(TempoCorrido / 60))
        horas = minutos \ 60
        minutos = minutos Mod 60
    End Sub

    ''' <summary>
    ''' Builds both selectable lists from the current game; any exception is shown in a message box
    ''' and the form stays open with whatever was bound before it.
    ''' </summary>
    Private Sub frmAtletasInicioPeriodo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            Dim cse As New GALRANIA.Dados.csEscalacaoprofissional
            Dim csp As New GALRANIA.Dados.csProfissionalfiliado
            Dim csj As New GALRANIA.Dados.csEscalacaojogo
            Dim cst As New GALRANIA.Dados.csFuncaotecnica
            Dim csa As New GALRANIA.Dados.csAtleta

            Dim ceg As New GALRANIA.Dados.csTime
            Dim ceh As New GALRANIA.Dados.csTime
            Dim cef As New GALRANIA.Dados.csJogo
            ' The game key comes from the global parameters; CODEQUIPEA is handled as the home
            ' team (ceg) and CODEQUIPEB as the visitor (ceh) throughout the form.
            cef.GetDetail(MGlobal.__Parametros.CodJogo)
            ceg.GetDetail(cef.CODEQUIPEA)
            ceh.GetDetail(cef.CODEQUIPEB)


            Dim dtEquipeCasa As System.Data.DataTable = New DataTable
            Dim dtEquipeVisitante As System.Data.DataTable = New DataTable
            ' The escalation tables are what the lists bind to and carry two flag columns that
            ' only athlete rows fill. The staff tables hold just the four shared columns so their
            ' rows can be copied across by column name later.
            Dim dtEscalacaoEquipeCasa As System.Data.DataTable = New DataTable
            Dim dtEscalacaoEquipeVisitante As System.Data.DataTable = New DataTable
            With dtEscalacaoEquipeCasa.Columns
                .Add("cod", GetType(System.Int32))
                .Add("nome", GetType(System.String))
                .Add("funcao", GetType(System.String))
                .Add("numero", GetType(System.Int32))
                .Add("ind_titular_entrada", GetType(System.Boolean))
                .Add("ind_capitao", GetType(System.Boolean))
            End With

            With dtEscalacaoEquipeVisitante.Columns
                .Add("cod", GetType(System.Int32))
                .Add("nome", GetType(System.String))
                .Add("funcao", GetType(System.String))
                .Add("numero", GetType(System.Int32))
                .Add("ind_titular_entrada", GetType(System.Boolean))
                .Add("ind_capitao", GetType(System.Boolean))
            End With

            With dtEquipeCasa.Columns
                .Add("cod", GetType(System.Int32))
                .Add("nome", GetType(System.String))
                .Add("funcao", GetType(System.String))
                .Add("numero", GetType(System.Int32))
            End With

            With dtEquipeVisitante.Columns
                .Add("cod", GetType(System.Int32))
                .Add("nome", GetType(System.String))
                .Add("funcao", GetType(System.String))
                .Add("numero", GetType(System.Int32))
            End With

            ' Eligible athletes are this game's and team's lineup rows that are not on court
            ' (INDTITULAR False), have at most 5 fouls and are not yet disqualified. funcao is
            ' fixed to "ATLETA", which Save uses to tell athletes from staff.
            Dim queryCasaInit = From EJ In csj.GetDetail() Join ATL In csa.GetDetail() On EJ.CODATLETA Equals ATL.PKCODATLETA Where EJ.CODJOGO = cef.PKCODJOGO And EJ.CODTIME = ceg.PKCODTIME And EJ.INDTITULAR = False And EJ.QTDFALTA <= 5 And EJ.INDDESQUALIFICADO = False Select ATL.PKCODATLETA, ATL.NOMATLETA, funcao = "ATLETA", EJ.NUMCAMISA, EJ.INDTITULARENTRADA, EJ.INDCAPITAO
            ' Eligible staff are this team's professionals in this game who are not disqualified,
            ' leaving out the three head-coach spellings compared here; numero is 0 for every
            ' staff row.
            Dim queryCasa = From EP In cse.GetDetail() Join PF In csp.GetDetail() On EP.CODPROFISSIONALFILIADO Equals PF.PKCODPROFISSIONALFILIADO Join FT In cst.GetDetail() On EP.CODFUNCAOTECNICA Equals FT.PKCODFUNCAOTECNICA Where EP.CODJOGO = cef.PKCODJOGO And EP.CODTIME = ceg.PKCODTIME And EP.INDDESQUALIFICADO = False And FT.NOMFUNCAOTECNICA <> "TÉCNICO" And FT.NOMFUNCAOTECNICA <> "TECNICO" And FT.NOMFUNCAOTECNICA <> "TREINADOR" Select cod = PF.PKCODPROFISSIONALFILIADO, nome = PF.NOMPROFISSIONALFILIADO, funcao = FT.NOMFUNCAOTECNICA, numero = 0
            ' Same filter as the home athlete query, applied to the visiting team.
            Dim queryVisitanteInit = From EJ In csj.GetDetail() Join ATL In csa.GetDetail() On EJ.CODATLETA Equals ATL.PKCODATLETA Where EJ.CODJOGO = cef.PKCODJOGO And EJ.CODTIME = ceh.PKCODTIME And EJ.INDTITULAR = False And EJ.QTDFALTA <= 5 And EJ.INDDESQUALIFICADO = False Select ATL.PKCODATLETA, ATL.NOMATLETA, funcao = "ATLETA", EJ.NUMCAMISA, EJ.INDTITULARENTRADA, EJ.INDCAPITAO
            Dim queryVisitante = From EP In cse.GetDetail() Join PF In csp.GetDetail() On EP.CODPROFISSIONALFILIADO Equals PF.PKCODPROFISSIONALFILIADO Join FT In cst.GetDetail() On EP.CODFUNCAOTECNICA Equals FT.PKCODFUNCAOTECNICA Where EP.CODJOGO = cef.PKCODJOGO And EP.CODTIME = ceh.PKCODTIME And EP.INDDESQUALIFICADO = False And FT.NOMFUNCAOTECNICA <> "TÉCNICO" And FT.NOMFUNCAOTECNICA <> "TECNICO" And FT.NOMFUNCAOTECNICA <> "TREINADOR" Select cod = PF.PKCODPROFISSIONALFILIADO, nome = PF.NOMPROFISSIONALFILIADO, funcao = FT.NOMFUNCAOTECNICA, numero = 0

            ' Display text joins name and shirt, e.g. shirt 7 shows as "Name (Nº 7)"; cod holds
            ' the athlete key.
            For Each frm In queryCasaInit
                Dim newRow = dtEscalacaoEquipeCasa.NewRow
                newRow("cod") = frm.PKCODATLETA
                newRow("numero") = frm.NUMCAMISA
                newRow("nome") = frm.NOMATLETA & " (Nº " & frm.NUMCAMISA & ")"
                newRow("funcao") = frm.funcao
                newRow("ind_titular_entrada") = frm.INDTITULARENTRADA
                newRow("ind_capitao") = frm.INDCAPITAO
                dtEscalacaoEquipeCasa.Rows.Add(newRow)
            Next

            For Each frm In queryVisitanteInit
                Dim newRow = dtEscalacaoEquipeVisitante.NewRow
                newRow("cod") = frm.PKCODATLETA
                newRow("numero") = frm.NUMCAMISA
                newRow("nome") = frm.NOMATLETA & " (Nº " & frm.NUMCAMISA & ")"
                newRow("funcao") = frm.funcao
                newRow("ind_titular_entrada") = frm.INDTITULARENTRADA
                newRow("ind_capitao") = frm.INDCAPITAO
                dtEscalacaoEquipeVisitante.Rows.Add(newRow)
            Next

            ' Staff display text appends the role as "Name (role)". cod here holds the
            ' professional key, so the cod column mixes two kinds of key that only funcao
            ' separates.
            For Each frm In queryCasa
                Dim newRow = dtEquipeCasa.NewRow
                newRow("cod") = frm.cod
                newRow("numero") = frm.numero
                newRow("nome") = frm.nome & " (" & frm.funcao & ")"
                newRow("funcao") = frm.funcao
                dtEquipeCasa.Rows.Add(newRow)
            Next

            For Each frm In queryVisitante
                Dim newRow = dtEquipeVisitante.NewRow
                newRow("cod") = frm.cod
                newRow("numero") = frm.numero
                newRow("nome") = frm.nome & " (" & frm.funcao & ")"
                newRow("funcao") = frm.funcao
                dtEquipeVisitante.Rows.Add(newRow)
            Next

            ' Staff rows go after the athletes by copying each of the four shared columns by name;
            ' ind_titular_entrada and ind_capitao stay DBNull for them.
            For Each rowEsc In dtEquipeCasa.Rows
                Dim newRow = dtEscalacaoEquipeCasa.NewRow
                For Each col As DataColumn In dtEquipeCasa.Columns
                    newRow(col.ColumnName) = rowEsc(col.ColumnName)
                Next
                dtEscalacaoEquipeCasa.Rows.Add(newRow)
            Next

            For Each rowEsc In dtEquipeVisitante.Rows
                Dim newRow = dtEscalacaoEquipeVisitante.NewRow
                For Each col As DataColumn In dtEquipeVisitante.Columns
                    newRow(col.ColumnName) = rowEsc(col.ColumnName)
                Next
                dtEscalacaoEquipeVisitante.Rows.Add(newRow)
            Next

            clAtletasEquipeCasa.DataSource = dtEscalacaoEquipeCasa
            clAtletasEquipeCasa.DisplayMember = "nome"
            clAtletasEquipeCasa.ValueMember = "cod"
            ' With sorting off, rows keep the order they were added in, so athletes stay ahead of
            ' staff. ClearSelected makes the form open with no entry selected.
            clAtletasEquipeCasa.Sorted = False
            clAtletasEquipeCasa.ClearSelected()

            clAtletasEquipeVisitante.DataSource = dtEscalacaoEquipeVisitante
            clAtletasEquipeVisitante.DisplayMember = "nome"
            clAtletasEquipeVisitante.ValueMember = "cod"
            clAtletasEquipeVisitante.Sorted = False
            clAtletasEquipeVisitante.ClearSelected()


            ' Team names come from the two teams loaded by the game's CODEQUIPEA and CODEQUIPEB.
            lblEquipeA.Text = ceg.NOMTIME
            lblEquipeB.Text = ceh.NOMTIME

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

#Region "Botão Salvar"

    ''' <summary>
    ''' Hover feedback only: a hand cursor over the button, restored on leave.
    ''' </summary>
    Private Sub btnSalvar_MouseEnter(sender As Object, e As EventArgs) Handles btnSalvar.MouseEnter
        Cursor = Cursors.Hand
    End Sub

    Private Sub btnSalvar_MouseLeave(sender As Object, e As EventArgs) Handles btnSalvar.MouseLeave
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes one foul action per selected entry, disqualifies that entry and closes the form. On
    ''' an exception the message is shown and the form stays open.
    ''' </summary>
    Private Sub btnSalvar_Click(sender As Object, e As EventArgs) Handles btnSalvar.Click
        Try

            Dim cbo As GALRANIA.Dados.csJogo

            Dim cop As New GALRANIA.Dados.csEscalacaoprofissional
            Dim csp As New GALRANIA.Dados.csProfissionalfiliado
            Dim cje As New GALRANIA.Dados.csEscalacaojogo
            Dim cfu As New GALRANIA.Dados.csFundamento
            Dim caj As New GALRANIA.Dados.csAcaojogo
            cbo = New GALRANIA.Dados.csJogo

            Dim cje_frm As String
            Dim csp_frm As String
            Dim cont As Integer
            Dim contVisitante As Integer
            Dim SeqAcao As Integer

            cje_frm = String.Empty
            csp_frm = String.Empty
            cont = 0
            contVisitante = 0

            For intCont = 0 To clAtletasEquipeCasa.Items.Count - 1
                If clAtletasEquipeCasa.GetSelected(intCont) Then
                    cont = cont + 1
                End If
            Next

            For intCont = 0 To clAtletasEquipeVisitante.Items.Count - 1
                If clAtletasEquipeVisitante.GetSelected(intCont) Then
                    contVisitante = contVisitante + 1
                End If
            Next

            ' Reloads the game from the global parameters so the actions and lineup filters below
            ' use its key.
            cbo.GetDetail(MGlobal.__Parametros.CodJogo)

            ' SeqAcao starts at the highest NUMSEQUENCIA already stored for this game, or 0 when
            ' the game has no actions yet.
            Dim qrySeq = From AJ In caj.GetDetail() Where AJ.CODJOGO = cbo.PKCODJOGO Select AJ.NUMSEQUENCIA
            If qrySeq.Count > 0 Then
                SeqAcao = (From AJ In caj.GetDetail() Where AJ.CODJOGO = cbo.PKCODJOGO Select AJ.NUMSEQUENCIA).Max
            Else
                SeqAcao = 0
            End If


            ' Finds the fundamento of the current sport whose trimmed sigla is 'F'; its key, kept
            ' as text in cje_frm, becomes CODFUNDAMENTO of every action saved here. If none
            ' matches, cje_frm stays empty and the first CInt on it throws into the outer Catch
            ' before any action is submitted.
            Dim qryCodFundamento = cfu.GetDetail("cod_modalidade_esportiva = " & MGlobal.__Parametros.CodModalidade & " and ltrim(rtrim(sgl_fundamento)) = 'F'")

            If qryCodFundamento.Count > 0 Then
                cje_frm = qryCodFundamento(0).PKCODFUNDAMENTO
            End If

            Dim dtt As New DataTable

            For Each itm As DataRowView In clAtletasEquipeCasa.SelectedItems

                ' The step runs before the branch, so athletes and staff both use one. For
                ' example, with a stored maximum of 40, two home picks get 50 and 60 and a visitor
                ' pick then gets 70.
                SeqAcao = SeqAcao + 10

                ' funcao is "ATLETA" only on rows from the athlete queries, so this takes the
                ' athlete path; any other value means a staff row.
                If itm("funcao") = "ATLETA" Then
                    With caj
                        .LimpaVar()
                        .CODJOGO = cbo.PKCODJOGO
                        .CODATLETA = itm("cod")
                        .CODFUNDAMENTO = CInt(cje_frm)
                        .NUMETAPA = iNumEtapa
                        .NUMSEQUENCIA = SeqAcao
                        .DATCTRINCLUSAO = Date.Now
                        .NOMCTRACESSO = MGlobal.__Parametros.NomAcesso
                        .NOMCTRPROCESSO = "Input"
                        .QTDTEMPOJOGO = CInt(Me.TempoPausado)
                        ' Builds "yyyy-MM-dd hh:mm:ss" from today's date and the constructor's
                        ' split, padding single digits with a zero; for example, 1, 2 and 5 become
                        ' "01:02:05".
                        .DATTEMPOCORRIDO = Format(CDate(Date.Today()), "yyyy-MM-dd") & " " & IIf(horas.ToString.Length = 1, "0" & horas.ToString, horas) & ":" & IIf(minutos.ToString.Length = 1, "0" & minutos.ToString, minutos) & ":" & IIf(segundos.ToString.Length = 1, "0" & segundos.ToString, segundos)

                        .Submit()
                    End With


                    ' The athlete's lineup row for this game is found by filter, reloaded into cje
                    ' by its key, flagged disqualified and given one more foul. With no match,
                    ' only the action is saved.
                    Dim qry_EJ As List(Of GALRANIA.Dados.csEscalacaojogoFields) = cje.GetDetail("cod_atleta = " & itm("cod") & " and cod_jogo = " & cbo.PKCODJOGO)
                    If qry_EJ.Count > 0 Then
                        With cje
                            .GetDetail(qry_EJ(0).PKCODESCALACAOJOGO)
                            .INDDESQUALIFICADO = True
                            .QTDFALTA = .QTDFALTA + 1
                            .Submit()
                        End With
                    End If

                    'Geração do XML para celular
                    Try

                        ' The highest PKCODACAOJOGO of this game is taken as the action just
                        ' submitted. Errors here are ignored, so the XML step never stops the rest
                        ' of the save.
                        Dim qry = (From ss In caj.GetDetail Where ss.CODJOGO = cbo.PKCODJOGO).Max(Function(s) s.PKCODACAOJOGO)

                        FuncoesPublicas.GerarXML(qry, "Lance")

                    Catch ex As Exception

                    End Try

                Else
                    ' The selected cod is matched against the professionals, and its key is kept
                    ' in csp_frm. That value feeds both the action's CODPROFISSIONALFILIADO and
                    ' the lineup filter below.
                    Dim query = (From PF In csp.GetDetail() Where PF.PKCODPROFISSIONALFILIADO = itm("cod") Select PF.PKCODPROFISSIONALFILIADO)
                    If query.Count > 0 Then
                        csp_frm = query(0)
                    End If

                    With caj
                        .LimpaVar()
                        .CODJOGO = cbo.PKCODJOGO
                        ' Staff actions carry the professional key instead of an athlete key; the
                        ' other fields match the athlete branch.
                        .CODPROFISSIONALFILIADO = CInt(csp_frm)
                        .CODFUNDAMENTO = CInt(cje_frm)
                        .NUMETAPA = iNumEtapa
                        .NUMSEQUENCIA = SeqAcao
                        .DATCTRINCLUSAO = Date.Now
                        .NOMCTRACESSO = MGlobal.__Parametros.NomAcesso
                        .NOMCTRPROCESSO = "Input"
                        .QTDTEMPOJOGO = CInt(Me.TempoPausado)
                        .DATTEMPOCORRIDO = Format(CDate(Date.Today()), "yyyy-MM-dd") & " " & IIf(horas.ToString.Length = 1, "0" & horas.ToString, horas) & ":" & IIf(minutos.ToString.Length = 1, "0" & minutos.ToString, minutos) & ":" & IIf(segundos.ToString.Length = 1, "0" & segundos.ToString, segundos)

                        .Submit()
                    End With

                    ' Same disqualification step as for athletes, applied to the professional's
                    ' lineup row through cop.
                    Dim qry_EP = cop.GetDetail("cod_profissional_filiado = " & csp_frm & " and cod_jogo = " & cbo.PKCODJOGO)
                    If qry_EP.Count > 0 Then
                        With cop
                            .GetDetail(qry_EP(0).PKCODESCALACAOPROFISSIONAL)
                            .INDDESQUALIFICADO = True
                            .QTDFALTA = .QTDFALTA + 1
                            .Submit()
                        End With
                    End If

                    'Geração do XML para celular
                    Try

                        Dim qry = (From ss In caj.GetDetail Where ss.CODJOGO = cbo.PKCODJOGO).Max(Function(s) s.PKCODACAOJOGO)

                        FuncoesPublicas.GerarXML(qry, "Lance")

                    Catch ex As Exception

                    End Try

                End If

            Next

            ' Visitor selections repeat the home logic, continuing the same SeqAcao and reusing
            ' caj, cje and cop.
            For Each itm As DataRowView In clAtletasEquipeVisitante.SelectedItems

                SeqAcao = SeqAcao + 10

                If itm("funcao") = "ATLETA" Then
                    With caj
                        .LimpaVar()
                        .CODJOGO = cbo.PKCODJOGO
                        .CODATLETA = itm("cod")
                        .CODFUNDAMENTO = CInt(cje_frm)
                        .NUMETAPA = iNumEtapa
                        .NUMSEQUENCIA = SeqAcao
                        .QTDTEMPOJOGO = CInt(Me.TempoPausado)
                        ' The time fields are set in a different order than in the home branch,
                        ' with the same values.
                        .DATTEMPOCORRIDO = Format(CDate(Date.Today()), "yyyy-MM-dd") & " " & IIf(horas.ToString.Length = 1, "0" & horas.ToString, horas) & ":" & IIf(minutos.ToString.Length = 1, "0" & minutos.ToString, minutos) & ":" & IIf(segundos.ToString.Length = 1, "0" & segundos.ToString, segundos)
                        .DATCTRINCLUSAO = Date.Now
                        .NOMCTRACESSO = MGlobal.__Parametros.NomAcesso
                        .NOMCTRPROCESSO = "Input"

                        .Submit()
                    End With

                    'Desclassificando Jogador
                    Dim qry_EJ_D As List(Of GALRANIA.Dados.csEscalacaojogoFields) = cje.GetDetail("cod_atleta = " & itm("cod") & " and cod_jogo = " & cbo.PKCODJOGO)
                    If qry_EJ_D.Count > 0 Then
                        With cje
                            .GetDetail(qry_EJ_D(0).PKCODESCALACAOJOGO)
                            .INDDESQUALIFICADO = True
                            .QTDFALTA = .QTDFALTA + 1
                            .Submit()
                        End With
                    End If

                    'Geração do XML para celular
                    Try

                        Dim qry = (From ss In caj.GetDetail Where ss.CODJOGO = cbo.PKCODJOGO).Max(Function(s) s.PKCODACAOJOGO)

                        ' Same XML step as in the home branches; the game's newest action goes out
                        ' as a "Lance".
                        FuncoesPublicas.GerarXML(qry, "Lance")

                    Catch ex As Exception

                    End Try

                Else
                    Dim query = (From PF In csp.GetDetail() Where PF.PKCODPROFISSIONALFILIADO = itm("cod") Select PF.PKCODPROFISSIONALFILIADO)
                    If query.Count > 0 Then
                        csp_frm = query(0)
                    End If

                    With caj
                        .LimpaVar()
                        .CODJOGO = cbo.PKCODJOGO
                        ' As in the home staff branch, csp_frm holds the key matched for the
                        ' current visitor entry.
                        .CODPROFISSIONALFILIADO = CInt(csp_frm)
                        .CODFUNDAMENTO = CInt(cje_frm)
                        .NUMETAPA = iNumEtapa
                        .NUMSEQUENCIA = SeqAcao
                        .QTDTEMPOJOGO = CInt(Me.TempoPausado)
                        .DATTEMPOCORRIDO = Format(CDate(Date.Today()), "yyyy-MM-dd") & " " & IIf(horas.ToString.Length = 1, "0" & horas.ToString, horas) & ":" & IIf(minutos.ToString.Length = 1, "0" & minutos.ToString, minutos) & ":" & IIf(segundos.ToString.Length = 1, "0" & segundos.ToString, segundos)
                        .DATCTRINCLUSAO = Date.Now
                        .NOMCTRACESSO = MGlobal.__Parametros.NomAcesso
                        .NOMCTRPROCESSO = "Input"

                        .Submit()
                    End With

                    'Desclassificando Profissional
                    Dim qry_EP_D = cop.GetDetail("cod_profissional_filiado = " & csp_frm & " and cod_jogo = " & cbo.PKCODJOGO)
                    If qry_EP_D.Count > 0 Then
                        With cop
                            .GetDetail(qry_EP_D(0).PKCODESCALACAOPROFISSIONAL)
                            .INDDESQUALIFICADO = True
                            .QTDFALTA = .QTDFALTA + 1
                            .Submit()
                        End With
                    End If
                    Try

                        ' The newest action of the game is passed to GerarXML, and any failure is
                        ' ignored so the loop carries on.
                        Dim qry = (From ss In caj.GetDetail Where ss.CODJOGO = cbo.PKCODJOGO).Max(Function(s) s.PKCODACAOJOGO)

                        FuncoesPublicas.GerarXML(qry, "Lance")

                    Catch ex As Exception

                    End Try

                End If

            Next
            ' Reached only when every selected entry was processed without an exception escaping
            ' to the outer handler; with nothing selected the form simply closes.
            Me.Close()
        Catch ex As Exception
            ' Any error not caught by the inner XML handlers ends processing here, and the form
            ' stays open.
            MsgBox(ex.Message)
        End Try

    End Sub

#End Region

#Region "Botão Cancelar"

    ''' <summary>
    ''' Same hover cursor feedback as the save button.
    ''' </summary>
    Private Sub btnCancelar_MouseEnter(sender As Object, e As EventArgs) Handles btnCancelar.MouseEnter
        Cursor = Cursors.Hand
    End Sub

    Private Sub btnCancelar_MouseLeave(sender As Object, e As EventArgs) Handles btnCancelar.MouseLeave
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Closes without writing anything; Save is the only path that records the fouls.
    ''' </summary>
    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

#End Region
End Class
