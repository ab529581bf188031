' Both passwords are encrypted before any comparison or call, so the service and the USUARIO table
' receive only the encrypted forms. AlteraSenha returns the literal "OK" on success and a message
' otherwise, and btnSalvar_Click shows that message unchanged. It is called only after the button
' has checked that the fields are filled and that the confirmation matches.
Imports GALRANIA

''' <summary>
''' Change of an expired password, opened by the logins (frmAcesso, frmInsereDigital) after they set
''' __Parametros.NomAcesso. Online it calls AlteraSenha on the federation service (the CYRERO client
''' first, then the national one, as LogInInternet does); offline it saves the USUARIO row of the game
''' database. The user logs in again afterwards.
''' </summary>
Public Class frmAlteraSenha
    Dim cEnc As New Security

    ''' <summary>"OK" when the password was changed; otherwise the reason.</summary>
    Public Function AlteraSenha(ByVal sSenhaAtual As String, ByVal sSenhaNova As String) As String
        Dim sAtual As String = cEnc.EncryptString(sSenhaAtual)
        Dim sNova As String = cEnc.EncryptString(sSenhaNova)
        If __Parametros.IndInternet Then
            ' The identifier sent to the service is computed from the current year and day of the
            ' month, followed by a fixed suffix.
            Dim sId As String = ((((Date.Now.Year - 356) + Date.Now.Day * 5) - 150) * 115).ToString + "__pkey"
            Dim sRet As String = String.Empty
            Try
                ' Any failure of the first client is swallowed and leaves sRet empty, so the
                ' second client is then tried.
                sRet = MMProxy.SetProxyWSFMF(New wsConexaoCYRERO.wsConexaoMMSoapClient).AlteraSenha(sId, __Parametros.NomAcesso, sAtual, sNova)
            Catch ex As Exception
            End Try
            If sRet <> "OK" Then
                ' This call is outside the Try, so its exceptions reach the Catch in
                ' btnSalvar_Click. Whatever it returns, including a refusal, is the final answer.
                sRet = MMProxy.SetProxyWS(New ConexaoSqlServer.wsConexaoMMSoapClient).AlteraSenha(sId, __Parametros.NomAcesso, sAtual, sNova)
            End If
            Return sRet
        End If

        Dim cUsuario As New Dados.csUsuario
        ' The login matches ignoring case and surrounding spaces, but the stored password must
        ' equal the encrypted current one exactly. With several matches, only the first is
        ' changed.
        Dim lsUsu As List(Of Dados.csUsuarioFields) = (From U In cUsuario.GetDetail(String.Empty)
                                                       Where U.NOMACESSO.Trim.ToLower = __Parametros.NomAcesso.Trim.ToLower And U.DSCSENHA = sAtual).ToList
        If lsUsu.Count = 0 Then
            Return "Usuário e/ou senha atual incorretos."
        End If
        With lsUsu(0)
            .DSCSENHA = sNova
            ' A user with QTDDIATROCASENHA of 30 gets an expiry 30 days from now. Zero or less
            ' falls back to 90 days.
            .DATEXPIRACAOSENHA = Date.Now.AddDays(IIf(.QTDDIATROCASENHA > 0, .QTDDIATROCASENHA, 90))
            .DATALTERASENHA = .DATEXPIRACAOSENHA
        End With
        cUsuario.Submit(lsUsu)
        Return "OK"
    End Function

    Private Sub frmAlteraSenha_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtLogin.Text = __Parametros.NomAcesso
        txtSenhaAtual.Focus()
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        Try
            If txtSenhaAtual.Text = String.Empty Or txtNovaSenha.Text = String.Empty Then
                MessageBox.Show("Preencha todas as informações!")
                Exit Sub
            End If
            If txtNovaSenha.Text <> txtConfirmaSenha.Text Then
                MessageBox.Show("A confirmação não confere com a nova senha.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtConfirmaSenha.Clear()
                txtConfirmaSenha.Focus()
                Exit Sub
            End If
            ' The cursor is restored both here and in the Catch, because the service calls can
            ' throw.
            Me.Cursor = Cursors.WaitCursor
            Dim sRet As String = AlteraSenha(txtSenhaAtual.Text, txtNovaSenha.Text)
            Me.Cursor = Cursors.Default
            If sRet = "OK" Then
                MessageBox.Show("Senha alterada com sucesso! Entre novamente com a nova senha.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            Else
                MessageBox.Show(sRet, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - btnSalvar_Click - linha: " & Erl)), "Salvar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub
End Class
