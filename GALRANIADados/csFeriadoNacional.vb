''' <summary>
''' Stores and reads FERIADO_NACIONAL rows for the values inherited from csFeriadoNacionalFields.
''' For each item, Submit runs a parameterised INSERT that reads back last_insert_rowid(), an UPDATE
''' by key or a DELETE by key, chosen by the item's Status. It stores the new key for inserts and
''' then marks each item NoChange. Zero numbers, empty strings and Date.MinValue are sent as NULL,
''' and loading maps NULL back to those same values, so a save-and-load round trip gives the same
''' values. GetDetail either loads one row into this object by key or returns a list for a WHERE
''' fragment, both through AtualizaCampos, which picks the mode from its caller's first parameter
''' name.
''' </summary>
Public Class csFeriadoNacional
    Inherits csFeriadoNacionalFields
    Dim ADados As New DBAccess

    Public Sub Submit()
        ' Saves only this object, by passing it through the list overload.
        Submit(New List(Of csFeriadoNacionalFields) From {Me})
    End Sub
    Public Sub Submit(ByVal csFieldsClass As List(Of csFeriadoNacionalFields))
        Dim sParam As String = "@"
        ' Items run in list order, each with its own command; an exception stops the loop and
        ' leaves the failing item still pending.
        For Each iFields In csFieldsClass
            If iFields.Status = MConfig.enumDBStatus.NoChange Then Continue For
            ' Using disposes each command after it runs, including when ExecuteCommand throws.
            Using sqlComm As New Data.SQLite.SQLiteCommand
            With sqlComm
                Select Case iFields.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        If iFields.Status = MConfig.enumDBStatus.Add Then
                            ' COD_FERIADO_NACIONAL is left to SQLite, and the appended SELECT
                            ' last_insert_rowid() makes the same command return the generated key.
                            .CommandText = "INSERT INTO FERIADO_NACIONAL " &
                            "(NUM_DIA_FERIADO," &
                            "NUM_MES_FERIADO," &
                            "COD_FEDERACAO," &
                            "DSC_FERIADO," &
                            "DAT_CTR_INCLUSAO," &
                            "NOM_CTR_ACESSO," &
                            "NOM_CTR_PROCESSO)" &
                            "VALUES (" & sParam & "NUM_DIA_FERIADO," &
                                        sParam & "NUM_MES_FERIADO," &
                                        sParam & "COD_FEDERACAO," &
                                        sParam & "DSC_FERIADO," &
                                        sParam & "DAT_CTR_INCLUSAO," &
                                        sParam & "NOM_CTR_ACESSO," &
                                        sParam & "NOM_CTR_PROCESSO);SELECT last_insert_rowid();"
                            .Parameters.Add(sParam & "COD_FERIADO_NACIONAL", DbType.Int32)
                        Else
                            ' The row is found by PKCODFERIADONACIONAL, so that property must hold
                            ' a key that was loaded or inserted.
                            .CommandText = "UPDATE FERIADO_NACIONAL SET " &
                                                        "NUM_DIA_FERIADO = " & sParam & "NUM_DIA_FERIADO," &
                                                        "NUM_MES_FERIADO = " & sParam & "NUM_MES_FERIADO," &
                                                        "COD_FEDERACAO = " & sParam & "COD_FEDERACAO," &
                                                        "DSC_FERIADO = " & sParam & "DSC_FERIADO," &
                                                        "DAT_CTR_INCLUSAO = " & sParam & "DAT_CTR_INCLUSAO," &
                                                        "NOM_CTR_ACESSO = " & sParam & "NOM_CTR_ACESSO," &
                                                        "NOM_CTR_PROCESSO = " & sParam & "NOM_CTR_PROCESSO WHERE " &
                                                        "COD_FERIADO_NACIONAL  = " & sParam & "COD_FERIADO_NACIONAL"

                            .Parameters.Add(sParam & "COD_FERIADO_NACIONAL", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(sParam & "COD_FERIADO_NACIONAL").Value = iFields.PKCODFERIADONACIONAL
                        End If
                        ' Zero, empty or Date.MinValue values are sent as DBNull, so they are
                        ' never stored as such. For example, CODFEDERACAO = 0 writes NULL, and
                        ' reading that NULL back gives 0 again.
                        .Parameters.Add(sParam & "NUM_DIA_FERIADO", DbType.Int32).Value = IIf((iFields.NUMDIAFERIADO = 0), DBNull.Value, iFields.NUMDIAFERIADO)
                        .Parameters.Add(sParam & "NUM_MES_FERIADO", DbType.Int32).Value = IIf((iFields.NUMMESFERIADO = 0), DBNull.Value, iFields.NUMMESFERIADO)
                        .Parameters.Add(sParam & "COD_FEDERACAO", DbType.Int32).Value = IIf((iFields.CODFEDERACAO = 0), DBNull.Value, iFields.CODFEDERACAO)
                        .Parameters.Add(sParam & "DSC_FERIADO", DbType.String, 80).Value = IIf((iFields.DSCFERIADO = String.Empty), DBNull.Value, iFields.DSCFERIADO)
                        ' DATCTRINCLUSAO equals Date.MinValue both after LimpaVar and after
                        ' loading a NULL date, so an unset date is written as NULL.
                        .Parameters.Add(sParam & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf((iFields.DATCTRINCLUSAO = Date.MinValue), DBNull.Value, iFields.DATCTRINCLUSAO)
                        .Parameters.Add(sParam & "NOM_CTR_ACESSO", DbType.String, 20).Value = IIf((iFields.NOMCTRACESSO = String.Empty), DBNull.Value, iFields.NOMCTRACESSO)
                        .Parameters.Add(sParam & "NOM_CTR_PROCESSO", DbType.String, 40).Value = IIf((iFields.NOMCTRPROCESSO = String.Empty), DBNull.Value, iFields.NOMCTRPROCESSO)

                    Case MConfig.enumDBStatus.Delete
                        .CommandText = "DELETE FROM FERIADO_NACIONAL WHERE COD_FERIADO_NACIONAL = " & sParam & "COD_FERIADO_NACIONAL"
                        ' Delete uses only the key; the other field values are ignored.
                        .Parameters.Add(sParam & "COD_FERIADO_NACIONAL", DbType.Int32).Value = iFields.PKCODFERIADONACIONAL
                End Select
            End With
            ' The returned integer is used as the new key only for Add; otherwise it is ignored.
            Dim iNovaChave As Integer = ADados.ExecuteCommand(sqlComm, CommandType.Text)
            If iFields.Status = MConfig.enumDBStatus.Add Then iFields.PKCODFERIADONACIONAL = iNovaChave

            ' This is set after the key so the key setter cannot leave the item in Edit; a later
            ' Submit then skips it.
            iFields.Status = MConfig.enumDBStatus.NoChange
            End Using
        Next
    End Sub

    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csFeriadoNacionalFields)
        ' Frame 1 is the caller. If its first parameter is named sWhere, each row becomes a new
        ' object in a returned list; otherwise the row is copied into this object and Nothing is
        ' returned.
        Dim bLista As Boolean = New StackTrace(True).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere"
        Dim List As List(Of csFeriadoNacionalFields) = Nothing
        If bLista Then List = New List(Of csFeriadoNacionalFields)
        Dim iFields As csFeriadoNacionalFields
        Dim dtrResult As DataRow
        For Each dtrResult In dtbAtualiza.Rows
            If bLista Then
                iFields = New csFeriadoNacionalFields
            Else
                ' In single-object mode each row overwrites this instance; if there are no rows,
                ' it keeps its previous values.
                iFields = Me
            End If
            ' LimpaVar marks the object Add, so the setters below keep Add instead of turning
            ' Status into Edit.
            iFields.LimpaVar()
            With dtrResult
                iFields.PKCODFERIADONACIONAL = IIf((.Item("COD_FERIADO_NACIONAL") Is DBNull.Value), 0, .Item("COD_FERIADO_NACIONAL"))
                iFields.NUMDIAFERIADO = IIf((.Item("NUM_DIA_FERIADO") Is DBNull.Value), 0, .Item("NUM_DIA_FERIADO"))
                iFields.NUMMESFERIADO = IIf((.Item("NUM_MES_FERIADO") Is DBNull.Value), 0, .Item("NUM_MES_FERIADO"))
                iFields.CODFEDERACAO = IIf((.Item("COD_FEDERACAO") Is DBNull.Value), 0, .Item("COD_FEDERACAO"))
                ' Concatenating with "" turns a NULL text column into an empty string, which
                ' Submit would send back as NULL.
                iFields.DSCFERIADO = .Item("DSC_FERIADO") & ""
                ' A NULL date becomes Nothing, i.e. Date.MinValue, which Submit writes back as
                ' NULL.
                iFields.DATCTRINCLUSAO = IIf((.Item("DAT_CTR_INCLUSAO") Is DBNull.Value), Nothing, .Item("DAT_CTR_INCLUSAO"))
                iFields.NOMCTRACESSO = .Item("NOM_CTR_ACESSO") & ""
                iFields.NOMCTRPROCESSO = .Item("NOM_CTR_PROCESSO") & ""
                ' Status is set last so the freshly loaded object counts as unchanged.
                iFields.Status = MConfig.enumDBStatus.NoChange
            End With
            If bLista Then
                List.Add(iFields)
            End If
        Next
        Return List
    End Function

    Public Sub GetDetail(ByVal PKCODFERIADONACIONAL As Integer)
        Dim sSQL As String
        sSQL = "select * from feriado_nacional where cod_feriado_nacional = " & PKCODFERIADONACIONAL
        Dim dtb As New DataTable
        dtb = ADados.ConsultarSQL(sSQL)
        ' The caller's first parameter here is PKCODFERIADONACIONAL, so AtualizaCampos fills this
        ' object and its Nothing result is discarded.
        AtualizaCampos(dtb)
    End Sub

    ''' <summary>
    ''' NoInlining keeps this method as its own stack frame, so AtualizaCampos sees the parameter
    ''' name sWhere and returns a list.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csFeriadoNacionalFields)
        Dim sSQL As String
        sSQL = "select * from feriado_nacional "
        ' A blank or whitespace-only sWhere reads the whole table; otherwise the fragment follows
        ' WHERE exactly as given, e.g. "NUM_MES_FERIADO = 12".
        If Trim(sWhere) <> String.Empty Then
            sSQL += " where " & sWhere
        End If
        Dim dtb As New DataTable
        dtb = ADados.ConsultarSQL(sSQL)
        Dim List As List(Of csFeriadoNacionalFields)
        List = AtualizaCampos(dtb)
        ' Ensures the caller gets a list, even an empty one, rather than Nothing.
        If IsNothing(List) Then List = New List(Of csFeriadoNacionalFields)
        Return List
    End Function

End Class
