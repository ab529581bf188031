' Manages local game database files through two panels chosen by user type: officials back up a
' downloaded game to the server, and administrators export a game from the server into an
' encrypted .esumula file. Officials list the Bancos\*.db files on disk, match them against server
' data, and upload the chosen file in chunks through the web service, then request a notification.
' Administrators list games from the service, download the chosen game in chunks, and encrypt it
' with a key and IV derived by SHA-512. Import reverses this: it decrypts .esumula files into the
' Bancos folder and appends each game's data to Bancos.xml. Every service call goes to the second
' client when CodFederacao is 10, and the field iCodJogo carries the selected game between the
' handlers and the worker methods.
Imports System.IO
Imports System.Xml
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.Security.Permissions
Imports System.Threading


Public Class frmGerenciaJogo

    ''' <summary>
    ''' Holds the selected game code. In the backup path a non-zero value marks a backup in
    ''' progress, and each exit of btnUploadJogo_Click and BackupJogo sets it back to 0. The export
    ''' path overwrites it on each click.
    ''' </summary>
    Dim iCodJogo As Integer = 0

    ''' <summary>
    ''' Read only in the Load handler, where just "OFICIAL" and "ADMINISTRADOR" change panel
    ''' visibility. Any other value leaves both panels as the designer set them, so no grid is
    ''' loaded.
    ''' </summary>
    Dim sTipoUsuario As String

    ''' <summary>
    ''' The main form argument is not stored; only the user type is kept for the Load handler.
    ''' </summary>
    Public Sub New(ByRef frmPrincipalSistema As frmPrincipalSistema, ByVal sTipoUser As String)
        InitializeComponent()
        sTipoUsuario = sTipoUser
    End Sub

    ''' <summary>
    ''' Builds a comma list of game codes from the local .db file names and binds the service's data
    ''' for those codes to dgvJogo. It closes the form when no usable file exists.
    ''' </summary>
    Private Sub MontaDgvBackup(ByVal sPath As String)
        Try

            Dim objMMNacional As New ConexaoSqlServer.wsConexaoMMSoapClient
            Dim objCYRERO As New wsConexaoCYRERO.wsConexaoMMSoapClient
40:

            Dim diretorio As New DirectoryInfo(sPath)
            ' DirectoryInfo.Create does nothing when the folder already exists; on a first run it
            ' creates the folder, so GetFiles does not fail.
            diretorio.Create()
50:

            Dim di = diretorio.GetFiles("*.db")

            Dim asJogo As String()
            Dim sJogosCompact As String = String.Empty

            For Each fi As FileInfo In di
100:
                asJogo = fi.Name.Split("_")
110:
                ' Only names that split into exactly two parts on "_" count. "Jogo_42.db" is used,
                ' while a name with more underscores, such as a downloaded backup name, is
                ' skipped.
                If asJogo.Length <> 2 Then Continue For
120:
                ' For "Jogo_42.db" and then "Jogo_7.db" the list becomes "42" and then "42,7". IIf
                ' evaluates both branches, which is harmless here because both only build strings.
                sJogosCompact = IIf(sJogosCompact = String.Empty, fi.Name.Split("_")(1).Replace(".db", ""), sJogosCompact & "," & fi.Name.Split("_")(1).Replace(".db", ""))
            Next

            If sJogosCompact = String.Empty Then
                MessageBox.Show("Esse computador não possui jogos baixados.", "Sem jogo", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Closing from inside Load means the caller sees a form that shuts right after the
                ' message.
                Me.Close()
                Exit Sub
            End If

140:
            Dim dtJogos As DataTable
            ' Federation code 10 selects the second service client; the same rule is repeated for
            ' every service call in this form.
            If MGlobal.__Parametros.CodFederacao = 10 Then
                ' The first argument is recomputed from the current date on every call, so its
                ' value changes from day to day.
                dtJogos = objCYRERO.RetornaDadosJogos(((Date.Now.Year - 356) + (Date.Now.Day * 5) - 150) * 115 & "__pkey", sJogosCompact)
            Else
                dtJogos = objMMNacional.RetornaDadosJogos(((Date.Now.Year - 356) + (Date.Now.Day * 5) - 150) * 115 & "__pkey", sJogosCompact)
            End If

150:
            Me.dgvJogo.DataSource = dtJogos
        Catch ex As Exception
            ' Only the innermost exception message is kept; the Load handler adds its own context
            ' when it shows it.
            Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message))
        End Try
    End Sub

    Private Sub frmGerenciaJogo_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Sets which panel is visible first, then loads only that panel's grid. This order matters
    ''' because the visibility checks below decide which loader runs.
    ''' </summary>
    Private Sub frmGerenciaJogo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try


            'Habilitando a visibilidade de acordo com o tipo de usuário:
            If sTipoUsuario = "OFICIAL" Then
                Me.pnlBackup.Visible = True
                Me.pnlExporta.Visible = False
            ElseIf sTipoUsuario = "ADMINISTRADOR" Then
                Me.pnlBackup.Visible = False
                Me.pnlExporta.Visible = True
            End If

            ' When running from a bin\Debug folder, Bancos is placed beside bin in the project
            ' folder; otherwise it sits under the application folder. For example,
            ' "C:\p\bin\Debug\" becomes "C:\p\Bancos\". BackupJogo, GerarXml and the import
            ' handler use the same rule.
            Dim sPath As String = String.Empty
            If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", CompareMethod.Binary) > 0 Then
                sPath = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Bancos\", 1, -1, CompareMethod.Binary)
            Else
                sPath = AppDomain.CurrentDomain.BaseDirectory & "Bancos\"
            End If

            If pnlBackup.Visible = True Then
                Me.MontaDgvBackup(sPath)
            ElseIf pnlExporta.Visible = True Then
                Me.MontaDgvExportarBanco()
            End If
        Catch ex As Exception
            ' Erl() appends the last numeric label reached before the error.
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New System.Exception(ex.Message & " - frmGerenciaJogo_Load" & " - linha: " & Erl())))
        End Try
    End Sub

    ''' <summary>
    ''' A double-click takes the same path as the upload button, including its reason check and busy
    ''' check.
    ''' </summary>
    Private Sub dgvJogo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
10:
            Call btnUploadJogo_Click(Nothing, Nothing)

        Catch ex As Exception
            MessageBox.Show(ex.Message & " - dgvJogo_DoubleClick" & " - linha: " & Erl, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' A double-click on the export grid runs the export button's handler.
    ''' </summary>
    Private Sub dgvExportar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvExportar.DoubleClick
        Try
