' Runs the login screen, which signs a user in either through two web services or against a game
' database stored locally, typing a password or placing a finger. Picking "internet" or "jogo" in
' cmbBanco decides the path: "jogo" first lists the downloaded games from Bancos.xml and points
' the connection at the chosen game's file through BtProximo. Both paths reject blocked users and
' users due a password change, copy the user's data into the shared __Parametros and then hide
' this form while frmPrincipalSistema is open. A background IdentifyThread captures fingerprints,
' matches them against templates that LoadFingerPrint loads, and calls LogIn on the UI thread with
' the matched login name. The reader must be cancelled, disposed and its thread joined before the
' source changes or the main form opens.
Imports GALRANIA
Imports GALRANIA.Tools
Imports System.Reflection
Imports System.IO
Imports File = System.IO.File

Public Class frmAcesso

    ''' <summary>
    ''' Parsed by RetornaVersao into the version shown and compared with the server in
    ''' VerificaVersao. VerificaVersaoBanco also compares it as plain text with the game's stored
    ''' version. It must parse as a System.Version ("major.minor[.build[.revision]]"), or
    ''' RetornaVersao falls back to the assembly version.
    ''' </summary>
    Dim sVersao As String = "2.0.3.0"
    Dim VersionNo As Version
    ''' <summary>
    ''' Used to encrypt the typed password before it goes to the services or into the local query,
    ''' and to decrypt the stored password for a fingerprint login on the local path.
    ''' </summary>
    Dim cEnc As New Security
    ''' <summary>
    ''' Templates of the first finger. They run parallel to userIdList1: entry i of each list
    ''' belongs to the same user, because Comparison.Identify returns positions in this list and
    ''' those positions are read from userIdList1. Add to both lists together or matches resolve to
    ''' the wrong login.
    ''' </summary>
    Dim fmdListPrint1 As New List(Of DPUruNet.Fmd)
    Dim fmdListPrint2 As New List(Of DPUruNet.Fmd)
    ''' <summary>
    ''' Login names matching fmdListPrint1 by position; userIdList2 does the same for fmdListPrint2,
    ''' the second finger.
    ''' </summary>
    Dim userIdList1 As New List(Of String)
    Dim userIdList2 As New List(Of String)
    ''' <summary>
    ''' Shared between the UI thread, which cancels and disposes it, and IdentifyThread, which opens
    ''' it, captures from it and sets it to Nothing when its loop ends.
    ''' </summary>
    Dim fpReader As DPUruNet.Reader
    ''' <summary>
    ''' The thread running IdentifyThread. The teardown blocks join it with a 3000 ms limit, so a
    ''' thread still inside a call to the reader does not hold up the UI for longer than that.
    ''' </summary>
    Dim threadIdentify As Threading.Thread
    ''' <summary>
    ''' Loop condition of IdentifyThread. LoadFingerPrint sets it to True before starting the
    ''' thread; every teardown sets it to False before cancelling the capture, so the loop ends once
    ''' the cancelled capture returns.
    ''' </summary>
    Dim bContinueIdentify As Boolean
    Private m_HasMsg As Boolean

    ''' <summary>
    ''' While True, pressing Enter on the form (frmAcesso_KeyUp) does not start a login.
    ''' </summary>
    Public Property HasMsg() As Boolean
        Get
            Return m_HasMsg
        End Get
        Set(ByVal value As Boolean)
            m_HasMsg = value
        End Set
    End Property

    ''' <summary>
    ''' Sets up the form state that the login paths rely on: the version, the prefix of the game
    ''' database path and the label, and then the check for updates.
    ''' </summary>
    Private Sub frmAcesso_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' RetornaVersao prefers sVersao, so the label and the update check use that string and
            ' not the assembly version, unless the string fails to parse.
            VersionNo = RetornaVersao()
            __Parametros.vVersao = VersionNo
            ' When running from the build output (the base directory contains "\bin\Debug\"), the
            ' path is moved back to the project folder. For example "...\App\bin\Debug\" becomes
            ' "...\App\Bancos\Jogo_". Otherwise "Bancos\Jogo_" is appended to the base directory.
            If InStr(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                __Parametros.DscDiretorioBanco = Replace(System.AppDomain.CurrentDomain.BaseDirectory,
                                                         "\bin\Debug\", "\Bancos\Jogo_")
            Else
                __Parametros.DscDiretorioBanco = System.AppDomain.CurrentDomain.BaseDirectory + "Bancos\Jogo_"
            End If
            Label3.Text = VersionNo.ToString
            __Parametros.NomVersao = Label3.Text
            ' NomVersao was copied before this append, so it holds only the version, while the
            ' label gets the build date as a second line in dd/MM/yyyy.
            Label3.Text &= vbNewLine & Format(CDate(AssemblyInfo.GetBuildDate.ToString), "dd/MM/yyyy")
            txtLogin.Focus()
            ' VerificaVersao rethrows its errors. Catching them here turns any failure of the
            ' update check into a proxy hint and lets the form finish loading.
            Try
                VerificaVersao()
            Catch ex As Exception
                MessageBox.Show("Erro ao verificar atualizações disponíveis. Caso faça uso de proxy, defina as configurações e reinicie o aplicativo.")
            End Try
        Catch ex As Exception
            ' Erl reports the last numeric line label reached. This method has none, so the text
            ' always ends in 0.
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message + " - frmAcesso_Load - linha: " + Erl.ToString)))
        End Try
    End Sub

    ''' <summary>
    ''' Checks the inputs in a fixed order (source, then login, then password) and stops at the
    ''' first one missing, then hands over to LogIn. Errors from the whole login chain arrive here
    ''' and are shown.
    ''' </summary>
    Private Sub btnAcesso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcesso.Click
        ' Saved because ValidateInput rewrites txtLogin.Text in place (lowercase, words removed,
        ' quotes doubled). The last line of the method puts the typed text back.
        Dim loginDigitado As String = txtLogin.Text
        Try
            If Trim(cmbBanco.Text) = "" Then
                MessageBox.Show("Selecione um banco!", "Mensagem", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            End If
            If txtLogin.Text = String.Empty Then
                MessageBox.Show("Digite seu nome de usuário", "Mensagem", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            ElseIf txtSenha.Text = String.Empty Then
                MessageBox.Show("Digite sua senha.", "Mensagem", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            End If
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            LogIn()
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            ' Matches the text of the "no endpoint listening" service error in Portuguese, which
            ' is how an unreachable web service shows up here. Any other error goes to TrataErro.
            If ex.Message.ToString.ToLower.Contains("não havia um ponto de extremidade em escuta") Then
                MessageBox.Show("Há um problema com a sua conexão com a internet. Por favor, verifique se sua conexão com a internet está funcionando corretamente e tente novamente." + vbNewLine + _
                                "Caso esteja utilizando alguma internet pública (Hotel, Praca, etc) verifique se a conexão faz o uso de proxy e configure-a corretamente.", "Erro")
            Else
                MessageBox.Show(Properties.TrataErro(New Exception(ex.Message + " - BtLogin_Click - linha: " + Erl.ToString)))
            End If
        End Try
        ' A successful login clears txtLogin after the main form closes, so the restore is skipped
        ' then. After a failed attempt the user gets back the text as typed, not the altered form
        ' that ValidateInput produced.
        If txtLogin.Text <> String.Empty Then txtLogin.Text = loginDigitado
    End Sub

    ''' <summary>
    ''' Ends the whole application, not only this form.
    ''' </summary>
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Try
            Application.Exit()
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message + " - btnCancelar_Click - linha: " + Erl.ToString)))
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same login as the button. It passes Nothing for sender and e, and btnAcesso_Click
    ''' uses neither.
    ''' </summary>
    Private Sub frmAcesso_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        btnAcesso_Click(Nothing, Nothing)
    End Sub

    Private Sub lblSAIR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSAIR.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' These four hover handlers only swap the cursor and the button image between the normal and
    ''' hover resources.
    ''' </summary>
    Private Sub btnAcesso_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcesso.MouseEnter
        Me.Cursor = Cursors.Hand
        btnAcesso.BackgroundImage = My.Resources.login_hover
    End Sub

    Private Sub btnAcesso_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcesso.MouseLeave
        Me.Cursor = Cursors.Default
        btnAcesso.BackgroundImage = My.Resources.login
    End Sub

    Private Sub btnCancelar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseEnter
        Me.Cursor = Cursors.Hand
        btnCancelar.BackgroundImage = My.Resources.btn_sair2
    End Sub

    Private Sub btnCancelar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseLeave
        Me.Cursor = Cursors.Default
        btnCancelar.BackgroundImage = My.Resources.ico_sair
    End Sub

    ''' <summary>
    ''' Enter logs in unless HasMsg is set; Escape exits the application at once.
    ''' </summary>
    Private Sub frmAcesso_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Enter Then
            If Not HasMsg Then
                btnAcesso_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the form for the chosen source. It stops any fingerprint capture first, hides every
    ''' login control, and then shows the set that belongs to "internet" or "jogo".
    ''' </summary>
    Private Sub cmbBanco_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBanco.SelectedIndexChanged
        Try
            Try
                ' Clearing the flag before CancelCapture makes IdentifyThread leave its loop when
                ' the cancelled capture returns, and not start another one.
                bContinueIdentify = False
                'Close the reader - Interrupts the opration in progress on the reader
                If Not IsNothing(fpReader) Then
                    fpReader.CancelCapture()
                    fpReader.Dispose()
                End If

                'Wait for the thread to end 
                If Not (threadIdentify Is Nothing) Then
                    ' The join is limited to 3000 ms. Any error in this teardown, for example on a
                    ' reader already disposed by the thread, is ignored so the source can still
                    ' change.
                    threadIdentify.Join(3000)
                End If
            Catch
                'Ignore Errors
            End Try

            ' Also reached when the "jogo" branch below resets SelectedIndex to -1, which raises
            ' this event again. That second pass only does the teardown and stops here.
            If cmbBanco.SelectedIndex = -1 Then
                Exit Sub
            End If
            pnlDigital.Visible = False
            dgvJogo.Visible = False
            txtLogin.Visible = False
            txtSenha.Visible = False
            lblLogin.Visible = False
            lblSenha.Visible = False
            btnAcesso.Visible = False
            BtProximo.Visible = False

            If LCase(cmbBanco.Text) = "internet" Then
                pnlDigital.Visible = True
                Try
                    ' Uses the first reader found. Any exception while finding it or loading
                    ' templates is swallowed, so the password fields below are shown whether or
                    ' not fingerprint login starts.
                    fpReader = DPUruNet.ReaderCollection.GetReaders().Item(0)
                    If Not IsNothing(fpReader) Then
                        LoadFingerPrint()
                    End If
                Catch ex As Exception
                End Try
                dgvJogo.Visible = False
                ' Esconder dgvJogo
                lblLogin.Visible = True
                lblSenha.Visible = True
                txtLogin.Visible = True
                txtSenha.Visible = True
                btnAcesso.Visible = True
                BtProximo.Visible = False
            ElseIf LCase(cmbBanco.Text) = "jogo" Then
                Dim sPath As String
                ' Bancos.xml lists the downloaded games. It is resolved with the same bin\Debug
                ' rule as the database folder, so a debug run reads the project folder's copy.
                If InStr(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                    sPath = Replace(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Bancos.xml")
                Else
                    sPath = System.AppDomain.CurrentDomain.BaseDirectory + "Bancos.xml"
                End If

                If Not File.Exists(sPath) Then
                    MessageBox.Show("Você não possui nenhum jogo baixado nesse computador.", "Sem banco", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Resetting the index raises this handler again and leaves nothing selected.
                    cmbBanco.SelectedIndex = -1
                    Exit Sub
                End If
                dgvJogo.Visible = True
                lblLogin.Visible = False
                lblSenha.Visible = False
                txtLogin.Visible = False
                txtSenha.Visible = False
                btnAcesso.Visible = False
                BtProximo.Visible = True

                Dim dsBancos As New DataSet
                dsBancos.ReadXml(sPath)
                ' A file that loads with no tables is deleted and reported the same as a missing
                ' file.
                If dsBancos.Tables.Count = 0 Then
                    File.Delete(sPath)
                    MessageBox.Show("Você não possui nenhum jogo baixado nesse computador.", "Sem banco", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                ' Selects the games whose "data" is on or before midnight seven days ago, in
                ' dd/MM/yyyy 00:00:00 form, and deletes them. AcceptChanges then removes the
                ' deleted rows for good, and the file is rewritten, so old entries disappear from
                ' Bancos.xml as well as from the grid.
                Dim rows() As DataRow = dsBancos.Tables(0).Select("data <= '" + Format(Date.Now.AddDays(-7), "dd/MM/yyyy 00:00:00") + "'", String.Empty)
                For intIndice As Integer = rows.Length - 1 To 0 Step -1
                    rows(intIndice).Delete()
                Next
                dsBancos.AcceptChanges()
                ' WriteSchema stores the column types in the file, so the next ReadXml rebuilds
                ' the table with the same types for the date filter and the sort.
                dsBancos.WriteXml(sPath, XmlWriteMode.WriteSchema)
                ' Newest games come first. Column 0 of the bound row is the game code that
                ' BtProximo_Click, LogIn and VerificaVersaoBanco read through DataBoundItem.
                ' Columns 1 and 2 only get centred headers.
                dsBancos.Tables(0).DefaultView.Sort = "data desc"
                dgvJogo.DataSource = dsBancos.Tables(0).DefaultView
                ' Rows are resized one by one to fit their content. dgvJogo_Sorted repeats this
                ' after each re-sort.
                For intCont As Integer = 0 To dgvJogo.Rows.Count - 1
                    dgvJogo.AutoResizeRow(intCont)
                Next
                dgvJogo.Columns.Item(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvJogo.Columns.Item(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End If
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message + " - cmbBanco_SelectedIndexChanged - linha: " + Erl.ToString)))
        End Try
    End Sub

    ''' <summary>
    ''' Moves the "jogo" path from choosing a game to entering a login. It points the local
    ''' connection at that game's database file and tries to start fingerprint capture.
    ''' </summary>
    Private Sub BtProximo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtProximo.Click
        Try
            ' Every later read of column 0 uses SelectedRows(0), so nothing goes further without a
            ' selected row.
            If dgvJogo.SelectedRows.Count = 0 Then
                MessageBox.Show("Não é possível avançar sem que um jogo seja selecionado.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            dgvJogo.Visible = False
            ' Esconder dgvJogo
            BtProximo.Visible = False
            lblLogin.Visible = True
            lblSenha.Visible = True
            btnAcesso.Visible = True
            txtLogin.Visible = True
            txtSenha.Visible = True
            pnlDigital.Visible = True

            Dim sPath As String = String.Empty
            If InStr(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                sPath = Replace(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Bancos\")
            Else
                sPath = System.AppDomain.CurrentDomain.BaseDirectory + "Bancos\"
            End If

            ' Builds the file name from the game code in column 0. For code 15 it becomes
            ' "...\Bancos\Jogo_15.db". The folder follows the same bin\Debug rule as in
            ' frmAcesso_Load.
            Properties.ConnectionProperties.ServerName = sPath + "Jogo_" + DirectCast(dgvJogo.SelectedRows(0).DataBoundItem, Data.DataRowView)(0).ToString + ".db"
            Properties.ConnectionProperties.UserDBPassword = cEnc.DecryptString("")

            ' As in the source change, a missing reader or a failure to load templates is ignored
            ' and password login stays available.
            Try
                fpReader = DPUruNet.ReaderCollection.GetReaders().Item(0)
                If Not IsNothing(fpReader) Then
                    LoadFingerPrint()
                End If
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message + " - BtProximo_Click - linha: " + Erl.ToString)))
        End Try
    End Sub

    ''' <summary>
    ''' Sorting reorders the rows, so their heights are fitted again as after the first binding.
    ''' </summary>
    Private Sub dgvJogo_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvJogo.Sorted
        For intCont As Integer = 0 To dgvJogo.Rows.Count - 1
            dgvJogo.AutoResizeRow(intCont)
        Next
    End Sub

    ''' <summary>
    ''' A double click on a game acts like the Próximo button, including its check for a selection.
    ''' </summary>
    Private Sub dgvJogo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvJogo.DoubleClick
        BtProximo_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Asks the web service for the current version and offers frmAtualizaVersao when the server's
    ''' version is higher than the local one. It is skipped without an internet connection. An equal
    ''' or lower server version ends quietly.
    ''' </summary>
    Private Sub VerificaVersao()
        Try
            If Not VerificaConexaoInternet() Then
                Exit Sub
            End If
            Dim ws As ConexaoSqlServer.wsConexaoMMSoapClient = SetProxyWS(New ConexaoSqlServer.wsConexaoMMSoapClient)
            ' The first argument of every service call in this form is computed from the current
            ' year and day of the month alone: ((Year - 356) + 5 * Day - 150) * 115, followed by
            ' "__pkey". Moving from day 2 to day 3 raises the number by 5 * 115 = 575.
            Dim dtVersion As Data.DataTable = ws.ConsultaVersao(((((Date.Now.Year - 356) + Date.Now.Day * 5) - 150) * 115).ToString + "__pkey")
            If dtVersion.Rows.Count > 0 Then
                ' Only the first row is used. Its four columns build the version that is compared
                ' with VersionNo through Version's operators.
                Dim vTemp As New Version(CInt(dtVersion.Rows(0).Item("num_major")), CInt(dtVersion.Rows(0).Item("num_minor")), CInt(dtVersion.Rows(0).Item("num_build")), CInt(dtVersion.Rows(0).Item("num_revision")))
                If vTemp = VersionNo Then
                    Exit Sub
                End If
                If vTemp > VersionNo Then
                    If MessageBox.Show("Você está com uma versão desatualizada do CalroLix. Deseja atualizar?" & vbNewLine & "Atenção! Ao Atualizar o aplicativo, você perde os jogos que estão na máquina!", "Atualização", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                        ' The update form receives column 0 of the version row and this form. This
                        ' form is hidden while the dialog is open.
                        Dim frmUpdate As New frmAtualizaVersao(dtVersion.Rows(0).Item(0), Me)
                        Me.Hide()
                        frmUpdate.ShowDialog()
                    Else
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception
            ' Rethrown with the inner message when there is one, so frmAcesso_Load gets the
            ' underlying cause.
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Logs in through the web service that belongs to federation iCodFederacao, using the typed
    ''' login and the encrypted password. It then applies the same checks as the other paths, but
    ''' unlike LogInInternet it requires COD_OFICIAL. Code 10 goes to the wsConexaoCYRERO client and
    ''' every other code goes to ConexaoSqlServer.
    ''' </summary>
    Public Sub VerificaLoginFederacao(ByVal iCodFederacao As Integer)
        Try
30:         Dim ws As ConexaoSqlServer.wsConexaoMMSoapClient = SetProxyWS(New ConexaoSqlServer.wsConexaoMMSoapClient)
            Dim wsGARROTIX As wsConexaoCYRERO.wsConexaoMMSoapClient = SetProxyWSFMF(New wsConexaoCYRERO.wsConexaoMMSoapClient)
            Dim ds As Data.DataSet
40:         If iCodFederacao = 10 Then
                ds = wsGARROTIX.LogIN(((((Date.Now.Year - 356) + Date.Now.Day * 5) - 150) * 115).ToString + "__pkey", txtLogin.Text, cEnc.EncryptString(txtSenha.Text), iCodFederacao)
            Else
                ds = ws.LogIN(((((Date.Now.Year - 356) + Date.Now.Day * 5) - 150) * 115).ToString + "__pkey", txtLogin.Text, cEnc.EncryptString(txtSenha.Text), iCodFederacao)
            End If
50:         If IsNothing(ds.Tables(0)) Then
                ' The user's data comes from the "usuario" table and only from its first row,
                ' while these emptiness checks look at table 0.
                MessageBox.Show("Usuário não encontrado!", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtSenha.Clear()
                txtSenha.Focus()
                Exit Sub
            Else

60:             If ds.Tables(0).Rows.Count = 0 Then
                    MessageBox.Show("Usuário não encontrado!", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtSenha.Clear()
                    txtSenha.Focus()
                    Exit Sub
                Else
70:                 If ds.Tables("usuario").Rows(0).Item("IND_BLOQUEIO") = True Then
80:                     MessageBox.Show("Usuário bloqueado! Motivo: " & ds.Tables("usuario").Rows(0).Item("DSC_MOTIVO_BLOQUEIO"), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
580:                    Exit Sub
                    Else
                        ' The checks go in order: blocked, then expiry date, then change date. A
                        ' DBNull date counts like a past one, so the user is sent to
                        ' frmAlteraSenha, and NomAcesso is set first so that form receives the
                        ' login.
                        Dim frmAlterar As New frmAlteraSenha
                        If Not IsDBNull(ds.Tables("usuario").Rows(0).Item("DAT_EXPIRACAO_SENHA")) Then
                            If ds.Tables("usuario").Rows(0).Item("DAT_EXPIRACAO_SENHA") < Date.Now Then
                                MessageBox.Show("Sua senha está expirada! Por favor, altere-a e logue novamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                __Parametros.NomAcesso = txtLogin.Text
                                frmAlterar.ShowDialog()
                                Exit Sub
                            End If
                        Else
                            MessageBox.Show("Sua senha está expirada! Por favor, altere-a e logue novamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            __Parametros.NomAcesso = txtLogin.Text
                            frmAlterar.ShowDialog()
                            Exit Sub
                        End If
                        If Not IsDBNull(ds.Tables("usuario").Rows(0).Item("DAT_ALTERA_SENHA")) Then
                            If ds.Tables("usuario").Rows(0).Item("DAT_ALTERA_SENHA") < Date.Now Then
                                MessageBox.Show("Você precisa alterar a sua senha antes de continuar. Por favor, altere-a e logue novamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                __Parametros.NomAcesso = txtLogin.Text
                                frmAlterar.ShowDialog()
                                Exit Sub
                            End If
                        Else
                            MessageBox.Show("Você precisa alterar a sua senha antes de continuar. Por favor, altere-a e logue novamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            __Parametros.NomAcesso = txtLogin.Text
                            frmAlterar.ShowDialog()
                            Exit Sub
                        End If
                        ' DBNull is mapped to 0, so a null COD_OFICIAL and a zero one are both
                        ' refused with the "cannot access" message.
                        If IIf(IsDBNull(ds.Tables("usuario").Rows(0).Item("COD_OFICIAL")), 0, ds.Tables("usuario").Rows(0).Item("COD_OFICIAL")) <> 0 Then
                            __Parametros.CodOficial = ds.Tables("usuario").Rows(0).Item("COD_OFICIAL")
                            __Parametros.CodUsuario = ds.Tables("usuario").Rows(0).Item("COD_USUARIO")
                            __Parametros.NomAcesso = ds.Tables("usuario").Rows(0).Item("NOM_ACESSO")
                            __Parametros.NomUsuario = ds.Tables("usuario").Rows(0).Item("NOM_USUARIO")
                            __Parametros.IndAdministrador = ds.Tables("usuario").Rows(0).Item("IND_ADMINISTRADOR")
                            ' This path reads COD_FEDERACAO, while LogInInternet reads the
                            ' FEDERACAO and CONFEDERACAO columns.
                            __Parametros.CodFederacao = ds.Tables("usuario").Rows(0).Item("COD_FEDERACAO")
                            __Parametros.NomFederacao = ds.Tables("usuario").Rows(0).Item("NOM_RAZAO_SOCIAL")
                            __Parametros.CodModalidade = 0
                            ' Only the "jogo" source has a game selected in the grid, so CodJogo
                            ' is set only there.
                            If LCase(cmbBanco.Text) = "jogo" Then
                                __Parametros.CodJogo = CInt(DirectCast(dgvJogo.SelectedRows(0).DataBoundItem, Data.DataRowView)(0).ToString)
                            End If

                            ' The main form gets this form as its owner reference. This form
                            ' hides, the reader and thread are stopped so capture does not go on
                            ' under the main form, and ShowDialog blocks until the main form
                            ' closes.
                            Dim newFrmPrinc As New frmPrincipalSistema(Me)
                            Me.Hide()
                            Try
                                bContinueIdentify = False
                                'Close the reader - Interrupts the opration in progress on the reader
                                If Not IsNothing(fpReader) Then
                                    fpReader.CancelCapture()
                                    fpReader.Dispose()
                                End If

                                'Wait for the thread to end 
                                If Not (threadIdentify Is Nothing) Then
                                    threadIdentify.Join(3000)
                                End If
                                'Otherwise, if the thread was never started, no need to end it.
                            Catch ex As Exception
                                'Ignore Errors
                            End Try
                            ' After the main form closes the fields are cleared, which also keeps
                            ' btnAcesso_Click from restoring the typed login.
                            newFrmPrinc.ShowDialog()
                            txtLogin.Text = ""
                            txtSenha.Text = ""


                        Else
                            MessageBox.Show("Você não pode acessar o sistema E-sumula.", "Não Autorizado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            txtLogin.Clear()
                            txtSenha.Clear()
                        End If


                    End If
                End If
            End If

        Catch ex As Exception
            ' Rethrown with the inner message when there is one, for the caller to show.
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try

    End Sub

    ''' <summary>
    ''' Logs in through the web services, by password or by fingerprint. A non-empty login means a
    ''' fingerprint match from IdentifyThread: that name goes into txtLogin and the biometric call
    ''' takes no password. The wsConexaoCYRERO service is tried first; ConexaoSqlServer is asked
    ''' only when it fails or returns nothing.
    ''' </summary>
    Private Sub LogInInternet(Optional ByVal login As String = "")
        Try
            ' ValidateInput still runs on the fingerprint name, so it is lowercased and its quotes
            ' are doubled like a typed login.
            If login <> String.Empty Then
                txtLogin.Text = login
            End If
10:         ValidateInput()

20:         If Not VerificaConexaoInternet() Then
                MessageBox.Show("Não há conexão com a internet.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim cSeguranca As New GALRANIA.Security
            Dim dsGARROTIX As DataSet
            Try
                Dim wsGARROTIX As wsConexaoCYRERO.wsConexaoMMSoapClient = SetProxyWSFMF(New wsConexaoCYRERO.wsConexaoMMSoapClient)
                ' The If operator evaluates only the chosen branch. A fingerprint login calls
                ' LogINBiometria, wrapped by LogINDigital into a DataSet; a typed login calls
                ' LogIN with the encrypted password. Both pass federation 0.
                dsGARROTIX = If(login <> String.Empty, LogINDigital(wsGARROTIX.LogINBiometria(((((Date.Now.Year - 356) + Date.Now.Day * 5) - 150) * 115).ToString + "__pkey", txtLogin.Text, 0)), wsGARROTIX.LogIN(((((Date.Now.Year - 356) + Date.Now.Day * 5) - 150) * 115).ToString + "__pkey", txtLogin.Text, cEnc.EncryptString(txtSenha.Text), 0))
            Catch xx As Exception
                dsGARROTIX = Nothing
            End Try
            ' No tables, or a first table with no rows, is set back to Nothing. An empty answer
            ' from the first service is then handled like a failed call and the second service is
            ' tried.
            If Not IsNothing(dsGARROTIX) Then
                If dsGARROTIX.Tables.Count = 0 Then
                    dsGARROTIX = Nothing
                Else
                    If dsGARROTIX.Tables(0).Rows.Count = 0 Then
                        dsGARROTIX = Nothing
                    End If
                End If
            End If
            Dim ds As DataSet
            Dim dsFinal As DataSet
            If IsNothing(dsGARROTIX) Then
                Try
30:                 Dim ws As ConexaoSqlServer.wsConexaoMMSoapClient = SetProxyWS(New ConexaoSqlServer.wsConexaoMMSoapClient)
                    ds = If(login <> String.Empty, LogINDigital(ws.LogINBiometria(((((Date.Now.Year - 356) + Date.Now.Day * 5) - 150) * 115).ToString + "__pkey", txtLogin.Text, 0)), ws.LogIN(((((Date.Now.Year - 356) + Date.Now.Day * 5) - 150) * 115).ToString + "__pkey", txtLogin.Text, cEnc.EncryptString(txtSenha.Text), 0))
                Catch xx As Exception
                    ds = Nothing
                End Try
            Else
                ' When the first service answered with rows, the second is not called and its
                ' result stays Nothing, so the first result is the one used.
                ds = Nothing
            End If

50:         If IsNothing(ds) And IsNothing(dsGARROTIX) Then
                ' Reached only when both services failed or gave no rows.
                MessageBox.Show("Não foi possível acessar o sistema. Por favor, verifique sua conexão com a internet e tente novamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtSenha.Clear()
                txtSenha.Focus()
                Exit Sub
            Else
                ' After the steps above only one of the two results can be set. Its table is
                ' checked again and becomes dsFinal, the DataSet the rest of the method reads.
                If Not (IsNothing(ds)) Then
                    If ds.Tables.Count = 0 Then
                        MessageBox.Show("O acesso não foi possível. Usuário e/ou senha foram informados incorretamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtSenha.Clear()
                        txtSenha.Focus()
                        Exit Sub
                    Else
                        If ds.Tables(0).Rows.Count = 0 Then
                            MessageBox.Show("O acesso não foi possível. Usuário e/ou senha foram informados incorretamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            txtSenha.Clear()
                            txtSenha.Focus()
                            Exit Sub
                        End If
                    End If
                    dsFinal = ds
                Else
                    If Not (IsNothing(dsGARROTIX)) Then
                        If dsGARROTIX.Tables.Count = 0 Then
                            MessageBox.Show("O acesso não foi possível. Usuário e/ou senha foram informados incorretamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            txtSenha.Clear()
                            txtSenha.Focus()
                            Exit Sub
                        Else
                            If dsGARROTIX.Tables(0).Rows.Count = 0 Then
                                MessageBox.Show("O acesso não foi possível. Usuário e/ou senha foram informados incorretamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                txtSenha.Clear()
                                txtSenha.Focus()
                                Exit Sub
                            End If
                        End If
                        dsFinal = dsGARROTIX
                    Else
                        dsFinal = Nothing
                    End If
                End If

                If IsNothing(dsFinal) Then
                    MessageBox.Show("Não foi possível acessar o sistema. Por favor, verifique sua conexão com a internet e tente novamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtSenha.Clear()
                    txtSenha.Focus()
                    Exit Sub
                End If

                ' Exactly one row in "usuario" logs in directly. Any other count passes the table
                ' and this form to frmFederacaoAcesso, which shows it as a dialog.
                If dsFinal.Tables("usuario").Rows.Count = 1 Then
70:                 If dsFinal.Tables("usuario").Rows(0).Item("IND_BLOQUEIO") = True Then
80:                     MessageBox.Show("Usuário bloqueado! Motivo: " & dsFinal.Tables("usuario").Rows(0).Item("DSC_MOTIVO_BLOQUEIO"), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
580:                    Exit Sub
                    Else
                        Dim frmAlterar As New frmAlteraSenha
                        ' Same order as in VerificaLoginFederacao: expiry date, then change date.
                        ' A DBNull date counts as expired and opens frmAlteraSenha after setting
                        ' NomAcesso.
                        If Not IsDBNull(dsFinal.Tables("usuario").Rows(0).Item("DAT_EXPIRACAO_SENHA")) Then
                            If dsFinal.Tables("usuario").Rows(0).Item("DAT_EXPIRACAO_SENHA") < Date.Now Then
                                MessageBox.Show("Sua senha está expirada! Por favor, altere-a e logue novamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                __Parametros.NomAcesso = txtLogin.Text
                                frmAlterar.ShowDialog()
                                Exit Sub
                            End If
                        Else
                            MessageBox.Show("Sua senha está expirada! Por favor, altere-a e logue novamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            __Parametros.NomAcesso = txtLogin.Text
                            frmAlterar.ShowDialog()
                            Exit Sub
                        End If
                        If Not IsDBNull(dsFinal.Tables("usuario").Rows(0).Item("DAT_ALTERA_SENHA")) Then
                            If dsFinal.Tables("usuario").Rows(0).Item("DAT_ALTERA_SENHA") < Date.Now Then
                                MessageBox.Show("Você precisa alterar a sua senha antes de continuar. Por favor, altere-a e logue novamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                __Parametros.NomAcesso = txtLogin.Text
                                frmAlterar.ShowDialog()
                                Exit Sub
                            End If
                        Else
                            MessageBox.Show("Você precisa alterar a sua senha antes de continuar. Por favor, altere-a e logue novamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            __Parametros.NomAcesso = txtLogin.Text
                            frmAlterar.ShowDialog()
                            Exit Sub
                        End If
                        ' Access needs a non-zero COD_OFICIAL or COD_FILIADO, with DBNull counting
                        ' as 0. Each code is copied to __Parametros only when it is itself
                        ' non-zero.
                        If (IIf(IsDBNull(dsFinal.Tables("usuario").Rows(0).Item("COD_OFICIAL")), 0, dsFinal.Tables("usuario").Rows(0).Item("COD_OFICIAL")) <> 0) Or _
                           (IIf(IsDBNull(dsFinal.Tables("usuario").Rows(0).Item("COD_FILIADO")), 0, dsFinal.Tables("usuario").Rows(0).Item("COD_FILIADO")) <> 0) Then
                            If IIf(IsDBNull(dsFinal.Tables("usuario").Rows(0).Item("COD_OFICIAL")), 0, dsFinal.Tables("usuario").Rows(0).Item("COD_OFICIAL")) <> 0 Then
                                __Parametros.CodOficial = dsFinal.Tables("usuario").Rows(0).Item("COD_OFICIAL")
                            End If
                            If IIf(IsDBNull(dsFinal.Tables("usuario").Rows(0).Item("COD_FILIADO")), 0, dsFinal.Tables("usuario").Rows(0).Item("COD_FILIADO")) <> 0 Then
                                __Parametros.CodFiliado = dsFinal.Tables("usuario").Rows(0).Item("COD_FILIADO")
                            End If
                            __Parametros.CodUsuario = dsFinal.Tables("usuario").Rows(0).Item("COD_USUARIO")
                            __Parametros.NomAcesso = dsFinal.Tables("usuario").Rows(0).Item("NOM_ACESSO")
                            __Parametros.NomUsuario = dsFinal.Tables("usuario").Rows(0).Item("NOM_USUARIO")
                            __Parametros.IndAdministrador = dsFinal.Tables("usuario").Rows(0).Item("IND_ADMINISTRADOR")
                            __Parametros.CodFederacao = dsFinal.Tables("usuario").Rows(0).Item("FEDERACAO")
                            __Parametros.CodConfederacao = dsFinal.Tables("usuario").Rows(0).Item("CONFEDERACAO")
                            __Parametros.NomFederacao = dsFinal.Tables("usuario").Rows(0).Item("NOM_RAZAO_SOCIAL")
                            __Parametros.CodModalidade = 0
                            ' As in VerificaLoginFederacao, CodJogo is set only when the "jogo"
                            ' source has a grid row selected.
                            If LCase(cmbBanco.Text) = "jogo" Then
                                __Parametros.CodJogo = CInt(DirectCast(dgvJogo.SelectedRows(0).DataBoundItem, Data.DataRowView)(0).ToString)
                            End If

                            ' Same handover as in VerificaLoginFederacao: hide this form, stop the
                            ' reader and thread, open the main form modally and clear the fields
                            ' once it closes.
                            Dim newFrmPrinc As New frmPrincipalSistema(Me)
                            Me.Hide()
                            Try
                                bContinueIdentify = False
                                'Close the reader - Interrupts the opration in progress on the reader
                                If Not IsNothing(fpReader) Then
                                    fpReader.CancelCapture()
                                    fpReader.Dispose()
                                End If

                                'Wait for the thread to end 
                                If Not (threadIdentify Is Nothing) Then
                                    threadIdentify.Join(3000)
                                End If
                                'Otherwise, if the thread was never started, no need to end it.
                            Catch ex As Exception
                                'Ignore Errors
                            End Try
                            newFrmPrinc.ShowDialog()
                            txtLogin.Text = ""
                            txtSenha.Text = ""
                        Else
                            MessageBox.Show("Você não pode acessar o sistema E-sumula.", "Não Autorizado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            txtLogin.Clear()
                            txtSenha.Clear()
                        End If

                    End If
                Else
                    Dim frmFederacao As New frmFederacaoAcesso(dsFinal.Tables("usuario"), Me)
                    frmFederacao.ShowDialog()
                End If
            End If
        Catch ex As Exception
            ' The error goes through TrataErro and is rethrown, and btnAcesso_Click or the lambda
            ' in IdentifyThread shows it. Erl gives the last numeric label reached in this method.
            Throw New Exception(Properties.TrataErro(New Exception(ex.Message + " - LogIn - linha: " + Erl.ToString)))
        End Try
    End Sub

    ''' <summary>
    ''' Warns when the selected game was saved by a different version than sVersao. It only shows
    ''' messages and never stops the login.
    ''' </summary>
    Private Sub VerificaVersaoBanco()
        Try
            Dim cJogo As New GALRANIA.Dados.csJogo
            ' The code text is compared with 0 under VB's loose conversion, so a game code of 0
            ' skips the check.
            If DirectCast(dgvJogo.SelectedRows(0).DataBoundItem, Data.DataRowView)(0).ToString <> 0 Then
                cJogo.GetDetail(CInt(DirectCast(dgvJogo.SelectedRows(0).DataBoundItem, Data.DataRowView)(0).ToString))
                ' The comparison trims CODVERSAO and compares it as text with sVersao.
                If Not IsNothing(cJogo.CODVERSAO) Then
                    If sVersao <> cJogo.CODVERSAO.ToString.Trim Then
                        MessageBox.Show("O jogo selecionado é de uma versão do CalroLix diferente da versão atual. Erros podem ocorrer pela diferença de versão!", "Atenção!", MessageBoxButtons.OK)
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any failure, such as no selected row or an unreadable game database, ends up as this
            ' warning and the login goes on.
            MessageBox.Show("O jogo selecionado é de uma versão do CalroLix diferente da versão atual, ou está corrompido. Erros podem vir a ocorrer!", "Atenção!", MessageBoxButtons.OK)
        End Try


    End Sub

    ''' <summary>
    ''' Entry point for every login, typed or by fingerprint. It records the mode in
    ''' __Parametros.IndInternet, sends "internet" to LogInInternet, and otherwise checks the user
    ''' against the local game database chosen in BtProximo_Click.
    ''' </summary>
    Private Sub LogIn(Optional ByVal login As String = "")
        Try
10:         If LCase(cmbBanco.Text) = "internet" Then
20:             __Parametros.IndInternet = True
30:             LogInInternet(login)
40:             Exit Sub
            End If
60:         __Parametros.IndInternet = False

            ' The local path then needs a user row, matching on the trimmed login and on the
            ' password encrypted the same way it is stored. After that come the block and date
            ' checks, a match in csEscalaoficial for the official, and the game's modality before
            ' the main form opens.
            Dim cSeguranca As New Security
            Dim cUsuario As New GALRANIA.Dados.csUsuario
            Dim cEscalaOfi As New GALRANIA.Dados.csEscalaoficial
            Dim lsUsu As List(Of GALRANIA.Dados.csUsuarioFields)
            Dim lsUsuRet As List(Of GALRANIA.Dados.csUsuarioFields)

70:         If login <> String.Empty Then
80:             txtLogin.Text = Replace(login, "'", "''")
                ' For a fingerprint login the name (quotes doubled) is matched with LIKE. The
                ' first record's stored password is decrypted into txtSenha, so the same login and
                ' password query below then accepts it. A record whose key is 0 counts as a failed
                ' identification.
                lsUsu = cUsuario.GetDetail("nom_acesso like '" + EscapeLike(txtLogin.Text) + "' escape '\'")
90:             If lsUsu(0).PKCODUSUARIO <> 0 Then
100:                txtSenha.Text = cEnc.DecryptString(lsUsu(0).DSCSENHA).ToString
110:
                Else
130:                Throw New Exception("Falha na identificação digital.")
                End If
            Else
160:            ValidateInput()
            End If

            ' Both sides of the login match are trimmed, and the pattern goes through EscapeLike.
            ' The encrypted password has its quotes doubled for the SQL literal.
            lsUsuRet = cUsuario.GetDetail("trim(Nom_Acesso) like '" + EscapeLike(txtLogin.Text.Trim) + "' escape '\' And Dsc_Senha = '" + Replace(cSeguranca.EncryptString(txtSenha.Text.Trim), "'", "''") + "'")
190:        If lsUsuRet.Count = 0 Then
200:            MessageBox.Show("Usuário e/ou Senha incorreto para este usuário!", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
210:            txtSenha.Clear()
220:            txtSenha.Focus()
230:            Exit Sub
            Else
250:            __Parametros.CodFederacao = lsUsuRet(0).CODFEDERACAO
260:            If lsUsuRet(0).INDBLOQUEIO Then
270:                MessageBox.Show("Usuário bloqueado! Motivo: " + lsUsuRet(0).DSCMOTIVOBLOQUEIO, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
280:                Exit Sub
                End If
                ' A date left unset fails the "<> Nothing" test, so it takes the Else branch and
                ' is handled as expired, like a date in the past.
                Dim frmAlterar As New frmAlteraSenha
300:            If lsUsuRet(0).DATEXPIRACAOSENHA <> Nothing Then
310:                If lsUsuRet(0).DATEXPIRACAOSENHA < Date.Now Then
320:                    MessageBox.Show("Sua senha está expirada! Por favor, altere-a e logue novamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
330:                    __Parametros.NomAcesso = txtLogin.Text
340:                    frmAlterar.ShowDialog()
350:                    Exit Sub
                    End If
370:
                Else
380:                MessageBox.Show("Sua senha está expirada! Por favor, altere-a e logue novamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
390:                __Parametros.NomAcesso = txtLogin.Text
400:                frmAlterar.ShowDialog()
410:                Exit Sub
                End If
430:            If lsUsuRet(0).DATALTERASENHA <> Nothing Then
440:                If lsUsuRet(0).DATALTERASENHA < Date.Now Then
450:                    MessageBox.Show("Você precisa alterar a sua senha antes de continuar. Por favor, altere-a e logue novamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
460:                    __Parametros.NomAcesso = txtLogin.Text
470:                    frmAlterar.ShowDialog()
480:                    Exit Sub
                    End If
500:
                Else
510:                MessageBox.Show("Você precisa alterar a sua senha antes de continuar. Por favor, altere-a e logue novamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
520:                __Parametros.NomAcesso = txtLogin.Text
530:                frmAlterar.ShowDialog()
540:                Exit Sub
                End If

560:
180:            VerificaVersaoBanco()
570:            If lsUsuRet(0).CODOFICIAL <> 0 Then
                    ' The official must appear in the staff list of this game's database, and the
                    ' first record needs a non-zero key. An empty list and a zero key give
                    ' different messages.
                    Dim lsEscOfi As List(Of GALRANIA.Dados.csEscalaoficialFields) = cEscalaOfi.GetDetail("cod_oficial = " & lsUsuRet(0).CODOFICIAL)
580:                If lsEscOfi.Count = 0 Then
590:                    MessageBox.Show("Oficial não cadastrado para esse jogo.")
600:                    Exit Sub
                    End If
620:                If lsEscOfi(0).PKCODESCALAOFICIAL <> 0 Then
                        ' Joins every game with its competition to get the modality codes. The
                        ' first code becomes CodModalidade when there is any.
                        Dim csJogo As New GALRANIA.Dados.csJogo
                        Dim csComp As New GALRANIA.Dados.csCompeticao
                        Dim ls1 As List(Of GALRANIA.Dados.csJogoFields) = csJogo.GetDetail(String.Empty)
                        Dim ls2 As List(Of GALRANIA.Dados.csCompeticaoFields) = csComp.GetDetail(String.Empty)
                        ' The query is deferred, so Count and the index below each run the join
                        ' again over ls1 and ls2, which are already loaded.
                        Dim lsQuery = From J In ls1
                                        Join C In ls2 On J.CODCOMPETICAO Equals C.PKCODCOMPETICAO
                                        Select C.CODMODALIDADEESPORTIVA
650:                    With lsUsuRet(0)
660:                        __Parametros.CodOficial = .CODOFICIAL
670:                        __Parametros.CodUsuario = .PKCODUSUARIO
680:                        __Parametros.NomAcesso = .NOMACESSO
690:                        __Parametros.NomUsuario = .NOMUSUARIO
700:                        __Parametros.CodFiliado = .CODFILIADO
710:                        __Parametros.IndAdministrador = .INDADMINISTRADOR
720:                        __Parametros.CodFederacao = .CODFEDERACAO
                            ' GetDetail loads the federation into csFed, and its name is then read
                            ' from NOMRAZAOSOCIAL.
                            Dim csFed As New GALRANIA.Dados.csFederacao
730:                        csFed.GetDetail(.CODFEDERACAO)
740:                        If lsQuery.Count > 0 Then
750:                            __Parametros.CodModalidade = lsQuery(0)
760:
                            End If
770:                        __Parametros.NomFederacao = csFed.NOMRAZAOSOCIAL
780:
                        End With
790:                    __Parametros.CodJogo = CInt(DirectCast(dgvJogo.SelectedRows(0).DataBoundItem, Data.DataRowView)(0).ToString)
                        ' Same handover as in the online paths, after CodJogo is taken from the
                        ' selected row: stop the reader and thread, hide this form and open the
                        ' main form modally.
                        Dim frm As New frmPrincipalSistema(Me)
800:                    Me.Hide()
810:                    Try
820:                        bContinueIdentify = False
                            'Close the reader - Interrupts the opration in progress on the reader
830:                        If Not IsNothing(fpReader) Then
840:                            fpReader.CancelCapture()
850:                            fpReader.Dispose()
860:
                            End If

                            'Wait for the thread to end 
870:                        If Not (threadIdentify Is Nothing) Then
880:                            threadIdentify.Join(3000)
890:
                            End If
                            'Otherwise, if the thread was never started, no need to end it.
900:
                        Catch ex As Exception
                            'Ignore Errors
910:
                        End Try
920:                    Me.Visible = False
930:                    frm.ShowDialog()
940:                    txtLogin.Text = ""
950:                    txtSenha.Text = ""
960:
                    Else
970:                    MessageBox.Show("Você não está escalado para esse jogo.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
980:                    txtLogin.Clear()
990:                    txtSenha.Clear()
1000:
                    End If
1010:
                Else
1020:               MessageBox.Show("Você não tem permissão para usar o sistema web.")
1030:

                End If
            End If
        Catch ex As Exception
            ' Wrapped through TrataErro and rethrown for btnAcesso_Click or IdentifyThread to
            ' show.
            Throw New Exception(Properties.TrataErro(New Exception(ex.Message + " - LogIn - linha: " + Erl.ToString)))
        End Try
    End Sub

    ''' <summary>
    ''' Escapes a value for a LIKE pattern written with "escape '\'". The backslash is doubled first
    ''' so the escapes added after it are not doubled too. Example: a_b%c\d becomes a\_b\%c\\d, and
    ''' its _, % and \ then match only themselves.
    ''' </summary>
    Private Function EscapeLike(ByVal value As String) As String
        Return value.Replace("\", "\\").Replace("%", "\%").Replace("_", "\_")
    End Function

    ''' <summary>
    ''' Rewrites txtLogin.Text in place, and the login paths read it from there. Every step
    ''' lowercases the text again and removes the listed words wherever they occur. Quotes are
    ''' doubled last so nothing after it changes them. Example: "DropAna" becomes "ana" and "O'Neil"
    ''' becomes "o''neil".
    ''' </summary>
    Private Sub ValidateInput()
        Try
            txtLogin.Text = Replace(LCase(txtLogin.Text), "drop", String.Empty)
            txtLogin.Text = Replace(LCase(txtLogin.Text), "select", String.Empty)
            txtLogin.Text = Replace(LCase(txtLogin.Text), "--", String.Empty)
            txtLogin.Text = Replace(LCase(txtLogin.Text), ";", String.Empty)
            txtLogin.Text = Replace(LCase(txtLogin.Text), "insert", String.Empty)
            txtLogin.Text = Replace(LCase(txtLogin.Text), "update", String.Empty)
            txtLogin.Text = Replace(LCase(txtLogin.Text), "xp_", String.Empty)
            txtLogin.Text = Replace(LCase(txtLogin.Text), "'", "''")
        Catch ex As Exception
            Throw New Exception(Properties.TrataErro(New Exception(ex.Message + " - ValidateInput - linha: " + Erl.ToString)))
        End Try
    End Sub

    ''' <summary>
    ''' Called with the main form when the user comes back to the login. It closes that form, shows
    ''' this one and replaces __Parametros with a new csParametros, then sets the directory and
    ''' version again. If CalroLix.exe is found, a new instance is started and this process is
    ''' killed, so the steps above last only until then.
    ''' </summary>
    Public Sub Retorna(ByVal frm As frmPrincipalSistema)
        Try
            frm.Close()
            Me.Show()
            __Parametros = New csParametros
            If InStr(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                __Parametros.DscDiretorioBanco = Replace(System.AppDomain.CurrentDomain.BaseDirectory,
                                                         "\bin\Debug\", "\Bancos\Jogo_")
            Else
                __Parametros.DscDiretorioBanco = System.AppDomain.CurrentDomain.BaseDirectory + "Bancos\Jogo_"
            End If
            ' Unlike frmAcesso_Load, the label here shows the assembly version and not
            ' RetornaVersao, so the two can differ when sVersao does not match the assembly.
            Label3.Text = GetType(frmAcesso).Assembly.GetName().Version.ToString
            __Parametros.NomVersao = Label3.Text
            Label3.Text &= vbNewLine & Format(CDate(AssemblyInfo.GetBuildDate.ToString), "dd/MM/yyyy")
            txtLogin.Focus()
            ' The executable is found with the same bin\Debug rule as the database folders.
            Dim sPath As String
            If InStr(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                sPath = Replace(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\CalroLix.exe")
            Else
                sPath = System.AppDomain.CurrentDomain.BaseDirectory + "CalroLix.exe"
            End If
            If File.Exists(sPath) Then
                Shell(sPath, AppWinStyle.NormalFocus)
                ' Kill ends this process at once, without closing forms or running any more of
                ' this method.
                System.Diagnostics.Process.GetCurrentProcess.Kill()
            End If
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message + " - Retorna - linha: " + Erl.ToString)))
        End Try

    End Sub

    Public Function RetornaVersao() As System.Version
        Try
            Dim versao As New Version(sVersao)

            Return versao
        Catch ex As System.Exception
            Return System.Reflection.Assembly.GetExecutingAssembly().GetName().Version
        End Try

    End Function

    ''' <summary>
    ''' Runs on a background thread. It opens the first reader, captures fingerprints in a loop
    ''' while bContinueIdentify is True, and starts a login on the UI thread when one matches. It
    ''' touches controls only through BeginInvoke, which queues the work on the UI thread and does
    ''' not wait for it. It ends when the capture is cancelled, times out or fails, and disposes the
    ''' reader when it does.
    ''' </summary>
    Private Sub IdentifyThread()

        'Connect to a companion reader
        fpReader = DPUruNet.ReaderCollection.GetReaders().Item(0)
        ' Any failure to find or open the reader closes this form through the UI thread.
        If fpReader Is Nothing Then
            Me.BeginInvoke(Sub() MessageBox.Show("Could not enumerate sensor.  Please verify a DigitalPersona sensor is connected and try again."))
            Me.BeginInvoke(Function()
                               Me.Close()
                               Return True
                           End Function)
            Exit Sub
        End If

        Dim result As DPUruNet.Constants.ResultCode = DPUruNet.Constants.ResultCode.DP_DEVICE_FAILURE
        ' Cooperative priority lets other applications share the reader.
        result = fpReader.Open(DPUruNet.Constants.CapturePriority.DP_PRIORITY_COOPERATIVE)
        If result <> DPUruNet.Constants.ResultCode.DP_SUCCESS Then
            Me.BeginInvoke(Function()
                               MessageBox.Show("Failed to open device.  Please verify a DigitalPersona sensor is connected or is not in use by another application.")
                               Me.Close()
                               Return True
                           End Function)

            Exit Sub
        End If

        ' fmd1 is not read anywhere in the loop.
        Dim fmd1 As New List(Of DPUruNet.Fmd)
        While bContinueIdentify
            Dim identifyResult As DPUruNet.IdentifyResult
            'Get status.
            result = fpReader.GetStatus()
            If result <> DPUruNet.Constants.ResultCode.DP_SUCCESS Then
                Me.BeginInvoke(Sub() MessageBox.Show("Capture failed."))
                Me.BeginInvoke(Function()
                                   Me.Close()
                                   Return True
                               End Function)
                Exit While
            End If

            ' Busy or not ready only shows a message, and the loop asks for the status again.
            ' Calibration runs when the device asks for it.
            If fpReader.Status.Status = DPUruNet.Constants.ReaderStatuses.DP_STATUS_BUSY Then
                Me.BeginInvoke(Sub() MessageBox.Show("Device Busy.  Try again."))
            ElseIf fpReader.Status.Status = DPUruNet.Constants.ReaderStatuses.DP_STATUS_NEED_CALIBRATION Then
                fpReader.Calibrate()
            ElseIf fpReader.Status.Status <> DPUruNet.Constants.ReaderStatuses.DP_STATUS_READY Then
                Me.BeginInvoke(Sub() MessageBox.Show("Device not ready.  Try again."))
            Else
                ' Captures in ISO format at the reader's first supported resolution, with -1 as
                ' the timeout. The teardowns end a waiting capture with CancelCapture, which comes
                ' back as DP_QUALITY_CANCELED below.
                Dim resultCapture As DPUruNet.CaptureResult = fpReader.Capture(DPUruNet.Constants.Formats.Fid.ISO, DPUruNet.Constants.CaptureProcessing.DP_IMG_PROC_DEFAULT, -1, fpReader.Capabilities.Resolutions(0))
                If resultCapture.ResultCode <> DPUruNet.Constants.ResultCode.DP_SUCCESS Then
                    Me.BeginInvoke(Sub() MessageBox.Show("Capture failed."))
                    Me.BeginInvoke(Function()
                                       Me.Close()
                                       Return True
                                   End Function)
                    Exit While
                End If

                ' A cancelled capture ends the loop without a message, as the teardowns expect.
                If resultCapture.Quality = DPUruNet.Constants.CaptureQuality.DP_QUALITY_CANCELED Then
                    Exit While
                End If

                ' No finger or a timeout ends the loop after a message, so identification stays
                ' stopped until LoadFingerPrint starts a new thread.
                If resultCapture.Quality = DPUruNet.Constants.CaptureQuality.DP_QUALITY_NO_FINGER Or resultCapture.Quality = DPUruNet.Constants.CaptureQuality.DP_QUALITY_TIMED_OUT Then
                    Me.BeginInvoke(Sub() MessageBox.Show("Capture timed out."))
                    Exit While
                End If

                If resultCapture.Quality = DPUruNet.Constants.CaptureQuality.DP_QUALITY_FAKE_FINGER Then
                    Me.BeginInvoke(Sub() MessageBox.Show("Possible fake finger was detected.  Try again."))
                Else
                    ' The capture is shown on the UI thread as a copy scaled to pbPrint's size.
                    ' timer1_Tick clears it later.
                    Dim bmpCaptura As Bitmap = CreateBitmap(resultCapture.Data.Views(0).RawImage, resultCapture.Data.Views(0).Width, resultCapture.Data.Views(0).Height)
                    Me.BeginInvoke(Sub() pbPrint.Image = New Bitmap(bmpCaptura, pbPrint.Width, pbPrint.Height))
                    ' The template taken from this capture is what both lists are searched
                    ' against.
                    Dim resultConversion As DPUruNet.DataResult(Of DPUruNet.Fmd) = DPUruNet.FeatureExtraction.CreateFmdFromFid(resultCapture.Data, DPUruNet.Constants.Formats.Fmd.ISO)
                    If resultConversion.ResultCode <> DPUruNet.Constants.ResultCode.DP_SUCCESS Then
                        Me.BeginInvoke(Sub() MessageBox.Show("Could not create Fmd.  Try again."))
                    Else
                        Me.BeginInvoke(Function()
                                           lblInfo.Text = "Identificando ..."
                                           Return True
                                       End Function)
                        ' The first-finger list is searched first. A match there logs in and
                        ' starts the next loop pass, and only a miss falls through to the
                        ' second-finger list.
                        If fmdListPrint1.Count > 0 Then

                            ' Both searches use the same threshold and ask for at most 4
                            ' candidates.
                            identifyResult = DPUruNet.Comparison.Identify(resultConversion.Data, 0, fmdListPrint1, 21475, 4)
                            If identifyResult.ResultCode <> DPUruNet.Constants.ResultCode.DP_SUCCESS Then
                                Me.BeginInvoke(Sub() MessageBox.Show("Identification failure."))
                                Me.BeginInvoke(Function()
                                                   lblInfo.Text = "Identificar Digital"
                                                   timer1.Tag = "Identificar Digital"
                                                   timer1.Enabled = True
                                                   Return True
                                               End Function)
                                Continue While
                            Else
                                ' Indexes(0)(0) is the position of the best candidate in
                                ' fmdListPrint1, and the same position in userIdList1 gives its
                                ' login name.
                                If identifyResult.Indexes.Length >= 1 Then
                                    Me.BeginInvoke(Function()
                                                       lblInfo.BackColor = Color.LightGreen
                                                       ' The login name is written to lblInfo first and
                                                       ' then read back from it as the argument to LogIn,
                                                       ' all on the UI thread.
                                                       lblInfo.Text = userIdList1(identifyResult.Indexes(0)(0))
                                                       Try
                                                           LogIn(lblInfo.Text)
                                                       Catch ex As Exception
                                                           MessageBox.Show(Properties.TrataErro(New Exception(ex.Message + " - IdentifyThread")))
                                                       End Try
                                                       timer1.Tag = "Identificar Digital"
                                                       timer1.Enabled = True
                                                       Return True
                                                   End Function)
                                    ' After a match the thread waits a second and starts the next
                                    ' loop pass. If LogIn has stopped identification by then, the
                                    ' flag is False and the loop ends.
                                    Threading.Thread.Sleep(1000)
                                    Continue While
                                End If
                            End If
                        End If
                        ' An empty second-finger list, or no match in it, shows "Não Identificado"
                        ' in red and starts timer1 to reset the label.
                        If fmdListPrint2.Count > 0 Then
                            identifyResult = DPUruNet.Comparison.Identify(resultConversion.Data, 0, fmdListPrint2, 21475, 4)

                            If identifyResult.ResultCode <> DPUruNet.Constants.ResultCode.DP_SUCCESS Then
                                Me.BeginInvoke(Sub() MessageBox.Show("Identification failure."))
                            Else
                                ' The second-finger search, unlike the first, reports a miss
                                ' itself.
                                If identifyResult.Indexes.Length = 0 Then
                                    Me.BeginInvoke(Function()
                                                       lblInfo.BackColor = Color.Red
                                                       lblInfo.Text = "Não Identificado"
                                                       timer1.Tag = "Identificar Digital"
                                                       timer1.Enabled = True
                                                       Return True
                                                   End Function)
                                    Threading.Thread.Sleep(1000)
                                Else
                                    ' A match here is read from userIdList2 in the same way as the
                                    ' first list.
                                    If identifyResult.Indexes.Length >= 1 Then
                                        Me.BeginInvoke(Function()
                                                           lblInfo.BackColor = Color.LightGreen
                                                           lblInfo.Text = userIdList2(identifyResult.Indexes(0)(0))
                                                           Try
                                                               LogIn(lblInfo.Text)
                                                           Catch ex As Exception
                                                               MessageBox.Show(Properties.TrataErro(New Exception(ex.Message + " - IdentifyThread")))
                                                           End Try
                                                           Return True
                                                       End Function)
                                        Threading.Thread.Sleep(1000)
                                    End If
                                End If
                            End If
                        Else
                            ' This branch is reached when fmdListPrint2 is empty, whatever the
                            ' first search found.
                            Me.BeginInvoke(Function()
                                               lblInfo.BackColor = Color.Red
                                               lblInfo.Text = "Não Identificado"
                                               timer1.Tag = "Identificar Digital"
                                               timer1.Enabled = True
                                               Return True
                                           End Function)
                        End If


                    End If
                End If
            End If
        End While
        ' Close reader resource
        fpReader.Dispose()
        ' Clearing the field tells the teardowns that no reader is left to cancel.
        fpReader = Nothing
    End Sub

    ''' <summary>
    ''' Loads every fingerprint template with its login name into the parallel lists, then starts
    ''' IdentifyThread. With "internet" the templates come from the service for the current
    ''' __Parametros.CodFederacao; otherwise they come from the local game database.
    ''' </summary>
    Private Sub LoadFingerPrint()
        Try
            Dim cUsuario As New GALRANIA.Dados.csUsuario
            Dim csUsu As New GALRANIA.Dados.csUsuarioFields
            Dim strDigital As String = String.Empty
            ' Rows from the service hold each template as Base64 of ASCII-encoded XML, decoded
            ' here before Fmd.DeserializeXml. Templates from the local database are already XML.
            If LCase(cmbBanco.Text) = "internet" Then
                Dim ws As ConexaoSqlServer.wsConexaoMMSoapClient = SetProxyWS(New ConexaoSqlServer.wsConexaoMMSoapClient)
                Dim dtUsuarios As Data.DataTable = ws.ConsultaUsuarioGeral(((((Date.Now.Year - 356) + Date.Now.Day * 5) - 150) * 115).ToString + "__pkey", __Parametros.CodFederacao)
                If Not IsNothing(dtUsuarios) Then
                    For Each dr As Object In dtUsuarios.Rows
                        ' Each finger is added only when its field is not empty, and the template
                        ' and the login name go into their lists together to keep the positions
                        ' aligned.
                        If dr("dsc_digital_dedo1") <> String.Empty Then
                            strDigital = System.Text.Encoding.ASCII.GetString(Convert.FromBase64String(dr("dsc_digital_dedo1")))
                            fmdListPrint1.Add(DPUruNet.Fmd.DeserializeXml(strDigital))
                            userIdList1.Add(dr("nom_acesso"))
                        End If
                        If dr("dsc_digital_dedo2") <> String.Empty Then
                            strDigital = System.Text.Encoding.ASCII.GetString(Convert.FromBase64String(dr("dsc_digital_dedo2")))
                            fmdListPrint2.Add(DPUruNet.Fmd.DeserializeXml(strDigital))
                            userIdList2.Add(dr("nom_acesso"))
                        End If
                    Next
                End If
            Else
                ' The local query takes only users with both fingers stored. The empty checks
                ' below still decide which lists each user goes into.
                For Each csUsu In cUsuario.GetDetail("dsc_digital_dedo1 is not null and dsc_digital_dedo2 is not null")
                    If csUsu.DSCDIGITALDEDO1 <> String.Empty Then
                        strDigital = csUsu.DSCDIGITALDEDO1
                        fmdListPrint1.Add(DPUruNet.Fmd.DeserializeXml(strDigital))
                        userIdList1.Add(csUsu.NOMACESSO)
                    End If
                    If csUsu.DSCDIGITALDEDO2 <> String.Empty Then
                        strDigital = csUsu.DSCDIGITALDEDO2
                        fmdListPrint2.Add(DPUruNet.Fmd.DeserializeXml(strDigital))
                        userIdList2.Add(csUsu.NOMACESSO)
                    End If
                Next
            End If
            ' The flag must be True before Start, or the new thread would leave its loop at once.
            bContinueIdentify = True
            threadIdentify = New System.Threading.Thread(AddressOf IdentifyThread)
            ' A background thread does not keep the process alive when the application exits.
            threadIdentify.IsBackground = True
            threadIdentify.Start()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Used as a one-shot timer: it resets lblInfo to the text kept in Tag, clears the fingerprint
    ''' image and turns itself off until IdentifyThread enables it again.
    ''' </summary>
    Private Sub timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timer1.Tick
        Try
            lblInfo.BackColor = Color.Transparent
            lblInfo.Text = timer1.Tag
            pbPrint.Image = Nothing
            timer1.Enabled = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Turns the reader's 8-bit grayscale image, one byte per pixel in rows, into a 24-bit RGB
    ''' bitmap. It returns Nothing if anything fails.
    ''' </summary>
    Private Function CreateBitmap(ByVal bytes() As Byte, ByVal width As Integer, ByVal height As Integer) As Bitmap
        Try
            ' Each gray byte is repeated as the three colour bytes of one pixel, so the buffer is
            ' three times as long and the image looks gray.
            Dim rgbbytes(bytes.Length * 3 - 1) As Byte
            For i As Integer = 0 To bytes.Length - 1
                rgbbytes(i * 3) = bytes(i)
                rgbbytes(i * 3 + 1) = bytes(i)
                rgbbytes(i * 3 + 2) = bytes(i)
            Next
            Dim bmp As New Bitmap(width, height, Imaging.PixelFormat.Format24bppRgb)
            Dim bmpData As Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), Imaging.ImageLockMode.WriteOnly, Imaging.PixelFormat.Format24bppRgb)
            ' Rows are copied one at a time because Stride can be wider than width * 3. For a
            ' width of 357 each row carries 1071 bytes, but Stride is padded up to 1072.
            For i As Integer = 0 To bmp.Height - 1
                Dim p As IntPtr = New IntPtr(bmpData.Scan0.ToInt64() + bmpData.Stride * i)
                System.Runtime.InteropServices.Marshal.Copy(rgbbytes, i * bmp.Width * 3, p, bmp.Width * 3)
            Next
            bmp.UnlockBits(bmpData)
            Return bmp
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ' A finger identified by IdentifyThread logs in through the service's biometric login, which takes no
    ' password (as the offline path takes the stored one); its user table goes in a DataSet like LogIN's.
    Private Function LogINDigital(ByVal dt As DataTable) As DataSet
        ' Copy is used because a DataTable can belong to only one DataSet. A Nothing table gives
        ' an empty DataSet, which LogInInternet treats as no answer and falls through to the next
        ' service.
        Dim ds As New DataSet
        If Not IsNothing(dt) Then ds.Tables.Add(dt.Copy())
        Return ds
    End Function

    Private Sub llEsqueciMinhaSenha_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llEsqueciMinhaSenha.LinkClicked
        '' Não há implementações
    End Sub

    ''' <summary>
    ''' Opens the proxy settings as a dialog. The update check's error message tells users to set
    ''' these settings and restart.
    ''' </summary>
    Private Sub lblProxy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblProxy.Click
        Try
            Dim frmConfig As New frmProxy(Me)

            frmConfig.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message + " - lblProxy_Click - linha: " + Erl.ToString)))
        End Try
    End Sub

End Class
