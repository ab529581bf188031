' Main MDI window of the desktop client: it checks the running version against the newest
' published one, shows the toolbar panel for the mode in use, and opens child windows and dialogs
' for games, validation, transfer, fingerprints and the bordero. A global flag in
' MGlobal.__Parametros (IndInternet) picks between online mode, which goes through web-service
' proxies, and offline mode, which reads the local database through the GALRANIA.Dados classes.
' Load calls CarregarSistemas, which calls VerificaVersao, so a version-check failure stops the
' rest of Load and is shown as one message. The constructor must receive the access form, because
' the version check reads the running version from it.
Imports System.ServiceModel
Imports GALRANIA.Dados
Imports CalroLix.ConexaoSqlServer
Imports GALRANIA
Imports GALRANIA.Tools

Public Class frmPrincipalSistema
    ''' <summary>
    ''' Access form passed to the constructor; VerificaVersao reads the running version from it, so
    ''' it must be set before Load fires.
    ''' </summary>
    Private frmAc As frmAcesso

    ''' <summary>
    ''' Compares the running version with the newest known version and, if the running one is older
    ''' and its history record says it is no longer supported, warns the user and disables both
    ''' toolbar panels. When the running version is equal or newer, nothing happens.
    ''' </summary>
    Private Sub VerificaVersao()
        Try
            ' A version string with fewer than four parts leaves Build and Revision at -1, and
            ' such a version matches no four-part history row below.
            Dim VersaoAtual As New Version(frmAc.RetornaVersao.ToString)

            If MGlobal.__Parametros.IndInternet Then 'VERIFICAÇÃO DE VERSAO PELO WS ONLINE

                Dim server = MMProxy.SetProxyWS(New wsConexaoMMSoapClient)
                ' The first argument is a key built from the current year and day, so it changes
                ' from day to day; Load sends the same expression to LogUltimoAcesso.
                Dim dtVer As DataTable = server.ConsultaVersao(((DateTime.Now.Year - 356) + (DateTime.Now.Day * 5) - 150) * 115 & "__pkey")
                ' The first column of the first row is taken as the newest version. An empty table
                ' or a malformed string throws here and is rethrown by the Catch.
                Dim UltimaVersao As New Version(dtVer.Rows(0).Item(0))

                If UltimaVersao = VersaoAtual Then Exit Sub

                If VersaoAtual < UltimaVersao Then
                    Dim v As Version = VersaoAtual
                    ' Looks through the returned history for the row of the running version and
                    ' reads its support flag. If no row matches, no warning is shown.
                    For Each V1 In dtVer.Rows
                        'pegano dados no historico da versao
                        If V1("num_major") = v.Major And V1("num_minor") = v.Minor And V1("num_revision") = v.Revision And V1("num_build") = v.Build Then
                            If Not CBool(V1("ind_suporte")) Then
                                MessageBox.Show("Esta versão do eSumula não possui mais suporte." + vbCrLf + "Por favor, reinicie o aplicativo para realizar a atualiação automática, ou vá no site da sua federação para fazer o download da ultima versão.", "eSumula desatualizado.", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                                pnlTop.Enabled = False
                                pnlTop2.Enabled = False
                            End If
                        End If
                    Next
                    v = Nothing
                End If
            Else 'VERIFICAÇÃO DE VERSAO PELO ACESSO DIRETO AO DB

                Dim hvDAO As New csHistoricoversao
                Dim listaHV As List(Of GALRANIA.Dados.csHistoricoversaoFields) = hvDAO.GetDetail(String.Empty)
                ' The highest primary key is treated as the latest release, not the highest
                ' version number. Max throws on an empty history list.
                Dim MaiorCodHV As Integer = (From HV As csHistoricoversaoFields In listaHV
                                             Select HV.PKCODHISTORICOVERSAO).Max
                ' Loads that record into hvDAO's own properties, which the next line reads.
                hvDAO.GetDetail(MaiorCodHV)
                Dim UltimaVersao As New Version(hvDAO.NUMMAJOR, hvDAO.NUMMINOR, hvDAO.NUMBUILD, hvDAO.NUMREVISION)

                If UltimaVersao = VersaoAtual Then Exit Sub

                If VersaoAtual < UltimaVersao Then
                    ' The query is deferred, so the full history is fetched again when it is
                    ' enumerated on the next line.
                    Dim HistoricoModificado = From history In hvDAO.GetDetail(String.Empty)
                                         Where history.NUMMAJOR = VersaoAtual.Major And history.NUMMINOR = VersaoAtual.Minor And history.NUMBUILD = VersaoAtual.Build And history.NUMREVISION = VersaoAtual.Revision
                                         Select history.PKCODHISTORICOVERSAO

                    ' If no history row matches the running version, ElementAtOrDefault gives 0
                    ' and key 0 is loaded.
                    hvDAO.GetDetail(HistoricoModificado.ElementAtOrDefault(0))
                    If Not hvDAO.INDSUPORTE Then
                        MessageBox.Show("Esta versão do eSumula não possui mais suporte." + vbCrLf + "Por favor, reinicie o aplicativo para realizar a atualiação automática, ou vá no site da sua federação para fazer o download da ultima versão.", "eSumula desatualizado.", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                        pnlTop.Enabled = False
                        pnlTop2.Enabled = False
                    End If
                End If

            End If
        Catch ex As Exception
            ' Rethrows only the inner message when there is one, so callers see the underlying
            ' cause's text but not the original exception type.
            If ex.InnerException IsNot Nothing Then
                Throw New Exception(ex.InnerException.Message.ToString)
            Else
                Throw New Exception(ex.Message)
            End If
        End Try
    End Sub


    ''' <summary>
    ''' The transfer button is enabled before loading, so it stays enabled even if carregarJogos
    ''' throws.
    ''' </summary>
    Private Sub btnCarregarJogos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCarregarJogos.Click
        Try
            Me.btnTransferirJogo.Enabled = True
            Me.carregarJogos()
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - btnCarregarJogos_Click - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Opens a fresh game list as an MDI child and refreshes the MDI background. Existing child
    ''' windows that have no MDI children of their own are closed first, so repeated calls do not
    ''' stack game lists.
    ''' </summary>
    Public Sub carregarJogos()
        Try
            For Each form As Form In Me.MdiChildren
                If form.MdiChildren.Count = 0 Then
                    form.Close()
                End If
            Next
            Dim frm As New frmListarJogos
            frm.MdiParent = Me
            frm.Show()
            ' Offsets the child by half of this window's size beyond 1000 by 490. For a 1600 by
            ' 900 window the child goes to (300, 205).
            frm.Location = New Point(((Me.Width - 1000) / 2), (Me.Height - 490) / 2)
            Me.AlterarCor()
        Catch ex As Exception
            Throw New Exception(Properties.TrataErro(New Exception(ex.Message & " - carregarJogos - linha: " & Erl)))
        End Try
    End Sub
    ''' <summary>
    ''' Hand cursor while over the load-games button, reset on leave.
    ''' </summary>
    Private Sub button3_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCarregarJogos.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub button3_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCarregarJogos.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Closes a new, separate access-form instance, not the one kept in frmAc.
    ''' </summary>
    Private Sub frmPrincipalSistema_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        Dim frm = New frmAcesso
        frm.Close()
    End Sub

    Private Sub VoltarAcesso()
       ' Restarting the application is how the user returns to the access screen. Under Mono the hidden
       ' access screen keeps this process alive after Restart, so it is ended here.
       Application.Restart()
       Environment.Exit(0)
    End Sub
    ''' <summary>
    ''' In online mode a single confirmation leads back to the access screen. In offline mode the
    ''' current game is loaded before the question is asked, so a failed load shows the error
    ''' message instead.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Try
            If MGlobal.__Parametros.IndInternet Then
                If MessageBox.Show("Deseja realmente sair do sistema?", "Encerrando sistema", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    VoltarAcesso()
                End If
            Else
                Dim vJogo As New csJogo
                vJogo.GetDetail(__Parametros.CodJogo)
                If MessageBox.Show("Deseja realmente sair do sistema?", "Encerrando sistema", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' No finish date means a game still in progress, so leaving needs a second
                    ' confirmation.
                    If vJogo.DATTERMINO = DateTime.MinValue Then
                        If MessageBox.Show("O jogo não foi finalizado. Deseja sair?", "Jogo em Andamento", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                            VoltarAcesso()
                        End If
                    Else
                        VoltarAcesso()
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - btnSair_Click - linha: " & Erl)))
        End Try
    End Sub
    ''' <summary>
    ''' Runs the version check and panel setup first. After that, offline mode reads the game's
    ''' validation state and sets bordero visibility, while online mode logs the user's last access
    ''' through the web service.
    ''' </summary>
    Private Sub frmPrincipalSistema_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            CarregarSistemas()
            If Not MGlobal.__Parametros.IndInternet Then
                Dim Jogo As New GALRANIA.Dados.csJogo
                Dim vListaJogo = Jogo.GetDetail(String.Empty)
                ' Filters the full local game list down to the configured game code.
                Dim vJogo = From Jogo1 In vListaJogo
                            Where (Jogo1.PKCODJOGO = MGlobal.__Parametros.CodJogo)
                            Select Jogo1.DATUPLOAD, Jogo1.CODUSUARIOVALIDACAOOFICIAL, Jogo1.PKCODJOGO

                If vJogo.Count > 0 Then
                    ' SumulaValidada becomes true when an official's validating user code is
                    ' recorded or the flag was already set. This block never sets it back to
                    ' false.
                    If vJogo(0).CODUSUARIOVALIDACAOOFICIAL <> 0 Or MGlobal.__Parametros.SumulaValidada Then
                        MGlobal.__Parametros.SumulaValidada = True
                    End If
                End If
                ' The bordero button is shown only for modality code 1, and only in offline mode.
                If MGlobal.__Parametros.CodModalidade = 1 Then
                    Me.btnBordero.Visible = True
                Else
                    Me.btnBordero.Visible = False
                End If
            Else
                ' Without a connection, Load ends here and no access is logged.
                If Not MRelatoriosBasquete.VerificaConexaoInternet() Then
                    Exit Sub
                End If
                ' Federation code 10 uses its own proxy setup and client type. Every other
                ' federation goes through the default client, and both send the same daily key and
                ' user code.
                If MGlobal.__Parametros.CodFederacao = 10 Then
                    Dim server = MMProxy.SetProxyWSFMF(New wsConexaoCYRERO.wsConexaoMMSoapClient)
                    server.LogUltimoAcesso(((DateTime.Now.Year - 356) + (DateTime.Now.Day * 5) - 150) * 115 & "__pkey", MGlobal.__Parametros.CodUsuario)
                Else
                    Dim server = MMProxy.SetProxyWS(New wsConexaoMMSoapClient)
                    server.LogUltimoAcesso(((DateTime.Now.Year - 356) + (DateTime.Now.Day * 5) - 150) * 115 & "__pkey", MGlobal.__Parametros.CodUsuario)

                End If
            End If
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - frmPrincipalSistema_Load - linha: " & Erl)))
        End Try
    End Sub
    ''' <summary>
    ''' Runs VerificaVersao first, so a version-check exception skips the panel switch and the user
    ''' label. pnlTop2 is the online toolbar and pnlTop the offline one, and the version check may
    ''' already have disabled both.
    ''' </summary>
    Public Sub CarregarSistemas()
        Try
            Me.VerificaVersao()
            If MGlobal.__Parametros.IndInternet Then
                Me.pnlTop2.Visible = True
                Me.pnlTop.Visible = False
            Else
                Me.pnlTop2.Visible = False
                Me.pnlTop.Visible = True
            End If
            Me.lblUsuarioLogado.Text = MGlobal.__Parametros.NomUsuario
        Catch ex As Exception
            Throw New Exception(Properties.TrataErro(New Exception(ex.Message & " - CarregarSistemas - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' MdiClient is the control that hosts the MDI children, so this recolors the area behind them.
    ''' It is called after each child window is opened.
    ''' </summary>
    Private Sub AlterarCor()
        Try
            For Each ctrl As Control In Me.Controls
                If TypeOf ctrl Is MdiClient Then
                    ctrl.BackColor = System.Drawing.ColorTranslator.FromHtml("#2F2F2F")
                    'AQUI É TROCADO A COR DO SCREEN 
                End If
            Next
        Catch ex As Exception
            Throw New Exception(Properties.TrataErro(New Exception(ex.Message & " - AlterarCor - linha: " & Erl)))
        End Try
    End Sub

    Private Sub btnValidarSumula_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidarSumula.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub btnValidarSumula_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidarSumula.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Opens the bordero as a modal dialog; nothing on this form changes afterward.
    ''' </summary>
    Private Sub btnBordero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBordero.Click
        Try
            Dim frm As New FrmBordero
            frm.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - btnBordero_Click - linha: " & Erl)))
        End Try
    End Sub

    Private Sub btnBaixarJogo_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBaixarJogo.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub btnBaixarJogo_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBaixarJogo.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Unlike carregarJogos, this does not close existing children first, so each click adds
    ''' another game list.
    ''' </summary>
    Private Sub btnBaixarJogo_Click(sender As Object, e As EventArgs) Handles btnBaixarJogo.Click
        Try
            Dim frm As New frmListarJogos
            frm.MdiParent = Me
            frm.Show()
            ' Placed as carregarJogos does: Mono does not center an MDI child (CenterScreen) in the MDI area.
            frm.Location = New Point(((Me.Width - 1000) / 2), (Me.Height - 490) / 2)
            Me.AlterarCor()
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - btnBaixarJogo_Click - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Once the modal validation dialog returns, the game list is rebuilt through carregarJogos,
    ''' which also closes the older list windows.
    ''' </summary>
    Private Sub btnValidarSumula_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnValidarSumula.Click
        Try
            Dim frm As New frmValidacao
            frm.Owner = Me
            frm.ShowDialog()
            Me.carregarJogos()
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - btnValidarSumula_Click - linha: " & Erl)))
        End Try
    End Sub
    ''' <summary>
    ''' Modal export dialog owned by this form.
    ''' </summary>
    Private Sub btnTransferirJogo_Click(sender As Object, e As EventArgs) Handles btnTransferirJogo.Click
        Try
            Dim frm As New frmExportarDados
            frm.Owner = Me
            frm.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - btnTransferirJogo_Click - linha: " & Erl)))
        End Try
    End Sub
    Private Sub btnTransferirJogo_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransferirJogo.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub btnTransferirJogo_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransferirJogo.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Minimizes the main window.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' The same fingerprint form is opened with the argument "Jogo" here and "Internet" from
    ''' btnInsereDigital.
    ''' </summary>
    Private Sub btnDigital_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDigital.Click
        Try
            Dim frm As New frmInsereDigital("Jogo")
            frm.Owner = Me
            frm.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - btnDigital_Click - linha: " & Erl)))
        End Try
    End Sub
    Private Sub btnDigital_MouseEnter(sender As Object, e As EventArgs) Handles btnDigital.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub btnDigital_MouseLeave(sender As Object, e As EventArgs) Handles btnDigital.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Online-panel counterpart of btnDigital_Click, which passes "Internet" instead of "Jogo".
    ''' </summary>
    Private Sub btnInsereDigital_Click(sender As Object, e As EventArgs) Handles btnInsereDigital.Click
        Try
            Dim frm As New frmInsereDigital("Internet")
            frm.Owner = Me
            frm.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - btnDigital_Click - linha: " & Erl)))
        End Try
    End Sub
    Private Sub btnInsereDigital_MouseEnter(sender As Object, e As EventArgs) Handles btnInsereDigital.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub btnInsereDigital_MouseLeave(sender As Object, e As EventArgs) Handles btnInsereDigital.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnVideo_Click(sender As Object, e As EventArgs) Handles btnVideo.Click

    End Sub

    ''' <summary>
    ''' InitializeComponent runs before the access form is stored; frmAc is read only later, from
    ''' Load.
    ''' </summary>
    Public Sub New(ByRef frm As frmAcesso)
        Me.InitializeComponent()
        frmAc = frm
    End Sub

    ''' <summary>
    ''' Picks the role passed to the game-management window: OFICIAL when an official code is set,
    ''' otherwise ADMINISTRADOR when the administrator flag is on, otherwise an empty string. The
    ''' official role takes priority over the administrator flag.
    ''' </summary>
    Private Sub btnGerenciamentoJogos_Click(sender As Object, e As EventArgs) Handles btnGerenciamentoJogos.Click
        Try
            Dim Papel As String = String.Empty
            If Not IsNothing(MGlobal.__Parametros.CodOficial) And MGlobal.__Parametros.CodOficial <> 0 Then
                Papel = "OFICIAL"
            ElseIf MGlobal.__Parametros.IndAdministrador Then
                Papel = "ADMINISTRADOR"

            End If
            Dim frm As New frmGerenciaJogo(Me, Papel)
            frm.MdiParent = Me
            frm.Show()
            ' Same placement arithmetic as carregarJogos, applied after Show.
            frm.Location = New Point(((Me.Width - 1000) / 2), (Me.Height - 490) / 2)
        Catch ex As Exception
            MessageBox.Show(Properties.TrataErro(New Exception(ex.Message & " - btnGerenciamentoJogos_Click - linha: " & Erl)))
        End Try

    End Sub
End Class
