' Drives the game list and pre-match sheet screen: on load it either fetches a game list from a
' web service or, when a game is already selected in __Parametros, lays out the two team grids for
' that game. The edit buttons open frmPreSumula in a mode for officials, the home team or the
' visiting team. The validate buttons first run VerificaTime over the matching team grid and only
' then open a modal validation form. CodJogo in __Parametros chooses the load path, and
' CodModalidade decides which grid columns show, which lineup rules VerificaTime enforces and
' which validation form opens.
Imports GALRANIA
Imports GALRANIA.Tools.Properties
Imports CalroLix.MGlobal.__Parametros
Imports CalroLix.MRelatoriosBasquete
Imports CalroLix.MRelatoriosVolei

Partial Public Class frmListarJogos
    Inherits System.Windows.Forms.Form

#Region "Propriedades"

#End Region

#Region "Metodos"

    ''' <summary>
    ''' Looks up the team only to put its name in the prompt, then returns whatever colour cdCorTime
    ''' holds after the dialog closes. The dialog result is not checked, so cancelling returns the
    ''' colour the dialog already held.
    ''' </summary>
    Private Function DefineCor(ByVal iCodTime As Integer) As Color
        Try
            Dim objTime As New Dados.csTime
            objTime.GetDetail(iCodTime)
            MessageBox.Show("Por favor, escolha a cor para o time " & objTime.NOMTIME & ".", "Escolha de Cor")
            cdCorTime.ShowDialog()
            Return cdCorTime.Color
        Catch ex As Exception
            ' Rethrows with the inner exception's message when there is one, so the data layer's
            ' own text reaches the caller, while the original exception stays attached as the
            ' inner exception.
            Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), ex)
        End Try
    End Function

    ''' <summary>
    ''' Checks one team's grid before its pre-match sheet is validated, reading each row's bound
    ''' DataRowView by position: column 2 is compared with the coach words, 3 holds the shirt
    ''' number, and 4, 5 and 6 hold the starter, captain and libero flags. Returns False after
    ''' showing the first broken rule; rules checked inside the loop stop at the row where a count
    ''' first goes over its limit.
    ''' </summary>
    Private Function VerificaTime(ByVal dgvTime As DataGridView) As Boolean
        Try
            Dim iQtdTitularA As Integer = 0
            Dim iQtdCapitao As Integer = 0
            Dim iQtdLibero As Integer = 0
            Dim iQtdTitularesQuadra As Integer = 0
            Dim iIndice As Integer = 0
            Dim sNumeroCamisa As String = String.Empty
            ' Shirt numbers already seen, indexed by row, with 41 slots (0 to 40); unused slots
            ' stay 0, which the duplicate check skips.
            Dim iNumerosCamisas(40) As Integer
            Dim sMensagemRetorno As String = String.Empty
            Dim objModalidade As New Dados.csModalidadeesportiva
            Dim bTecnico As Boolean = False
            Dim bTitular As Integer = 0
            Dim bCapitao As Integer = 0
            Dim bLibero As Integer = 0

            ' QTDMAXTITULARES from this record is the starter limit used for every modality but 4.
            objModalidade.GetDetail(__Parametros.CodModalidade)
            For Each linha As Object In dgvTime.Rows

                ' Rows are read through iIndice rather than the loop variable, so the counter must
                ' advance exactly once per pass, at the end of the loop.
                sNumeroCamisa = CType(dgvTime.Rows(iIndice).DataBoundItem, System.Data.DataRowView)(3).ToString()

                ' Scans all 41 slots, including ones not yet filled. A shirt number of 0 is never
                ' treated as a repeat, so several players may share 0. Example: shirts 10, 7, 10
                ' fail on the third row because slot 0 already holds 10.
                For Each item As Integer In iNumerosCamisas
                    ' Shirt text that is not numeric makes CDbl throw, which ends in the catch
                    ' block instead of in a message about the shirt.
                    If CDbl(sNumeroCamisa) = 0 Then
                        Continue For
                    End If

                    If CType(sNumeroCamisa, Integer) = item Then
                        MessageBox.Show("Número de camisa repetido.", "Erro.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                Next

                'verificação pra banquete se tem tecnico
                If __Parametros.CodModalidade = 1 And (RetiraAcentuacao(CType(dgvTime.Rows(iIndice).DataBoundItem, System.Data.DataRowView)(2).ToString().Trim()).ToLower() = "tecnico" Or _
                                          RetiraAcentuacao(CType(dgvTime.Rows(iIndice).DataBoundItem, System.Data.DataRowView)(2).ToString().Trim()).ToLower() = "treinador") Then
                    ' Set for modality 1 when column 2, with accents removed, trimmed and
                    ' lower-cased, reads tecnico or treinador; once set it stays True for the rest
                    ' of the grid.
                    bTecnico = True
                End If

                ' Recorded after the duplicate scan, so a row is never compared with its own
                ' number.
                iNumerosCamisas(iIndice) = CType(sNumeroCamisa, Integer)
                ' A DBNull flag counts as False; any other value is converted to Boolean, giving 1
                ' when set and 0 when not.
                bTitular = IIf(IIf(IsDBNull(CType(CType(dgvTime.Rows(iIndice).DataBoundItem, System.Data.DataRowView)(4), Object)), False, CType(CType(dgvTime.Rows(iIndice).DataBoundItem, System.Data.DataRowView)(4), Object)), 1, 0)
                bCapitao = IIf(IIf(IsDBNull(CType(CType(dgvTime.Rows(iIndice).DataBoundItem, System.Data.DataRowView)(5), Object)), False, CType(CType(dgvTime.Rows(iIndice).DataBoundItem, System.Data.DataRowView)(5), Object)), 1, 0)

                ' The libero flag is only read for modality 4; for other modalities bLibero stays
                ' 0, so the libero counters never move.
                If __Parametros.CodModalidade = 4 Then
                    bLibero = IIf(IIf(IsDBNull(CType(CType(dgvTime.Rows(iIndice).DataBoundItem, System.Data.DataRowView)(6), Object)), False, CType(CType(dgvTime.Rows(iIndice).DataBoundItem, System.Data.DataRowView)(6), Object)), 1, 0)
                End If

                If bTitular = 1 Then
                    iQtdTitularA += 1
                End If

                If bCapitao = 1 Then
                    iQtdCapitao += 1
                End If

                If bLibero = 1 Then
                    iQtdLibero += 1
                End If

                ' Counts liberos who are also marked as starters, the ones taken to be on court.
                If bLibero = 1 And bTitular = 1 Then
                    iQtdTitularesQuadra += 1
                End If

                ' Checked on every row, so a second captain fails at the row where it appears.
                If iQtdCapitao > 1 Then
                    sMensagemRetorno = "Você só pode escalar um capitão para cada time."
                    MessageBox.Show(sMensagemRetorno, "Erro.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If

                ' Modality 4 checks libero limits here and no starter maximum; every other
                ' modality checks only the starter maximum.
                If __Parametros.CodModalidade = 4 Then
                    If iQtdLibero > 2 Then
                        sMensagemRetorno = "Você só pode escalar até 2 liberos por equipe."
                        MessageBox.Show(sMensagemRetorno, "Erro.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                    If iQtdTitularesQuadra > 1 Then
                        sMensagemRetorno = "Você só pode ter 1 libero na quadra."
                        MessageBox.Show(sMensagemRetorno, "Erro.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                Else
                    If iQtdTitularA > objModalidade.QTDMAXTITULARES Then
                        sMensagemRetorno = "Você só pode escalar " & objModalidade.QTDMAXTITULARES & " titulares para cada time."
                        MessageBox.Show(sMensagemRetorno, "Erro.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                End If
                iIndice += 1
            Next

            ' The minimum starter count is enforced only outside modality 4. It is waived when the
            ' game's competition has INDACEITATIMEINCOMPLETO set. Example: with a limit of 5 and 4
            ' starters, the check fails unless that flag is True.
            If __Parametros.CodModalidade <> 4 Then
                Dim objJogoA As New Dados.csJogo
                Dim objCompeticaoA As New Dados.csCompeticao
                objJogoA.GetDetail(__Parametros.CodJogo)
                objCompeticaoA.GetDetail(objJogoA.CODCOMPETICAO)
                If iQtdTitularA < objModalidade.QTDMAXTITULARES And objCompeticaoA.INDACEITATIMEINCOMPLETO = False Then
                    sMensagemRetorno = "Você deve escalar " & objModalidade.QTDMAXTITULARES & " titulares para cada time."
                    MessageBox.Show(sMensagemRetorno, "Erro.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End If

            ' Applies to every modality, so an empty grid also fails here.
            If iQtdCapitao = 0 Then
                sMensagemRetorno = "Você deve escalar um capitão para cada time."
                MessageBox.Show(sMensagemRetorno, "Erro.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' A missing coach in modality 1 is not an error by itself: answering Yes accepts the
            ' team, answering No rejects it.
            If __Parametros.CodModalidade = 1 And bTecnico = False Then
                If MessageBox.Show("Um time está sem técnico." & vbCrLf & "Deseja continuar, com o assistente técnico / capitão sendo colocado como técnico?", "Sem Técnico", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Return True
                End If
                Return False
            End If

            Return True
        Catch ex As Exception
            ' Adds the method tag to the message and passes it through TrataErro; the original
            ' exception is not attached.
            Throw New Exception(TrataErro(New Exception(ex.Message & " - VerificaTimeA - linha: " & Erl())))
        End Try
    End Function

    ''' <summary>
    ''' Turns off the edit and validate buttons together, so no pre-match sheet can be opened from
    ''' this form afterwards.
    ''' </summary>
    Private Sub desabilitarbotoes()
        btnEditarOficiais.Enabled = False
        btnEditarPreSumulaCasa.Enabled = False
        btnEditarPreSumulaVisitant.Enabled = False
        btnValidarPreSumulaA.Enabled = False
        btnValidarPreSumulaB.Enabled = False
    End Sub

#End Region

#Region "Eventos"
    Private Sub frmListarJogos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposes the form as soon as it closes, so this instance cannot be shown again.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' A CodJogo of 0 means no game is chosen yet, so the form lists games from a web service.
    ''' Otherwise it loads timing settings for the chosen game and switches to the two-team layout.
    ''' </summary>
    Private Sub frmListarJogos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If (__Parametros.CodJogo = 0) Then
                ' Federation 10 uses its own service client and proxy setup, and all others use
                ' the other client. In both cases an official code takes precedence over an
                ' affiliate code, and when both are 0 the grid is left unbound.
                If __Parametros.CodFederacao = 10 Then
                    Dim objConexaoMMWSb As New wsConexaoCYRERO.wsConexaoMMSoapClient
                    objConexaoMMWSb = MMProxy.SetProxyWSFMF(objConexaoMMWSb)
                    If __Parametros.CodOficial <> 0 Then
                        'monta a lista de jogos para o oficial logado
                        Dim sKey As String = ((System.DateTime.Now.Year) - 356 + (System.DateTime.Now.Day * 5) - 150) * 115 & "__pkey"
                        dgvJogos.DataSource = (objConexaoMMWSb.ListarJogos(sKey, __Parametros.CodOficial, __Parametros.CodFederacao))
                    ElseIf __Parametros.CodFiliado <> 0 Then
                        Dim sKey As String = ((System.DateTime.Now.Year) - 356 + (System.DateTime.Now.Day * 5) - 150) * 115 & "__pkey"
                        dgvJogos.DataSource = (objConexaoMMWSb.ListarJogosFiliado(sKey, __Parametros.CodFiliado))
                    End If
                Else
                    Dim objConexaoMMWSa As New ConexaoSqlServer.wsConexaoMMSoapClient
                    objConexaoMMWSa = MMProxy.SetProxyWS(objConexaoMMWSa)
                    If __Parametros.CodOficial <> 0 Then
                        Dim sKey As String = ((System.DateTime.Now.Year) - 356 + (System.DateTime.Now.Day * 5) - 150) * 115 & "__pkey"
                        dgvJogos.DataSource = (objConexaoMMWSa.ListarJogos(sKey, __Parametros.CodOficial, __Parametros.CodFederacao))
                    ElseIf __Parametros.CodFiliado <> 0 Then
                        Dim sKey As String = ((System.DateTime.Now.Year) - 356 + (System.DateTime.Now.Day * 5) - 150) * 115 & "__pkey"
                        dgvJogos.DataSource = (objConexaoMMWSa.ListarJogosFiliado(sKey, __Parametros.CodFiliado))
                    End If
                End If
            Else
                ' Failures while reading the game or competition are swallowed here so the layout
                ' below is still applied; the timing values in __Parametros then stay as they
                ' were.
                Try
                    Dim objJogo As New Dados.csJogo
                    Dim objCompeticao As New Dados.csCompeticao
                    objJogo.GetDetail(__Parametros.CodJogo)
                    objCompeticao.GetDetail(objJogo.CODCOMPETICAO)

                    ' A PKCODCOMPETICAO of 0 means no competition was found, and the timing values
                    ' are left untouched.
                    If objCompeticao.PKCODCOMPETICAO <> 0 Then
                        ' A stored 0 means the competition sets no value, so 1200 for the period
                        ' and 300 for extra time are used instead.
                        If objCompeticao.QTDTEMPOPERIODO <> 0 Then
                            __Parametros.iTempoPeriodo = objCompeticao.QTDTEMPOPERIODO
                        Else
                            __Parametros.iTempoPeriodo = 1200
                        End If
                        If objCompeticao.QTDTEMPOPRORROGACAO <> 0 Then
                            __Parametros.iTempoProrrogacao = objCompeticao.QTDTEMPOPRORROGACAO
                        Else
                            __Parametros.iTempoProrrogacao = 300
                        End If
                    End If
                Catch ex As Exception

                End Try
                ' Hides the internet list and resizes the panels and grids to fill the form for
                ' the two-team view.
                pnlInternet.Visible = False
                pnlListaJogadores.Visible = True
                pnlBotoes.Visible = True

                pnlListaJogadores.Location = New Point(6, 1)
                pnlListaJogadores.Size = New Size(991, 491)

                panel3.Size = New Size(486, 454)
                panel4.Size = New Size(498, 454)
                dgvProfissionaisCasa.Size = New Size(468, 442)
                dgvProfissionaisVisitante.Size = New Size(468, 442)

                pnlBotoes.Location = New Point(6, 498)

                lblEquipeA.Size = New Size(330, 16)
                lblEquipeB.Size = New Size(333, 16)

                ' Modality 4 shows the libero column and hides the starter column in both team
                ' grids; other modalities do the opposite.
                If __Parametros.CodModalidade = 4 Then
                    dgvProfissionaisCasa.Columns("LiberoA").Visible = True
                    dgvProfissionaisCasa.Columns("STTitularA").Visible = False
                    dgvProfissionaisVisitante.Columns("LiberoB").Visible = True
                    dgvProfissionaisVisitante.Columns("STTitularB").Visible = False
                Else
                    dgvProfissionaisCasa.Columns("LiberoA").Visible = False
                    dgvProfissionaisCasa.Columns("STTitularA").Visible = True
                    dgvProfissionaisVisitante.Columns("LiberoB").Visible = False
                    dgvProfissionaisVisitante.Columns("STTitularB").Visible = True
                End If

                ' Runs only on the game-selected path, after the grid columns are configured.
                CarregarJogo()
            End If

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - frmListarJogos_Load - linha: " & Erl())))
        End Try
    End Sub

    Private Sub btnEditarOficiais_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditarOficiais.Click
        Try
            ' The string passed to frmPreSumula selects what that form edits: oficial here,
            ' equipea and equipeb for the home and visiting teams. Each opens as a non-modal MDI
            ' child of this form's parent, so several can be open at once.
            Dim frmtt As New frmPreSumula("oficial")
            frmtt.MdiParent = Me.ParentForm
            frmtt.Show()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnEditarOficiais_Click - linha: " & Erl())))
        End Try
    End Sub

    Private Sub btnEditarPreSumulaCasa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditarPreSumulaCasa.Click
        Try
            Dim frmFicha As New frmPreSumula("equipea")
            frmFicha.MdiParent = Me.ParentForm
            frmFicha.Show()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnEditarPreSumulaCasa_Click - linha: " & Erl())))
        End Try
    End Sub

    Private Sub btnEditarPreSumulaVisitant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditarPreSumulaVisitant.Click
        Try
            Dim frmFicha As New frmPreSumula("equipeb")
            frmFicha.MdiParent = Me.ParentForm
            frmFicha.Show()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnEditarPreSumulaVisitant_Click - linha: " & Erl())))
        End Try
    End Sub

    Private Sub btnValidarPreSumulaA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidarPreSumulaA.Click
        Try
            ' Nothing opens unless VerificaTime accepts the home grid; its own message boxes have
            ' already told the user why.
            If VerificaTime(dgvProfissionaisCasa) = False Then
                Exit Sub
            End If
            ' Modality 4 uses the volleyball validation form. Both forms open modally with this
            ' form as owner and receive the home team code.
            If __Parametros.CodModalidade = 4 Then
                Dim frmFicha As New frmValidarPreSumulaVolei(__Parametros.CodEquipeA)
                frmFicha.Owner = Me
                frmFicha.ShowDialog()
                frmFicha.Dispose() 'Mono: a dialog left undisposed is finalized later, after its owner
            Else
                Dim frmFicha As New frmValidarPreSumula(__Parametros.CodEquipeA)
                frmFicha.Owner = Me
                frmFicha.ShowDialog()
            End If
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnValidarPreSumulaA_Click - linha: " & Erl())))
        End Try
    End Sub

    Private Sub btnValidarPreSumulaB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidarPreSumulaB.Click
        Try
            ' Same flow as the home button, applied to the visiting grid and CodEquipeB.
            If VerificaTime(dgvProfissionaisVisitante) = False Then
                Exit Sub
            End If

            If __Parametros.CodModalidade = 4 Then
                Dim frmFicha As New frmValidarPreSumulaVolei(__Parametros.CodEquipeB)
                frmFicha.Owner = Me
                frmFicha.ShowDialog()
                frmFicha.Dispose() 'Mono: a dialog left undisposed is finalized later, after its owner
            Else
                Dim frmFicha As New frmValidarPreSumula(__Parametros.CodEquipeB)
                frmFicha.Owner = Me
                frmFicha.ShowDialog()
            End If
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnValidarPreSumulaB_Click - linha: " & Erl())))
        End Try
    End Sub

#End Region

End Class
