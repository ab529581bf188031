''' <summary>
''' Lets a user file a protest about the current game (__Parametros.CodJogo) on behalf of one of the
''' two teams playing it. Load fills the team combo from the game's teams. The insert button rejects
''' a second protest by the same team for the game, checks that login, password and protest text are
''' filled, and then calls LogIn. LogIn looks up the user within the game's federation or
''' confederation, checks the encrypted password, checks that the user is linked to the game, and
''' writes a csProtestojogo record via Submit.
''' </summary>
Public Class frmProtestos

    Private Sub frmProtestos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Builds the combo source from every team joined to its games where it is side A or B,
            ' kept to the current game; Distinct leaves only that game's teams, e.g. game 10
            ' between teams 3 and 7 yields two rows.
            Dim ct As New GALRANIA.Dados.csTime
            Dim jg As New GALRANIA.Dados.csJogo
            Dim lstTimesJogo = From TI In ct.GetDetail(String.Empty)
                               From J In jg.GetDetail("cod_equipe_a = " & TI.PKCODTIME & " or cod_equipe_b = " & TI.PKCODTIME)
                               Where (TI.PKCODTIME = J.CODEQUIPEA Or TI.PKCODTIME = J.CODEQUIPEB) And J.PKCODJOGO = __Parametros.CodJogo
                               Select TI.PKCODTIME, TI.NOMTIME
                               Distinct

            Dim dts As New DataTable
            Dim dtr As DataRow

            ' The combo shows nom_time and returns cod_time as SelectedValue, which later queries
            ' and the saved protest use as the team code.
            dts.Columns.Add("nom_time", Type.GetType("System.String"))
            dts.Columns.Add("cod_time", Type.GetType("System.Int32"))


            For Each item In lstTimesJogo
                dtr = dts.NewRow
                dtr("nom_time") = item.NOMTIME
                dtr("cod_time") = item.PKCODTIME
                dts.Rows.Add(dtr)
            Next

            Me.cbbEquipe.DataSource = dts
            Me.cbbEquipe.DisplayMember = "nom_time"
            Me.cbbEquipe.ValueMember = "cod_time"

        Catch ex As Exception
            ' Erl reports the last line label reached; this method has none, so the number shown
            ' here comes from no label.
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message + " - frmProtestos_Load - linha: " + Erl.ToString())))
        End Try
    End Sub

    Private Sub btnInserir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInserir.Click
        Try
            ' The duplicate check runs before the field checks, so a team that already protested
            ' this game is stopped even with empty fields.
            Dim protesto As New GALRANIA.Dados.csProtestojogo
            Dim lstPJ = From PJ In protesto.GetDetail(String.Empty)
                        Where PJ.CODJOGO = __Parametros.CodJogo And _
                                PJ.CODTIME = cbbEquipe.SelectedValue
                        Select PJ

            If lstPJ.Count > 0 Then
                MessageBox.Show("Já existe um protesto para esse jogo, realizado pelo seu time.", "Não Válido", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

            If txtLogin.Text = String.Empty Then
                MessageBox.Show("Digite seu nome de usuário", "Mensagem", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtLogin.Focus()
                Return
            End If

            If txtSenha.Text = String.Empty Then
                MessageBox.Show("Digite sua senha.", "Mensagem", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtSenha.Focus()
                Return
            End If

            If txtProtesto.Text = String.Empty Then
                MessageBox.Show("Digite seu protesto.", "Mensagem", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtProtesto.Focus()
                Return
            End If

            ' The cursor is put back only when LogIn returns; an exception goes straight to the
            ' Catch below.
            Me.Cursor = Cursors.WaitCursor

            LogIn()

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message + " - btnInserir_Click - linha: " + Erl.ToString())))
        End Try
    End Sub

#Region "Funções"

    Private Sub LogIn()
        Try

            ' ValidateInput rewrites txtLogin in place, so the typed text is saved and put back,
            ' and only the cleaned copy goes on to the query.
            Dim loginDigitado As String = txtLogin.Text
            ValidateInput()
            Dim loginValidado As String = txtLogin.Text
            txtLogin.Text = loginDigitado

            Dim security As New GALRANIA.Security
            Dim usu As New GALRANIA.Dados.csUsuario
            Dim Jogo As New GALRANIA.Dados.csJogo
            ' The return value is not kept; the game's federation and confederation codes are read
            ' from Jogo right after.
            Jogo.GetDetail(__Parametros.CodJogo)
            Dim prtxt As String = String.Empty

            ' A federation code takes precedence over a confederation code; when both are zero,
            ' users are searched without either filter.
            If Jogo.CODFEDERACAO <> 0 Then
                prtxt = " and cod_federacao = " & Jogo.CODFEDERACAO
            ElseIf Jogo.CODCONFEDERACAO <> 0 Then
                prtxt = " and cod_confederacao = " & Jogo.CODCONFEDERACAO
            End If

            ' ValidateInput lowercases, so the name is uppercased again before escaping: typed
            ' "Ana_Maria" becomes "ana_maria", then "ANA_MARIA", then "ANA\_MARIA", which the
            ' escape '\' clause matches as a literal underscore.
            Dim loginFiltro As String = EscapeLike(loginValidado.ToUpper)
            Dim lstUsu = usu.GetDetail("nom_acesso like '" & loginFiltro & "' escape '\'" & prtxt)

30:         If lstUsu.Count = 0 Then
40:             MessageBox.Show("Usuário não encontrado", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtLogin.Text = String.Empty
                txtLogin.Focus()
50:             Return
            End If
            ' The second lookup repeats the name filter and adds the password, so a "not found"
            ' and a "wrong password" can be told apart.
            usu.LimpaVar()
            ' The typed password is encrypted before comparing with dsc_senha, so stored passwords
            ' must be in the form EncryptString produces.
            Dim lstUsuSenha = usu.GetDetail("nom_acesso like '" & loginFiltro & "' escape '\'" & prtxt & _
                                " and dsc_senha = '" & security.EncryptString(txtSenha.Text) & "'")

290:        If lstUsuSenha.Count = 0 Then
300:            MessageBox.Show("Senha incorreta para este usuário!", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtSenha.Text = String.Empty
                txtSenha.Focus()
540:            Return
            End If

            ' Only users tied to an affiliated professional or to an official can protest; a
            ' professional code takes precedence when both are set.
            If (lstUsuSenha(0).CODPROFISSIONALFILIADO <> 0) Or _
            (lstUsuSenha(0).CODOFICIAL <> 0) Then

                If lstUsuSenha(0).CODPROFISSIONALFILIADO <> 0 Then

                    Dim ep As New GALRANIA.Dados.csEscalacaoprofissional
                    ' The professional must appear in the line-up of the selected team for this
                    ' game; Erro is set to True when a match is found, so False means not listed.
                    Dim lstEP As List(Of GALRANIA.Dados.csEscalacaoprofissionalFields) = ep.GetDetail("cod_jogo = " & __Parametros.CodJogo & " and cod_time = " & cbbEquipe.SelectedValue)


                    If lstEP.Count > 0 Then
                        Dim Erro As Boolean = False
                        For Each item In lstEP
                            If item.CODPROFISSIONALFILIADO = lstUsuSenha(0).CODPROFISSIONALFILIADO Then
                                Erro = True
                            End If
                        Next

                        If Erro = False Then
                            MessageBox.Show("Você não tem permissão.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return
                        End If
                    Else
                        MessageBox.Show("Você não tem permissão.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return
                    End If


                    Dim PJ As New GALRANIA.Dados.csProtestojogo

                    With PJ
                        .LimpaVar()
                        .CODJOGO = __Parametros.CodJogo
                        .CODTIME = cbbEquipe.SelectedValue
                        .NOMCTRACESSO = __Parametros.NomAcesso
                        .NOMCTRPROCESSO = "ESUMULA"
                        ' Single quotes in the protest text are changed to double quotes before
                        ' saving.
                        .DSCPROTESTO = txtProtesto.Text.Replace("'", Chr(34))
                        ' Only this branch records which professional filed the protest; the
                        ' official branch below leaves the field as LimpaVar left it.
                        .CODPROFISSIONALFILIADO = lstUsuSenha(0).CODPROFISSIONALFILIADO
                        .DATCTRINCLUSAO = DateTime.Now
                        .Submit()
                    End With
                    MessageBox.Show("Protesto inserido com sucesso.", "Sucesso!", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ElseIf lstUsuSenha(0).CODOFICIAL <> 0 Then
                    Dim eo As New GALRANIA.Dados.csEscalaoficial
                    ' Only cod_oficial is filtered, so any escala record for this official is
                    ' enough, whatever the game.
                    Dim lstEO = eo.GetDetail("cod_oficial = " & lstUsuSenha(0).CODOFICIAL)
                    If lstEO.Count > 0 Then
                        If lstUsuSenha(0).CODOFICIAL <> lstEO(0).CODOFICIAL Then
                            MessageBox.Show("Você não tem permissão.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return
                        End If
                    Else
                        MessageBox.Show("Você não tem permissão.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return
                    End If

                    Dim PJ = New GALRANIA.Dados.csProtestojogo

                    With PJ
                        .LimpaVar()
                        .CODJOGO = __Parametros.CodJogo
                        .CODTIME = cbbEquipe.SelectedValue
                        .NOMCTRACESSO = __Parametros.NomAcesso
                        .NOMCTRPROCESSO = "ESUMULA"
                        .DSCPROTESTO = txtProtesto.Text.Replace("'", Chr(34))
                        .DATCTRINCLUSAO = DateTime.Now
                        .Submit()
                    End With

                    MessageBox.Show("Protesto inserido com sucesso.", "Sucesso!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                MessageBox.Show("Você não tem permissão.", "Sem permissão", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' Reached after a saved protest and after the "no permission" message at the end, but
            ' not after the earlier Returns, which leave the fields as typed.
            txtLogin.Text = String.Empty
            txtSenha.Text = String.Empty
            txtProtesto.Text = String.Empty

        Catch ex As Exception
            ' The error is rethrown with the method name and the last line label reached, and
            ' btnInserir_Click's handler shows it.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message + " - LogIn - linha: " + Erl.ToString())))
        End Try
    End Sub

    Private Sub ValidateInput()
        Try
            ' Each step lowercases the text again, removes one keyword or sequence, and at the end
            ' doubles every single quote; the result is always lowercase.
            txtLogin.Text = Replace(LCase(txtLogin.Text), "drop", String.Empty)
            txtLogin.Text = Replace(LCase(txtLogin.Text), "select", String.Empty)
            txtLogin.Text = Replace(LCase(txtLogin.Text), "--", String.Empty)
            txtLogin.Text = Replace(LCase(txtLogin.Text), ";", String.Empty)
            txtLogin.Text = Replace(LCase(txtLogin.Text), "insert", String.Empty)
            txtLogin.Text = Replace(LCase(txtLogin.Text), "update", String.Empty)
            txtLogin.Text = Replace(LCase(txtLogin.Text), "xp_", String.Empty)
            txtLogin.Text = Replace(LCase(txtLogin.Text), "'", "''")
        Catch ex As Exception
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message + " - ValidateInput - linha: " + Erl.ToString())))
        End Try
    End Sub

    Private Function EscapeLike(ByVal valor As String) As String
        ' Backslashes are doubled first so the backslashes added for % and _ are not doubled
        ' again: "A_B%" becomes "A\_B\%".
        Return valor.Replace("\", "\\").Replace("%", "\%").Replace("_", "\_")
    End Function

#End Region

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The four hover handlers show a hand over the two buttons and put the default cursor back
    ''' when the mouse leaves.
    ''' </summary>
    Private Sub btnCancelar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnCancelar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnInserir_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInserir.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnInserir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInserir.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub



End Class
