' Downloads one version's zip from a SOAP web service in chunks into the temp folder, then starts
' the external updater executable and closes the application. The Load handler drives the whole
' run: it clears the log, calls AtualizaVersao, and AtualizaVersao calls DownloadZIP before
' writing a three-line hand-off text file and launching AtualizaCalroLix.exe. Every step rethrows
' errors with only the innermost message, so Load is the single place that reports them and
' deletes partial files through DeletaArquivos. A progress log in the temp folder is cleared at
' start and deleted on success, so it remains only after a failed run.
Imports System.IO
Public Class frmAtualizaVersao
    Private frmPai As frmAcesso
    ''' <summary>
    ''' Built once from the current year and day when the form is created; DownloadZIP recomputes
    ''' the same expression inline on each service call instead of reading this field.
    ''' </summary>
    Private sID As String = ((Date.Now.Year - 356) + (Date.Now.Day * 5) - 150) * 115 & "__pkey"
    Private wsConexaoMM As ConexaoSqlServer.wsConexaoMMSoapClient = MMProxy.SetProxyWS(New ConexaoSqlServer.wsConexaoMMSoapClient)
    Private sVersao As String
    Private sLogPath As String = Path.GetTempPath & "LogAtualizaVersaoMM.txt"

    ''' <summary>
    ''' Removes the relative zip path, which resolves against the current working directory, the
    ''' temp zip and the hand-off file; each file is checked first, so a missing one is skipped.
    ''' </summary>
    Private Sub DeletaArquivos()
        Try
            If File.Exists("CalroLix\CalroLix_" & sVersao & ".zip") Then
                File.Delete("CalroLix\CalroLix_" & sVersao & ".zip")
            End If
            If File.Exists(Path.GetTempPath & "CalroLix_" & sVersao & ".zip") Then
                File.Delete(Path.GetTempPath & "CalroLix_" & sVersao & ".zip")
            End If
            If File.Exists(Path.GetTempPath & "86112F79943476DE4D809700BE100EC0.txt") Then
                File.Delete(Path.GetTempPath & "86112F79943476DE4D809700BE100EC0.txt")
            End If
        Catch ex As Exception
            ' Rethrows a plain exception carrying only the inner or outer message; stack and type
            ' are dropped.
            Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message).ToString)
        End Try

    End Sub

    Private Sub AtualizaVersao()
        Try
            Dim sPathVersao As String
            Dim sPathTemporario As String
            Dim sPathTempRAR As String
            Dim sPath As String = AppDomain.CurrentDomain.BaseDirectory

            sPathVersao = "CalroLix\CalroLix_" & sVersao & ".zip"
            sPathTemporario = Path.GetTempPath & "CalroLix_" & sVersao & ".zip"
            sPathTempRAR = Path.GetTempPath & "86112F79943476DE4D809700BE100EC0.txt"

            File.AppendAllText(sLogPath, "Iniciando atualização. " & vbCrLf)

            lblInfo.Text = "Fazendo Download da nova versão"

            ' Faz o download da nova versão do CalroLix
            DownloadZIP(sPathVersao, sPathTemporario)

            ' AppendAllText appends, so without this delete a file from an earlier run would keep
            ' its old lines ahead of the new three.
            If File.Exists(sPathTempRAR) Then
                File.Delete(sPathTempRAR)
            End If

            ' Line order is the file's layout: version, then application directory, then
            ' downloaded zip path.
            File.AppendAllText(sPathTempRAR, sVersao & vbCrLf)

            File.AppendAllText(sPathTempRAR, sPath & vbCrLf)

            File.AppendAllText(sPathTempRAR, sPathTemporario & vbCrLf)

            File.AppendAllText(sLogPath, "Gravou informações no arquivo temporário " & Path.GetTempPath & "86112F79943476DE4D809700BE100EC0.txt." & vbCrLf)

            Dim pathAplicacao As String
            ' When running from a build folder, e.g. "C:\proj\bin\Debug\" becomes
            ' "C:\proj\AtualizaCalroLix.exe", so the updater is looked for in the project folder.
            If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                pathAplicacao = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\AtualizaCalroLix.exe")
            Else
                pathAplicacao = AppDomain.CurrentDomain.BaseDirectory & "AtualizaCalroLix.exe"
            End If

            File.AppendAllText(sLogPath, "Definiu localização do .exe -> " & pathAplicacao & ". " & vbCrLf)

            ' Realiza a atualização do CalroLix
            File.AppendAllText(sLogPath, "Inicia o processo do .exe. " & vbCrLf)
            Dim pAtualiza As Process = Process.Start(pathAplicacao)
            File.AppendAllText(sLogPath, "Processo iniciado. " & vbCrLf)
            File.AppendAllText(sLogPath, "Cria um array de processo AtualizaCalroLix.exe. " & vbCrLf)
            ' Under Mono the updater runs as "mono-sgen" and is not found by name: the started process counts too.
            Dim procList() As Process = Process.GetProcessesByName("AtualizaCalroLix")
            ' Success means the updater appears by name or the started process is still running;
            ' either way the log is deleted and the app exits.
            If procList.Length > 0 OrElse Not pAtualiza.HasExited Then
                File.AppendAllText(sLogPath, "Fecha a aplicação. " & vbCrLf)
                If File.Exists(sLogPath) Then
                    File.Delete(sLogPath)
                End If
                Application.Exit()
            Else
                File.AppendAllText(sLogPath, "Nenhum processo encontrado. " & vbCrLf)
                MessageBox.Show("Algo deu errado! Abra o CalroLix novamente para realizar a atualização.")
            End If

        Catch ex As Exception
            Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message).ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Asks the service for the total size of the server path, then requests chunks starting at
    ''' offset iRange until that size is reached.
    ''' </summary>
    Private Sub DownloadZIP(ByVal sPathServidor As String, ByVal sPathMaquina As String)
        Try
            File.AppendAllText(sLogPath, "Iniciando Download." & vbCrLf)
            Dim dadosBytesRecuperados As Byte()
            ' FileMode.Create truncates any earlier file at this path.
            Dim stream As New System.IO.FileStream(sPathMaquina, IO.FileMode.Create, System.IO.FileAccess.Write)

            Application.DoEvents()
            ' A size of zero or less skips the loop and leaves an empty file.
            Dim tamanho As Integer = wsConexaoMM.RetornaTamanhoPath((((Date.Now.Year - 356) + (Date.Now.Day * 5) - 150) * 115) & "__pkey", sPathServidor)

            Application.DoEvents()
            Dim iTotal = 0.0
            Dim iValorAtual = 0.0

            pbProcesso.Value = 0
            Dim iRange As Integer = 0
            ' With a size of 1000 and chunks of 250 bytes, each pass adds 25 to iTotal, so the bar
            ' shows 25, 50, 75, 100.
            While iRange < tamanho
                Application.DoEvents()
                dadosBytesRecuperados = wsConexaoMM.DownloadVersao((((Date.Now.Year - 356) + (Date.Now.Day * 5) - 150) * 115) & "__pkey", sPathServidor, iRange)
                iValorAtual = ((dadosBytesRecuperados.Length * 100) / tamanho)
                stream.Write(dadosBytesRecuperados, 0, dadosBytesRecuperados.Length)
                iRange = iRange + dadosBytesRecuperados.Length
                Application.DoEvents()
                iTotal = iTotal + (iValorAtual)

                ' Clamps to Maximum when rounding would push the bar past it.
                If pbProcesso.Value + iValorAtual > pbProcesso.Maximum Then
                    pbProcesso.Value = pbProcesso.Maximum
                Else
                    pbProcesso.Value = iTotal
                End If
                Application.DoEvents()

            End While

            stream.Flush()
            stream.Close()
            stream.Dispose()

            File.AppendAllText(sLogPath, "Download Concluído." & vbCrLf)
        Catch ex As Exception
            File.AppendAllText(sLogPath, "Erro no Download. Erro: " & If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message).ToString & vbCrLf)
            Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message).ToString)
        End Try

    End Sub

    Private Sub frmExportarDados_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try
            ' Shown first so the label and bar are visible; the download runs on the UI thread and
            ' the DoEvents calls keep the form painting.
            Me.Show()

            If File.Exists(sLogPath) Then
                File.Delete(sLogPath)
            End If

            AtualizaVersao()

        Catch ex As Exception
            DeletaArquivos()
            MessageBox.Show("Erro! - " & If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message).ToString)
        End Try

    End Sub

    Private Sub frmExportarDados_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Application.Exit after a successful launch closes the form without the abort prompt.
        If e.CloseReason = CloseReason.ApplicationExitCall Then Exit Sub
        Dim result As DialogResult = MessageBox.Show("O processo de atualização ainda não foi concluído. Deseja abortar?", "Atualização Incompleta", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

        ' Aborting deletes the partial files and shows the parent form again; No cancels the
        ' close.
        If result = DialogResult.Yes Then
            e.Cancel = False
            DeletaArquivos()
            frmPai.Show()
        Else
            e.Cancel = True
        End If
    End Sub

    Public Sub New(ByVal sNumVersao As String, ByVal frmAc As frmAcesso)
        InitializeComponent()
        sVersao = sNumVersao
        frmPai = frmAc
    End Sub
End Class
