''' <summary>
''' Persists and loads rows of the PERMISSAO_ACESSO table on top of the field holder it inherits.
''' Submit walks a list of field objects and picks INSERT, UPDATE or DELETE from each one's Status.
''' It runs the command through the shared DBAccess instance, stores the returned key on inserts and
''' then resets the status to NoChange. GetDetail by key fills the current object in place, while
''' GetDetail with a filter returns new objects; both pass the query result to AtualizaCampos, which
''' tells the two cases apart by inspecting its caller's first parameter name. Zero codes, empty
''' strings and unset dates are written as NULL and read back as those same defaults.
''' </summary>
Public Class csPermissaoAcesso
    Inherits GALRANIA.Dados.csPermissaoAcessoFields

    ''' <summary>
    ''' One data access object per instance, used by Submit and both GetDetail overloads for all
    ''' their commands and queries.
    ''' </summary>
    Dim ADados As New DBAccess


    Public Sub New()
    End Sub

    Public Sub Submit()
        ' Wraps the current object in a one-item list so that saving itself follows the same path
        ' as a batch save.
        Dim dadosArray() As csPermissaoAcessoFields = {Me}
        Submit(dadosArray.ToList)
    End Sub

    ''' <summary>
    ''' Each item gets its own command, and an item whose status is NoChange costs no database call;
    ''' there is no error handling, so an exception from a command stops the loop with earlier items
    ''' already reset to NoChange and the current and later items keeping their status.
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csPermissaoAcessoFields))
        Dim oCommand As SQLite.SQLiteCommand
        Dim strPrefix As String = "@"

        For Each dados As csPermissaoAcessoFields In csFieldsClass
            If dados.Status = MConfig.enumDBStatus.NoChange Then Continue For
            oCommand = New SQLite.SQLiteCommand
            With oCommand
                Select Case dados.Status
                    Case MConfig.enumDBStatus.Add,
                         MConfig.enumDBStatus.Edit
                        If dados.Status = MConfig.enumDBStatus.Add Then
                            ' The trailing SELECT last_insert_rowid() makes the statement yield
                            ' the row id SQLite assigned, which is why the key column is not in
                            ' the column list.
                            .CommandText = "INSERT INTO PERMISSAO_ACESSO (DAT_ULTIMO_ACESSO," &
                                           "COD_USUARIO," &
                                           "COD_ROTINA_SISTEMA," &
                                           "IND_INCLUSAO," &
                                           "IND_ALTERACAO," &
                                           "IND_EXCLUSAO," &
                                           "IND_PERMISSAO_PERFIL," &
                                           "DAT_CTR_INCLUSAO," &
                                           "NOM_CTR_ACESSO," &
                                           "NOM_CTR_PROCESSO)" &
                                           "VALUES (" &
                                           strPrefix & "DAT_ULTIMO_ACESSO," &
                                           strPrefix & "COD_USUARIO," &
                                           strPrefix & "COD_ROTINA_SISTEMA," &
                                           strPrefix & "IND_INCLUSAO," &
                                           strPrefix & "IND_ALTERACAO," &
                                           strPrefix & "IND_EXCLUSAO," &
                                           strPrefix & "IND_PERMISSAO_PERFIL," &
                                           strPrefix & "DAT_CTR_INCLUSAO," &
                                           strPrefix & "NOM_CTR_ACESSO," &
                                           strPrefix & "NOM_CTR_PROCESSO);SELECT last_insert_rowid();"
                            .Parameters.Add(strPrefix & "COD_PERMISSAO_ACESSO", DbType.Int32)
                        Else
                            ' The update matches on the object's current key, so the key must
                            ' already hold the stored row's value, as it does after GetDetail or a
                            ' previous Add.
                            .CommandText = "UPDATE PERMISSAO_ACESSO SET " &
                                            "DAT_ULTIMO_ACESSO = " & strPrefix & "DAT_ULTIMO_ACESSO," &
                                            "COD_USUARIO = " & strPrefix & "COD_USUARIO," &
                                            "COD_ROTINA_SISTEMA = " & strPrefix & "COD_ROTINA_SISTEMA," &
                                            "IND_INCLUSAO = " & strPrefix & "IND_INCLUSAO," &
                                            "IND_ALTERACAO = " & strPrefix & "IND_ALTERACAO," &
                                            "IND_EXCLUSAO = " & strPrefix & "IND_EXCLUSAO," &
                                            "IND_PERMISSAO_PERFIL = " & strPrefix & "IND_PERMISSAO_PERFIL," &
                                            "DAT_CTR_INCLUSAO = " & strPrefix & "DAT_CTR_INCLUSAO," &
                                            "NOM_CTR_ACESSO = " & strPrefix & "NOM_CTR_ACESSO," &
                                            "NOM_CTR_PROCESSO = " & strPrefix & "NOM_CTR_PROCESSO " &
                                            "WHERE COD_PERMISSAO_ACESSO  = " & strPrefix & "COD_PERMISSAO_ACESSO"
                            .Parameters.Add(strPrefix & "COD_PERMISSAO_ACESSO", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(strPrefix & "COD_PERMISSAO_ACESSO").Value = dados.PKCODPERMISSAOACESSO
                        End If

                        ' Unset values travel as NULL: a date equal to Nothing (Date.MinValue),
                        ' and on the next lines a code of 0 or an empty string; for example
                        ' CODUSUARIO = 0 is stored as NULL and AtualizaCampos turns that NULL back
                        ' into 0.
                        .Parameters.Add(strPrefix & "DAT_ULTIMO_ACESSO", DbType.DateTime).Value = IIf(dados.DATULTIMOACESSO = Nothing, DBNull.Value, dados.DATULTIMOACESSO)
                        .Parameters.Add(strPrefix & "COD_USUARIO", DbType.Int32).Value = IIf(dados.CODUSUARIO = 0, DBNull.Value, dados.CODUSUARIO)
                        .Parameters.Add(strPrefix & "COD_ROTINA_SISTEMA", DbType.Int32).Value = IIf(dados.CODROTINASISTEMA = 0, DBNull.Value, dados.CODROTINASISTEMA)
                        ' The four indicator flags are always sent as their Boolean values, so
                        ' they are never NULL after a save.
                        .Parameters.Add(strPrefix & "IND_INCLUSAO", DbType.Boolean).Value = dados.INDINCLUSAO
                        .Parameters.Add(strPrefix & "IND_ALTERACAO", DbType.Boolean).Value = dados.INDALTERACAO
                        .Parameters.Add(strPrefix & "IND_EXCLUSAO", DbType.Boolean).Value = dados.INDEXCLUSAO
                        .Parameters.Add(strPrefix & "IND_PERMISSAO_PERFIL", DbType.Boolean).Value = dados.INDPERMISSAOPERFIL
                        .Parameters.Add(strPrefix & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(dados.DATCTRINCLUSAO = Nothing, DBNull.Value, dados.DATCTRINCLUSAO)
                        ' 80 and 40 are the declared parameter sizes for the two text columns; a
                        ' Nothing string also compares equal to String.Empty in Visual Basic and
                        ' is therefore sent as NULL.
                        .Parameters.Add(strPrefix & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(dados.NOMCTRACESSO = String.Empty, DBNull.Value, dados.NOMCTRACESSO)
                        .Parameters.Add(strPrefix & "NOM_CTR_PROCESSO", DbType.String, 40).Value = IIf(dados.NOMCTRPROCESSO = String.Empty, DBNull.Value, dados.NOMCTRPROCESSO)

                    Case MConfig.enumDBStatus.Delete
                        ' Delete needs only the key; the object's other fields are ignored and
                        ' stay in memory afterwards.
                        .CommandText = "DELETE FROM PERMISSAO_ACESSO WHERE COD_PERMISSAO_ACESSO = " & strPrefix & "COD_PERMISSAO_ACESSO"
                        .Parameters.Add(strPrefix & "COD_PERMISSAO_ACESSO", DbType.Int32).Value = dados.PKCODPERMISSAOACESSO


                End Select
            End With

            ' The integer returned is kept as the new key only for Add; for Edit and Delete it is
            ' ignored.
            Dim iNovaChave As Integer = ADados.ExecuteCommand(oCommand, CommandType.Text)

            If dados.Status = MConfig.enumDBStatus.Add Then
                ' Assigning the key runs the property setter while the status is still Add, so the
                ' status stays Add and the next step marks the object clean; swapping the two
                ' steps would leave the object as Edit.
                dados.PKCODPERMISSAOACESSO = iNovaChave
            End If

            dados.Status = MConfig.enumDBStatus.NoChange

        Next

    End Sub

    ''' <summary>
    ''' Returns a list only in list mode; in in-place mode it returns Nothing and the result lives
    ''' in the current object.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csPermissaoAcessoFields)
        Dim bList As Boolean

        ' Looks one frame up the call stack and enters list mode only when the calling method's
        ' first parameter is named sWhere, which is why the filter overload of GetDetail is marked
        ' NoInlining.
        bList = (New System.Diagnostics.StackTrace(True).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere")
        Dim listDados As List(Of csPermissaoAcessoFields)
        If bList Then listDados = New List(Of csPermissaoAcessoFields)

        Dim dadosTMP As csPermissaoAcessoFields
        For Each tmpCampos As DataRow In dtbAtualiza.Rows
            If bList Then
                dadosTMP = New csPermissaoAcessoFields
            Else
                ' In in-place mode every row overwrites the same object, so with several rows the
                ' last one wins, and with no rows the object is left untouched.
                dadosTMP = Me
            End If
            ' LimpaVar marks the object as Add, so the setters below leave the status alone
            ' instead of switching to Edit; the final assignment to NoChange then marks the loaded
            ' object as matching the database.
            dadosTMP.LimpaVar()
            With tmpCampos
                dadosTMP.PKCODPERMISSAOACESSO = IIf(.Item("COD_PERMISSAO_ACESSO") Is DBNull.Value, 0, .Item("COD_PERMISSAO_ACESSO"))
                dadosTMP.DATULTIMOACESSO = IIf(.Item("DAT_ULTIMO_ACESSO") Is DBNull.Value, Date.MinValue, .Item("DAT_ULTIMO_ACESSO"))
                dadosTMP.CODUSUARIO = IIf(.Item("COD_USUARIO") Is DBNull.Value, 0, .Item("COD_USUARIO"))
                dadosTMP.CODROTINASISTEMA = IIf(.Item("COD_ROTINA_SISTEMA") Is DBNull.Value, 0, .Item("COD_ROTINA_SISTEMA"))
                ' The indicator columns are concatenated with an empty string, and the resulting
                ' text is converted to Boolean on assignment.
                dadosTMP.INDINCLUSAO = .Item("IND_INCLUSAO") & ""
                dadosTMP.INDALTERACAO = .Item("IND_ALTERACAO") & ""
                dadosTMP.INDEXCLUSAO = .Item("IND_EXCLUSAO") & ""
                dadosTMP.INDPERMISSAOPERFIL = .Item("IND_PERMISSAO_PERFIL") & ""
                dadosTMP.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
                ' A NULL name becomes an empty string, the same value Submit writes back as NULL.
                dadosTMP.NOMCTRACESSO = .Item("NOM_CTR_ACESSO") & ""
                dadosTMP.NOMCTRPROCESSO = .Item("NOM_CTR_PROCESSO") & ""

                dadosTMP.Status = MConfig.enumDBStatus.NoChange

            End With

            If bList Then listDados.Add(dadosTMP)
        Next
        Return listDados
    End Function

    Public Sub GetDetail(ByVal PKCODPERMISSAOACESSO As Integer)
        ' The key is an Integer, so the text appended to the query is only its digits.
        Dim sSql As String = "select * from permissao_acesso where cod_permissao_acesso = " & PKCODPERMISSAOACESSO
        Dim dtbCampos As New DataTable
        dtbCampos = ADados.ConsultarSQL(sSql)
        ' The returned value is discarded: called from here, AtualizaCampos fills this object
        ' directly.
        AtualizaCampos(dtbCampos)
    End Sub

    ''' <summary>
    ''' NoInlining keeps this method as its own stack frame, which AtualizaCampos depends on to
    ''' recognise the sWhere parameter.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csPermissaoAcessoFields)
        Dim sSql As String = "select * from permissao_acesso "

        ' sWhere is appended verbatim after WHERE, so it must be a complete SQL condition; a blank
        ' or whitespace-only value returns every row.
        If Trim(sWhere) <> String.Empty Then
            sSql = sSql & " where " & sWhere
        End If
        Dim dtbCampos As New DataTable
        dtbCampos = ADados.ConsultarSQL(sSql)
        Dim Dados As List(Of csPermissaoAcessoFields) = AtualizaCampos(dtbCampos)

        ' Callers always get a list, empty when no rows match.
        If IsNothing(Dados) Then
            Dados = New List(Of csPermissaoAcessoFields)
        End If

        Return Dados
    End Function

End Class
