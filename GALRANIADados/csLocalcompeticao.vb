' Saves and loads rows of the SQLite table LOCAL_COMPETICAO through objects that hold its columns
' as properties. Submit goes through a list of field objects and, based on each item's Status,
' builds one parameterized INSERT, UPDATE or DELETE for it. It runs the command through
' DBAccess.ExecuteCommand and then marks the item NoChange. Reading goes the other way: a
' GetDetail overload runs a SELECT through ConsultarSQL and passes the DataTable to
' AtualizaCampos. AtualizaCampos either fills this instance or builds a new list, depending on the
' bRetMultiAtual flag. Because that flag is shared instance state, each GetDetail overload sets it
' immediately before calling AtualizaCampos.
Imports System.Data.SQLite
Public Class csLocalcompeticao
    Inherits csLocalcompeticaoFields
    ''' <summary>
    ''' Data access object created in the constructor; every query and command in this class goes
    ''' through it.
    ''' </summary>
    Private ADados As DBAccess
    ''' <summary>
    ''' Mode flag read by AtualizaCampos: True builds a list of new objects, False copies the row
    ''' into this instance. Only the GetDetail overloads set it.
    ''' </summary>
    Private bRetMultiAtual As Boolean
    Public Sub New()
        ADados = New DBAccess
    End Sub
    ''' <summary>
    ''' Wraps this instance in a one-item list so that single and batch saves share the same code
    ''' path.
    ''' </summary>
    Public Overloads Sub Submit()
        Dim _listt As New List(Of csLocalcompeticaoFields)
        _listt.Add(Me)
        Submit(_listt)
    End Sub
    ''' <summary>
    ''' Each item that is not NoChange gets its own command, which runs at once. If an exception
    ''' occurs, the loop stops: earlier items are already written and reset to NoChange, and later
    ''' items keep their status. The Finally block is empty, so the exception reaches the caller.
    ''' </summary>
    Public Overloads Sub Submit(ByVal csFieldsClass As List(Of csLocalcompeticaoFields))
        Dim ocmd As SQLiteCommand
        Dim sPrefix As String = "@"
        Try
            For Each item As csLocalcompeticaoFields In csFieldsClass
                If item.Status = MConfig.enumDBStatus.NoChange Then Continue For
                ocmd = New SQLiteCommand
                With ocmd
                    Select Case item.Status
                        Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                            If item.Status = MConfig.enumDBStatus.Add Then
                                ' The column list leaves out COD_LOCAL_COMPETICAO, so the database
                                ' assigns the key. The SELECT appended on the next line returns
                                ' that key in the same command text.
                                .CommandText = "INSERT INTO LOCAL_COMPETICAO(COD_FEDERACAO,COD_FILIADO,NOM_CLUBE,NOM_LOCAL_COMPETICAO,IND_PLACAR_ELETRONICO,IND_PLACAR_24,DAT_CTR_INCLUSAO,DSC_ACESSO_INTERNET,NOM_CTR_ACESSO,DSC_ILUMINACAO,NOM_CTR_PROCESSO,DSC_DIMENSAO_QUADRA,DSC_MARCACAO_QUADRA,DSC_TIPO_PISO,DSC_TIPO_TABELA,DSC_LAUDO_BOMBEIRO,DSC_DISPONIBILIDADE,DSC_ESTACIONAMENTO,IND_VESTIARIO_VISITANTE,IND_VESTIARIO_OFICIAL,DSC_ENDERECO,NOM_CIDADE,DSC_COMPLEMENTO,SGL_UF,COD_CEP,DSC_TIPO_INSTALACAO,DSC_TIPO_ACOMODACAO,DSC_CAPACIDADE_PUBLICO,DSC_TEXTO_PADRAO_ATA)VALUES (" & sPrefix & "COD_FEDERACAO," & sPrefix & "COD_FILIADO," & sPrefix & "NOM_CLUBE," & sPrefix & "NOM_LOCAL_COMPETICAO," & sPrefix & "IND_PLACAR_ELETRONICO," & sPrefix & "IND_PLACAR_24," & sPrefix & "DAT_CTR_INCLUSAO," & sPrefix & "DSC_ACESSO_INTERNET," & sPrefix & "NOM_CTR_ACESSO," & sPrefix & "DSC_ILUMINACAO," & sPrefix & "NOM_CTR_PROCESSO," & sPrefix & "DSC_DIMENSAO_QUADRA," & sPrefix & "DSC_MARCACAO_QUADRA," & sPrefix & "DSC_TIPO_PISO," & sPrefix & "DSC_TIPO_TABELA," & sPrefix & "DSC_LAUDO_BOMBEIRO," & sPrefix & "DSC_DISPONIBILIDADE," & sPrefix & "DSC_ESTACIONAMENTO," & sPrefix & "IND_VESTIARIO_VISITANTE," & sPrefix & "IND_VESTIARIO_OFICIAL," & sPrefix & "DSC_ENDERECO," & sPrefix & "NOM_CIDADE," & sPrefix & "DSC_COMPLEMENTO," & sPrefix & "SGL_UF," & sPrefix & "COD_CEP," & sPrefix & "DSC_TIPO_INSTALACAO," & sPrefix & "DSC_TIPO_ACOMODACAO," & sPrefix & "DSC_CAPACIDADE_PUBLICO," & sPrefix & "DSC_TEXTO_PADRAO_ATA);"
                                .CommandText &= "SELECT last_insert_rowid();"
                                .Parameters.Add(sPrefix & "COD_LOCAL_COMPETICAO", DbType.Int32)
                            Else
                                ' Rewrites every non-key column of the row whose key equals
                                ' PKCODLOCALCOMPETICAO. The item must therefore carry a key from
                                ' an earlier load or insert. A key that matches no row changes
                                ' nothing and raises no error.
                                .CommandText = "UPDATE LOCAL_COMPETICAO SET COD_FEDERACAO = " & sPrefix & "COD_FEDERACAO,COD_FILIADO = " & sPrefix & "COD_FILIADO,NOM_CLUBE = " & sPrefix & "NOM_CLUBE,NOM_LOCAL_COMPETICAO = " & sPrefix & "NOM_LOCAL_COMPETICAO,IND_PLACAR_ELETRONICO = " & sPrefix & "IND_PLACAR_ELETRONICO,IND_PLACAR_24 = " & sPrefix & "IND_PLACAR_24,DAT_CTR_INCLUSAO = " & sPrefix & "DAT_CTR_INCLUSAO,DSC_ACESSO_INTERNET = " & sPrefix & "DSC_ACESSO_INTERNET,NOM_CTR_ACESSO = " & sPrefix & "NOM_CTR_ACESSO,DSC_ILUMINACAO = " & sPrefix & "DSC_ILUMINACAO,NOM_CTR_PROCESSO = " & sPrefix & "NOM_CTR_PROCESSO,DSC_DIMENSAO_QUADRA = " & sPrefix & "DSC_DIMENSAO_QUADRA,DSC_MARCACAO_QUADRA = " & sPrefix & "DSC_MARCACAO_QUADRA,DSC_TIPO_PISO = " & sPrefix & "DSC_TIPO_PISO,DSC_TIPO_TABELA = " & sPrefix & "DSC_TIPO_TABELA,DSC_LAUDO_BOMBEIRO = " & sPrefix & "DSC_LAUDO_BOMBEIRO,DSC_DISPONIBILIDADE = " & sPrefix & "DSC_DISPONIBILIDADE,DSC_ESTACIONAMENTO = " & sPrefix & "DSC_ESTACIONAMENTO,IND_VESTIARIO_VISITANTE = " & sPrefix & "IND_VESTIARIO_VISITANTE,IND_VESTIARIO_OFICIAL = " & sPrefix & "IND_VESTIARIO_OFICIAL,DSC_ENDERECO = " & sPrefix & "DSC_ENDERECO,NOM_CIDADE = " & sPrefix & "NOM_CIDADE,DSC_COMPLEMENTO = " & sPrefix & "DSC_COMPLEMENTO,SGL_UF = " & sPrefix & "SGL_UF,COD_CEP = " & sPrefix & "COD_CEP,DSC_TIPO_INSTALACAO = " & sPrefix & "DSC_TIPO_INSTALACAO,DSC_TIPO_ACOMODACAO = " & sPrefix & "DSC_TIPO_ACOMODACAO,DSC_CAPACIDADE_PUBLICO = " & sPrefix & "DSC_CAPACIDADE_PUBLICO,DSC_TEXTO_PADRAO_ATA = " & sPrefix & "DSC_TEXTO_PADRAO_ATA WHERE COD_LOCAL_COMPETICAO = " & sPrefix & "COD_LOCAL_COMPETICAO"
                                .Parameters.Add(sPrefix & "COD_LOCAL_COMPETICAO", DbType.Int32).Direction = ParameterDirection.Input
                                .Parameters(sPrefix & "COD_LOCAL_COMPETICAO").Value = item.PKCODLOCALCOMPETICAO
                            End If
                            ' These parameters serve both the INSERT and the UPDATE text, so each
                            ' name must match a placeholder in both statements. Adding a column
                            ' means editing both SQL strings, this block and AtualizaCampos
                            ' together.
                            .Parameters.Add(sPrefix & "COD_FEDERACAO", DbType.Int32).Value = item.CODFEDERACAO
                            .Parameters.Add(sPrefix & "COD_FILIADO", DbType.Int32).Value = item.CODFILIADO
                            .Parameters.Add(sPrefix & "NOM_CLUBE", DbType.String).Value = item.NOMCLUBE
                            .Parameters.Add(sPrefix & "NOM_LOCAL_COMPETICAO", DbType.String).Value = item.NOMLOCALCOMPETICAO
                            .Parameters.Add(sPrefix & "IND_PLACAR_ELETRONICO", DbType.Boolean).Value = item.INDPLACARELETRONICO
                            .Parameters.Add(sPrefix & "IND_PLACAR_24", DbType.Boolean).Value = item.INDPLACAR24
                            .Parameters.Add(sPrefix & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = item.DATCTRINCLUSAO
                            .Parameters.Add(sPrefix & "DSC_ACESSO_INTERNET", DbType.String).Value = item.DSCACESSOINTERNET
                            .Parameters.Add(sPrefix & "NOM_CTR_ACESSO", DbType.String).Value = item.NOMCTRACESSO
                            .Parameters.Add(sPrefix & "DSC_ILUMINACAO", DbType.String).Value = item.DSCILUMINACAO
                            .Parameters.Add(sPrefix & "NOM_CTR_PROCESSO", DbType.String).Value = item.NOMCTRPROCESSO
                            .Parameters.Add(sPrefix & "DSC_DIMENSAO_QUADRA", DbType.String).Value = item.DSCDIMENSAOQUADRA
                            .Parameters.Add(sPrefix & "DSC_MARCACAO_QUADRA", DbType.String).Value = item.DSCMARCACAOQUADRA
                            .Parameters.Add(sPrefix & "DSC_TIPO_PISO", DbType.String).Value = item.DSCTIPOPISO
                            .Parameters.Add(sPrefix & "DSC_TIPO_TABELA", DbType.String).Value = item.DSCTIPOTABELA
                            .Parameters.Add(sPrefix & "DSC_LAUDO_BOMBEIRO", DbType.String).Value = item.DSCLAUDOBOMBEIRO
                            .Parameters.Add(sPrefix & "DSC_DISPONIBILIDADE", DbType.String).Value = item.DSCDISPONIBILIDADE
                            .Parameters.Add(sPrefix & "DSC_ESTACIONAMENTO", DbType.String).Value = item.DSCESTACIONAMENTO
                            .Parameters.Add(sPrefix & "IND_VESTIARIO_VISITANTE", DbType.Boolean).Value = item.INDVESTIARIOVISITANTE
                            .Parameters.Add(sPrefix & "IND_VESTIARIO_OFICIAL", DbType.Boolean).Value = item.INDVESTIARIOOFICIAL
                            .Parameters.Add(sPrefix & "DSC_ENDERECO", DbType.String).Value = item.DSCENDERECO
                            .Parameters.Add(sPrefix & "NOM_CIDADE", DbType.String).Value = item.NOMCIDADE
                            .Parameters.Add(sPrefix & "DSC_COMPLEMENTO", DbType.String).Value = item.DSCCOMPLEMENTO
                            .Parameters.Add(sPrefix & "SGL_UF", DbType.String).Value = item.SGLUF
                            .Parameters.Add(sPrefix & "COD_CEP", DbType.String).Value = item.CODCEP
                            .Parameters.Add(sPrefix & "DSC_TIPO_INSTALACAO", DbType.String).Value = item.DSCTIPOINSTALACAO
                            .Parameters.Add(sPrefix & "DSC_TIPO_ACOMODACAO", DbType.String).Value = item.DSCTIPOACOMODACAO
                            .Parameters.Add(sPrefix & "DSC_CAPACIDADE_PUBLICO", DbType.String).Value = item.DSCCAPACIDADEPUBLICO
                            .Parameters.Add(sPrefix & "DSC_TEXTO_PADRAO_ATA", DbType.String).Value = item.DSCTEXTOPADRAOATA
                        ' A delete binds only the key; the other property values are ignored.
                        Case MConfig.enumDBStatus.Delete
                            .CommandText = "DELETE FROM LOCAL_COMPETICAO WHERE COD_LOCAL_COMPETICAO = " & sPrefix & "COD_LOCAL_COMPETICAO"
                            .Parameters.Add(sPrefix & "COD_LOCAL_COMPETICAO", DbType.Int32).Value = item.PKCODLOCALCOMPETICAO
                    End Select
                End With
                ' For an Add, the integer returned here becomes the item's key. For example, a
                ' return of 42 sets PKCODLOCALCOMPETICAO to 42, and a later Edit of the same item
                ' then updates row 42.
                Dim intRet As Integer = ADados.ExecuteCommand(ocmd, CommandType.Text)
                If item.Status = MConfig.enumDBStatus.Add Then
                    item.PKCODLOCALCOMPETICAO = intRet
                End If
                ' Resetting the status means that submitting the same list again does not repeat
                ' the insert, update or delete.
                item.Status = MConfig.enumDBStatus.NoChange
            Next
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Copies each DataRow into a field object and replaces DBNull with 0, an empty string, False
    ''' or DateTime.MinValue. In single mode every row overwrites this instance, so the last row
    ''' wins, and the function returns Nothing. With zero rows in single mode, this instance is left
    ''' exactly as it was.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csLocalcompeticaoFields)
        Dim bRetMulti As Boolean = bRetMultiAtual
        Dim lstRet As List(Of csLocalcompeticaoFields)
        If bRetMulti Then lstRet = New List(Of csLocalcompeticaoFields)
        Dim obj As csLocalcompeticaoFields
        For Each dtr As DataRow In dtbAtualiza.Rows
            If bRetMulti Then
                obj = New csLocalcompeticaoFields
            Else
                obj = Me
            End If
            obj.LimpaVar()
            With dtr
                ' IIf evaluates both branches, so .Item is read even for NULL columns. The Object
                ' result is converted implicitly to the property's type. For example, a NULL
                ' COD_FEDERACAO gives CODFEDERACAO = 0, and a stored 7 gives 7.
                obj.PKCODLOCALCOMPETICAO = IIf(.Item("COD_LOCAL_COMPETICAO") Is DBNull.Value, 0, .Item("COD_LOCAL_COMPETICAO"))
                obj.CODFEDERACAO = IIf(.Item("COD_FEDERACAO") Is DBNull.Value, 0, .Item("COD_FEDERACAO"))
                obj.CODFILIADO = IIf(.Item("COD_FILIADO") Is DBNull.Value, 0, .Item("COD_FILIADO"))
                obj.NOMCLUBE = IIf(.Item("NOM_CLUBE") Is DBNull.Value, String.Empty, .Item("NOM_CLUBE"))
                obj.NOMLOCALCOMPETICAO = IIf(.Item("NOM_LOCAL_COMPETICAO") Is DBNull.Value, String.Empty, .Item("NOM_LOCAL_COMPETICAO"))
                obj.INDPLACARELETRONICO = IIf(.Item("IND_PLACAR_ELETRONICO") Is DBNull.Value, False, .Item("IND_PLACAR_ELETRONICO"))
                obj.INDPLACAR24 = IIf(.Item("IND_PLACAR_24") Is DBNull.Value, False, .Item("IND_PLACAR_24"))
                ' A NULL date is loaded as DateTime.MinValue. If the object is submitted again,
                ' Submit writes that value back instead of NULL.
                obj.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, DateTime.MinValue, .Item("DAT_CTR_INCLUSAO"))
                obj.DSCACESSOINTERNET = IIf(.Item("DSC_ACESSO_INTERNET") Is DBNull.Value, String.Empty, .Item("DSC_ACESSO_INTERNET"))
                obj.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
                obj.DSCILUMINACAO = IIf(.Item("DSC_ILUMINACAO") Is DBNull.Value, String.Empty, .Item("DSC_ILUMINACAO"))
                obj.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))
                obj.DSCDIMENSAOQUADRA = IIf(.Item("DSC_DIMENSAO_QUADRA") Is DBNull.Value, String.Empty, .Item("DSC_DIMENSAO_QUADRA"))
                obj.DSCMARCACAOQUADRA = IIf(.Item("DSC_MARCACAO_QUADRA") Is DBNull.Value, String.Empty, .Item("DSC_MARCACAO_QUADRA"))
                obj.DSCTIPOPISO = IIf(.Item("DSC_TIPO_PISO") Is DBNull.Value, String.Empty, .Item("DSC_TIPO_PISO"))
                obj.DSCTIPOTABELA = IIf(.Item("DSC_TIPO_TABELA") Is DBNull.Value, String.Empty, .Item("DSC_TIPO_TABELA"))
                obj.DSCLAUDOBOMBEIRO = IIf(.Item("DSC_LAUDO_BOMBEIRO") Is DBNull.Value, String.Empty, .Item("DSC_LAUDO_BOMBEIRO"))
                obj.DSCDISPONIBILIDADE = IIf(.Item("DSC_DISPONIBILIDADE") Is DBNull.Value, String.Empty, .Item("DSC_DISPONIBILIDADE"))
                obj.DSCESTACIONAMENTO = IIf(.Item("DSC_ESTACIONAMENTO") Is DBNull.Value, String.Empty, .Item("DSC_ESTACIONAMENTO"))
                obj.INDVESTIARIOVISITANTE = IIf(.Item("IND_VESTIARIO_VISITANTE") Is DBNull.Value, False, .Item("IND_VESTIARIO_VISITANTE"))
                obj.INDVESTIARIOOFICIAL = IIf(.Item("IND_VESTIARIO_OFICIAL") Is DBNull.Value, False, .Item("IND_VESTIARIO_OFICIAL"))
                obj.DSCENDERECO = IIf(.Item("DSC_ENDERECO") Is DBNull.Value, String.Empty, .Item("DSC_ENDERECO"))
                obj.NOMCIDADE = IIf(.Item("NOM_CIDADE") Is DBNull.Value, String.Empty, .Item("NOM_CIDADE"))
                obj.DSCCOMPLEMENTO = IIf(.Item("DSC_COMPLEMENTO") Is DBNull.Value, String.Empty, .Item("DSC_COMPLEMENTO"))
                obj.SGLUF = IIf(.Item("SGL_UF") Is DBNull.Value, String.Empty, .Item("SGL_UF"))
                obj.CODCEP = IIf(.Item("COD_CEP") Is DBNull.Value, String.Empty, .Item("COD_CEP"))
                obj.DSCTIPOINSTALACAO = IIf(.Item("DSC_TIPO_INSTALACAO") Is DBNull.Value, String.Empty, .Item("DSC_TIPO_INSTALACAO"))
                obj.DSCTIPOACOMODACAO = IIf(.Item("DSC_TIPO_ACOMODACAO") Is DBNull.Value, String.Empty, .Item("DSC_TIPO_ACOMODACAO"))
                obj.DSCCAPACIDADEPUBLICO = IIf(.Item("DSC_CAPACIDADE_PUBLICO") Is DBNull.Value, String.Empty, .Item("DSC_CAPACIDADE_PUBLICO"))
                obj.DSCTEXTOPADRAOATA = IIf(.Item("DSC_TEXTO_PADRAO_ATA") Is DBNull.Value, String.Empty, .Item("DSC_TEXTO_PADRAO_ATA"))
                ' Marks the loaded object unchanged, so a following Submit skips it until its
                ' Status is changed.
                obj.Status = MConfig.enumDBStatus.NoChange
            End With
            ' Only list mode collects objects; in single mode the results live in this instance.
            If bRetMulti Then lstRet.Add(obj)
        Next
        ' In single mode lstRet was never created, so this returns Nothing.
        Return lstRet
    End Function
    ''' <summary>
    ''' Loads one row into this instance. The Integer is concatenated into the SQL, and its text
    ''' form is only digits with an optional minus sign. If no row matches, every property keeps its
    ''' previous value.
    ''' </summary>
    Public Overloads Sub GetDetail(ByVal PKCODLOCALCOMPETICAO As Integer)
        Dim sSQL As String = "select * from LOCAL_COMPETICAO where cod_LOCAL_COMPETICAO = " & PKCODLOCALCOMPETICAO
        Dim dtbDados As New DataTable
        dtbDados = ADados.ConsultarSQL(sSQL)
        ' Must be set just before AtualizaCampos, because another call may have left the flag
        ' True.
        bRetMultiAtual = False
        AtualizaCampos(dtbDados)
    End Sub
    ''' <summary>
    ''' sWhere is appended verbatim after " where ", so it must be valid SQL for this table. A blank
    ''' or whitespace-only value returns every row. Each row becomes a new object, and this instance
    ''' is not touched.
    ''' </summary>
    Public Overloads Function GetDetail(ByVal sWhere As String) As List(Of csLocalcompeticaoFields)
        Dim sSQL As String = "select * from LOCAL_COMPETICAO"
        If Trim(sWhere) <> String.Empty Then sSQL &= " where " & sWhere
        Dim dtbDados As New DataTable
        dtbDados = ADados.ConsultarSQL(sSQL)
        bRetMultiAtual = True
        ' With the flag True, an empty result table yields an empty list, not Nothing.
        Dim lstRet As List(Of csLocalcompeticaoFields) = AtualizaCampos(dtbDados)
        If IsNothing(lstRet) Then lstRet = New List(Of csLocalcompeticaoFields)
        Return lstRet
    End Function
End Class
