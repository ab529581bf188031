' Reads and writes rows of the TIME table in SQLite through DBAccess, following the same scheme as
' csSubstituicao: csTime inherits csTimeFields and adds Submit and two GetDetail overloads. Submit
' turns each object's status into an INSERT (returning last_insert_rowid as the new key), an
' UPDATE or a DELETE, then resets it to NoChange. GetDetail runs a select and passes the rows to
' AtualizaCampos. That method fills this instance when called with a key and returns a new list
' when called with a filter.
Imports System.Data.SQLite
Public Class csTime
    Inherits csTimeFields
    Dim ADados As New DBAccess
    Public Sub Submit()
        ' Submits this instance alone; a key produced by an insert is written back onto it.
        Submit((New csTimeFields() {Me}).ToList())
    End Sub
    Public Sub Submit(ByVal csFieldsClass As List(Of csTimeFields))
        Dim pre As String = "@"
        Dim cmd As SQLiteCommand
        For Each Detail As csTimeFields In csFieldsClass
            ' Skips unchanged objects, and every other object gets its own command and
            ' ExecuteCommand call, so a failure part way leaves earlier objects already submitted.
            If Detail.Status = MConfig.enumDBStatus.NoChange Then Continue For
            cmd = New SQLiteCommand()
            With cmd
                Select Case Detail.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        If Detail.Status = MConfig.enumDBStatus.Add Then
                            .CommandText = "INSERT INTO " & _
                                            "TIME(" & _
                                            "NOM_TIME" & _
                                            ",DAT_CTR_INCLUSAO" & _
                                            ",COD_FILIADO" & _
                                            ",NOM_CTR_ACESSO" & _
                                            ",NOM_CTR_PROCESSO" & _
                                            ",NOM_FANTASIA" & _
                                            ",COD_MODALIDADE_ESPORTIVA" & _
                                            ",IMG_ESCUDO" & _
                                            ")" & _
                                            "VALUES (" & _
                                            pre & "NOM_TIME," & _
                                            pre & "DAT_CTR_INCLUSAO," & _
                                            pre & "COD_FILIADO," & _
                                            pre & "NOM_CTR_ACESSO," & _
                                            pre & "NOM_CTR_PROCESSO," & _
                                            pre & "NOM_FANTASIA," & _
                                            pre & "COD_MODALIDADE_ESPORTIVA," & _
                                            pre & "IMG_ESCUDO" & _
                                            ");"
                            ' The rowid returned by this SELECT becomes PKCODTIME after execution;
                            ' the COD_TIME parameter added next carries no value and is not used
                            ' by the INSERT.
                            .CommandText &= "SELECT last_insert_rowid();"
                            .Parameters.Add(pre & "COD_TIME", DbType.Int32)
                        Else
                            ' Rewrites every column on the row matching COD_TIME.
                            .CommandText = "UPDATE " & _
                                            "TIME SET " & _
                                            "NOM_TIME = " & pre & "NOM_TIME" & _
                                            ",DAT_CTR_INCLUSAO = " & pre & "DAT_CTR_INCLUSAO" & _
                                            ",COD_FILIADO = " & pre & "COD_FILIADO" & _
                                            ",NOM_CTR_ACESSO = " & pre & "NOM_CTR_ACESSO" & _
                                            ",NOM_CTR_PROCESSO = " & pre & "NOM_CTR_PROCESSO" & _
                                            ",NOM_FANTASIA = " & pre & "NOM_FANTASIA" & _
                                            ",COD_MODALIDADE_ESPORTIVA = " & pre & "COD_MODALIDADE_ESPORTIVA" & _
                                            ",IMG_ESCUDO = " & pre & "IMG_ESCUDO" & _
                                           " WHERE " & _
                                            "COD_TIME = " & pre & "COD_TIME"
                            .Parameters.Add(pre & "COD_TIME", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(pre & "COD_TIME").Value = Detail.PKCODTIME
                        End If

                        .Parameters.Add(pre & "NOM_TIME", DbType.String).Value = Detail.NOMTIME
                        .Parameters.Add(pre & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = Detail.DATCTRINCLUSAO
                        .Parameters.Add(pre & "COD_FILIADO", DbType.Int32).Value = Detail.CODFILIADO
                        .Parameters.Add(pre & "NOM_CTR_ACESSO", DbType.String).Value = Detail.NOMCTRACESSO
                        .Parameters.Add(pre & "NOM_CTR_PROCESSO", DbType.String).Value = Detail.NOMCTRPROCESSO
                        .Parameters.Add(pre & "NOM_FANTASIA", DbType.String).Value = Detail.NOMFANTASIA
                        .Parameters.Add(pre & "COD_MODALIDADE_ESPORTIVA", DbType.Int32).Value = Detail.CODMODALIDADEESPORTIVA
                        ' IMG_ESCUDO is bound as DbType.Object, so whatever IMGESCUDO holds is
                        ' handed to SQLite without conversion here.
                        .Parameters.Add(pre & "IMG_ESCUDO", DbType.Object).Value = Detail.IMGESCUDO

                    Case MConfig.enumDBStatus.Delete
                        .CommandText = "DELETE FROM TIME WHERE " & _
                                        "COD_TIME = " & pre & "COD_TIME"
                        ' Delete binds only the key.
                        .Parameters.Add(pre & "COD_TIME", DbType.Int32).Value = Detail.PKCODTIME

                End Select
            End With
            Dim newPK = ADados.ExecuteCommand(cmd, CommandType.Text)
            ' Status is still Add here, so only inserts take the returned value as their key; the
            ' reset below then marks each submitted object NoChange.
            If Detail.Status = MConfig.enumDBStatus.Add Then
                Detail.PKCODTIME = newPK
            End If

            Detail.Status = MConfig.enumDBStatus.NoChange
        Next
    End Sub
    ''' <summary>
    ''' Uses the same dispatch as the SUBSTITUICAO version. A caller whose first parameter is named
    ''' sWhere gets a new list of new objects. Any other caller has the rows copied into this
    ''' instance, with the last row winning, and gets Nothing back.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csTimeFields)
        Dim bRetLista As Boolean
        ' Frame 1 is the direct caller, which must take at least one parameter or GetParameters(0)
        ' throws.
        Dim f As New StackTrace(True)
        Dim nomecall As String = f.GetFrame(1).GetMethod.GetParameters(0).Name
        bRetLista = (nomecall = "sWhere")
        If bRetLista Then
            AtualizaCampos = New List(Of csTimeFields)
        End If

        For Each drw As DataRow In dtbAtualiza.Rows
            Dim Detail As csTimeFields
            If bRetLista Then
                Detail = New csTimeFields
            Else
                Detail = Me
            End If

            ' Clears the object and sets status to Add before the column values are assigned;
            ' NoChange is set after them.
            Detail.LimpaVar()

            With drw
                ' Null integer columns become 0, null dates the default Date, and null text
                ' String.Empty.
                Detail.PKCODTIME = IIf(.Item("COD_TIME") Is DBNull.Value, 0, .Item("COD_TIME"))
                Detail.NOMTIME = IIf(.Item("NOM_TIME") Is DBNull.Value, String.Empty, .Item("NOM_TIME"))
                Detail.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, CDate(Nothing), .Item("DAT_CTR_INCLUSAO"))
                Detail.CODFILIADO = IIf(.Item("COD_FILIADO") Is DBNull.Value, 0, .Item("COD_FILIADO"))
                Detail.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
                Detail.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))
                Detail.NOMFANTASIA = IIf(.Item("NOM_FANTASIA") Is DBNull.Value, String.Empty, .Item("NOM_FANTASIA"))
                Detail.CODMODALIDADEESPORTIVA = IIf(.Item("COD_MODALIDADE_ESPORTIVA") Is DBNull.Value, 0, .Item("COD_MODALIDADE_ESPORTIVA"))
                ' Unlike the other columns, IMG_ESCUDO is assigned as-is, so a null column passes
                ' DBNull.Value to the property.
                Detail.IMGESCUDO = .Item("IMG_ESCUDO")

                Detail.Status = MConfig.enumDBStatus.NoChange
            End With
            If bRetLista Then
                AtualizaCampos.Add(Detail)
            End If
        Next
    End Function
    Public Sub GetDetail(ByVal PKCODTIME As Int32)
        ' The key is formatted as digits into the query, e.g. 5 gives "select * from TIME where
        ' cod_TIME = 5"; if no row matches, this instance is left unchanged.
        Dim str As String = "select * from TIME where cod_TIME = " & PKCODTIME
        Dim dtbRecordSet As New DataTable
        dtbRecordSet = ADados.ConsultarSQL(str)
        AtualizaCampos(dtbRecordSet)
    End Sub
    ''' <summary>
    ''' NoInlining keeps this frame on the stack so AtualizaCampos recognises the sWhere parameter
    ''' and builds a list.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(Optional ByVal sWhere As String = "") As List(Of csTimeFields)
        Dim str As String = "select * from TIME"
        ' A blank filter selects every row; otherwise the raw text follows " where ".
        If Trim(sWhere) <> String.Empty Then
            str &= " where " & sWhere
        End If
        Dim dtbRecordSet As New DataTable
        dtbRecordSet = ADados.ConsultarSQL(str)
        GetDetail = AtualizaCampos(dtbRecordSet)

        ' Ensures callers receive a list, never Nothing.
        If IsNothing(GetDetail) Then
            GetDetail = New List(Of csTimeFields)
        End If
    End Function
End Class
