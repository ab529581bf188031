' Backs the save and link buttons of the pre-match sheet form. Saving checks every row of the
' lineup grid, counting starters, captains and liberos and looking up open punishments, and only
' then writes each athlete's lineup record and reloads the grid. Linking and unlinking staff or
' officials opens frmDefinirFuncao or deletes records, then reloads the list. Each change to
' players or staff also sets the edited team's validating user on the game to 0. Panel buttons
' show one panel, swap button images and reload that panel's data.
Imports GALRANIA.Dados
Imports CB.Business
Imports GALRANIA.Tools
Imports Microsoft.Reporting.WinForms

Partial Public Class frmPreSumula
    Inherits System.Windows.Forms.Form

#Region "Variáveis"

#End Region

#Region "Eventos"

    ''' <summary>
    ''' Salva a camisa do time escalado
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        ' Each failed rule shows its message and leaves with Exit Sub before any record is
        ' written, so a save is all or nothing up to the write loop.
        Try
            Dim temPunicao As Boolean = False 'Condição de punição ativa
            Dim nI As Integer = 0 'contador Titular
            Dim nTitularEntrada As Integer = 0 'contador Titular de entrada
            Dim nLib = 0 'contador Libero
            Dim nLiberoEntrada = 0
            Dim nQtdePosJogador = 0
            Dim nCol As Integer = 0 'linha atual da grade
            Dim nLibEQuadra = 0 'contador Libero em Quadra
            Dim strMsg As String = String.Empty
            ' Holds the shirt numbers already read, one slot per grid row, in indices 0 to 40 (41
            ' slots).
            Dim strNum(40) As String
            Dim objJogo As New csJogo
            Dim objModalidade As New csModalidadeesportiva
            objModalidade.GetDetail(__Parametros.CodModalidade)
            Dim validaQtd As Boolean = True

            ' Sets the top shirt number allowed by the loaded modality. Key 5 allows up to 999 and
            ' turns off the zero exception; key 4 allows up to 20; any other key allows up to 99.
            If objModalidade.PKCODMODALIDADEESPORTIVA = 5 Then
                nQtdePosJogador = 999
                validaQtd = False
            ElseIf objModalidade.PKCODMODALIDADEESPORTIVA = 4 Then
                nQtdePosJogador = 20
            Else
                nQtdePosJogador = 99
            End If

            ' nCol walks the grid rows in step with this loop, because each row's bound
            ' DataRowView is read by index. Column 0 is the athlete code, 2 the starter flag, 3
            ' the shirt number, 4 the captain flag and 5 the libero flag.
            For Each row In dgvJogadoresCamisaTitular.Rows

                ' Valida num. camisa de jogador escalado
                Dim numCamisa As String = DirectCast(dgvJogadoresCamisaTitular.Rows(nCol).DataBoundItem, DataRowView)(3).ToString
                ' The range checks do not depend on j, so they repeat for each slot. The same pass
                ' also compares the number with every number stored so far to find repeats.
                For Each j In strNum
                    If validaQtd = False Then
                        ' With the zero exception turned off (key 5), any number outside 1 to the
                        ' limit is refused. For example, 0 or 1000 fails.
                        If CInt(numCamisa) < 1 Or CInt(numCamisa) > nQtdePosJogador Then
                            MessageBox.Show("O número da camisa deve estar entre 1 e " & nQtdePosJogador & ".",
                                 "Erro.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    Else
                        ' Otherwise "0" and "00" are accepted as they are, and any other number
                        ' must lie between 1 and the limit. For example, with limit 20, "00"
                        ' passes and "21" fails.
                        If numCamisa <> "0" And numCamisa <> "00" And (CInt(numCamisa) < 1 Or CInt(numCamisa) > nQtdePosJogador) Then
                            MessageBox.Show("O número da camisa deve estar entre 0 e " & nQtdePosJogador & ".",
                                 "Erro.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    End If

                    ' Verifica se o numero de camisa já foi adicionado
                    If numCamisa = IIf(Not IsNothing(j), CInt(j), "") Then
                        ' Stored numbers are converted with CInt before the comparison, and empty
                        ' slots are compared against an empty string.
                        MessageBox.Show("Número de camisa repetido.", "Erro.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Next

                ' Storing the number at the row's own index lets later rows find it as a repeat.
                strNum(nCol) = numCamisa

                ' Verifica se o jogador é titular
                Dim titular As Integer = IIf(IIf(IsDBNull(DirectCast(dgvJogadoresCamisaTitular.Rows(nCol).DataBoundItem, DataRowView)(2)), False, DirectCast(dgvJogadoresCamisaTitular.Rows(nCol).DataBoundItem, DataRowView)(2)), 1, 0)
                ' The nested IIf maps DBNull to False, then maps a true flag to 1 and anything
                ' else to 0. For example, DBNull gives 0 and True gives 1.
                Dim titularEntrada As Integer = IIf(IIf(IsDBNull(DirectCast(dgvJogadoresCamisaTitular.Rows(nCol).DataBoundItem, DataRowView)(4)), False, DirectCast(dgvJogadoresCamisaTitular.Rows(nCol).DataBoundItem, DataRowView)(4)), 1, 0)

                ' The libero column is read only for modality 4. In every other modality
                ' nLibEQuadra stays 0, so the libero counters never grow.
                If __Parametros.CodModalidade = 4 Then
                    nLibEQuadra = IIf(IIf(IsDBNull(DirectCast(dgvJogadoresCamisaTitular.Rows(nCol).DataBoundItem, DataRowView)(5)), False, DirectCast(dgvJogadoresCamisaTitular.Rows(nCol).DataBoundItem, DataRowView)(5)), 1, 0)
                End If

                ' Número de jogadores titulares, capitães e liberos
                If titular = 1 Then
                    nI = nI + 1
                End If
                If titularEntrada = 1 Then
                    nTitularEntrada = nTitularEntrada + 1
                End If
                If nLibEQuadra = 1 Then
                    nLib = nLib + 1
                End If

                ' Counts liberos who are also marked as starters, which is the limit on liberos on
                ' court.
                If nLibEQuadra = 1 And titular = 1 Then
                    nLiberoEntrada = nLiberoEntrada + 1
                End If
                ' The counts are checked after each row, so the save stops at the first row that
                ' pushes a count past its limit.
                If nTitularEntrada > 1 Then
                    strMsg = "Você só pode escalar um capitão por equipe."
                    MessageBox.Show(strMsg, "Erro.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                ' Modality 4 checks liberos and the captain-libero clash instead of the starter
                ' cap.
                If __Parametros.CodModalidade = 4 Then
                    If nLib > 2 Then
                        strMsg = "Você só pode escalar até 2 liberos por equipe."
                        MessageBox.Show(strMsg, "Erro.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If

                    If nLiberoEntrada > 1 Then
                        strMsg = "Você só pode ter 1 libero na quadra."
                        MessageBox.Show(strMsg, "Erro.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If

                    If nLibEQuadra = 1 And titularEntrada = 1 Then
                        strMsg = "O Capitão não pode ser Libero."
                        MessageBox.Show(strMsg, "Erro.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Else
                    ' The starter cap comes from the modality's QTDMAXTITULARES. For example, with
                    ' a cap of 5, the sixth starter row stops the save.
                    If nI > objModalidade.QTDMAXTITULARES Then
                        strMsg = "Você só pode escalar " & objModalidade.QTDMAXTITULARES & " titulares por equipe."
                        MessageBox.Show(strMsg, "Erro.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                End If

                ' [VERIFICAR SE TEMOS NO SISTEMA ALGUMA PUNIÇÃO POR QTD DE DIAS OU QTD DE JOGOS] - SE SIM, ABRIR UMA JANELA PARA JUSTIFICAR A ESCALAÇÃO]
                Dim objEsc As New csEscalacaojogo
                ' The lookup filters only by athlete, so lineup records from any team or game can
                ' match.
                Dim lstEsc As List(Of csEscalacaojogoFields) = objEsc.GetDetail(" cod_atleta = " & DirectCast(dgvJogadoresCamisaTitular.Rows(nCol).DataBoundItem, DataRowView)(0).ToString)

                ' Once one punished athlete is found, temPunicao stays True and later rows skip
                ' the punishment lookup.
                If lstEsc.Count > 0 _
                    And Not temPunicao Then
                    Dim objP As New csPunicao

                    ' The first lineup record found supplies the athlete (CODATLETA) that the
                    ' punishments are matched against.
                    objEsc.GetDetail(lstEsc(0).PKCODESCALACAOJOGO)

                    ' qtd jogo e qtd dia
                    Dim objLstPunicao = From q In objP.GetDetail(String.Empty)
                                         Where q.CODATLETA = objEsc.CODATLETA _
                                            And Not q.INDABSOLVIDO _
                                            And Not q.INDCUMPRIDA
                                         Select q.QTDJOGO, q.QTDDIA, q.DATCTRINCLUSAO

                    ' A punishment counts as active if it sets a number of games, with no date
                    ' check. A punishment with days is active only until that many days after its
                    ' inclusion date.
                    For Each p In objLstPunicao
                        'Quando tem qtd jogo 
                        If p.QTDJOGO > 0 Then
                            temPunicao = True
                            Exit For
                        End If

                        'Quando tem qtd dia 
                        If p.QTDDIA > 0 Then
                            ' For example, a punishment included on day D with QTDDIA = 10 is
                            ' active up to the same time of day on D+10.
                            If Now <= DateAdd(DateInterval.Day, CInt(p.QTDDIA), CDate(p.DATCTRINCLUSAO)) Then
                                temPunicao = True
                                Exit For
                            End If
                        End If

                    Next
                End If

                ' Keeps the row index in step with the For Each.
                nCol = nCol + 1
            Next

            ' The minimum number of starters applies only outside modality 4. It can be waived
            ' when the game's competition accepts incomplete teams.
            If __Parametros.CodModalidade <> 4 Then
                Dim objComp As New csCompeticao
                objJogo.GetDetail(__Parametros.CodJogo)
                objComp.GetDetail(objJogo.CODCOMPETICAO)

                ' Example: with QTDMAXTITULARES = 6 and 5 starters, the save is refused unless
                ' INDACEITATIMEINCOMPLETO is set.
                If nI < objModalidade.QTDMAXTITULARES And Not objComp.INDACEITATIMEINCOMPLETO Then
                    strMsg = "Você deve escalar " & objModalidade.QTDMAXTITULARES & " titulares para cada time."
                    MessageBox.Show(strMsg, "Erro.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

            ' At least one captain is required, and the per-row check already limits it to one.
            If nTitularEntrada = 0 Then
                strMsg = "Você deve escalar um capitão."
                MessageBox.Show(strMsg, "Erro.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The row index is reset because the write loop below reads the grid by index from the
            ' first row again.
            nCol = 0
            ' Punishments only warn; the user chooses whether to go on.
            If temPunicao Then
                Dim Resp As DialogResult
                Resp = MessageBox.Show("Existem atletas com punições vigentes sendo escalados. Deseja continuar?", "Atenção", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                ' The dialog offers only Yes and No, so only Yes lets the save go on.
                If Resp = Windows.Forms.DialogResult.No _
                    Or Resp = Windows.Forms.DialogResult.Cancel _
                    Or Resp = Windows.Forms.DialogResult.Abort _
                    Then Exit Sub
            End If

            ' Write pass: each row updates the lineup record that already exists for this team and
            ' athlete.
            For Each row In dgvJogadoresCamisaTitular.Rows
                Dim vNumCamisa As String = DirectCast(dgvJogadoresCamisaTitular.Rows(nCol).DataBoundItem, DataRowView)(3).ToString
                ' The captain flag is converted with the same DBNull-to-False and flag-to-1
                ' mapping, and 1 becomes True when stored in the Boolean.
                Dim vCapitao As Boolean = IIf(IIf(IsDBNull(DirectCast(dgvJogadoresCamisaTitular.Rows(nCol).DataBoundItem, DataRowView)(4)), False, DirectCast(dgvJogadoresCamisaTitular.Rows(nCol).DataBoundItem, DataRowView)(4)), 1, 0)
                Dim vTitularEntrada As Boolean = False
                Dim vLibero As Boolean = False
                ' In modality 4 only the libero flag is read, so INDTITULAR and INDTITULARENTRADA
                ' are saved as False. Otherwise both take the starter column and INDLIBERO stays
                ' False.
                If __Parametros.CodModalidade = 4 Then
                    vLibero = IIf(IIf(IsDBNull(DirectCast(dgvJogadoresCamisaTitular.Rows(nCol).DataBoundItem, DataRowView)(5)), False, DirectCast(dgvJogadoresCamisaTitular.Rows(nCol).DataBoundItem, DataRowView)(5)), 1, 0)
                Else
                    vTitularEntrada = IIf(IIf(IsDBNull(DirectCast(dgvJogadoresCamisaTitular.Rows(nCol).DataBoundItem, DataRowView)(2)), False, DirectCast(dgvJogadoresCamisaTitular.Rows(nCol).DataBoundItem, DataRowView)(2)), 1, 0)
                End If

                Dim objEsc As New csEscalacaojogo
                ' Filters by team code (codigo) and athlete, and takes the first match by key. The
                ' record is loaded before its fields are set, so Submit updates that row.
                Dim lstEsc As List(Of csEscalacaojogoFields) = objEsc.GetDetail(" cod_time = " & codigo & " and cod_atleta = " & DirectCast(dgvJogadoresCamisaTitular.Rows(nCol).DataBoundItem, DataRowView)(0).ToString)
                With objEsc
                    .GetDetail(lstEsc(0).PKCODESCALACAOJOGO)
                    .NUMCAMISA = CInt(vNumCamisa)
                    .INDTITULAR = vTitularEntrada
                    .INDTITULARENTRADA = vTitularEntrada
                    .INDCAPITAO = vCapitao
                    .INDLIBERO = vLibero
                    .Submit()
                End With
                nCol = nCol + 1
            Next

            ' Reloads the shirt-number grid from the saved records.
            CarregarNumeroCamisa()

            ' codigo decides which team's validating user is set to 0: a match with CodEquipeA
            ' means team A, any other value means team B.
            If __Parametros.CodEquipeA = codigo Then
                With objJogo
                    .GetDetail(__Parametros.CodJogo)
                    .CODUSUARIOVALIDACAOEQUIPEA = 0
                    .Submit()
                End With
            Else
                With objJogo
                    .GetDetail(__Parametros.CodJogo)
                    .CODUSUARIOVALIDACAOEQUIPEB = 0
                    .Submit()
                End With
            End If

            MessageBox.Show("Dados alterados com sucesso.", "Sucesso!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' Any exception, including one from a failed lookup or conversion, is shown through
            ' TrataErro with the method name appended to the message.
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnSalvar_Click - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Mostra tela com relação de membros do banco de dados de técnicos, e jogadores também dirigentes
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnMembro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMembro.Click
        Try
            ' Shows only the staff panel and gives only the staff button its mouse-over image, so
            ' the four tab buttons stay consistent.
            flpPreSumula.Visible = True
            pnlJogadores.Visible = False
            pnlCamisaTitular.Visible = False
            pnlMembro.Visible = True
            pnlOficial.Visible = False

            btnJogador.BackgroundImage = My.Resources.btn_jogador
            btnNumeroCamisa.BackgroundImage = My.Resources.btn_num_camisa
            btnMembro.BackgroundImage = My.Resources.btn_membros_moseover
            btnOficial.BackgroundImage = My.Resources.btn_oficiais

            CarregarMembros()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnMembro_Click - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Relaciona um membro dirigente a o time que está sendo escalado
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnRelacionarMembro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRelacionarMembro.Click
        Try
            If dgvMembrosNaoRelacionados.Rows.Count > 0 Then
                Dim objEscProf As New csEscalacaoprofissional
                ' Passes the team code, this form, column 0 of the selected row and a new
                ' csEscalacaoprofissional to the modal dialog.
                Dim defFunc As New frmDefinirFuncao(codigo, Me, DirectCast(dgvMembrosNaoRelacionados.SelectedRows(0).DataBoundItem, DataRowView)(0).ToString, objEscProf)
                defFunc.ShowDialog()
                Dim objJogo As New csJogo
                ' The validation reset runs after the dialog closes, whatever the dialog did, and
                ' before the lists reload.
                If __Parametros.CodEquipeA = codigo Then
                    With objJogo
                        .GetDetail(__Parametros.CodJogo)
                        .CODUSUARIOVALIDACAOEQUIPEA = 0
                        .Submit()
                    End With
                Else
                    With objJogo
                        .GetDetail(__Parametros.CodJogo)
                        .CODUSUARIOVALIDACAOEQUIPEB = 0
                        .Submit()
                    End With
                End If

                CarregarMembros()
            Else
                MessageBox.Show("Você precisa selecionar um profissional primeiro.", "Profissional não selecionado!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnRelacionarMembro_Click - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Desrelaciona um membro dirigente a o time que está sendo escalado
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDesrelacionarMembro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesrelacionarMembro.Click
        Try
            If dgvMembrosRelacionados.Rows.Count > 0 Then
                Dim objEscProf As New csEscalacaoprofissional
                ' Column 3 of the selected row is the professional's code. Every lineup record
                ' with that code is fetched, with no filter on team or game.
                Dim lstEscProf As List(Of csEscalacaoprofissionalFields) = objEscProf.GetDetail("cod_profissional_filiado = " & DirectCast(dgvMembrosRelacionados.SelectedRows(0).DataBoundItem, DataRowView)(3).ToString)
                For Each m In lstEscProf
                    objEscProf.LimpaVar()
                    ' LimpaVar runs before each record is loaded by key so that the same object
                    ' can be reused in turn for DeleteRecord and Submit.
                    Dim listF = objEscProf.GetDetail("cod_escalacao_profissional = " & m.PKCODESCALACAOPROFISSIONAL)
                    objEscProf.GetDetail(listF(0).PKCODESCALACAOPROFISSIONAL)
                    objEscProf.DeleteRecord()
                    objEscProf.Submit()
                Next

                Dim objJogo As New csJogo
                If __Parametros.CodEquipeA = codigo Then
                    With objJogo
                        .GetDetail(__Parametros.CodJogo)
                        .CODUSUARIOVALIDACAOEQUIPEA = 0
                        .Submit()
                    End With
                Else
                    With objJogo
                        .GetDetail(__Parametros.CodJogo)
                        .CODUSUARIOVALIDACAOEQUIPEB = 0
                        .Submit()
                    End With
                End If

                CarregarMembros()
            Else
                MessageBox.Show("Você precisa selecionar um profissional primeiro.", "Profissional não selecionado!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnDesrelacionarMembro_Click - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Mostra tela com relação dos oficiais
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOficial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOficial.Click
        Try
            flpPreSumula.Visible = True
            pnlJogadores.Visible = False
            pnlCamisaTitular.Visible = False
            pnlMembro.Visible = False
            pnlOficial.Visible = True

            btnJogador.BackgroundImage = My.Resources.btn_jogador
            btnNumeroCamisa.BackgroundImage = My.Resources.btn_num_camisa
            btnMembro.BackgroundImage = My.Resources.btn_membros
            btnOficial.BackgroundImage = My.Resources.btn_oficiais_mouseover

            CarregarOficiais()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnOficial_Click - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Relaciona um oficial que está no lado esquerdo, para o lado direito
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnRelacionarOficials_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRelacionarOficials.Click
        Try
            If dgvOficiaisNaoRelacionados.Rows.Count > 0 Then
                Dim objEscOf As New csEscalaoficial
                ' Officials are passed team code 0, and this button does not touch the game's team
                ' validation.
                Dim defFunc As New frmDefinirFuncao(0, Me, DirectCast(dgvOficiaisNaoRelacionados.SelectedRows(0).DataBoundItem, DataRowView)(0).ToString, objEscOf)
                defFunc.ShowDialog()
                CarregarOficiais()
            Else
                MessageBox.Show("Você precisa selecionar um oficial primeiro.", "Oficial não selecionado!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnRelacionarOficials_Click - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Desrelaciona um oficial que está no lado direito, para o lado esquerdo
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDesrelacionarOficial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesrelacionarOficial.Click
        Try
            If dgvOficiaisRelacionados.Rows.Count > 0 Then
                Dim objEscOf As New csEscalaoficial
                ' Column 4 of the selected row holds the official's lineup key, so exactly the
                ' record at index 0 of the result is deleted.
                Dim lst As List(Of csEscalaoficialFields) = objEscOf.GetDetail("cod_escala_oficial = " & DirectCast(dgvOficiaisRelacionados.SelectedRows(0).DataBoundItem, DataRowView)(4).ToString)

                objEscOf.GetDetail(lst(0).PKCODESCALAOFICIAL)
                objEscOf.DeleteRecord()
                objEscOf.Submit()

                CarregarOficiais()
            Else
                MessageBox.Show("Você precisa selecionar um oficial primeiro.", "Oficial não selecionado!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnDesrelacionarOficial_Click - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Sai da Pré-Súmula e carrega lista de jogos em frmPrincipalSistema
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSairPreSumula_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSairPreSumula.Click
        ' The parent form must be a frmPrincipalSistema. Its game list is reloaded before this
        ' form closes.
        Dim ConfigBD As frmPrincipalSistema = Me.ParentForm
        ConfigBD.carregarJogos()
        Me.Close()
    End Sub

    Private Sub dgvJogadoresNaoJogam_DoubleClick(sender As System.Object, e As System.EventArgs) Handles dgvJogadoresNaoJogam.DoubleClick
        ' A double-click on the list of players not playing does the same as the call-up button,
        ' with no sender or event arguments.
        Call btnConvocar_Click(Nothing, Nothing)
    End Sub

    Private Sub btnPesquisar_Click(sender As System.Object, e As System.EventArgs) Handles btnPesquisar.Click
        ' A search for athletes without condition needs at least 4 characters. If there are fewer,
        ' the box is cleared and unchecked and no search runs.
        If chkSCJ.Checked And txtNomAtleta.Text.Length < 4 Then
            chkSCJ.Checked = False
            txtNomAtleta.Text = String.Empty
            MessageBox.Show("Para pesquisar por atletas sem condição, informe pelo menos 4 caracteres de pesquisa!", "Falta de parâmetros de Pesquisa!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        CarregarJogo()

    End Sub

    Private Sub btnAdicionaProfissional_Click(sender As Object, e As EventArgs) Handles btnAdicionaProfissional.Click
        Try
            ' Opens the add-professional dialog modally for the current team, passing this form as
            ' well.
            Dim frmADdProf As New frmAdicionaProfissional(codigo, Me)
            frmADdProf.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnAdicionaProfissional_Click - linha: " & Erl)))
        End Try
    End Sub

#End Region

End Class
