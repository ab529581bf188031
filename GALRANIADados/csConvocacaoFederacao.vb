' Saves and loads CONVOCACAO_FEDERACAO rows in a SQLite database through a DBAccess helper, using
' the inherited field class as the row object. Submit turns each object's status into an INSERT,
' UPDATE or DELETE with named parameters, runs it, stores the new key after an insert and marks
' the object NoChange. The two GetDetail overloads read rows with a SELECT and pass the table to
' AtualizaCampos. AtualizaCampos fills either this instance or a new list, depending on which
' overload called it. Empty strings, a zero COD_SELECAO and Date.MinValue are written as NULL, and
' NULLs read back become those same values, so a record keeps its values across a save and reload.
Imports System.Data.SQLite

''' <summary>
''' Inherits the fields so that the single-record GetDetail and Submit() can work on Me directly.
''' </summary>
Public Class csConvocacaoFederacao
    Inherits csConvocacaoFederacaoFields
    ''' <summary>
    ''' Each instance owns its own DBAccess, and every command and query of this object goes through
    ''' it.
    ''' </summary>
    Private ADados As New DBAccess

    Sub Submit()
        ' Wraps this instance in a one-element list, so a single record follows the same path as a
        ' batch.
        Submit(New csConvocacaoFederacaoFields() {Me}.ToList)
    End Sub
    Sub Submit(ByVal csFieldsClass As List(Of csConvocacaoFederacaoFields))
        Dim cmdToExecute As SQLiteCommand
        ' Prefix for the named parameters. Both the command text and the parameter names are built
        ' from it, so the two must stay in step.
        Dim sDBParameter As String = "@"

        For Each row As csConvocacaoFederacaoFields In csFieldsClass
            cmdToExecute = New SQLiteCommand
            With cmdToExecute
                ' Add and Edit share the parameter block below, and Delete needs only the key. Any
                ' other status, including NoChange, goes to Continue For, which skips the row
                ' without running a command or touching its status.
                Select Case row.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit

                        If row.Status = MConfig.enumDBStatus.Add Then
                            ' The INSERT is followed by SELECT last_insert_rowid() in the same
                            ' command text. That query yields the rowid SQLite just assigned, and
                            ' the value ExecuteCommand returns is what becomes the new key below.
                            .CommandText = "INSERT INTO CONVOCACAO_FEDERACAO " & _
                                           "(" & _
                                           "COD_SELECAO" & "," & _
                                           "DAT_CTR_INCLUSAO" & "," & _
                                           "NOM_COMPETICAO" & "," & _
                                           "NOM_CTR_ACESSO" & "," & _
                                           "DSC_LOCAL_COMPETICAO" & "," & _
                                           "NOM_CTR_PROCESSO" & "," & _
                                           "DAT_INICIO" & "," & _
                                           "DAT_FIM" & "," & _
                                           "DAT_EFETIVACAO" & _
                                           ")" & _
                                           "VALUES " & _
                                           "(" & _
                                                 sDBParameter & "COD_SELECAO" & "," & _
                                                 sDBParameter & "DAT_CTR_INCLUSAO" & "," & _
                                                 sDBParameter & "NOM_COMPETICAO" & "," & _
                                                 sDBParameter & "NOM_CTR_ACESSO" & "," & _
                                                 sDBParameter & "DSC_LOCAL_COMPETICAO" & "," & _
                                                 sDBParameter & "NOM_CTR_PROCESSO" & "," & _
                                                 sDBParameter & "DAT_INICIO" & "," & _
                                                 sDBParameter & "DAT_FIM" & "," & _
                                                 sDBParameter & "DAT_EFETIVACAO" & _
                                           ");SELECT last_insert_rowid();"
                            .Parameters.Add(sDBParameter & "COD_CONVOCACAO_FEDERACAO", DbType.Int32)
                        Else
                            ' Writes every column from the object, not only the changed ones,
                            ' matching the row on the key held in PKCODCONVOCACAOFEDERACAO.
                            .CommandText = "UPDATE CONVOCACAO_FEDERACAO " & _
                                           "SET " & _
                                            "COD_SELECAO" & " = " & sDBParameter & "COD_SELECAO" & "," & _
                                            "DAT_CTR_INCLUSAO" & " = " & sDBParameter & "DAT_CTR_INCLUSAO" & "," & _
                                            "NOM_COMPETICAO" & " = " & sDBParameter & "NOM_COMPETICAO" & "," & _
                                            "NOM_CTR_ACESSO" & " = " & sDBParameter & "NOM_CTR_ACESSO" & "," & _
                                            "DSC_LOCAL_COMPETICAO" & " = " & sDBParameter & "DSC_LOCAL_COMPETICAO" & "," & _
                                            "NOM_CTR_PROCESSO" & " = " & sDBParameter & "NOM_CTR_PROCESSO" & "," & _
                                            "DAT_INICIO" & " = " & sDBParameter & "DAT_INICIO" & "," & _
                                            "DAT_FIM" & " = " & sDBParameter & "DAT_FIM" & "," & _
                                            "DAT_EFETIVACAO" & " = " & sDBParameter & "DAT_EFETIVACAO" & _
                                           " WHERE COD_CONVOCACAO_FEDERACAO " & " = " & sDBParameter & "COD_CONVOCACAO_FEDERACAO"

                            .Parameters.Add(sDBParameter & "COD_CONVOCACAO_FEDERACAO", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(sDBParameter & "COD_CONVOCACAO_FEDERACAO").Value = row.PKCODCONVOCACAOFEDERACAO
                        End If

                        ' A COD_SELECAO of 0 is stored as NULL, so 0 can never be saved as a real
                        ' code.
                        .Parameters.Add(sDBParameter & "COD_SELECAO", DbType.Int32).Value = (IIf(row.CODSELECAO = 0, DBNull.Value, row.CODSELECAO))
                        ' Comparing a Date with Nothing compares it with Date.MinValue. So both an
                        ' unset date and the Date.MinValue that AtualizaCampos puts in for NULL
                        ' are written back as NULL.
                        .Parameters.Add(sDBParameter & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = (IIf(row.DATCTRINCLUSAO = Nothing, DBNull.Value, row.DATCTRINCLUSAO))
                        ' In VB string comparison Nothing equals String.Empty, so a null string
                        ' and an empty string both become NULL. The number gives the parameter's
                        ' declared size.
                        .Parameters.Add(sDBParameter & "NOM_COMPETICAO", DbType.String, 100).Value = (IIf(row.NOMCOMPETICAO = String.Empty, DBNull.Value, row.NOMCOMPETICAO))
                        .Parameters.Add(sDBParameter & "NOM_CTR_ACESSO", DbType.String, 80).Value = (IIf(row.NOMCTRACESSO = String.Empty, DBNull.Value, row.NOMCTRACESSO))
                        .Parameters.Add(sDBParameter & "DSC_LOCAL_COMPETICAO", DbType.String, 100).Value = (IIf(row.DSCLOCALCOMPETICAO = String.Empty, DBNull.Value, row.DSCLOCALCOMPETICAO))
                        .Parameters.Add(sDBParameter & "NOM_CTR_PROCESSO", DbType.String, 40).Value = (IIf(row.NOMCTRPROCESSO = String.Empty, DBNull.Value, row.NOMCTRPROCESSO))
                        .Parameters.Add(sDBParameter & "DAT_INICIO", DbType.DateTime).Value = (IIf(row.DATINICIO = Nothing, DBNull.Value, row.DATINICIO))
                        .Parameters.Add(sDBParameter & "DAT_FIM", DbType.DateTime).Value = (IIf(row.DATFIM = Nothing, DBNull.Value, row.DATFIM))
                        .Parameters.Add(sDBParameter & "DAT_EFETIVACAO", DbType.DateTime).Value = (IIf(row.DATEFETIVACAO = Nothing, DBNull.Value, row.DATEFETIVACAO))
                    Case MConfig.enumDBStatus.Delete
                        ' Deletes by key only; the object's other fields are not used.
                        .CommandText = "DELETE FROM CONVOCACAO_FEDERACAO WHERE COD_CONVOCACAO_FEDERACAO = " & sDBParameter & "COD_CONVOCACAO_FEDERACAO"
                        .Parameters.Add(sDBParameter & "COD_CONVOCACAO_FEDERACAO", DbType.Int32).Value = row.PKCODCONVOCACAOFEDERACAO
                    Case Else
                        Continue For
                End Select
            End With
            ' Runs the command, and the returned value is used only for Add rows. If the call
            ' throws, the rows already processed keep NoChange and the remaining rows keep their
            ' statuses.
            Dim iNovaChave As Integer = ADados.ExecuteCommand(cmdToExecute, CommandType.Text)
            If row.Status = MConfig.enumDBStatus.Add Then
                ' Assigned while Status is still Add, so the setter does not turn it into Edit.
                ' Swapping this step with the next line would leave the row marked Edit after the
                ' assignment.
                row.PKCODCONVOCACAOFEDERACAO = iNovaChave
            End If
            ' Marks the row as saved, so a repeated Submit on the same objects skips it.
            row.Status = MConfig.enumDBStatus.NoChange
        Next

    End Sub


    ''' <summary>
    ''' Maps a result table onto field objects in one of two modes, chosen from the caller's
    ''' signature. If the calling method's first parameter is named sWhere, it builds a new object
    ''' per row and returns them as a list. Otherwise it loads each row into Me and returns Nothing,
    ''' so with several rows the last one wins and with none Me is left untouched.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csConvocacaoFederacaoFields)
        ' Frame 1 of the stack trace is the direct caller. Renaming the sWhere parameter, or
        ' calling this method from anywhere else, changes which mode runs.
        Dim bReturnArray As Boolean = (New StackTrace(True)).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere"
        Dim lstCampos As List(Of csConvocacaoFederacaoFields) = Nothing
        Dim oCampos As csConvocacaoFederacaoFields
        If bReturnArray Then lstCampos = New List(Of csConvocacaoFederacaoFields)

        For Each row As DataRow In dtbAtualiza.Rows
            If bReturnArray Then
                oCampos = New csConvocacaoFederacaoFields
            Else
                oCampos = Me
            End If
            ' LimpaVar sets Add, so the setters below keep Add instead of switching to Edit. The
            ' Status line at the end then marks the loaded object NoChange.
            oCampos.LimpaVar()
            With row
                ' NULL codes become 0 and NULL dates Date.MinValue, the same values Submit turns
                ' back into NULL.
                oCampos.PKCODCONVOCACAOFEDERACAO = IIf(.Item("COD_CONVOCACAO_FEDERACAO") Is DBNull.Value, 0, .Item("COD_CONVOCACAO_FEDERACAO"))
                oCampos.CODSELECAO = IIf(.Item("COD_SELECAO") Is DBNull.Value, 0, .Item("COD_SELECAO"))
                oCampos.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
                ' Concatenating with an empty string turns a DBNull column into an empty string,
                ' so a NULL NOM_COMPETICAO reads back as an empty string.
                oCampos.NOMCOMPETICAO = .Item("NOM_COMPETICAO") & ""
                oCampos.NOMCTRACESSO = .Item("NOM_CTR_ACESSO") & ""
                oCampos.DSCLOCALCOMPETICAO = .Item("DSC_LOCAL_COMPETICAO") & ""
                oCampos.NOMCTRPROCESSO = .Item("NOM_CTR_PROCESSO") & ""
                oCampos.DATINICIO = IIf(.Item("DAT_INICIO") Is DBNull.Value, Date.MinValue, .Item("DAT_INICIO"))
                oCampos.DATFIM = IIf(.Item("DAT_FIM") Is DBNull.Value, Date.MinValue, .Item("DAT_FIM"))
                oCampos.DATEFETIVACAO = IIf(.Item("DAT_EFETIVACAO") Is DBNull.Value, Date.MinValue, .Item("DAT_EFETIVACAO"))
                oCampos.Status = MConfig.enumDBStatus.NoChange
            End With
            If bReturnArray Then lstCampos.Add(oCampos)
        Next row

        Return lstCampos
    End Function

    ''' <summary>
    ''' Loads the row with the given key into this instance, with the integer concatenated into the
    ''' SQL text. If no row matches, the current field values and status stay as they were.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODCONVOCACAOFEDERACAO As Integer)
        Dim sSQL As String

        sSQL = "select * from convocacao_federacao where cod_convocacao_federacao = " & PKCODCONVOCACAOFEDERACAO
        Dim dtbAtualiza As New DataTable
        dtbAtualiza = ADados.ConsultarSQL(sSQL)
        AtualizaCampos(dtbAtualiza)
    End Sub

    ''' <summary>
    ''' NoInlining keeps this method in its own stack frame, which AtualizaCampos relies on when it
    ''' reads its caller's parameter name.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csConvocacaoFederacaoFields)
        Dim sSQL As String
        Dim lstReturn As List(Of csConvocacaoFederacaoFields)

        sSQL = "select * from convocacao_federacao "
        ' A blank or whitespace-only filter selects every row, and Trim of Nothing also gives an
        ' empty string. Otherwise the text is appended after WHERE as given.
        If Trim(sWhere) <> String.Empty Then
            sSQL &= " where " & sWhere
        End If

        Dim dtbAtualiza As New DataTable
        dtbAtualiza = ADados.ConsultarSQL(sSQL)
        lstReturn = AtualizaCampos(dtbAtualiza)
        ' Guarantees the caller a non-null list, so an empty result gives an empty list.
        If IsNothing(lstReturn) Then lstReturn = New List(Of csConvocacaoFederacaoFields)
        Return lstReturn
    End Function

End Class
