' Handles technical timeouts and the side switch during a volleyball set, closes the match on the
' form, and keeps a per-match XML file in step with the set state. ParadaTecnica reads the two
' scoreboard buttons. In the last set, reaching 8 swaps the teams and lineups. In other sets,
' reaching 8 or 16 records a stop once each, tracked by b1ParadaTec and b2ParadaTec, and starts a
' 60-second timer. finalizarJogo locks the input controls, flags the end in the XML through
' AlteraXML, and stores the result once. XmlVolei must have created the file before AlteraXML
' reads it back.
Imports GALRANIA.Dados
Imports GALRANIA.Dados.csDominioEventoFields
Imports System.Linq.Enumerable
Imports System.Threading.Thread
Imports System.Resources

Imports System.Xml
Imports System.Xml.XPath
Imports System.Timers
Imports System.Xml.Serialization
Imports System.IO
Imports GALRANIA
Imports System.ServiceModel
Imports System.Data.SqlClient

Partial Public Class frmInputVlb
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Scores are compared with equality, not greater-or-equal, so a stop fires only on a score of
    ''' exactly 8 or 16 and only while the matching flag is still False.
    ''' </summary>
    Private Sub ParadaTecnica()

        Try

            Dim oEtapa As New csEtapa
            Dim oAcaoJogo As New csAcaojogo
            Dim oListaItem = oAcaoJogo.GetDetail(String.Empty)

            ' Groups the actions by key and keeps each group's highest NUMSEQUENCIA; the new
            ' action takes the last group's value plus 10, so a last value of 40 yields 50, and an
            ' empty list yields 10.
            Dim last_etapas = From AJ In oListaItem
            Group By AJ.PKCODACAOJOGO Into num_sequencia = Max(AJ.NUMSEQUENCIA)
            Select New With {Key num_sequencia}

            ' Cleared again only after every branch has run; the Catch block rethrows without
            ' touching it.
            bMontaTela = True

            ' The final set switches sides at 8 points instead of pausing the game.
            If iNumEtapa = iNumMaxEtapa Then

                Dim iCodEquipeCasa, iCodEquipeVisitante As Integer
                ' Or evaluates both CInt conversions, so non-numeric text on either button throws
                ' and lands in the Catch; b1ParadaTec makes the swap happen once.
                If (CInt(btnPontosEquipeA.Text) = 8 Or CInt(btnPontosEquipeB.Text) = 8) And (Not b1ParadaTec) Then
                    b1ParadaTec = True
                    ' If no set matches iNumEtapa, rsEtapa(0) yields Nothing and the member access
                    ' below throws into the Catch.
                    Dim rsEtapa = From ET In oEtapa.GetDetail(String.Empty) Where ET.NUMETAPA = iNumEtapa Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA, ET.PKCODETAPA
                    ' Temporary holder for the six A-side athletes during the three-step swap;
                    ' slot 6 is not used.
                    Dim list_time_CodEquipa(6) As Object
                    ' Home is taken from the right and visitor from the left, so writing them back
                    ' crosswise swaps sides: left 10 and right 20 become left 20 and right 10.
                    iCodEquipeCasa = rsEtapa(0).CODTIMEDIREITA
                    iCodEquipeVisitante = rsEtapa(0).CODTIMEESQUERDA

                    With oEtapa
                        ' Loads the stored set into oEtapa's fields, so the swap below edits the
                        ' current lineup rather than empty values.
                        .GetDetail(rsEtapa(0).PKCODETAPA)
                        .CODTIMEESQUERDA = iCodEquipeCasa
                        .CODTIMEDIREITA = iCodEquipeVisitante
                        list_time_CodEquipa(0) = .CODATLETA1A
                        list_time_CodEquipa(1) = .CODATLETA2A
                        list_time_CodEquipa(2) = .CODATLETA3A
                        list_time_CodEquipa(3) = .CODATLETA4A
                        list_time_CodEquipa(4) = .CODATLETA5A
                        list_time_CodEquipa(5) = .CODATLETA6A
                        .CODATLETA1A = .CODATLETA1B
                        .CODATLETA2A = .CODATLETA2B
                        .CODATLETA3A = .CODATLETA3B
                        .CODATLETA4A = .CODATLETA4B
                        .CODATLETA5A = .CODATLETA5B
                        .CODATLETA6A = .CODATLETA6B
                        .CODATLETA1B = list_time_CodEquipa(0)
                        .CODATLETA2B = list_time_CodEquipa(1)
                        .CODATLETA3B = list_time_CodEquipa(2)
                        .CODATLETA4B = list_time_CodEquipa(3)
                        .CODATLETA5B = list_time_CodEquipa(4)
                        .CODATLETA6B = list_time_CodEquipa(5)
                        ' Keeps the shared parameters pointing at the teams' new sides for the
                        ' rest of the form.
                        __Parametros.CodEquipeA = iCodEquipeCasa
                        __Parametros.CodEquipeB = iCodEquipeVisitante
                        ' Persists the swapped teams and lineups before the action row is written.
                        .Submit()
                    End With

                    With oAcaoJogo
                        ' Resets the object before filling a new action; all three recording
                        ' blocks in this method fill the same fields with fundamento 63.
                        .LimpaVar()
                        .CODJOGO = __Parametros.CodJogo
                        .NUMETAPA = iNumEtapa
                        .CODFUNDAMENTO = 63
                        .NOMCTRACESSO = __Parametros.NomAcesso
                        .NOMCTRPROCESSO = "INPUT VOLEIBOL"
                        'Calcula a sequencia
                        If last_etapas.Count > 0 Then
                            ' Steps of 10 leave room between consecutive actions.
                            .NUMSEQUENCIA = last_etapas(last_etapas.Count - 1).num_sequencia + 10
                        Else
                            .NUMSEQUENCIA = 10
                        End If

                        .DATTEMPOCORRIDO = Date.Now
                        .DATCTRINCLUSAO = Date.Now
                        ' The button text is assigned to the score fields as it stands.
                        .QTDPLACAREQUIPEA = btnPontosEquipeA.Text
                        .QTDPLACAREQUIPEB = btnPontosEquipeB.Text
                        .Submit()
                    End With
                    ' After a swap the whole game is reloaded with carregarJogo, whereas the other
                    ' branches only call carregaAcao.
                    carregarJogo()
                    MessageBox.Show("Troca de lado!", "Troca de Lado!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Else
                ' Once both stops are recorded, further scores in this set do nothing here.
                If b1ParadaTec And b2ParadaTec Then
                    'As duas paradas técnicas já foram feitas
                ElseIf (Not b1ParadaTec) And (CInt(btnPontosEquipeA.Text) = 8 Or CInt(btnPontosEquipeB.Text) = 8) Then
                    b1ParadaTec = True
                    With oAcaoJogo
                        .LimpaVar()
                        .CODJOGO = __Parametros.CodJogo
                        .NUMETAPA = iNumEtapa
                        .CODFUNDAMENTO = 63
                        .NOMCTRACESSO = __Parametros.NomAcesso
                        .NOMCTRPROCESSO = "INPUT VOLEIBOL"
                        'Calcula a sequencia
                        If last_etapas.Count > 0 Then
                            .NUMSEQUENCIA = last_etapas(last_etapas.Count - 1).num_sequencia + 10
                        Else
                            .NUMSEQUENCIA = 10
                        End If

                        .DATTEMPOCORRIDO = Date.Now
                        .DATCTRINCLUSAO = Date.Now
                        .QTDPLACAREQUIPEA = btnPontosEquipeA.Text
                        .QTDPLACAREQUIPEB = btnPontosEquipeB.Text
                        .Submit()
                    End With

                    carregaAcao()
                    MessageBox.Show("Parada Técnica Obrigatória! - 1 Minuto.", "Parada Técnica!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Starts the 60-second countdown announced in the message just above.
                    IniciaCronometro(60, True)
                ElseIf ((Not b2ParadaTec) And (CInt(btnPontosEquipeA.Text) = 16 Or CInt(btnPontosEquipeB.Text) = 16)) Then
                    ' Checked only when the first-stop branch did not run, so a call that
                    ' satisfies both conditions records only the first stop.
                    b2ParadaTec = True
                    With oAcaoJogo
                        .LimpaVar()
                        .CODJOGO = __Parametros.CodJogo
                        .NUMETAPA = iNumEtapa
                        .CODFUNDAMENTO = 63
                        .NOMCTRACESSO = __Parametros.NomAcesso
                        .NOMCTRPROCESSO = "INPUT VOLEIBOL"
                        'Calcula a sequencia
                        If last_etapas.Count > 0 Then
                            .NUMSEQUENCIA = last_etapas(last_etapas.Count - 1).num_sequencia + 10
                        Else
                            .NUMSEQUENCIA = 10
                        End If

                        .DATTEMPOCORRIDO = Date.Now
                        .DATCTRINCLUSAO = Date.Now
                        .QTDPLACAREQUIPEA = btnPontosEquipeA.Text
                        .QTDPLACAREQUIPEB = btnPontosEquipeB.Text
                        .Submit()
                    End With

                    carregaAcao()
                    MessageBox.Show("Parada Técnica Obrigatória! - 1 Minuto.", "Parada Técnica!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    IniciaCronometro(60, True)
                End If
            End If

            bMontaTela = False

        Catch ex As Exception
            ' Wraps the message through TrataErro and rethrows, so the caller decides how the
            ' error is shown.
            Throw New Exception(CStr(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - carregarJogo - linha: " & Erl()))))
        End Try
    End Sub

    ''' <summary>
    ''' Disables every scoring, foul, substitution and lineup control, so no action can be entered
    ''' after the match ends.
    ''' </summary>
    Public Sub finalizarJogo()
        btnIniciarJogo.Enabled = False
        btnEquipeCasa.Enabled = False
        btnEquipeVisitante.Enabled = False

        btnTotalPedidoTempoEquipeA.Enabled = False
        btnDesfazerAcao.Enabled = False
        btnTotalPedidoTempoEquipeB.Enabled = False
        btnPontoCasa.Enabled = False
        btnPontoVisitante.Enabled = False
        btnPeriodoAtual.Enabled = False
        btnFaltaACasa.Enabled = False
        btnFaltaPCasa.Enabled = False
        btnFaltaECasa.Enabled = False
        btnFaltaDCasa.Enabled = False
        btnSIcasa.Enabled = False
        btnSIvisitante.Enabled = False
        btnARcasa.Enabled = False
        btnARvisitante.Enabled = False
        btnRedLiberoCasa.Enabled = False
        btnRedLiberoVisitante.Enabled = False
        btnFaltaAVisitante.Enabled = False
        btnFaltaPVisitante.Enabled = False
        btnFaltaEVisitante.Enabled = False
        btnFaltaDVisitante.Enabled = False
        btnRetardoCasa.Enabled = False
        btnRetardoVisitante.Enabled = False
        btnDeletarAcao.Visible = False
        dgvTitularCasa.Enabled = False
        dgvTitularVisitante.Enabled = False

        ' Observations and protests remain open only until the súmula is validated.
        If __Parametros.SumulaValidada Then
            btnObservacao.Enabled = False
            btnProtesto.Enabled = False
        Else
            btnObservacao.Enabled = True
            btnProtesto.Enabled = True
        End If

        ' A running stopwatch is stopped and the pending stop time cleared, so no timer event
        ' fires after the end.
        If pnlCronometro.Visible Then
            TimerJogo.Enabled = False
            pnlCronometro.Visible = False
            btnPeriodoAtual.Visible = True
            iTempoParada = 0
        End If

        ' Needs the XML file that XmlVolei wrote; if it is missing, the read fails and AlteraXML
        ' rethrows the error.
        AlteraXML("fim_etapa", "true")
        bJogoFinalizado = True

        'Gravar dados de resultado do jogo se não existir
        Dim oJogo = New csJogo
        Dim oEtapa As New csEtapa
        Dim bGravaJogo As Boolean = False
        ' Fetches the current set's sides to map the set scoreboard onto the match's teams.
        Dim oResult = From ET In oEtapa.GetDetail(String.Empty) Where ET.NUMETAPA = iNumEtapa Select ET.CODTIMEDIREITA, ET.CODTIMEESQUERDA

        With oJogo
            .LimpaVar()
            .GetDetail(__Parametros.CodJogo)

            ' Date.MinValue means no end time is stored yet, so only the first call stamps it.
            If .DATTERMINO = Date.MinValue Then
                bGravaJogo = True
                .DATTERMINO = CDate(Date.Now)
            End If

            ' A 0-0 result counts as not recorded. Example: if CODEQUIPEA = 10, the left team is
            ' 10 and the sets read A 3 and B 1, then team A gets 3 and team B, not on the left,
            ' gets 1.
            If (.QTDPLACAREQUIPEA = 0 And .QTDPLACAREQUIPEB = 0) Then

                bGravaJogo = True
                .QTDPLACAREQUIPEA = IIf(oJogo.CODEQUIPEA = oResult(0).CODTIMEESQUERDA, CInt(btnPlacarSetA.Text), CInt(btnPlacarSetB.Text))
                .QTDPLACAREQUIPEB = IIf(oJogo.CODEQUIPEB = oResult(0).CODTIMEESQUERDA, CInt(btnPlacarSetA.Text), CInt(btnPlacarSetB.Text))

            End If


            ' Skips the write when both the end time and the score were already stored, so
            ' repeated calls leave the row unchanged.
            If bGravaJogo Then
                .Submit()
            End If
        End With

        MontaParciais()

    End Sub

    ''' <summary>
    ''' Rewrites the whole per-match file as one row holding set number, end flag and team and
    ''' libero colours.
    ''' </summary>
    Private Sub XmlVolei()

        Try
            Dim sArquivo As String
            Dim dsXML As New DataSet("bancos")
            Dim dtXML As New DataTable

            'GERAR O XML DE TEMPO
            If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                ' Under a debug build the file goes to the project folder: a base path of
                ' C:\app\bin\Debug\ becomes C:\app\Tempo_Jogo_5.xml for game 5.
                sArquivo = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Tempo_Jogo_" & __Parametros.CodJogo & ".xml")
            Else
                sArquivo = AppDomain.CurrentDomain.BaseDirectory & "Tempo_Jogo_" & __Parametros.CodJogo & ".xml"
            End If

            Dim rSingle As DataRow
            With dtXML.Columns
                .Add("num_etapa", System.Type.GetType("System.Int32"))
                .Add("fim_etapa", System.Type.GetType("System.Boolean"))
                .Add("cor_a", System.Type.GetType("System.String"))
                .Add("cor_b", System.Type.GetType("System.String"))
                .Add("cor_libero_a", System.Type.GetType("System.String"))
                .Add("cor_libero_b", System.Type.GetType("System.String"))
            End With

            rSingle = dtXML.NewRow
            rSingle("num_etapa") = iNumEtapa
            ' The set counts as finished whenever VerificaVencedorSet(0, 0) returns any nonzero
            ' value.
            rSingle("fim_etapa") = IIf(VerificaVencedorSet(0, 0) = 0, False, True)
            rSingle("cor_a") = corTimeA
            rSingle("cor_b") = corTimeB
            rSingle("cor_libero_a") = corLiberoA
            rSingle("cor_libero_b") = corLiberoB
            dtXML.Rows.Add(rSingle)

            ' Deleting first ensures no content from an earlier file remains.
            If File.Exists(sArquivo) Then File.Delete(sArquivo)
            dsXML.Tables.Add(dtXML.Copy())
            ' Writing the schema lets AlteraXML read the columns back with their types, so "true"
            ' is stored into a Boolean column.
            dsXML.WriteXml(sArquivo, XmlWriteMode.WriteSchema)

        Catch ex As Exception
            ' Rethrows only the message text, inner first, dropping the original exception object.
            Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message))
        End Try

    End Sub

    ''' <summary>
    ''' Changes one field of the single row in the match file and writes the file back.
    ''' </summary>
    Private Sub AlteraXML(ByVal sCampo As String, ByVal sValor As String)

        Try
            Dim sArquivo As String
            Dim dsXML As New DataSet

            'Carregar o arquivo
            If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                sArquivo = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Tempo_Jogo_" & __Parametros.CodJogo & ".xml")
            Else
                sArquivo = AppDomain.CurrentDomain.BaseDirectory & "Tempo_Jogo_" & __Parametros.CodJogo & ".xml"
            End If

            dsXML.ReadXml(sArquivo)
            ' A file with no tables is left untouched; a table without rows makes Rows(0) throw
            ' into the Catch.
            If dsXML.Tables.Count > 0 Then
                dsXML.AcceptChanges()
                ' sCampo must name an existing column, and sValor must convert to that column's
                ' type.
                dsXML.Tables(0).Rows(0).Item(sCampo) = sValor
                dsXML.WriteXml(sArquivo, XmlWriteMode.WriteSchema)
            End If

        Catch ex As Exception
            Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message))
        End Try

    End Sub

    ''' <summary>
    ''' Clearing the current cell after each layout keeps no cell shown as selected in the lineup
    ''' grid.
    ''' </summary>
    Private Sub DtgTimeA_Layout(sender As Object, e As LayoutEventArgs)

        dgvTitularCasa.CurrentCell = Nothing

    End Sub

    Private Sub DtgTimeB_Layout(sender As Object, e As LayoutEventArgs)

        dgvTitularVisitante.CurrentCell = Nothing

    End Sub

    ''' <summary>
    ''' Sizes the partial-score grid once binding completes and clears any selection.
    ''' </summary>
    Private Sub dgvParcial_DataBindingComplete(ByVal sender As Object, ByVal e As DataGridViewBindingCompleteEventArgs) Handles dgvParcial.DataBindingComplete

        Dim iAux As Integer

        Try
10:         If Not IsNothing(dgvParcial) Then
20:             If dgvParcial.Columns.Count > 1 Then
30:                 dgvParcial.Columns(0).Width = 100
                    ' The first column is fixed at 100 and the rest share the remaining width,
                    ' less one pixel per column: width 400 with 4 columns gives 97 each.
                    For iAux = 1 To dgvParcial.Columns.Count - 1
40:                     dgvParcial.Columns(iAux).Width = ((dgvParcial.Width - 100) / (dgvParcial.Columns.Count - 1)) - (dgvParcial.Columns.Count - 1)
                    Next
                End If

                ' Unselects every row, including the one the grid selects by default after
                ' binding.
                For iAux = 0 To dgvParcial.Rows.Count - 1
50:                 dgvParcial.Rows(iAux).Selected = False
                Next

                For iAux = 0 To dgvParcial.Rows.Count - 1
                    dgvParcial.Rows(iAux).Height = 20
                Next

            End If

        Catch ex As Exception
            ' Shows the error instead of rethrowing it, so a layout failure does not stop the
            ' binding.
            MessageBox.Show(CStr(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - dgvParcial_DataBindingComplete - linha: " & Erl()))), "Grid - Parciais", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
