' Enrolls two index-finger templates from a DigitalPersona reader and saves them on the account
' whose login and password are typed on the form. Clicking either finger checkbox disables both
' boxes and starts a background thread. That thread captures samples, shows them in four picture
' boxes and builds an enrollment template, posting every UI change back through BeginInvoke. The
' submit button needs both templates, then authenticates through LogIn and stores the serialized
' templates. Both steps take the route set by __Parametros.IndInternet: the web service or the
' local user records. Closing the form clears the loop flag, cancels a pending capture and waits
' briefly for the thread.
Imports GALRANIA
Imports DPUruNet
Imports System.Runtime.InteropServices

Public Class frmInsereDigital

    ''' <summary>
    ''' Session key passed as the first argument to both web service calls. It is built from the
    ''' current year and day of month as ((year - 356) + day*5 - 150) * 115, followed by "__pkey".
    ''' Its value is fixed when the form is constructed and differs from one day to the next.
    ''' </summary>
    Dim sID As String = CStr(((Date.Now.Year - 356) + Date.Now.Day * 5 - 150) * 115) & "__pkey"
    ''' <summary>
    ''' Key of the authenticated user, set by LogIn or LogInInternet and read by btnSubmit_Click to
    ''' pick the record that receives the templates; it stays 0 until a login sets it.
    ''' </summary>
    Dim iCodUsuario As Integer = 0
    Dim LocalAcesso As String = String.Empty
    ''' <summary>
    ''' Used only by LogInInternet to encrypt the password before sending it; the local branch of
    ''' LogIn builds its own instance.
    ''' </summary>
    Dim cEnc As New Security
    ''' <summary>
    ''' Shared by Load, the enrollment thread and FormClosing; each enrollment run replaces it with
    ''' a freshly enumerated reader and disposes it when its loop ends.
    ''' </summary>
    Dim fpReader As Reader
    Dim enrollThread As Threading.Thread
    ''' <summary>
    ''' Loop condition of EnrollmentThread: the checkbox handlers set it True before starting a
    ''' thread, and FormClosing sets it False so the loop stops at its next check.
    ''' </summary>
    Dim bContinueEnroll As Boolean
    ''' <summary>
    ''' Enrollment templates, assigned only inside BeginInvoke callbacks on the UI thread and both
    ''' required by ValidateSubmit before anything is saved.
    ''' </summary>
    Dim fmdLeftIndex As Fmd
    Dim fmdRightIndex As Fmd

    Public Sub New(ByVal tipoacesso As String)

        ' Essa chamada é exigida pelo Windows Form Designer.
        InitializeComponent()

        ' Adicione qualquer inicialização após a chamada InitializeComponent().
        LocalAcesso = LCase(tipoacesso)

    End Sub

    ''' <summary>
    ''' Checks for a reader when the form opens. If none is returned, or enumeration throws, the
    ''' user is told and the form closes, so enrollment is not offered without a device.
    ''' </summary>
    Private Sub Register_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Try
                fpReader = ReaderCollection.GetReaders()(0)

                If IsNothing(fpReader) Then
                    MessageBox.Show("Nenhum leitor encontrado. Por favor, conecte o leitor biométrico e tente novamente.")
                    Close()
                End If
            Catch ex As Exception
                MessageBox.Show("Driver do leitor biometrico não instalado.")
                Close()
            End Try
        Catch ex As Exception
            MessageBox.Show(Tools.Properties.TrataErro(New System.Exception(ex.Message & " - frmInsereDigital_Load - linha: " & Erl())))
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a background thread started by a checkbox handler, which passes that checkbox in. It
    ''' needs four feature sets from good captures and merges them into one template, which it hands
    ''' to the UI thread. The failure exits re-enable any checkbox still unchecked so the user can
    ''' retry.
    ''' </summary>
    Private Sub EnrollmentThread(ByVal ckbClicada As Object)
        Dim btnEnroll As CheckBox
        ' Only the two finger checkboxes start this thread, so anything other than the left one is
        ' treated as the right one.
        If ckbClicada Is ckbLeftIndex Then
            btnEnroll = ckbLeftIndex
        Else
            btnEnroll = ckbRightIndex
        End If

        ' Enumerated again on each run because the previous run disposed fpReader and set it to
        ' Nothing.
        fpReader = ReaderCollection.GetReaders()(0)
        Dim rr As Constants.ResultCode
        Dim features As List(Of Fmd) = New List(Of Fmd)()

        If fpReader Is Nothing Then
            Me.BeginInvoke(Sub()
                               MessageBox.Show("Could not enumerate sensor.  Please verify a DigitalPersona sensor is connected and try again.")
                               If ckbLeftIndex.Checked = False Then ckbLeftIndex.Enabled = True
                               If ckbRightIndex.Checked = False Then ckbRightIndex.Enabled = True
                           End Sub)
            Return
        End If

        ' Any non-zero result code is treated as a failure to open and ends the thread before any
        ' capture.
        rr = fpReader.Open(Constants.CapturePriority.DP_PRIORITY_COOPERATIVE)
        If rr <> 0 Then
            Me.BeginInvoke(Sub()
                               MessageBox.Show("Failed to open device.  Please verify a DigitalPersona sensor is connected or is not in use by another application.")
                               If ckbLeftIndex.Checked = False Then ckbLeftIndex.Enabled = True
                               If ckbRightIndex.Checked = False Then ckbRightIndex.Enabled = True
                           End Sub)
            Return
        End If

        Me.BeginInvoke(New Action(Function()
                                      lblInfo.Text = "Place finger on the scanner at least 4 times."
                                      Return True
                                  End Function))

        ' Samples still needed before merging; it counts down from 4. Because it is read before
        ' the decrement, 4 - countPrint gives picture box index 0 to 3 for the current capture.
        Dim countPrint As Integer = 4

        ' Counts captures that passed the quality checks, including those of retried merges, and
        ' ends the run when it reaches 8 at the check further down.
        Dim iTries As Integer = 0

        While (bContinueEnroll)

            Dim View As CaptureResult

            ' The branches below read fpReader.Status after this call; a non-zero result ends the
            ' run.
            rr = fpReader.GetStatus()

            If rr <> 0 Then
                Me.BeginInvoke(New Action(Function()
                                              lblInfo.Text = "Capture failed. " + rr.ToString()
                                              If ckbLeftIndex.Checked = False Then ckbLeftIndex.Enabled = True
                                              If ckbRightIndex.Checked = False Then ckbRightIndex.Enabled = True
                                              Return True
                                          End Function))
                Exit While
            End If

            ' Busy and not-ready states wait 100 ms and loop again, calibration runs in place, and
            ' a capture is attempted only when the reader reports ready.
            If fpReader.Status.Status = Constants.ReaderStatuses.DP_STATUS_BUSY Then
                Threading.Thread.Sleep(100)
                Me.BeginInvoke(New Action(Function()
                                              lblInfo.Text = "Device Busy."
                                              Return True
                                          End Function))
            ElseIf fpReader.Status.Status = Constants.ReaderStatuses.DP_STATUS_NEED_CALIBRATION Then
                'You should only calibrate the reader with the lid closed.
                fpReader.Calibrate()

            ElseIf fpReader.Status.Status <> Constants.ReaderStatuses.DP_STATUS_READY Then
                Me.BeginInvoke(New Action(Function()
                                              lblInfo.Text = "Device not ready."
                                              Return True
                                          End Function))
                Threading.Thread.Sleep(100)
            Else
                ' Blocks with a -1 timeout at the first resolution the reader lists; the
                ' FormClosing handler calls CancelCapture to interrupt this wait, and the
                ' cancelled-quality branch below then ends the loop.
                View = fpReader.Capture(Constants.Formats.Fid.ISO, Constants.CaptureProcessing.DP_IMG_PROC_DEFAULT, -1, fpReader.Capabilities.Resolutions(0))
                If View.ResultCode <> 0 Then
                    Me.BeginInvoke(New Action(Function()
                                                  lblInfo.Text = "Capture failed. " + View.ResultCode.ToString()
                                                  If ckbLeftIndex.Checked = False Then ckbLeftIndex.Enabled = True
                                                  If ckbRightIndex.Checked = False Then ckbRightIndex.Enabled = True
                                                  Return True
                                              End Function))
                    Exit While
                End If

                If View.Quality = Constants.CaptureQuality.DP_QUALITY_CANCELED Then
                    Me.BeginInvoke(New Action(Function()
                                                  lblInfo.Text = "Capture cancelled. " + View.ResultCode.ToString()
                                                  If ckbLeftIndex.Checked = False Then ckbLeftIndex.Enabled = True
                                                  If ckbRightIndex.Checked = False Then ckbRightIndex.Enabled = True
                                                  Return True
                                              End Function))
                    Exit While
                End If

                ' Timeouts and no-finger results end the run rather than retrying; clicking the
                ' checkbox again restarts from the first sample.
                If View.Quality = Constants.CaptureQuality.DP_QUALITY_TIMED_OUT Or View.Quality = Constants.CaptureQuality.DP_QUALITY_NO_FINGER Then
                    Me.BeginInvoke(New Action(Function()
                                                  lblInfo.Text = "Capture timed out. " + View.ResultCode.ToString()
                                                  If ckbLeftIndex.Checked = False Then ckbLeftIndex.Enabled = True
                                                  If ckbRightIndex.Checked = False Then ckbRightIndex.Enabled = True
                                                  Return True
                                              End Function))
                    Exit While
                End If

                ' A fake-finger result loops again without touching iTries or countPrint, so these
                ' rejections do not use up the capture budget.
                If View.Quality = Constants.CaptureQuality.DP_QUALITY_FAKE_FINGER Then
                    Me.BeginInvoke(New Action(Function()
                                                  lblInfo.Text = "Capture failed due to fake finger detection.  Try again. " + View.ResultCode.ToString()
                                                  Return True
                                              End Function))
                    Continue While
                End If

                iTries += 1

                ' The bitmap is built on the worker thread and only scaled into a picture box on
                ' the UI thread; iPrint is a local so the callback uses this capture's slot even
                ' if countPrint changes before it runs.
                Dim bm As Bitmap = CreateBitmap(View.Data.Views(0).RawImage, View.Data.Views(0).Width, View.Data.Views(0).Height)
                Dim iPrint As Integer = 4 - countPrint
                Me.BeginInvoke(Sub()
                Select Case iPrint
                    Case 0
                        Me.pbPrint1.Image = New Bitmap(bm, pbPrint1.Width, pbPrint1.Height)
                    Case 1
                        Me.pbPrint2.Image = New Bitmap(bm, pbPrint2.Width, pbPrint2.Height)
                    Case 2
                        Me.pbPrint3.Image = New Bitmap(bm, pbPrint3.Width, pbPrint3.Height)
                    Case 3
                        Me.pbPrint4.Image = New Bitmap(bm, pbPrint4.Width, pbPrint4.Height)
                End Select
                               End Sub)

                ' A sample whose feature extraction fails is still shown but is not added to
                ' features, and countPrint is not decremented, so the next capture reuses the same
                ' picture slot.
                Dim fid As DataResult(Of Fmd) = FeatureExtraction.CreateFmdFromFid(View.Data, Constants.Formats.Fmd.ISO)
                If fid.ResultCode <> 0 Then
                    Me.BeginInvoke(New Action(Function()
                                                  lblInfo.Text = "Could not create fmd. " + View.ResultCode.ToString()
                                                  Return True
                                              End Function))
                Else
                    features.Add(fid.Data)

                    countPrint = countPrint - 1

                    If countPrint = 0 Then

                        ' With the collected feature sets, the SDK merges them into one enrollment
                        ' template. On success, the checkbox name decides which field receives it
                        ' on the UI thread, and the other checkbox is enabled unless it is already
                        ' enrolled.
                        Dim result As DataResult(Of Fmd) = Enrollment.CreateEnrollmentFmd(Constants.Formats.Fmd.ISO, features)
                        ' Check if template has been created.
                        If result.ResultCode = Constants.ResultCode.DP_SUCCESS Then
                            Me.BeginInvoke(New Action(Function()
                                                          lblInfo.Text = "Finger enrolled."
                                                          ' Setting Checked raises CheckedChanged, but the
                                                          ' handler exits because this box is still disabled,
                                                          ' so no second thread starts.
                                                          btnEnroll.Checked = True
                                                          If btnEnroll.Name = "ckbLeftIndex" Then
                                                              fmdLeftIndex = result.Data
                                                              If ckbRightIndex.Checked = False Then
                                                                  ckbRightIndex.Enabled = True
                                                              End If
                                                          Else
                                                              fmdRightIndex = result.Data
                                                              If ckbLeftIndex.Checked = False Then
                                                                  ckbLeftIndex.Enabled = True
                                                              End If

                                                          End If

                                                          Return True
                                                      End Function))
                            Exit While
                        ElseIf result.ResultCode = Constants.ResultCode.DP_FAILURE Then
                            Me.BeginInvoke(New Action(Function()
                                                          lblInfo.Text = "Could not enroll finger.  Try a different finger."
                                                          Return True
                                                      End Function))
                            ' Failure discards every sample and restarts the count of four at
                            ' picture slot 0, while iTries keeps running.
                            features.Clear()
                            countPrint = 4
                            Continue While
                        End If
                    End If
                    ' countPrint is still 0 here only when the merge result was neither success
                    ' nor failure; setting it to 1 asks for one more sample, and the next merge
                    ' uses all collected sets, five or more.
                    If countPrint = 0 Then
                        countPrint += 1
                    End If

                    ' Tested only after a sample produced features and no merge ended the pass; a
                    ' run whose count is exactly 8 at this point gives up, clears the four images
                    ' and re-enables the unchecked boxes.
                    If iTries = 8 Then
                        Me.BeginInvoke(New Action(Function()
                                                      MessageBox.Show("Failed to enroll finger.  Try registering a different finger.")
                                                      If ckbLeftIndex.Checked = False Then ckbLeftIndex.Enabled = True
                                                      If ckbRightIndex.Checked = False Then ckbRightIndex.Enabled = True
                                                      Call ClearPrintImages()
                                                      Return True
                                                  End Function))
                        Exit While
                    Else
                        Me.BeginInvoke(New Action(Function()
                                                      lblInfo.Text = "Image captured. Please press " & countPrint & " more times."
                                                      Return True
                                                  End Function))

                    End If

                End If
            End If
        End While
        ' Every exit from the loop, including a cleared flag, arrives here and releases the
        ' reader, so the next checkbox click opens a fresh one.
        fpReader.Dispose()
        fpReader = Nothing
    End Sub

    ''' <summary>
    ''' Setting Checked back to False below raises this event again, and the enrollment thread later
    ''' sets Checked True while the box is disabled; testing both Checked and Enabled makes those
    ''' programmatic changes return here without starting another thread.
    ''' </summary>
    Private Sub ckbLeftIndex_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckbLeftIndex.CheckedChanged
        If ckbLeftIndex.Checked = False Or ckbLeftIndex.Enabled = False Then Exit Sub

        Me.pbPrint1.Image = Nothing
        Me.pbPrint2.Image = Nothing
        Me.pbPrint3.Image = Nothing
        Me.pbPrint4.Image = Nothing

        ' The box stays unchecked until a template exists, so its checked state marks finished
        ' enrollment, not the click; disabling both boxes keeps a single capture thread running at
        ' a time.
        ckbLeftIndex.Checked = False
        ckbLeftIndex.Enabled = False
        ckbRightIndex.Enabled = False

        bContinueEnroll = True

        enrollThread = New Threading.Thread(AddressOf EnrollmentThread)
        ' A background thread does not keep the process alive if the form goes away mid-capture.
        enrollThread.IsBackground = True
        enrollThread.Start(ckbLeftIndex)
    End Sub

    ''' <summary>
    ''' Same steps as the left-index handler, with the roles of the two checkboxes swapped.
    ''' </summary>
    Private Sub ckbRightIndex_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckbRightIndex.CheckedChanged
        If ckbRightIndex.Checked = False Or ckbRightIndex.Enabled = False Then Exit Sub

        Me.pbPrint1.Image = Nothing
        Me.pbPrint2.Image = Nothing
        Me.pbPrint3.Image = Nothing
        Me.pbPrint4.Image = Nothing

        ckbRightIndex.Checked = False
        ckbRightIndex.Enabled = False
        ckbLeftIndex.Enabled = False

        bContinueEnroll = True

        enrollThread = New Threading.Thread(AddressOf EnrollmentThread)
        enrollThread.IsBackground = True
        enrollThread.Start(ckbRightIndex)
    End Sub

    ''' <summary>
    ''' Returns early and leaves the form open when templates are missing, login is refused or the
    ''' service rejects the update. Reaching the end, whether after saving or after an exception,
    ''' closes the form.
    ''' </summary>
    Private Sub btnSubmit_Click(sender As System.Object, e As System.EventArgs) Handles btnSubmit.Click
        Try

            If Not (ValidateSubmit()) Then
                MessageBox.Show("Digitais não conferem, ou não foram cadastradas as digitais de ambos dedos.")
                Exit Sub
            End If

            ' LogIn runs ValidateInput, which lowercases and rewrites txtLogin.Text; the typed
            ' value is kept so it can be restored when login is refused, unless the refusing
            ' branch emptied the box.
            Dim loginDigitado As String = txtLogin.Text
            If Not LogIn() Then
                If txtLogin.Text <> String.Empty Then txtLogin.Text = loginDigitado
                Exit Sub
            End If

            ' Uses the same flag as LogIn, so the templates go to the same store the login was
            ' checked against.
            If __Parametros.IndInternet Then
                Dim ServicoMM As ConexaoSqlServer.wsConexaoMMSoapClient = MMProxy.SetProxyWS(New ConexaoSqlServer.wsConexaoMMSoapClient())

                ' Each template is serialized to XML, encoded to ASCII bytes and then to Base64; a
                ' False reply keeps the form open with an error.
                Dim retorno As Boolean = ServicoMM.AtualizaUsuario(sID, iCodUsuario, Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes(Fmd.SerializeXml(fmdLeftIndex))), Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes(Fmd.SerializeXml(fmdRightIndex))))


                If Not retorno Then
                    MessageBox.Show("Erro ao inserir digital. Contate o suporte.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Else
                ' Local mode loads the logged-in user's record, overwrites the two template
                ' columns with the XML, and writes it back.
                Dim usuario As New Dados.csUsuario
                With usuario
                    .GetDetail(iCodUsuario)
                    .DSCDIGITALDEDO1 = Fmd.SerializeXml(fmdLeftIndex)
                    .DSCDIGITALDEDO2 = Fmd.SerializeXml(fmdRightIndex)
                    .Submit()
                End With
            End If

            MessageBox.Show("Digital cadastrada com sucesso.", "Sucesso", MessageBoxButtons.OK, MessageBoxIcon.Information)

            txtLogin.Enabled = True
            txtLogin.Clear()
            txtSenha.Enabled = True
            txtSenha.Clear()

        Catch ex As System.Exception
            ' Exceptions from LogIn arrive already wrapped by Tools.Properties.TrataErro, so their
            ' text is shown here.
            MessageBox.Show("Error registering user: " & ex.Message)
        End Try
        
        Close()
    End Sub

    Private Function ValidateSubmit() As Boolean
        ' Both templates must exist; enrolling only one finger blocks the submit.
        If fmdLeftIndex Is Nothing Or fmdRightIndex Is Nothing Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Turns a raw one-byte-per-pixel grayscale image into a 24-bit RGB bitmap by repeating each
    ''' byte into the blue, green and red slots. bytes must hold width*height values, stored row by
    ''' row.
    ''' </summary>
    Private Function CreateBitmap(ByVal bytes As Byte(), ByVal width As Integer, ByVal height As Integer) As Bitmap
        Dim rgbData As Byte() = New Byte(bytes.Length * 3 - 1) {}


        For i As Integer = 0 To bytes.Length - 1
            rgbData(i * 3) = bytes(i)
            rgbData(i * 3 + 1) = bytes(i)
            rgbData(i * 3 + 2) = bytes(i)
        Next

        Dim bmp As Bitmap = New Bitmap(width, height, Imaging.PixelFormat.Format24bppRgb)
        Dim bmData As Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), Imaging.ImageLockMode.WriteOnly, Imaging.PixelFormat.Format24bppRgb)

        ' Rows are copied one at a time because Stride is padded to a multiple of four bytes; with
        ' a width of 3, each row carries 9 pixel bytes but starts 12 bytes after the previous one.
        For i As Integer = 0 To bmp.Height - 1
            Dim p As IntPtr = New IntPtr(bmData.Scan0.ToInt64() + bmData.Stride * i)
            Marshal.Copy(rgbData, i * bmp.Width * 3, p, bmp.Width * 3)
        Next

        bmp.UnlockBits(bmData)

        Return bmp
    End Function

    ''' <summary>
    ''' Clearing the flag stops the loop at its next check, and CancelCapture releases a capture
    ''' blocked with no timeout; the join then waits at most 3 seconds before the form finishes
    ''' closing.
    ''' </summary>
    Private Sub Register_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        bContinueEnroll = False

        If Not fpReader Is Nothing Then
            fpReader.CancelCapture()

            fpReader.Dispose()
        End If

        If Not enrollThread Is Nothing Then
            enrollThread.Join(3000)
        End If
    End Sub

    Private Sub ClearPrintImages()
        Me.pbPrint1.Image = Nothing
        Me.pbPrint2.Image = Nothing
        Me.pbPrint3.Image = Nothing
        Me.pbPrint4.Image = Nothing
    End Sub

#Region " LogIn "
    ''' <summary>
    ''' Authenticates the typed credentials and sets iCodUsuario. It returns True only for an
    ''' unblocked user whose password expiry date and change date are both present and still in the
    ''' future. Each refusal shows its own message; the expired cases first store the login in
    ''' __Parametros.NomAcesso and open frmAlteraSenha modally.
    ''' </summary>
    Public Function LogIn() As Boolean
        Try
            Dim Security As New Security
            Dim objUsuario As New Dados.csUsuario
            Dim dtUsuario As New DataTable

            ' Must run first: it rewrites txtLogin.Text, which both branches then read.
            Call ValidateInput()
            Dim ConexaoNoSqlServer As Boolean = __Parametros.IndInternet

            If ConexaoNoSqlServer Then
                Return LogInInternet()
            Else

                ' Filters all users of the current federation. Replace turns the apostrophes
                ' doubled by ValidateInput back into single ones, the password is compared in
                ' encrypted form, and both fields are matched with VB's Like operator.
                Dim listaUsuario = From User In objUsuario.GetDetail(String.Empty)
                                   Where (User.CODFEDERACAO = __Parametros.CodFederacao And User.NOMACESSO Like Replace(txtLogin.Text, "''", "'") And User.DSCSENHA Like Security.EncryptString(txtSenha.Text))
                                   Select User.INDBLOQUEIO, User.INDADMINISTRADOR, User.ENDEMAIL, User.NOMACESSO, User.PKCODUSUARIO

30:             If listaUsuario.Count = 0 Then
40:                 MessageBox.Show("Login não confere para este usuário.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtLogin.Clear()
                    txtSenha.Clear()
                    txtLogin.Focus()
50:                 Return False
                End If

70:             objUsuario.LimpaVar()
80:             iCodUsuario = listaUsuario(0).PKCODUSUARIO

210:            Dim listaDados = objUsuario.GetDetail("cod_federacao = " & __Parametros.CodFederacao & " and cod_usuario = " & iCodUsuario)

290:            If listaDados(0).PKCODUSUARIO = 0 Then
300:                MessageBox.Show("Senha incorreta para este usuário!", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtSenha.Clear()
                    txtSenha.Focus()
540:                Return False
                End If

560:            If Not (listaDados(0).INDBLOQUEIO = False) Then
570:                MessageBox.Show("Usuário bloqueado! Motivo: " & listaDados(0).DSCMOTIVOBLOQUEIO, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
580:                Return False
                End If

                ' A null date is handled the same as a past one, so the user must change the
                ' password before this can return True.
                Dim alteraSenha As New frmAlteraSenha
                If Not IsDBNull(listaDados(0).DATEXPIRACAOSENHA) Then
                    If listaDados(0).DATEXPIRACAOSENHA < Date.Now Then
                        MessageBox.Show("Sua senha está expirada! Por favor, altere-a e logue novamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        __Parametros.NomAcesso = txtLogin.Text
                        alteraSenha.ShowDialog()
                        Return False
                    End If
                Else
                    MessageBox.Show("Sua senha está expirada! Por favor, altere-a e logue novamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    __Parametros.NomAcesso = txtLogin.Text
                    alteraSenha.ShowDialog()
                    Return False
                End If

                If Not IsDBNull(listaDados(0).DATALTERASENHA) Then
                    If listaDados(0).DATALTERASENHA < Date.Now Then
                        MessageBox.Show("Você precisa alterar a sua senha antes de continuar. Por favor, altere-a e logue novamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        __Parametros.NomAcesso = txtLogin.Text
                        alteraSenha.ShowDialog()
                        Return False
                    End If
                Else
                    MessageBox.Show("Você precisa alterar a sua senha antes de continuar. Por favor, altere-a e logue novamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    __Parametros.NomAcesso = txtLogin.Text
                    alteraSenha.ShowDialog()
                    Return False
                End If

                'SYS-1905 - FO
700:            Return True

            End If
        Catch ex As Exception
            ' Erl gives the last numbered label reached, so the wrapped message shows how far the
            ' checks got.
            Throw New System.Exception(Tools.Properties.TrataErro(New System.Exception(ex.Message & " - LogIn - linha: " & Erl())))
        End Try

    End Function

    ''' <summary>
    ''' Asks the web service to check the login and encrypted password, then reads the user from the
    ''' first table of the returned DataSet. It applies the same blocked, expiry and change-date
    ''' rules as the local branch, and also refuses when the service returns more than one table.
    ''' </summary>
    Public Function LogInInternet() As Boolean
        Try
            Dim ServicoMM As ConexaoSqlServer.wsConexaoMMSoapClient = MMProxy.SetProxyWS(New ConexaoSqlServer.wsConexaoMMSoapClient())

            Dim ds As DataSet = ServicoMM.LogIN(sID, txtLogin.Text, cEnc.EncryptString(txtSenha.Text), 0)

            ' An empty first table means the credentials matched no user.
            If IsNothing(ds.Tables(0)) OrElse ds.Tables(0).Rows.Count = 0 Then
300:            MessageBox.Show("Usuário e/ou Senha incorreto para este usuário!", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtSenha.Clear()
                txtSenha.Focus()
540:            Return False
            End If

            ' Set before the blocked and date checks, so iCodUsuario can hold this user's key even
            ' when the login is then refused.
            iCodUsuario = ds.Tables(0).Rows(0).Item("cod_usuario")

560:        If ds.Tables(0).Rows(0).Item("IND_BLOQUEIO") = True Then
570:            MessageBox.Show("Usuário bloqueado! Motivo: " & ds.Tables(0).Rows(0).Item("DSC_MOTIVO_BLOQUEIO"), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
580:            Return False
            End If

700:        If ds.Tables.Count > 1 Then
                MessageBox.Show("Mais de um usuário encontrado. Contate o suporte.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            'SYS-1904 - INI

            'Validação para ver se o usuário esta com a Senha Expirada.  
            'Preciso buscar o campo "DAT_EXPIRACAO_SENHA" e verificar se é algo inferior ao dia atual.

            Dim alteraSenha As New frmAlteraSenha
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("DAT_EXPIRACAO_SENHA")) Then
                If ds.Tables(0).Rows(0).Item("DAT_EXPIRACAO_SENHA") < Date.Now Then
                    MessageBox.Show("Sua senha está expirada! Por favor, altere-a e logue novamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    __Parametros.NomAcesso = txtLogin.Text
                    alteraSenha.ShowDialog()
                    Return False
                End If
            Else
                MessageBox.Show("Sua senha está expirada! Por favor, altere-a e logue novamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                __Parametros.NomAcesso = txtLogin.Text
                alteraSenha.ShowDialog()
                Return False
            End If

            'Validação para ver se o usuário esta com a Senha Expirada.  
            'Preciso buscar o campo "DAT_ALTERA_SENHA" e verificar se é algo inferior ao dia atual.

            If Not IsDBNull(ds.Tables(0).Rows(0).Item("DAT_ALTERA_SENHA")) Then
                If ds.Tables(0).Rows(0).Item("DAT_ALTERA_SENHA") < Date.Now Then
                    MessageBox.Show("Você precisa alterar a sua senha antes de continuar. Por favor, altere-a e logue novamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    __Parametros.NomAcesso = txtLogin.Text
                    alteraSenha.ShowDialog()
                    Return False
                End If
            Else
                MessageBox.Show("Você precisa alterar a sua senha antes de continuar. Por favor, altere-a e logue novamente.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                __Parametros.NomAcesso = txtLogin.Text
                alteraSenha.ShowDialog()
                Return False
            End If

            'SYS-1904 - FIM

            'SYS-1905 - FO
            Return True

        Catch ex As Exception
            Throw New System.Exception(Tools.Properties.TrataErro(New System.Exception(ex.Message & " - LogIn - linha: " & Erl())))
        End Try

    End Function
    ''' <summary>
    ''' Lowercases the login and removes each listed fragment in turn, then doubles apostrophes, all
    ''' in the visible text box; for example "Abc;D'e" becomes "abcd''e".
    ''' </summary>
    Private Sub ValidateInput()
        Try
            'SYS-1875 - Não estava fazendo a validação da forma correta, dava erro de SQLInjection
            Me.txtLogin.Text = Replace(LCase(Me.txtLogin.Text), "drop", String.Empty)
            Me.txtLogin.Text = Replace(LCase(Me.txtLogin.Text), "select", String.Empty)
            Me.txtLogin.Text = Replace(LCase(Me.txtLogin.Text), "--", String.Empty)
            Me.txtLogin.Text = Replace(LCase(Me.txtLogin.Text), ";", String.Empty)
            Me.txtLogin.Text = Replace(LCase(Me.txtLogin.Text), "insert", String.Empty)
            Me.txtLogin.Text = Replace(LCase(Me.txtLogin.Text), "update", String.Empty)
            Me.txtLogin.Text = Replace(LCase(Me.txtLogin.Text), "xp_", String.Empty)
            ' Doubling runs last, after the removals, and it is the only step the local branch of
            ' LogIn reverses before matching.
            Me.txtLogin.Text = Replace(LCase(Me.txtLogin.Text), "'", "''")
        Catch ex As Exception
            Throw New System.Exception(Tools.Properties.TrataErro(New System.Exception(ex.Message & " - ValidateInput - linha: " & Erl())))
        End Try

    End Sub
#End Region

End Class
