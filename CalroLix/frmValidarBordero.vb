' Validates a game's bordero with two separate logins: one for the federation's official and one
' for the affiliate's professional. On load, the form reads the bordero for the current game
' (__Parametros.CodJogo) and locks each side whose code is already recorded. Each Validar button
' checks that login and password are filled, then calls LogIn with "federacao" or "filiado". LogIn
' looks up the user within the game's federation or confederation, checks the password, confirms
' the user's role for this game, and writes the user's code into the bordero. After a side
' succeeds, its button is disabled.
Imports GALRANIA.Tools
Imports GALRANIA.Dados
Imports GALRANIA.Security

Public Class frmValidarBordero


    Private Sub btnValidarFederacao_Click(sender As Object, e As EventArgs) Handles btnValidarFederacao.Click
        ' Trim makes whitespace-only input count as empty. The login is checked first, so when
        ' both fields are empty only the login message appears.
        If Trim(txtLoginFederacao.Text) = String.Empty
            MessageBox.Show("Você deve digitar o login.")
        ElseIf Trim(txtSenhaFederacao.Text) = String.Empty
            MessageBox.Show("Você deve digitar a senha.")
        Else
            LogIn("federacao")
        End If
    End Sub

    Private Sub btnValidarFiliado_Click(sender As Object, e As EventArgs) Handles btnValidarFiliado.Click
        ' Same checks as the federation side, against the affiliate's own text boxes.
        If Trim(txtLoginFiliado.Text) = String.Empty
            MessageBox.Show("Você deve digitar o login.")
        ElseIf Trim(txtSenhaFiliado.Text) = String.Empty
            MessageBox.Show("Você deve digitar a senha.")
        Else
            LogIn("filiado")
        End If
    End Sub

    Private Sub btnCancelarFederacao_Click(sender As Object, e As EventArgs) Handles btnCancelarFederacao.Click
        Me.Close()
    End Sub

    Private Sub btnCancelarFiliado_Click(sender As Object, e As EventArgs) Handles btnCancelarFiliado.Click
        Me.Close()
    End Sub

    Private Sub frmValidarBordero_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim bordero As New csBordero
            ' An empty filter loads every bordero, and the current game is picked out in memory.
            ' Only the first match is inspected below. If the game has no bordero, both sides stay
            ' enabled.
            Dim lLstBordero = bordero.GetDetail(String.Empty).Where(Function(B) B.CODJOGO = __Parametros.CodJogo).Select(Function(B) New With {.CODOFICIAL = B.CODOFICIAL, .CODPROFISSIONALFILIADO = B.CODPROFISSIONALFILIADO})
            If lLstBordero.Count > 0

                If lLstBordero(0).CODOFICIAL <> 0 'caso o oficial já tenha validado - não permitir mais alterações no bordero
                    txtLoginFederacao.Enabled = False
                    txtSenhaFederacao.Enabled = False
                    btnValidarFederacao.Enabled = False
                End If

                If lLstBordero(0).CODPROFISSIONALFILIADO <> 0 'caso o filiado já tenha validado - não permitir mais alterações no bordero
                    txtLoginFiliado.Enabled = False
                    txtSenhaFiliado.Enabled = False
                    btnValidarFiliado.Enabled = False
                End If
            End If
        Catch ex As Exception
            ' Errors are shown here instead of rethrown, so the form still opens with its controls
            ' enabled.
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - frmValidarBordero_Load - linha: " & Erl())))
        End Try

    End Sub

    ''' <summary>
    ''' "federacao" selects the federation boxes and save path. Any other value is treated as the
    ''' affiliate side.
    ''' </summary>
    Private Sub LogIn(ByRef sTipo As String)
        Try
            Dim oSeg As New GALRANIA.Security
            Dim oUsuarioInfo = New csUsuario

            Dim sLogin As String = String.Empty
            Dim sSenha As String = String.Empty
            If sTipo = "federacao" Then
                sLogin = txtLoginFederacao.Text
                sSenha = txtSenhaFederacao.Text
            Else
                sLogin = txtLoginFiliado.Text
                sSenha = txtSenhaFiliado.Text
            End If

            Dim jogoFiltro As New csJogo
            jogoFiltro.GetDetail(__Parametros.CodJogo)

            Dim strFiltro As String = String.Empty
            ' Federation takes priority. With CODFEDERACAO 5 the filter is " and cod_federacao =
            ' 5" even if a confederation is also set. When both are 0, no scope is added and the
            ' login is searched across all users.
            If jogoFiltro.CODFEDERACAO <> 0 Then
                strFiltro = " and cod_federacao = " & jogoFiltro.CODFEDERACAO
            ElseIf jogoFiltro.CODCONFEDERACAO <> 0
                strFiltro = " and cod_confederacao = " & jogoFiltro.CODCONFEDERACAO
            End If

            oUsuarioInfo.LimpaVar()
            ' Doubling single quotes keeps the login inside the SQL literal, so O'Neil becomes
            ' 'O''Neil'. Only the first matching user is used from here on.
            Dim ListaUsuario = oUsuarioInfo.GetDetail(("Nom_Acesso = '" & sLogin.Replace("'", "''") & "'") & strFiltro)
