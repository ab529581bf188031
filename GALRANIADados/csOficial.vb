''' <summary>
''' Reads and writes rows of the OFICIAL table through DBAccess, using the fields and status
''' inherited from csOficialFields. Submit walks a list of records and skips those marked NoChange.
''' For each of the rest it builds an INSERT, UPDATE or DELETE with one named parameter per column,
''' runs it, stores the new key for inserts and marks the record NoChange. GetDetail either loads
''' one row by key into this instance or returns a list of new records for a WHERE filter. Both pass
''' the DataTable to AtualizaCampos, and bRetornaLista, set by each GetDetail just before that call,
''' tells AtualizaCampos which of the two to do. Values are written exactly as held, while reading
''' turns NULL into empty strings, zeros, False or DateTime's default.
''' </summary>
Public Class csOficial
    Inherits csOficialFields
    ''' <summary>
    ''' One DBAccess per instance, shared by Submit and both GetDetail overloads.
    ''' </summary>
    Dim ADados As New DBAccess
    ''' <summary>
    ''' Selects AtualizaCampos's mode: True builds a list of new objects, False fills Me. It
    ''' defaults to False and is set by each GetDetail right before the call.
    ''' </summary>
    Private bRetornaLista As Boolean
#Region "Metodos Acesso ao Banco"
    ''' <summary>
    ''' Saves this instance by passing it as a one-element list to the batch overload.
    ''' </summary>
    Sub Submit()
        Submit(New List(Of csOficialFields)(New csOficialFields() {Me}))
    End Sub

    ''' <summary>
    ''' Records are handled in list order, with one command each. This method opens no transaction,
    ''' so an exception from ExecuteCommand stops the loop with the earlier records already marked
    ''' NoChange and the later ones left as they were.
    ''' </summary>
    Sub Submit(ByVal csFieldsClass As List(Of csOficialFields))
        Dim cm As SQLite.SQLiteCommand
        Dim sVariavel As String = "@"
        For Each fields As csOficialFields In csFieldsClass
            ' Unchanged records cost no database call and keep their status.
            If fields.Status = MConfig.enumDBStatus.NoChange Then Continue For
            cm = New SQLite.SQLiteCommand()
            With cm
                Select Case fields.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit

                        If fields.Status = MConfig.enumDBStatus.Add Then
                            ' COD_OFICIAL is not in the column list, so the key comes from the row
                            ' SQLite creates. The column list and the VALUES list must stay in the
                            ' same order, pair by pair.
                            .CommandText = "INSERT INTO OFICIAL(" & _
                                          "COD_FEDERACAO," & _
                                          "NUM_REGISTRO_CBB," & _
                                          "NOM_OFICIAL," & _
                                          "DSC_ENDERECO," & _
                                          "COD_CPF_CNPJ," & _
                                          "NUM_IDENTIDADE," & _
                                          "DSC_PROFISSAO," & _
                                          "IND_MASCULINO," & _
                                          "DAT_CTR_INCLUSAO," & _
                                          "NOM_CTR_ACESSO," & _
                                          "DSC_ESTADO_CIVIL," & _
                                          "DSC_CATEGORIA_PROFISSIONAL," & _
                                          "NOM_CTR_PROCESSO," & _
                                          "NUM_TELEFONE," & _
                                          "END_EMAIL," & _
                                          "DSC_OCORRENCIAS," & _
                                          "NOM_CIDADE," & _
                                          "DSC_COMPLEMENTO," & _
                                          "SGL_UF," & _
                                          "COD_CEP," & _
                                          "NUM_REGISTRO_FIBA," & _
                                          "NUM_REGISTRO_FMB," & _
                                          "IMG_FOTO," & _
                                          "NOM_APELIDO_OFICIAL," & _
                                          "IMG_RUBRICA," & _
                                          "IND_ARBITRO," & _
                                          "IND_ATIVO," & _
                                          "COD_EXTERNO," & _
                                          "NUM_BANCO," & _
                                          "NUM_AGENCIA," & _
                                          "NUM_CONTA_BANCARIA," & _
                                          "DSC_OBSERVACAO," & _
                                          "COD_CATEGORIA_OFICIAL," & _
                                          "DAT_NASCIMENTO_OFICIAL," & _
                                          "NUM_OPERACAO_CAIXA," & _
                                          "NUM_PIS" & _
                                          ")VALUES (" & _
                                          sVariavel & "COD_FEDERACAO," & _
                                          sVariavel & "NUM_REGISTRO_CBB," & _
                                          sVariavel & "NOM_OFICIAL," & _
                                          sVariavel & "DSC_ENDERECO," & _
                                          sVariavel & "COD_CPF_CNPJ," & _
                                          sVariavel & "NUM_IDENTIDADE," & _
                                          sVariavel & "DSC_PROFISSAO," & _
                                          sVariavel & "IND_MASCULINO," & _
                                          sVariavel & "DAT_CTR_INCLUSAO," & _
                                          sVariavel & "NOM_CTR_ACESSO," & _
                                          sVariavel & "DSC_ESTADO_CIVIL," & _
                                          sVariavel & "DSC_CATEGORIA_PROFISSIONAL," & _
                                          sVariavel & "NOM_CTR_PROCESSO," & _
                                          sVariavel & "NUM_TELEFONE," & _
                                          sVariavel & "END_EMAIL," & _
                                          sVariavel & "DSC_OCORRENCIAS," & _
                                          sVariavel & "NOM_CIDADE," & _
                                          sVariavel & "DSC_COMPLEMENTO," & _
                                          sVariavel & "SGL_UF," & _
                                          sVariavel & "COD_CEP," & _
                                          sVariavel & "NUM_REGISTRO_FIBA," & _
                                          sVariavel & "NUM_REGISTRO_FMB," & _
                                          sVariavel & "IMG_FOTO," & _
                                          sVariavel & "NOM_APELIDO_OFICIAL," & _
                                          sVariavel & "IMG_RUBRICA," & _
                                          sVariavel & "IND_ARBITRO," & _
                                          sVariavel & "IND_ATIVO," & _
                                          sVariavel & "COD_EXTERNO," & _
                                          sVariavel & "NUM_BANCO," & _
                                          sVariavel & "NUM_AGENCIA," & _
                                          sVariavel & "NUM_CONTA_BANCARIA," & _
                                          sVariavel & "DSC_OBSERVACAO," & _
                                          sVariavel & "COD_CATEGORIA_OFICIAL," & _
                                          sVariavel & "DAT_NASCIMENTO_OFICIAL," & _
                                          sVariavel & "NUM_OPERACAO_CAIXA," & _
                                          sVariavel & "NUM_PIS" & _
                                          ");"

                            ' Appended as a second statement in the same command, so it runs right
                            ' after the INSERT and yields the new row's rowid, which Submit stores
                            ' as the key.
                            .CommandText &= "SELECT last_insert_rowid();"

                            .Parameters.Add(sVariavel & "COD_OFICIAL", DbType.Int32)
                        Else
                            ' Rewrites every data column from the in-memory values and finds the
                            ' row by COD_OFICIAL taken from PKCODOFICIAL.
                            .CommandText = "UPDATE OFICIAL SET " & _
                                           "COD_FEDERACAO = " & sVariavel & "COD_FEDERACAO," & _
                                           "NUM_REGISTRO_CBB = " & sVariavel & "NUM_REGISTRO_CBB," & _
                                           "NOM_OFICIAL = " & sVariavel & "NOM_OFICIAL," & _
                                           "DSC_ENDERECO = " & sVariavel & "DSC_ENDERECO," & _
                                           "COD_CPF_CNPJ = " & sVariavel & "COD_CPF_CNPJ," & _
                                           "NUM_IDENTIDADE = " & sVariavel & "NUM_IDENTIDADE," & _
                                           "DSC_PROFISSAO = " & sVariavel & "DSC_PROFISSAO," & _
                                           "IND_MASCULINO = " & sVariavel & "IND_MASCULINO," & _
                                           "DAT_CTR_INCLUSAO = " & sVariavel & "DAT_CTR_INCLUSAO," & _
                                           "NOM_CTR_ACESSO = " & sVariavel & "NOM_CTR_ACESSO," & _
                                           "DSC_ESTADO_CIVIL = " & sVariavel & "DSC_ESTADO_CIVIL," & _
                                           "DSC_CATEGORIA_PROFISSIONAL = " & sVariavel & "DSC_CATEGORIA_PROFISSIONAL," & _
                                           "NOM_CTR_PROCESSO = " & sVariavel & "NOM_CTR_PROCESSO," & _
                                           "NUM_TELEFONE = " & sVariavel & "NUM_TELEFONE," & _
                                           "END_EMAIL = " & sVariavel & "END_EMAIL," & _
                                           "DSC_OCORRENCIAS = " & sVariavel & "DSC_OCORRENCIAS," & _
                                           "NOM_CIDADE = " & sVariavel & "NOM_CIDADE," & _
                                           "DSC_COMPLEMENTO = " & sVariavel & "DSC_COMPLEMENTO," & _
                                           "SGL_UF = " & sVariavel & "SGL_UF," & _
                                           "COD_CEP = " & sVariavel & "COD_CEP," & _
                                           "NUM_REGISTRO_FIBA = " & sVariavel & "NUM_REGISTRO_FIBA," & _
                                           "NUM_REGISTRO_FMB = " & sVariavel & "NUM_REGISTRO_FMB," & _
                                           "IMG_FOTO = " & sVariavel & "IMG_FOTO," & _
                                           "NOM_APELIDO_OFICIAL = " & sVariavel & "NOM_APELIDO_OFICIAL," & _
                                           "IMG_RUBRICA = " & sVariavel & "IMG_RUBRICA," & _
                                           "IND_ARBITRO = " & sVariavel & "IND_ARBITRO," & _
                                           "IND_ATIVO = " & sVariavel & "IND_ATIVO," & _
                                           "COD_EXTERNO = " & sVariavel & "COD_EXTERNO," & _
                                           "NUM_BANCO = " & sVariavel & "NUM_BANCO," & _
                                           "NUM_AGENCIA = " & sVariavel & "NUM_AGENCIA," & _
                                           "NUM_CONTA_BANCARIA = " & sVariavel & "NUM_CONTA_BANCARIA," & _
                                           "DSC_OBSERVACAO = " & sVariavel & "DSC_OBSERVACAO," & _
                                           "COD_CATEGORIA_OFICIAL = " & sVariavel & "COD_CATEGORIA_OFICIAL," & _
                                           "DAT_NASCIMENTO_OFICIAL = " & sVariavel & "DAT_NASCIMENTO_OFICIAL," & _
                                           "NUM_OPERACAO_CAIXA = " & sVariavel & "NUM_OPERACAO_CAIXA," & _
                                           "NUM_PIS = " & sVariavel & "NUM_PIS" & _
                                           " WHERE COD_OFICIAL = " & sVariavel & "COD_OFICIAL"
                            ' The key feeds only the WHERE clause and is never written to a
                            ' column.
                            .Parameters.Add(sVariavel & "COD_OFICIAL", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(sVariavel & "COD_OFICIAL").Value = fields.PKCODOFICIAL
                        End If
                        ' Values go in exactly as held, so 0, String.Empty and False are stored as
                        ' such, not as NULL, unlike csOficio.Submit. A record cleared by LimpaVar
                        ' and inserted unchanged therefore gets COD_FEDERACAO 0 and empty strings.
                        .Parameters.Add(sVariavel & "COD_FEDERACAO", DbType.Int32).Value = fields.CODFEDERACAO
                        .Parameters.Add(sVariavel & "NUM_REGISTRO_CBB", DbType.String).Value = fields.NUMREGISTROCBB
                        .Parameters.Add(sVariavel & "NOM_OFICIAL", DbType.String).Value = fields.NOMOFICIAL
                        .Parameters.Add(sVariavel & "DSC_ENDERECO", DbType.String).Value = fields.DSCENDERECO
                        .Parameters.Add(sVariavel & "COD_CPF_CNPJ", DbType.String).Value = fields.CODCPFCNPJ
                        .Parameters.Add(sVariavel & "NUM_IDENTIDADE", DbType.String).Value = fields.NUMIDENTIDADE
                        .Parameters.Add(sVariavel & "DSC_PROFISSAO", DbType.String).Value = fields.DSCPROFISSAO
                        .Parameters.Add(sVariavel & "IND_MASCULINO", DbType.Boolean).Value = fields.INDMASCULINO
                        ' A date never set is DateTime's default (01/01/0001 00:00) and is sent as
                        ' that date.
                        .Parameters.Add(sVariavel & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = fields.DATCTRINCLUSAO
                        .Parameters.Add(sVariavel & "NOM_CTR_ACESSO", DbType.String).Value = fields.NOMCTRACESSO
                        .Parameters.Add(sVariavel & "DSC_ESTADO_CIVIL", DbType.String).Value = fields.DSCESTADOCIVIL
                        .Parameters.Add(sVariavel & "DSC_CATEGORIA_PROFISSIONAL", DbType.String).Value = fields.DSCCATEGORIAPROFISSIONAL
                        .Parameters.Add(sVariavel & "NOM_CTR_PROCESSO", DbType.String).Value = fields.NOMCTRPROCESSO
                        .Parameters.Add(sVariavel & "NUM_TELEFONE", DbType.String).Value = fields.NUMTELEFONE
                        .Parameters.Add(sVariavel & "END_EMAIL", DbType.String).Value = fields.ENDEMAIL
                        .Parameters.Add(sVariavel & "DSC_OCORRENCIAS", DbType.String).Value = fields.DSCOCORRENCIAS
                        .Parameters.Add(sVariavel & "NOM_CIDADE", DbType.String).Value = fields.NOMCIDADE
                        .Parameters.Add(sVariavel & "DSC_COMPLEMENTO", DbType.String).Value = fields.DSCCOMPLEMENTO
                        .Parameters.Add(sVariavel & "SGL_UF", DbType.String).Value = fields.SGLUF
                        .Parameters.Add(sVariavel & "COD_CEP", DbType.String).Value = fields.CODCEP
                        .Parameters.Add(sVariavel & "NUM_REGISTRO_FIBA", DbType.String).Value = fields.NUMREGISTROFIBA
                        .Parameters.Add(sVariavel & "NUM_REGISTRO_FMB", DbType.String).Value = fields.NUMREGISTROFMB
                        .Parameters.Add(sVariavel & "IMG_FOTO", DbType.String).Value = fields.IMGFOTO
                        .Parameters.Add(sVariavel & "NOM_APELIDO_OFICIAL", DbType.String).Value = fields.NOMAPELIDOOFICIAL
                        ' Sent with DbType.Object, so the storage type follows the object held.
                        ' After a load this can be DBNull.Value, which writes NULL back.
                        .Parameters.Add(sVariavel & "IMG_RUBRICA", DbType.Object).Value = fields.IMGRUBRICA
                        .Parameters.Add(sVariavel & "IND_ARBITRO", DbType.Boolean).Value = fields.INDARBITRO
                        .Parameters.Add(sVariavel & "IND_ATIVO", DbType.Boolean).Value = fields.INDATIVO
                        .Parameters.Add(sVariavel & "COD_EXTERNO", DbType.Int32).Value = fields.CODEXTERNO
                        .Parameters.Add(sVariavel & "NUM_BANCO", DbType.String).Value = fields.NUMBANCO
                        .Parameters.Add(sVariavel & "NUM_AGENCIA", DbType.String).Value = fields.NUMAGENCIA
                        .Parameters.Add(sVariavel & "NUM_CONTA_BANCARIA", DbType.String).Value = fields.NUMCONTABANCARIA
                        .Parameters.Add(sVariavel & "DSC_OBSERVACAO", DbType.String).Value = fields.DSCOBSERVACAO
                        .Parameters.Add(sVariavel & "COD_CATEGORIA_OFICIAL", DbType.Int32).Value = fields.CODCATEGORIAOFICIAL
                        .Parameters.Add(sVariavel & "DAT_NASCIMENTO_OFICIAL", DbType.DateTime).Value = fields.DATNASCIMENTOOFICIAL
                        .Parameters.Add(sVariavel & "NUM_OPERACAO_CAIXA", DbType.String).Value = fields.NUMOPERACAOCAIXA
                        .Parameters.Add(sVariavel & "NUM_PIS", DbType.String).Value = fields.NUMPIS

                    Case MConfig.enumDBStatus.Delete
                        ' Deletes by key only; no other field is sent.
                        .CommandText = "DELETE FROM OFICIAL WHERE COD_OFICIAL = " & sVariavel & "COD_OFICIAL"
                        .Parameters.Add(sVariavel & "COD_OFICIAL", DbType.Int32).Value = fields.PKCODOFICIAL
                End Select
            End With

            ' Runs the command for every record that reached this point. The returned integer
            ' matters only for Add, where the command ends in SELECT last_insert_rowid() and the
            ' value is taken as the new key.
            Dim result As Integer = ADados.ExecuteCommand(cm, CommandType.Text)

            ' The key is set while the status is still Add, so the setter does not switch it to
            ' Edit, and the next line then marks the record NoChange.
            If fields.Status = MConfig.enumDBStatus.Add Then
                fields.PKCODOFICIAL = result
            End If
            ' Deleted records also end as NoChange with their values still in memory, so
            ' submitting them again does nothing.
            fields.Status = MConfig.enumDBStatus.NoChange
        Next
    End Sub

    ''' <summary>
    ''' Copies DataTable rows into csOficialFields. When bRetornaLista is True it builds one new
    ''' object per row and returns them as a list. When it is False it loads each row into Me and
    ''' returns Nothing.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csOficialFields)
        Dim _var As csOficialFields
        ' Read once at the start, so the mode holds for the whole table.
        Dim sWhere As Boolean = bRetornaLista
        If sWhere Then
            AtualizaCampos = New List(Of csOficialFields)
        End If
        ' With an empty table, list mode returns an empty list and Me mode leaves this instance as
        ' it was. With several rows in Me mode, the last row wins.
        For Each row As DataRow In dtbAtualiza.Rows
            If sWhere Then
                _var = New csOficialFields
            Else
                _var = Me
            End If
            ' LimpaVar sets Add first, so the setters below cannot flip the status to Edit; the
            ' status becomes NoChange only at the end of the row.
            _var.LimpaVar()
            With row
                ' IIf always evaluates both branches and returns Object, and the assignment
                ' converts that Object to the property type. A column value that cannot convert,
                ' such as text in COD_OFICIAL, raises an exception here.
                _var.PKCODOFICIAL = IIf(.Item("COD_OFICIAL") Is DBNull.Value, 0, .Item("COD_OFICIAL"))
                _var.CODFEDERACAO = IIf(.Item("COD_FEDERACAO") Is DBNull.Value, 0, .Item("COD_FEDERACAO"))
                _var.NUMREGISTROCBB = IIf(.Item("NUM_REGISTRO_CBB") Is DBNull.Value, String.Empty, .Item("NUM_REGISTRO_CBB"))
                _var.NOMOFICIAL = IIf(.Item("NOM_OFICIAL") Is DBNull.Value, String.Empty, .Item("NOM_OFICIAL"))
                _var.DSCENDERECO = IIf(.Item("DSC_ENDERECO") Is DBNull.Value, String.Empty, .Item("DSC_ENDERECO"))
                _var.CODCPFCNPJ = IIf(.Item("COD_CPF_CNPJ") Is DBNull.Value, String.Empty, .Item("COD_CPF_CNPJ"))
                _var.NUMIDENTIDADE = IIf(.Item("NUM_IDENTIDADE") Is DBNull.Value, String.Empty, .Item("NUM_IDENTIDADE"))
                _var.DSCPROFISSAO = IIf(.Item("DSC_PROFISSAO") Is DBNull.Value, String.Empty, .Item("DSC_PROFISSAO"))
                _var.INDMASCULINO = IIf(.Item("IND_MASCULINO") Is DBNull.Value, False, .Item("IND_MASCULINO"))
                ' NULL dates become New DateTime(), the same default value that LimpaVar leaves in
                ' date fields.
                _var.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, New DateTime(), .Item("DAT_CTR_INCLUSAO"))
                _var.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
                _var.DSCESTADOCIVIL = IIf(.Item("DSC_ESTADO_CIVIL") Is DBNull.Value, String.Empty, .Item("DSC_ESTADO_CIVIL"))
                _var.DSCCATEGORIAPROFISSIONAL = IIf(.Item("DSC_CATEGORIA_PROFISSIONAL") Is DBNull.Value, String.Empty, .Item("DSC_CATEGORIA_PROFISSIONAL"))
                _var.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))
                _var.NUMTELEFONE = IIf(.Item("NUM_TELEFONE") Is DBNull.Value, String.Empty, .Item("NUM_TELEFONE"))
                _var.ENDEMAIL = IIf(.Item("END_EMAIL") Is DBNull.Value, String.Empty, .Item("END_EMAIL"))
                _var.DSCOCORRENCIAS = IIf(.Item("DSC_OCORRENCIAS") Is DBNull.Value, String.Empty, .Item("DSC_OCORRENCIAS"))
                _var.NOMCIDADE = IIf(.Item("NOM_CIDADE") Is DBNull.Value, String.Empty, .Item("NOM_CIDADE"))
                _var.DSCCOMPLEMENTO = IIf(.Item("DSC_COMPLEMENTO") Is DBNull.Value, String.Empty, .Item("DSC_COMPLEMENTO"))
                _var.SGLUF = IIf(.Item("SGL_UF") Is DBNull.Value, String.Empty, .Item("SGL_UF"))
                _var.CODCEP = IIf(.Item("COD_CEP") Is DBNull.Value, String.Empty, .Item("COD_CEP"))
                _var.NUMREGISTROFIBA = IIf(.Item("NUM_REGISTRO_FIBA") Is DBNull.Value, String.Empty, .Item("NUM_REGISTRO_FIBA"))
                _var.NUMREGISTROFMB = IIf(.Item("NUM_REGISTRO_FMB") Is DBNull.Value, String.Empty, .Item("NUM_REGISTRO_FMB"))
                _var.IMGFOTO = IIf(.Item("IMG_FOTO") Is DBNull.Value, String.Empty, .Item("IMG_FOTO"))
                _var.NOMAPELIDOOFICIAL = IIf(.Item("NOM_APELIDO_OFICIAL") Is DBNull.Value, String.Empty, .Item("NOM_APELIDO_OFICIAL"))
                ' Copied without a null check, so a NULL column leaves DBNull.Value in IMGRUBRICA
                ' instead of Nothing.
                _var.IMGRUBRICA = .Item("IMG_RUBRICA")
                _var.INDARBITRO = IIf(.Item("IND_ARBITRO") Is DBNull.Value, False, .Item("IND_ARBITRO"))
                _var.INDATIVO = IIf(.Item("IND_ATIVO") Is DBNull.Value, False, .Item("IND_ATIVO"))
                _var.CODEXTERNO = IIf(.Item("COD_EXTERNO") Is DBNull.Value, 0, .Item("COD_EXTERNO"))
                _var.NUMBANCO = IIf(.Item("NUM_BANCO") Is DBNull.Value, String.Empty, .Item("NUM_BANCO"))
                _var.NUMAGENCIA = IIf(.Item("NUM_AGENCIA") Is DBNull.Value, String.Empty, .Item("NUM_AGENCIA"))
                _var.NUMCONTABANCARIA = IIf(.Item("NUM_CONTA_BANCARIA") Is DBNull.Value, String.Empty, .Item("NUM_CONTA_BANCARIA"))
                _var.DSCOBSERVACAO = IIf(.Item("DSC_OBSERVACAO") Is DBNull.Value, String.Empty, .Item("DSC_OBSERVACAO"))
                _var.CODCATEGORIAOFICIAL = IIf(.Item("COD_CATEGORIA_OFICIAL") Is DBNull.Value, 0, .Item("COD_CATEGORIA_OFICIAL"))
                _var.DATNASCIMENTOOFICIAL = IIf(.Item("DAT_NASCIMENTO_OFICIAL") Is DBNull.Value, New DateTime(), .Item("DAT_NASCIMENTO_OFICIAL"))
                _var.NUMOPERACAOCAIXA = IIf(.Item("NUM_OPERACAO_CAIXA") Is DBNull.Value, String.Empty, .Item("NUM_OPERACAO_CAIXA"))
                _var.NUMPIS = IIf(.Item("NUM_PIS") Is DBNull.Value, String.Empty, .Item("NUM_PIS"))
                ' Freshly loaded records match the database, and Submit skips them until a setter
                ' changes a value.
                _var.Status = MConfig.enumDBStatus.NoChange
            End With
            If sWhere Then
                AtualizaCampos.Add(_var)
            End If
        Next
    End Function

    ''' <summary>
    ''' Loads one OFICIAL row by key into this instance, with the integer key concatenated into the
    ''' SQL. If no row matches, the instance keeps its earlier values and status.
    ''' </summary>
    Sub GetDetail(ByVal PKCODOFICIAL As Int32)
        Dim sSQL As String = "select * from OFICIAL where cod_OFICIAL = " & PKCODOFICIAL
        Dim dtb As New DataTable
        dtb = ADados.ConsultarSQL(sSQL)
        ' Set after the query and before AtualizaCampos, since this flag alone tells that method
        ' to fill Me.
        bRetornaLista = False
        AtualizaCampos(dtb)
    End Sub
    ''' <summary>
    ''' Returns every row matching the filter as new objects and leaves this instance untouched.
    ''' With no argument, or with an empty, whitespace-only or Nothing filter, the whole table is
    ''' returned. Any other sWhere is placed after WHERE exactly as given.
    ''' </summary>
    Function GetDetail(Optional ByVal sWhere As String = "") As List(Of csOficialFields)
        Dim sSQL As String = "select * from OFICIAL"
        If Trim(sWhere) <> String.Empty Then
            sSQL &= " where " & sWhere
        End If
        Dim dtb As New DataTable
        dtb = ADados.ConsultarSQL(sSQL)
        ' Set to True so that AtualizaCampos builds and returns a list.
        bRetornaLista = True
        GetDetail = AtualizaCampos(dtb)
        ' Ensures a list is always returned, empty when no row matches.
        If IsNothing(GetDetail) Then
            GetDetail = New List(Of csOficialFields)
        End If
    End Function
#End Region
End Class
