' Checks an official's login and password for the current game and, if that official is on the
' game's arbitration scale, stores the user as the game's validator. btnSalvar_Click checks that
' both fields are filled and calls LogIn. LogIn reads the game to choose a federation or
' confederation filter, finds the user by access name, checks the password and then the scale.
' Only then does it submit the game and set __Parametros.SumulaValidada. Each refusal shows a
' message and leaves the form open, while success closes it.
Imports GALRANIA.Dados
Imports GALRANIA.Tools

''' <summary>
''' Finalises the súmula of the game in __Parametros.CodJogo: an official scaled for the game
''' confirms with login and password, the game records the validating user and the súmula
''' counts as validated (the game screens then only show it).
''' </summary>
Public Class frmValidacao

    ''' <summary>
    ''' Empty fields stop here with focus on the missing one. Any exception from LogIn is turned
    ''' into a message through TrataErro, and the cursor is reset.
    ''' </summary>
    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        Try
            If txtLogin.Text = String.Empty Then
                MessageBox.Show("Digite seu nome de usuário", "Mensagem", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtLogin.Focus()
                Exit Sub
            ElseIf txtSenha.Text = String.Empty Then
                MessageBox.Show("Digite sua senha.", "Mensagem", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtSenha.Focus()
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            LogIn()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnSalvar_Click - linha: " & Erl())), "Validar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LogIn()
        Dim sctSecurity As New GALRANIA.Security
        Dim cnjUsuario As New csUsuario
        Dim cnjJogo As New csJogo

        txtLogin.Text = LCase(txtLogin.Text)
        cnjJogo.GetDetail(__Parametros.CodJogo)
        Dim filtro As String = String.Empty
        ' A federation code takes precedence over a confederation code. When both are zero the
        ' filter stays empty.
        If cnjJogo.CODFEDERACAO <> 0 Then
            filtro = "cod_federacao = " & cnjJogo.CODFEDERACAO
        ElseIf cnjJogo.CODCONFEDERACAO <> 0 Then
            filtro = "cod_confederacao = " & cnjJogo.CODCONFEDERACAO
        End If

        Dim Users As List(Of csUsuarioFields) = cnjUsuario.GetDetail(filtro).Where(Function(u) u.NOMACESSO = txtLogin.Text).ToList()
        ' Only the first user with the access name is checked. The password must equal either the
        ' decrypted stored one or the value from GetSenhaMestra.
        If Users.Count = 0 OrElse (txtSenha.Text <> sctSecurity.DecryptString(Users(0).DSCSENHA) And txtSenha.Text <> GetSenhaMestra()) Then
            MessageBox.Show("Usuário não encontrado/Senha Incorreta.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtLogin.Text = String.Empty
            txtSenha.Text = String.Empty
            txtLogin.Focus()
            Exit Sub
        End If

        ' Only an official on this game's scale may sign.
        Dim cnjEscala As New csEscalaArbitragem
        Dim cnjEscalaOficial As New csEscalaoficial
        ' Joins each official's scale entry to its arbitration scale and keeps the entries of this
        ' game that name the user's official. A user whose CODOFICIAL is 0 never matches.
        Dim query = From EO In cnjEscalaOficial.GetDetail(String.Empty) Join EA In cnjEscala.GetDetail(String.Empty) _
                    On EO.CODESCALAARBITRAGEM Equals EA.PKCODESCALAARBITRAGEM _
                    Where EA.CODJOGO = __Parametros.CodJogo And Users(0).CODOFICIAL <> 0 And EO.CODOFICIAL = Users(0).CODOFICIAL _
                    Select EO
        If query.Count = 0 Then
            MessageBox.Show("Você não tem permissão para finalizar a súmula.", "Sem permissão", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtLogin.Text = String.Empty
            txtSenha.Text = String.Empty
            Exit Sub
        End If

        ' The game is cleared and read again before the validator is set, so Submit sends a
        ' freshly read record.
        cnjJogo.LimpaVar()
        cnjJogo.GetDetail(__Parametros.CodJogo)
        cnjJogo.CODUSUARIOVALIDACAOOFICIAL = Users(0).PKCODUSUARIO
        cnjJogo.Submit()
        ' Set only after Submit returns. If Submit throws, the caller's handler shows the error
        ' and the flag keeps its value.
        __Parametros.SumulaValidada = True

        MessageBox.Show("Súmula validada.", "Finalizar Súmula", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

End Class
