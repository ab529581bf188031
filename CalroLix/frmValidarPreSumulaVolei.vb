' Lets a volleyball team's pre-match sheet be validated by two people, each logging in with typed
' credentials or a fingerprint. The first login must be a coach or first-priority referee. The
' second can also be this team's captain. The first login's user is then recorded as validator for
' team A or B of the game in __Parametros.CodJogo. The constructor resolves the team and, when a
' reader is found, loads enrolled prints and starts a background identification thread. That
' thread marshals matches to the UI thread, which fills the login boxes and runs the same path as
' the Validar button. A successful validation stops the reader and closes the form, and every
' close reloads the owning game list.
Imports GALRANIA.Dados
Imports System.Text.RegularExpressions
Imports GALRANIA.Tools
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports Modelo.ACSMModel
Imports DPUruNet

Public Class frmValidarPreSumulaVolei
    ''' <summary>
    ''' Affiliate code of the team, read in the constructor. The coach check in LogIn only accepts a
    ''' user whose CODFILIADO equals it.
    ''' </summary>
    Private filiado As Integer = 0
    ''' <summary>
    ''' Team code passed to the constructor. It decides whether the validator is written to team A
    ''' or B, and it restricts the captain check to this team.
    ''' </summary>
    Private equipe As Integer = 0
    ''' <summary>
    ''' Enrolled first-finger templates. Entry i matches entry i of userIdList1 because
    ''' LoadFingerPrint adds to both together, and IdentifyThread relies on that pairing to turn a
    ''' match index into a login.
    ''' </summary>
    Private fmdListPrint1 As New List(Of Fmd)
    ''' <summary>
    ''' Second-finger templates, paired with userIdList2 in the same way as the first-finger lists.
    ''' </summary>
    Private fmdListPrint2 As New List(Of Fmd)
    Private userIdList1 As New List(Of String)
    Private userIdList2 As New List(Of String)
    ''' <summary>
    ''' Shared by both threads. IdentifyThread opens it, captures with it and disposes it, while a
    ''' successful validation cancels its capture and disposes it from the UI thread.
    ''' </summary>
    Private fpReader As Reader
    Private threadIdentify As Threading.Thread
    ''' <summary>
    ''' Loop flag for IdentifyThread. It is set True before the thread starts and cleared by
    ''' ValidaPresumulaVolei to end the loop.
    ''' </summary>
    Private bContinueIdentify As Boolean

    Public Sub New(ByVal time As Integer)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        equipe = time
        ' Looks up the team's name and affiliate code. This runs outside the Try, so an unknown
        ' team code makes construction fail here.
        Dim T As New GALRANIA.Dados.csTime
        Dim It = From Ti In T.GetDetail
                 Where Ti.PKCODTIME = time
                 Select Ti.NOMTIME, Ti.CODFILIADO
        Me.filiado = It(0).CODFILIADO
        Me.lblEquipe.Text = It(0).NOMTIME

        Try 'Ler a biometria
            ' Takes the first attached reader. Any exception here or in LoadFingerPrint is
            ' swallowed, so without a working reader the form still works with typed credentials.
            fpReader = ReaderCollection.GetReaders()(0)
            If Not IsNothing(fpReader) Then LoadFingerPrint()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    Private Sub btnValidar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidar.Click
        Try
            ' Both logins and both passwords must be present before any database work, and the
            ' first missing field gets focus.
            If txtLogin.Text = String.Empty Or txtLoginCap.Text = String.Empty Then
                MessageBox.Show("Digite os nomes de usuário", "Mensagem", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtLogin.Focus()
                Exit Sub
            End If
            If txtSenha.Text = String.Empty Or txtSenhaCap.Text = String.Empty Then
                MessageBox.Show("Digite as senhas.", "Mensagem", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtSenha.Focus()
                Exit Sub
            End If

            ' The wait cursor is set and DoEvents lets it paint before the synchronous lookups in
            ' ValidaPresumulaVolei occupy the UI thread.
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()

            ValidaPresumulaVolei()

            Application.DoEvents()
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New System.Exception(ex.Message & " - btnValidar_Click - linha: " & Erl)))
        End Try
    End Sub

    Private Sub ValidaPresumulaVolei()
        Try
            ' The first login is checked before the second. A failure in either stops here, and
            ' LogIn has already shown its message.
            If Not LogIn(1) Then Exit Sub
            If Not LogIn(2) Then Exit Sub

            'Inserindo a informação de quem validou as palestrantes
            Dim U As New GALRANIA.Dados.csUsuario
            Dim Jogo As New GALRANIA.Dados.csJogo

            ' The game's two team codes come from the full game list, and then the game itself is
            ' loaded to get its federation and confederation.
            Dim JJ = Jogo.GetDetail
            Dim II = From J In JJ
                     Where J.PKCODJOGO = __Parametros.CodJogo
                     Select J.CODEQUIPEA, J.CODEQUIPEB

            Jogo.GetDetail(__Parametros.CodJogo)
            Dim Filtro = String.Empty

            ' Scoping is the same as in LogIn: a federation code takes precedence over a
            ' confederation code, and with neither the user lookup is unfiltered. For example,
            ' CODFEDERACAO 3 gives " and cod_federacao = 3".
            If Jogo.CODFEDERACAO <> 0 Then
                Filtro = " and cod_federacao = " & Jogo.CODFEDERACAO
            ElseIf Jogo.CODCONFEDERACAO <> 0 Then
                Filtro = " and cod_confederacao = " & Jogo.CODCONFEDERACAO
            End If

            ' LogIn(1) has already rewritten txtLogin through ValidateInput, so this finds the
            ' same user that passed the first login.
            Dim It = U.GetDetail("Nom_Acesso like '" & txtLogin.Text & "'" & Filtro)

            ' The form's team counts as team A when its code equals CODEQUIPEA, and any other code
            ' is recorded as team B.
            If II(0).CODEQUIPEA = equipe Then
                With Jogo
                    ' The game object is cleared and reloaded before the validator column is set
                    ' and submitted.
                    .LimpaVar()
                    .GetDetail(__Parametros.CodJogo)
                    .CODUSUARIOVALIDACAOEQUIPEA = It(0).PKCODUSUARIO
                    .Submit()
                End With
            Else
                With Jogo
                    .LimpaVar()
                    .GetDetail(__Parametros.CodJogo)
                    .CODUSUARIOVALIDACAOEQUIPEB = It(0).PKCODUSUARIO
                    .Submit()
                End With
            End If
            'Fim da inserção

            If MessageBox.Show("Pré-Súmula da equipe " & Me.lblEquipe.Text & " validada.", "Validação de Pré-Súmula", MessageBoxButtons.OK, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
                Try
                    ' Shutdown order is to clear the flag, cancel the pending capture so
                    ' IdentifyThread's loop ends, then wait up to three seconds for the thread.
                    ' Errors here are ignored so the form still closes.
                    bContinueIdentify = False
                    If Not IsNothing(fpReader) Then
                        fpReader.CancelCapture()
                        fpReader.Dispose()
                    End If

                    If Not threadIdentify Is Nothing Then threadIdentify.Join(3000)

                Catch ex As Exception
                End Try

                Me.Close()
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Checks one of the two logins: 1 means txtLogin/txtSenha and 2 means txtLoginCap/txtSenhaCap.
    ''' It finds the user within the game's federation or confederation, compares the password, then
    ''' checks the user's role in this game. A failed user or password check shows a message, clears
    ''' that pair of boxes and returns False.
    ''' </summary>
    Private Function LogIn(ByVal iOrdem As Integer) As Boolean 'Valida o login do tecnico
        Try
            ' ValidateInput rewrites the box text in place, so every later read of that box sees
            ' the lowercased, stripped form.
            If iOrdem = 1 Then
                ValidateInput(txtLogin)
            ElseIf iOrdem = 2 Then
                ValidateInput(txtLoginCap)
            End If

            Dim authentic As New GALRANIA.Security
            Dim U As New GALRANIA.Dados.csUsuario
            Dim T As New GALRANIA.Dados.csTime

            Dim J As New GALRANIA.Dados.csJogo
            J.GetDetail(__Parametros.CodJogo)
            Dim Filtro = String.Empty

            If J.CODFEDERACAO <> 0 Then
                Filtro = " and cod_federacao = " & J.CODFEDERACAO
            ElseIf J.CODCONFEDERACAO <> 0 Then
                Filtro = " and cod_confederacao = " & J.CODCONFEDERACAO
            End If
            ' VB's If operator is used here, so only the selected box is read.
            Dim It = U.GetDetail("Nom_Acesso like '" & If(iOrdem = 1, txtLogin.Text, txtLoginCap.Text) & "'" & Filtro)

30:         If It.Count = 0 Then
40:             MessageBox.Show("Usuário não encontrado/Senha Incorreta.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)

                If iOrdem = 1 Then
                    txtLogin.Text = String.Empty
                    txtSenha.Text = String.Empty
                    txtLogin.Focus()
                Else
                    txtLoginCap.Text = String.Empty
                    txtSenhaCap.Text = String.Empty
                    txtLoginCap.Focus()
                End If

50:             Return False

            End If

            ' The password typed in the chosen box is accepted if it equals either the decrypted
            ' stored password of the first matching user or the value returned by GetSenhaMestra.
            Dim SENHA_MESTRA = MRelatoriosBasquete.GetSenhaMestra()

            If ((IIf(iOrdem = 1, txtSenha.Text, txtSenhaCap.Text) <> authentic.DecryptString(It(0).DSCSENHA)) And
                            (IIf(iOrdem = 1, txtSenha.Text, txtSenhaCap.Text) <> SENHA_MESTRA)) Then
                MessageBox.Show("Usuário não encontrado/Senha Incorreta.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)

                If iOrdem = 1 Then
                    txtLogin.Text = String.Empty
                    txtSenha.Text = String.Empty
                    txtLogin.Focus()
                Else
                    txtLoginCap.Text = String.Empty
                    txtSenhaCap.Text = String.Empty
                    txtLoginCap.Focus()
                End If

                Return False
            End If

            ' The first login passes when the user is technical staff lined up for this game in
            ' one of the listed functions, or a first-priority referee scheduled for it.
            If iOrdem = 1 Then
                '1- Valida tecnico
                Dim Ft As New GALRANIA.Dados.csFuncaotecnica
                Dim FuncOf As New GALRANIA.Dados.csFuncaooficial
                Dim IndProfissional = False
                Dim IndOficial = False

                'Tecnico
                Dim Ti = Ft.GetDetail("nom_funcao_tecnica like 'TECNICO' or nom_funcao_tecnica like 'TÉCNICO' or nom_funcao_tecnica like 'TREINADOR' or nom_funcao_tecnica like 'ASSISTENTE TÉCNICO' or nom_funcao_tecnica like 'ASSISTENTE TECNICO'")
                ' The coach path needs at least one matching technical function and a linked
                ' professional record on the user.
                If Ti.Count > 0 AndAlso It(0).CODPROFISSIONALFILIADO <> 0 Then
                    U.LimpaVar()
                    ' Loads all users and filters them in memory. A user must have a federation
                    ' equal to __Parametros.CodFederacao and an affiliate equal to this team's.
                    ' The login is matched against the typed text with the VB Like operator, so
                    ' pattern characters in that text act as wildcards.
                    Dim UU = U.GetDetail(String.Empty)
                    Dim V = From User In UU
                            Where _
                            User.CODFEDERACAO = __Parametros.CodFederacao And
                            User.NOMACESSO Like Me.txtLogin.Text And
                            User.CODFILIADO = filiado
                            Select User.INDBLOQUEIO, User.INDADMINISTRADOR, User.ENDEMAIL, User.NOMACESSO

                    If V.Count > 0 Then
                        Dim EscProf As New GALRANIA.Dados.csEscalacaoprofissional
                        ' Counts this professional's line-up entries in the current game whose
                        ' function is one of the technical functions in Ti.
                        Dim II = (From EP In EscProf.GetDetail
                              Where EP.CODPROFISSIONALFILIADO = It(0).CODPROFISSIONALFILIADO And EP.CODJOGO = __Parametros.CodJogo And Ti.Exists(Function(F) F.PKCODFUNCAOTECNICA = EP.CODFUNCAOTECNICA)
                              Select EP).Count

                        If II > 0 Then
                            IndProfissional = True
                        End If
                    End If
                End If

                '2- Valida oficial
                If It(0).CODOFICIAL <> 0 Then
                    ' The official path joins official schedules to arbitration schedules, which
                    ' carry the game, and then to official functions.
                    Dim EscArb As New GALRANIA.Dados.csEscalaArbitragem
                    Dim EscOf As New GALRANIA.Dados.csEscalaoficial

                    Dim EoO = EscOf.GetDetail
                    Dim EaA = EscArb.GetDetail

                    Dim AA = From EO In EoO
                             Join EA In EaA On EO.CODESCALAARBITRAGEM Equals EA.PKCODESCALAARBITRAGEM
                             Select EO, EA

                    Dim ListaFO = FuncOf.GetDetail
                    ' A match needs this official, this game, and a function flagged as referee
                    ' with priority 1. The Where repeats the first join condition, which the join
                    ' already enforces.
                    Dim II = From b In AA
                             Join FO In ListaFO On b.EO.CODFUNCAOOFICIAL Equals FO.PKCODFUNCAOOFICIAL
                             Where b.EO.CODESCALAARBITRAGEM = b.EA.PKCODESCALAARBITRAGEM And
                                 b.EO.CODOFICIAL = It(0).CODOFICIAL And
                                 b.EA.CODJOGO = __Parametros.CodJogo And
                                 FO.INDARBITRO And
                                 FO.NUMPRIORIDADEOFICIAL = 1
                             Select b.EO, b.EA

                    If II.Count > 0 Then
                        IndOficial = True
                    End If
                End If

                ' Either role is enough. Otherwise a permission message is shown and the login is
                ' rejected without clearing its boxes.
                If (IndOficial = True Or IndProfissional = True) Then
                    Return True
                Else
                    MessageBox.Show("Você não tem permissão para validar a súmula.", "Sem permissão", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            Else
                '1- Valida capitao (tecnico)
                Dim Ec As New GALRANIA.Dados.csEscalacaojogo
                ' The second login uses the same coach and referee checks against txtLoginCap,
                ' plus the captain check below, and any one of the three is enough.
                Dim Ft As New GALRANIA.Dados.csFuncaotecnica
                Dim FuncOf As New GALRANIA.Dados.csFuncaooficial
                Dim IndProfissional = False
                Dim IndOficialCapitao = False
                Dim IndAtletaCapitao = False

                'Tecnico
                Dim Ti = Ft.GetDetail("nom_funcao_tecnica like 'TECNICO' or nom_funcao_tecnica like 'TÉCNICO' or nom_funcao_tecnica like 'TREINADOR' or nom_funcao_tecnica like 'ASSISTENTE TÉCNICO' or nom_funcao_tecnica like 'ASSISTENTE TECNICO'")
                If Ti.Count > 0 AndAlso It(0).CODPROFISSIONALFILIADO <> 0 Then
                    U.LimpaVar()
                    Dim UU = U.GetDetail(String.Empty)
                    ' Same in-memory user filter as for the first login, but the Like pattern
                    ' comes from txtLoginCap.
                    Dim V = From User In UU
                            Where _
                            User.CODFEDERACAO = __Parametros.CodFederacao And
                            User.NOMACESSO Like Me.txtLoginCap.Text And
                            User.CODFILIADO = filiado
                            Select User.INDBLOQUEIO, User.INDADMINISTRADOR, User.ENDEMAIL, User.NOMACESSO

                    If V.Count > 0 Then
                        Dim EscProf As New GALRANIA.Dados.csEscalacaoprofissional
                        Dim II = (From EP In EscProf.GetDetail
                              Where EP.CODPROFISSIONALFILIADO = It(0).CODPROFISSIONALFILIADO And EP.CODJOGO = __Parametros.CodJogo And Ti.Exists(Function(F) F.PKCODFUNCAOTECNICA = EP.CODFUNCAOTECNICA)
                              Select EP).Count

                        If II > 0 Then
                            IndProfissional = True
                        End If
                    End If
                End If

                '2- Valida oficial (Oficial)
                If It(0).CODOFICIAL <> 0 Then
                    Dim EscArb As New GALRANIA.Dados.csEscalaArbitragem
                    Dim EscOf As New GALRANIA.Dados.csEscalaoficial

                    Dim EoO = EscOf.GetDetail
                    Dim EaA = EscArb.GetDetail

                    Dim AA = From EO In EoO
                             Join EA In EaA On EO.CODESCALAARBITRAGEM Equals EA.PKCODESCALAARBITRAGEM
                             Select EO, EA

                    Dim ListaFO = FuncOf.GetDetail
                    Dim II = From b In AA
                             Join FO In ListaFO On b.EO.CODFUNCAOOFICIAL Equals FO.PKCODFUNCAOOFICIAL
                             Where b.EO.CODESCALAARBITRAGEM = b.EA.PKCODESCALAARBITRAGEM And
                                 b.EO.CODOFICIAL = It(0).CODOFICIAL And
                                 b.EA.CODJOGO = __Parametros.CodJogo And
                                 FO.INDARBITRO And
                                 FO.NUMPRIORIDADEOFICIAL = 1
                             Select b.EO, b.EA

                    If II.Count > 0 Then
                        IndOficialCapitao = True
                    End If
                End If

                '3- Valida se capitao (Atleta)
                If It(0).CODATLETA <> 0 Then
                    ' The captain path needs the athlete to appear in this game's line-up for this
                    ' form's team with the captain flag set.
                    Dim III = From EJ In Ec.GetDetail
                              Where _
                                  EJ.CODATLETA = It(0).CODATLETA And _
                                  EJ.INDCAPITAO And _
                                  EJ.CODTIME = equipe And _
                                  EJ.CODJOGO = __Parametros.CodJogo
                              Select EJ

                    If III.Count > 0 Then
                        IndAtletaCapitao = True
                    End If
                End If

                If (IndOficialCapitao Or IndProfissional Or IndAtletaCapitao) Then
                    Return True
                Else
                    MessageBox.Show("Você não tem permissão para validar a súmula.", "Sem permissão", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If

            End If

        Catch ex As Exception
            ' Erl returns the last numbered label passed in this method (30, 40 or 50), or 0
            ' before the first one. The wrapped message passes up through ValidaPresumulaVolei and
            ' is shown by btnValidar_Click.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - LogIn - linha: " & Erl)))
        End Try

    End Function

    ''' <summary>
    ''' Rewrites the box in place: it lowercases the text, removes the listed keywords and
    ''' characters, then doubles single quotes before the text goes into LogIn's quoted LIKE
    ''' literal. For example, "Joao;Select" becomes "joao;" once "select" is removed, then "joao".
    ''' And "d'ana" becomes "d''ana".
    ''' </summary>
    Private Sub ValidateInput(ByVal txt As TextBox)
        Try
            txt.Text = Replace(LCase(txt.Text), "drop", String.Empty)
            txt.Text = Replace(LCase(txt.Text), "select", String.Empty)
            txt.Text = Replace(LCase(txt.Text), "--", String.Empty)
            txt.Text = Replace(LCase(txt.Text), ";", String.Empty)
            txt.Text = Replace(LCase(txt.Text), "insert", String.Empty)
            txt.Text = Replace(LCase(txt.Text), "update", String.Empty)
            txt.Text = Replace(LCase(txt.Text), "xp_", String.Empty)
            txt.Text = Replace(LCase(txt.Text), "'", "''")
        Catch ex As Exception
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - ValidateInput - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Shows a hand cursor while the pointer is over either button, and the leave handlers restore
    ''' the default.
    ''' </summary>
    Private Sub btnCancelar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnCancelar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnValidar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnValidar.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnValidar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnValidar.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs on every close, whether after cancel or after validation, and reloads the owning game
    ''' list. If neither the owner nor its MDI children is a frmListarJogos, First throws and the
    ''' error is shown.
    ''' </summary>
    Private Sub frmValidarPreSumula_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            Dim Frm As frmListarJogos = If(TypeOf Me.Owner Is frmListarJogos, Me.Owner, Me.Owner.MdiChildren.OfType(Of frmListarJogos)().First()) 'Mono's ShowDialog makes the main window the owner
            Frm.CarregarJogo()
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - frmValidarPreSumula_FormClosed - linha: " & Erl)))
        End Try
    End Sub


    ''' <summary>
    ''' Background loop that opens the reader cooperatively, then repeatedly checks its status,
    ''' captures a finger and converts it to a template. Each template is matched against the
    ''' first-finger templates and then the second-finger ones. UI work is posted with BeginInvoke
    ''' because this runs off the UI thread, and every exception is swallowed.
    ''' </summary>
    Private Sub IdentifyThread()
        Try
            ' Re-reads the first reader into the shared field, replacing the instance the
            ' constructor stored.
            fpReader = ReaderCollection.GetReaders()(0)
            If fpReader Is Nothing Then
                BeginInvoke(Sub() MessageBox.Show("Could not enumerate sensor.  Please verify a DigitalPersona sensor is connected and try again."))
                BeginInvoke(Function()
                                Me.Close()
                                Return True
                            End Function)
            Else
                Dim readerStatus As Constants.ResultCode = Constants.ResultCode.DP_DEVICE_FAILURE
                readerStatus = fpReader.Open(Constants.CapturePriority.DP_PRIORITY_COOPERATIVE)
                ' If the reader fails to open, a message is shown and the form is closed from the
                ' UI thread.
                If readerStatus <> Constants.ResultCode.DP_SUCCESS Then
                    BeginInvoke(Function()
                                    MessageBox.Show("Failed to open device.  Please verify a DigitalPersona sensor is connected or is not in use by another application.")
                                    Me.Close()
                                    Return True
                                End Function)
                Else
                    Dim identificationfmds As New List(Of Fmd)
                    While bContinueIdentify

                        Dim result2 As IdentifyResult

                        ' A failed status query ends the loop and closes the form, as a failed
                        ' capture does further down.
                        readerStatus = fpReader.GetStatus()
                        If readerStatus <> Constants.ResultCode.DP_SUCCESS Then
                            BeginInvoke(Sub() MessageBox.Show("Capture failed."))
                            BeginInvoke(Function()
                                            Me.Close()
                                            Return True
                                        End Function)
                            Exit While
                        End If

                        ' A busy or not-ready reader shows a message and the loop repeats. A
                        ' reader needing calibration is calibrated in place and then polled again.
                        If fpReader.Status.Status = Constants.ReaderStatuses.DP_STATUS_BUSY Then
                            BeginInvoke(Sub() MessageBox.Show("Device Busy.  Try again."))
                        ElseIf fpReader.Status.Status = Constants.ReaderStatuses.DP_STATUS_NEED_CALIBRATION Then
                            fpReader.Calibrate()
                        ElseIf fpReader.Status.Status <> Constants.ReaderStatuses.DP_STATUS_READY Then
                            BeginInvoke(Sub() MessageBox.Show("Device not ready.  Try again."))
                        Else
                            ' Captures an ISO image at the first resolution the reader lists.
                            Dim captureResult = fpReader.Capture(Constants.Formats.Fid.ISO, Constants.CaptureProcessing.DP_IMG_PROC_DEFAULT, -1, fpReader.Capabilities.Resolutions(0))
                            If captureResult.ResultCode <> Constants.ResultCode.DP_SUCCESS Then
                                BeginInvoke(Sub() MessageBox.Show("Capture failed."))
                                BeginInvoke(Function()
                                                Me.Close()
                                                Return True
                                            End Function)
                                Exit While
                            End If

                            ' A capture cancelled by ValidaPresumulaVolei comes back with canceled
                            ' quality and ends the loop.
                            If captureResult.Quality = Constants.CaptureQuality.DP_QUALITY_CANCELED Then
                                Exit While
                            End If

                            ' No finger or a timeout shows a message and ends the loop, so
                            ' fingerprint login stops for this form instance while typed logins
                            ' still work.
                            If captureResult.Quality = Constants.CaptureQuality.DP_QUALITY_NO_FINGER Or captureResult.Quality = Constants.CaptureQuality.DP_QUALITY_TIMED_OUT Then
                                BeginInvoke(Sub() MessageBox.Show("Capture timed out."))
                                Exit While
                            End If

                            ' A suspected fake finger only shows a message, and the loop goes on
                            ' to another capture.
                            If captureResult.Quality = Constants.CaptureQuality.DP_QUALITY_FAKE_FINGER Then
                                BeginInvoke(Sub() MessageBox.Show("Possible fake finger was detected.  Try again."))
                            Else
                                Dim bmp As Bitmap = CreateBitmap(captureResult.Data.Views(0).RawImage, captureResult.Data.Views(0).Width, captureResult.Data.Views(0).Height)

                                ' Converts the captured image to an ISO template for comparison.
                                Dim resultConversion As DataResult(Of Fmd) = FeatureExtraction.CreateFmdFromFid(captureResult.Data, Constants.Formats.Fmd.ISO)

                                If (resultConversion.ResultCode <> Constants.ResultCode.DP_SUCCESS) Then
                                    BeginInvoke(Sub() MessageBox.Show("Could not create Fmd.  Try again."))

                                Else
                                    If fmdListPrint1.Count > 0 Then

                                        ' Indexes(0)(0) is the position of the first candidate in
                                        ' fmdListPrint1, and so also in userIdList1. On a match,
                                        ' DigitalIdentificada runs on the UI thread and the
                                        ' one-second sleep spaces out repeated reads. A comparison
                                        ' error skips the second-finger search.
                                        result2 = Comparison.Identify(resultConversion.Data, 0, fmdListPrint1, 21475, 4)
                                        If result2.ResultCode <> Constants.ResultCode.DP_SUCCESS Then
                                            BeginInvoke(Sub() MessageBox.Show("Identification failure."))
                                            Continue While
                                        ElseIf result2.Indexes.Length >= 1 Then
                                            BeginInvoke(Function()
                                                            DigitalIdentificada(userIdList1(result2.Indexes(0)(0)))
                                                            Return True
                                                        End Function)
                                            Threading.Thread.Sleep(1000)
                                            Continue While
                                        End If
                                    End If
                                    ' Reached when there are no first-finger templates or the
                                    ' first-finger search found no candidate. The second-finger
                                    ' search maps a hit through userIdList2 in the same way.
                                    If fmdListPrint2.Count > 0 Then
                                        result2 = Comparison.Identify(resultConversion.Data, 0, fmdListPrint2, 21475, 4)
                                        If result2.ResultCode <> Constants.ResultCode.DP_SUCCESS Then
                                            BeginInvoke(Sub() MessageBox.Show("Identification failure."))
                                        ElseIf (result2.Indexes.Length = 0) Then
                                            BeginInvoke(Function()
                                                            Return True
                                                        End Function)
                                            Threading.Thread.Sleep(1000)
                                        Else
                                            If result2.Indexes.Length >= 1 Then
                                                BeginInvoke(Function()
                                                                DigitalIdentificada(userIdList2(result2.Indexes(0)(0)))
                                                                Return True
                                                            End Function)
                                                Threading.Thread.Sleep(1000)
                                            Else
                                                Continue While
                                            End If
                                        End If
                                    Else
                                        BeginInvoke(Function()
                                                        Return True
                                                    End Function)
                                    End If
                                End If

                            End If
                        End If
                    End While

                    ' After the loop the reader is disposed and the shared field cleared. The UI
                    ' thread may also have disposed it during validation.
                    fpReader.Dispose()
                    fpReader = Nothing
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills the two template and login list pairs, from the web service when
    ''' __Parametros.IndInternet is set or from the local user table otherwise, then starts
    ''' IdentifyThread.
    ''' </summary>
    Private Sub LoadFingerPrint()
        Try
            Dim U As New GALRANIA.Dados.csUsuario
            Dim Us As New GALRANIA.Dados.csUsuarioFields

            Dim strXML As String = String.Empty
            If __Parametros.IndInternet Then
                Dim C = New CalroLix.ConexaoSqlServer.wsConexaoMMSoapClient
                Dim D = C.ConsultaUsuarioGeral((((System.DateTime.Now.Year - 356) + (System.DateTime.Now.Day * 5)) - 150) * 115 & "__pkey", __Parametros.CodFederacao)
                If Not IsNothing(D) Then
                    ' Each row may carry both fingers. A non-empty column holds Base64 text of
                    ' ASCII XML, which is decoded and deserialized into a template.
                    For Each E In D.Rows
                        If E("dsc_digital_dedo1") <> String.Empty Then
                            strXML = System.Text.Encoding.ASCII.GetString(Convert.FromBase64String(CStr(E("dsc_digital_dedo1"))))
                            fmdListPrint1.Add(Fmd.DeserializeXml(strXML))
                            userIdList1.Add(E("nom_acesso"))
                        End If
                        If E("dsc_digital_dedo2") <> String.Empty Then
                            strXML = System.Text.Encoding.ASCII.GetString(Convert.FromBase64String(CStr(E("dsc_digital_dedo2"))))
                            fmdListPrint2.Add(Fmd.DeserializeXml(strXML))
                            userIdList2.Add(E("nom_acesso"))
                        End If
                    Next
                End If
            Else
                ' Locally the XML is stored directly, without Base64, and only users whose two
                ' finger columns are both non-null are read.
                For Each Us In U.GetDetail("dsc_digital_dedo1 is not null and dsc_digital_dedo2 is not null")
                    If Us.DSCDIGITALDEDO1 <> String.Empty Then
                        strXML = Us.DSCDIGITALDEDO1
                        fmdListPrint1.Add(Fmd.DeserializeXml(strXML))
                        userIdList1.Add(Us.NOMACESSO)
                    End If
                    If Us.DSCDIGITALDEDO2 <> String.Empty Then
                        strXML = Us.DSCDIGITALDEDO2
                        fmdListPrint2.Add(Fmd.DeserializeXml(strXML))
                        userIdList2.Add(Us.NOMACESSO)
                    End If
                Next
            End If

            ' The flag is set before Start so the loop's first test passes. As a background
            ' thread, it does not keep the process alive when the application exits.
            bContinueIdentify = True
            threadIdentify = New Threading.Thread(AddressOf IdentifyThread)
            threadIdentify.IsBackground = True
            threadIdentify.Start()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A finger identified by IdentifyThread fills the first empty login (coach, then captain) with the user's
    ''' stored password (as frmAcesso's offline fingerprint login does); with both filled, the validation runs.
    ''' </summary>
    Private Sub DigitalIdentificada(ByVal login As String)
        ' Loads all users and picks the exact login in memory. With no match, the password stays
        ' empty.
        Dim Lo_User = New GALRANIA.Dados.csUsuario().GetDetail(String.Empty).Where(Function(u) u.NOMACESSO = login).ToList()
        Dim senha As String = If(Lo_User.Count = 0, String.Empty, New GALRANIA.Security().DecryptString(Lo_User(0).DSCSENHA))
        If txtLogin.Text = String.Empty Then
            txtLogin.Text = login
            txtSenha.Text = senha
        ElseIf txtLoginCap.Text = String.Empty AndAlso txtLogin.Text <> login Then
            txtLoginCap.Text = login
            txtSenhaCap.Text = senha
        End If
        ' Once the second box has text, the normal button path runs, including its empty-field
        ' checks and both LogIn checks.
        If txtLoginCap.Text <> String.Empty Then btnValidar_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Expands an 8-bit grayscale image to 24-bit RGB by writing each byte three times. For
    ''' example, input byte 3 fills rgbBytes 9, 10 and 11. It returns Nothing on any error.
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
            Dim data As Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), Imaging.ImageLockMode.WriteOnly, Imaging.PixelFormat.Format24bppRgb)
            ' Rows are copied one at a time because the bitmap's Stride can exceed width*3 through
            ' 4-byte row alignment. A 3-pixel row holds 9 bytes but occupies 12 in the bitmap.
            For i As Integer = 0 To bmp.Height - 1
                Dim p As New IntPtr(data.Scan0.ToInt64() + data.Stride * i)
                System.Runtime.InteropServices.Marshal.Copy(rgbBytes, i * bmp.Width * 3, p, bmp.Width * 3)
            Next
            bmp.UnlockBits(data)
            Return bmp
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class
