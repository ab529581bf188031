''' <summary>
''' Loads and saves ROTINA_SISTEMA rows for system-routine field objects through a DBAccess instance
''' created in the constructor. Submit turns each item whose Status is not NoChange into a
''' parameterised INSERT, UPDATE or DELETE, captures the new key for inserts, then marks the item
''' NoChange. GetDetail queries the table and passes the result to AtualizaCampos, which uses the
''' calling overload's parameter name to decide whether to fill this instance or return a fresh
''' list. Empty strings and Date.MinValue are written as NULL, and NULL is read back as the same
''' values, so a load-edit-save cycle keeps NULLs intact.
''' </summary>
Public Class csRotinaSistema
    Inherits csRotinaSistemaFields
    ''' <summary>
    ''' Created once per instance in New and reused by every Submit and GetDetail call.
    ''' </summary>
    Private ADados As DBAccess

    Public Sub New()
        ADados = New DBAccess()
    End Sub

    Public Sub Submit()
        ' A one-element array turned into a list lets a single object reuse the batch Submit.
        Dim cs(0) As csRotinaSistemaFields
        cs(0) = Me

        Submit(cs.ToList)
    End Sub

    ''' <summary>
    ''' Processes items in list order, one command per item, with no enclosing transaction. If
    ''' ExecuteCommand fails, earlier items stay saved and marked NoChange, and later items are
    ''' untouched.
    ''' </summary>
    Public Sub Submit(csFieldsClass As List(Of csRotinaSistemaFields))
        Dim cm As SQLite.SQLiteCommand
        Dim sCommandParametre As String = "@"

        For Each _csRotinaSistemaFields As csRotinaSistemaFields In csFieldsClass
            ' Skipping NoChange items means objects that were just loaded or already submitted
            ' cost no database round trip.
            If _csRotinaSistemaFields.Status = MConfig.enumDBStatus.NoChange Then Continue For
            cm = New SQLite.SQLiteCommand

            With cm
                Select Case _csRotinaSistemaFields.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        If _csRotinaSistemaFields.Status = MConfig.enumDBStatus.Add Then
                            ' The appended SELECT last_insert_rowid() returns the generated key of
                            ' the inserted row as part of the same command.
                            .CommandText = "INSERT INTO " & _
                                    "ROTINA_SISTEMA (" & _
                                        "NOM_ROTINA_SISTEMA," & _
                                        "IND_BLOQUEADO," & _
                                        "IND_PROCESSAMENTO," & _
                                        "IND_CONSULTA," & _
                                        "IND_CADASTRO," & _
                                        "IND_PERMISSAO_INTERNA," & _
                                        "DSC_ROTINA," & _
                                        "IND_MANUTENCAO," & _
                                        "IND_MONITORA_TRANSACAO," & _
                                        "DAT_CTR_INCLUSAO," & _
                                        "NOM_CTR_ACESSO," & _
                                        "NOM_CTR_PROCESSO," & _
                                        "IND_USUARIO," & _
                                        "IND_ADMINISTRADOR," & _
                                        "IND_FINANCEIRO" & _
                                        ")" & _
                                    "VALUES (" & _
                                        sCommandParametre & "NOM_ROTINA_SISTEMA," & _
                                        sCommandParametre & "IND_BLOQUEADO," & _
                                        sCommandParametre & "IND_PROCESSAMENTO," & _
                                        sCommandParametre & "IND_CONSULTA," & _
                                        sCommandParametre & "IND_CADASTRO," & _
                                        sCommandParametre & "IND_PERMISSAO_INTERNA," & _
                                        sCommandParametre & "DSC_ROTINA," & _
                                        sCommandParametre & "IND_MANUTENCAO," & _
                                        sCommandParametre & "IND_MONITORA_TRANSACAO," & _
                                        sCommandParametre & "DAT_CTR_INCLUSAO," & _
                                        sCommandParametre & "NOM_CTR_ACESSO," & _
                                        sCommandParametre & "NOM_CTR_PROCESSO," & _
                                        sCommandParametre & "IND_USUARIO," & _
                                        sCommandParametre & "IND_ADMINISTRADOR," & _
                                        sCommandParametre & "IND_FINANCEIRO" & _
                                        ");SELECT last_insert_rowid();"
                            .Parameters.Add(sCommandParametre & "COD_ROTINA_SISTEMA", DbType.Int32)
                        Else
                            ' Updates all fifteen data columns and matches the row by
                            ' COD_ROTINA_SISTEMA; the key itself is never changed.
                            .CommandText = "UPDATE " & _
                                    "ROTINA_SISTEMA " & _
                                "SET" & _
                                " NOM_ROTINA_SISTEMA = " & sCommandParametre & "NOM_ROTINA_SISTEMA," & _
                                "IND_BLOQUEADO = " & sCommandParametre & "IND_BLOQUEADO," & _
                                "IND_PROCESSAMENTO = " & sCommandParametre & "IND_PROCESSAMENTO," & _
                                "IND_CONSULTA = " & sCommandParametre & "IND_CONSULTA," & _
                                "IND_CADASTRO = " & sCommandParametre & "IND_CADASTRO," & _
                                "IND_PERMISSAO_INTERNA = " & sCommandParametre & "IND_PERMISSAO_INTERNA," & _
                                "DSC_ROTINA = " & sCommandParametre & "DSC_ROTINA," & _
                                "IND_MANUTENCAO = " & sCommandParametre & "IND_MANUTENCAO," & _
                                "IND_MONITORA_TRANSACAO = " & sCommandParametre & "IND_MONITORA_TRANSACAO," & _
                                "DAT_CTR_INCLUSAO = " & sCommandParametre & "DAT_CTR_INCLUSAO," & _
                                "NOM_CTR_ACESSO = " & sCommandParametre & "NOM_CTR_ACESSO," & _
                                "NOM_CTR_PROCESSO = " & sCommandParametre & "NOM_CTR_PROCESSO," & _
                                "IND_USUARIO = " & sCommandParametre & "IND_USUARIO," & _
                                "IND_ADMINISTRADOR = " & sCommandParametre & "IND_ADMINISTRADOR," & _
                                "IND_FINANCEIRO = " & sCommandParametre & "IND_FINANCEIRO" & _
                                " WHERE" & _
                                " COD_ROTINA_SISTEMA  = " & sCommandParametre & "COD_ROTINA_SISTEMA"
                            .Parameters.Add(sCommandParametre & "COD_ROTINA_SISTEMA", DbType.Int32).Direction = ParameterDirection.Input
                            ' For Edit the key comes from PKCODROTINASISTEMA, which a GetDetail
                            ' load or an earlier Add has set.
                            .Parameters(sCommandParametre & "COD_ROTINA_SISTEMA").Value = _csRotinaSistemaFields.PKCODROTINASISTEMA
                        End If
                        ' These parameters are shared by INSERT and UPDATE and matched by name, so
                        ' their order need not follow the column order in the SQL text. An empty
                        ' name is stored as NULL.
                        .Parameters.Add(sCommandParametre & "NOM_ROTINA_SISTEMA", DbType.String, 250).Value = IIf(_csRotinaSistemaFields.NOMROTINASISTEMA = String.Empty, DBNull.Value, _csRotinaSistemaFields.NOMROTINASISTEMA)
                        ' Flag values are bound as given and are never replaced by NULL.
                        .Parameters.Add(sCommandParametre & "IND_BLOQUEADO", DbType.Boolean).Value = _csRotinaSistemaFields.INDBLOQUEADO
                        .Parameters.Add(sCommandParametre & "IND_PROCESSAMENTO", DbType.Boolean).Value = _csRotinaSistemaFields.INDPROCESSAMENTO
                        .Parameters.Add(sCommandParametre & "IND_CONSULTA", DbType.Boolean).Value = _csRotinaSistemaFields.INDCONSULTA
                        .Parameters.Add(sCommandParametre & "IND_CADASTRO", DbType.Boolean).Value = _csRotinaSistemaFields.INDCADASTRO
                        .Parameters.Add(sCommandParametre & "IND_PERMISSAO_INTERNA", DbType.Boolean).Value = _csRotinaSistemaFields.INDPERMISSAOINTERNA
                        .Parameters.Add(sCommandParametre & "DSC_ROTINA", DbType.String, 1073741823).Value = IIf(_csRotinaSistemaFields.DSCROTINA = String.Empty, DBNull.Value, _csRotinaSistemaFields.DSCROTINA)
                        .Parameters.Add(sCommandParametre & "IND_MANUTENCAO", DbType.Boolean).Value = _csRotinaSistemaFields.INDMANUTENCAO
                        .Parameters.Add(sCommandParametre & "IND_MONITORA_TRANSACAO", DbType.Boolean).Value = _csRotinaSistemaFields.INDMONITORATRANSACAO
                        ' Date.MinValue is the in-memory marker for "no date" and is written as
                        ' NULL. AtualizaCampos maps NULL back to Date.MinValue, so the two stay
                        ' consistent.
                        .Parameters.Add(sCommandParametre & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(_csRotinaSistemaFields.DATCTRINCLUSAO = Date.MinValue, DBNull.Value, _csRotinaSistemaFields.DATCTRINCLUSAO)
                        .Parameters.Add(sCommandParametre & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(_csRotinaSistemaFields.NOMCTRACESSO = String.Empty, DBNull.Value, _csRotinaSistemaFields.NOMCTRACESSO)
                        .Parameters.Add(sCommandParametre & "NOM_CTR_PROCESSO", DbType.String, 60).Value = IIf(_csRotinaSistemaFields.NOMCTRPROCESSO = String.Empty, DBNull.Value, _csRotinaSistemaFields.NOMCTRPROCESSO)
                        .Parameters.Add(sCommandParametre & "IND_USUARIO", DbType.Boolean).Value = _csRotinaSistemaFields.INDUSUARIO
                        .Parameters.Add(sCommandParametre & "IND_ADMINISTRADOR", DbType.Boolean).Value = _csRotinaSistemaFields.INDADMINISTRADOR
                        .Parameters.Add(sCommandParametre & "IND_FINANCEIRO", DbType.Boolean).Value = _csRotinaSistemaFields.INDFINANCEIRO
                    Case MConfig.enumDBStatus.Delete

                        ' Deletes by key only; all other properties of the item are ignored.
                        .CommandText = "DELETE FROM " & _
                             "ROTINA_SISTEMA " & _
                         "WHERE" & _
                            " COD_ROTINA_SISTEMA = " & sCommandParametre & "COD_ROTINA_SISTEMA"
                        .Parameters.Add(sCommandParametre & "COD_ROTINA_SISTEMA", DbType.Int32).Value = _csRotinaSistemaFields.PKCODROTINASISTEMA

                End Select

                ' The returned integer is stored as the key only for Add items; for Edit and
                ' Delete it is discarded.
                Dim iNovaChave As Integer = ADados.ExecuteCommand(cm, CommandType.Text)
                If _csRotinaSistemaFields.Status = MConfig.enumDBStatus.Add Then
                    _csRotinaSistemaFields.PKCODROTINASISTEMA = iNovaChave
                End If
                ' Marking the item NoChange after success means a repeated Submit does not resend
                ' the row.
                _csRotinaSistemaFields.Status = MConfig.enumDBStatus.NoChange
            End With

        Next

    End Sub

    ''' <summary>
    ''' Works in two modes, chosen by the caller's first parameter name. From GetDetail(sWhere) it
    ''' builds and returns a list with one new object per row. From any other caller it loads each
    ''' row into this instance and returns Nothing, because the list variable is then never
    ''' assigned.
    ''' </summary>
    Private Function AtualizaCampos(
         ByVal dtbAtualiza As DataTable) As List(Of csRotinaSistemaFields)

        ' GetFrame(1) is the immediate caller. This check depends on that caller not being inlined
        ' and on its parameter keeping the exact name sWhere.
        Dim bList As Boolean = (New StackTrace(True).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere")
        Dim _csRotinaSistemaFieldsColl As List(Of csRotinaSistemaFields)
        Dim _csRotinaSistemaFields As csRotinaSistemaFields
        Dim _Dr As DataRow

        If bList Then
            _csRotinaSistemaFieldsColl = New List(Of csRotinaSistemaFields)
        End If

        For Each _Dr In dtbAtualiza.Rows
            If bList Then
                _csRotinaSistemaFields = New csRotinaSistemaFields
            Else
                ' In single-object mode each row overwrites this instance, so when several rows
                ' come back the last one wins.
                _csRotinaSistemaFields = Me
            End If
            ' Reset before copying so that no value from an earlier load remains.
            _csRotinaSistemaFields.LimpaVar()

            With _Dr
                ' A NULL key reads as 0.
                _csRotinaSistemaFields.PKCODROTINASISTEMA = IIf(.Item("COD_ROTINA_SISTEMA") Is DBNull.Value, 0, .Item("COD_ROTINA_SISTEMA"))
                ' Appending "" turns DBNull into an empty string, which Submit writes back as
                ' NULL.
                _csRotinaSistemaFields.NOMROTINASISTEMA = .Item("NOM_ROTINA_SISTEMA") & ""
                _csRotinaSistemaFields.INDBLOQUEADO = .Item("IND_BLOQUEADO") & ""
                _csRotinaSistemaFields.INDPROCESSAMENTO = .Item("IND_PROCESSAMENTO") & ""
                _csRotinaSistemaFields.INDCONSULTA = .Item("IND_CONSULTA") & ""
                _csRotinaSistemaFields.INDCADASTRO = .Item("IND_CADASTRO") & ""
                _csRotinaSistemaFields.INDPERMISSAOINTERNA = .Item("IND_PERMISSAO_INTERNA") & ""
                _csRotinaSistemaFields.DSCROTINA = .Item("DSC_ROTINA") & ""
                _csRotinaSistemaFields.INDMANUTENCAO = .Item("IND_MANUTENCAO") & ""
                _csRotinaSistemaFields.INDMONITORATRANSACAO = .Item("IND_MONITORA_TRANSACAO") & ""
                ' NULL dates read as Date.MinValue, the same marker Submit turns back into NULL.
                _csRotinaSistemaFields.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
                _csRotinaSistemaFields.NOMCTRACESSO = .Item("NOM_CTR_ACESSO") & ""
                _csRotinaSistemaFields.NOMCTRPROCESSO = .Item("NOM_CTR_PROCESSO") & ""
                _csRotinaSistemaFields.INDUSUARIO = .Item("IND_USUARIO") & ""
                _csRotinaSistemaFields.INDADMINISTRADOR = .Item("IND_ADMINISTRADOR") & ""
                _csRotinaSistemaFields.INDFINANCEIRO = .Item("IND_FINANCEIRO") & ""
            End With

            ' Freshly loaded objects are NoChange, so calling Submit right after a load touches
            ' nothing.
            _csRotinaSistemaFields.Status = MConfig.enumDBStatus.NoChange

            If bList Then
                _csRotinaSistemaFieldsColl.Add(_csRotinaSistemaFields)
            End If

        Next

        ' Returns Nothing in single-object mode. In list mode it returns the filled list, which is
        ' empty when the query returns no rows.
        Return _csRotinaSistemaFieldsColl

    End Function

    ''' <summary>
    ''' Fills this instance with the row whose key matches. With no matching row, LimpaVar is never
    ''' reached inside the loop, so the instance keeps its earlier values.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODROTINASISTEMA As Integer)
        ' The Integer key is concatenated as a number; for example, 7 gives "... where
        ' cod_rotina_sistema = 7".
        Dim sSQL As String = "select * from rotina_sistema where cod_rotina_sistema = " & PKCODROTINASISTEMA
        Dim dtb As New DataTable
        dtb = ADados.ConsultarSQL(sSQL)
        AtualizaCampos(dtb)

    End Sub

    ''' <summary>
    ''' NoInlining keeps this method as a separate stack frame, so AtualizaCampos sees the sWhere
    ''' parameter name and returns a list.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(
         ByVal sWhere As String) As List(Of csRotinaSistemaFields)

        Dim sSQL As String = "select * from rotina_sistema "
        ' A whitespace-only filter counts as none and returns all rows. Otherwise the text is
        ' appended verbatim after WHERE.
        If Trim(sWhere) <> String.Empty Then
            sSQL &= " where " + sWhere
        End If
        Dim dtb As New DataTable
        dtb = ADados.ConsultarSQL(sSQL)
        Dim function_return As List(Of csRotinaSistemaFields)
        function_return = AtualizaCampos(dtb)
        ' Callers always receive a list object, never Nothing.
        If IsNothing(function_return) Then
            function_return = New List(Of csRotinaSistemaFields)
        End If

        Return function_return
    End Function

End Class
