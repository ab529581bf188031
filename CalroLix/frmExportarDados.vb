' Exports one finished, validated game from the local database to a federation's web service. On
' load, a one-shot timer calls ExportarJogo. That method checks the bordero and the game's finish,
' validation and upload state, renders the PDF reports through MRelatoriosBasquete and saves their
' file names on the local game record. It then sends a data package built by MontaClasseExportacao
' or MontaClasseExportacaoGARROTIX, uploads the PDFs with SubirArquivos, asks the service to send
' e-mail and marks the local record as uploaded. Federation 10 goes to the wsConexaoCYRERO client
' and every other federation to ConexaoSqlServer, so each remote step has two branches of the same
' shape. The flag bExportado is set only in ExportarJogo's Finally block and keeps the form open
' until that method ends, after which the form closes itself.
Imports GALRANIA.Dados
Imports GALRANIA

''' <summary>
''' Shown only to run one export. All interaction happens through message boxes, and the form closes
''' itself when ExportarJogo ends, whether the export succeeded, failed or was cancelled at a
''' prompt.
''' </summary>
Public Class frmExportarDados

    ''' <summary>
    ''' Holds the SQL text that ExportarJogo passes to ConsulteQuery; it is written and read only
    ''' inside that method.
    ''' </summary>
    Dim sSql As String = String.Empty
    ''' <summary>
    ''' Key string passed to WriteFile in SubirArquivos. It is computed from the date once, when the
    ''' form is constructed, whereas every other service call in this class recomputes the same
    ''' expression from Date.Now at the moment of the call.
    ''' </summary>
    Dim sID As String = (((Date.Now.Year - 356) + (Date.Now.Day * 5)) - 150) * 115 & "__pkey"
    ''' <summary>
    ''' Stays False until ExportarJogo's Finally block runs. FormClosing cancels any close while it
    ''' is False, so it must be set before the Me.Close that follows it there.
    ''' </summary>
    Private bExportado As Boolean = False
    ''' <summary>
    ''' Used only to encrypt the literal "cadastrar" for comparison with the NOMCTRPROCESSO values
    ''' of csProfissionalfiliado records, so those values are compared in their encrypted form.
    ''' </summary>
    Dim cEnc As New GALRANIA.Security()


    ''' <summary>
    ''' The export does not start here but on Timer1's first tick, so Load returns and the form can
    ''' be shown before the long synchronous export begins.
    ''' </summary>
    Private Sub frmExportarDados_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1.Start()

    End Sub


    ''' <summary>
    ''' Runs the whole export on the UI thread, and the order matters. PDFs are rendered first and
    ''' their names saved on the local game record. Then the data package is sent, the files are
    ''' uploaded and e-mail is requested, and only after that are DATUPLOAD and CODUSUARIOUPLOAD
    ''' saved locally. A No answer or a failed check leaves without an error, but the Finally block
    ''' still closes both clients, sets bExportado and closes the form, so every path ends with the
    ''' form gone.
    ''' </summary>
    Private Sub ExportarJogo()
        ' cJogo is used across the whole method, and the Catch block reloads it before clearing
        ' the upload markers.
        Dim cJogo As New GALRANIA.Dados.csJogo
        Dim cBordero As New GALRANIA.Dados.csBordero
        Dim cAcaoJogo As New GALRANIA.Dados.csAcaojogo
        ' Declared outside the Try so the Finally block can close whichever clients were created;
        ' FecharCliente ignores a client that is still Nothing.
        Dim wsConexaoMM As CalroLix.ConexaoSqlServer.wsConexaoMMSoapClient = Nothing
        Dim wsConexaoCYRERO As CalroLix.wsConexaoCYRERO.wsConexaoMMSoapClient = Nothing
        Try


            ' Both clients are created for every federation, even though each remote step below
            ' uses only one of them, chosen by CodFederacao.
            wsConexaoMM = MMProxy.SetProxyWS(New CalroLix.ConexaoSqlServer.wsConexaoMMSoapClient())
            wsConexaoCYRERO = MMProxy.SetProxyWSFMF(New CalroLix.wsConexaoCYRERO.wsConexaoMMSoapClient())
            Dim dtBordero As New DataTable
            ' Deferred LINQ query: the filter by CodJogo runs again each time the query is
            ' enumerated, first in the loop below and later by each Count call. It therefore
            ' yields only the bordero rows of the current game.
            Dim qryBordero = From BO In cBordero.GetDetail(String.Empty) Where BO.CODJOGO = __Parametros.CodJogo Select New With {BO.CODOFICIAL, BO.CODPROFISSIONALFILIADO}
            ' Actions of this game recorded by the process named "frmSeteMetros". A non-zero
            ' count, together with the modality checks below, decides whether the final-dispute
            ' report is rendered, uploaded and deleted.
            Dim qryAcao = From AJ In cAcaoJogo.GetDetail(String.Empty) Where AJ.CODJOGO = __Parametros.CodJogo And AJ.NOMCTRPROCESSO = "frmSeteMetros" Select AJ
            ' The DataTable serves only the signature check below; each bordero row contributes
            ' its CODOFICIAL and CODPROFISSIONALFILIADO as two integer columns.
            dtBordero.Columns.Add("cod_oficial", GetType(Integer))
            dtBordero.Columns.Add("cod_profissional_filiado", GetType(Integer))
            For Each cod In qryBordero

                Dim drBordero As DataRow = dtBordero.NewRow
                drBordero.Item("cod_oficial") = cod.CODOFICIAL
                drBordero.Item("cod_profissional_filiado") = cod.CODPROFISSIONALFILIADO
                dtBordero.Rows.Add(drBordero)
            Next
            If dtBordero.Rows.Count > 0 Then
                ' Only the first bordero row is checked, and a code of 0 in either column counts
                ' as a missing signature. Answering No leaves through Exit Sub, which still runs
                ' the Finally block and closes the form. Or does not short-circuit, so both
                ' columns are read even when the first is 0.
                If dtBordero.Rows(0).Item("cod_oficial") = 0 Or dtBordero.Rows(0).Item("cod_profissional_filiado") = 0 Then
                    If MessageBox.Show("Os responsaveis pelo clube e pelo jogo devem assinar o bordero. Se continuar sem os dois assinarem, o bordero será descartado. Deseja continuar?", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
                End If
            Else
                ' With no bordero rows at all, only modality 1 asks for confirmation and every
                ' other modality carries on silently. In that case no bordero PDF is made and the
                ' data package carries no bordero.
                If __Parametros.CodModalidade = 1 Then
                    If MessageBox.Show("O bordero não foi feito. Deseja exportar o jogo mesmo assim?", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
                End If
            End If

10:
            sSql = "select dat_upload, cod_usuario_validacao_oficial from jogo where cod_jogo = " & __Parametros.CodJogo & " and dat_termino is not null"
            Dim dtR As DataTable
            ' Federation 10 is routed to the wsConexaoCYRERO service and every other federation to
            ' ConexaoSqlServer. The same test is repeated for the data package, the file uploads
            ' and the e-mail request, and the key argument is rebuilt from Date.Now at each call.
            If __Parametros.CodFederacao = 10 Then
                dtR = wsConexaoCYRERO.ConsulteQuery((((Date.Now.Year - 356) + (Date.Now.Day * 5)) - 150) * 115 & "__pkey", sSql)
            Else
                dtR = wsConexaoMM.ConsulteQuery((((Date.Now.Year - 356) + (Date.Now.Day * 5)) - 150) * 115 & "__pkey", sSql)
            End If

            ' Loads the local record for CodJogo into cJogo's properties. The three nested checks
            ' below read them in order: finished, then allowed to export, then not yet uploaded.
            cJogo.GetDetail(__Parametros.CodJogo)
20:
            ' A DATTERMINO left at DateTime.MinValue marks a game that is not finished; that case
            ' falls through to the "Jogo não finalizado" message at the bottom.
            If (cJogo.DATTERMINO <> DateTime.MinValue) Then
30:
                ' Any one of three conditions allows the export: a non-zero CODUSUARIOUPLOAD, the
                ' SumulaValidada parameter, or the INDWO flag. If none holds, the user is told to
                ' validate the sumula first.
                If (cJogo.CODUSUARIOUPLOAD <> 0) Or (__Parametros.SumulaValidada) Or (cJogo.INDWO) Then
40:
                    ' A DATUPLOAD other than MinValue means the game was already uploaded, so the
                    ' "Jogo já exportado" branch runs instead. The Catch block resets DATUPLOAD to
                    ' MinValue, so a failed attempt does not block a retry.
                    If cJogo.DATUPLOAD = DateTime.MinValue Then

                        Dim sPath As String = String.Empty
                        ' When the program runs from a bin\Debug folder, the path is rebuilt at
                        ' the project folder: a base directory of C:\App\bin\Debug\ gives
                        ' C:\App\Bancos\Sumula_. Otherwise Bancos\Sumula_ is appended to the base
                        ' directory.
                        If (InStr(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\")) > 0 Then
                            sPath = Replace(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Bancos\Sumula_")
                        Else
                            sPath = System.AppDomain.CurrentDomain.BaseDirectory & "Bancos\Sumula_"
                        End If
                        Dim sPath_Bordero As String = String.Empty
                        Dim sPath_LibCont As String = String.Empty
                        Dim sPath_Disputa As String = String.Empty
50:
                        ' DoEvents lets the form repaint between the long report steps while
                        ' everything runs on the UI thread. Queued events, including close
                        ' requests, are handled here, and FormClosing refuses a close while
                        ' bExportado is False.
                        Application.DoEvents()
                        Dim sPath_Lance As String = String.Empty
                        ' Every modality except 4 gets a lance PDF. For modality 4 sPath_Lance
                        ' stays empty, and the later File.Exists check, which returns False for an
                        ' empty path, skips its upload.
                        If __Parametros.CodModalidade <> 4 Then
                            sPath_Lance = MRelatoriosBasquete.ExportarLance(104.277165354, 81.75080315)
80:
                            Application.DoEvents()
                        End If
                        ' The sumula PDF is rendered for every modality, and it is the only file
                        ' uploaded under Sumulas\ instead of Arquivos\.
                        Dim sPath_Sumula As String = MRelatoriosBasquete.ExportarSumula()
60:
                        Application.DoEvents()
                        Dim sPath_Resumo As String = String.Empty
                        ' Only modality 1 gets a resumo PDF. In every other modality sPath_Resumo
                        ' stays empty, and the upload and cleanup steps test for that before
                        ' touching the file.
                        If __Parametros.CodModalidade = 1 Then
                            sPath_Resumo = MRelatoriosBasquete.ExportarResumo(80.277165354, 79.68)
                            Application.DoEvents()
                        End If

                        ' Count re-runs the bordero query. The bordero PDF exists only when this
                        ' game has at least one bordero row, which matches the condition for
                        ' setting NOMARQUIVOBORDERO below.
                        If qryBordero.Count > 0 Then
                            sPath_Bordero = MRelatoriosBasquete.ExportarBordero(104.277165354, 81.75080315)
85:
                            Application.DoEvents()
                        End If
                        ' Modalities other than 1 and 4 get the final-dispute PDF when
                        ' frmSeteMetros actions exist. Modality 4 gets the libero-control PDF
                        ' instead, regardless of those actions. And evaluates every operand, so
                        ' qryAcao.Count runs on each pass.
                        If qryAcao.Count > 0 And __Parametros.CodModalidade <> 1 And __Parametros.CodModalidade <> 4 Then
                            sPath_Disputa = MRelatoriosBasquete.ExportarDisputaFinal(104.277165354, 81.75080315)
90:
                            Application.DoEvents()
                        ElseIf __Parametros.CodModalidade = 4 Then
                            sPath_LibCont = MRelatoriosBasquete.ExportaControleLibero(58.583055118, 116.291527559)
                            Application.DoEvents()
                        End If
                        Dim sNomeArquivo As String
                        ' The file-name suffix is F plus the federation code, replaced by C plus
                        ' the confederation code when that code is non-zero. For game 42 of
                        ' federation 7 with confederation 0, the sumula becomes
                        ' Sumula_Jogo_42_F7.pdf; with confederation 3 it becomes
                        ' Sumula_Jogo_42_C3.pdf. The remote paths passed to SubirArquivos use the
                        ' same suffix, so the stored names and the uploaded names agree.
                        sNomeArquivo = "F" & cJogo.CODFEDERACAO

                        If cJogo.CODCONFEDERACAO <> 0 Then
                            sNomeArquivo = "C" & cJogo.CODCONFEDERACAO
                        End If
                        ' The names are saved locally before the data package is built, because
                        ' MontaClasseExportacao reads them back from the local game data into
                        ' DBJOGO. NOMARQUIVORESUMO is set for every modality: ControleLibero for
                        ' modality 4 and Resumo_Tecnico otherwise. NOMARQUIVOBORDERO is set only
                        ' when bordero rows exist.
                        With cJogo
                            .NOMARQUIVOSUMULA = "Sumula_Jogo_" & __Parametros.CodJogo & "_" & sNomeArquivo & ".pdf"
                            If __Parametros.CodModalidade = 4 Then
                                .NOMARQUIVORESUMO = "ControleLibero_" & __Parametros.CodJogo & "_" & sNomeArquivo & ".pdf"
                            Else
                                .NOMARQUIVORESUMO = "Resumo_Tecnico_" & __Parametros.CodJogo & "_" & sNomeArquivo & ".pdf"
                            End If
                            .NOMARQUIVOLANCE = "Lance_Jogo_" & __Parametros.CodJogo & "_" & sNomeArquivo & ".pdf"
                            If qryBordero.Count > 0 Then
                                .NOMARQUIVOBORDERO = "Bordero_Jogo_" & __Parametros.CodJogo & "_" & sNomeArquivo & ".pdf"
                            End If
                            .Submit()
                        End With

                        Dim sPath_Tmp As String = String.Empty
780:
                        ' Path of this game's Tempo_Jogo text file, which is deleted after a
                        ' successful export. Under bin\Debug with game 42, C:\App\bin\Debug\
                        ' becomes C:\App\Tempo_Jogo_42.txt.
                        If (InStr(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\")) > 0 Then
790:
                            sPath_Tmp = Replace(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Tempo_Jogo_" & __Parametros.CodJogo & ".txt")
800:
                        Else
810:
                            sPath_Tmp = System.AppDomain.CurrentDomain.BaseDirectory & "\Tempo_Jogo_" & __Parametros.CodJogo & ".txt"
820:
                        End If

830:
                        Application.DoEvents()

840:
                        ' Process-wide setting: from here on, HTTP requests made through
                        ' ServicePointManager send their body without first waiting for a
                        ' 100-Continue reply from the server.
                        System.Net.ServicePointManager.Expect100Continue = False
                        ' The data package goes out before any file is uploaded. Each federation
                        ' branch builds its package with the builder for its own service
                        ' reference, because the two sets of generated DB types are distinct. A
                        ' failure is rethrown to the outer Catch, which clears the upload markers.
                        Try
                            If __Parametros.CodFederacao = 10 Then
                                Dim cDB As CalroLix.wsConexaoCYRERO.dbIntegracaoCalroLix
                                cDB = MontaClasseExportacaoGARROTIX()
850:
                                wsConexaoCYRERO.AtualizaBanco((((Date.Now.Year - 356) + (Date.Now.Day * 5)) - 150) * 115 & "__pkey", cDB, __Parametros.CodJogo)
                            Else
                                Dim cDB As ConexaoSqlServer.dbIntegracaoCalroLix
                                cDB = MontaClasseExportacao()
                                wsConexaoMM.AtualizaBanco((((Date.Now.Year - 356) + (Date.Now.Day * 5)) - 150) * 115 & "__pkey", cDB, __Parametros.CodJogo)
                            End If
                        Catch ex As Exception
                            Throw ex
                        End Try

                        Application.DoEvents()
                        ' Uploads start only after AtualizaBanco returns. Each SubirArquivos call
                        ' opens its own clients, so when one file fails, the files sent before it
                        ' are already on the server and the error goes to the outer Catch.
                        SubirArquivos("Sumulas\Sumula_Jogo_" & __Parametros.CodJogo & "_" & sNomeArquivo & ".pdf", sPath_Sumula)
860:
                        Application.DoEvents()
                        ' For modality 4 the libero-control PDF rendered above is uploaded
                        ' directly, without the File.Exists test used for the other optional
                        ' files.
                        If __Parametros.CodModalidade = 4 Then
870:
                            SubirArquivos("Arquivos\ControleLibero_" & __Parametros.CodJogo & "_" & sNomeArquivo & ".pdf", sPath_LibCont)
                            Application.DoEvents()
                        End If
                        ' File.Exists returns False for the empty path left when a report was not
                        ' rendered, so this test alone decides whether the lance PDF is sent, and
                        ' the next one does the same for the bordero PDF.
                        If System.IO.File.Exists(sPath_Lance) Then
                            SubirArquivos("Arquivos\Lance_Jogo_" & __Parametros.CodJogo & "_" & sNomeArquivo & ".pdf", sPath_Lance)
880:
                            Application.DoEvents()
                        End If
                        If System.IO.File.Exists(sPath_Bordero) Then
                            SubirArquivos("Arquivos\Bordero_Jogo_" & __Parametros.CodJogo & "_" & sNomeArquivo & ".pdf", sPath_Bordero)
                            Application.DoEvents()

                        End If
                        If qryAcao.Count > 0 And __Parametros.CodModalidade <> 1 And __Parametros.CodModalidade <> 4 Then
                            ' The remote name depends on the modality: modality 2 uploads as
                            ' SeteMetros_Jogo_42_F7.pdf, and any other qualifying modality as
                            ' Penaltis_Jogo_42_F7.pdf. The condition repeats the one used when
                            ' rendering, so the local file was produced whenever this runs.
                            SubirArquivos(("Arquivos\" & IIf(__Parametros.CodModalidade = 2, "SeteMetros", "Penaltis")) & "_Jogo_" & __Parametros.CodJogo & "_" & sNomeArquivo & ".pdf", sPath_Disputa)
                            Application.DoEvents()
                        End If
                        ' The resumo is sent only for modality 1, the only case where sPath_Resumo
                        ' was filled.
                        If sPath_Resumo <> String.Empty Then
                            If System.IO.File.Exists(sPath_Resumo) Then
                                SubirArquivos("Arquivos\Resumo_Tecnico_" & __Parametros.CodJogo & "_" & sNomeArquivo & ".pdf", sPath_Resumo)

                                Application.DoEvents()
                            End If
                        End If
                        ' E-mail is requested after all files are on the server. A failure here
                        ' also clears the local upload markers through the outer Catch, even
                        ' though the data and files were already sent.
                        Try
                            If __Parametros.CodFederacao = 10 Then
890:
                                wsConexaoCYRERO.EnviaEmail((((Date.Now.Year - 356) + (Date.Now.Day * 5)) - 150) * 115 & "__pkey", __Parametros.CodJogo)
                            Else
                                wsConexaoMM.EnviaEmail((((Date.Now.Year - 356) + (Date.Now.Day * 5)) - 150) * 115 & "__pkey", __Parametros.CodJogo)
                            End If
                        Catch ex As Exception
                            Throw ex
                        End Try
                        ' Only now, after every remote step has succeeded, is the local record
                        ' marked as uploaded. The DATUPLOAD check above tests this state to refuse
                        ' a second export.
                        With cJogo
                            .DATUPLOAD = DateTime.Now
                            .CODUSUARIOUPLOAD = __Parametros.CodUsuario
                            .Submit()
                        End With
900:
                        ' The success message is shown before the local files are deleted. An
                        ' exception during deletion still goes to the outer Catch, which clears
                        ' the markers just saved.
                        MessageBox.Show("Dados exportados com sucesso!", "Sucesso.", MessageBoxButtons.OK, MessageBoxIcon.Information)


                        Dim spath_Tmp_Corrido As String = String.Empty
910:
                        ' Same Debug-folder rule as for Tempo_Jogo: C:\App\bin\Debug\ with game 42
                        ' gives C:\App\Tempo_Corrido_42.txt.
                        If (InStr(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\")) > 0 Then
920:
                            spath_Tmp_Corrido = Replace(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Tempo_Corrido_" & __Parametros.CodJogo & ".txt")
930:
                        Else
940:
                            spath_Tmp_Corrido = System.AppDomain.CurrentDomain.BaseDirectory & "\Tempo_Corrido_" & __Parametros.CodJogo & ".txt"
950:
                        End If

960:
                        ' Removes the rendered PDFs and the two timer text files. Each deletion is
                        ' guarded by File.Exists, and the optional reports also by their
                        ' empty-path test, so reports that were never rendered are skipped.
                        If IO.File.Exists(sPath_Sumula) = True Then
970:
                            IO.File.Delete(sPath_Sumula)
980:
                        End If
                        If sPath_Resumo <> String.Empty Then
990:
                            If IO.File.Exists(sPath_Resumo) = True Then
1000:
                                IO.File.Delete(sPath_Resumo)
1010:
                            End If
                        End If
                        If sPath_Lance <> String.Empty Then
1020:
                            If IO.File.Exists(sPath_Lance) = True Then
1030:
                                IO.File.Delete(sPath_Lance)
1040:
                            End If

                        End If
                        If IO.File.Exists(sPath_Bordero) = True Then
                            IO.File.Delete(sPath_Bordero)
                        End If
1050:
                        ' The timer text files are removed only on the success path; when the
                        ' export fails they stay where they are.
                        If IO.File.Exists(sPath_Tmp) = True Then
1060:
                            IO.File.Delete(sPath_Tmp)
1070:
                        End If
1080:
                        If IO.File.Exists(spath_Tmp_Corrido) = True Then
1090:
                            IO.File.Delete(spath_Tmp_Corrido)
1100:

                        End If
                        ' The dispute file is deleted under the same condition used to render and
                        ' upload it.
                        If qryAcao.Count > 0 And __Parametros.CodModalidade <> 1 And __Parametros.CodModalidade <> 4 And sPath_Disputa <> String.Empty Then
                            If System.IO.File.Exists(sPath_Disputa) Then
                                System.IO.File.Delete(sPath_Disputa)
                            End If
                        End If

1110:
                        Application.DoEvents()
1120:
                    Else
1130:
                        MessageBox.Show("Jogo já exportado.", "Validar Súmula", MessageBoxButtons.OK, MessageBoxIcon.Information)
1140:
                    End If
1150:
                Else
1160:
                    MessageBox.Show("Súmula não validada. Por favor, valide a súmula antes de exportar os dados.", "Validar Súmula", MessageBoxButtons.OK, MessageBoxIcon.Information)
1170:
                End If
1180:
            Else
1190:
                MessageBox.Show("Jogo não finalizado. Por favor, finaliza e valide o jogo antes de exportar os dados.", "Finalizar Jogo", MessageBoxButtons.OK, MessageBoxIcon.Information)
1200:
            End If

        Catch ex As Exception
            ' On any failure the record is reloaded from the database, and DATUPLOAD and
            ' CODUSUARIOUPLOAD are cleared and saved, so the not-yet-uploaded check passes on the
            ' next attempt. With CODUSUARIOUPLOAD back at 0, a retry passes the validation check
            ' only through SumulaValidada or INDWO. The report file names saved earlier stay on
            ' the record.
            With cJogo
                .GetDetail(__Parametros.CodJogo)
                .DATUPLOAD = DateTime.MinValue
                .CODUSUARIOUPLOAD = 0
                .Submit()
            End With
            ' Connection failures are recognised by a Portuguese fragment of the exception
            ' message, compared in lower case. A message in another language, or any other error,
            ' gets the generic message with the exception text.
            If ex.Message.ToString.ToLower.Contains("não havia um ponto de extremidade em escuta") Then
                MessageBox.Show("Há um problema com a sua conexão com a internet. Por favor, verifique se sua conexão com a internet está funcionando corretamente.", "Erro")
            Else
                MessageBox.Show("Erro na Exportação! - " & ex.Message & " - linha: " & Erl(), "Erro")
            End If

        Finally
            ' Runs on every exit, including Exit Sub after a No answer. Both clients are closed,
            ' and bExportado is set before Me.Close so that FormClosing lets the form go.
            FecharCliente(wsConexaoMM)
            FecharCliente(wsConexaoCYRERO)
            bExportado = True
            Me.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Closes a WCF client without letting the close throw. A Faulted channel cannot be closed
    ''' gracefully, so it is aborted, and if Close itself throws, the channel is aborted instead. A
    ''' Nothing client is ignored.
    ''' </summary>
    Private Sub FecharCliente(ByVal cliente As System.ServiceModel.ICommunicationObject)
        If cliente Is Nothing Then Exit Sub
        Try
            If cliente.State = System.ServiceModel.CommunicationState.Faulted Then
                cliente.Abort()
            Else
                cliente.Close()
            End If
        Catch
            cliente.Abort()
        End Try
    End Sub

    ''' <summary>
    ''' Cancels any close, whether started by the user or by the system, until ExportarJogo has
    ''' finished. The form's own Me.Close gets through because bExportado is set just before it.
    ''' </summary>
    Private Sub frmExportarDados_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If bExportado = False Then
            MessageBox.Show("A exportação ainda não acabou. Por favor, aguarde até a mensagem de exportação concluida.", "Exportação Incompleta", MessageBoxButtons.OK, MessageBoxIcon.Information)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Copies the local game data into the ConexaoSqlServer service types and returns the package
    ''' that AtualizaBanco sends. Most sections copy every row returned by GetDetail(String.Empty),
    ''' with no filter by CodJogo; the Jogo and Bordero sections each take the first row so
    ''' returned. MontaClasseExportacaoGARROTIX matches this body field for field, so a field added
    ''' to one must be added to the other.
    ''' </summary>
    Private Function MontaClasseExportacao() As ConexaoSqlServer.dbIntegracaoCalroLix

        Try
            Dim objEsc As New GALRANIA.Dados.csEscalacaoprofissional
            Dim objProFil As New GALRANIA.Dados.csProfissionalfiliado
            Dim objRedesLibero As New GALRANIA.Dados.csRedesignacaolibero
            Dim objTitularPedido As New GALRANIA.Dados.csTitularpedidotempo
            Dim objEscalJogo As New GALRANIA.Dados.csEscalacaojogo
            Dim objEscalOfic As New GALRANIA.Dados.csEscalaoficial
            Dim objProtesto As New GALRANIA.Dados.csProtestojogo
            Dim objSubstituicao As New GALRANIA.Dados.csSubstituicao
            Dim objPedTempo As New GALRANIA.Dados.csPedidotempo
            Dim objAcaoJogo As New GALRANIA.Dados.csAcaojogo
            Dim cBordero As New GALRANIA.Dados.csBordero
            Dim objEtapa As New GALRANIA.Dados.csEtapa
            Dim cJogo As New GALRANIA.Dados.csJogo

            Dim DBJOGO As New ConexaoSqlServer.DBJOGO
            Dim DBBORDERO As New ConexaoSqlServer.DBBORDERO
            Dim DBETAPA As New List(Of ConexaoSqlServer.DBETAPA)
            Dim DBACAOJOGO As New List(Of ConexaoSqlServer.DBACAOJOGO)
            Dim DBPEDIDOTEMPO As New List(Of ConexaoSqlServer.DBPEDIDOTEMPO)
            Dim DBPROTESTOJOGO As New List(Of ConexaoSqlServer.DBPROTESTOJOGO)
            Dim DBSUBSTITUICAO As New List(Of ConexaoSqlServer.DBSUBSTITUICAO)
            Dim DBESCALAOFICIAL As New List(Of ConexaoSqlServer.DBESCALAOFICIAL)
            Dim DBESCALACAOJOGO As New List(Of ConexaoSqlServer.DBESCALACAOJOGO)
            Dim DBTITULARPEDIDOTEMPO As New List(Of ConexaoSqlServer.DBTITULARPEDIDOTEMPO)
            Dim DBREDESIGNACAOLIBERO As New List(Of ConexaoSqlServer.DBREDESIGNACAOLIBERO)
            Dim DBPROFISSIONALFILIADO As New List(Of ConexaoSqlServer.DBPROFISSIONALFILIADO)
            Dim DBESCALACAOPROFISSIONAL As New List(Of ConexaoSqlServer.DBESCALACAOPROFISSIONAL)

            '---------------------
            Dim par_dbIntegracaoCalroLix As ConexaoSqlServer.dbIntegracaoCalroLix

            ' Loads cJogo for CodJogo, but the DBJOGO fields below are read from the first element
            ' of GetDetail(String.Empty).
            cJogo.GetDetail(__Parametros.CodJogo)
            par_dbIntegracaoCalroLix = New ConexaoSqlServer.dbIntegracaoCalroLix
110:
            Application.DoEvents()


            ''Jogo
            With cJogo.GetDetail(String.Empty)(0)
                DBJOGO.PKCODJOGO = .PKCODJOGO
                DBJOGO.CODCOMPETICAO = .CODCOMPETICAO
                DBJOGO.NUMJOGO = .NUMJOGO
                DBJOGO.CODLOCALCOMPETICAO = .CODLOCALCOMPETICAO
                DBJOGO.INDCANCELADO = .INDCANCELADO
                DBJOGO.DATCTRINCLUSAO = .DATCTRINCLUSAO
                DBJOGO.NOMCTRACESSO = .NOMCTRACESSO
                DBJOGO.NOMCTRPROCESSO = .NOMCTRPROCESSO
                DBJOGO.QTDPLACAREQUIPEA = .QTDPLACAREQUIPEA
                DBJOGO.QTDPLACAREQUIPEB = .QTDPLACAREQUIPEB
                DBJOGO.DATJOGO = .DATJOGO
                DBJOGO.CODEQUIPEA = .CODEQUIPEA
                DBJOGO.CODEQUIPEB = .CODEQUIPEB
                DBJOGO.CODFEDERACAO = .CODFEDERACAO
                DBJOGO.NOMARQUIVOSUMULA = .NOMARQUIVOSUMULA
                DBJOGO.DSCOBSERVACAO = .DSCOBSERVACAO
                DBJOGO.DATDOWNLOAD = .DATDOWNLOAD
                DBJOGO.CODUSUARIODOWNLOAD = .CODUSUARIODOWNLOAD
                DBJOGO.CODUSUARIOVALIDACAOEQUIPEA = .CODUSUARIOVALIDACAOEQUIPEA
                DBJOGO.CODUSUARIOVALIDACAOEQUIPEB = .CODUSUARIOVALIDACAOEQUIPEB
                DBJOGO.CODUSUARIOVALIDACAOOFICIAL = .CODUSUARIOVALIDACAOOFICIAL
                DBJOGO.DATTERMINO = .DATTERMINO
                DBJOGO.INDRELATORIOFISICO = .INDRELATORIOFISICO
                DBJOGO.INDJOGOINICIADO = .INDJOGOINICIADO
                ' The upload date and user are stamped on the copy that is sent, while the local
                ' record receives them only after every remote step has succeeded.
                DBJOGO.DATUPLOAD = DateTime.Now
                DBJOGO.CODUSUARIOUPLOAD = __Parametros.CodUsuario
                DBJOGO.NOMARQUIVORESUMO = .NOMARQUIVORESUMO
                DBJOGO.NOMARQUIVOLANCE = .NOMARQUIVOLANCE
                DBJOGO.INDWO = .INDWO
                DBJOGO.NOMEQUIPEA = .NOMEQUIPEA
                DBJOGO.NOMEQUIPEB = .NOMEQUIPEB
                DBJOGO.NUMCOLOCACAOA = .NUMCOLOCACAOA
                DBJOGO.NUMCOLOCACAOB = .NUMCOLOCACAOB
                DBJOGO.CODFASECOMPETICAO = .CODFASECOMPETICAO
                DBJOGO.NOMARQUIVOBORDERO = .NOMARQUIVOBORDERO
                DBJOGO.CODVERSAO = .CODVERSAO
                DBJOGO.CODTIMESAIDA = .CODTIMESAIDA
                DBJOGO.DSCMOTIVOACRESCIMOS = .DSCMOTIVOACRESCIMOS
                DBJOGO.DSCRELATORIOASSISTENTE = .DSCRELATORIOASSISTENTE

            End With
            Application.DoEvents()
            ''Bordero
            Dim qryBordero = From BO In cBordero.GetDetail(String.Empty) Where BO.CODJOGO = __Parametros.CodJogo Select New With {BO.CODOFICIAL, BO.CODPROFISSIONALFILIADO}
            If qryBordero.Count > 0 Then
                With cBordero.GetDetail(String.Empty)(0)
                    DBBORDERO.PKCODBORDERO = .PKCODBORDERO
                    DBBORDERO.QTDCADEIRA = .QTDCADEIRA
                    DBBORDERO.QTDCADEIRAMEIA = .QTDCADEIRAMEIA
                    DBBORDERO.QTDARQUIBANCADA = .QTDARQUIBANCADA
                    DBBORDERO.QTDARQUIBANCADAMEIA = .QTDARQUIBANCADAMEIA
                    DBBORDERO.QTDVENDAANTECIPADA = .QTDVENDAANTECIPADA
                    DBBORDERO.QTDSOCIOS = .QTDSOCIOS
                    DBBORDERO.QTDOUTROS = .QTDOUTROS
                    DBBORDERO.VLRCADEIRA = .VLRCADEIRA
                    DBBORDERO.VLRCADEIRAMEIA = .VLRCADEIRAMEIA
                    DBBORDERO.VLRARQUIBANCADA = .VLRARQUIBANCADA
                    DBBORDERO.VLRARQUIBANCADAMEIA = .VLRARQUIBANCADAMEIA
                    DBBORDERO.VLRVENDAANTECIPADA = .VLRVENDAANTECIPADA
                    DBBORDERO.VLRSOCIOS = .VLRSOCIOS
                    DBBORDERO.VLROUTROS = .VLROUTROS
                    DBBORDERO.VLRTOTALBRUTO = .VLRTOTALBRUTO
                    DBBORDERO.QTDCONVIDADOS = .QTDCONVIDADOS
                    DBBORDERO.QTDCREDENCIADOS = .QTDCREDENCIADOS
                    DBBORDERO.QTDIMPRENSA = .QTDIMPRENSA
                    DBBORDERO.CODJOGO = .CODJOGO
                    DBBORDERO.DATCTRINCLUSAO = .DATCTRINCLUSAO
                    DBBORDERO.NOMCTRPROCESSO = .NOMCTRPROCESSO
                    DBBORDERO.NOMCTRACESSO = .NOMCTRACESSO
                    DBBORDERO.CODPROFISSIONALFILIADO = .CODPROFISSIONALFILIADO
                    DBBORDERO.CODOFICIAL = .CODOFICIAL
                End With
                Application.DoEvents()
            End If

            ''AcaoJogo
            For Each acao In objAcaoJogo.GetDetail(String.Empty)
                ' Each action row is copied field by field into a new DBACAOJOGO, and the DoEvents
                ' after every row keeps the form responsive when a game has many actions.
                Dim itemAcao As New ConexaoSqlServer.DBACAOJOGO
                itemAcao.PKCODACAOJOGO = acao.PKCODACAOJOGO
                itemAcao.CODFUNDAMENTO = acao.CODFUNDAMENTO
                itemAcao.CODJOGO = acao.CODJOGO
                itemAcao.NUMETAPA = acao.NUMETAPA
                itemAcao.DATCTRINCLUSAO = acao.DATCTRINCLUSAO
                itemAcao.NOMCTRACESSO = acao.NOMCTRACESSO
                itemAcao.NOMCTRPROCESSO = acao.NOMCTRPROCESSO
                itemAcao.NUMSEQUENCIA = acao.NUMSEQUENCIA
                itemAcao.CODPROFISSIONALFILIADO = acao.CODPROFISSIONALFILIADO
                itemAcao.QTDTEMPOJOGO = acao.QTDTEMPOJOGO
                itemAcao.CODATLETA = acao.CODATLETA
                itemAcao.DATTEMPOCORRIDO = acao.DATTEMPOCORRIDO
                itemAcao.QTDTEMPOSINCRONIA = acao.QTDTEMPOSINCRONIA
                itemAcao.CODVIDEOJOGO = acao.CODVIDEOJOGO
                itemAcao.CODATLETASAQUE = acao.CODATLETASAQUE
                itemAcao.QTDPLACAREQUIPEA = acao.QTDPLACAREQUIPEA
                itemAcao.QTDPLACAREQUIPEB = acao.QTDPLACAREQUIPEB
                itemAcao.CODTIME = acao.CODTIME
                itemAcao.DSCMOTIVO = acao.DSCMOTIVO
                DBACAOJOGO.Add(itemAcao)
                Application.DoEvents()
            Next


            ''EscalaOficial
            For Each EsFic In objEscalOfic.GetDetail(String.Empty)
                Dim itemEscFic As New ConexaoSqlServer.DBESCALAOFICIAL
                itemEscFic.PKCODESCALAOFICIAL = EsFic.PKCODESCALAOFICIAL
                itemEscFic.CODOFICIAL = EsFic.CODOFICIAL
                itemEscFic.CODESCALAARBITRAGEM = EsFic.CODESCALAARBITRAGEM
                itemEscFic.CODFUNCAOOFICIAL = EsFic.CODFUNCAOOFICIAL
                itemEscFic.DATCTRINCLUSAO = EsFic.DATCTRINCLUSAO
                itemEscFic.NOMCTRACESSO = EsFic.NOMCTRACESSO
                itemEscFic.NOMCTRPROCESSO = EsFic.NOMCTRPROCESSO
                itemEscFic.indpresente = EsFic.indpresente

                DBESCALAOFICIAL.Add(itemEscFic)
                Application.DoEvents()
            Next
            ''EscalacaoJogo
            For Each EscJogo In objEscalJogo.GetDetail(String.Empty)
                Dim itemEsc As New ConexaoSqlServer.DBESCALACAOJOGO
                itemEsc.PKCODESCALACAOJOGO = EscJogo.PKCODESCALACAOJOGO
                itemEsc.CODJOGO = EscJogo.CODJOGO
                itemEsc.CODATLETA = EscJogo.CODATLETA
                itemEsc.NUMCAMISA = EscJogo.NUMCAMISA
                itemEsc.DATCTRINCLUSAO = EscJogo.DATCTRINCLUSAO
                itemEsc.NOMCTRACESSO = EscJogo.NOMCTRACESSO
                itemEsc.NOMCTRPROCESSO = EscJogo.NOMCTRPROCESSO
                itemEsc.CODTIME = EscJogo.CODTIME
                itemEsc.QTDPONTUACAO = EscJogo.QTDPONTUACAO
                itemEsc.QTDFALTA = EscJogo.QTDFALTA
                itemEsc.INDTITULAR = EscJogo.INDTITULAR
                itemEsc.INDCAPITAO = EscJogo.INDCAPITAO
                itemEsc.QTDTEMPOJOGADO = EscJogo.QTDTEMPOJOGADO
                itemEsc.INDDESQUALIFICADO = EscJogo.INDDESQUALIFICADO
                itemEsc.INDTITULARENTRADA = EscJogo.INDTITULARENTRADA
                itemEsc.INDRELATORIO = EscJogo.INDRELATORIO
                itemEsc.INDLIBERO = EscJogo.INDLIBERO
                itemEsc.INDDESQUALIFICADOSET = EscJogo.INDDESQUALIFICADOSET
                itemEsc.INDSEMCONDICAO = EscJogo.INDSEMCONDICAO
                DBESCALACAOJOGO.Add(itemEsc)
                Application.DoEvents()
            Next


            ''EscalacaoProfissional
            For Each EscProf In objEsc.GetDetail(String.Empty)
                Dim itemEsc As New ConexaoSqlServer.DBESCALACAOPROFISSIONAL
                itemEsc.PKCODESCALACAOPROFISSIONAL = EscProf.PKCODESCALACAOPROFISSIONAL
                itemEsc.CODJOGO = EscProf.CODJOGO
                itemEsc.CODPROFISSIONALFILIADO = EscProf.CODPROFISSIONALFILIADO
                itemEsc.CODFUNCAOTECNICA = EscProf.CODFUNCAOTECNICA
                itemEsc.DATCTRINCLUSAO = EscProf.DATCTRINCLUSAO
                itemEsc.NOMCTRACESSO = EscProf.NOMCTRACESSO
                itemEsc.NOMCTRPROCESSO = EscProf.NOMCTRPROCESSO
                itemEsc.CODTIME = EscProf.CODTIME
                itemEsc.QTDFALTA = EscProf.QTDFALTA
                itemEsc.INDDESQUALIFICADO = EscProf.INDDESQUALIFICADO
                DBESCALACAOPROFISSIONAL.Add(itemEsc)
                Application.DoEvents()
            Next


            ' Etapa rows are sent only for modalities 4 and 5, and libero redesignations only for
            ' modality 4. In other modalities the matching package members are set to Nothing
            ' below.
            If __Parametros.CodModalidade = 4 Or
             __Parametros.CodModalidade = 5 Then

                ''Etapa
                For Each Et In objEtapa.GetDetail(String.Empty)
                    Dim itemEt As New ConexaoSqlServer.DBETAPA
                    itemEt.PKCODETAPA = Et.PKCODETAPA
                    itemEt.NUMETAPA = Et.NUMETAPA
                    itemEt.CODJOGO = Et.CODJOGO
                    itemEt.CODTIMESAQUE = Et.CODTIMESAQUE
                    itemEt.CODATLETA1A = Et.CODATLETA1A
                    itemEt.CODATLETA2A = Et.CODATLETA2A
                    itemEt.CODATLETA3A = Et.CODATLETA3A
                    itemEt.CODATLETA4A = Et.CODATLETA4A
                    itemEt.CODATLETA5A = Et.CODATLETA5A
                    itemEt.CODATLETA6A = Et.CODATLETA6A
                    itemEt.DATINICIO = Et.DATINICIO
                    itemEt.DATFIM = Et.DATFIM
                    itemEt.CODATLETA1B = Et.CODATLETA1B
                    itemEt.CODATLETA2B = Et.CODATLETA2B
                    itemEt.CODATLETA3B = Et.CODATLETA3B
                    itemEt.CODATLETA4B = Et.CODATLETA4B
                    itemEt.CODATLETA5B = Et.CODATLETA5B

                    itemEt.CODATLETA6B = Et.CODATLETA6B
                    itemEt.CODTIMEA = Et.CODTIMEA
                    itemEt.CODTIMEB = Et.CODTIMEB
                    itemEt.CODTIMEESQUERDA = Et.CODTIMEESQUERDA
                    itemEt.CODTIMEDIREITA = Et.CODTIMEDIREITA
                    itemEt.DATCTRINCLUSAO = Et.DATCTRINCLUSAO
                    itemEt.NOMCTRACESSO = Et.NOMCTRACESSO
                    itemEt.NOMCTRPROCESSO = Et.NOMCTRPROCESSO
                    itemEt.QTDACRESCIMO = Et.QTDACRESCIMO
                    itemEt.QTDATRASOMANDANTE = Et.QTDATRASOMANDANTE
                    itemEt.QTDATRASOVISITANTE = Et.QTDATRASOVISITANTE
                    itemEt.DATENTRADAMANDANTE = Et.DATENTRADAMANDANTE
                    itemEt.DATENTRADAVISITANTE = Et.DATENTRADAVISITANTE
                    itemEt.QTDATRASOINICIO = Et.QTDATRASOINICIO
                    DBETAPA.Add(itemEt)
                    Application.DoEvents()
                Next

                ''RedesignacaoLibero
                If __Parametros.CodModalidade = 4 Then
                    For Each RedesLib In objRedesLibero.GetDetail(String.Empty)
                        Dim itemRedesLib As New ConexaoSqlServer.DBREDESIGNACAOLIBERO
                        itemRedesLib.PKCODREDESIGNACAOLIBERO = RedesLib.PKCODREDESIGNACAOLIBERO
                        itemRedesLib.CODANTIGOLIBERO = RedesLib.CODANTIGOLIBERO
                        itemRedesLib.CODJOGO = RedesLib.CODJOGO
                        itemRedesLib.CODNOVOLIBERO = RedesLib.CODNOVOLIBERO
                        itemRedesLib.CODTIME = RedesLib.CODTIME
                        itemRedesLib.DATCTRINCLUSAO = RedesLib.DATCTRINCLUSAO
                        itemRedesLib.NOMCTRACESSO = RedesLib.NOMCTRACESSO
                        itemRedesLib.NOMCTRPROCESSO = RedesLib.NOMCTRPROCESSO
                        itemRedesLib.NUMETAPA = RedesLib.NUMETAPA
                        itemRedesLib.QTDPLACAREQUIPEA = RedesLib.QTDPLACAREQUIPEA
                        itemRedesLib.QTDPLACAREQUIPEB = RedesLib.QTDPLACAREQUIPEB
                        DBREDESIGNACAOLIBERO.Add(itemRedesLib)
                        Application.DoEvents()
                    Next
                End If

            End If

            ''PedidoTempo
            For Each pedT In objPedTempo.GetDetail(String.Empty)
                Dim itemPedT As New ConexaoSqlServer.DBPEDIDOTEMPO
                itemPedT.PKCODPEDIDOTEMPO = pedT.PKCODPEDIDOTEMPO
                itemPedT.CODJOGO = pedT.CODJOGO
                itemPedT.CODTIME = pedT.CODTIME
                itemPedT.NUMETAPA = pedT.NUMETAPA
                itemPedT.DATCTRINCLUSAO = pedT.DATCTRINCLUSAO
                itemPedT.NOMCTRACESSO = pedT.NOMCTRACESSO
                itemPedT.NOMCTRPROCESSO = pedT.NOMCTRPROCESSO
                itemPedT.QTDPLACAREQUIPEA = pedT.QTDPLACAREQUIPEA
                itemPedT.QTDPLACAREQUIPEB = pedT.QTDPLACAREQUIPEB
                itemPedT.DATTEMPOJOGO = pedT.DATTEMPOJOGO
                itemPedT.DATTEMPOCORRIDO = pedT.DATTEMPOCORRIDO
                DBPEDIDOTEMPO.Add(itemPedT)
                Application.DoEvents()
            Next
            ''ProtestoJogo
            For Each proJg In objProtesto.GetDetail(String.Empty)
                Dim itemProt As New ConexaoSqlServer.DBPROTESTOJOGO
                itemProt.PKCODPROTESTOJOGO = proJg.PKCODPROTESTOJOGO
                itemProt.CODJOGO = proJg.CODJOGO
                itemProt.CODTIME = proJg.CODTIME
                itemProt.CODPROFISSIONALFILIADO = proJg.CODPROFISSIONALFILIADO
                itemProt.CODATLETA = proJg.CODATLETA
                itemProt.DSCPROTESTO = proJg.DSCPROTESTO
                itemProt.DATCTRINCLUSAO = proJg.DATCTRINCLUSAO
                itemProt.NOMCTRACESSO = proJg.NOMCTRACESSO
                itemProt.NOMCTRPROCESSO = proJg.NOMCTRPROCESSO
                DBPROTESTOJOGO.Add(itemProt)
                Application.DoEvents()
            Next
            ''Substituicao
            For Each [sub] In objSubstituicao.GetDetail(String.Empty)
                Dim itemSub As New ConexaoSqlServer.DBSUBSTITUICAO

                itemSub.PKCODSUBSTITUICAO = [sub].PKCODSUBSTITUICAO
                itemSub.CODJOGO = [sub].CODJOGO
                itemSub.CODATLETAENTRADA = [sub].CODATLETAENTRADA
                itemSub.CODATLETASAIDA = [sub].CODATLETASAIDA
                itemSub.NUMETAPA = [sub].NUMETAPA
                itemSub.QTDTEMPOJOGADO = [sub].QTDTEMPOJOGADO
                itemSub.DATCTRINCLUSAO = [sub].DATCTRINCLUSAO
                itemSub.NOMCTRACESSO = [sub].NOMCTRACESSO
                itemSub.NOMCTRPROCESSO = [sub].NOMCTRPROCESSO
                itemSub.DATTEMPOJOGO = [sub].DATTEMPOJOGO
                itemSub.DATTEMPOCORRIDO = [sub].DATTEMPOCORRIDO
                itemSub.QTDPONTOA = [sub].QTDPONTOA
                itemSub.QTDPONTOB = [sub].QTDPONTOB
                DBSUBSTITUICAO.Add(itemSub)
                Application.DoEvents()
            Next
            ''TitularPedidoTempo
            For Each Tit In objTitularPedido.GetDetail(String.Empty)
                Dim itemTit As New ConexaoSqlServer.DBTITULARPEDIDOTEMPO
                itemTit.PKCODTITULARPEDIDOTEMPO = Tit.PKCODTITULARPEDIDOTEMPO
                itemTit.CODPEDIDOTEMPO = Tit.CODPEDIDOTEMPO
                itemTit.CODESCALACAOJOGO = Tit.CODESCALACAOJOGO
                itemTit.DATCTRINCLUSAO = Tit.DATCTRINCLUSAO
                itemTit.NOMCTRACESSO = Tit.NOMCTRACESSO
                itemTit.NOMCTRPROCESSO = Tit.NOMCTRPROCESSO
                DBTITULARPEDIDOTEMPO.Add(itemTit)
                Application.DoEvents()
            Next

            ' Only csProfissionalfiliado records whose NOMCTRPROCESSO equals the encrypted text of
            ' "cadastrar" are sent, so a match depends on EncryptString producing the stored form.
            ' Each selected key is reloaded with GetDetail(codProf) after LimpaVar, and the
            ' properties then held by objProFil are copied.
            For Each codProf As Integer In From PF In objProFil.GetDetail(String.Empty) Where PF.NOMCTRPROCESSO = cEnc.EncryptString("cadastrar") Select PF.PKCODPROFISSIONALFILIADO
                objProFil.LimpaVar()
                objProFil.GetDetail(codProf)
                Dim itemPF As New ConexaoSqlServer.DBPROFISSIONALFILIADO
                With objProFil
                    itemPF.PKCODPROFISSIONALFILIADO = .PKCODPROFISSIONALFILIADO
                    itemPF.NOMPROFISSIONALFILIADO = .NOMPROFISSIONALFILIADO
                    itemPF.CODFILIADO = .CODFILIADO
                    itemPF.INDATIVO = .INDATIVO
                    itemPF.INDREVALIDACAO = .INDREVALIDACAO
                    itemPF.DATCTRINCLUSAO = .DATCTRINCLUSAO
                    itemPF.NOMCTRACESSO = .NOMCTRACESSO
                    itemPF.NOMCTRPROCESSO = .NOMCTRPROCESSO
                    itemPF.NUMREGISTROPROFISSIONAL = .NUMREGISTROPROFISSIONAL
                End With
                DBPROFISSIONALFILIADO.Add(itemPF)
                Application.DoEvents()
            Next
            '---------------------------
            'Montando arquivo
            '---------------------------
            With par_dbIntegracaoCalroLix
                ' IIf evaluates both branches and returns Object, which is converted late to each
                ' member's type. AcaoJogo, EscalacaoJogo, EscalacaoProfissional, EscalaOficial and
                ' Substituicao are always arrays, possibly empty. Bordero, PedidoTempo,
                ' ProtestoJogo, TitularPedidoTempo and ProfissionalFiliado become Nothing when
                ' they have no rows, and Etapa and RedesignacaoLibero become Nothing outside their
                ' modalities.
                .Jogo = DBJOGO
                .AcaoJogo = DBACAOJOGO.ToArray
                .Bordero = IIf(qryBordero.Count > 0, DBBORDERO, Nothing)
                .EscalacaoJogo = DBESCALACAOJOGO.ToArray
                .EscalacaoProfissional = DBESCALACAOPROFISSIONAL.ToArray
                .EscalaOficial = DBESCALAOFICIAL.ToArray
                .Etapa = IIf(__Parametros.CodModalidade = 4 Or __Parametros.CodModalidade = 5, DBETAPA.ToArray, Nothing)
                .PedidoTempo = IIf(DBPEDIDOTEMPO.Count > 0, DBPEDIDOTEMPO.ToArray, Nothing)
                .ProtestoJogo = IIf(DBPROTESTOJOGO.Count > 0, DBPROTESTOJOGO.ToArray, Nothing)
                .Substituicao = DBSUBSTITUICAO.ToArray
                .TitularPedidoTempo = IIf(DBTITULARPEDIDOTEMPO.Count > 0, DBTITULARPEDIDOTEMPO.ToArray, Nothing)
                .RedesignacaoLibero = IIf(__Parametros.CodModalidade = 4, DBREDESIGNACAOLIBERO.ToArray, Nothing)
                .ProfissionalFiliado = IIf(DBPROFISSIONALFILIADO.Count > 0, DBPROFISSIONALFILIADO.ToArray, Nothing)


            End With

            Return par_dbIntegracaoCalroLix
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Builds the same package as MontaClasseExportacao, but from the wsConexaoCYRERO generated
    ''' types, for federation 10's AtualizaBanco. The steps, filters, modality rules and
    ''' Nothing-versus-array choices are the same line for line.
    ''' </summary>
    Private Function MontaClasseExportacaoGARROTIX() As wsConexaoCYRERO.dbIntegracaoCalroLix

        Try
            Dim objEsc As New GALRANIA.Dados.csEscalacaoprofissional
            Dim objProFil As New GALRANIA.Dados.csProfissionalfiliado
            Dim objRedesLibero As New GALRANIA.Dados.csRedesignacaolibero
            Dim objTitularPedido As New GALRANIA.Dados.csTitularpedidotempo
            Dim objEscalJogo As New GALRANIA.Dados.csEscalacaojogo
            Dim objEscalOfic As New GALRANIA.Dados.csEscalaoficial
            Dim objProtesto As New GALRANIA.Dados.csProtestojogo
            Dim objSubstituicao As New GALRANIA.Dados.csSubstituicao
            Dim objPedTempo As New GALRANIA.Dados.csPedidotempo
            Dim objAcaoJogo As New GALRANIA.Dados.csAcaojogo
            Dim cBordero As New GALRANIA.Dados.csBordero
            Dim objEtapa As New GALRANIA.Dados.csEtapa
            Dim cJogo As New GALRANIA.Dados.csJogo

            Dim DBJOGO As New wsConexaoCYRERO.DBJOGO
            Dim DBBORDERO As New wsConexaoCYRERO.DBBORDERO
            Dim DBETAPA As New List(Of wsConexaoCYRERO.DBETAPA)
            Dim DBACAOJOGO As New List(Of wsConexaoCYRERO.DBACAOJOGO)
            Dim DBPEDIDOTEMPO As New List(Of wsConexaoCYRERO.DBPEDIDOTEMPO)
            Dim DBPROTESTOJOGO As New List(Of wsConexaoCYRERO.DBPROTESTOJOGO)
            Dim DBSUBSTITUICAO As New List(Of wsConexaoCYRERO.DBSUBSTITUICAO)
            Dim DBESCALAOFICIAL As New List(Of wsConexaoCYRERO.DBESCALAOFICIAL)
            Dim DBESCALACAOJOGO As New List(Of wsConexaoCYRERO.DBESCALACAOJOGO)
            Dim DBTITULARPEDIDOTEMPO As New List(Of wsConexaoCYRERO.DBTITULARPEDIDOTEMPO)
            Dim DBREDESIGNACAOLIBERO As New List(Of wsConexaoCYRERO.DBREDESIGNACAOLIBERO)
            Dim DBPROFISSIONALFILIADO As New List(Of wsConexaoCYRERO.DBPROFISSIONALFILIADO)
            Dim DBESCALACAOPROFISSIONAL As New List(Of wsConexaoCYRERO.DBESCALACAOPROFISSIONAL)

            '---------------------
            Dim par_dbIntegracaoCalroLix As wsConexaoCYRERO.dbIntegracaoCalroLix

            cJogo.GetDetail(__Parametros.CodJogo)
            par_dbIntegracaoCalroLix = New wsConexaoCYRERO.dbIntegracaoCalroLix
110:
            Application.DoEvents()


            ''Jogo
            With cJogo.GetDetail(String.Empty)(0)
                DBJOGO.PKCODJOGO = .PKCODJOGO
                DBJOGO.CODCOMPETICAO = .CODCOMPETICAO
                DBJOGO.NUMJOGO = .NUMJOGO
                DBJOGO.CODLOCALCOMPETICAO = .CODLOCALCOMPETICAO
                DBJOGO.INDCANCELADO = .INDCANCELADO
                DBJOGO.DATCTRINCLUSAO = .DATCTRINCLUSAO
                DBJOGO.NOMCTRACESSO = .NOMCTRACESSO
                DBJOGO.NOMCTRPROCESSO = .NOMCTRPROCESSO
                DBJOGO.QTDPLACAREQUIPEA = .QTDPLACAREQUIPEA
                DBJOGO.QTDPLACAREQUIPEB = .QTDPLACAREQUIPEB
                DBJOGO.DATJOGO = .DATJOGO
                DBJOGO.CODEQUIPEA = .CODEQUIPEA
                DBJOGO.CODEQUIPEB = .CODEQUIPEB
                DBJOGO.CODFEDERACAO = .CODFEDERACAO
                DBJOGO.NOMARQUIVOSUMULA = .NOMARQUIVOSUMULA
                DBJOGO.DSCOBSERVACAO = .DSCOBSERVACAO
                DBJOGO.DATDOWNLOAD = .DATDOWNLOAD
                DBJOGO.CODUSUARIODOWNLOAD = .CODUSUARIODOWNLOAD
                DBJOGO.CODUSUARIOVALIDACAOEQUIPEA = .CODUSUARIOVALIDACAOEQUIPEA
                DBJOGO.CODUSUARIOVALIDACAOEQUIPEB = .CODUSUARIOVALIDACAOEQUIPEB
                DBJOGO.CODUSUARIOVALIDACAOOFICIAL = .CODUSUARIOVALIDACAOOFICIAL
                DBJOGO.DATTERMINO = .DATTERMINO
                DBJOGO.INDRELATORIOFISICO = .INDRELATORIOFISICO
                DBJOGO.INDJOGOINICIADO = .INDJOGOINICIADO
                DBJOGO.DATUPLOAD = DateTime.Now
                DBJOGO.CODUSUARIOUPLOAD = __Parametros.CodUsuario
                DBJOGO.NOMARQUIVORESUMO = .NOMARQUIVORESUMO
                DBJOGO.NOMARQUIVOLANCE = .NOMARQUIVOLANCE
                DBJOGO.INDWO = .INDWO
                DBJOGO.NOMEQUIPEA = .NOMEQUIPEA
                DBJOGO.NOMEQUIPEB = .NOMEQUIPEB
                DBJOGO.NUMCOLOCACAOA = .NUMCOLOCACAOA
                DBJOGO.NUMCOLOCACAOB = .NUMCOLOCACAOB
                DBJOGO.CODFASECOMPETICAO = .CODFASECOMPETICAO
                DBJOGO.NOMARQUIVOBORDERO = .NOMARQUIVOBORDERO
                DBJOGO.CODVERSAO = .CODVERSAO
                DBJOGO.CODTIMESAIDA = .CODTIMESAIDA
                DBJOGO.DSCMOTIVOACRESCIMOS = .DSCMOTIVOACRESCIMOS
                DBJOGO.DSCRELATORIOASSISTENTE = .DSCRELATORIOASSISTENTE

            End With
            Application.DoEvents()
            ''Bordero
            Dim qryBordero = From BO In cBordero.GetDetail(String.Empty) Where BO.CODJOGO = __Parametros.CodJogo Select New With {BO.CODOFICIAL, BO.CODPROFISSIONALFILIADO}
            If qryBordero.Count > 0 Then
                With cBordero.GetDetail(String.Empty)(0)
                    DBBORDERO.PKCODBORDERO = .PKCODBORDERO
                    DBBORDERO.QTDCADEIRA = .QTDCADEIRA
                    DBBORDERO.QTDCADEIRAMEIA = .QTDCADEIRAMEIA
                    DBBORDERO.QTDARQUIBANCADA = .QTDARQUIBANCADA
                    DBBORDERO.QTDARQUIBANCADAMEIA = .QTDARQUIBANCADAMEIA
                    DBBORDERO.QTDVENDAANTECIPADA = .QTDVENDAANTECIPADA
                    DBBORDERO.QTDSOCIOS = .QTDSOCIOS
                    DBBORDERO.QTDOUTROS = .QTDOUTROS
                    DBBORDERO.VLRCADEIRA = .VLRCADEIRA
                    DBBORDERO.VLRCADEIRAMEIA = .VLRCADEIRAMEIA
                    DBBORDERO.VLRARQUIBANCADA = .VLRARQUIBANCADA
                    DBBORDERO.VLRARQUIBANCADAMEIA = .VLRARQUIBANCADAMEIA
                    DBBORDERO.VLRVENDAANTECIPADA = .VLRVENDAANTECIPADA
                    DBBORDERO.VLRSOCIOS = .VLRSOCIOS
                    DBBORDERO.VLROUTROS = .VLROUTROS
                    DBBORDERO.VLRTOTALBRUTO = .VLRTOTALBRUTO
                    DBBORDERO.QTDCONVIDADOS = .QTDCONVIDADOS
                    DBBORDERO.QTDCREDENCIADOS = .QTDCREDENCIADOS
                    DBBORDERO.QTDIMPRENSA = .QTDIMPRENSA
                    DBBORDERO.CODJOGO = .CODJOGO
                    DBBORDERO.DATCTRINCLUSAO = .DATCTRINCLUSAO
                    DBBORDERO.NOMCTRPROCESSO = .NOMCTRPROCESSO
                    DBBORDERO.NOMCTRACESSO = .NOMCTRACESSO
                    DBBORDERO.CODPROFISSIONALFILIADO = .CODPROFISSIONALFILIADO
                    DBBORDERO.CODOFICIAL = .CODOFICIAL
                End With
                Application.DoEvents()
            End If

            ''AcaoJogo
            For Each acao In objAcaoJogo.GetDetail(String.Empty)
                Dim itemAcao As New wsConexaoCYRERO.DBACAOJOGO
                itemAcao.PKCODACAOJOGO = acao.PKCODACAOJOGO
                itemAcao.CODFUNDAMENTO = acao.CODFUNDAMENTO
                itemAcao.CODJOGO = acao.CODJOGO
                itemAcao.NUMETAPA = acao.NUMETAPA
                itemAcao.DATCTRINCLUSAO = acao.DATCTRINCLUSAO
                itemAcao.NOMCTRACESSO = acao.NOMCTRACESSO
                itemAcao.NOMCTRPROCESSO = acao.NOMCTRPROCESSO
                itemAcao.NUMSEQUENCIA = acao.NUMSEQUENCIA
                itemAcao.CODPROFISSIONALFILIADO = acao.CODPROFISSIONALFILIADO
                itemAcao.QTDTEMPOJOGO = acao.QTDTEMPOJOGO
                itemAcao.CODATLETA = acao.CODATLETA
                itemAcao.DATTEMPOCORRIDO = acao.DATTEMPOCORRIDO
                itemAcao.QTDTEMPOSINCRONIA = acao.QTDTEMPOSINCRONIA
                itemAcao.CODVIDEOJOGO = acao.CODVIDEOJOGO
                itemAcao.CODATLETASAQUE = acao.CODATLETASAQUE
                itemAcao.QTDPLACAREQUIPEA = acao.QTDPLACAREQUIPEA
                itemAcao.QTDPLACAREQUIPEB = acao.QTDPLACAREQUIPEB
                itemAcao.CODTIME = acao.CODTIME
                itemAcao.DSCMOTIVO = acao.DSCMOTIVO
                DBACAOJOGO.Add(itemAcao)
                Application.DoEvents()
            Next


            ''EscalaOficial
            For Each EsFic In objEscalOfic.GetDetail(String.Empty)
                Dim itemEscFic As New wsConexaoCYRERO.DBESCALAOFICIAL
                itemEscFic.PKCODESCALAOFICIAL = EsFic.PKCODESCALAOFICIAL
                itemEscFic.CODOFICIAL = EsFic.CODOFICIAL
                itemEscFic.CODESCALAARBITRAGEM = EsFic.CODESCALAARBITRAGEM
                itemEscFic.CODFUNCAOOFICIAL = EsFic.CODFUNCAOOFICIAL
                itemEscFic.DATCTRINCLUSAO = EsFic.DATCTRINCLUSAO
                itemEscFic.NOMCTRACESSO = EsFic.NOMCTRACESSO
                itemEscFic.NOMCTRPROCESSO = EsFic.NOMCTRPROCESSO
                itemEscFic.indpresente = EsFic.indpresente

                DBESCALAOFICIAL.Add(itemEscFic)
                Application.DoEvents()
            Next
            ''EscalacaoJogo
            For Each EscJogo In objEscalJogo.GetDetail(String.Empty)
                Dim itemEsc As New wsConexaoCYRERO.DBESCALACAOJOGO
                itemEsc.PKCODESCALACAOJOGO = EscJogo.PKCODESCALACAOJOGO
                itemEsc.CODJOGO = EscJogo.CODJOGO
                itemEsc.CODATLETA = EscJogo.CODATLETA
                itemEsc.NUMCAMISA = EscJogo.NUMCAMISA
                itemEsc.DATCTRINCLUSAO = EscJogo.DATCTRINCLUSAO
                itemEsc.NOMCTRACESSO = EscJogo.NOMCTRACESSO
                itemEsc.NOMCTRPROCESSO = EscJogo.NOMCTRPROCESSO
                itemEsc.CODTIME = EscJogo.CODTIME
                itemEsc.QTDPONTUACAO = EscJogo.QTDPONTUACAO
                itemEsc.QTDFALTA = EscJogo.QTDFALTA
                itemEsc.INDTITULAR = EscJogo.INDTITULAR
                itemEsc.INDCAPITAO = EscJogo.INDCAPITAO
                itemEsc.QTDTEMPOJOGADO = EscJogo.QTDTEMPOJOGADO
                itemEsc.INDDESQUALIFICADO = EscJogo.INDDESQUALIFICADO
                itemEsc.INDTITULARENTRADA = EscJogo.INDTITULARENTRADA
                itemEsc.INDRELATORIO = EscJogo.INDRELATORIO
                itemEsc.INDLIBERO = EscJogo.INDLIBERO
                itemEsc.INDDESQUALIFICADOSET = EscJogo.INDDESQUALIFICADOSET
                itemEsc.INDSEMCONDICAO = EscJogo.INDSEMCONDICAO
                DBESCALACAOJOGO.Add(itemEsc)
                Application.DoEvents()
            Next


            ''EscalacaoProfissional
            For Each EscProf In objEsc.GetDetail(String.Empty)
                Dim itemEsc As New wsConexaoCYRERO.DBESCALACAOPROFISSIONAL
                itemEsc.PKCODESCALACAOPROFISSIONAL = EscProf.PKCODESCALACAOPROFISSIONAL
                itemEsc.CODJOGO = EscProf.CODJOGO
                itemEsc.CODPROFISSIONALFILIADO = EscProf.CODPROFISSIONALFILIADO
                itemEsc.CODFUNCAOTECNICA = EscProf.CODFUNCAOTECNICA
                itemEsc.DATCTRINCLUSAO = EscProf.DATCTRINCLUSAO
                itemEsc.NOMCTRACESSO = EscProf.NOMCTRACESSO
                itemEsc.NOMCTRPROCESSO = EscProf.NOMCTRPROCESSO
                itemEsc.CODTIME = EscProf.CODTIME
                itemEsc.QTDFALTA = EscProf.QTDFALTA
                itemEsc.INDDESQUALIFICADO = EscProf.INDDESQUALIFICADO
                DBESCALACAOPROFISSIONAL.Add(itemEsc)
                Application.DoEvents()
            Next


            If __Parametros.CodModalidade = 4 Or
             __Parametros.CodModalidade = 5 Then

                ''Etapa
                For Each Et In objEtapa.GetDetail(String.Empty)
                    Dim itemEt As New wsConexaoCYRERO.DBETAPA
                    itemEt.PKCODETAPA = Et.PKCODETAPA
                    itemEt.NUMETAPA = Et.NUMETAPA
                    itemEt.CODJOGO = Et.CODJOGO
                    itemEt.CODTIMESAQUE = Et.CODTIMESAQUE
                    itemEt.CODATLETA1A = Et.CODATLETA1A
                    itemEt.CODATLETA2A = Et.CODATLETA2A
                    itemEt.CODATLETA3A = Et.CODATLETA3A
                    itemEt.CODATLETA4A = Et.CODATLETA4A
                    itemEt.CODATLETA5A = Et.CODATLETA5A
                    itemEt.CODATLETA6A = Et.CODATLETA6A
                    itemEt.DATINICIO = Et.DATINICIO
                    itemEt.DATFIM = Et.DATFIM
                    itemEt.CODATLETA1B = Et.CODATLETA1B
                    itemEt.CODATLETA2B = Et.CODATLETA2B
                    itemEt.CODATLETA3B = Et.CODATLETA3B
                    itemEt.CODATLETA4B = Et.CODATLETA4B
                    itemEt.CODATLETA5B = Et.CODATLETA5B

                    itemEt.CODATLETA6B = Et.CODATLETA6B
                    itemEt.CODTIMEA = Et.CODTIMEA
                    itemEt.CODTIMEB = Et.CODTIMEB
                    itemEt.CODTIMEESQUERDA = Et.CODTIMEESQUERDA
                    itemEt.CODTIMEDIREITA = Et.CODTIMEDIREITA
                    itemEt.DATCTRINCLUSAO = Et.DATCTRINCLUSAO
                    itemEt.NOMCTRACESSO = Et.NOMCTRACESSO
                    itemEt.NOMCTRPROCESSO = Et.NOMCTRPROCESSO
                    itemEt.QTDACRESCIMO = Et.QTDACRESCIMO
                    itemEt.QTDATRASOMANDANTE = Et.QTDATRASOMANDANTE
                    itemEt.QTDATRASOVISITANTE = Et.QTDATRASOVISITANTE
                    itemEt.DATENTRADAMANDANTE = Et.DATENTRADAMANDANTE
                    itemEt.DATENTRADAVISITANTE = Et.DATENTRADAVISITANTE
                    itemEt.QTDATRASOINICIO = Et.QTDATRASOINICIO
                    DBETAPA.Add(itemEt)
                    Application.DoEvents()
                Next

                ''RedesignacaoLibero
                If __Parametros.CodModalidade = 4 Then
                    For Each RedesLib In objRedesLibero.GetDetail(String.Empty)
                        Dim itemRedesLib As New wsConexaoCYRERO.DBREDESIGNACAOLIBERO
                        itemRedesLib.PKCODREDESIGNACAOLIBERO = RedesLib.PKCODREDESIGNACAOLIBERO
                        itemRedesLib.CODANTIGOLIBERO = RedesLib.CODANTIGOLIBERO
                        itemRedesLib.CODJOGO = RedesLib.CODJOGO
                        itemRedesLib.CODNOVOLIBERO = RedesLib.CODNOVOLIBERO
                        itemRedesLib.CODTIME = RedesLib.CODTIME
                        itemRedesLib.DATCTRINCLUSAO = RedesLib.DATCTRINCLUSAO
                        itemRedesLib.NOMCTRACESSO = RedesLib.NOMCTRACESSO
                        itemRedesLib.NOMCTRPROCESSO = RedesLib.NOMCTRPROCESSO
                        itemRedesLib.NUMETAPA = RedesLib.NUMETAPA
                        itemRedesLib.QTDPLACAREQUIPEA = RedesLib.QTDPLACAREQUIPEA
                        itemRedesLib.QTDPLACAREQUIPEB = RedesLib.QTDPLACAREQUIPEB
                        DBREDESIGNACAOLIBERO.Add(itemRedesLib)
                        Application.DoEvents()
                    Next
                End If

            End If

            ''PedidoTempo
            For Each pedT In objPedTempo.GetDetail(String.Empty)
                Dim itemPedT As New wsConexaoCYRERO.DBPEDIDOTEMPO
                itemPedT.PKCODPEDIDOTEMPO = pedT.PKCODPEDIDOTEMPO
                itemPedT.CODJOGO = pedT.CODJOGO
                itemPedT.CODTIME = pedT.CODTIME
                itemPedT.NUMETAPA = pedT.NUMETAPA
                itemPedT.DATCTRINCLUSAO = pedT.DATCTRINCLUSAO
                itemPedT.NOMCTRACESSO = pedT.NOMCTRACESSO
                itemPedT.NOMCTRPROCESSO = pedT.NOMCTRPROCESSO
                itemPedT.QTDPLACAREQUIPEA = pedT.QTDPLACAREQUIPEA
                itemPedT.QTDPLACAREQUIPEB = pedT.QTDPLACAREQUIPEB
                itemPedT.DATTEMPOJOGO = pedT.DATTEMPOJOGO
                itemPedT.DATTEMPOCORRIDO = pedT.DATTEMPOCORRIDO
                DBPEDIDOTEMPO.Add(itemPedT)
                Application.DoEvents()
            Next
            ''ProtestoJogo
            For Each proJg In objProtesto.GetDetail(String.Empty)
                Dim itemProt As New wsConexaoCYRERO.DBPROTESTOJOGO
                itemProt.PKCODPROTESTOJOGO = proJg.PKCODPROTESTOJOGO
                itemProt.CODJOGO = proJg.CODJOGO
                itemProt.CODTIME = proJg.CODTIME
                itemProt.CODPROFISSIONALFILIADO = proJg.CODPROFISSIONALFILIADO
                itemProt.CODATLETA = proJg.CODATLETA
                itemProt.DSCPROTESTO = proJg.DSCPROTESTO
                itemProt.DATCTRINCLUSAO = proJg.DATCTRINCLUSAO
                itemProt.NOMCTRACESSO = proJg.NOMCTRACESSO
                itemProt.NOMCTRPROCESSO = proJg.NOMCTRPROCESSO
                DBPROTESTOJOGO.Add(itemProt)
                Application.DoEvents()
            Next
            ''Substituicao
            For Each [sub] In objSubstituicao.GetDetail(String.Empty)
                Dim itemSub As New wsConexaoCYRERO.DBSUBSTITUICAO

                itemSub.PKCODSUBSTITUICAO = [sub].PKCODSUBSTITUICAO
                itemSub.CODJOGO = [sub].CODJOGO
                itemSub.CODATLETAENTRADA = [sub].CODATLETAENTRADA
                itemSub.CODATLETASAIDA = [sub].CODATLETASAIDA
                itemSub.NUMETAPA = [sub].NUMETAPA
                itemSub.QTDTEMPOJOGADO = [sub].QTDTEMPOJOGADO
                itemSub.DATCTRINCLUSAO = [sub].DATCTRINCLUSAO
                itemSub.NOMCTRACESSO = [sub].NOMCTRACESSO
                itemSub.NOMCTRPROCESSO = [sub].NOMCTRPROCESSO
                itemSub.DATTEMPOJOGO = [sub].DATTEMPOJOGO
                itemSub.DATTEMPOCORRIDO = [sub].DATTEMPOCORRIDO
                itemSub.QTDPONTOA = [sub].QTDPONTOA
                itemSub.QTDPONTOB = [sub].QTDPONTOB
                DBSUBSTITUICAO.Add(itemSub)
                Application.DoEvents()
            Next
            ''TitularPedidoTempo
            For Each Tit In objTitularPedido.GetDetail(String.Empty)
                Dim itemTit As New wsConexaoCYRERO.DBTITULARPEDIDOTEMPO
                itemTit.PKCODTITULARPEDIDOTEMPO = Tit.PKCODTITULARPEDIDOTEMPO
                itemTit.CODPEDIDOTEMPO = Tit.CODPEDIDOTEMPO
                itemTit.CODESCALACAOJOGO = Tit.CODESCALACAOJOGO
                itemTit.DATCTRINCLUSAO = Tit.DATCTRINCLUSAO
                itemTit.NOMCTRACESSO = Tit.NOMCTRACESSO
                itemTit.NOMCTRPROCESSO = Tit.NOMCTRPROCESSO
                DBTITULARPEDIDOTEMPO.Add(itemTit)
                Application.DoEvents()
            Next

            For Each codProf As Integer In From PF In objProFil.GetDetail(String.Empty) Where PF.NOMCTRPROCESSO = cEnc.EncryptString("cadastrar") Select PF.PKCODPROFISSIONALFILIADO
                objProFil.LimpaVar()
                objProFil.GetDetail(codProf)
                Dim itemPF As New wsConexaoCYRERO.DBPROFISSIONALFILIADO
                With objProFil
                    itemPF.PKCODPROFISSIONALFILIADO = .PKCODPROFISSIONALFILIADO
                    itemPF.NOMPROFISSIONALFILIADO = .NOMPROFISSIONALFILIADO
                    itemPF.CODFILIADO = .CODFILIADO
                    itemPF.INDATIVO = .INDATIVO
                    itemPF.INDREVALIDACAO = .INDREVALIDACAO
                    itemPF.DATCTRINCLUSAO = .DATCTRINCLUSAO
                    itemPF.NOMCTRACESSO = .NOMCTRACESSO
                    itemPF.NOMCTRPROCESSO = .NOMCTRPROCESSO
                    itemPF.NUMREGISTROPROFISSIONAL = .NUMREGISTROPROFISSIONAL
                End With
                DBPROFISSIONALFILIADO.Add(itemPF)
                Application.DoEvents()
            Next
            '---------------------------
            'Montando arquivo
            '---------------------------
            With par_dbIntegracaoCalroLix
                ' The object returned is typed for wsConexaoCYRERO and goes only to that client's
                ' AtualizaBanco in ExportarJogo.
                .Jogo = DBJOGO
                .AcaoJogo = DBACAOJOGO.ToArray
                .Bordero = IIf(qryBordero.Count > 0, DBBORDERO, Nothing)
                .EscalacaoJogo = DBESCALACAOJOGO.ToArray
                .EscalacaoProfissional = DBESCALACAOPROFISSIONAL.ToArray
                .EscalaOficial = DBESCALAOFICIAL.ToArray
                .Etapa = IIf(__Parametros.CodModalidade = 4 Or __Parametros.CodModalidade = 5, DBETAPA.ToArray, Nothing)
                .PedidoTempo = IIf(DBPEDIDOTEMPO.Count > 0, DBPEDIDOTEMPO.ToArray, Nothing)
                .ProtestoJogo = IIf(DBPROTESTOJOGO.Count > 0, DBPROTESTOJOGO.ToArray, Nothing)
                .Substituicao = DBSUBSTITUICAO.ToArray
                .TitularPedidoTempo = IIf(DBTITULARPEDIDOTEMPO.Count > 0, DBTITULARPEDIDOTEMPO.ToArray, Nothing)
                .RedesignacaoLibero = IIf(__Parametros.CodModalidade = 4, DBREDESIGNACAOLIBERO.ToArray, Nothing)
                .ProfissionalFiliado = IIf(DBPROFISSIONALFILIADO.Count > 0, DBPROFISSIONALFILIADO.ToArray, Nothing)


            End With

            Return par_dbIntegracaoCalroLix
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Sends a local file to the federation as sRemoto: WriteFile with no data creates it, then the file
    ''' goes in 81,920-byte pieces appended in order, as frmGerenciaJogo.BackupJogo sends its backups.
    ''' Federation 10 uses its own service.
    ''' </summary>
    Private Sub SubirArquivos(ByVal sRemoto As String, ByVal sLocal As String)
        ' Each call builds its own pair of clients, one per service, and both are closed in the
        ' Finally block whether the upload succeeds or throws.
        Dim wsConexaoMM As CalroLix.ConexaoSqlServer.wsConexaoMMSoapClient = MMProxy.SetProxyWS(New CalroLix.ConexaoSqlServer.wsConexaoMMSoapClient())
        Dim wsConexaoCYRERO As CalroLix.wsConexaoCYRERO.wsConexaoMMSoapClient = MMProxy.SetProxyWSFMF(New CalroLix.wsConexaoCYRERO.wsConexaoMMSoapClient())
        Dim bDados As Byte() = Nothing
        Try
            ' Opening a missing or unreadable local file throws here, and the exception passes
            ' through Finally to ExportarJogo's Catch.
            Using fs As New IO.FileStream(sLocal, IO.FileMode.Open, IO.FileAccess.Read)
                Do
                    If __Parametros.CodFederacao = 10 Then
                        ' The last argument is False only on the first pass, when bDados is still
                        ' Nothing; every later pass sends data with True. The key used is the sID
                        ' field fixed when the form was built.
                        wsConexaoCYRERO.WriteFile(sID, sRemoto, bDados, bDados IsNot Nothing)
                    Else
                        wsConexaoMM.WriteFile(sID, sRemoto, bDados, bDados IsNot Nothing)
                    End If
                    Application.DoEvents()
                    ' The next piece is the smaller of 81,920 bytes and the bytes left. For a
                    ' 100,000-byte file, the passes send Nothing, then 81,920 bytes, then 18,080
                    ' bytes. The next ReDim gives an upper bound of -1, which is an empty array,
                    ' and the loop ends without sending it.
                    ReDim bDados(CInt(Math.Min(81920, fs.Length - fs.Position)) - 1)
                    fs.Read(bDados, 0, bDados.Length)
                Loop While bDados.Length > 0
            End Using
        Finally
            FecharCliente(wsConexaoMM)
            FecharCliente(wsConexaoCYRERO)
        End Try
    End Sub

    ''' <summary>
    ''' Stops and disposes the timer before exporting, so the tick cannot fire again while the long,
    ''' DoEvents-driven export runs; ExportarJogo therefore runs once per form.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Timer1.Dispose()
        ExportarJogo()
    End Sub

End Class
