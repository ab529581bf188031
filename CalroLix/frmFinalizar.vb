' Closes a game after confirming who is doing it and why. The save button requires a written
' reason, then checks a login and password against the users of the game's federation or
' confederation. It also requires that the user is an official holding a function of priority 1 to
' 4. On success it stamps the game with the validating official, stores the reason, and calls back
' into the input form to finish the game. The flag bValidado carries the outcome from the login
' chain back to the button handler.
Imports GALRANIA.Dados
Imports GALRANIA.Tools

Public Class frmFinalizar

    ''' <summary>
    ''' Game code from the constructor. Grava reloads and updates this game.
    ''' </summary>
    Dim iCodJogo As Integer
    ''' <summary>
    ''' Becomes True only after Grava submits without error. btnSalvar_Click reads it to decide
    ''' whether to finish the game and close, and Load resets it.
    ''' </summary>
    Dim bValidado As Boolean = False
    Dim frmInput As frmInputVlb

    ''' <summary>
    ''' LimpaVar clears any earlier field values before reloading the game, so only this game's data
    ''' goes back through Submit. If an inner exception exists, its message is raised instead of the
    ''' outer one.
    ''' </summary>
    Private Sub Grava()
        Try

            Dim cnj As New csJogo
            With cnj
                .LimpaVar()
                .GetDetail(iCodJogo)
                .DSCOBSERVACAO = Me.txtMotivo.Text
                .Submit()
            End With

            bValidado = True

        Catch ex As Exception
            Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message))
        End Try
    End Sub

    ''' <summary>
    ''' An empty box ends the check with focus on that box, so LogIn is never reached and bValidado
    ''' stays False. The cursor is reset before any error is rethrown.
    ''' </summary>
    Private Sub VerificaUsuario()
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
            Throw
        End Try
    End Sub
    Private Sub ValidateInput()
        Try
            ' The login is lowercased before the lookup, so the stored access name is matched in
            ' lowercase.
            txtLogin.Text = LCase(txtLogin.Text)
        Catch ex As Exception
            Throw New Exception(TrataErro(New Exception(ex.Message & " - ValidateInput - linha: " & Erl())))
        End Try
    End Sub
    Private Sub LogIn(Optional ByVal login As String = "")
        Try
            ValidateInput()

            Dim sctSecurity As New GALRANIA.Security
            Dim cnjUsuario As New csUsuario
            Dim cnjJogo As New GALRANIA.Dados.csJogo

            ' Users are scoped by the current game's body. For example, CODFEDERACAO 5 gives " and
            ' cod_federacao = 5" even if a confederation is also set. If both are 0, the search
            ' uses the login alone.
            cnjJogo.GetDetail(__Parametros.CodJogo)
            Dim filtro As String = String.Empty

            If cnjJogo.CODFEDERACAO <> 0 Then
                filtro = " and cod_federacao = " & cnjJogo.CODFEDERACAO
            ElseIf cnjJogo.CODCONFEDERACAO <> 0 Then
                filtro = " and cod_confederacao = " & cnjJogo.CODCONFEDERACAO
            End If


            cnjUsuario.LimpaVar()
            ' Single quotes are doubled inside the SQL literal, so a'b is searched as 'a''b'.
            Dim Users As List(Of csUsuarioFields) = cnjUsuario.GetDetail("Nom_Acesso = '" & Replace(txtLogin.Text, "'", "''") & "'" & filtro)

30:         If Users.Count = 0 Then
40:             MessageBox.Show("Usuário não encontrado/Senha Incorreta.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtLogin.Text = String.Empty
                txtSenha.Text = String.Empty
                txtLogin.Focus()
50:             Exit Sub
            End If

            Dim sMaster As String = GetSenhaMestra()
            ' The password must equal either the decrypted stored one or the value from
            ' GetSenhaMestra. A wrong password shows the same message as an unknown user.
            If txtSenha.Text <> sctSecurity.DecryptString(Users(0).DSCSENHA) And txtSenha.Text <> sMaster Then
                MessageBox.Show("Usuário não encontrado/Senha Incorreta.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtLogin.Text = String.Empty
                txtSenha.Text = String.Empty
                txtLogin.Focus()
                Exit Sub
            End If

210:        cnjUsuario.LimpaVar()

            ' A user with no linked official gets no message, so bValidado stays False and the
            ' form stays open.
            If Not IsDBNull(Users(0).CODOFICIAL) Then

                Dim cnjFuncaoOficial As New csFuncaooficial
                Dim cnjEscala As New csEscalaoficial
                Dim ListaFuncaoOficial As List(Of csFuncaooficialFields)

                ListaFuncaoOficial = cnjFuncaoOficial.GetDetail("num_prioridade_oficial in(1,2,3,4)")

                ' For each function of priority 1 to 4, its schedule rows are fetched and kept
                ' only if they belong to this official. The query runs when Count is read, and any
                ' match grants permission.
                Dim query = From FO In ListaFuncaoOficial, EO In cnjEscala.GetDetail("cod_funcao_oficial = " & FO.PKCODFUNCAOOFICIAL) _
                Where FO.PKCODFUNCAOOFICIAL = EO.CODFUNCAOOFICIAL And _
                      EO.CODOFICIAL = Users(0).CODOFICIAL _
                Select FO.NUMPRIORIDADEOFICIAL, FO.PKCODFUNCAOOFICIAL

                If query.Count > 0 Then

                    ' The game is reloaded before the validating official is set. Grava then
                    ' reloads and submits it again to store the reason.
                    cnjJogo.LimpaVar()
                    cnjJogo.GetDetail(__Parametros.CodJogo)

                    cnjJogo.CODUSUARIOVALIDACAOOFICIAL = Users(0).CODOFICIAL
                    cnjJogo.Submit()

                    Grava()

                Else
                    MessageBox.Show("Você não tem permissão para finalizar o jogo.", "Sem permissão", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            End If

        Catch ex As Exception
            ' Erl() gives the last numeric line label reached, which identifies the step that
            ' failed.
            Throw New Exception(TrataErro(New Exception(ex.Message & " - LogIn - linha: " & Erl())))
        End Try
    End Sub

    Public Sub New(ByVal iJogo As Integer, ByVal frmIn As frmInputVlb)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iCodJogo = iJogo
        frmInput = frmIn

    End Sub

    Private Sub frmFinalizar_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub
    Private Sub frmSubstituicao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            bValidado = False

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - frmSubstituicao_Load - linha: " & Erl())), "Load", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        Try

            ' A blank or whitespace-only reason stops the save before any login check.
            If Trim(txtMotivo.Text) = String.Empty Then

                MessageBox.Show("Por favor, informe o motivo da finalização do jogo.", "Motivo", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            VerificaUsuario()
            ' Only a completed Grava finishes the game through the caller form and closes this
            ' one.
            If bValidado Then
                frmInput.finalizarJogo()
                Me.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnSalvar_Click - linha: " & Erl())), "Salvar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