10:
            Call btnExportar_Click(Nothing, Nothing)

        Catch ex As Exception
            MessageBox.Show(ex.Message & " - dgvExportar_DoubleClick" & " - linha: " & Erl, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the game code from the first column of the selected row, asks for a destination folder
    ''' and starts the export. With no row selected, SelectedRows(0) throws and the catch below
    ''' shows the message.
    ''' </summary>
    Private Sub btnExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportar.Click
        Try
10:
            iCodJogo = CInt(CType(Me.dgvExportar.SelectedRows(0).DataBoundItem, System.Data.DataRowView).Item(0).ToString())

            If iCodJogo = 0 Then
                MessageBox.Show("Selecione um Jogo.", "Não Selecionado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            fbdExport.RootFolder = Environment.SpecialFolder.Desktop
            fbdExport.Description = "Local de Download do Jogo"

            ' The dialog's result is not checked here. Only an empty SelectedPath, which is what a
            ' first cancel leaves, stops the export.
            fbdExport.ShowDialog()

            Dim sLocalML As String = fbdExport.SelectedPath

            If sLocalML <> String.Empty Then
20:
                ExportarPArquivo(sLocalML)
            Else
                MessageBox.Show("Selecione um local de download.", "Não Selecionado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message & " - btnExportar_Click" & " - linha: " & Erl, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Validates the reason text and the busy state, reads the selected row, and asks the server
    ''' whether this game already has a backup before calling BackupJogo.
    ''' </summary>
    Private Sub btnUploadJogo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUploadJogo.Click

        Try

            ' All spaces are removed before the check, so a reason made only of spaces is
            ' rejected.
            If ((Me.txtMotivo.Text.Replace(" ", "").Trim()) = String.Empty) Then
                MessageBox.Show("Descreva os motivos para este backup.", "Sem Motivo", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' BackupJogo calls Application.DoEvents while uploading, so a grid double-click can
            ' reach this handler again mid-upload. The non-zero game code turns that second call
            ' away.
            If iCodJogo <> 0 Then
                MessageBox.Show("Aguarde o Backup terminar.", "Backup em andamento", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
10:
            ' The code is set before the remaining checks, so from here on every early return or
            ' error must reset it.
            iCodJogo = CInt(CType(Me.dgvJogo.SelectedRows(0).DataBoundItem, System.Data.DataRowView).Item(0).ToString())
            Dim sCodFederacao As String = CType(Me.dgvJogo.SelectedRows(0).DataBoundItem, System.Data.DataRowView).Item("COD_FEDERACAO").ToString
            Dim sCodConfederacao As String = CType(Me.dgvJogo.SelectedRows(0).DataBoundItem, System.Data.DataRowView).Item("COD_CONFEDERACAO").ToString

            ' Empty cells, including DBNull values, become "0" so that the later Integer
            ' conversions in the BackupJogo call succeed.
            If sCodFederacao = String.Empty Then
                sCodFederacao = 0
            End If
            If sCodConfederacao = String.Empty Then
                sCodConfederacao = 0
            End If


            ' The strings are compared to 0 through implicit numeric conversion. The request is
            ' refused only when both the game code and the confederation code are zero.
            If iCodJogo = 0 And sCodConfederacao = 0 Then
                MessageBox.Show("Selecione um banco.", "Não Selecionado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim oMMnacMMSoapClient As ConexaoSqlServer.wsConexaoMMSoapClient = MMProxy.SetProxyWS(New ConexaoSqlServer.wsConexaoMMSoapClient())

            If oMMnacMMSoapClient.ExisteBackup((((Date.Now.Year - 356) + (Date.Now.Day * 5) - 150) * 115) & "__pkey", iCodJogo) = False Then
20:
                BackupJogo(iCodJogo, sCodFederacao, sCodConfederacao)
            Else
                If MessageBox.Show("Já foi feito um backup deste jogo. Tem certeza que deseja fazer outro?", "Backup Repetido", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
30:
                    BackupJogo(iCodJogo, sCodFederacao, sCodConfederacao)
                Else
                    ' Declining the repeated backup releases the busy flag before leaving.
                    iCodJogo = 0
                    Exit Sub
                End If

            End If


        Catch ex As Exception
            ' Any failure, including one rethrown from BackupJogo, releases the busy flag so that
            ' a new backup can start.
            iCodJogo = 0
            MessageBox.Show(ex.Message & " - btnUploadJogo_Click" & " - linha: " & Erl, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    ''' <summary>
    ''' Uploads Bancos\Jogo_&lt;code&gt;.db under a server name built from the federation or
    ''' confederation, the game and the login. It sends an empty first call and then the file in
    ''' 81920-byte chunks, and finally asks the service to send the backup notice with the reason.
    ''' </summary>
    Private Sub BackupJogo(ByVal CodJogo As Integer, ByVal codFederacao As Integer, ByVal codConfederacao As Integer)
        Try
            Dim sLocal As String = String.Empty

            If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", CompareMethod.Binary) > 0 Then
                sLocal = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Bancos\" & "Jogo_" & CodJogo & ".db", 1, -1, CompareMethod.Binary)
            Else
                sLocal = AppDomain.CurrentDomain.BaseDirectory & "Bancos\" & "Jogo_" & CodJogo & ".db"
            End If
20:
            ' A missing local file ends the backup here and releases the busy flag.
            If Not File.Exists(sLocal) Then
                MessageBox.Show("O arquivo desse jogo não foi encontrado no computador.", "Arquivo não foi Encontrado", MessageBoxButtons.OK, MessageBoxIcon.Error)
                iCodJogo = 0
                Exit Sub
            End If

            ' A confederation code takes precedence over the federation code. Federation 3 with
            ' confederation 0 gives "F3", and confederation 7 gives "C7" whatever the federation
            ' is.
            Dim sCodFD As String = "F" & codFederacao
            If codConfederacao <> 0 Then
                sCodFD = "C" & codConfederacao
            End If

30:
            ' For game 42, prefix "F3" and login "a.b", the name is
            ' "Backup\Banco_F3_42_User_ab.db"; dots in the login are removed.
            Dim fileName As String = "Banco_" & sCodFD & "_" & CodJogo & "_User_" & MGlobal.__Parametros.NomAcesso.Replace(".", "") & ".db"
            Dim finalName As String = "Backup\" & fileName
            Dim objSuperJogo As ConexaoSqlServer.wsConexaoMMSoapClient = MMProxy.SetProxyWS(New ConexaoSqlServer.wsConexaoMMSoapClient)
            Dim objCBSecurity As New GALRANIA.Security


            ' The reason box is disabled and the upload button hidden while the loop runs, so the
            ' input cannot change mid-upload.
            pbUpload.Visible = True
            pbUpload.Show()
            Me.lblProgress.Visible = True
            Cursor.Current = Cursors.WaitCursor
            txtMotivo.Enabled = False
            Me.lblProgress.Text = "Backup em andamento."
            Me.pbUpload.Value = 0
            btnUploadJogo.Visible = False
40:
            ' Turns off the HTTP 100-Continue handshake, so each request body is sent without
            ' first waiting for the server's go-ahead.
            System.Net.ServicePointManager.Expect100Continue = False

            ' The first call sends no data with False; every chunk below passes True for the same
            ' file name.
            objSuperJogo.WriteFile(((Date.Now.Year - 356) + (Date.Now.Day * 5) - 150) * 115 & "__pkey", finalName, Nothing, False)

            Dim iBufferSize As Integer = 81920
60:
            Dim iChunkSize As Long

            Using fs = New FileStream(sLocal, FileMode.Open, FileAccess.Read)
70:
                If fs.Length > 0 Then

                    Dim fTotal As Double = 0, PercentagePerFloat As Double
                    ' Each full chunk is worth this share of the bar. For a 200,000-byte file that
                    ' is 81920*100/200000 = 40.96, so the bar goes to 41 and then 82, and on the
                    ' third chunk it is set to Maximum because 82 + 40.96 exceeds 100 when Maximum
                    ' is 100.
                    PercentagePerFloat = ((iBufferSize * 100) / fs.Length)
80:

                    While fs.Position < fs.Length
90:
                        ' DoEvents keeps the form painting during the upload, and the half-second
                        ' sleep per chunk makes an N-chunk file take at least N/2 seconds.
                        Application.DoEvents()

100:
                        System.Threading.Thread.Sleep(500)
110:
                        ' The last chunk takes only the remainder. In the 200,000-byte example it
                        ' is 200,000 - 163,840 = 36,160 bytes.
                        If (fs.Length - fs.Position) >= iBufferSize Then
120:
                            iChunkSize = iBufferSize

130:
                        Else
140:
                            iChunkSize = fs.Length - fs.Position
150:
                        End If

160:
                        Application.DoEvents()

170:

                        ' The upper bound is iChunkSize - 1, so the array holds exactly iChunkSize
                        ' bytes.
                        Dim bytech(iChunkSize - 1) As Byte
180:
                        fs.Read(bytech, 0, iChunkSize)

190:
                        Try

200:

                            System.Net.ServicePointManager.Expect100Continue = False
210:

                            Application.DoEvents()

                            objSuperJogo.WriteFile(((Date.Now.Year - 356) + (Date.Now.Day * 5) - 150) * 115 & "__pkey", finalName, bytech, True)
230:

                            Application.DoEvents()

240:
                        Catch ex As Exception

                            ' The upload error is rethrown with its message only; the outer catch
                            ' restores the controls and adds the label.
                            Throw New Exception(ex.Message.ToString)

                        End Try

                        ' fTotal keeps the fractional sum, so rounding each step does not make the
                        ' bar drift.
                        fTotal += PercentagePerFloat

                        If pbUpload.Value + PercentagePerFloat > pbUpload.Maximum Then
                            pbUpload.Value = pbUpload.Maximum
                        Else
                            pbUpload.Value = CInt(fTotal)
                        End If
260:
                    End While
270:
                End If
280:
            End Using
290:
            ' A False result still counts as a finished backup; only the message text changes.
            Dim bRetorno As Boolean = objSuperJogo.EnviaEmailBackup(((Date.Now.Year - 356) + (Date.Now.Day * 5) - 150) * 115 & "__pkey", MGlobal.__Parametros.CodUsuario, CodJogo, txtMotivo.Text)
            If bRetorno = True Then
                MessageBox.Show("O backup foi feito com sucesso.", "Backup feito", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                MessageBox.Show("O backup foi feito, no entanto houve algum erro no encaminhamento para o suporte. Favor, entrar em contato com a federação.", "Backup feito", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

            ' Resets the form for the next backup and clears the busy flag.
            txtMotivo.Text = String.Empty
            txtMotivo.Enabled = True
            iCodJogo = 0
            pbUpload.Hide()
            pbUpload.Visible = False
            pbUpload.Value = 0
            Me.lblProgress.Visible = False
            btnUploadJogo.Visible = True


        Catch ex As Exception
            ' On failure the busy flag and progress controls are reset before rethrowing to
            ' btnUploadJogo_Click, which shows the message.
            iCodJogo = 0
            pbUpload.Hide()
            pbUpload.Visible = False
            pbUpload.Value = 0
            Me.lblProgress.Visible = False
            btnUploadJogo.Visible = True
            Throw New Exception(ex.Message & " - BackupJogo" & " - linha: " & Erl())
        End Try

    End Sub

    ''' <summary>
    ''' Fetches the game's data, names the table "jogo" and merges it into Bancos.xml beside the
    ''' Bancos folder. When the file already exists the rows are appended to its first table;
    ''' otherwise the table becomes the file's first table. The parameter hides the form's field of
    ''' the same name.
    ''' </summary>
    Private Sub GerarXml(ByVal iCodJogo As Integer)
        Try
            Dim objMMnac As ConexaoSqlServer.wsConexaoMMSoapClient = MMProxy.SetProxyWS(New ConexaoSqlServer.wsConexaoMMSoapClient())
            Dim objCYRERO As wsConexaoCYRERO.wsConexaoMMSoapClient = MMProxy.SetProxyWSFMF(New wsConexaoCYRERO.wsConexaoMMSoapClient())

            Dim ds As New DataSet("bancos")

            Dim dt As DataTable
            If MGlobal.__Parametros.CodFederacao = 10 Then
                dt = objCYRERO.ConsultaDadosJogo(((Date.Now.Year - 356) + (Date.Now.Day * 5) - 150) * 115 & "__pkey", iCodJogo)
            Else
                dt = objMMnac.ConsultaDadosJogo(((Date.Now.Year - 356) + (Date.Now.Day * 5) - 150) * 115 & "__pkey", iCodJogo)
            End If

            dt.TableName = "jogo"

            Dim sPathXml As String
            If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", CompareMethod.Binary) > 0 Then
                sPathXml = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Bancos.xml", 1, -1, CompareMethod.Binary)
            Else
                sPathXml = AppDomain.CurrentDomain.BaseDirectory & "Bancos.xml"
            End If

            If IO.File.Exists(sPathXml) Then
                ' Reading with the schema written below restores the columns and types, so the
                ' appended rows match the stored table.
                ds.ReadXml(sPathXml)

                For Each dr1 As DataRow In dt.Rows
                    Dim drAdd As DataRow = ds.Tables(0).NewRow
                    For Each dc1 As DataColumn In dt.Columns
                        ' Rows are copied by column name, so every column of the new table must
                        ' already exist in the stored table or the assignment throws.
                        drAdd(dc1.ColumnName) = dr1(dc1.ColumnName)
                    Next
                    ds.Tables(0).Rows.Add(drAdd)
                Next
            Else
                ds.Tables.Add(dt.Copy)
            End If
            ' The schema is written with the data so that the next import can read the column
            ' definitions back.
            ds.WriteXml(sPathXml, XmlWriteMode.WriteSchema)
310:

        Catch ex As Exception
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New System.Exception(ex.Message & " - GerarXml" & " - linha: " & Erl())))
        End Try
    End Sub

    ''' <summary>
    ''' Kept at form level so that the Finally block can close both streams on any exit; closing a
    ''' FileStream that is already closed has no effect.
    ''' </summary>
    Dim fsInput As System.IO.FileStream
    Dim fsOutput As System.IO.FileStream
    Private Enum CryptoAction
        'Define the enumeration for CryptoAction.
        ActionEncrypt = 1
        ActionDecrypt = 2
    End Enum

    Dim strFileToEncrypt As String
    Dim strFileToDecrypt As String
    Dim strOutputEncrypt As String
    Dim strOutputDecrypt As String

    ''' <summary>
    ''' Streams the input file through a Rijndael CryptoStream into the output file, in either
    ''' direction. Export encrypts with this method and import decrypts with it, both using
    ''' CreateKey and CreateIV.
    ''' </summary>
    Private Sub EncryptOrDecryptFile(ByVal strInputFile As String, ByVal strOutputFile As String, ByVal bytKey As Byte(), ByVal bytIV As Byte(), ByVal Direction As CryptoAction)
        Try

            fsInput = New System.IO.FileStream(strInputFile, _
                        System.IO.FileMode.Open, System.IO.FileAccess.Read)
            fsOutput = New System.IO.FileStream(strOutputFile, _
                        System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Write)
            ' An existing output file is truncated, so a shorter result leaves no trailing bytes
            ' from an earlier, longer file.
            fsOutput.SetLength(0)
            Dim bytBuffer(4096) As Byte
            Dim lngBytesProcessed As Long = 0
            Dim lngFileLength As Long = CType(fsInput.Length, Long)
            Dim intBytesInCurrentBlock As Integer
            Dim csCryptoStream As CryptoStream
            ' RijndaelManaged keeps its defaults here: 128-bit blocks, CBC mode and PKCS7 padding,
            ' which match the 16-byte IV from CreateIV.
            Dim cspRijndael As New RijndaelManaged()

            Select Case Direction
                Case CryptoAction.ActionEncrypt
                    csCryptoStream = New CryptoStream(fsOutput, cspRijndael.CreateEncryptor(bytKey, bytIV), CryptoStreamMode.Write)
                Case CryptoAction.ActionDecrypt
                    csCryptoStream = New CryptoStream(fsOutput, cspRijndael.CreateDecryptor(bytKey, bytIV), CryptoStreamMode.Write)
            End Select

            ' The loop stops on the byte count taken from the length read at the start. Each read
            ' uses at most 4096 bytes of the buffer.
            While lngBytesProcessed < lngFileLength
                intBytesInCurrentBlock = fsInput.Read(bytBuffer, 0, 4096)
                csCryptoStream.Write(bytBuffer, 0, intBytesInCurrentBlock)
                lngBytesProcessed = lngBytesProcessed + CType(intBytesInCurrentBlock, Long)
            End While

            ' Closing the CryptoStream writes the final padded block to fsOutput, so it must close
            ' before fsOutput does.
            csCryptoStream.Close()
            fsInput.Close()
            fsOutput.Close()

        Catch ex As Exception
            Throw
        Finally
            If fsInput IsNot Nothing Then fsInput.Close()
            If fsOutput IsNot Nothing Then fsOutput.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Hashes the fixed string with SHA-512, storing each character as one byte, and returns bytes
    ''' 32 to 47 of the 64-byte hash as the 16-byte IV.
    ''' </summary>
    Private Function CreateIV() As Byte()

        'Initialize the variables needed for the SHA-512 hash.
        Dim strIV As String = "esumula"
        Dim chrData() As Char = strIV.ToCharArray
        ' GetUpperBound returns the length minus one, so the array below has exactly one byte per
        ' character; a 5-character string gives bound 4 and 5 bytes.
        Dim intLength As Integer = chrData.GetUpperBound(0)
        Dim bytStringData(intLength) As Byte
        Dim SHA As SHA512Managed
        Dim bytHashData As Byte()
        Dim bytIV(15) As Byte
        Dim i As Integer
        Dim intCounter As Integer

        'Convert the password to an array of bytes.
        For i = 0 To chrData.GetUpperBound(0)
            bytStringData(i) = CByte(Asc(chrData(i)))
        Next

        SHA = New SHA512Managed()
        'Create the hash using the password.
        bytHashData = SHA.ComputeHash(bytStringData)
        'Initialize the Initialization_vector.
        For intCounter = 32 To 47
            bytIV(intCounter - 32) = bytHashData(intCounter)
        Next

        Return bytIV

    End Function

    ''' <summary>
    ''' Uses the same hashing as CreateIV but returns bytes 0 to 31 as a 256-bit key, so the key and
    ''' IV come from parts of one hash that do not overlap. Files round-trip only when both ends use
    ''' the same string.
    ''' </summary>
    Private Function CreateKey() As Byte()

        'Build an encryption key.

        'Initialize the variables needed for the SHA-512 hash.
        Dim strKey As String = "esumula"
        Dim chrData() As Char = strKey.ToCharArray
        Dim intLength As Integer = chrData.GetUpperBound(0)
        Dim bytStringData(intLength) As Byte
        Dim SHA As SHA512Managed
        Dim bytHashData As Byte()
        Dim bytKey(31) As Byte
        Dim i As Integer
        Dim intCounter As Integer

        'Convert the password to an array of bytes.
        For i = 0 To chrData.GetUpperBound(0)
            bytStringData(i) = CByte(Asc(chrData(i)))
        Next

        SHA = New SHA512Managed()
        'Create the hash using the password.
        bytHashData = SHA.ComputeHash(bytStringData)
        'Initialize the encryption key.
        For intCounter = 0 To 31
            bytKey(intCounter) = bytHashData(intCounter)
        Next

        Return bytKey

    End Function
    ''' <summary>
    ''' Lists the games for the current official and federation from the service into dgvExportar.
    ''' btnExportar_Click reads the game code from this table's first column.
    ''' </summary>
    Private Sub MontaDgvExportarBanco()
        Try
            Dim wsMMnac As New ConexaoSqlServer.wsConexaoMMSoapClient()
            Dim wsCYRERO As New wsConexaoCYRERO.wsConexaoMMSoapClient()

            Dim dt As DataTable
            If MGlobal.__Parametros.CodFederacao = 10 Then
                dt = wsCYRERO.ListarJogosSemData(((Date.Now.Year - 356) + (Date.Now.Day * 5) - 150) * 115 & "__pkey", MGlobal.__Parametros.CodOficial, MGlobal.__Parametros.CodFederacao, False)
            Else
                dt = wsMMnac.ListarJogosSemData(((Date.Now.Year - 356) + (Date.Now.Day * 5) - 150) * 115 & "__pkey", MGlobal.__Parametros.CodOficial, MGlobal.__Parametros.CodFederacao, False)
            End If

            Me.dgvExportar.DataSource = dt

        Catch ex As Exception
            Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Downloads the selected game into Sumula_&lt;code&gt;.db in the chosen folder and then
    ''' encrypts it into Sumula_&lt;code&gt;.esumula, deleting the plain file. It pulls the size
    ''' first, then the bytes from increasing offsets until that size is reached.
    ''' </summary>
    Private Sub ExportarPArquivo(ByVal sPath As String)

        Try
            Dim objMMnac As ConexaoSqlServer.wsConexaoMMSoapClient = MMProxy.SetProxyWS(New ConexaoSqlServer.wsConexaoMMSoapClient())
            Dim objCYRERO As wsConexaoCYRERO.wsConexaoMMSoapClient = MMProxy.SetProxyWSFMF(New wsConexaoCYRERO.wsConexaoMMSoapClient())

            Dim iCont As Integer, iTotal As Integer

            pbExporta.Visible = True
            Me.lblExporta.Visible = True
            btnExportar.Visible = False

            Cursor.Current = Cursors.WaitCursor

            Dim sLocalOriginalESumula As String = sPath & "\Sumula_" & iCodJogo & ".esumula"
            Dim sLocalOriginal As String = sPath & "\Sumula_" & iCodJogo & ".db"

            ' Removing an earlier export first means an aborted run leaves no older .esumula under
            ' the same name.
            If File.Exists(sLocalOriginalESumula) Then
                File.Delete(sLocalOriginalESumula)
            End If

            Try
                Dim fs As FileStream = Nothing
                Try

                    fs = New FileStream(sLocalOriginal, FileMode.Create, FileAccess.Write)

                    Application.DoEvents()

                    If MGlobal.__Parametros.CodFederacao = 10 Then
                        iCont = objCYRERO.RetornaTamanho(((Date.Now.Year - 356) + (Date.Now.Day * 5) - 150) * 115 & "__pkey", MGlobal.__Parametros.CodFederacao, iCodJogo)
                    Else
                        ' The total size is fetched once, and the loop below stops when the
                        ' received byte count reaches it.
                        iCont = objMMnac.RetornaTamanho(((Date.Now.Year - 356) + (Date.Now.Day * 5) - 150) * 115 & "__pkey", MGlobal.__Parametros.CodFederacao, iCodJogo)
                    End If
                    Application.DoEvents()

                    Dim fTotal As Double = 0, fPercentPerFloat As Double = 0
                    iTotal = 0
                    Dim bt() As Byte

                    pbExporta.Style = ProgressBarStyle.Continuous
                    pbExporta.Step = 1

                    Me.lblProgress.Text = "Fazendo download do jogo"
                    pbExporta.Value = 0

                    ' Each request asks for data starting at the current offset; iTotal moves
                    ' forward only by the length of what comes back.
                    While iTotal < iCont

                        Application.DoEvents()
                        If MGlobal.__Parametros.CodFederacao = 10 Then
                            bt = objCYRERO.EnviarArquivos(((Date.Now.Year - 356) + (Date.Now.Day * 5) - 150) * 115 & "__pkey", iCodJogo, MGlobal.__Parametros.CodFederacao, iTotal)
                        Else
                            bt = objMMnac.EnviarArquivos(((Date.Now.Year - 356) + (Date.Now.Day * 5) - 150) * 115 & "__pkey", iCodJogo, MGlobal.__Parametros.CodFederacao, iTotal)
                        End If

                        ' With iCont = 500,000 and 100,000-byte responses, each response adds 20
                        ' to the bar.
                        fPercentPerFloat = CDbl((bt.Length * 100) / iCont)
                        fs.Write(bt, 0, bt.Length)
                        iTotal += bt.Length

                        Application.DoEvents()

                        fTotal += fPercentPerFloat

                        If pbExporta.Value + fPercentPerFloat > pbExporta.Maximum Then
                            pbExporta.Value = pbExporta.Maximum
                        Else
                            pbExporta.Value = CInt(fTotal)
                        End If

                    End While

                    fs.Flush()
                    ' The stream is closed before encryption so that all downloaded bytes are on
                    ' disk when the file is read again.
                    fs.Close()
                    fs.Dispose()
                Catch ex As Exception
                    If fs IsNot Nothing Then fs.Close()
                    ' The download error is wrapped with a connection hint; the catch below
                    ' replaces it with its own message and removes the partial files.
                    Throw New Exception("Não foi possível fazer o download do arquivo. Por favor, verifique a conexão com a internet e tente novamente." & vbCrLf & ex.Message & vbCrLf & If(ex.InnerException Is Nothing, "", ex.InnerException.Message))
                End Try

                Call EncryptOrDecryptFile(sLocalOriginal, sLocalOriginalESumula, CreateKey(), CreateIV(), CryptoAction.ActionEncrypt)

                ' Only the encrypted .esumula file stays in the chosen folder.
                My.Computer.FileSystem.DeleteFile(sLocalOriginal)
            Catch ex As Exception
                ' File.Delete does not throw when the file is absent, so this cleanup works
                ' whichever step failed.
                File.Delete(sLocalOriginal)
                File.Delete(sLocalOriginalESumula)
                MessageBox.Show("Erro ao fazer download do banco.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Information)
                lblExporta.Visible = False
                pbExporta.Visible = False
                btnExportar.Visible = True
                Exit Sub
            End Try

            MessageBox.Show("Progresso do Download: Terminado!", "Terminado", MessageBoxButtons.OK, MessageBoxIcon.Information)
            lblExporta.Refresh()
            lblExporta.Visible = False
            pbExporta.Visible = False
            btnExportar.Visible = True

        Catch ex As Exception
            ' The label in this message names a different routine than this method.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New System.Exception(ex.Message & " - geraBanco" & " - linha: " & Erl())))
        End Try

    End Sub

    ''' <summary>
    ''' Only configures and opens the dialog for multiple .esumula files; the import itself runs in
    ''' the FileOk handler.
    ''' </summary>
    Private Sub btnImportar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportar.Click
        Try
            ofdImportar.InitialDirectory = 0
            ofdImportar.Title = "Selecione o arquivo."
            ofdImportar.Filter = "Arquivos ESUMULA (*.esumula)|*.esumula"
            ofdImportar.FileName = String.Empty
            ofdImportar.Multiselect = True

            ofdImportar.ShowDialog()
        Catch ex As Exception
            MessageBox.Show("Erro ao abrir diálogo.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Decrypts each chosen .esumula file into Bancos\Jogo_&lt;code&gt;.db and records the game in
    ''' Bancos.xml. The code comes from the name pattern the export produces:
    ''' "C:\x\Sumula_42.esumula" gives "Sumula_42", then "42", then Jogo_42.db.
    ''' </summary>
    Private Sub ofdImportar_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ofdImportar.FileOk
        Try
            If e.Cancel = True Then
                Exit Sub
            End If

            If Me.ofdImportar.FileNames.Length = 0 Then
                Exit Sub
            End If
            Dim sLocalBanco As String = String.Empty
            Dim UdtFileName() As String = Nothing
            For Each JogoEsumula As String In ofdImportar.FileNames
                UdtFileName = JogoEsumula.Split("\"c, "/"c)
                ' Splitting on "." keeps the part before the first dot. A name without "_" after
                ' that makes Split("_")(1) throw, and the catch stops the loop, so files already
                ' processed stay imported.
                UdtFileName = UdtFileName(UdtFileName.Length - 1).Split(".")

                If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", CompareMethod.Binary) > 0 Then
                    sLocalBanco = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Bancos\Jogo_" & UdtFileName(0).Split("_")(1) & ".db", 1, -1, CompareMethod.Binary)
                Else
                    sLocalBanco = AppDomain.CurrentDomain.BaseDirectory & "Bancos\Jogo_" & UdtFileName(0).Split("_")(1) & ".db"
                End If

                ' CreateDirectory does nothing when the folder exists, so repeated imports are
                ' harmless.
                Directory.CreateDirectory(AppDomain.CurrentDomain.BaseDirectory & "Bancos")
                Call EncryptOrDecryptFile(JogoEsumula, sLocalBanco, CreateKey(), CreateIV(), CryptoAction.ActionDecrypt)

                ' The code string is converted to Integer when passed to GerarXml, so a
                ' non-numeric part throws into the catch.
                Call GerarXml(UdtFileName(0).Split("_")(1))

            Next
            MessageBox.Show("Importação concluída.", "Importação Concluída", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show("Erro ao importar os jogos.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End Try

    End Sub


    ''' <summary>
    ''' The three button pairs below show the hand cursor over the button and restore the default
    ''' cursor when the mouse leaves.
    ''' </summary>
    Private Sub btnExportar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportar.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnExportar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportar.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnImportar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImportar.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnImportar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImportar.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnUploadJogo_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUploadJogo.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnUploadJogo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUploadJogo.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

End Class
