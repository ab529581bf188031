' Loads and saves PERFIL_USUARIO rows for user-profile field objects through an SQLite-backed
' DBAccess helper. Submit walks a list of field objects and, according to each item's Status, runs
' a parameterised INSERT, UPDATE or DELETE, then stores any new key and marks the item NoChange.
' GetDetail runs a SELECT and passes the DataTable to AtualizaCampos, which either fills this
' instance or builds a new list, depending on which GetDetail overload called it. Empty strings
' and default dates are written as NULL, and NULL columns are read back as empty strings and
' default dates, so a load-edit-save cycle keeps NULLs intact.
Imports System.Data.SQLite

Public Class csPerfilUsuario : Inherits csPerfilUsuarioFields
    ''' <summary>
    ''' Each instance holds its own DBAccess, which Submit and both GetDetail overloads use.
    ''' </summary>
    Dim ADados As New DBAccess

    ''' <summary>
    ''' Wraps this instance in a one-item list so a single-record save follows the same path as a
    ''' batch save.
    ''' </summary>
    Public Sub Submit()
        Submit(New List(Of csPerfilUsuarioFields) From {Me})
    End Sub

    ''' <summary>
    ''' Items are processed in list order, one command each, with no enclosing transaction. If
    ''' ExecuteCommand throws, earlier items are already saved and marked NoChange, while the
    ''' failing item and the rest keep their Status.
    ''' </summary>
    Public Sub Submit(csFieldsClass As List(Of csPerfilUsuarioFields))
        Dim cmdSQL As SQLiteCommand
        Dim ParamChar As String = "@"
        For Each itemCampos In csFieldsClass
            ' Unchanged items cost no database call, so submitting the same list a second time
            ' does nothing.
            If itemCampos.Status = MConfig.enumDBStatus.NoChange Then Continue For
            cmdSQL = New SQLiteCommand
            With cmdSQL
                Select Case itemCampos.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        If itemCampos.Status = MConfig.enumDBStatus.Add Then
                            ' The trailing SELECT last_insert_rowid() makes the same command yield
                            ' the key SQLite assigned to the inserted row, and that key is read
                            ' back after execution.
                            .CommandText = "INSERT INTO PERFIL_USUARIO " &
                                    "(" &
                                    "DAT_ULTIMA_ALTERACAO_SENHA," &
                                    "NOM_PERFIL_USUARIO," &
                                    "IND_ATIVO," &
                                    "IND_BLOQUEIO," &
                                    "DSC_MOTIVO_BLOQUEIO," &
                                    "DAT_BLOQUEIO," &
                                    "DAT_TERMINO_BLOQUEIO," &
                                    "DAT_CTR_INCLUSAO," &
                                    "NOM_CTR_ACESSO," &
                                    "NOM_CTR_PROCESSO" &
                                    ")" &
                                    "VALUES " &
                                    "(" &
                                    ParamChar & "DAT_ULTIMA_ALTERACAO_SENHA," &
                                    ParamChar & "NOM_PERFIL_USUARIO," &
                                    ParamChar & "IND_ATIVO," &
                                    ParamChar & "IND_BLOQUEIO," &
                                    ParamChar & "DSC_MOTIVO_BLOQUEIO," &
                                    ParamChar & "DAT_BLOQUEIO," &
                                    ParamChar & "DAT_TERMINO_BLOQUEIO," &
                                    ParamChar & "DAT_CTR_INCLUSAO," &
                                    ParamChar & "NOM_CTR_ACESSO," &
                                    ParamChar & "NOM_CTR_PROCESSO);SELECT last_insert_rowid();"
                            .Parameters.Add(ParamChar & "COD_PERFIL_USUARIO", DbType.Int32)
                        Else
                            ' The key is bound here, apart from the column parameters shared with
                            ' INSERT below. Every column except COD_PERFIL_USUARIO is overwritten.
                            .CommandText = "UPDATE PERFIL_USUARIO SET " &
                                 "DAT_ULTIMA_ALTERACAO_SENHA = " & ParamChar & "DAT_ULTIMA_ALTERACAO_SENHA," &
                                 "NOM_PERFIL_USUARIO = " & ParamChar & "NOM_PERFIL_USUARIO," &
                                 "IND_ATIVO = " & ParamChar & "IND_ATIVO," &
                                 "IND_BLOQUEIO = " & ParamChar & "IND_BLOQUEIO," &
                                 "DSC_MOTIVO_BLOQUEIO = " & ParamChar & "DSC_MOTIVO_BLOQUEIO," &
                                 "DAT_BLOQUEIO = " & ParamChar & "DAT_BLOQUEIO," &
                                 "DAT_TERMINO_BLOQUEIO = " & ParamChar & "DAT_TERMINO_BLOQUEIO," &
                                 "DAT_CTR_INCLUSAO = " & ParamChar & "DAT_CTR_INCLUSAO," &
                                 "NOM_CTR_ACESSO = " & ParamChar & "NOM_CTR_ACESSO," &
                                 "NOM_CTR_PROCESSO = " & ParamChar & "NOM_CTR_PROCESSO " &
                                 "WHERE COD_PERFIL_USUARIO  = " & ParamChar & "COD_PERFIL_USUARIO"
                            .Parameters.Add(ParamChar & "COD_PERFIL_USUARIO", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(ParamChar & "COD_PERFIL_USUARIO").Value = itemCampos.PKCODPERFILUSUARIO
                        End If

                        ' An unset VB Date equals Nothing, so a date left at its default is sent
                        ' as NULL rather than as the minimum date. IIf returns Object, which lets
                        ' DBNull and a Date share one expression.
                        .Parameters.Add(ParamChar & "DAT_ULTIMA_ALTERACAO_SENHA", DbType.DateTime).Value = IIf(itemCampos.DATULTIMAALTERACAOSENHA = Nothing, DBNull.Value, itemCampos.DATULTIMAALTERACAOSENHA)
                        ' Comparing with vbNullString is true for both Nothing and an empty
                        ' string. A blank name is therefore stored as NULL: NOMPERFILUSUARIO = ""
                        ' becomes NULL, while "Admin" is sent as it is.
                        .Parameters.Add(ParamChar & "NOM_PERFIL_USUARIO", DbType.String, 40).Value = IIf(itemCampos.NOMPERFILUSUARIO = vbNullString, DBNull.Value, itemCampos.NOMPERFILUSUARIO)
                        ' Flag values are bound as given and are never replaced by NULL.
                        .Parameters.Add(ParamChar & "IND_ATIVO", DbType.Boolean).Value = itemCampos.INDATIVO
                        .Parameters.Add(ParamChar & "IND_BLOQUEIO", DbType.Boolean).Value = itemCampos.INDBLOQUEIO
                        .Parameters.Add(ParamChar & "DSC_MOTIVO_BLOQUEIO", DbType.String, 40).Value = IIf(itemCampos.DSCMOTIVOBLOQUEIO = vbNullString, DBNull.Value, itemCampos.DSCMOTIVOBLOQUEIO)
                        .Parameters.Add(ParamChar & "DAT_BLOQUEIO", DbType.DateTime).Value = IIf(itemCampos.DATBLOQUEIO = Nothing, DBNull.Value, itemCampos.DATBLOQUEIO)
                        .Parameters.Add(ParamChar & "DAT_TERMINO_BLOQUEIO", DbType.DateTime).Value = IIf(itemCampos.DATTERMINOBLOQUEIO = Nothing, DBNull.Value, itemCampos.DATTERMINOBLOQUEIO)
                        .Parameters.Add(ParamChar & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(itemCampos.DATCTRINCLUSAO = Nothing, DBNull.Value, itemCampos.DATCTRINCLUSAO)
                        .Parameters.Add(ParamChar & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(itemCampos.NOMCTRACESSO = vbNullString, DBNull.Value, itemCampos.NOMCTRACESSO)
                        .Parameters.Add(ParamChar & "NOM_CTR_PROCESSO", DbType.String, 40).Value = IIf(itemCampos.NOMCTRPROCESSO = vbNullString, DBNull.Value, itemCampos.NOMCTRPROCESSO)
                    Case MConfig.enumDBStatus.Delete
                        .CommandText = "DELETE FROM PERFIL_USUARIO WHERE COD_PERFIL_USUARIO = " & ParamChar & "COD_PERFIL_USUARIO"
                        .Parameters.Add(ParamChar & "COD_PERFIL_USUARIO", DbType.Int32).Value = itemCampos.PKCODPERFILUSUARIO
                End Select
            End With
            ' For an Add item the returned integer becomes the new row's key; for Edit and Delete
            ' it is not used.
            Dim iNovaChave As Integer = ADados.ExecuteCommand(cmdSQL, CommandType.Text)
            If itemCampos.Status = MConfig.enumDBStatus.Add Then itemCampos.PKCODPERFILUSUARIO = iNovaChave
            ' Resetting Status after a successful call keeps the object in step with the table.
            ' Later edits must set Status again before the next Submit sends anything.
            itemCampos.Status = MConfig.enumDBStatus.NoChange
            cmdSQL.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Reads the caller's first parameter name from the stack. When called from GetDetail(sWhere),
    ''' it returns a new object per row. From any other caller, it loads each row into this instance
    ''' and returns Nothing. Renaming that parameter, or letting the caller be inlined, changes
    ''' which mode runs.
    ''' </summary>
    Private Function AtualizaCampos(dtbAtualiza As DataTable) As List(Of csPerfilUsuarioFields)
        Dim uselist As Boolean = CBool(New System.Diagnostics.StackTrace(True).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere")
        If uselist Then AtualizaCampos = New List(Of csPerfilUsuarioFields)
        Dim csClass As csPerfilUsuarioFields
        For Each rowDados As DataRow In dtbAtualiza.Rows
            If uselist Then
                csClass = New csPerfilUsuarioFields
            Else
                csClass = Me
            End If
            ' Clearing first ensures that no value from a previous load survives on a reused
            ' instance.
            csClass.LimpaVar()
            With rowDados
                ' A NULL column becomes Nothing, the type's default, which matches how Submit
                ' turns defaults back into NULL.
                csClass.PKCODPERFILUSUARIO = IIf(.Item("COD_PERFIL_USUARIO") Is DBNull.Value, Nothing, .Item("COD_PERFIL_USUARIO"))
                csClass.DATULTIMAALTERACAOSENHA = IIf(.Item("DAT_ULTIMA_ALTERACAO_SENHA") Is DBNull.Value, Nothing, .Item("DAT_ULTIMA_ALTERACAO_SENHA"))
                ' Concatenating with "" turns DBNull into an empty string, so NULL text columns
                ' read as "" and Submit writes them back as NULL.
                csClass.NOMPERFILUSUARIO = .Item("NOM_PERFIL_USUARIO") & ""
                csClass.INDATIVO = .Item("IND_ATIVO") & ""
                csClass.INDBLOQUEIO = .Item("IND_BLOQUEIO") & ""
                csClass.DSCMOTIVOBLOQUEIO = .Item("DSC_MOTIVO_BLOQUEIO") & ""
                csClass.DATBLOQUEIO = IIf(.Item("DAT_BLOQUEIO") Is DBNull.Value, Nothing, .Item("DAT_BLOQUEIO"))
                csClass.DATTERMINOBLOQUEIO = IIf(.Item("DAT_TERMINO_BLOQUEIO") Is DBNull.Value, Nothing, .Item("DAT_TERMINO_BLOQUEIO"))
                csClass.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Nothing, .Item("DAT_CTR_INCLUSAO"))
                csClass.NOMCTRACESSO = .Item("NOM_CTR_ACESSO") & ""
                csClass.NOMCTRPROCESSO = .Item("NOM_CTR_PROCESSO") & ""
                ' Loaded objects start as NoChange, so a Submit right after a load writes nothing.
                csClass.Status = MConfig.enumDBStatus.NoChange
            End With
            If uselist Then AtualizaCampos.Add(csClass)
        Next
    End Function

    Public Sub GetDetail(PKCODPERFILUSUARIO As Integer)
        ' The key is an Integer, so concatenation yields a plain numeric filter; for example, 5
        ' gives "... where cod_perfil_usuario = 5".
        Dim cmdSQL As String = "select * from perfil_usuario where cod_perfil_usuario = " & PKCODPERFILUSUARIO
        Dim dtbDados As New DataTable
        dtbDados = ADados.ConsultarSQL(cmdSQL)
        ' The return value is discarded because this overload fills the current instance. If no
        ' row matches, the loop never runs and the instance keeps its previous values.
        AtualizaCampos(dtbDados)
    End Sub

    ''' <summary>
    ''' NoInlining keeps this method as its own stack frame, so AtualizaCampos can find the sWhere
    ''' parameter name and switch to list mode.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(sWhere As String) As List(Of csPerfilUsuarioFields)
        Dim cmdSQL As String = "select * from perfil_usuario "
        ' A blank or whitespace-only filter selects every row. Otherwise sWhere is appended
        ' verbatim after WHERE, so it must be valid SQL for this table.
        If Trim(sWhere) <> vbNullString Then cmdSQL &= " where " & sWhere
        Dim dtbDados As New DataTable
        dtbDados = ADados.ConsultarSQL(cmdSQL)
        GetDetail = AtualizaCampos(dtbDados)
        ' Ensures callers receive an empty list rather than Nothing.
        If IsNothing(GetDetail) Then GetDetail = New List(Of csPerfilUsuarioFields)
    End Function

End Class
