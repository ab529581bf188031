' Lets a user sign off one team's pre-sumula for the current game, either by typing a login and
' password or by placing an enrolled finger on a DigitalPersona reader. The constructor resolves
' the team. LoadFingerPrint then fills two pairs of parallel template and login lists and starts
' IdentifyThread, which captures prints in a loop. On a match, IdentifyThread marshals to the UI
' thread to fill the password and call LogIn. LogIn checks the credentials, decides whether the
' user is this game's coach, referee or captain, and if allowed records the user as validator of
' side A or side B. After a confirmed validation the reader is stopped, and closing the form
' refreshes the game list that owns it.
Imports GALRANIA.Dados
Imports GALRANIA.Tools.Properties
Imports DPUruNet
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices

Imports CalroLix.Tabelas
Public Class frmValidarPreSumula


#Region "Variáveis"

    Dim filiado As Integer = 0 'Codigo da filiação
    ''' <summary>
    ''' Compared in LogIn with the game's CODEQUIPEA to decide which side's validator field is
    ''' written.
    ''' </summary>
    Dim equipe As Integer = 0 'Codigo da equipe que será validada

    'Fingerprint variables
    Dim fmdListPrint1 As New List(Of Fmd)
    ''' <summary>
    ''' Each template list is kept in step with the login list of the same number, because
    ''' LoadFingerPrint appends to both together. So an index returned by Comparison.Identify over
    ''' fmdListPrint1 picks the login in userIdList1, and likewise for the second finger.
    ''' </summary>
    Dim fmdListPrint2 As New List(Of Fmd)
    Dim userIdList1 As New List(Of String)
    Dim userIdList2 As New List(Of String)
    ''' <summary>
    ''' Shared by the UI thread and IdentifyThread. IdentifyThread reassigns it, and the success
    ''' path in LogIn cancels and disposes it.
    ''' </summary>
    Dim fpReader As Reader
    Dim threadIdentify As Threading.Thread
    ''' <summary>
    ''' Loop flag for IdentifyThread. It is set True just before the thread starts and False once a
    ''' validation is confirmed, so the loop ends after the pending capture is cancelled.
    ''' </summary>
    Dim bContinueIdentify As Boolean

#End Region

#Region "Construtor"

    ''' <summary>
    ''' time is the team's primary key. All team data is derived from it here, and the fingerprint
    ''' capture starts before the form is shown.
    ''' </summary>
    Public Sub New(ByVal time As Integer)

        ' Esta chamada é exigida pelo designer.
        InitializeComponent()

        equipe = time

        Dim cTime As New GALRANIA.Dados.csTime
        ' Loads every team and filters in memory. The first result's fields are read without a
        ' check, so the code must match an existing team.
        Dim oTimeFilial = From Ti In cTime.GetDetail(String.Empty) Where Ti.PKCODTIME = time Select Ti.NOMTIME, Ti.CODFILIADO
        filiado = oTimeFilial(0).CODFILIADO
        lblEquipe.Text = oTimeFilial(0).NOMTIME

        'Código de leitor de dedo
        'para validar a ficha
        Try
            ' Only the first connected reader is used. If this lookup fails, the empty Catch
            ' swallows the error and the form works with typed credentials only.
            fpReader = ReaderCollection.GetReaders().Item(0)
            If Not IsNothing(fpReader) Then
                LoadFingerPrint()
            End If
        Catch ex As Exception

        End Try

        ' Modality 5 hides both warning labels, and the same modality code also narrows who may
        ' validate in LogIn.
        If __Parametros.CodModalidade = 5 Then
            lblAviso1.Visible = False
            lblAviso2.Visible = False
        End If

    End Sub

#End Region

#Region "Comandos"

    ''' <summary>
    ''' Cancela a validação da pré-sumula
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Valida a pré-sumula
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnValidar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidar.Click
        Try
            ' Both fields must be filled before LogIn runs. Each missing one is reported and
            ' focused, and nothing else happens.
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

            Me.Cursor = Cursors.WaitCursor
            ' LogIn rethrows its errors wrapped with a method tag, so they surface in this Catch
            ' as a message box.
            Call LogIn()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnValidar_Click - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' regras de Logon na validação
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LogIn(Optional ByVal login As String = "")
        Dim Lv_Step As Integer
        Try

            ' When a login argument is passed, it overwrites the text box after this step, so a
            ' name supplied by the fingerprint path only gets its single quotes doubled.
            ValidateInput()

            Dim Security As New GALRANIA.Security
            Dim oUsuario As New GALRANIA.Dados.csUsuario
            Dim oTime As New GALRANIA.Dados.csTime
            If login <> String.Empty Then
                txtLogin.Text = Replace(login, "'", "''")
            End If
            Dim Lo_Jogo As New GALRANIA.Dados.csJogo
            Lo_Jogo.GetDetail(__Parametros.CodJogo)
            Dim Lv_By As String = String.Empty

            ' The user lookup is limited to the game's federation when it has one, otherwise to
            ' its confederation, otherwise it is unrestricted. For example, a CODFEDERACAO of 3
            ' appends " and cod_federacao = 3" to the filter.
            If Lo_Jogo.CODFEDERACAO <> 0 Then
                Lv_By = " and cod_federacao = " & Lo_Jogo.CODFEDERACAO
            ElseIf Lo_Jogo.CODCONFEDERACAO <> 0 Then
                Lv_By = " and cod_confederacao = " & Lo_Jogo.CODCONFEDERACAO
            End If

            ' Loads the team so its CODFILIADO can tie a coach or an athlete to this team further
            ' down.
            oTime.GetDetail(equipe)
            ' From here on only the first matching user, Lo_User(0), is used for the password and
            ' role checks.
            Dim Lo_User As List(Of GALRANIA.Dados.csUsuarioFields) = oUsuario.GetDetail("Nom_Acesso = '" & txtLogin.Text & "'" & Lv_By)
            Lv_Step = 30
            If Lo_User.Count = 0 Then
                Lv_Step = 40
                MessageBox.Show("Usuário não encontrado/Senha Incorreta.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtLogin.Text = String.Empty
                txtSenha.Text = String.Empty
                txtLogin.Focus()
                Lv_Step = 50
                Exit Sub
            End If

            'Valida senha
            Dim senhaMestra As String = MRelatoriosBasquete.GetSenhaMestra() 'Senha mestra para login
            ' The user is rejected only when the text matches neither the decrypted stored
            ' password nor the master password.
            If (txtSenha.Text <> Security.DecryptString(Lo_User(0).DSCSENHA)) And (txtSenha.Text <> senhaMestra) Then
                MessageBox.Show("Usuário não encontrado/Senha Incorreta.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtLogin.Text = String.Empty
                txtSenha.Text = String.Empty
                txtLogin.Focus()
                Exit Sub
            End If

            Dim oFuncaoTecnica As New GALRANIA.Dados.csFuncaotecnica
            Dim oFuncaoOficial As New GALRANIA.Dados.csFuncaooficial
            Dim Lb_Tecnico As Boolean = False
            Dim Lb_Atleta As Boolean = False
            Dim Lb_Oficial As Boolean = False

            ' Technical functions count as coach roles when their name matches one of the three
            ' spellings. If no such function exists, the coach check is skipped entirely.
            Dim Lo_FuncaoTecnica = oFuncaoTecnica.GetDetail("nom_funcao_tecnica like 'TECNICO' or nom_funcao_tecnica like 'TÉCNICO' or nom_funcao_tecnica like 'TREINADOR'")
            If Lo_FuncaoTecnica.Count > 0 Then
                ' A nonzero professional code converts to True, so only users linked to a
                ' professional get the coach check.
                If Lo_User(0).CODPROFISSIONALFILIADO Then
                    Dim oProfFiliado As New GALRANIA.Dados.csProfissionalfiliado
                    oUsuario.LimpaVar()

                    Dim oUserIn As List(Of csUsuarioFields) = oUsuario.GetDetail(String.Empty)
                    Dim oProfIn As List(Of csProfissionalfiliadoFields) = oProfFiliado.GetDetail(String.Empty)

                    ' Confirms that the login belongs to the current federation and that the
                    ' professional is affiliated with the team being validated. Like treats the
                    ' login text as a pattern, so characters such as * or ? in it act as
                    ' wildcards.
                    Dim oProfissional = From User In oUserIn Join PF In oProfIn _
                                    On User.CODPROFISSIONALFILIADO Equals PF.PKCODPROFISSIONALFILIADO _
                                    Where User.CODFEDERACAO = __Parametros.CodFederacao And _
                                    User.NOMACESSO Like txtLogin.Text _
                                        And PF.CODFILIADO = oTime.CODFILIADO _
                                    Select User.INDBLOQUEIO, User.INDADMINISTRADOR, User.ENDEMAIL, User.NOMACESSO

                    If oProfissional.Count > 0 Then
                        'Verifica se há escalação para o profissional
                        Dim oEscProfissional As New GALRANIA.Dados.csEscalacaoprofissional
                        ' The user qualifies as coach only if listed for this game under one of
                        ' the coach functions found above.
                        Dim Lo_EscProf = From EP In oEscProfissional.GetDetail(String.Empty) Where _
                                       EP.CODPROFISSIONALFILIADO = Lo_User(0).CODPROFISSIONALFILIADO _
                                       And EP.CODJOGO = __Parametros.CodJogo _
                                       And Lo_FuncaoTecnica.Exists(Function(F) F.PKCODFUNCAOTECNICA = EP.CODFUNCAOTECNICA) _
                                    Select EP
                        If Lo_EscProf.Count > 0 Then Lb_Tecnico = True
                    End If
                End If
            End If

            ' An official qualifies only when listed in this game's arbitration under a function
            ' flagged as referee.
            If Lo_User(0).CODOFICIAL Then
                Dim oEscOficial As New GALRANIA.Dados.csEscalaArbitragem
                Dim oOficial As New GALRANIA.Dados.csEscalaoficial
                If __Parametros.CodModalidade <> 5 Then
                    Dim Lo_EscOficial = From EO In oOficial.GetDetail(String.Empty) Join _
                                            EA In oEscOficial.GetDetail(String.Empty) On EO.CODESCALAARBITRAGEM Equals EA.PKCODESCALAARBITRAGEM _
                                            Join FO In oFuncaoOficial.GetDetail(String.Empty) On EO.CODFUNCAOOFICIAL Equals FO.PKCODFUNCAOOFICIAL _
                                            Where EO.CODESCALAARBITRAGEM = EA.PKCODESCALAARBITRAGEM And EO.CODOFICIAL = Lo_User(0).CODOFICIAL _
                                            And EA.CODJOGO = __Parametros.CodJogo And FO.INDARBITRO = True Select EO, EA

                    If Lo_EscOficial.Count > 0 Then Lb_Oficial = True
                Else
                    ' In modality 5, only official functions with priority 1 count, on top of the
                    ' referee flag.
                    Dim Lo_EscOficial = From EO In oOficial.GetDetail(String.Empty) Join _
                                            EA In oEscOficial.GetDetail(String.Empty) On EO.CODESCALAARBITRAGEM Equals EA.PKCODESCALAARBITRAGEM _
                                            Join FO In oFuncaoOficial.GetDetail(String.Empty) On EO.CODFUNCAOOFICIAL Equals FO.PKCODFUNCAOOFICIAL _
                                            Where EO.CODESCALAARBITRAGEM = EA.PKCODESCALAARBITRAGEM _
                                            And EO.CODOFICIAL = Lo_User(0).CODOFICIAL _
                                            And EA.CODJOGO = __Parametros.CodJogo _
                                            And FO.INDARBITRO = True _
                                            And FO.NUMPRIORIDADEOFICIAL = 1 Select EO, EA

                    If Lo_EscOficial.Count > 0 Then Lb_Oficial = True
                End If
            End If

            ' An athlete qualifies only when the athlete belongs to the team's affiliate and is
            ' listed as captain for this game.
            If Lo_User(0).CODATLETA Then
                Dim oAtleta As New GALRANIA.Dados.csAtleta
                oUsuario.LimpaVar()

                Dim oUserIn As List(Of csUsuarioFields) = oUsuario.GetDetail(String.Empty)
                Dim oATLIn As List(Of csAtletaFields) = oAtleta.GetDetail(String.Empty)

                Dim oJogador = From User In oUserIn Join ATL In oATLIn On User.CODATLETA _
                               Equals ATL.PKCODATLETA _
                               Where User.CODFEDERACAO = __Parametros.CodFederacao _
                               And User.NOMACESSO Like txtLogin.Text _
                               And ATL.CODFILIADO = oTime.CODFILIADO _
                               Select User.INDBLOQUEIO, User.INDADMINISTRADOR, User.ENDEMAIL, User.NOMACESSO
                If oJogador.Count > 0 Then
                    Dim oEscAtleta As New GALRANIA.Dados.csEscalacaojogo

                    Dim Lo_EscAtleta = From EJ In oEscAtleta.GetDetail(String.Empty) _
                    Where EJ.CODATLETA = Lo_User(0).CODATLETA And EJ.CODJOGO = __Parametros.CodJogo _
                                 And EJ.INDCAPITAO

                    If Lo_EscAtleta.Count > 0 Then Lb_Atleta = True
                End If
            End If

            ' Outside modality 5, any of coach, referee or captain is enough. In modality 5 only
            ' the referee check counts; for example, a captain there gets the no-permission
            ' message.
            If ((__Parametros.CodModalidade <> 5) And (Lb_Tecnico = True Or Lb_Oficial = True Or Lb_Atleta = True)) _
                Or (__Parametros.CodModalidade = 5 And Lb_Oficial = True) Then
                ' Reads the game's two team codes. A team that is not side A is treated as side B.
                Dim Lo_Equipe = From J In Lo_Jogo.GetDetail(String.Empty) _
                                                Where J.PKCODJOGO = __Parametros.CodJogo _
                                                Select J.CODEQUIPEA, J.CODEQUIPEB
                If Lo_Equipe(0).CODEQUIPEA = equipe Then
                    ' LimpaVar followed by a fresh GetDetail resets the game object, so Submit
                    ' works on a freshly loaded record with the validator set.
                    With Lo_Jogo
                        .LimpaVar()
                        .GetDetail(__Parametros.CodJogo)
                        .CODUSUARIOVALIDACAOEQUIPEA = Lo_User(0).PKCODUSUARIO
                        .Submit()
                    End With
                Else
                    With Lo_Jogo
                        .LimpaVar()
                        .GetDetail(__Parametros.CodJogo)
                        .CODUSUARIOVALIDACAOEQUIPEB = Lo_User(0).PKCODUSUARIO
                        .Submit()
                    End With
                End If

                ' The fingerprint loop is stopped only after the user confirms the message. The
                ' flag ends the loop, CancelCapture releases the blocking Capture, and Join waits
                ' up to 3 seconds for the thread before the form closes.
                If MessageBox.Show("Pré-Súmula da equipe " & lblEquipe.Text & " validada.", "Validação de Pré-Súmula", MessageBoxButtons.OK, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
                    Try
                        bContinueIdentify = False
                        If Not IsNothing(fpReader) Then
                            fpReader.CancelCapture()
                            fpReader.Dispose()
                        End If
                        If Not threadIdentify Is Nothing Then
                            threadIdentify.Join(3000)
                        End If
                    Catch ex As Exception

                    End Try
                    Me.Close()
                End If
            Else
                MessageBox.Show("Você não tem permissão para validar a súmula.", "Sem permissão", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' The fields are cleared after both the success path and the no-permission path.
            txtLogin.Text = ""
            txtSenha.Text = ""
        Catch ex As Exception
            Throw New Exception(TrataErro(New Exception(ex.Message & " - LogIn - linha: " & Erl)))
        End Try


    End Sub

    ''' <summary>
    ''' Each step lowercases the login again before deleting one token, so the result is all
    ''' lowercase. The deletions are plain substring removals, so "selectivo" becomes "ivo". The
    ''' last step doubles single quotes, turning "O'Neil" into "o''neil".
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
            Throw New Exception(TrataErro(New Exception(ex.Message & " - ValidateInput - linha: " & Erl)))
        End Try
    End Sub


    ''' <summary>
    ''' Hover feedback for both buttons: a hand cursor on enter and the default cursor on leave.
    ''' </summary>
    Private Sub btnCancelar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseEnter
        Cursor = Cursors.Hand
    End Sub

    Private Sub btnCancelar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseLeave
        Cursor = Cursors.Default
    End Sub

    Private Sub btnValidar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnValidar.MouseEnter
        Cursor = Cursors.Hand
    End Sub

    Private Sub btnValidar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnValidar.MouseLeave
        Cursor = Cursors.Default
    End Sub