30:         If ListaUsuario.Count = 0 Then
40:             MessageBox.Show("Usuário não encontrado/Senha Incorreta.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
50:             Return
            End If

            Dim sSenhaMestra As String = GetSenhaMestra()
            ' The password passes if it equals either the decrypted stored password or the value
            ' from GetSenhaMestra. Unknown users and wrong passwords get the same message, so the
            ' two cases look alike.
            If (sSenha <> oSeg.DecryptString(ListaUsuario(0).DSCSENHA) And sSenha <> sSenhaMestra) Then
                MessageBox.Show("Usuário não encontrado/Senha Incorreta.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

            Dim foBll As New csFuncaooficial
            Dim lstPKFuncao = foBll.GetDetail(String.Empty).Where(Function(FO) FO.NOMFUNCAOOFICIAL Like "arbitro" Or FO.NOMFUNCAOOFICIAL Like "árbitro").Select(Function(FO) New With {.PKCODFUNCAOOFICIAL = FO.PKCODFUNCAOOFICIAL, .NUMPRIORIDADEOFICIAL = FO.NUMPRIORIDADEOFICIAL})
            Dim dtEsc As New DataTable

            If sTipo = "federacao" Then


                Dim eoBll As New csEscalaoficial
                ' The official must appear in at least one escala row. Otherwise the method ends
                ' without any message and nothing is saved.
                Dim lstEO = eoBll.GetDetail(String.Empty).Where(Function(EO) EO.CODOFICIAL = ListaUsuario(0).CODOFICIAL).Select(Function(EO) EO)

                If lstEO.Count > 0

                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    '                    SALVAR VIA BANCO DE DADOS                       '
                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                    With (New csBordero)
                        ' The inner call finds the bordero for the game and takes its primary key.
                        ' The outer call loads that record into this object, so Submit updates it
                        ' with the new CODOFICIAL. If the game has no bordero, indexing (0) throws
                        ' and the Catch rethrows the error.
                        .GetDetail(.GetDetail("cod_jogo = " & __Parametros.CodJogo)(0).PKCODBORDERO)
                        .CODOFICIAL = ListaUsuario(0).CODOFICIAL
                        .Submit()
                    End With

                    MessageBox.Show("Bordero validado com sucesso.", "Validação Oficial", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    btnValidarFederacao.Enabled = False

                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    '                    SALVAR VIA BANCO DE DADOS                       '
                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                End If
            Else
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                '                    SALVAR VIA BANCO DE DADOS                       '
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                Dim trmBll As New csTime
                ' Pairs each team with the games where it is team A, then keeps only the current
                ' game. The result is this game's team A and its affiliate. If no team matches,
                ' the support message below is shown.
                Dim lstTime = trmBll.GetDetail(String.Empty).SelectMany(Function(TI) jogoFiltro.GetDetail("cod_equipe_a = " & TI.PKCODTIME), Function(TI, J) New With {.TI = TI, .J = J}).Where(Function(b) b.J.PKCODJOGO = __Parametros.CodJogo).Select(Function(b) New With {.CODFILIADO = b.TI.CODFILIADO, .NOMTIME = b.TI.NOMTIME})
                If lstTime.Count = 0

                    MessageBox.Show("Filiado não encontrado. Por favor, contate o suporte.", "Não encontrado", MessageBoxButtons.OK)
                    Return
                End If


                Dim pfBll As New csProfissionalfiliado
                ' The professional must be the logged-in user's own record and belong to team A's
                ' affiliate. Otherwise nothing is saved and no message is shown.
                Dim lstPf = pfBll.GetDetail(String.Empty).Where(Function(PF) PF.PKCODPROFISSIONALFILIADO = ListaUsuario(0).CODPROFISSIONALFILIADO And PF.CODFILIADO = lstTime(0).CODFILIADO).Select(Function(PF) PF)

                If lstPf.Count > 0

                    With (New csBordero)
                        ' Same load-by-key pattern as the federation side, here after clearing the
                        ' object's fields first.
                        .LimpaVar()
                        Dim Borderos As List(Of csBorderoFields) = .GetDetail("cod_jogo = " & __Parametros.CodJogo)
                        .GetDetail(Borderos(0).PKCODBORDERO)
                        .CODPROFISSIONALFILIADO = ListaUsuario(0).CODPROFISSIONALFILIADO
                        .Submit()
                    End With

                    MessageBox.Show("Bordero validado com sucesso.", "Validação Profissional", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    btnValidarFiliado.Enabled = False

                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    '                    SALVAR VIA BANCO DE DADOS                       '
                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                End If
            End If
        Catch ex As Exception
            ' Errors are wrapped with the method name and rethrown to the Click handler instead of
            ' being shown here.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - LogIn - linha: " & Erl())))
        End Try
    End Sub

    ''' <summary>
    ''' These cursor handlers only switch between the hand and default pointers while the mouse is
    ''' over each button.
    ''' </summary>
    Private Sub btnValidarFederacao_MouseEnter(sender As Object, e As EventArgs) Handles btnValidarFederacao.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnValidarFederacao_MouseLeave(sender As Object, e As EventArgs) Handles btnValidarFederacao.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnCancelarFederacao_MouseEnter(sender As Object, e As EventArgs) Handles btnCancelarFederacao.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnCancelarFederacao_MouseLeave(sender As Object, e As EventArgs) Handles btnCancelarFederacao.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnValidarFiliado_MouseEnter(sender As Object, e As EventArgs) Handles btnValidarFiliado.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnValidarFiliado_MouseLeave(sender As Object, e As EventArgs) Handles btnValidarFiliado.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnCancelarFiliado_MouseEnter(sender As Object, e As EventArgs) Handles btnCancelarFiliado.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnCancelarFiliado_MouseLeave(sender As Object, e As EventArgs) Handles btnCancelarFiliado.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub
End Class
