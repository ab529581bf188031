''' <summary>
''' Persists and loads rows of the FEDERACAO_R_MODALIDADE table for the values it inherits from
''' csFederacaormodalidadeFields. Submit walks a list of field objects and runs a parameterised
''' INSERT, UPDATE or DELETE through a DBAccess instance, chosen by each object's Status. An INSERT
''' reads back the new rowid, and each object is then marked NoChange. GetDetail either fills this
''' object from the row with a given key or returns one new field object per row matching a WHERE
''' fragment. Both paths go through AtualizaCampos, which chooses between them from the name of its
''' caller's first parameter. Setting any field after a load makes the object Edit, so the expected
''' order is load, change, then Submit.
''' </summary>
Public Class csFederacaormodalidade
    Inherits csFederacaormodalidadeFields
    Dim ADados As New DBAccess

    Public Sub Submit()
        ' The parameterless overload saves only this object by wrapping it in a one-item list, so
        ' both overloads share the same status logic.
        Submit(New List(Of csFederacaormodalidadeFields) From {Me})
    End Sub
    Public Sub Submit(ByVal csFieldsClass As List(Of csFederacaormodalidadeFields))
        Dim sParam As String = "@"

        ' Items are saved one command at a time in list order. If ExecuteCommand throws, the loop
        ' stops, later items stay unsaved and this item keeps its status, so a retry sends it
        ' again.
        For Each iFields In csFieldsClass
            ' Objects with no pending change are skipped, so submitting an already saved list
            ' again sends nothing.
            If iFields.Status = MConfig.enumDBStatus.NoChange Then Continue For

            Dim sqlComm As New Data.SQLite.SQLiteCommand
            With sqlComm
                Select Case iFields.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        If iFields.Status = MConfig.enumDBStatus.Add Then
                            ' The insert leaves COD_FEDERACAO_R_MODALIDADE to SQLite. The trailing
                            ' SELECT last_insert_rowid() in the same command text returns the key
                            ' it generated.
                            .CommandText = "INSERT INTO FEDERACAO_R_MODALIDADE(" &
                                "COD_FEDERACAO," &
                                "COD_MODALIDADE_ESPORTIVA," &
                                "DAT_CTR_INCLUSAO," &
                                "NOM_CTR_PROCESSO," &
                                "NOM_CTR_ACESSO," &
                                "QTD_MAX_JOGADORES)" &
                            "VALUES (" & sParam & "COD_FEDERACAO," &
                                      sParam & "COD_MODALIDADE_ESPORTIVA," &
                                      sParam & "DAT_CTR_INCLUSAO," &
                                      sParam & "NOM_CTR_PROCESSO," &
                                      sParam & "NOM_CTR_ACESSO," &
                                      sParam & "QTD_MAX_JOGADORES);"

                            'ESTE TRECHO RETORNA O IDENTITY DO BANCO INCLUIDO.
                            .CommandText &= "SELECT last_insert_rowid();"
                            .Parameters.Add(sParam & "COD_FEDERACAO_R_MODALIDADE", DbType.Int32)

                        Else
                            .CommandText = "UPDATE FEDERACAO_R_MODALIDADE SET " &
                                "COD_FEDERACAO = " & sParam & "COD_FEDERACAO," &
                                "COD_MODALIDADE_ESPORTIVA = " & sParam & "COD_MODALIDADE_ESPORTIVA," &
                                "DAT_CTR_INCLUSAO = " & sParam & "DAT_CTR_INCLUSAO," &
                                "NOM_CTR_PROCESSO = " & sParam & "NOM_CTR_PROCESSO," &
                                "NOM_CTR_ACESSO = " & sParam & "NOM_CTR_ACESSO," &
                                "QTD_MAX_JOGADORES = " & sParam & "QTD_MAX_JOGADORES " &
                                "WHERE COD_FEDERACAO_R_MODALIDADE = " & sParam & "COD_FEDERACAO_R_MODALIDADE"
                            ' The UPDATE targets the row whose key equals
                            ' PKCODFEDERACAORMODALIDADE, so that property must hold a key that was
                            ' loaded or returned by an earlier insert.
                            .Parameters.Add(sParam & "COD_FEDERACAO_R_MODALIDADE", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(sParam & "COD_FEDERACAO_R_MODALIDADE").Value = iFields.PKCODFEDERACAORMODALIDADE
                        End If
                        ' Values are written as they stand: a 0 or an empty string is stored as 0
                        ' or '', not NULL, and an unset date goes in as Date.MinValue.
                        .Parameters.Add(sParam & "COD_FEDERACAO", DbType.Int32).Value = iFields.CODFEDERACAO
                        .Parameters.Add(sParam & "COD_MODALIDADE_ESPORTIVA", DbType.Int32).Value = iFields.CODMODALIDADEESPORTIVA
                        .Parameters.Add(sParam & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = iFields.DATCTRINCLUSAO
                        .Parameters.Add(sParam & "NOM_CTR_PROCESSO", DbType.String).Value = iFields.NOMCTRPROCESSO
                        .Parameters.Add(sParam & "NOM_CTR_ACESSO", DbType.String).Value = iFields.NOMCTRACESSO
                        .Parameters.Add(sParam & "QTD_MAX_JOGADORES", DbType.Int32).Value = iFields.QTDMAXJOGADORES
                    ' Delete uses only the key; the other field values are ignored.
                    Case MConfig.enumDBStatus.Delete
                        .CommandText = "DELETE FROM FEDERACAO_R_MODALIDADE WHERE COD_FEDERACAO_R_MODALIDADE = " & sParam & "COD_FEDERACAO_R_MODALIDADE"
                        .Parameters.Add(sParam & "COD_FEDERACAO_R_MODALIDADE", DbType.Int32).Value = iFields.PKCODFEDERACAORMODALIDADE
                End Select

            End With
            ' The integer returned here is kept only for Add, where it becomes the new key; for
            ' Edit and Delete it is discarded.
            Dim key As Integer = ADados.ExecuteCommand(sqlComm, CommandType.Text)
            If iFields.Status = MConfig.enumDBStatus.Add Then iFields.PKCODFEDERACAORMODALIDADE = key

            ' This reset stops a second Submit from repeating the command. It must come after the
            ' key assignment above, because that setter would turn NoChange into Edit.
            iFields.Status = MConfig.enumDBStatus.NoChange
        Next
    End Sub

    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csFederacaormodalidadeFields)
        ' Frame 1 of the stack trace is the method that called this one. If that method's first
        ' parameter is named sWhere, each row becomes a new object in a returned list; otherwise
        ' rows are copied into this object and Nothing is returned. Renaming that parameter
        ' therefore switches the mode.
        Dim bLista As Boolean = (New StackTrace(True).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere")
        Dim List As List(Of csFederacaormodalidadeFields) = Nothing
        If bLista Then List = New List(Of csFederacaormodalidadeFields)
        Dim iFields As csFederacaormodalidadeFields
        Dim dtrResult As DataRow
        For Each dtrResult In dtbAtualiza.Rows
            If bLista Then
                iFields = New csFederacaormodalidadeFields
            Else
                ' In single-object mode every row overwrites this instance, so with several rows
                ' the last one wins, and with no rows the instance keeps its previous values.
                iFields = Me
            End If
            ' LimpaVar clears the values and sets Status to Add, so the setters below keep Add
            ' rather than switching to Edit.
            iFields.LimpaVar()
            With dtrResult
                ' IIf returns Object, so the chosen value is converted to the property type on
                ' assignment; a NULL key, code or count becomes 0.
                iFields.PKCODFEDERACAORMODALIDADE = IIf((.Item("COD_FEDERACAO_R_MODALIDADE") Is DBNull.Value), 0, .Item("COD_FEDERACAO_R_MODALIDADE"))
                iFields.CODFEDERACAO = IIf((.Item("COD_FEDERACAO") Is DBNull.Value), 0, .Item("COD_FEDERACAO"))
                iFields.CODMODALIDADEESPORTIVA = IIf((.Item("COD_MODALIDADE_ESPORTIVA") Is DBNull.Value), 0, .Item("COD_MODALIDADE_ESPORTIVA"))
                ' A NULL date becomes Nothing, which for Date is 01/01/0001 00:00, the same value
                ' LimpaVar sets.
                iFields.DATCTRINCLUSAO = IIf((.Item("DAT_CTR_INCLUSAO") Is DBNull.Value), Nothing, .Item("DAT_CTR_INCLUSAO"))
                iFields.NOMCTRPROCESSO = IIf((.Item("NOM_CTR_PROCESSO") Is DBNull.Value), String.Empty, .Item("NOM_CTR_PROCESSO"))
                iFields.NOMCTRACESSO = IIf((.Item("NOM_CTR_ACESSO") Is DBNull.Value), String.Empty, .Item("NOM_CTR_ACESSO"))
                iFields.QTDMAXJOGADORES = IIf((.Item("QTD_MAX_JOGADORES") Is DBNull.Value), 0, .Item("QTD_MAX_JOGADORES"))
                ' Status is set last so the loaded object counts as unchanged; any later property
                ' assignment turns it into Edit.
                iFields.Status = MConfig.enumDBStatus.NoChange
            End With
            If bLista Then
                List.Add(iFields)
            End If
        Next
        Return List
    End Function

    Public Sub GetDetail(ByVal PKCODFEDERACAORMODALIDADE As Integer)
        Dim sSQL As String
        sSQL = "select * from FEDERACAO_R_MODALIDADE" & " where cod_FEDERACAO_R_MODALIDADE = " & PKCODFEDERACAORMODALIDADE
        Dim dtb As New DataTable
        dtb = ADados.ConsultarSQL(sSQL)
        ' This method's first parameter is not named sWhere, so AtualizaCampos copies the row into
        ' this object, and its Nothing result is discarded.
        AtualizaCampos(dtb)
    End Sub

    ''' <summary>
    ''' NoInlining keeps this method as a real stack frame, so AtualizaCampos finds it at frame 1
    ''' and reads the parameter name sWhere. If the method were inlined, frame 1 would be this
    ''' method's caller instead.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csFederacaormodalidadeFields)
        Dim sSQL As String
        sSQL = "select * from FEDERACAO_R_MODALIDADE"
        ' A blank or whitespace-only sWhere selects every row; otherwise the text is appended
        ' after WHERE exactly as given, e.g. "COD_FEDERACAO = 3".
        If Trim(sWhere) <> String.Empty Then
            sSQL &= " where " & sWhere
        End If
        Dim dtb As New DataTable
        dtb = ADados.ConsultarSQL(sSQL)

        Dim List As List(Of csFederacaormodalidadeFields)
        List = AtualizaCampos(dtb)
        ' Callers get an empty list rather than Nothing even if AtualizaCampos returns Nothing.
        If IsNothing(List) Then List = New List(Of csFederacaormodalidadeFields)
        Return List
    End Function

End Class