#End Region

    Private Sub frmValidarPreSumula_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Calls CarregarJogo on the game list so a recorded validation appears there. Any failure,
        ' such as an owner that is neither kind of form, is shown rather than thrown.
        Try
            Dim fListarJogos As frmListarJogos = If(TypeOf Me.Owner Is frmListarJogos, Me.Owner, Me.Owner.ActiveMdiChild) 'Mono's ShowDialog makes the main window the owner
            fListarJogos.CarregarJogo()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - frmValidarPreSumula_FormClosed - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a background thread, so every message box and Close goes through BeginInvoke to the
    ''' UI thread. It opens the reader, then loops while bContinueIdentify: it checks device status,
    ''' captures an ISO image, extracts an ISO template, and searches the first-finger list and then
    ''' the second.
    ''' </summary>
    Private Sub IdentifyThread()
        Try
            ' The reader is fetched again here, replacing the reference taken in the constructor.
            fpReader = ReaderCollection.GetReaders().Item(0)
            If (fpReader Is Nothing) Then
                Me.BeginInvoke(Sub() MessageBox.Show("Could not enumerate sensor.  Please verify a DigitalPersona sensor is connected and try again."))
                Me.BeginInvoke(Function()
                                   Close()
                                   Return True
                               End Function)
                Exit Sub
            End If

            Dim ri As DPUruNet.Constants.ResultCode = Constants.ResultCode.DP_DEVICE_FAILURE
            ri = fpReader.Open(Constants.CapturePriority.DP_PRIORITY_COOPERATIVE)
            ' If the device cannot be opened, a message is shown and the whole form closes.
            If (ri <> Constants.ResultCode.DP_SUCCESS) Then
                Me.BeginInvoke(Function()
                                   MessageBox.Show("Failed to open device.  Please verify a DigitalPersona sensor is connected or is not in use by another application.")
                                   Close()
                                   Return True
                               End Function)
                Exit Sub
            End If

            Dim fmdList As New List(Of Fmd)

            While bContinueIdentify = True
                Dim result As IdentifyResult

                ' Status is polled on each pass. Busy or not-ready states only report and loop
                ' again, calibration is done in place, and a failed status query ends the loop and
                ' closes the form.
                ri = fpReader.GetStatus()
                If (ri <> Constants.ResultCode.DP_SUCCESS) Then
                    Me.BeginInvoke(Sub() MessageBox.Show("Capture failed."))
                    Me.BeginInvoke(Function()
                                       Close()
                                       Return True
                                   End Function)
                    Exit While
                ElseIf (fpReader.Status.Status = Constants.ReaderStatuses.DP_STATUS_BUSY) Then
                    Me.BeginInvoke(Sub() MessageBox.Show("Device Busy.  Try again."))
                ElseIf (fpReader.Status.Status = Constants.ReaderStatuses.DP_STATUS_NEED_CALIBRATION) Then
                    fpReader.Calibrate()
                ElseIf (fpReader.Status.Status <> Constants.ReaderStatuses.DP_STATUS_READY) Then
                    Me.BeginInvoke(Sub() MessageBox.Show("Device not ready.  Try again."))
                Else
                    'Aguardando digital
                    'Get Fid
                    Dim rc As CaptureResult = fpReader.Capture(Constants.Formats.Fid.ISO, Constants.CaptureProcessing.DP_IMG_PROC_DEFAULT, -1, fpReader.Capabilities.Resolutions(0))
                    ' Capture is called with a timeout of -1 and blocks until a finger arrives or
                    ' the capture is cancelled. A failed capture closes the form.
                    If (rc.ResultCode <> Constants.ResultCode.DP_SUCCESS) Then
                        Me.BeginInvoke(Sub() MessageBox.Show("Capture failed."))
                        Me.BeginInvoke(Function()
                                           Close()
                                           Return True
                                       End Function)
                        Exit While
                    End If
                    ' A cancelled quality is how CancelCapture from LogIn's success path ends the
                    ' loop quietly. No finger or a timeout also ends identification, after a
                    ' message.
                    If (rc.Quality = Constants.CaptureQuality.DP_QUALITY_CANCELED) Then
                        'canceled
                        Exit While
                    ElseIf (rc.Quality = Constants.CaptureQuality.DP_QUALITY_NO_FINGER Or rc.Quality = Constants.CaptureQuality.DP_QUALITY_TIMED_OUT) Then
                        'no finger
                        Me.BeginInvoke(Sub() MessageBox.Show("Capture timed out."))
                        Exit While
                    ElseIf (rc.Quality = Constants.CaptureQuality.DP_QUALITY_FAKE_FINGER) Then
                        Me.BeginInvoke(Sub() MessageBox.Show("Possible fake finger was detected.  Try again."))
                    Else
                        Dim bm As Bitmap = CreateBitmap(rc.Data.Views(0).RawImage, rc.Data.Views(0).Width, rc.Data.Views(0).Height)

                        Dim rcFmd As DataResult(Of Fmd) = FeatureExtraction.CreateFmdFromFid(rc.Data, Constants.Formats.Fmd.ISO)
                        ' A failed template extraction is only reported, and the loop captures
                        ' again.
                        If (rcFmd.ResultCode <> Constants.ResultCode.DP_SUCCESS) Then
                            Me.BeginInvoke(Sub() MessageBox.Show("Could not create Fmd.  Try again."))
                        Else
                            'Carrega digitais cadastradas
                            If fmdListPrint1.Count > 0 Then
                                ' Searches the first-finger templates with a fixed threshold of
                                ' 21475 and at most 4 candidates. Indexes(0)(0) is the position of
                                ' the best candidate and is used to look up the login in
                                ' userIdList1.
                                result = Comparison.Identify(rcFmd.Data, 0, fmdListPrint1, 21475, 4)

                                If (result.ResultCode <> Constants.ResultCode.DP_SUCCESS) Then
                                    Me.BeginInvoke(Sub() MessageBox.Show("Identification failure."))
                                    Continue While
                                End If

                                ' On a match, the UI thread fills the password from the user's
                                ' stored one and calls LogIn with that login, and the one-second
                                ' sleep spaces out the next capture. If the first finger has no
                                ' match, control falls through to the second list.
                                If (result.Indexes.Length >= 1) Then
                                    Me.BeginInvoke(Function()
                                                       txtSenha.Text = SenhaDigital(userIdList1(result.Indexes(0)(0)))
                                                       LogIn(userIdList1(result.Indexes(0)(0)))
                                                       Return True
                                                   End Function)
                                    Threading.Thread.Sleep(1000)
                                    Continue While
                                End If
                            End If

                            If fmdListPrint2.Count > 0 Then
                                result = Comparison.Identify(rcFmd.Data, 0, fmdListPrint2, 21475, 4)

                                If (result.ResultCode <> Constants.ResultCode.DP_SUCCESS) Then
                                    Me.BeginInvoke(Sub() MessageBox.Show("Identification failure."))
                                    Continue While
                                End If

                                ' With no match on the second finger either, the invoked function
                                ' does nothing, and the loop waits a second before capturing
                                ' again.
                                If (result.Indexes.Length = 0) Then
                                    Me.BeginInvoke(Function()
                                                       Return True
                                                   End Function)
                                    Threading.Thread.Sleep(1000)
                                    Continue While
                                End If

                                If (result.Indexes.Length >= 1) Then
                                    Me.BeginInvoke(Function()
                                                       txtSenha.Text = SenhaDigital(userIdList2(result.Indexes(0)(0)))
                                                       LogIn(userIdList2(result.Indexes(0)(0)))
                                                       Return True
                                                   End Function)
                                    Threading.Thread.Sleep(1000)
                                    Continue While
                                End If
                            Else
                                ' This Else belongs to the second-list check: without
                                ' second-finger templates, the pass ends with no action.
                                Me.BeginInvoke(Function()
                                                   Return True
                                               End Function)
                            End If
                        End If
                    End If
                End If
            End While

            ' Reached once the loop ends. The empty Catch also silences reader or identification
            ' errors, which simply stop fingerprint capture.
            fpReader.Dispose()
            fpReader = Nothing
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Builds the in-memory template lists that IdentifyThread searches, then starts that thread.
    ''' Any exception while loading skips the thread start, which leaves identification off.
    ''' </summary>
    Private Sub LoadFingerPrint()
        Try
            Dim oUser As New GALRANIA.Dados.csUsuario
            Dim User As New GALRANIA.Dados.csUsuarioFields
            Dim fmdString As String = String.Empty

            ' Online mode reads users through the web service, while offline mode queries the
            ' local users table directly.
            If __Parametros.IndInternet Then
                Dim wsConexao As ConexaoSqlServer.wsConexaoMMSoapClient = MMProxy.SetProxyWS(New ConexaoSqlServer.wsConexaoMMSoapClient())
                ' The first argument is a key computed from the current date, sent along with the
                ' current federation code.
                Dim Lo_Dados As DataTable = wsConexao.ConsultaUsuarioGeral(((DateTime.Now.Year - 356 + (DateTime.Now.Day * 5) - 150) * 115) & "__pkey", __Parametros.CodFederacao)

                If Not IsNothing(Lo_Dados) Then
                    For Each Lr_Dr In Lo_Dados.Rows
                        ' Web service values arrive as Base64 of ASCII XML, so they are decoded to
                        ' text before DeserializeXml. An empty value skips that finger for the
                        ' user.
                        If Lr_Dr("dsc_digital_dedo1") <> String.Empty Then
                            fmdString = System.Text.Encoding.ASCII.GetString(Convert.FromBase64String(Lr_Dr("dsc_digital_dedo1")))
                            fmdListPrint1.Add(Fmd.DeserializeXml(fmdString))
                            userIdList1.Add(Lr_Dr("nom_acesso"))
                        End If
                        If Lr_Dr("dsc_digital_dedo2") <> String.Empty Then
                            fmdString = System.Text.Encoding.ASCII.GetString(Convert.FromBase64String(Lr_Dr("dsc_digital_dedo2")))
                            fmdListPrint2.Add(Fmd.DeserializeXml(fmdString))
                            userIdList2.Add(Lr_Dr("nom_acesso"))
                        End If
                    Next
                End If
            Else
                ' The local filter requires both finger columns to be non-null, and those columns
                ' already hold the XML, so there is no Base64 step.
                For Each User In oUser.GetDetail("dsc_digital_dedo1 is not null and dsc_digital_dedo2 is not null")
                    'Cria o fingerprint
                    If User.DSCDIGITALDEDO1 <> String.Empty Then
                        fmdString = User.DSCDIGITALDEDO1
                        fmdListPrint1.Add(Fmd.DeserializeXml(fmdString))
                        userIdList1.Add(User.NOMACESSO)
                    End If
                    If User.DSCDIGITALDEDO2 <> String.Empty Then
                        fmdString = User.DSCDIGITALDEDO2
                        fmdListPrint2.Add(Fmd.DeserializeXml(fmdString))
                        userIdList2.Add(User.NOMACESSO)
                    End If

                Next
            End If

            bContinueIdentify = True

            threadIdentify = New Threading.Thread(AddressOf IdentifyThread)
            ' A background thread does not keep the process alive if the loop is still blocked
            ' when the application exits.
            threadIdentify.IsBackground = True
            threadIdentify.Start()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' A finger identified by IdentifyThread stands for the password: the user's stored one (as frmAcesso's
    ''' offline fingerprint login does), for LogIn's check.
    ''' </summary>
    Private Function SenhaDigital(ByVal login As String) As String
        ' Loads all users and matches the login exactly. With no match the password is empty, and
        ' LogIn compares it like any other.
        Dim Lo_User = New GALRANIA.Dados.csUsuario().GetDetail(String.Empty).Where(Function(u) u.NOMACESSO = login).ToList()
        Return If(Lo_User.Count = 0, String.Empty, New GALRANIA.Security().DecryptString(Lo_User(0).DSCSENHA))
    End Function

    ''' <summary>
    ''' Expands 8-bit gray pixels to 24-bit RGB by copying each byte into all three channels, then
    ''' copies the image row by row because the bitmap stride can exceed width*3. For example, width
    ''' 2, height 1 and bytes {10, 200} give {10,10,10,200,200,200}; the row uses 6 bytes, but its
    ''' stride is rounded up to 8. Any error returns Nothing.
    ''' </summary>
    Private Function CreateBitmap(ByVal bytes() As Byte, ByVal width As Integer, ByVal height As Integer) As Bitmap
        Try
            Dim rgbBytes((bytes.Length * 3) - 1) As Byte
            For i As Integer = 0 To bytes.Length - 1
                rgbBytes((i * 3)) = bytes(i)
                rgbBytes((i * 3) + 1) = bytes(i)
                rgbBytes((i * 3) + 2) = bytes(i)
            Next

            Dim bmp As New Bitmap(width, height, Imaging.PixelFormat.Format24bppRgb)
            Dim data As System.Drawing.Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), System.Drawing.Imaging.ImageLockMode.WriteOnly, System.Drawing.Imaging.PixelFormat.Format24bppRgb)

            For i As Integer = 0 To bmp.Height - 1

                ' Row i starts at Scan0 plus Stride*i in the locked bitmap, but at i*width*3 in
                ' the packed source array.
                Dim tempIntPtr As New System.IntPtr(data.Scan0.ToInt64 + data.Stride * i)
                System.Runtime.InteropServices.Marshal.Copy(rgbBytes, i * bmp.Width * 3, tempIntPtr, bmp.Width * 3)

            Next

            bmp.UnlockBits(data)

            Return bmp
        Catch ex As Exception
            Return Nothing
        End Try

    End Function


End Class
