' Downloads a selected game from one of two SOAP services into a local database file and records
' it in a Bancos.xml index. The click handler checks that the game exists and who last downloaded
' it, asks the service to update and generate the game, streams the file in chunks to disk, then
' merges the game's row into the index. AlteraXML runs first in that merge so the index never
' holds this game's old rows beside the new ones. Federation code 10 selects the wsCYRERO client
' at every call; any other code uses wsNovoMM. A grid handler separately paints athletes with
' active punishments in red.
Imports System.IO
Imports System.ServiceModel
Imports System.Net

Partial Public Class frmListarJogos
    Inherits System.Windows.Forms.Form

    Private Sub btnCarregarJogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCarregarJogo.Click
        Try

            Me.Cursor = Cursors.WaitCursor
            ' The game code comes from column 6 of the first selected row. With no row selected,
            ' this throws, and the outer handler reports it.
            Dim iCodJogo As Integer = CInt(CType(Me.dgvJogos.SelectedRows(0).DataBoundItem, DataRowView).Item(6).ToString)
            Dim wsNovoMM As New ConexaoSqlServer.wsConexaoMMSoapClient
            Dim wsCYRERO As New wsConexaoCYRERO.wsConexaoMMSoapClient
            ' Both clients are prepared through MMProxy up front, although each later call uses
            ' only the one matching the federation code.
            wsNovoMM = MMProxy.SetProxyWS(wsNovoMM)
            wsCYRERO = MMProxy.SetProxyWSFMF(wsCYRERO)

            Dim dsResult As DataTable

            If MGlobal.__Parametros.CodFederacao = 10 Then
                dsResult = wsCYRERO.ConsultaJogo((DateTime.Now.Year - 356 + DateTime.Now.Day * 5 - 150) * 115 & "__pkey", iCodJogo)
            Else
                dsResult = wsNovoMM.ConsultaJogo((DateTime.Now.Year - 356 + DateTime.Now.Day * 5 - 150) * 115 & "__pkey", iCodJogo)
            End If

            ' An empty result ends the click with a message. Otherwise only the first row is read.
            If dsResult.Rows.Count > 0 Then
                If Not IsDBNull(dsResult.Rows(0)("cod_modalidade_esportiva")) Then
                    ' This must run before GerarJogo, which sends CodModalidade. A null column
                    ' leaves whatever value was already stored.
                    MGlobal.__Parametros.CodModalidade = CInt(dsResult.Rows(0)("cod_modalidade_esportiva"))
                End If
                ' A non-null dat_download marks a game already downloaded. It may continue only if
                ' the recorded downloader is the current user. Another user blocks it, and a user
                ' lookup with no rows lets it continue.
                If Not IsDBNull(dsResult.Rows(0)("dat_download")) Then
                    Dim dtUsuario As New DataTable

                    If MGlobal.__Parametros.CodFederacao = 10 Then
                        dtUsuario = wsCYRERO.ConsultaUsuario((DateTime.Now.Year - 356 + DateTime.Now.Day * 5 - 150) * 115 & "__pkey", CInt(dsResult.Rows(0)("cod_usuario_download")))
                    Else
                        dtUsuario = wsNovoMM.ConsultaUsuario((DateTime.Now.Year - 356 + DateTime.Now.Day * 5 - 150) * 115 & "__pkey", CInt(dsResult.Rows(0)("cod_usuario_download")))
                    End If


                    If dtUsuario.Rows.Count > 0 Then
                        If dtUsuario.Rows(0)("cod_usuario") = MGlobal.__Parametros.CodUsuario Then
                            If FuncoesPublicas.verificarDados(iCodJogo) Then GoTo vpulafluxograma
                        Else
                            ' The message names the other official and the stored download time,
                            ' then restores the cursor before leaving.
                            MessageBox.Show("Esse jogo já foi baixado pelo oficial " & dtUsuario.Rows(0)("nom_usuario") & " na data " & Format(dsResult.Rows(0)("dat_download"), "dd/MM/yyyy HH:mm:ss") & ".", "Jogo já baixado.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    End If
                End If
            Else
                MsgBox("Jogo inexistente.")
                Me.Cursor = Cursors.Default

                Exit Sub
            End If

vpulafluxograma:
            Try
                Me.pbDownload.Visible = True
                Me.lblProgress.Visible = True
                Me.btnCarregarJogo.Visible = False

                Me.pbDownload.Show()
                Me.pbDownload.Step = 1
                Me.pbDownload.Style = ProgressBarStyle.Marquee
                Me.pbDownload.MarqueeAnimationSpeed = 100
                Me.lblProgress.Text = "Gerando Jogo"
                Application.DoEvents()

                ' This turns off the HTTP 100-Continue handshake for requests made through
                ' ServicePointManager, including the service calls below.
                System.Net.ServicePointManager.Expect100Continue = False
                Me.Cursor = Cursors.WaitCursor

                ' AtualizaJogo sends the user and application version before GerarJogo sends the
                ' federation and modality. The file is requested only after both calls return.
                If MGlobal.__Parametros.CodFederacao = 10 Then
                    wsCYRERO.AtualizaJogo((DateTime.Now.Year - 356 + DateTime.Now.Day * 5 - 150) * 115 & "__pkey", iCodJogo, MGlobal.__Parametros.CodUsuario, MGlobal.__Parametros.vVersao.ToString)
                    Application.DoEvents()

                    wsCYRERO.GerarJogo((DateTime.Now.Year - 356 + DateTime.Now.Day * 5 - 150) * 115 & "__pkey", iCodJogo, MGlobal.__Parametros.CodFederacao, MGlobal.__Parametros.CodModalidade)
                Else
                    wsNovoMM.AtualizaJogo((DateTime.Now.Year - 356 + DateTime.Now.Day * 5 - 150) * 115 & "__pkey", iCodJogo, MGlobal.__Parametros.CodUsuario, MGlobal.__Parametros.vVersao.ToString)
                    Application.DoEvents()

                    wsNovoMM.GerarJogo((DateTime.Now.Year - 356 + DateTime.Now.Day * 5 - 150) * 115 & "__pkey", iCodJogo, MGlobal.__Parametros.CodFederacao, MGlobal.__Parametros.CodModalidade)
                End If

                Me.Cursor = Cursors.WaitCursor
                Application.DoEvents()

                Me.pbDownload.Step = 2
                Me.lblProgress.Text = "Organizando diretório"

                ' Each path swaps the \bin\Debug\ segment when it is present, so files land above
                ' the build output. For example, C:\App\bin\Debug\ with game 42 gives
                ' C:\App\Bancos\Jogo_42.db.
                Dim destinoConfig As String, CodigosTableName As String, NovoBancoTableName As String, NovoBancoGoogle As String
                If InStr(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                    destinoConfig = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Bancos\Jogo_" & CStr(iCodJogo) & ".db")
                Else
                    destinoConfig = AppDomain.CurrentDomain.BaseDirectory & "\Bancos\Jogo_" & CStr(iCodJogo) & ".db"
                End If

                If InStr(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                    NovoBancoGoogle = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Tempo_Corrido_" & CStr(iCodJogo) & ".txt")
                Else
                    NovoBancoGoogle = AppDomain.CurrentDomain.BaseDirectory & "Tempo_Corrido_" & CStr(iCodJogo) & ".txt"
                End If

                If InStr(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                    CodigosTableName = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Tempo_Jogo_" & CStr(iCodJogo) & ".xml")
                Else
                    CodigosTableName = AppDomain.CurrentDomain.BaseDirectory & "Tempo_Jogo_" & CStr(iCodJogo) & ".xml"
                End If

                If InStr(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                    NovoBancoTableName = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Tempo_Jogo_" & CStr(iCodJogo) & ".txt")
                Else
                    NovoBancoTableName = AppDomain.CurrentDomain.BaseDirectory & "\Tempo_Jogo_" & CStr(iCodJogo) & ".txt"
                End If

                ' Files left from an earlier download of the same game are removed before the new
                ' copy is written.
                If File.Exists(destinoConfig) Then File.Delete(destinoConfig)
                If File.Exists(NovoBancoTableName) Then File.Delete(NovoBancoTableName)
                If File.Exists(CodigosTableName) Then File.Delete(CodigosTableName)
                If File.Exists(NovoBancoGoogle) Then File.Delete(NovoBancoGoogle)

                Try
                    Dim FatiaArquivo As Byte()
                    Directory.CreateDirectory(AppDomain.CurrentDomain.BaseDirectory & "Bancos")
                    Using streamLarge As New FileStream(destinoConfig, FileMode.Create, FileAccess.Write)

                    Application.DoEvents()

                    Dim cotaTamanho As Integer

                    If MGlobal.__Parametros.CodFederacao = 10 Then
                        ' cotaTamanho is the total byte count the loop must reach. A size of 0
                        ' skips the loop and leaves an empty file.
                        cotaTamanho = wsCYRERO.RetornaTamanho((DateTime.Now.Year - 356 + DateTime.Now.Day * 5 - 150) * 115 & "__pkey", MGlobal.__Parametros.CodFederacao, iCodJogo)
                    Else
                        cotaTamanho = wsNovoMM.RetornaTamanho((DateTime.Now.Year - 356 + DateTime.Now.Day * 5 - 150) * 115 & "__pkey", MGlobal.__Parametros.CodFederacao, iCodJogo)
                    End If


                    Application.DoEvents()

                    Dim incrementoBarra As Double = 0
                    Dim qtdBarra As Double = 0
                    Dim inicio As Integer = 0


                    Me.pbDownload.Style = ProgressBarStyle.Continuous
                    Me.pbDownload.Step = 3
                    Me.lblProgress.Text = "Fazendo download do jogo"
                    Me.pbDownload.Value = 0

                    ' Each request passes inicio, the number of bytes already written, as the
                    ' offset of the next chunk. The loop advances by whatever length the service
                    ' returns.
                    Do While inicio < cotaTamanho

                        Application.DoEvents()

                        If MGlobal.__Parametros.CodFederacao = 10 Then
                            FatiaArquivo = wsCYRERO.EnviarArquivos((DateTime.Now.Year - 356 + DateTime.Now.Day * 5 - 150) * 115 & "__pkey", iCodJogo, MGlobal.__Parametros.CodFederacao, inicio)
                        Else
                            FatiaArquivo = wsNovoMM.EnviarArquivos((DateTime.Now.Year - 356 + DateTime.Now.Day * 5 - 150) * 115 & "__pkey", iCodJogo, MGlobal.__Parametros.CodFederacao, inicio)
                        End If

                        ' The increment is the chunk's share of the total in percent. For a
                        ' 400,000-byte file sent in 100,000-byte chunks, each chunk adds 25, so
                        ' qtdBarra reaches 100 after four chunks.
                        incrementoBarra = FatiaArquivo.Length * 100 / cotaTamanho

                        streamLarge.Write(FatiaArquivo, 0, FatiaArquivo.Length)
                        inicio += FatiaArquivo.Length

                        Application.DoEvents()

                        qtdBarra = qtdBarra + incrementoBarra

                        ' Rounding or an oversized last chunk could push the value past Maximum,
                        ' which the ProgressBar rejects. The bar is clamped instead.
                        If Me.pbDownload.Value + incrementoBarra > Me.pbDownload.Maximum Then
                            Me.pbDownload.Value = Me.pbDownload.Maximum
                        Else
                            Me.pbDownload.Value = CInt(qtdBarra)
                        End If

                    Loop

                    streamLarge.Flush()
                    streamLarge.Close()
                    streamLarge.Dispose()
                    End Using


                Catch ex As Exception
                    ' The service error and any inner message are added to the user-facing text
                    ' before it goes to the handler below.
                    Throw New Exception("Não foi possível subir o arquivo. Por favor, verifique a conexão com a internet e tente novamente." & vbNewLine & ex.Message & vbNewLine & If(ex.InnerException IsNot Nothing, ex.InnerException.Message.ToString, ""))

                End Try

            Catch ex As Exception
                ' Any failure during generation or download restores the progress controls and
                ' leaves the method. The index file is therefore updated only after a completed
                ' download.
                MessageBox.Show("Erro ao gerar o banco." & vbNewLine & "Erro: """ & ex.Message & """ .", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Cursor = Cursors.Default
                Me.pbDownload.Visible = False
                Me.pbDownload.Value = 0
                Me.lblProgress.Visible = False
                Me.btnCarregarJogo.Visible = True
                Exit Sub
            End Try


            ' The index path follows the same \bin\Debug\ rule as the game files.
            Dim Arquivo As String
            If InStr(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                Arquivo = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Bancos.xml")
            Else
                Arquivo = AppDomain.CurrentDomain.BaseDirectory & "Bancos.xml"
            End If
            Dim dbbancos As New DataSet("bancos")

            Dim dtbJogo As DataTable

            If MGlobal.__Parametros.CodFederacao = 10 Then
                dtbJogo = wsCYRERO.ConsultaDadosJogo((DateTime.Now.Year - 356 + DateTime.Now.Day * 5 - 150) * 115 & "__pkey", iCodJogo)
            Else
                dtbJogo = wsNovoMM.ConsultaDadosJogo((DateTime.Now.Year - 356 + DateTime.Now.Day * 5 - 150) * 115 & "__pkey", iCodJogo)
            End If

            ' The name is set so that, when no index exists yet, the copied table at 772 is stored
            ' as "jogo".
            dtbJogo.TableName = "jogo"

            If File.Exists(Arquivo) Then

                ' Old rows for this game are purged and the file is rewritten before it is read.
                ' Without this order, re-downloading a game would add a duplicate entry.
                AlteraXML(iCodJogo)
                dbbancos.ReadXml(Arquivo)

                For Each Linha As DataRow In dtbJogo.Rows
                    Dim newrow As DataRow
                    newrow = dbbancos.Tables(0).NewRow
                    ' Values are copied by column name into the first table. Every service column
                    ' must already exist there, or the assignment throws.
                    For Each coluna As DataColumn In dtbJogo.Columns
                        newrow(coluna.ColumnName) = Linha(coluna.ColumnName)
                    Next
                    dbbancos.Tables(0).Rows.Add(newrow)
                Next
            Else
                dbbancos.Tables.Add(dtbJogo.Copy)

            End If

            ' The schema is written with the data so the next ReadXml rebuilds the same columns
            ' and types.
            dbbancos.WriteXml(Arquivo, XmlWriteMode.WriteSchema)

            MsgBox("Download Terminado!")
            Me.Cursor = Cursors.Default
            Me.pbDownload.Hide()
            Me.pbDownload.Visible = False
            Me.pbDownload.Value = 0
            Me.lblProgress.Visible = False
            Me.btnCarregarJogo.Visible = True

        Catch ex As Exception
            ' The click is the outermost caller, so errors are shown here rather than rethrown,
            ' and the cursor is reset.
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - btnCarregarJogo_Click - linha: " & Erl())))
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Removes every row whose cod_jogo equals iCodJogo from each table in Bancos.xml and saves the
    ''' remainder. It does nothing if the file does not exist.
    ''' </summary>
    Private Sub AlteraXML(ByVal iCodJogo As Integer)
        Try
            Dim dtbJogo As New DataSet
            Dim Arquivo As String

            If InStr(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                Arquivo = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Bancos.xml")
            Else
                Arquivo = AppDomain.CurrentDomain.BaseDirectory & "Bancos.xml"
            End If

            If File.Exists(Arquivo) Then

                dtbJogo.ReadXml(Arquivo)

                For Each Tabela In dtbJogo.Tables

                    ' Walking backward keeps the indexes of rows not yet visited valid even if
                    ' Delete removes a row from the collection.
                    For Pos As Integer = Tabela.Rows.Count - 1 To 0 Step -1

                        ' Each table in the file must have a cod_jogo column, or this lookup
                        ' throws.
                        If Tabela.Rows(Pos)("cod_jogo") = iCodJogo Then

                            Tabela.Rows(Pos).delete()

                        End If
                    Next
                Next

                ' The file is deleted and written again from the filtered DataSet, so only the
                ' remaining rows are saved.
                File.Delete(Arquivo)
                dtbJogo.WriteXml(Arquivo, XmlWriteMode.WriteSchema)

            End If
        Catch ex As Exception
            ' Only one message is rethrown, the inner exception's when present, so the caller sees
            ' the most specific text.
            Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message.ToString, ex.Message))
        End Try
    End Sub

    Private Sub btnWO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWO.Click
        'Cria uma instância da tela de WO e passa a tela ao qual será chamada, para setar as coordenadas de centralização.
        Dim frmTela As New frmWO
        frmTela.Owner = Me
        frmTela.ShowDialog()
    End Sub

    Private Sub dgvProfissionaisCasa_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles dgvProfissionaisCasa.DataBindingComplete
        Try

            ' contLinha tracks the index of the current row because the loop variable itself is
            ' not used to reach the row.
            Dim contLinha As Integer = 0
            For Each obj In dgvProfissionaisCasa.Rows
                ' Only rows whose third column reads "atleta", after trimming and ignoring case,
                ' are checked for punishments. Other professionals keep the default color.
                If CType(dgvProfissionaisCasa.Rows(contLinha).DataBoundItem, DataRowView).Item(2).ToString.Trim.ToLower = "atleta" Then

                    Dim cscjj As New GALRANIA.Dados.csEscalacaojogo
                    ' The first column holds the athlete code. Only athletes with at least one
                    ' lineup row go on to the punishment check.
                    Dim lstcscjj = cscjj.GetDetail(" cod_atleta = " & CType(dgvProfissionaisCasa.Rows(contLinha).DataBoundItem, DataRowView).Item(0).ToString)

                    If lstcscjj.Count > 0 Then
                        Dim cscp As New GALRANIA.Dados.csPunicao
                        ' The first lineup match is loaded into cscjj so its CODATLETA can filter
                        ' the punishments.
                        cscjj.GetDetail(lstcscjj(0).PKCODESCALACAOJOGO)

                        Dim vpunicao = From p In cscp.GetDetail("") Where p.CODATLETA = cscjj.CODATLETA Select p.QTDJOGO, p.QTDDIA, p.DATCTRINCLUSAO

                        For Each punicao In vpunicao
                            ' A punishment that still counts games marks the row red at once. The
                            ' first punishment that marks the row ends the scan of that athlete.
                            If punicao.QTDJOGO > 0 Then
                                For Each c In dgvProfissionaisCasa.Rows(contLinha).Cells
                                    c.Style.ForeColor = Color.Red
                                Next
                                Exit For
                            End If

                            ' agora com o intervalo usando data
                            If punicao.QTDDIA > 0 Then
                                ' se data que ele foi punido + dias da punição for maior ou igual a hoje então deixa vermelho
                                If DateTime.Now <= DateAdd(DateInterval.Day, punicao.QTDDIA, punicao.DATCTRINCLUSAO) Then
                                    For Each c In dgvProfissionaisCasa.Rows(contLinha).Cells
                                        c.Style.ForeColor = Color.Red
                                    Next
                                    Exit For
                                End If
                            End If
                        Next
                    End If

                End If
                contLinha = contLinha + 1
            Next
        Catch ex As Exception
            ' A failure stops coloring the remaining rows, and the message is shown rather than
            ' rethrown.
            MessageBox.Show("Erro! - " & If(ex.InnerException IsNot Nothing, ex.InnerException.Message.ToString, ex.Message))
        End Try

    End Sub
End Class
