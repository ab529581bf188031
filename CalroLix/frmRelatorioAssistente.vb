''' <summary>
''' Lets a signed-in user edit and save the DSCRELATORIOASSISTENTE text of the csJogo record chosen
''' by __Parametros.CodJogo. On load the saved text is shown, and each edit refreshes a character
''' count. On save the form checks the required fields and filters the login into strLogin through
''' ValidateInput. It then looks the user up, limited to the game's federation or confederation, and
''' matches the encrypted password. The text is written only when the user's official holds an
''' escalation in a function whose priority is 2 to 99.
''' </summary>
Public Class frmRelatorioAssistente

    ''' <summary>
    ''' Set by ValidateInput and spliced into both user queries in btnInserir_Click, so
    ''' ValidateInput must run before those queries are built.
    ''' </summary>
    Private strLogin As String = String.Empty


#Region "Private Methods"

    ''' <summary>
    ''' Lowercases the login, strips the listed words and characters one after another, and doubles
    ''' single quotes last so the value fits inside the quoted Nom_Acesso literal; e.g. "Ana'Lu;"
    ''' becomes "ana''lu". Errors are rethrown wrapped by TrataErro and surface in the caller's
    ''' Catch.
    ''' </summary>
    Private Sub ValidateInput()

        Try

            strLogin = Replace(LCase(txtLogin.Text), "drop", String.Empty)
            strLogin = Replace(LCase(strLogin), "select", String.Empty)
            strLogin = Replace(LCase(strLogin), "--", String.Empty)
            strLogin = Replace(LCase(strLogin), ";", String.Empty)
            strLogin = Replace(LCase(strLogin), "insert", String.Empty)
            strLogin = Replace(LCase(strLogin), "update", String.Empty)
            strLogin = Replace(LCase(strLogin), "xp_", String.Empty)
            strLogin = Replace(LCase(strLogin), "'", "''")

        Catch ex As Exception
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message + " - ValidateInput - linha: " & Erl())))
        End Try

    End Sub

