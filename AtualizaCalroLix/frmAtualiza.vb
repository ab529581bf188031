' Updater form that stops running CalroLix processes, reads a version, a destination folder and a
' zip path from a temporary text file, extracts the zip into a temporary folder, and copies its
' contents over the destination. It then removes the leftovers and starts CalroLix again. The Load
' handler calls AtualizaVersao, which runs ExtraiZIP and then AlteraArquivos; AlteraArquivos uses
' CopiaDiretorio for subfolders. ProcessosMono finds processes to stop and isOpen guards the final
' zip deletion. Every step is appended to a log in the temp folder, and the bTerminado flag is
' shared with FormClosing, which reads it to decide whether closing must be confirmed and pending
' files removed through DeletaArquivos.
Imports System.IO
Imports Ionic.Zip
Public Class frmAtualiza
    ''' <summary>
    ''' sPathMM is the destination folder, taken from the second line of the temp file.
    ''' DeletaArquivos reads it as well, and it is Nothing until that file has been read.
    ''' </summary>
    Private sNumVersao, sPathMM As String
    ''' <summary>
    ''' The log is recreated at the start of each run and deleted only after a successful run, so it
    ''' is left behind when the update fails or stops early.
    ''' </summary>
    Private sFileLog As String = IO.Path.GetTempPath.ToString + "LogUpdateCalroLix.txt"
    ''' <summary>
    ''' Set just before the form closes on purpose, so FormClosing skips its confirmation prompt.
    ''' </summary>
    Private bTerminado As Boolean = False

    Private Sub frmAtualiza_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A user close before the work ends asks for confirmation; answering No sets e.Cancel and
        ' keeps the form open.
        If Not bTerminado Then
            If MessageBox.Show("Tem certeza que deseja fechar a atualização? Todo o processo será perdido.", "Sair", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                DeletaArquivos()
            Else
                e.Cancel = True
            End If
        End If
    End Sub
    Private Sub frmAtualiza_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Shown before the work starts because AtualizaVersao runs synchronously inside Load,
            ' and the form must be visible to display progress.
            Me.Show()
            AtualizaVersao()
        Catch ex As Exception
            ' The log may already have been deleted by a successful run, or never created, so it
            ' is only appended to when it still exists.
            If IO.File.Exists(sFileLog) Then
                IO.File.AppendAllText(sFileLog, vbCrLf & If(ex.InnerException, ex).Message.ToString & vbCrLf)
            End If
            MessageBox.Show("Erro na atualização do CalroLix. - " & If(ex.InnerException, ex).Message.ToString)
        End Try
    End Sub
    Private Sub AtualizaVersao()
        Dim sPathPastaArquivosAlterar, sPathVersao, sPathFileZIP As String
        Dim arquivosUpdate() As String
        Try
10:         If IO.File.Exists(sFileLog) Then
20:             IO.File.Delete(sFileLog)
            End If

            IO.File.AppendAllText(sFileLog, "Iniciando processo de atualização" & vbCrLf & vbCrLf)
            ' Each process named CalroLix is killed, together with the Mono hosts that
            ' ProcessosMono returns on Linux, so that no running instance holds the files about to
            ' be replaced.
            IO.File.AppendAllText(sFileLog, "Terminando o processo CalroLix.exe" & vbCrLf)

30:         For Each processo As Process In Process.GetProcessesByName("CalroLix").Concat(ProcessosMono("CalroLix.exe"))
40:             processo.Kill()
            Next
            IO.File.AppendAllText(sFileLog, "Processo(s) terminado(s)" & vbCrLf & vbCrLf)

50:         sPathVersao = IO.Path.GetTempPath & "86112F79943476DE4D809700BE100EC0.txt"
            ' Without the temp file there is nothing to apply, so the user is told to run with
            ' administrator rights, the flag is set to skip the close prompt, and the form closes.
            If Not IO.File.Exists(sPathVersao) Then
                MessageBox.Show("Ocorreu um problema na atualização. É necessário abrir o aplicativo com permissões de administrador para que ocorra a atualização normalmente.")
                bTerminado = True
                Me.Close()
                Exit Sub
            End If

            pbProcesso.Maximum = 100
            lblInfo.Text = "Organizando arquivos"
            pbProcesso.Value = 1
            ' The temp file must hold at least three lines, read in order: version, destination
            ' folder, zip path. The file is deleted once they are read.
            IO.File.AppendAllText(sFileLog, "Recuperando informações presentes no .txt temporário." & vbCrLf)
60:         arquivosUpdate = IO.File.ReadAllLines(sPathVersao)
70:         sNumVersao = arquivosUpdate(0)
80:         sPathMM = arquivosUpdate(1)
90:         sPathFileZIP = arquivosUpdate(2)
            IO.File.AppendAllText(sFileLog, "Informações Recuperadas." & vbCrLf & vbCrLf)
            IO.File.AppendAllText(sFileLog, "Deletando .txt temporário" & vbCrLf)
100:        IO.File.Delete(sPathVersao)
            IO.File.AppendAllText(sFileLog, ".txt temporário deletado." & vbCrLf & vbCrLf)

            IO.File.AppendAllText(sFileLog, "Extraindo .zip" & vbCrLf)
110:        sPathPastaArquivosAlterar = ExtraiZIP(sPathFileZIP)
            IO.File.AppendAllText(sFileLog, ".zip descompactado." & vbCrLf & vbCrLf)
            pbProcesso.Value = 100

            IO.File.AppendAllText(sFileLog, "Atualizando arquivos" & vbCrLf)
120:        Call AlteraArquivos(sPathPastaArquivosAlterar, sPathMM)
            IO.File.AppendAllText(sFileLog, "Arquivos atualizados." & vbCrLf & vbCrLf)
            ' AlteraArquivos changed Maximum to file and folder counts, so the bar is reset to
            ' full here.
            pbProcesso.Maximum = 100
            pbProcesso.Value = 100
            IO.File.AppendAllText(sFileLog, "Deletando pasta de atualização." & vbCrLf)
            If Directory.Exists(sPathPastaArquivosAlterar) Then
130:            Directory.Delete(sPathPastaArquivosAlterar, True)
            End If
            IO.File.AppendAllText(sFileLog, "Pasta de atualização deletada." & vbCrLf & vbCrLf)

            MessageBox.Show("Atualização concluída! Clique em OK para fechar a atualização e iniciar o CalroLix.", "Concluido", MessageBoxButtons.OK)

            IO.File.AppendAllText(sFileLog, "Deletando .zip" & vbCrLf)
            If IO.File.Exists(sPathFileZIP) Then
                If Not isOpen(sPathFileZIP) Then
140:                IO.File.Delete(sPathFileZIP)
                    IO.File.AppendAllText(sFileLog, ".zip deletado." & vbCrLf & vbCrLf)
                Else
                    IO.File.AppendAllText(sFileLog, ".zip NÃO deletado." & vbCrLf & vbCrLf)
                End If
            ElseIf IO.File.Exists(Split(sPathFileZIP, ".zip")(0)) Then
                If Not isOpen(Split(sPathFileZIP, ".zip")(0)) Then
150:                IO.File.Delete(Split(sPathFileZIP, ".zip")(0))
                    IO.File.AppendAllText(sFileLog, ".zip deletado." & vbCrLf & vbCrLf)
                Else
                    IO.File.AppendAllText(sFileLog, ".zip NÃO deletado." & vbCrLf & vbCrLf)
                End If
            End If
            ' When running from a build folder, the executable is expected one level above it:
            ' "C:\proj\bin\Debug\" becomes "C:\proj\CalroLix.exe". Otherwise it sits next to the
            ' updater.
            If InStr(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                System.Diagnostics.Process.Start(Replace(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\CalroLix.exe"))
            Else
                System.Diagnostics.Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "CalroLix.exe")
            End If
            bTerminado = True
            IO.File.Delete(sFileLog)
            Application.Exit()
        Catch ex As Exception
            ' Erl() returns the number of the last numbered label passed, so a failure inside
            ' ExtraiZIP reports 110, and that number is placed directly before the message.
            Throw New Exception("Erro. Linha - " & Erl() & If(ex.InnerException, ex).Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Under Mono a program started by another one is named "mono-sgen", not after its .exe: on Linux the
    ''' mono processes running sExe are found by their command line.
    ''' </summary>
    Private Function ProcessosMono(ByVal sExe As String) As List(Of Process)
        Dim lista As New List(Of Process)
        ' Returns an empty list off Unix, so the Concat in AtualizaVersao adds nothing there.
        If Environment.OSVersion.Platform <> PlatformID.Unix Then Return lista
        For Each processo As Process In Process.GetProcessesByName("mono-sgen").Concat(Process.GetProcessesByName("mono"))
            Try
                ' /proc/<pid>/cmdline holds the arguments separated by NUL characters, so
                ' splitting on Chr(0) gives one entry per argument.
                Dim args As String() = IO.File.ReadAllText("/proc/" & processo.Id & "/cmdline").Split(Chr(0))
                ' Backslashes are turned into slashes so that Windows-style paths also yield a
                ' file name, which is compared with sExe case-insensitively.
                If args.Any(Function(a) IO.Path.GetFileName(a.Replace("\", "/")).ToLower = sExe.ToLower) Then lista.Add(processo)
            Catch ex As Exception
            End Try
        Next
        Return lista
    End Function
    Private Sub AlteraArquivos(ByVal sPastaOrigem As String, ByVal sPastaDestino As String)
        Try
            Dim fileInfo As FileInfo
            Dim directoryInfo_Origem As New DirectoryInfo(sPastaOrigem), directoryInfo_Destino As New DirectoryInfo(sPastaDestino)
            Dim subs_Dirs As DirectoryInfo() = directoryInfo_Origem.GetDirectories

            lblInfo.Text = "Alterando arquivos"
            ' Only top-level files count toward the bar; skipped files jump past the increment, so
            ' the bar may stop short of Maximum.
            pbProcesso.Maximum = directoryInfo_Origem.GetFiles.Length
            pbProcesso.Value = 0
            IO.File.AppendAllText(sFileLog, vbCrLf & vbCrLf)
            IO.File.AppendAllText(sFileLog, "Iniciando alteração de arquivos. " & DateTime.Now.ToString("hh:mm") & " " & vbCrLf)
            IO.File.AppendAllText(sFileLog, "Pasta Origem -> " & sPastaOrigem & vbCrLf)
            IO.File.AppendAllText(sFileLog, "Pasta Destino -> " & sPastaDestino & vbCrLf & vbCrLf)

            IO.File.AppendAllText(sFileLog, "Iniciando Cópia de Arquivos." & vbCrLf & vbCrLf)
            For Each item As FileInfo In directoryInfo_Origem.GetFiles
                Try
                    fileInfo = Nothing
                    Select Case item.Name.ToString.ToLower
                        ' The updater never overwrites itself: besides the fixed names, the
                        ' running executable's own file name (the last "\" segment of its path) is
                        ' skipped.
                        Case "atualizacalrolix.exe", "atualizacalrolix", System.Diagnostics.Process.GetCurrentProcess.MainModule.FileName.ToString.ToLower.Split("\")(System.Diagnostics.Process.GetCurrentProcess.MainModule.FileName.ToString.ToLower.Split("\").Length - 1)
                            IO.File.AppendAllText(sFileLog, "• Passou pelo AtualizaCalroLix.exe e pulou." & vbCrLf)
                            Continue For
                        Case "ionic.zip.reduced.dll"
                            IO.File.AppendAllText(sFileLog, "• Passou pela dll de .ZIP e pulou." & vbCrLf)
                            Continue For
                        ' The file Bancos.xml and the folder bancos in the update are never
                        ' applied, so the destination's own copies stay untouched.
                        Case "bancos.xml"
                            IO.File.AppendAllText(sFileLog, "• Passou pelo Bancos.xml e pulou." & vbCrLf)
                            Continue For
                    End Select
                    IO.File.AppendAllText(sFileLog, "• Não é Exceção e sim > " & item.Name.ToString & " ." & vbCrLf)
                    IO.File.AppendAllText(sFileLog, "• Cria fs com path -> " & item.FullName & vbCrLf)
                    fileInfo = New FileInfo(item.FullName)
                    If IsNothing(fileInfo) Then
                        IO.File.AppendAllText(sFileLog, "• fs foi igual a Nothing " & vbCrLf)
                    Else
                        IO.File.AppendAllText(sFileLog, "• Vai copiar o fs para " & directoryInfo_Destino.FullName & item.Name & vbCrLf)
                        ' Paths are joined by plain concatenation, so the destination folder from
                        ' the temp file is expected to end with a separator.
                        If IO.File.Exists(directoryInfo_Destino.FullName & item.Name) Then
                            IO.File.AppendAllText(sFileLog, "• Arquivo existe, deletando destino." & vbCrLf)
                            Kill(directoryInfo_Destino.FullName & item.Name)
                        End If
                        IO.File.AppendAllText(sFileLog, "• Usando filecopy. Origem: " & item.FullName & " || destino: " & directoryInfo_Destino.FullName & item.Name & vbCrLf)
                        FileCopy(item.FullName, directoryInfo_Destino.FullName & item.Name)
                        IO.File.AppendAllText(sFileLog, "• fs copiado" & vbCrLf)
                    End If
                    fileInfo = Nothing
                Catch ex As Exception
                    ' Any failure on one file aborts the whole update. The full exception text
                    ' goes up to the outer handler, which logs it and rethrows only the message.
                    IO.File.AppendAllText(sFileLog, "• Exceção --> " & If(ex.InnerException, ex).Message.ToString & vbCrLf)
                    Throw New Exception(If(ex.InnerException, ex).ToString.ToString)
                End Try
                pbProcesso.Value += 1
                IO.File.AppendAllText(sFileLog, "• Indo para próximo arquivo / fim do For" & vbCrLf)
            Next
            IO.File.AppendAllText(sFileLog, vbCrLf)
            IO.File.AppendAllText(sFileLog, "Cópia de Arquivos Terminada." & vbCrLf)
            pbProcesso.Value = 0
            lblInfo.Text = "Alterando Pastas"
            pbProcesso.Maximum = subs_Dirs.Length
            IO.File.AppendAllText(sFileLog, "Iniciando cópia de subpastas. Nº de Subs: " & subs_Dirs.Length & vbCrLf)
            For Each item As DirectoryInfo In subs_Dirs
                If item.Name.ToString.ToLower.Trim = "bancos" Then
                    pbProcesso.Value += 1
                    IO.File.AppendAllText(sFileLog, "Pulou o Diretório: " & directoryInfo_Destino.FullName & item.Name & vbCrLf)
                Else
                    IO.File.AppendAllText(sFileLog, "Diretório: " & directoryInfo_Destino.FullName & item.Name & vbCrLf)
                    ' Each update subfolder replaces its destination counterpart entirely: the old
                    ' folder is deleted, then CopiaDiretorio rebuilds it recursively, for example
                    ' temp\Data becomes sPathMM\Data.
                    If IO.Directory.Exists(directoryInfo_Destino.FullName & item.Name) Then
                        IO.Directory.Delete(directoryInfo_Destino.FullName & item.Name, True)
                    End If
                    CopiaDiretorio(item.FullName, directoryInfo_Destino.FullName, True)
                    pbProcesso.Value += 1
                End If
            Next
        Catch ex As Exception
            IO.File.AppendAllText(sFileLog, "EXCEÇÃO EM ALGUM PONTO >> " & If(ex.InnerException, ex).Message.ToString & vbCrLf)
            Throw New Exception(If(ex.InnerException, ex).Message.ToString)
        End Try
    End Sub
    Private Function ExtraiZIP(ByVal sPathFileZIP As String) As String
        Try
            Dim newfileinfo_Diretorio As DirectoryInfo
            Dim sPathTemp As String
            Dim filew As FileInfo = New FileInfo(sPathFileZIP)
            IO.File.AppendAllText(sFileLog, vbCrLf & vbCrLf)
            IO.File.AppendAllText(sFileLog, "Iniciando descompactação do .zip." & vbCrLf)
            IO.File.AppendAllText(sFileLog, "Localização do .zip -> " & sPathFileZIP & "." & vbCrLf)
            ' A fixed extraction folder is wiped and recreated on every run, so no files from an
            ' earlier extraction remain. The returned path ends in "\", which callers rely on when
            ' concatenating.
            sPathTemp = IO.Path.GetTempPath & "98BBFEA1E0026ABE824343A23119FC1B\"
            IO.File.AppendAllText(sFileLog, "Localização da pasta a ser criada -> " & sPathTemp & "." & vbCrLf)
            If IO.Directory.Exists(sPathTemp) Then
                IO.Directory.Delete(sPathTemp, True)
            End If
            newfileinfo_Diretorio = IO.Directory.CreateDirectory(sPathTemp)
            IO.File.AppendAllText(sFileLog, "Diretório criado." & vbCrLf)
            IO.File.AppendAllText(sFileLog, "Lendo o .zip." & vbCrLf)
            Dim newzipfile_ZipFile As ZipFile = ZipFile.Read(sPathFileZIP)
            Try
                Dim sPathBase As String = IO.Path.GetFullPath(sPathTemp)
                For Each item As ZipEntry In newzipfile_ZipFile
                    ' Each entry's resolved full path must start with the base folder. An entry
                    ' such as "..\x.dll" resolves outside it and aborts the extraction with an
                    ' error.
                    Dim sPathDestinoItem As String = IO.Path.GetFullPath(IO.Path.Combine(sPathBase, item.FileName))
                    If Not sPathDestinoItem.StartsWith(sPathBase, StringComparison.OrdinalIgnoreCase) Then
                        newzipfile_ZipFile.Dispose()
                        Throw New Exception("Entrada inválida no .zip: " & item.FileName)
                    End If
                    item.Extract(sPathTemp)
                Next
            Finally
                ' The Finally block disposes the archive whether extraction succeeds or fails.
                newzipfile_ZipFile.Dispose()
            End Try
            IO.File.AppendAllText(sFileLog, "Descompactação completa." & vbCrLf & vbCrLf)
            Return sPathTemp
        Catch ex As Exception
            Throw New Exception(If(ex.InnerException, ex).Message.ToString)
        End Try
    End Function
    ''' <summary>
    ''' sDestino must end with a separator, because the file copies below join it with the folder
    ''' name without adding one.
    ''' </summary>
    Private Sub CopiaDiretorio(ByVal sOrigem As String, ByVal sDestino As String, Optional ByVal bCopiaSubPastas As Boolean = False)
        Try
            Dim directoryInfo_Origem As New DirectoryInfo(sOrigem)
            Dim directoryInfo_Subs As DirectoryInfo() = directoryInfo_Origem.GetDirectories
            Dim fileInfos As FileInfo()

            ' The target folder is recreated empty, so CopyTo with overwrite False meets no
            ' existing files.
            If Directory.Exists(sDestino & "\" & directoryInfo_Origem.Name) Then
                Directory.Delete(sDestino & "\" & directoryInfo_Origem.Name, True)
            End If
            Directory.CreateDirectory(sDestino & "\" & directoryInfo_Origem.Name)
            fileInfos = directoryInfo_Origem.GetFiles
            For Each item As FileInfo In fileInfos
                Dim sNewPath As String = System.IO.Path.Combine(sDestino & directoryInfo_Origem.Name, item.Name)
                item.CopyTo(sNewPath, False)
            Next

            If bCopiaSubPastas Then
                For Each subdiretorio In directoryInfo_Subs
                    ' Recursion passes destination\Name\ as the new parent, so each source
                    ' folder's tree is reproduced one level deeper.
                    Dim sNewPath As String = System.IO.Path.Combine(sDestino, directoryInfo_Origem.Name) & "\"
                    CopiaDiretorio(subdiretorio.FullName, sNewPath, bCopiaSubPastas)
                Next
            End If
        Catch ex As Exception
            Throw New Exception(If(ex.InnerException, ex).Message.ToString)
        End Try
    End Sub
    Private Sub DeletaArquivos()
        Try
            ' Removes the temp instruction file so the next run finds nothing to apply; sPathMM is
            ' deleted only when it names an existing file.
            If IO.File.Exists(IO.Path.GetTempPath & "86112F79943476DE4D809700BE100EC0.txt") Then
                IO.File.Delete(IO.Path.GetTempPath & "86112F79943476DE4D809700BE100EC0.txt")
            End If
            If IO.File.Exists(sPathMM) Then
                IO.File.Delete(sPathMM)
            End If
        Catch ex As Exception
            Throw New Exception(If(ex.InnerException, ex).Message.ToString)
        End Try
    End Sub
    Private Function isOpen(ByVal sPath As String) As Boolean
        Dim fs As FileStream
        Dim fi As FileInfo
        Try
            fi = New FileInfo(sPath)
            fs = Nothing
            Try
                ' An exclusive read-write open fails if any other handle holds the file, and any
                ' such failure is reported as "open". The Finally block closes the test stream
                ' even on the Return paths.
                fs = fi.Open(FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            Catch ex As Exception
                Return True
            Finally
                If Not IsNothing(fs) Then
                    fs.Close()
                End If
            End Try
            Return False
        Catch ex As Exception
            Throw New Exception(If(ex.InnerException, ex).Message.ToString)
        End Try
    End Function
End Class
