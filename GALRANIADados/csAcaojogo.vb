''' <summary>
''' Saves and loads ACAO_JOGO rows for the csAcaojogoFields values this class inherits, using a
''' private DBAccess instance. Submit walks a list of field objects and builds one parameterized
''' SQLite INSERT, UPDATE or DELETE for each, chosen from its Status. It runs that command, stores
''' the new key on inserts and resets Status to NoChange. The two GetDetail overloads run a SELECT
''' and pass the DataTable to AtualizaCampos. AtualizaCampos either fills this instance or builds a
''' new list, depending on whether its caller's first parameter is named sWhere.
''' </summary>
Public Class csAcaojogo
    Inherits csAcaojogoFields
    ''' <summary>
    ''' Each instance owns its own DBAccess, and every query and command of this object goes through
    ''' it.
    ''' </summary>
    Private ADados As New DBAccess

    ''' <summary>
    ''' Salva o registro corrente no banco de dados
    ''' </summary>
    Public Sub Submit()
        ' Wraps this instance in a one-item list so single-record saves share the list path. Me is
        ' updated in place, so its key and Status change after the call.
        Dim objList As New List(Of csAcaojogoFields) From {Me}
        Me.Submit(objList)
    End Sub

    ''' <summary>
    ''' Salva a lista de objetos no banco de dados
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csAcaojogoFields))
        Dim objCommand As SQLite.SQLiteCommand
        Dim NOMPARAM As String = "@"

        ' Each item gets its own command and its own ExecuteCommand call, in list order. If a call
        ' throws, earlier items have already been reset to NoChange, while the failing item and
        ' later ones keep their Status.
        For Each objItem In csFieldsClass
            ' Unchanged items are skipped, so resubmitting a list just loaded by GetDetail writes
            ' nothing.
            If objItem.Status = enumDBStatus.NoChange Then Continue For
            objCommand = New SQLite.SQLiteCommand

            With objCommand
                Select Case objItem.Status
                    Case enumDBStatus.Edit, enumDBStatus.Add
                        If (objItem.Status = enumDBStatus.Add) Then
                            ' The column list and the VALUES list must stay in the same order.
                            ' Every @name here needs a matching Parameters.Add below, and that
                            ' block is shared with the UPDATE.
                            .CommandText = "INSERT INTO ACAO_JOGO(COD_FUNDAMENTO,COD_JOGO,NUM_ETAPA,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO,NOM_CTR_PROCESSO,NUM_SEQUENCIA,COD_PROFISSIONAL_FILIADO,QTD_TEMPO_JOGO,COD_ATLETA,DAT_TEMPO_CORRIDO,QTD_TEMPO_SINCRONIA,COD_VIDEO_JOGO,COD_ATLETA_SAQUE,QTD_PLACAR_EQUIPE_A,QTD_PLACAR_EQUIPE_B,COD_TIME,DSC_MOTIVO)VALUES (" + NOMPARAM + "COD_FUNDAMENTO," + NOMPARAM + "COD_JOGO," + NOMPARAM + "NUM_ETAPA," + NOMPARAM + "DAT_CTR_INCLUSAO," + NOMPARAM + "NOM_CTR_ACESSO," + NOMPARAM + "NOM_CTR_PROCESSO," + NOMPARAM + "NUM_SEQUENCIA," + NOMPARAM + "COD_PROFISSIONAL_FILIADO," + NOMPARAM + "QTD_TEMPO_JOGO," + NOMPARAM + "COD_ATLETA," + NOMPARAM + "DAT_TEMPO_CORRIDO," + NOMPARAM + "QTD_TEMPO_SINCRONIA," + NOMPARAM + "COD_VIDEO_JOGO," + NOMPARAM + "COD_ATLETA_SAQUE," + NOMPARAM + "QTD_PLACAR_EQUIPE_A," + NOMPARAM + "QTD_PLACAR_EQUIPE_B," + NOMPARAM + "COD_TIME," + NOMPARAM + "DSC_MOTIVO);"
                            ' The batch ends by selecting last_insert_rowid(), the SQLite rowid of
                            ' the row just inserted. The integer that ExecuteCommand returns is
                            ' then stored as PKCODACAOJOGO.
                            .CommandText += "SELECT last_insert_rowid();"
                            .Parameters.Add(NOMPARAM + "COD_ACAO_JOGO", DbType.Int32)

                        Else
                            ' Every column is rewritten from the object, not only the changed
                            ' ones. The row is found by the current PKCODACAOJOGO, so the key must
                            ' still hold the stored value when an Edit is submitted.
                            .CommandText = "UPDATE ACAO_JOGO SET COD_FUNDAMENTO = " + NOMPARAM + "COD_FUNDAMENTO,COD_JOGO = " + NOMPARAM + "COD_JOGO,NUM_ETAPA = " + NOMPARAM + "NUM_ETAPA,DAT_CTR_INCLUSAO = " + NOMPARAM + "DAT_CTR_INCLUSAO,NOM_CTR_ACESSO = " + NOMPARAM + "NOM_CTR_ACESSO,NOM_CTR_PROCESSO = " + NOMPARAM + "NOM_CTR_PROCESSO,NUM_SEQUENCIA = " + NOMPARAM + "NUM_SEQUENCIA,COD_PROFISSIONAL_FILIADO = " + NOMPARAM + "COD_PROFISSIONAL_FILIADO,QTD_TEMPO_JOGO = " + NOMPARAM + "QTD_TEMPO_JOGO,COD_ATLETA = " + NOMPARAM + "COD_ATLETA,DAT_TEMPO_CORRIDO = " + NOMPARAM + "DAT_TEMPO_CORRIDO,QTD_TEMPO_SINCRONIA = " + NOMPARAM + "QTD_TEMPO_SINCRONIA,COD_VIDEO_JOGO = " + NOMPARAM + "COD_VIDEO_JOGO,COD_ATLETA_SAQUE = " + NOMPARAM + "COD_ATLETA_SAQUE,QTD_PLACAR_EQUIPE_A = " + NOMPARAM + "QTD_PLACAR_EQUIPE_A,QTD_PLACAR_EQUIPE_B = " + NOMPARAM + "QTD_PLACAR_EQUIPE_B,COD_TIME = " + NOMPARAM + "COD_TIME,DSC_MOTIVO = " + NOMPARAM + "DSC_MOTIVO WHERE COD_ACAO_JOGO = " + NOMPARAM + "COD_ACAO_JOGO"
                            .Parameters.Add(NOMPARAM + "COD_ACAO_JOGO", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(NOMPARAM + "COD_ACAO_JOGO").Value = objItem.PKCODACAOJOGO

                        End If

                        ' These parameters are shared by INSERT and UPDATE, and their names must
                        ' match the @ placeholders in both statements. Adding a column means
                        ' editing both SQL strings and this list.
                        .Parameters.Add(NOMPARAM + "COD_FUNDAMENTO", DbType.Int32).Value = objItem.CODFUNDAMENTO
                        .Parameters.Add(NOMPARAM + "COD_JOGO", DbType.Int32).Value = objItem.CODJOGO
                        .Parameters.Add(NOMPARAM + "NUM_ETAPA", DbType.Int32).Value = objItem.NUMETAPA
                        .Parameters.Add(NOMPARAM + "DAT_CTR_INCLUSAO", DbType.DateTime).Value = objItem.DATCTRINCLUSAO
                        .Parameters.Add(NOMPARAM + "NOM_CTR_ACESSO", DbType.String).Value = objItem.NOMCTRACESSO
                        .Parameters.Add(NOMPARAM + "NOM_CTR_PROCESSO", DbType.String).Value = objItem.NOMCTRPROCESSO
                        .Parameters.Add(NOMPARAM + "NUM_SEQUENCIA", DbType.Int32).Value = objItem.NUMSEQUENCIA
                        .Parameters.Add(NOMPARAM + "COD_PROFISSIONAL_FILIADO", DbType.Int32).Value = objItem.CODPROFISSIONALFILIADO
                        .Parameters.Add(NOMPARAM + "QTD_TEMPO_JOGO", DbType.Int32).Value = objItem.QTDTEMPOJOGO
                        .Parameters.Add(NOMPARAM + "COD_ATLETA", DbType.Int32).Value = objItem.CODATLETA
                        .Parameters.Add(NOMPARAM + "DAT_TEMPO_CORRIDO", DbType.DateTime).Value = objItem.DATTEMPOCORRIDO
                        .Parameters.Add(NOMPARAM + "QTD_TEMPO_SINCRONIA", DbType.Int32).Value = objItem.QTDTEMPOSINCRONIA
                        .Parameters.Add(NOMPARAM + "COD_VIDEO_JOGO", DbType.Int32).Value = objItem.CODVIDEOJOGO
                        .Parameters.Add(NOMPARAM + "COD_ATLETA_SAQUE", DbType.Int32).Value = objItem.CODATLETASAQUE
                        .Parameters.Add(NOMPARAM + "QTD_PLACAR_EQUIPE_A", DbType.Int32).Value = objItem.QTDPLACAREQUIPEA
                        .Parameters.Add(NOMPARAM + "QTD_PLACAR_EQUIPE_B", DbType.Int32).Value = objItem.QTDPLACAREQUIPEB
                        .Parameters.Add(NOMPARAM + "COD_TIME", DbType.Int32).Value = objItem.CODTIME
                        .Parameters.Add(NOMPARAM + "DSC_MOTIVO", DbType.String).Value = objItem.DSCMOTIVO

                    Case enumDBStatus.Delete
                        ' Only the key is bound. The object keeps its field values and ends with
                        ' Status NoChange after the call.
                        .CommandText = "DELETE FROM ACAO_JOGO WHERE COD_ACAO_JOGO = " + NOMPARAM + "COD_ACAO_JOGO"
                        .Parameters.Add(NOMPARAM + "COD_ACAO_JOGO", DbType.Int32).Value = objItem.PKCODACAOJOGO

                End Select

                ' Only Add uses the returned integer, which becomes the new key.
                Dim intTemp As Integer = Me.ADados.ExecuteCommand(objCommand, CommandType.Text)

                If objItem.Status = enumDBStatus.Add Then
                    objItem.PKCODACAOJOGO = intTemp
                End If
                ' Reset only after a successful execution, so submitting the same list again does
                ' not write this item twice.
                objItem.Status = enumDBStatus.NoChange
            End With
        Next
    End Sub

    ''' <summary>
    ''' Atualiza os campos de controle com o DataTable 
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As System.Data.DataTable) As List(Of csAcaojogoFields)
        ' Chooses the mode by inspecting the caller's stack frame. If the caller's first parameter
        ' is named sWhere (the list overload of GetDetail), rows become new objects in a returned
        ' list. Otherwise rows are loaded into Me and Nothing is returned. NoInlining on that
        ' overload keeps it as frame 1, and renaming either parameter changes the mode.
        Dim blnRetorno As Boolean = (New StackTrace(True)).GetFrame(1).GetMethod().GetParameters(0).Name = "sWhere"

        Dim objListRetorno As List(Of csAcaojogoFields) = Nothing
        If blnRetorno Then
            objListRetorno = New List(Of csAcaojogoFields)
        End If
        Dim objReturn As csAcaojogoFields

        For Each dtbRow As DataRow In dtbAtualiza.Rows
            If blnRetorno Then
                objReturn = New csAcaojogoFields
            Else
                ' In single-object mode every row overwrites Me. With several rows Me ends up
                ' holding the last one, and with zero rows Me is left unchanged.
                objReturn = Me
            End If
            objReturn.LimpaVar()

            With dtbRow
                ' DBNull maps to 0, String.Empty or Date.MinValue, so a stored NULL and a stored
                ' zero read back the same. IIf evaluates both branches, which only reads the row
                ' twice.
                objReturn.PKCODACAOJOGO = IIf(.Item("COD_ACAO_JOGO") Is DBNull.Value, 0, .Item("COD_ACAO_JOGO"))
                objReturn.CODFUNDAMENTO = IIf(.Item("COD_FUNDAMENTO") Is DBNull.Value, 0, .Item("COD_FUNDAMENTO"))
                objReturn.CODJOGO = IIf(.Item("COD_JOGO") Is DBNull.Value, 0, .Item("COD_JOGO"))
                objReturn.NUMETAPA = IIf(.Item("NUM_ETAPA") Is DBNull.Value, 0, .Item("NUM_ETAPA"))
                objReturn.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
                objReturn.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
                objReturn.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))
                objReturn.NUMSEQUENCIA = IIf(.Item("NUM_SEQUENCIA") Is DBNull.Value, 0, .Item("NUM_SEQUENCIA"))
                objReturn.CODPROFISSIONALFILIADO = IIf(.Item("COD_PROFISSIONAL_FILIADO") Is DBNull.Value, 0, .Item("COD_PROFISSIONAL_FILIADO"))
                objReturn.QTDTEMPOJOGO = IIf(.Item("QTD_TEMPO_JOGO") Is DBNull.Value, 0, .Item("QTD_TEMPO_JOGO"))
                objReturn.CODATLETA = IIf(.Item("COD_ATLETA") Is DBNull.Value, 0, .Item("COD_ATLETA"))
                objReturn.DATTEMPOCORRIDO = IIf(.Item("DAT_TEMPO_CORRIDO") Is DBNull.Value, Date.MinValue, .Item("DAT_TEMPO_CORRIDO"))
                objReturn.QTDTEMPOSINCRONIA = IIf(.Item("QTD_TEMPO_SINCRONIA") Is DBNull.Value, 0, .Item("QTD_TEMPO_SINCRONIA"))
                objReturn.CODVIDEOJOGO = IIf(.Item("COD_VIDEO_JOGO") Is DBNull.Value, 0, .Item("COD_VIDEO_JOGO"))
                objReturn.CODATLETASAQUE = IIf(.Item("COD_ATLETA_SAQUE") Is DBNull.Value, 0, .Item("COD_ATLETA_SAQUE"))
                objReturn.QTDPLACAREQUIPEA = IIf(.Item("QTD_PLACAR_EQUIPE_A") Is DBNull.Value, 0, .Item("QTD_PLACAR_EQUIPE_A"))
                objReturn.QTDPLACAREQUIPEB = IIf(.Item("QTD_PLACAR_EQUIPE_B") Is DBNull.Value, 0, .Item("QTD_PLACAR_EQUIPE_B"))
                objReturn.CODTIME = IIf(.Item("COD_TIME") Is DBNull.Value, 0, .Item("COD_TIME"))
                objReturn.DSCMOTIVO = IIf(.Item("DSC_MOTIVO") Is DBNull.Value, String.Empty, .Item("DSC_MOTIVO"))
                ' Set after all property assignments, so the loaded object is reported as
                ' unchanged whatever status those assignments produced.
                objReturn.Status = enumDBStatus.NoChange
            End With

            If blnRetorno Then
                objListRetorno.Add(objReturn)
            End If
        Next
        Return objListRetorno
    End Function

    ''' <summary>
    ''' Traz todos os campos da tabela ACAO_JOGO, utilizando as chaves da tabela
    ''' </summary>
    ''' <param name="PKCODACAOJOGO">Indica o PKCODACAOJOGO para consulta dos dados</param>
    Public Sub GetDetail(ByVal PKCODACAOJOGO As Integer)
        Dim strSQL As String
        ' The key is an Integer, so CStr yields only digits. For example, 42 gives select * from
        ' ACAO_JOGO where cod_ACAO_JOGO = 42, and the result goes into Me.
        strSQL = "select * from ACAO_JOGO" +
            " where cod_ACAO_JOGO = " + CStr(PKCODACAOJOGO)

        Dim dtbDados As New DataTable
        dtbDados = ADados.ConsultarSQL(strSQL)

        Me.AtualizaCampos(dtbDados)
    End Sub

    ''' <summary>
    ''' Traz todos os campos da tabela ACAO_JOGO, utilizando um parâmetro para filtrar os registros
    ''' </summary>
    ''' <param name="sWhere">Pode passar o WHERE com o nome do campo
    '''  ou passar o parâmetro sem o WHERE, apenas o nome do campo. Neste caso, 
    '''    deve-se passar com o ALIAS da tabela.
    '''    Ex: Where NomeCampo = 1 ou NomeTabela.NomeCampo = 1
    ''' </param>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(Optional ByVal sWhere As String = "") As List(Of csAcaojogoFields)
        Dim strSQL As String
        strSQL = "select * from ACAO_JOGO"

        ' A blank or whitespace-only filter selects every row.
        If Trim(sWhere) <> String.Empty Then
            ' Case-insensitive test for a leading where as a whole word. "where COD_JOGO = 3" is
            ' appended as given, while "COD_JOGO = 3" gets where added, and both produce select *
            ' from ACAO_JOGO where COD_JOGO = 3. "whereX" does not match because of \b.
            If System.Text.RegularExpressions.Regex.IsMatch(sWhere, "^\s*where\b", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                strSQL += " " + sWhere
            Else
                strSQL += " where " + sWhere
            End If
        End If

        Dim dtbDados As New DataTable
        dtbDados = ADados.ConsultarSQL(strSQL)

        Dim objReturn As List(Of csAcaojogoFields)
        objReturn = Me.AtualizaCampos(dtbDados)
        ' Callers always get a list, empty when no row matched and never Nothing.
        If IsNothing(objReturn) Then
            objReturn = New List(Of csAcaojogoFields)
        End If
        Return objReturn
    End Function

End Class
