''' <summary>
''' Screen that lists the team's athletes still outside this game's lineup and adds the chosen ones
''' to the lineup, after checking the player limit and the shirt number.
''' </summary>
Public Class frmInsereAtleta

    'fomulario vindo da tela carregarJogo
    Private frmIN As frmInputHdb

    'recebera o codigo da equipe da pre-sumula
    'ja que esse formulario ira compartilhar as informações da da equipe recebida
    Dim codigo As Integer = 0
    ''' <summary>
    ''' CodEquipe is kept in codigo and is used to filter both grids and as CODTIME on every
    ''' inserted lineup row.
    ''' </summary>
    Public Sub New(ByRef frmInput As frmInputHdb, ByVal CodEquipe As Integer)

        ' This call is required by the designer.
        InitializeComponent()
        codigo = CodEquipe

        ' Add any initialization after the InitializeComponent() call.
        ' atribuindo o formulario PreSumula a um objeto dele proprio
        frmIN = frmInput
    End Sub

    Private Sub frmInsereAtleta_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub
    Private Sub frmInsereAtleta_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try


            CarregarJogo()
        Catch ex As Exception
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - Load - linha: " & Erl)))
        End Try
    End Sub

    Private Sub CarregarJogo()
        Try
            With Me

                ' instanciando o elemento responsavel por carregar a escalação do jogo
                Dim Atlet As New GALRANIA.Dados.csEscalacaojogo

                ' instanciando o elemento responsavel por carregar os atletas
                Dim Ati As New GALRANIA.Dados.csAtleta

                ' instanciando os Datatables que vao alimentar os Datagrids
                Dim dt As New DataTable
                Dim dt2 As New DataTable

                ' definindo as colunas do Datatable
                dt.Columns.Add("cod_atleta", Type.GetType("System.Int32"))
                dt.Columns.Add("nom_atleta", Type.GetType("System.String"))
                dt.Columns.Add("cod_escalacao_jogo", Type.GetType("System.Int32"))
                dt.Columns.Add("Numcamisa", Type.GetType("System.Int32"))

                ' criando o objeto auxiliar "dr" para receber as propriedades do objeto "dt"
                Dim dr As DataRow

                ' instanciando as informações dos time
                Dim tEsca As List(Of GALRANIA.Dados.csEscalacaojogoFields) = Atlet.GetDetail()
                Dim tAtle As List(Of GALRANIA.Dados.csAtletaFields) = Ati.GetDetail()

                ' Lineup of the current game (__Parametros.CodJogo) for this team only, joined to
                ' the athletes to get the name; these fill the right-hand grid.
                Dim tEquipe = From EJ As GALRANIA.Dados.csEscalacaojogoFields In tEsca _
                              Join AT As GALRANIA.Dados.csAtletaFields In tAtle _
                              On EJ.CODATLETA Equals AT.PKCODATLETA _
                              Where EJ.CODJOGO = __Parametros.CodJogo And EJ.CODTIME = codigo _
                              Select cod_atleta = AT.PKCODATLETA, nom_atleta = AT.NOMATLETA, cod_escalacao_jogo = EJ.PKCODESCALACAOJOGO, num_camisa = EJ.NUMCAMISA _
                              Order By nom_atleta

                ' iniciando LISTA de atletas
                Dim ListaEquipeJogam As String = String.Empty
                Dim Contador As Integer = 0

                For Each EJ In tEquipe

                    ' instanciando os atributos do objeto de dr
                    dr = dt.NewRow

                    ' carregando os itens do Datarow para o DatatTable
                    dr("cod_atleta") = EJ.cod_atleta
                    dr("nom_atleta") = EJ.nom_atleta
                    dr("cod_escalacao_jogo") = EJ.cod_escalacao_jogo
                    dr("Numcamisa") = EJ.num_camisa
                    dt.Rows.Add(dr)
                    ' Builds a comma list of the codes already in the lineup, for example codes
                    ' 12, 40 and 7 give "12, 40, 7".
                    ListaEquipeJogam &= IIf(ListaEquipeJogam = String.Empty, EJ.cod_atleta, ", " & EJ.cod_atleta)
                    Contador += 1
                Next

                ' atribuindo ao datasouce uma tabela com os dados do Datatable
                dgvJogadoresJogam.DataSource = dt
                Atlet.LimpaVar()
                Ati.LimpaVar()

                ' instanciando o objeto de Atletas que NÃO estao jogando

                Dim EquipeTime As New GALRANIA.Dados.csTime

                ' With an empty lineup the list becomes "0", so the filter reads "cod_atleta not
                ' in(0)" and never "not in()".
                If ListaEquipeJogam = String.Empty Then ListaEquipeJogam = 0
                Dim tEquipeNApar As List(Of GALRANIA.Dados.csAtletaFields) = Ati.GetDetail(String.Concat("cod_atleta not in(", ListaEquipeJogam, ")"))
                Dim tTime As List(Of GALRANIA.Dados.csTimeFields) = EquipeTime.GetDetail()

                ' Candidates must belong to the team's affiliate (CODFILIADO equal to the team's)
                ' and be revalidated, active and approved; athletes in the lineup were already
                ' dropped by the filter above.
                Dim tEquipeNAp = From AT As GALRANIA.Dados.csAtletaFields In tEquipeNApar _
                                 Join TI As GALRANIA.Dados.csTimeFields In tTime _
                                 On AT.CODFILIADO Equals TI.CODFILIADO _
                                 Where AT.INDREVALIDACAO And TI.PKCODTIME = codigo And AT.INDATIVO And AT.INDAPROVADO _
                                 Select nom_atleta = AT.NOMATLETA, num_camisa = AT.NUMCAMISA, cod_atleta = AT.PKCODATLETA, nom_time = TI.NOMTIME _
                                 Order By nom_atleta

                ' dt2 has no shirt column, so the num_camisa grid column is unbound and the shirt
                ' number is typed into the grid by the user.
                dt2.Columns.Add("cod_atleta", Type.GetType("System.Int32"))
                dt2.Columns.Add("nom_atleta", Type.GetType("System.String"))


                'Criando o objeto para carregar o Datatable
                For Each NApar In tEquipeNAp

                    'recebendo os atributos do Datatable
                    dr = dt2.NewRow

                    'alimentando o Datatable com as informações da consulta
                    dr("cod_atleta") = NApar.cod_atleta
                    dr("nom_atleta") = NApar.nom_atleta
                    'adicionando a linha ao Datatable
                    dt2.Rows.Add(dr)
                Next
                'alimentando o Datagrid par ser mostrado na tela
                dgvJogadoresNaoJogam.DataSource = dt2

            End With
        Catch ex As Exception
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - CarregarJogo - linha: " & Erl)))
        End Try
    End Sub
    Private Sub btnConvocar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConvocar.Click
        Try
            ' objeto da modalidade esportiva
            Dim objMod As New GALRANIA.Dados.csModalidadeesportiva
            Dim ObjFmo As New GALRANIA.Dados.csFederacaormodalidade
            Dim qtdmaxjogador As Integer

            With dgvJogadoresNaoJogam
                Dim RowIndex As Integer

                If .SelectedRows.Count > 0 Then
                    For i As Integer = 0 To .SelectedRows.Count - 1
                        ' ficara com o index da linha que sera usada para o insert
                        RowIndex = dgvJogadoresNaoJogam.SelectedRows(i).Index

                        'recebendo informações da modalidade
                        objMod.GetDetail(__Parametros.CodModalidade)

                        ' The modality limit is the default maximum number of players.
                        qtdmaxjogador = objMod.QTDMAXJOGADORES


                        ' CodFederacao 0 means the modality limit is used as it is.
                        If __Parametros.CodFederacao <> 0 Then
                            Dim FEmod As GALRANIA.Dados.csFederacaormodalidadeFields = (From Fmo As GALRANIA.Dados.csFederacaormodalidadeFields In ObjFmo.GetDetail("COD_MODALIDADE_ESPORTIVA = " & __Parametros.CodModalidade & " and COD_FEDERACAO = " & __Parametros.CodFederacao)).FirstOrDefault

                            If Not IsNothing(FEmod) Then
                                ' A federation record overrides the modality limit only when its
                                ' own limit is not zero.
                                If FEmod.QTDMAXJOGADORES <> 0 Then qtdmaxjogador = FEmod.QTDMAXJOGADORES
                            End If
                        End If

                        'verifica se total de atletas ja inseridos na Súmula ultrapassaria o total permitido
                        If dgvJogadoresJogam.Rows.Count + dgvJogadoresNaoJogam.SelectedRows.Count > qtdmaxjogador Then
                            MessageBox.Show("Apenas " & qtdmaxjogador & " jogadores podem ser convocados para o jogo.", "Atletas já inseridos!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return
                        End If

                        'verifica se o número da camisa foi digitado
                        If IsDBNull(dgvJogadoresNaoJogam.Rows(RowIndex).Cells(2).Value) Then
                            MessageBox.Show("Informe o número da camisa.", "Erro!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return
                        End If

                        'verifica se o número da camisa foi digitado
                        If dgvJogadoresNaoJogam.Rows(RowIndex).Cells(2).Value.ToString() = String.Empty Then
                            MessageBox.Show("Informe o número da camisa.", "Erro!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return
                        End If

                        'verifica se o valor digitado para a camisa não é 0 ou texto
                        If Not IsNumeric(dgvJogadoresNaoJogam.Rows(RowIndex).Cells(2).Value) Or CInt(dgvJogadoresNaoJogam.Rows(RowIndex).Cells(2).Value).ToString = "0" Then
                            MessageBox.Show("Número da camisa inválido.", "Erro!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return
                        End If

                        ' The typed shirt number is compared as text with every row already in the
                        ' lineup grid.
                        For Each dRow In dgvJogadoresJogam.Rows()
                            'verifica se já não existe jogodr com o número de camisa que está tentando colocar
                            'em campo
                            If dRow.Cells(2).Value.ToString = dgvJogadoresNaoJogam.Rows(RowIndex).Cells(2).Value.ToString Then
                                MessageBox.Show("Número da camisa repetido.", "Erro!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Return
                            End If
                        Next

                        ' A new object is used for each selected athlete, so one lineup row is
                        ' submitted per selection.
                        With New GALRANIA.Dados.csEscalacaojogo
                            .LimpaVar()

                            ''codigo da pre-sumula
                            .CODJOGO = __Parametros.CodJogo

                            .CODATLETA = CInt(dgvJogadoresNaoJogam.Rows(RowIndex).Cells(0).Value.ToString)

                            .CODTIME = codigo

                            .NUMCAMISA = CInt(dgvJogadoresNaoJogam.Rows(RowIndex).Cells(2).Value.ToString)

                            ' preenchendo o controle de sistema
                            .DATCTRINCLUSAO = Date.Now
                            .NOMCTRACESSO = __Parametros.NomAcesso
                            .NOMCTRPROCESSO = "ESUMULA"

                            .Submit()
                        End With
                    Next
                    ' The right grid is reloaded here, after all rows have been submitted.
                    CarregarJogo()
                    ' The calling screen is refreshed with this team's athletes before this form
                    ' closes.
                    frmIN.carregaAtleta(codigo)
                    Me.Close()
                Else
                    'Mensagem caso não seja selecionado um atleta
                    MessageBox.Show("Você precisa selecionar um atleta primeiro.", "Atleta não selecionado!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End With

        Catch exp As Exception
            ' This is an event handler, so the error is shown instead of being thrown again.
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(exp.Message & " - btnConvocar_Click - linha: " & Erl)))
        End Try
    End Sub

    Private Sub btnSairPreSumula_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSairPreSumula.Click
        ' Leaving without adding athletes refreshes the calling screen with carregarJogo instead
        ' of carregaAtleta.
        frmIN.carregarJogo()
        Me.Close()
    End Sub

#Region "Efeitos mouse_enter/mouse_leave"

    Private Sub btnSairPreSumula_MouseEnter(sender As Object, e As System.EventArgs) Handles btnSairPreSumula.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnSairPreSumula_MouseLeave(sender As Object, e As System.EventArgs) Handles btnSairPreSumula.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnConvocar_MouseEnter(sender As Object, e As System.EventArgs) Handles btnConvocar.MouseEnter
        Me.Cursor = Cursors.Hand
        btnConvocar.BackgroundImage = My.Resources.btn_seta_d_mouseover
    End Sub

    Private Sub btnConvocar_MouseLeave(sender As Object, e As System.EventArgs) Handles btnConvocar.MouseLeave
        Me.Cursor = Cursors.Default
        btnConvocar.BackgroundImage = My.Resources.btn_seta_d
    End Sub

#End Region

End Class
