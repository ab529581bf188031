' Handles a match pre-report form that lists a team's athletes, adds or removes them from a game's
' lineup and switches between panels for players, shirt numbers, members and officials. The
' constructor stores an access mode, and Load uses it to pick either the officials view or a team
' view whose team code is kept in codigo. Convoking and removing athletes write lineup records for
' the current game, reset that team's validation user on the game record and then reload the grid
' through the same refresh path.
Imports GALRANIA.Dados

Partial Public Class frmPreSumula
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Team code that lineup records and validation resets are tied to; it stays 0 unless Load
    ''' matches "equipea" or "equipeb".
    ''' </summary>
    Dim codigo As Integer = 0

    ''' <summary>
    ''' The string decides the whole form's mode: "oficial", "equipea" or "equipeb"; any other value
    ''' leaves codigo at 0.
    ''' </summary>
    Public Sub New(ByVal Equipe As String)
        InitializeComponent()
        tipoAcesso = Equipe
    End Sub

    Private Sub frmPreSumula_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Officials mode hides every team button and the team label, then opens the officials
            ' panel at once by calling its click handler with Nothing arguments.
            If tipoAcesso = "oficial" Then
                btnJogador.Visible = False
                btnNumeroCamisa.Visible = False
                btnMembro.Visible = False
                btnOficial.Visible = True
                lblEquipe.Visible = False
                lblInformacoesGerais.Text = "Edição dos Oficiais"
                btnOficial_Click(Nothing, Nothing)
            Else
                btnJogador.Visible = True
                btnNumeroCamisa.Visible = True
                btnMembro.Visible = True
                btnOficial.Visible = False
                lblEquipe.Visible = True

                If tipoAcesso = "equipea" Then
                    codigo = __Parametros.CodEquipeA
                ElseIf tipoAcesso = "equipeb" Then
                    codigo = __Parametros.CodEquipeB
                End If

                ' For sport code 4 the shirt button is relabelled and the starters label is
                ' hidden, matching the Libero column shown later in btnNumeroCamisa_Click.
                If __Parametros.CodModalidade = 4 Then
                    btnNumeroCamisa.Text = "Nº de camisas"
                    lblTitulares.Visible = False
                End If

                ' The SCJ checkbox exists only for sport code 5; for every other sport it is
                ' hidden and the name box is widened by 95 pixels into the space it leaves.
                If __Parametros.CodModalidade <> 5 Then
                    chkSCJ.Visible = False
                    txtNomAtleta.Width += 95
                End If

                ' Loads the team by codigo so its name can be shown in the header label.
                Dim objTime As New csTime
                objTime.GetDetail(codigo)
                Equipe = objTime.NOMTIME
                lblInformacoesGerais.Text = "Edição da pré-súmula da equipe: "
                lblEquipe.Text = Equipe
            End If
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - frmPreSumula_Load - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Shows the players panel, highlights its button image and reloads the game's lineup grids;
    ''' the other handlers call it again to refresh after changes.
    ''' </summary>
    Private Sub btnJogador_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJogador.Click
        Try
            flpPreSumula.Visible = True
            pnlJogadores.Visible = True
            pnlCamisaTitular.Visible = False
            pnlMembro.Visible = False
            pnlOficial.Visible = False
            btnJogador.BackgroundImage = My.Resources.btn_jogador_mouseover
            btnNumeroCamisa.BackgroundImage = My.Resources.btn_num_camisa
            btnMembro.BackgroundImage = My.Resources.btn_membros
            btnOficial.BackgroundImage = My.Resources.btn_oficiais
            CarregarJogo()
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - btnJogador_Click - linha: " & Erl)))
        End Try
    End Sub

    Private Sub btnConvocar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConvocar.Click
        Try
            Dim objModalidadeEsportiva As New csModalidadeesportiva()
            Dim objFederacaoModalidade As New csFederacaormodalidade()
            ' Starts as the text "NULL" and is replaced only when a row has a shirt number, so
            ' that text is what gets stored as NUMCAMISA otherwise.
            Dim cod As String = "NULL"

            If dgvJogadoresNaoJogam.SelectedRows.Count > 0 Then

                For Each drv In dgvJogadoresNaoJogam.SelectedRows

                    ' The limit comes from the sport's QTDMAXJOGADORES unless a federation is set
                    ' and its settings for this sport give a non-zero value, which then wins.
                    objModalidadeEsportiva.GetDetail(__Parametros.CodModalidade)
                    Dim Qdtmax As Integer = objModalidadeEsportiva.QTDMAXJOGADORES

                    If __Parametros.CodFederacao <> Nothing Then
                        Dim objFederacaoModalidade2 = (From S In objFederacaoModalidade.GetDetail("COD_MODALIDADE_ESPORTIVA = " & __Parametros.CodModalidade & " and COD_FEDERACAO = " & __Parametros.CodFederacao)).FirstOrDefault

                        If Not IsNothing(objFederacaoModalidade2) AndAlso objFederacaoModalidade2.QTDMAXJOGADORES <> Nothing Then
                            Qdtmax = objFederacaoModalidade2.QTDMAXJOGADORES
                        End If
                    End If

                    ' Counts the players already convoked plus all selected rows at once. With a
                    ' limit of 12, 10 already in the game and 3 selected, 13 > 12 aborts on the
                    ' first row before anything is submitted.
                    If dgvJogadoresJogam.Rows.Count + dgvJogadoresNaoJogam.SelectedRows.Count > Qdtmax Then
                        MessageBox.Show("Apenas " & Qdtmax & " jogadores podem ser convocados para o jogo.", "Atletas já inseridos!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If

                    ' The shirt number is read from column index 6 ("numero") and the athlete code
                    ' from index 0 ("Cod"). Reordering the grid's columns changes what is stored.
                    If drv.Cells(6).Value.ToString <> String.Empty Then
                        cod = drv.Cells(6).Value.ToString
                    End If

                    Dim objEscalacaojogo As New csEscalacaojogo()
                    Dim objAtleta As New csAtleta()
                    With objEscalacaojogo
                        ' LimpaVar clears the object before its fields are filled, so each row
                        ' starts a fresh lineup record.
                        .LimpaVar()
                        .CODJOGO = __Parametros.CodJogo
                        .CODATLETA = drv.Cells(0).Value.ToString
                        .DATCTRINCLUSAO = Date.Now
                        .NOMCTRACESSO = __Parametros.NomAcesso
                        .NOMCTRPROCESSO = "ESUMULA"
                        .CODTIME = codigo
                        .NUMCAMISA = cod

                        objAtleta.LimpaVar()
                        objAtleta.GetDetail(.CODATLETA)
                        ' An athlete whose INDAPROVADO is false is still convoked, but the record
                        ' is flagged with INDSEMCONDICAO.
                        If Not objAtleta.INDAPROVADO Then
                            .INDSEMCONDICAO = True
                        End If

                        .Submit()
                    End With
                Next

                ' Any change to the lineup clears the validation user for the team that codigo
                ' matches; team A is tested and any other code resets team B.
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

                ' Reloads the grids so the convoked athletes move to the playing list and the next
                ' limit check sees the new count.
                Call CarregarJogo()

            Else
                MessageBox.Show("Você precisa selecionar um atleta primeiro.", "Atleta não selecionado!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - btnConvocar_Click - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Only the first selected row is used, and its athlete code is read from column 0 of the bound
    ''' DataRowView.
    ''' </summary>
    Private Sub btnDesconvocar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesconvocar.Click
        Try
            If dgvJogadoresJogam.SelectedRows.Count > 0 Then
                Dim objEscalacaojogo As New csEscalacaojogo
                ' The filter is on the athlete code alone, and every matching lineup record is
                ' then loaded by its key, marked with DeleteRecord and written with Submit.
                Dim listaEscalacaojogo As List(Of csEscalacaojogoFields) = objEscalacaojogo.GetDetail("cod_atleta = " & CType(dgvJogadoresJogam.SelectedRows.Item(0).DataBoundItem, DataRowView)(0).ToString)

                For Each oEscalacaojogo As csEscalacaojogoFields In listaEscalacaojogo
                    objEscalacaojogo.LimpaVar()
                    objEscalacaojogo.GetDetail(oEscalacaojogo.PKCODESCALACAOJOGO)
                    objEscalacaojogo.DeleteRecord()
                    objEscalacaojogo.Submit()
                Next

                Dim objJogo As New csJogo
                ' Resets the same team's validation as btnConvocar_Click, because removing a
                ' player also changes the submitted lineup.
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

                ' Reuses the players button handler to restore the panel state and reload both
                ' grids.
                btnJogador_Click(Nothing, Nothing)
            Else
                MessageBox.Show("Você precisa selecionar um atleta primeiro.", "Atleta não selecionado!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - btnDesconvocar_Click - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Shows the shirt-number and starters panel and fills its grid through CarregarNumeroCamisa.
    ''' </summary>
    Private Sub btnNumeroCamisa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumeroCamisa.Click
        Try
            flpPreSumula.Visible = True
            pnlJogadores.Visible = False
            pnlCamisaTitular.Visible = True
            pnlMembro.Visible = False
            pnlOficial.Visible = False

            ' Sport code 4 shows the Libero column in place of STTitular2, and every other sport
            ' shows STTitular2; the columns are looked up by name, so renaming them in the
            ' designer breaks this step.
            If __Parametros.CodModalidade = 4 Then
                dgvJogadoresCamisaTitular.Columns("Libero").Visible = True
                dgvJogadoresCamisaTitular.Columns("STTitular2").Visible = False
            Else
                dgvJogadoresCamisaTitular.Columns("Libero").Visible = False
                dgvJogadoresCamisaTitular.Columns("STTitular2").Visible = True
            End If

            btnJogador.BackgroundImage = My.Resources.btn_jogador
            btnNumeroCamisa.BackgroundImage = My.Resources.btn_num_camisa_mouseover
            btnMembro.BackgroundImage = My.Resources.btn_membros
            btnOficial.BackgroundImage = My.Resources.btn_oficiais
            CarregarNumeroCamisa()
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - btnNumeroCamisa_Click - linha: " & Erl)))
        End Try
    End Sub

End Class
