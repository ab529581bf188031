' Reads and writes rows of CONFEDERACAO_R_MODALIDADE, each pairing a confederation code with a
' sport modality code, using the inherited properties as the in-memory record. Submit goes through
' a list of records and, by each record's Status, sends an INSERT, UPDATE or DELETE through the
' DBAccess helper, then marks the record NoChange. GetDetail either loads one row by key into this
' object or returns new record objects for a free WHERE clause. Both overloads go through
' AtualizaCampos, which picks between those two modes by inspecting its caller.
Imports DBAccess
Imports System
Imports System.Data.SQLite

Public Class csConfederacaormodalidade
    Inherits csConfederacaormodalidadeFields

    Private ADados As New DBAccess

    ''' <summary>
    ''' Wraps this object in a one-item list, so the single and batch paths run the same code.
    ''' </summary>
    Public Sub Submit()
        Dim item As csConfederacaormodalidadeFields() = New csConfederacaormodalidadeFields() {Me}
        Submit(item.ToList)
    End Sub

    Public Sub Submit(ByVal csFieldsClass As List(Of csConfederacaormodalidadeFields))
        Dim iReturnID As Integer
        Dim sParamChar As String = "@"

        Dim Command As SQLiteCommand
        For Each item As csConfederacaormodalidadeFields In csFieldsClass
            If item.Status = MConfig.enumDBStatus.NoChange Then Continue For
            Command = New SQLiteCommand
            With Command
                Select Case item.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        If item.Status = MConfig.enumDBStatus.Add Then
                            ' Appending SELECT last_insert_rowid() makes the command end by
                            ' yielding the rowid SQLite assigned to the new row. The key column is
                            ' not in the insert list.
                            .CommandText = "INSERT INTO CONFEDERACAO_R_MODALIDADE(COD_CONFEDERACAO,COD_MODALIDADE_ESPORTIVA,DAT_CTR_INCLUSAO,NOM_CTR_PROCESSO,NOM_CTR_ACESSO)" & _
                                           "VALUES (" & sParamChar & "COD_CONFEDERACAO," & sParamChar & "COD_MODALIDADE_ESPORTIVA," & sParamChar & "DAT_CTR_INCLUSAO," & sParamChar & "NOM_CTR_PROCESSO," & sParamChar & "NOM_CTR_ACESSO);"
                            .CommandText &= "SELECT last_insert_rowid();"

                            .Parameters.Add(sParamChar & "COD_CONFEDERACAO_R_MODALIDADE", DbType.Int32)
                        Else
                            .CommandText = "UPDATE CONFEDERACAO_R_MODALIDADE SET " & _
                                "COD_CONFEDERACAO = " & sParamChar & "COD_CONFEDERACAO," & _
                                        "COD_MODALIDADE_ESPORTIVA = " & sParamChar & "COD_MODALIDADE_ESPORTIVA," & _
                                        "DAT_CTR_INCLUSAO = " & sParamChar & "DAT_CTR_INCLUSAO," & _
                                        "NOM_CTR_PROCESSO = " & sParamChar & "NOM_CTR_PROCESSO," & _
                                        "NOM_CTR_ACESSO = " & sParamChar & "NOM_CTR_ACESSO " & _
                                        "WHERE COD_CONFEDERACAO_R_MODALIDADE = " & sParamChar & "COD_CONFEDERACAO_R_MODALIDADE"

                            .Parameters.Add(sParamChar & "COD_CONFEDERACAO_R_MODALIDADE", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(sParamChar & "COD_CONFEDERACAO_R_MODALIDADE").Value = item.PKCODCONFEDERACAORMODALIDADE
                        End If
                        ' These five parameters serve both the INSERT and the UPDATE, so their @
                        ' names must match the placeholders in both statements.
                        .Parameters.Add(sParamChar & "COD_CONFEDERACAO", DbType.Int32).Value = item.CODCONFEDERACAO
                        .Parameters.Add(sParamChar & "COD_MODALIDADE_ESPORTIVA", DbType.Int32).Value = item.CODMODALIDADEESPORTIVA
                        .Parameters.Add(sParamChar & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = item.DATCTRINCLUSAO
                        .Parameters.Add(sParamChar & "NOM_CTR_PROCESSO", DbType.String).Value = item.NOMCTRPROCESSO
                        .Parameters.Add(sParamChar & "NOM_CTR_ACESSO", DbType.String).Value = item.NOMCTRACESSO
                    Case MConfig.enumDBStatus.Delete
                        .CommandText = "DELETE FROM CONFEDERACAO_R_MODALIDADE WHERE COD_CONFEDERACAO_R_MODALIDADE = " & sParamChar & "COD_CONFEDERACAO_R_MODALIDADE"

                        .Parameters.Add(sParamChar & "COD_CONFEDERACAO_R_MODALIDADE", DbType.Int32).Value = item.PKCODCONFEDERACAORMODALIDADE
                End Select

            End With

            ' For an insert, the value returned here is stored as the new key. For updates and
            ' deletes it is not used.
            iReturnID = ADados.ExecuteCommand(Command, CommandType.Text)

            ' Checked before the status is reset. The key setter leaves Add unchanged, so the
            ' record stays Add until the next line.
            If item.Status = MConfig.enumDBStatus.Add Then
                item.PKCODCONFEDERACAORMODALIDADE = iReturnID
            End If

            ' Reached only if ExecuteCommand returned. If it throws, this record and every later
            ' one in the list keep their pending status.
            item.Status = MConfig.enumDBStatus.NoChange
        Next
    End Sub

    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csConfederacaormodalidadeFields)

        Dim bLista As Boolean
        Dim rDataRow As DataRow
        Dim var As csConfederacaormodalidadeFields
        Dim lCla As List(Of csConfederacaormodalidadeFields)

        ' Looks one frame up the call stack and tests whether the caller's first parameter is
        ' named sWhere. That is true from GetDetail(String) and false from GetDetail(Int32).
        ' Renaming that parameter, or calling this method from elsewhere, changes the mode.
        bLista = (New System.Diagnostics.StackTrace(True)).GetFrame(1).GetMethod.GetParameters()(0).Name = "sWhere"
        If bLista Then
            lCla = New List(Of csConfederacaormodalidadeFields)
        End If

        For Each rDataRow In dtbAtualiza.Rows
            ' In list mode each row gets a fresh object. In single mode every row is loaded into
            ' Me, so with several rows Me ends up holding the last one, and with none it is left
            ' unchanged.
            If bLista Then var = New csConfederacaormodalidadeFields Else var = Me
            With var
                ' LimpaVar sets Status to Add, so the setters below leave it as Add instead of
                ' promoting it to Edit.
                Call .LimpaVar()
                .PKCODCONFEDERACAORMODALIDADE = CInt(IIf(rDataRow.Item("COD_CONFEDERACAO_R_MODALIDADE") Is DBNull.Value, 0, rDataRow.Item("COD_CONFEDERACAO_R_MODALIDADE")))
                .CODCONFEDERACAO = CInt(IIf(rDataRow.Item("COD_CONFEDERACAO") Is DBNull.Value, 0, rDataRow.Item("COD_CONFEDERACAO")))
                .CODMODALIDADEESPORTIVA = CInt(IIf(rDataRow.Item("COD_MODALIDADE_ESPORTIVA") Is DBNull.Value, 0, rDataRow.Item("COD_MODALIDADE_ESPORTIVA")))
                .DATCTRINCLUSAO = CDate(IIf(rDataRow.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, DateTime.MinValue, rDataRow.Item("DAT_CTR_INCLUSAO")))
                .NOMCTRPROCESSO = CStr(IIf(rDataRow.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, rDataRow.Item("NOM_CTR_PROCESSO")))
                .NOMCTRACESSO = CStr(IIf(rDataRow.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, rDataRow.Item("NOM_CTR_ACESSO")))

                ' Must follow all the assignments so the loaded record reads as unchanged.
                .Status = MConfig.enumDBStatus.NoChange
            End With
            If bLista Then lCla.Add(var)
        Next

        Return lCla
    End Function

    Public Overloads Sub GetDetail(ByVal PKCODCONFEDERACAORMODALIDADE As Int32)
        ' Example: key 7 builds select * from CONFEDERACAO_R_MODALIDADE where
        ' cod_CONFEDERACAO_R_MODALIDADE = 7. Only the fields of Me are filled, and the return
        ' value of AtualizaCampos is dropped.
        Dim sSql As String = "select * from CONFEDERACAO_R_MODALIDADE where cod_CONFEDERACAO_R_MODALIDADE = " & PKCODCONFEDERACAORMODALIDADE
        Dim dtbAtualiza As New DataTable
        dtbAtualiza = ADados.ConsultarSQL(sSql)
        Call AtualizaCampos(dtbAtualiza)
    End Sub

    ''' <summary>
    ''' NoInlining keeps this method as its own stack frame, which the caller check in
    ''' AtualizaCampos depends on.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Overloads Function GetDetail(ByVal sWhere As String) As List(Of csConfederacaormodalidadeFields)
        Dim csParam As List(Of csConfederacaormodalidadeFields)

        Dim sSql As String = "select * from CONFEDERACAO_R_MODALIDADE"
        ' A blank or spaces-only filter returns the whole table. Other text is appended unchanged,
        ' so COD_CONFEDERACAO = 3 gives select * from CONFEDERACAO_R_MODALIDADE where
        ' COD_CONFEDERACAO = 3.
        If Trim(sWhere) <> String.Empty Then sSql &= " where " & sWhere
        Dim dtbAtualiza As New DataTable
        dtbAtualiza = ADados.ConsultarSQL(sSql)

        csParam = Me.AtualizaCampos(dtbAtualiza)

        If IsNothing(csParam) Then csParam = New List(Of csConfederacaormodalidadeFields)
        Return csParam
    End Function

End Class