#End Region

    Private Sub btnInserir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInserir.Click
        Try


            Dim USUARIO As List(Of GALRANIA.Dados.csUsuarioFields)
            ' The report box is checked before the credentials, so an empty report is flagged even
            ' when login and password are empty too.
            If Trim(txtRelatorio.Text) = String.Empty Then
                MessageBox.Show("O campo do relatório não pode ser vazio.", "Inválido", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                If txtLogin.Text = String.Empty Then
                    MessageBox.Show("Digite seu nome de usuário", "Mensagem", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtLogin.Focus()
                    Exit Sub
                End If
                If txtSenha.Text = String.Empty Then
                    MessageBox.Show("Digite sua senha.", "Mensagem", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtSenha.Focus()
                    Exit Sub
                End If
            End If
            'Chama a rotina que irá ver se tem algum caracter digitado com intenção de fazer SQL Injection nas varíaveis
            ValidateInput()


            Dim SC As New GALRANIA.Security

            Dim objUsuario As New GALRANIA.Dados.csUsuario
            Dim objJogo As New GALRANIA.Dados.csJogo
            ' The game is loaded first so its codes can narrow the user lookup: federation wins
            ' when both are nonzero, e.g. CODFEDERACAO 5 gives " and cod_federacao = 5"; with both
            ' zero Fede stays empty and only the login is matched.
            objJogo.GetDetail(__Parametros.CodJogo)
            Dim Fede As String = String.Empty
            If objJogo.CODFEDERACAO <> 0 Then
                Fede = " and cod_federacao = " & objJogo.CODFEDERACAO
            ElseIf objJogo.CODCONFEDERACAO <> 0 Then
                Fede = " and cod_confederacao = " & objJogo.CODCONFEDERACAO
            End If
            objUsuario.LimpaVar()


            ' A lookup by login alone comes first, so an unknown user gets a different message
            ' from a wrong password.
            Dim dsPesquisa = objUsuario.GetDetail("Nom_Acesso = '" & strLogin & "'" & Fede)
30:         If dsPesquisa.Count = 0 Then
40:             MessageBox.Show("Usuário não encontrado.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtLogin.Text = String.Empty
                txtLogin.Focus()
50:             Exit Sub
            End If

210:        objUsuario.LimpaVar()
            ' The typed password is encrypted and compared with dsc_senha inside the filter, so
            ' the plain password never appears in the query; quotes in the encrypted value are
            ' doubled.
            USUARIO = objUsuario.GetDetail("Nom_Acesso = '" & strLogin & "'" & Fede & " and dsc_senha = '" & SC.EncryptString(txtSenha.Text).Replace("'", "''") & "'")
290:        If USUARIO.Count = 0 Then
300:            MessageBox.Show("Senha incorreta para este usuário!", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtSenha.Text = String.Empty
                txtSenha.Focus()
540:            Exit Sub
            Else
                ' Only a user with a non-null official code goes on; otherwise the method ends
                ' with no message.
                If Not IsDBNull(USUARIO(0).CODOFICIAL) Then
                    Dim objFuncaoOficial As New GALRANIA.Dados.csFuncaooficial
                    Dim objEscalaoficial As New GALRANIA.Dados.csEscalaoficial

                    Dim dsFuncaoOficial = objFuncaoOficial.GetDetail("num_prioridade_oficial between 2 and 99") 'somente as funções administrativas
                    ' For each administrative function, its escalations are fetched and kept when
                    ' they belong to this user's official; any match grants permission.
                    Dim dsTabelas = From FO In dsFuncaoOficial _
                                    From EO In objEscalaoficial.GetDetail("cod_funcao_oficial = " & FO.PKCODFUNCAOOFICIAL) _
                                    Where FO.PKCODFUNCAOOFICIAL = EO.CODFUNCAOOFICIAL _
                                    And EO.CODOFICIAL = USUARIO(0).CODOFICIAL _
                                    Select FO.NUMPRIORIDADEOFICIAL, FO.PKCODFUNCAOOFICIAL

                    If dsTabelas.Count > 0 Then
                        'é administrador, pode fazer o relatório

                        'atualiza a TABELA DE JOGO
                        With objJogo
                            ' The game row is cleared and reloaded before the text is set and
                            ' Submit is called; single quotes are dropped from the text rather
                            ' than doubled.
                            .LimpaVar()
                            .GetDetail(__Parametros.CodJogo)
                            .DSCRELATORIOASSISTENTE = txtRelatorio.Text.Replace("'", "")
                            .Submit()
                        End With

                        ' The form closes only after the success message is dismissed with OK.
                        If MessageBox.Show("Relatório salvo com sucesso.", "Sucesso", MessageBoxButtons.OK, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
                            Me.Close()
                        End If

                    Else
                        'não é administrador, não pode fazer o relatório
                        MessageBox.Show("Você não tem permissão para fazer este relatório.", "Sem permissão", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If



            End If


        Catch ex As Exception
            ' The message carries the method name and Erl() so the failing step can be located.
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message + " - btnInserir_Click - linha: " & Erl())))
        End Try
    End Sub

    Private Sub txtObservacao_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtRelatorio.TextChanged
        ' The length, an Integer, is turned into text on assignment, so the label shows the count
        ' after every edit.
        lblCaracteres.Text = txtRelatorio.Text.Length
    End Sub

    Private Sub frmObservacao_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            Dim OBJ As New GALRANIA.Dados.csJogo
            ' All games are fetched with an empty filter and the current one is picked in memory;
            ' with no match the box stays unchanged, and a DBNull text becomes empty.
            Dim lstjogo = OBJ.GetDetail("")

            Dim lstTexto = From JOGO In lstjogo Where JOGO.PKCODJOGO = __Parametros.CodJogo Select JOGO.DSCRELATORIOASSISTENTE

            If lstTexto.Count > 0 Then
                txtRelatorio.Text = IIf(IsDBNull(lstTexto(0)), String.Empty, lstTexto(0))
            End If

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message + " - frmObservacao_Load - linha: " & Erl())))
        End Try

    End Sub

    ''' <summary>
    ''' Hand cursor while over the button, restored on leave.
    ''' </summary>
    Private Sub btnInserir_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles btnInserir.MouseEnter
        Cursor = Cursors.Hand
    End Sub

    Private Sub btnInserir_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnInserir.MouseLeave
        Cursor = Cursors.Default
    End Sub

    Private Sub chkRelArbitro_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        Cursor = Cursors.Hand
    End Sub

    Private Sub chkRelArbitro_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        Cursor = Cursors.Default
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click

        ' Closes without saving anything.
        Me.Close()

    End Sub

    Private Sub btnCancelar_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.MouseEnter
        Cursor = Cursors.Hand
    End Sub

    Private Sub btnCancelar_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.MouseLeave
        Cursor = Cursors.Default
    End Sub


End Class
