' Saves and loads rows of the SQLite JOGO table by mapping them to and from csJogoFields objects.
' Submit goes through a list of field objects and, by each one's Status, builds a parameterized
' INSERT, UPDATE or DELETE, runs it through the DBAccess instance, stores the returned key for
' inserts and resets the Status to NoChange. GetDetail runs a SELECT and passes the DataTable to
' AtualizaCampos. That method either fills this instance (lookup by key) or builds a new list
' (lookup by filter). It picks the mode by looking at the calling method's first parameter name,
' so the GetDetail overloads and that check must stay in step.
Imports System.Data.SQLite
''' <summary>
''' Inherits the column properties and Status from csJogoFields, so an instance can be passed to
''' Submit as one of its own list items and can be filled in place by the key-based GetDetail.
''' </summary>
Public Class csJogo
    Inherits csJogoFields
    ''' <summary>
    ''' Each csJogo owns its own DBAccess, and both the write path (ExecuteCommand) and the read
    ''' path (ConsultarSQL) go through it.
    ''' </summary>
    Private ADados As DBAccess = New DBAccess
    Public Overloads Sub Submit()
        ' Wraps this instance in a one-element list so single-object saves follow exactly the same
        ' status-driven path as batch saves, including the key write-back and the Status reset.
        Submit(New List(Of csJogoFields) From {Me})
    End Sub

    ''' <summary>
    ''' Processes the items in list order with one command per item. An exception from
    ''' ExecuteCommand stops the loop, leaving earlier items already reset to NoChange and later
    ''' ones untouched. An empty list does nothing.
    ''' </summary>
    Public Overloads Sub Submit(ByVal csFieldsClass As List(Of csJogoFields))
        Dim cmd As System.Data.SQLite.SQLiteCommand
        ' The same prefix is used to build the placeholders inside the SQL text and the parameter
        ' names added below, so the two always match; changing it in one place only would leave
        ' placeholders unbound.
        Dim sParamChar As String = "@"
        For Each l_csFields In csFieldsClass
            ' Items whose Status is NoChange produce no command and keep their current values, so
            ' a list fresh from GetDetail can be submitted without touching the database.
            If l_csFields.Status = enumDBStatus.NoChange Then Continue For
            cmd = New SQLiteCommand
            With cmd
                ' Add and Edit share the whole parameter-binding block below; they differ only in
                ' the command text and in how the COD_JOGO key is handled.
                Select Case l_csFields.Status
                    Case enumDBStatus.Add, enumDBStatus.Edit
                        If l_csFields.Status = enumDBStatus.Add Then
                            ' The column list, the VALUES placeholder list, the UPDATE SET list,
                            ' the binding block and AtualizaCampos all name the same columns.
                            ' Adding or renaming a column means editing all five, or the statement
                            ' and the bound parameters drift apart. The trailing SELECT
                            ' last_insert_rowid() returns the rowid SQLite gave the inserted row,
                            ' and that value is used below as the new key.
                            .CommandText = "INSERT INTO JOGO(COD_COMPETICAO,NUM_JOGO,COD_LOCAL_COMPETICAO,IND_CANCELADO,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO,NOM_CTR_PROCESSO,QTD_PLACAR_EQUIPE_A,QTD_PLACAR_EQUIPE_B,DAT_JOGO,COD_EQUIPE_A,COD_EQUIPE_B,COD_FEDERACAO,NOM_ARQUIVO_SUMULA,DSC_OBSERVACAO,DAT_DOWNLOAD,COD_USUARIO_DOWNLOAD,COD_USUARIO_VALIDACAO_EQUIPE_A,COD_USUARIO_VALIDACAO_EQUIPE_B,COD_USUARIO_VALIDACAO_OFICIAL,DAT_TERMINO,IND_RELATORIO_FISICO,IND_JOGO_INICIADO,DAT_UPLOAD,COD_USUARIO_UPLOAD,NOM_ARQUIVO_RESUMO,NOM_ARQUIVO_LANCE,IND_WO,NOM_EQUIPE_A,NOM_EQUIPE_B,NUM_COLOCACAO_A,NUM_COLOCACAO_B,COD_FASE_COMPETICAO,NOM_ARQUIVO_BORDERO,COD_VERSAO,COD_TIME_SAIDA,IND_JOGO_ONLINE,DSC_RELATORIO_ASSISTENTE,DSC_MOTIVO_ACRESCIMOS,NUM_RODADA,COD_USUARIO_SUMULA_WEB,IMG_UNIFORME_A,IMG_UNIFORME_B,QTD_PLACAR_SITE_A,QTD_PLACAR_SITE_B,COD_VERSAO_BORDERO,DAT_DOWNLOAD_BORDERO,COD_USUARIO_DOWNLOAD_BORDERO,IND_IGNORA_PONTUACAO,DAT_UPLOAD_BORDERO,COD_USUARIO_UPLOAD_BORDERO,NOM_ARQUIVO_PREVIA_BORDERO,COD_CONFEDERACAO)" _
                             & "VALUES (" & sParamChar & "COD_COMPETICAO," & sParamChar & "NUM_JOGO," & sParamChar & "COD_LOCAL_COMPETICAO," & sParamChar & "IND_CANCELADO," & sParamChar & "DAT_CTR_INCLUSAO," & sParamChar & "NOM_CTR_ACESSO," & sParamChar & "NOM_CTR_PROCESSO," & sParamChar & "QTD_PLACAR_EQUIPE_A," & sParamChar & "QTD_PLACAR_EQUIPE_B," & sParamChar & "DAT_JOGO," & sParamChar & "COD_EQUIPE_A," & sParamChar & "COD_EQUIPE_B," & sParamChar & "COD_FEDERACAO," & sParamChar & "NOM_ARQUIVO_SUMULA," & sParamChar & "DSC_OBSERVACAO," & sParamChar & "DAT_DOWNLOAD," & sParamChar & "COD_USUARIO_DOWNLOAD," & sParamChar & "COD_USUARIO_VALIDACAO_EQUIPE_A," & sParamChar & "COD_USUARIO_VALIDACAO_EQUIPE_B," & sParamChar & "COD_USUARIO_VALIDACAO_OFICIAL," & sParamChar & "DAT_TERMINO," & sParamChar & "IND_RELATORIO_FISICO," & sParamChar & "IND_JOGO_INICIADO," & sParamChar & "DAT_UPLOAD," & sParamChar & "COD_USUARIO_UPLOAD," & sParamChar & "NOM_ARQUIVO_RESUMO," & sParamChar & "NOM_ARQUIVO_LANCE," & sParamChar & "IND_WO," & sParamChar & "NOM_EQUIPE_A," & sParamChar & "NOM_EQUIPE_B," & sParamChar & "NUM_COLOCACAO_A," & sParamChar & "NUM_COLOCACAO_B," & sParamChar & "COD_FASE_COMPETICAO," & sParamChar & "NOM_ARQUIVO_BORDERO," & sParamChar & "COD_VERSAO," & sParamChar & "COD_TIME_SAIDA," & sParamChar & "IND_JOGO_ONLINE," & sParamChar & "DSC_RELATORIO_ASSISTENTE," & sParamChar & "DSC_MOTIVO_ACRESCIMOS," & sParamChar & "NUM_RODADA," & sParamChar & "COD_USUARIO_SUMULA_WEB," & sParamChar & "IMG_UNIFORME_A," & sParamChar & "IMG_UNIFORME_B," & sParamChar & "QTD_PLACAR_SITE_A," & sParamChar & "QTD_PLACAR_SITE_B," & sParamChar & "COD_VERSAO_BORDERO," & sParamChar & "DAT_DOWNLOAD_BORDERO," & sParamChar & "COD_USUARIO_DOWNLOAD_BORDERO," & sParamChar & "IND_IGNORA_PONTUACAO," & sParamChar & "DAT_UPLOAD_BORDERO," & sParamChar & "COD_USUARIO_UPLOAD_BORDERO," & sParamChar & "NOM_ARQUIVO_PREVIA_BORDERO," & sParamChar & "COD_CONFEDERACAO);" _
                             & "SELECT last_insert_rowid();"
                            .Parameters.Add(sParamChar & "COD_JOGO", DbType.Int32)
                        Else
                            ' The UPDATE writes every column, not only the changed ones, so
                            ' whatever the object holds (including the defaults AtualizaCampos put
                            ' in for NULL columns) replaces the stored row identified by COD_JOGO.
                            .CommandText = "UPDATE JOGO SET COD_COMPETICAO = " & sParamChar & "COD_COMPETICAO,NUM_JOGO = " & sParamChar & "NUM_JOGO,COD_LOCAL_COMPETICAO = " & sParamChar & "COD_LOCAL_COMPETICAO,IND_CANCELADO = " & sParamChar & "IND_CANCELADO,DAT_CTR_INCLUSAO = " & sParamChar & "DAT_CTR_INCLUSAO,NOM_CTR_ACESSO = " & sParamChar & "NOM_CTR_ACESSO,NOM_CTR_PROCESSO = " & sParamChar & "NOM_CTR_PROCESSO,QTD_PLACAR_EQUIPE_A = " & sParamChar & "QTD_PLACAR_EQUIPE_A,QTD_PLACAR_EQUIPE_B = " & sParamChar & "QTD_PLACAR_EQUIPE_B,DAT_JOGO = " & sParamChar & "DAT_JOGO,COD_EQUIPE_A = " & sParamChar & "COD_EQUIPE_A,COD_EQUIPE_B = " & sParamChar & "COD_EQUIPE_B,COD_FEDERACAO = " & sParamChar & "COD_FEDERACAO,NOM_ARQUIVO_SUMULA = " & sParamChar & "NOM_ARQUIVO_SUMULA,DSC_OBSERVACAO = " & sParamChar & "DSC_OBSERVACAO,DAT_DOWNLOAD = " & sParamChar & "DAT_DOWNLOAD,COD_USUARIO_DOWNLOAD = " & sParamChar & "COD_USUARIO_DOWNLOAD,COD_USUARIO_VALIDACAO_EQUIPE_A = " & sParamChar & "COD_USUARIO_VALIDACAO_EQUIPE_A,COD_USUARIO_VALIDACAO_EQUIPE_B = " & sParamChar & "COD_USUARIO_VALIDACAO_EQUIPE_B,COD_USUARIO_VALIDACAO_OFICIAL = " & sParamChar & "COD_USUARIO_VALIDACAO_OFICIAL,DAT_TERMINO = " & sParamChar & "DAT_TERMINO,IND_RELATORIO_FISICO = " & sParamChar & "IND_RELATORIO_FISICO,IND_JOGO_INICIADO = " & sParamChar & "IND_JOGO_INICIADO,DAT_UPLOAD = " & sParamChar & "DAT_UPLOAD,COD_USUARIO_UPLOAD = " & sParamChar & "COD_USUARIO_UPLOAD,NOM_ARQUIVO_RESUMO = " & sParamChar & "NOM_ARQUIVO_RESUMO,NOM_ARQUIVO_LANCE = " & sParamChar & "NOM_ARQUIVO_LANCE,IND_WO = " & sParamChar & "IND_WO,NOM_EQUIPE_A = " & sParamChar & "NOM_EQUIPE_A,NOM_EQUIPE_B = " & sParamChar & "NOM_EQUIPE_B,NUM_COLOCACAO_A = " & sParamChar & "NUM_COLOCACAO_A,NUM_COLOCACAO_B = " & sParamChar & "NUM_COLOCACAO_B,COD_FASE_COMPETICAO = " & sParamChar & "COD_FASE_COMPETICAO,NOM_ARQUIVO_BORDERO = " & sParamChar & "NOM_ARQUIVO_BORDERO,COD_VERSAO = " & sParamChar & "COD_VERSAO,COD_TIME_SAIDA = " & sParamChar & "COD_TIME_SAIDA,IND_JOGO_ONLINE = " & sParamChar & "IND_JOGO_ONLINE,DSC_RELATORIO_ASSISTENTE = " & sParamChar & "DSC_RELATORIO_ASSISTENTE,DSC_MOTIVO_ACRESCIMOS = " & sParamChar & "DSC_MOTIVO_ACRESCIMOS,NUM_RODADA = " & sParamChar & "NUM_RODADA,COD_USUARIO_SUMULA_WEB = " & sParamChar & "COD_USUARIO_SUMULA_WEB,IMG_UNIFORME_A = " & sParamChar & "IMG_UNIFORME_A,IMG_UNIFORME_B = " & sParamChar & "IMG_UNIFORME_B,QTD_PLACAR_SITE_A = " & sParamChar & "QTD_PLACAR_SITE_A,QTD_PLACAR_SITE_B = " & sParamChar & "QTD_PLACAR_SITE_B,COD_VERSAO_BORDERO = " & sParamChar & "COD_VERSAO_BORDERO,DAT_DOWNLOAD_BORDERO = " & sParamChar & "DAT_DOWNLOAD_BORDERO,COD_USUARIO_DOWNLOAD_BORDERO = " & sParamChar & "COD_USUARIO_DOWNLOAD_BORDERO,IND_IGNORA_PONTUACAO = " & sParamChar & "IND_IGNORA_PONTUACAO,DAT_UPLOAD_BORDERO = " & sParamChar & "DAT_UPLOAD_BORDERO,COD_USUARIO_UPLOAD_BORDERO = " & sParamChar & "COD_USUARIO_UPLOAD_BORDERO,NOM_ARQUIVO_PREVIA_BORDERO = " & sParamChar & "NOM_ARQUIVO_PREVIA_BORDERO,COD_CONFEDERACAO = " & sParamChar & "COD_CONFEDERACAO WHERE COD_JOGO = " & sParamChar & "COD_JOGO"
                            ' Binds the key for the WHERE clause from PKCODJOGO, so an Edit only
                            ' affects the row this object was loaded from or last inserted as.
                            .Parameters.Add(sParamChar & "COD_JOGO", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(sParamChar & "COD_JOGO").Value = l_csFields.PKCODJOGO
                        End If
                        ' Each parameter's DbType fixes how SQLite receives the property value:
                        ' Int32 for codes, counts and placements, String for names, file names and
                        ' descriptions, Boolean for the IND_ flags and DateTime for the DAT_
                        ' columns. The names must match the placeholders in the command text
                        ' exactly.
                        .Parameters.Add(sParamChar & "COD_COMPETICAO", DbType.Int32).Value = l_csFields.CODCOMPETICAO
                        ' NUM_JOGO is bound as text, not as a number, matching the String.Empty
                        ' default it gets when read back as NULL.
                        .Parameters.Add(sParamChar & "NUM_JOGO", DbType.String).Value = l_csFields.NUMJOGO
                        .Parameters.Add(sParamChar & "COD_LOCAL_COMPETICAO", DbType.Int32).Value = l_csFields.CODLOCALCOMPETICAO
                        .Parameters.Add(sParamChar & "IND_CANCELADO", DbType.Boolean).Value = l_csFields.INDCANCELADO
                        .Parameters.Add(sParamChar & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = l_csFields.DATCTRINCLUSAO
                        .Parameters.Add(sParamChar & "NOM_CTR_ACESSO", DbType.String).Value = l_csFields.NOMCTRACESSO
                        .Parameters.Add(sParamChar & "NOM_CTR_PROCESSO", DbType.String).Value = l_csFields.NOMCTRPROCESSO
                        .Parameters.Add(sParamChar & "QTD_PLACAR_EQUIPE_A", DbType.Int32).Value = l_csFields.QTDPLACAREQUIPEA
                        .Parameters.Add(sParamChar & "QTD_PLACAR_EQUIPE_B", DbType.Int32).Value = l_csFields.QTDPLACAREQUIPEB
                        .Parameters.Add(sParamChar & "DAT_JOGO", DbType.DateTime).Value = l_csFields.DATJOGO
                        .Parameters.Add(sParamChar & "COD_EQUIPE_A", DbType.Int32).Value = l_csFields.CODEQUIPEA
                        .Parameters.Add(sParamChar & "COD_EQUIPE_B", DbType.Int32).Value = l_csFields.CODEQUIPEB
                        .Parameters.Add(sParamChar & "COD_FEDERACAO", DbType.Int32).Value = l_csFields.CODFEDERACAO
                        .Parameters.Add(sParamChar & "NOM_ARQUIVO_SUMULA", DbType.String).Value = l_csFields.NOMARQUIVOSUMULA
                        .Parameters.Add(sParamChar & "DSC_OBSERVACAO", DbType.String).Value = l_csFields.DSCOBSERVACAO
                        .Parameters.Add(sParamChar & "DAT_DOWNLOAD", DbType.DateTime).Value = l_csFields.DATDOWNLOAD
                        .Parameters.Add(sParamChar & "COD_USUARIO_DOWNLOAD", DbType.Int32).Value = l_csFields.CODUSUARIODOWNLOAD
                        .Parameters.Add(sParamChar & "COD_USUARIO_VALIDACAO_EQUIPE_A", DbType.Int32).Value = l_csFields.CODUSUARIOVALIDACAOEQUIPEA
                        .Parameters.Add(sParamChar & "COD_USUARIO_VALIDACAO_EQUIPE_B", DbType.Int32).Value = l_csFields.CODUSUARIOVALIDACAOEQUIPEB
                        .Parameters.Add(sParamChar & "COD_USUARIO_VALIDACAO_OFICIAL", DbType.Int32).Value = l_csFields.CODUSUARIOVALIDACAOOFICIAL
                        .Parameters.Add(sParamChar & "DAT_TERMINO", DbType.DateTime).Value = l_csFields.DATTERMINO
                        .Parameters.Add(sParamChar & "IND_RELATORIO_FISICO", DbType.Boolean).Value = l_csFields.INDRELATORIOFISICO
                        .Parameters.Add(sParamChar & "IND_JOGO_INICIADO", DbType.Boolean).Value = l_csFields.INDJOGOINICIADO
                        .Parameters.Add(sParamChar & "DAT_UPLOAD", DbType.DateTime).Value = l_csFields.DATUPLOAD
                        .Parameters.Add(sParamChar & "COD_USUARIO_UPLOAD", DbType.Int32).Value = l_csFields.CODUSUARIOUPLOAD
                        .Parameters.Add(sParamChar & "NOM_ARQUIVO_RESUMO", DbType.String).Value = l_csFields.NOMARQUIVORESUMO
                        .Parameters.Add(sParamChar & "NOM_ARQUIVO_LANCE", DbType.String).Value = l_csFields.NOMARQUIVOLANCE
                        .Parameters.Add(sParamChar & "IND_WO", DbType.Boolean).Value = l_csFields.INDWO
                        .Parameters.Add(sParamChar & "NOM_EQUIPE_A", DbType.String).Value = l_csFields.NOMEQUIPEA
                        .Parameters.Add(sParamChar & "NOM_EQUIPE_B", DbType.String).Value = l_csFields.NOMEQUIPEB
                        .Parameters.Add(sParamChar & "NUM_COLOCACAO_A", DbType.Int32).Value = l_csFields.NUMCOLOCACAOA
                        .Parameters.Add(sParamChar & "NUM_COLOCACAO_B", DbType.Int32).Value = l_csFields.NUMCOLOCACAOB
                        .Parameters.Add(sParamChar & "COD_FASE_COMPETICAO", DbType.Int32).Value = l_csFields.CODFASECOMPETICAO
                        .Parameters.Add(sParamChar & "NOM_ARQUIVO_BORDERO", DbType.String).Value = l_csFields.NOMARQUIVOBORDERO
                        ' COD_VERSAO and COD_VERSAO_BORDERO are bound as strings even though other
                        ' COD_ columns are integers; the read side likewise defaults them to
                        ' String.Empty, so keep both sides consistent if the type changes.
                        .Parameters.Add(sParamChar & "COD_VERSAO", DbType.String).Value = l_csFields.CODVERSAO
                        .Parameters.Add(sParamChar & "COD_TIME_SAIDA", DbType.Int32).Value = l_csFields.CODTIMESAIDA
                        .Parameters.Add(sParamChar & "IND_JOGO_ONLINE", DbType.Boolean).Value = l_csFields.INDJOGOONLINE
                        .Parameters.Add(sParamChar & "DSC_RELATORIO_ASSISTENTE", DbType.String).Value = l_csFields.DSCRELATORIOASSISTENTE
                        .Parameters.Add(sParamChar & "DSC_MOTIVO_ACRESCIMOS", DbType.String).Value = l_csFields.DSCMOTIVOACRESCIMOS
                        .Parameters.Add(sParamChar & "NUM_RODADA", DbType.Int32).Value = l_csFields.NUMRODADA
                        .Parameters.Add(sParamChar & "COD_USUARIO_SUMULA_WEB", DbType.Int32).Value = l_csFields.CODUSUARIOSUMULAWEB
                        ' The uniform images travel as strings both ways, matching their
                        ' String.Empty default in AtualizaCampos.
                        .Parameters.Add(sParamChar & "IMG_UNIFORME_A", DbType.String).Value = l_csFields.IMGUNIFORMEA
                        .Parameters.Add(sParamChar & "IMG_UNIFORME_B", DbType.String).Value = l_csFields.IMGUNIFORMEB
                        .Parameters.Add(sParamChar & "QTD_PLACAR_SITE_A", DbType.Int32).Value = l_csFields.QTDPLACARSITEA
                        .Parameters.Add(sParamChar & "QTD_PLACAR_SITE_B", DbType.Int32).Value = l_csFields.QTDPLACARSITEB
                        .Parameters.Add(sParamChar & "COD_VERSAO_BORDERO", DbType.String).Value = l_csFields.CODVERSAOBORDERO
                        .Parameters.Add(sParamChar & "DAT_DOWNLOAD_BORDERO", DbType.DateTime).Value = l_csFields.DATDOWNLOADBORDERO
                        .Parameters.Add(sParamChar & "COD_USUARIO_DOWNLOAD_BORDERO", DbType.Int32).Value = l_csFields.CODUSUARIODOWNLOADBORDERO
                        .Parameters.Add(sParamChar & "IND_IGNORA_PONTUACAO", DbType.Boolean).Value = l_csFields.INDIGNORAPONTUACAO
                        .Parameters.Add(sParamChar & "DAT_UPLOAD_BORDERO", DbType.DateTime).Value = l_csFields.DATUPLOADBORDERO
                        .Parameters.Add(sParamChar & "COD_USUARIO_UPLOAD_BORDERO", DbType.Int32).Value = l_csFields.CODUSUARIOUPLOADBORDERO
                        .Parameters.Add(sParamChar & "NOM_ARQUIVO_PREVIA_BORDERO", DbType.String).Value = l_csFields.NOMARQUIVOPREVIABORDERO
                        .Parameters.Add(sParamChar & "COD_CONFEDERACAO", DbType.Int32).Value = l_csFields.CODCONFEDERACAO
                    ' Delete needs only the key; none of the other properties are read, so an
                    ' object marked Delete can hold stale data.
                    Case enumDBStatus.Delete
                        .CommandText = "DELETE FROM JOGO WHERE COD_JOGO = " & sParamChar & "COD_JOGO"
                        .Parameters.Add(sParamChar & "COD_JOGO", DbType.Int32).Value = l_csFields.PKCODJOGO
                End Select
            End With
            ' The integer returned here is only used for Add. For Edit and Delete it is discarded.
            Dim l_intRet As Integer = ADados.ExecuteCommand(cmd, CommandType.Text)
            ' For an insert, the value from last_insert_rowid becomes the object's key. For
            ' example, if SQLite assigns rowid 42, PKCODJOGO becomes 42, and a later Edit on the
            ' same object updates row 42.
            If l_csFields.Status = enumDBStatus.Add Then
                l_csFields.PKCODJOGO = l_intRet
            End If
            ' Resetting Status after each successful command means calling Submit again on the
            ' same list sends nothing until a caller marks an item Add, Edit or Delete again.
            l_csFields.Status = enumDBStatus.NoChange
        Next
    End Sub

    ''' <summary>
    ''' Copies every row of the DataTable into csJogoFields objects, replacing DBNull with 0,
    ''' String.Empty, False or Nothing by column type. It returns a new list in multi-row mode and
    ''' Nothing in single-row mode, where the data lands in this instance instead.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csJogoFields)
        Dim l_csFields As csJogoFields
        Dim l_csFieldsList As List(Of csJogoFields)

        ' Frame 1 of the stack trace is the direct caller. If that caller's first parameter is
        ' named sWhere, the call came from the filter overload of GetDetail and a list must be
        ' built. A call from GetDetail(PKCODJOGO) fills Me instead. Renaming that parameter, or
        ' calling AtualizaCampos from another method whose first parameter is not called sWhere,
        ' switches the mode.
        Dim l_bMultItens As Boolean = ((New StackTrace(True)).GetFrame(1).GetMethod.GetParameters()(0).Name = "sWhere")
        If l_bMultItens = True Then l_csFieldsList = New System.Collections.Generic.List(Of csJogoFields)

        ' With zero rows the loop body never runs: in list mode an empty list is returned, and in
        ' single mode this instance keeps whatever values it had before.
        For Each l_row As DataRow In dtbAtualiza.Rows
            If l_bMultItens = True Then
                l_csFields = New csJogoFields
            Else
                ' In single mode every row writes into the same instance, so if the query returns
                ' several rows, the last one's values are what remain.
                l_csFields = Me
            End If
            l_csFields.LimpaVar()
            With l_row
                ' IIf evaluates both branches and returns Object, so each value is converted on
                ' assignment to the property's type. For example, a NULL COD_FEDERACAO becomes 0,
                ' and a stored 7 stays 7.
                l_csFields.PKCODJOGO = IIf(.Item("COD_JOGO") Is DBNull.Value, 0, .Item("COD_JOGO"))
                l_csFields.CODCOMPETICAO = IIf(.Item("COD_COMPETICAO") Is DBNull.Value, 0, .Item("COD_COMPETICAO"))
                l_csFields.NUMJOGO = IIf(.Item("NUM_JOGO") Is DBNull.Value, String.Empty, .Item("NUM_JOGO"))
                l_csFields.CODLOCALCOMPETICAO = IIf(.Item("COD_LOCAL_COMPETICAO") Is DBNull.Value, 0, .Item("COD_LOCAL_COMPETICAO"))
                l_csFields.INDCANCELADO = IIf(.Item("IND_CANCELADO") Is DBNull.Value, False, .Item("IND_CANCELADO"))
                ' For date columns a NULL turns into Nothing, so what a caller sees for a missing
                ' date depends on how the DATCTRINCLUSAO property's type treats Nothing.
                l_csFields.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Nothing, .Item("DAT_CTR_INCLUSAO"))
                l_csFields.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
                l_csFields.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))
                l_csFields.QTDPLACAREQUIPEA = IIf(.Item("QTD_PLACAR_EQUIPE_A") Is DBNull.Value, 0, .Item("QTD_PLACAR_EQUIPE_A"))
                l_csFields.QTDPLACAREQUIPEB = IIf(.Item("QTD_PLACAR_EQUIPE_B") Is DBNull.Value, 0, .Item("QTD_PLACAR_EQUIPE_B"))
                l_csFields.DATJOGO = IIf(.Item("DAT_JOGO") Is DBNull.Value, Nothing, .Item("DAT_JOGO"))
                l_csFields.CODEQUIPEA = IIf(.Item("COD_EQUIPE_A") Is DBNull.Value, 0, .Item("COD_EQUIPE_A"))
                l_csFields.CODEQUIPEB = IIf(.Item("COD_EQUIPE_B") Is DBNull.Value, 0, .Item("COD_EQUIPE_B"))
                l_csFields.CODFEDERACAO = IIf(.Item("COD_FEDERACAO") Is DBNull.Value, 0, .Item("COD_FEDERACAO"))
                l_csFields.NOMARQUIVOSUMULA = IIf(.Item("NOM_ARQUIVO_SUMULA") Is DBNull.Value, String.Empty, .Item("NOM_ARQUIVO_SUMULA"))
                l_csFields.DSCOBSERVACAO = IIf(.Item("DSC_OBSERVACAO") Is DBNull.Value, String.Empty, .Item("DSC_OBSERVACAO"))
                l_csFields.DATDOWNLOAD = IIf(.Item("DAT_DOWNLOAD") Is DBNull.Value, Nothing, .Item("DAT_DOWNLOAD"))
                l_csFields.CODUSUARIODOWNLOAD = IIf(.Item("COD_USUARIO_DOWNLOAD") Is DBNull.Value, 0, .Item("COD_USUARIO_DOWNLOAD"))
                l_csFields.CODUSUARIOVALIDACAOEQUIPEA = IIf(.Item("COD_USUARIO_VALIDACAO_EQUIPE_A") Is DBNull.Value, 0, .Item("COD_USUARIO_VALIDACAO_EQUIPE_A"))
                l_csFields.CODUSUARIOVALIDACAOEQUIPEB = IIf(.Item("COD_USUARIO_VALIDACAO_EQUIPE_B") Is DBNull.Value, 0, .Item("COD_USUARIO_VALIDACAO_EQUIPE_B"))
                l_csFields.CODUSUARIOVALIDACAOOFICIAL = IIf(.Item("COD_USUARIO_VALIDACAO_OFICIAL") Is DBNull.Value, 0, .Item("COD_USUARIO_VALIDACAO_OFICIAL"))
                l_csFields.DATTERMINO = IIf(.Item("DAT_TERMINO") Is DBNull.Value, Nothing, .Item("DAT_TERMINO"))
                l_csFields.INDRELATORIOFISICO = IIf(.Item("IND_RELATORIO_FISICO") Is DBNull.Value, False, .Item("IND_RELATORIO_FISICO"))
                l_csFields.INDJOGOINICIADO = IIf(.Item("IND_JOGO_INICIADO") Is DBNull.Value, False, .Item("IND_JOGO_INICIADO"))
                l_csFields.DATUPLOAD = IIf(.Item("DAT_UPLOAD") Is DBNull.Value, Nothing, .Item("DAT_UPLOAD"))
                l_csFields.CODUSUARIOUPLOAD = IIf(.Item("COD_USUARIO_UPLOAD") Is DBNull.Value, 0, .Item("COD_USUARIO_UPLOAD"))
                l_csFields.NOMARQUIVORESUMO = IIf(.Item("NOM_ARQUIVO_RESUMO") Is DBNull.Value, String.Empty, .Item("NOM_ARQUIVO_RESUMO"))
                l_csFields.NOMARQUIVOLANCE = IIf(.Item("NOM_ARQUIVO_LANCE") Is DBNull.Value, String.Empty, .Item("NOM_ARQUIVO_LANCE"))
                l_csFields.INDWO = IIf(.Item("IND_WO") Is DBNull.Value, False, .Item("IND_WO"))
                l_csFields.NOMEQUIPEA = IIf(.Item("NOM_EQUIPE_A") Is DBNull.Value, String.Empty, .Item("NOM_EQUIPE_A"))
                l_csFields.NOMEQUIPEB = IIf(.Item("NOM_EQUIPE_B") Is DBNull.Value, String.Empty, .Item("NOM_EQUIPE_B"))
                l_csFields.NUMCOLOCACAOA = IIf(.Item("NUM_COLOCACAO_A") Is DBNull.Value, 0, .Item("NUM_COLOCACAO_A"))
                l_csFields.NUMCOLOCACAOB = IIf(.Item("NUM_COLOCACAO_B") Is DBNull.Value, 0, .Item("NUM_COLOCACAO_B"))
                l_csFields.CODFASECOMPETICAO = IIf(.Item("COD_FASE_COMPETICAO") Is DBNull.Value, 0, .Item("COD_FASE_COMPETICAO"))
                l_csFields.NOMARQUIVOBORDERO = IIf(.Item("NOM_ARQUIVO_BORDERO") Is DBNull.Value, String.Empty, .Item("NOM_ARQUIVO_BORDERO"))
                l_csFields.CODVERSAO = IIf(.Item("COD_VERSAO") Is DBNull.Value, String.Empty, .Item("COD_VERSAO"))
                l_csFields.CODTIMESAIDA = IIf(.Item("COD_TIME_SAIDA") Is DBNull.Value, 0, .Item("COD_TIME_SAIDA"))
                l_csFields.INDJOGOONLINE = IIf(.Item("IND_JOGO_ONLINE") Is DBNull.Value, False, .Item("IND_JOGO_ONLINE"))
                l_csFields.DSCRELATORIOASSISTENTE = IIf(.Item("DSC_RELATORIO_ASSISTENTE") Is DBNull.Value, String.Empty, .Item("DSC_RELATORIO_ASSISTENTE"))
                l_csFields.DSCMOTIVOACRESCIMOS = IIf(.Item("DSC_MOTIVO_ACRESCIMOS") Is DBNull.Value, String.Empty, .Item("DSC_MOTIVO_ACRESCIMOS"))
                l_csFields.NUMRODADA = IIf(.Item("NUM_RODADA") Is DBNull.Value, 0, .Item("NUM_RODADA"))
                l_csFields.CODUSUARIOSUMULAWEB = IIf(.Item("COD_USUARIO_SUMULA_WEB") Is DBNull.Value, 0, .Item("COD_USUARIO_SUMULA_WEB"))
                l_csFields.IMGUNIFORMEA = IIf(.Item("IMG_UNIFORME_A") Is DBNull.Value, String.Empty, .Item("IMG_UNIFORME_A"))
                l_csFields.IMGUNIFORMEB = IIf(.Item("IMG_UNIFORME_B") Is DBNull.Value, String.Empty, .Item("IMG_UNIFORME_B"))
                l_csFields.QTDPLACARSITEA = IIf(.Item("QTD_PLACAR_SITE_A") Is DBNull.Value, 0, .Item("QTD_PLACAR_SITE_A"))
                l_csFields.QTDPLACARSITEB = IIf(.Item("QTD_PLACAR_SITE_B") Is DBNull.Value, 0, .Item("QTD_PLACAR_SITE_B"))
                l_csFields.CODVERSAOBORDERO = IIf(.Item("COD_VERSAO_BORDERO") Is DBNull.Value, String.Empty, .Item("COD_VERSAO_BORDERO"))
                l_csFields.DATDOWNLOADBORDERO = IIf(.Item("DAT_DOWNLOAD_BORDERO") Is DBNull.Value, Nothing, .Item("DAT_DOWNLOAD_BORDERO"))
                l_csFields.CODUSUARIODOWNLOADBORDERO = IIf(.Item("COD_USUARIO_DOWNLOAD_BORDERO") Is DBNull.Value, 0, .Item("COD_USUARIO_DOWNLOAD_BORDERO"))
                l_csFields.INDIGNORAPONTUACAO = IIf(.Item("IND_IGNORA_PONTUACAO") Is DBNull.Value, False, .Item("IND_IGNORA_PONTUACAO"))
                l_csFields.DATUPLOADBORDERO = IIf(.Item("DAT_UPLOAD_BORDERO") Is DBNull.Value, Nothing, .Item("DAT_UPLOAD_BORDERO"))
                l_csFields.CODUSUARIOUPLOADBORDERO = IIf(.Item("COD_USUARIO_UPLOAD_BORDERO") Is DBNull.Value, 0, .Item("COD_USUARIO_UPLOAD_BORDERO"))
                l_csFields.NOMARQUIVOPREVIABORDERO = IIf(.Item("NOM_ARQUIVO_PREVIA_BORDERO") Is DBNull.Value, String.Empty, .Item("NOM_ARQUIVO_PREVIA_BORDERO"))
                l_csFields.CODCONFEDERACAO = IIf(.Item("COD_CONFEDERACAO") Is DBNull.Value, 0, .Item("COD_CONFEDERACAO"))
                ' Objects loaded from the database start as NoChange, so passing them straight to
                ' Submit writes nothing until their Status is changed.
                l_csFields.Status = enumDBStatus.NoChange
            End With
            ' Only multi-row mode collects objects; in single mode the list variable is never
            ' created.
            If l_bMultItens = True Then l_csFieldsList.Add(l_csFields)
        Next
        ' In single-row mode l_csFieldsList was never assigned, so this returns Nothing; the
        ' key-based GetDetail ignores the return value.
        Return l_csFieldsList
    End Function


    ''' <summary>
    ''' Loads the row whose COD_JOGO equals the given key into this instance itself rather than
    ''' returning anything. If no row matches, the current property values are left as they were.
    ''' </summary>
    Public Overloads Sub GetDetail(ByVal PKCODJOGO As Integer)
        ' The key is an Integer, so the concatenated text is just its decimal digits, for example
        ' "select * from JOGO where cod_JOGO = 15".
        Dim sqlQuery As String = "select * from JOGO where cod_JOGO = " & PKCODJOGO
        Dim dt As DataTable = New DataTable
        dt = ADados.ConsultarSQL(sqlQuery)
        AtualizaCampos(dt)
    End Sub
    ''' <summary>
    ''' NoInlining keeps this overload as its own stack frame, which AtualizaCampos relies on when
    ''' it reads its caller's parameter name to choose list mode. The sWhere text is appended
    ''' verbatim after " where ", so it must be a complete SQLite condition; an empty or
    ''' whitespace-only value selects every row in JOGO.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Overloads Function GetDetail(Optional ByVal sWhere As String = "") As List(Of csJogoFields)
        Dim sqlQuery As String = "select * from JOGO"
        If Trim(sWhere) <> String.Empty Then sqlQuery += " where " & sWhere
        Dim dt As DataTable = New DataTable
        dt = ADados.ConsultarSQL(sqlQuery)
        ' The stack-frame check sees this overload's sWhere parameter, so AtualizaCampos builds
        ' and returns a fresh list, one new object per row.
        Dim l_lstReturn As List(Of csJogoFields) = AtualizaCampos(dt)
        ' Guarantees callers always get a list, possibly empty, never Nothing, so they can iterate
        ' the result without a null check.
        If IsNothing(l_lstReturn) Then l_lstReturn = New List(Of csJogoFields)
        Return l_lstReturn
    End Function


End Class
