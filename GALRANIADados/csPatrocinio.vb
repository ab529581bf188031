' Persists and loads rows of the PATROCINIO table. csPatrocinio inherits its row values and Status
' from csPatrocinioFields. Submit turns each record's Status into an INSERT, UPDATE or DELETE run
' through its DBAccess instance, stores the new key after an insert and marks the record NoChange.
' The GetDetail overloads query the table and hand the rows to AtualizaCampos. That method fills
' this object when the caller passes a key, and builds a list of new objects when the caller
' passes a filter.
Imports System.Data.SQLite

Public Class csPatrocinio
    Inherits csPatrocinioFields

    ''' <summary>
    ''' Each instance owns its own DBAccess, used by every query and command here.
    ''' </summary>
    Private ADados As New DBAccess

    Public Sub Submit()
        ' Single-record entry point: this object goes through the list overload as a one-element
        ' list.
        Dim [MyClass]() As csPatrocinioFields = {Me}
        Submit([MyClass].ToList)
    End Sub

    ''' <summary>
    ''' One command per record, in list order. NoChange records are skipped, and each processed
    ''' record ends as NoChange.
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csPatrocinioFields))
        Dim MyCmd As SQLiteCommand
        Dim CmdPrefix As String = "@"
        For Each MyFieldClass As csPatrocinioFields In csFieldsClass
            If MyFieldClass.Status = MConfig.enumDBStatus.NoChange Then Continue For
            ' Abre Comando para envio para o banco
            MyCmd = New SQLiteCommand
            With MyCmd
                Select Case MyFieldClass.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                    If MyFieldClass.Status = MConfig.enumDBStatus.Add Then
                        ' COD_PATROCINIO is not in the column list, so SQLite assigns the key.
                        .CommandText = "INSERT INTO PATROCINIO" _
                                & "(" _
                                   & "COD_FEDERACAO," _
                                   & "NOM_PATROCINADOR," _
                                   & "DSC_ENDERECO," _
                                   & "NOM_IMAGEM," _
                                   & "DSC_POSICAO," _
                                   & "DAT_CTR_INCLUSAO," _
                                   & "NUM_ORDEM," _
                                   & "NOM_CTR_ACESSO," _
                                   & "IND_ATIVO," _
                                   & "NOM_CTR_PROCESSO," _
                                   & "IMG_PATROCINADOR," _
                                   & "IND_SITE," _
                                   & "IND_SUMULA," _
                                   & "IND_APLICATIVO" _
                                & ")" _
                              & "VALUES " _
                                & "(" _
                                   & CmdPrefix & "COD_FEDERACAO" & "," _
                                   & CmdPrefix & "NOM_PATROCINADOR" & "," _
                                   & CmdPrefix & "DSC_ENDERECO" & "," _
                                   & CmdPrefix & "NOM_IMAGEM" & "," _
                                   & CmdPrefix & "DSC_POSICAO" & "," _
                                   & CmdPrefix & "DAT_CTR_INCLUSAO" & "," _
                                   & CmdPrefix & "NUM_ORDEM" & "," _
                                   & CmdPrefix & "NOM_CTR_ACESSO" & "," _
                                   & CmdPrefix & "IND_ATIVO" & "," _
                                   & CmdPrefix & "NOM_CTR_PROCESSO" & "," _
                                   & CmdPrefix & "IMG_PATROCINADOR" & "," _
                                   & CmdPrefix & "IND_SITE" & "," _
                                   & CmdPrefix & "IND_SUMULA" & "," _
                                   & CmdPrefix & "IND_APLICATIVO" _
                                & ");"

                        ' Appending SELECT last_insert_rowid() makes the same execution return the
                        ' key of the inserted row, which is stored after the command runs.
                        .CommandText &= "SELECT last_insert_rowid();"
                        .Parameters.Add(CmdPrefix & "COD_PATROCINIO", DbType.Int32)
                    Else
                        ' Rewrites every column from the current values, matching the row by
                        ' COD_PATROCINIO.
                        .CommandText = "UPDATE PATROCINIO SET " _
                   & "COD_FEDERACAO" & " = " & CmdPrefix & "COD_FEDERACAO," _
                   & "NOM_PATROCINADOR" & " = " & CmdPrefix & "NOM_PATROCINADOR," _
                   & "DSC_ENDERECO" & " = " & CmdPrefix & "DSC_ENDERECO," _
                   & "NOM_IMAGEM" & " = " & CmdPrefix & "NOM_IMAGEM," _
                   & "DSC_POSICAO" & " = " & CmdPrefix & "DSC_POSICAO," _
                   & "DAT_CTR_INCLUSAO" & " = " & CmdPrefix & "DAT_CTR_INCLUSAO," _
                   & "NUM_ORDEM" & " = " & CmdPrefix & "NUM_ORDEM," _
                   & "NOM_CTR_ACESSO" & " = " & CmdPrefix & "NOM_CTR_ACESSO," _
                   & "IND_ATIVO" & " = " & CmdPrefix & "IND_ATIVO," _
                   & "NOM_CTR_PROCESSO" & " = " & CmdPrefix & "NOM_CTR_PROCESSO," _
                   & "IMG_PATROCINADOR" & " = " & CmdPrefix & "IMG_PATROCINADOR," _
                   & "IND_SITE" & " = " & CmdPrefix & "IND_SITE," _
                   & "IND_SUMULA" & " = " & CmdPrefix & "IND_SUMULA," _
                   & "IND_APLICATIVO" & " = " & CmdPrefix & "IND_APLICATIVO " _
                        & "WHERE COD_PATROCINIO" & " = " & CmdPrefix & "COD_PATROCINIO"
                        .Parameters.Add(CmdPrefix & "COD_PATROCINIO", DbType.Int32).Direction = ParameterDirection.Input
                        .Parameters(CmdPrefix & "COD_PATROCINIO").Value = MyFieldClass.PKCODPATROCINIO
                    End If
                    ' Unlike csParametroSistema, values are sent as they are, with no mapping of
                    ' empty strings or Date.MinValue to NULL. A record read with NULL columns is
                    ' therefore saved back with the defaults AtualizaCampos put in their place.
                    .Parameters.Add(CmdPrefix & "COD_FEDERACAO", DbType.Int32).Value = MyFieldClass.CODFEDERACAO
                    .Parameters.Add(CmdPrefix & "NOM_PATROCINADOR", DbType.String).Value = MyFieldClass.NOMPATROCINADOR
                    .Parameters.Add(CmdPrefix & "DSC_ENDERECO", DbType.String).Value = MyFieldClass.DSCENDERECO
                    .Parameters.Add(CmdPrefix & "NOM_IMAGEM", DbType.String).Value = MyFieldClass.NOMIMAGEM
                    .Parameters.Add(CmdPrefix & "DSC_POSICAO", DbType.String).Value = MyFieldClass.DSCPOSICAO
                    .Parameters.Add(CmdPrefix & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = MyFieldClass.DATCTRINCLUSAO
                    .Parameters.Add(CmdPrefix & "NUM_ORDEM", DbType.Int32).Value = MyFieldClass.NUMORDEM
                    .Parameters.Add(CmdPrefix & "NOM_CTR_ACESSO", DbType.String).Value = MyFieldClass.NOMCTRACESSO
                    .Parameters.Add(CmdPrefix & "IND_ATIVO", DbType.Boolean).Value = MyFieldClass.INDATIVO
                    .Parameters.Add(CmdPrefix & "NOM_CTR_PROCESSO", DbType.String).Value = MyFieldClass.NOMCTRPROCESSO
                    ' Sent with DbType.Object, so the value held by IMGPATROCINADOR is passed on
                    ' without a declared column type.
                    .Parameters.Add(CmdPrefix & "IMG_PATROCINADOR", DbType.Object).Value = MyFieldClass.IMGPATROCINADOR
                    .Parameters.Add(CmdPrefix & "IND_SITE", DbType.Boolean).Value = MyFieldClass.INDSITE
                    .Parameters.Add(CmdPrefix & "IND_SUMULA", DbType.Boolean).Value = MyFieldClass.INDSUMULA
                    .Parameters.Add(CmdPrefix & "IND_APLICATIVO", DbType.Boolean).Value = MyFieldClass.INDAPLICATIVO

                Case MConfig.enumDBStatus.Delete
                    ' Delete needs only the key; the other field values are ignored.
                    .CommandText = "DELETE FROM PATROCINIO WHERE COD_PATROCINIO = " & CmdPrefix & "COD_PATROCINIO"
                    .Parameters.Add(CmdPrefix & "COD_PATROCINIO", DbType.Int32).Value = MyFieldClass.PKCODPATROCINIO

                End Select
            End With
            ' For Add this result becomes the record's key; for Edit and Delete it is not used.
            Dim LastInsertID As Integer = ADados.ExecuteCommand(MyCmd, CommandType.Text)
            If MyFieldClass.Status = MConfig.enumDBStatus.Add Then
                MyFieldClass.PKCODPATROCINIO = LastInsertID
            End If
            MyFieldClass.Status = MConfig.enumDBStatus.NoChange
        Next
    End Sub

    ''' <summary>
    ''' Maps each row onto a csPatrocinioFields object and marks it NoChange. It reads its caller's
    ''' first parameter name from the stack. When that name is sWhere, each row becomes a new object
    ''' in the returned list. Otherwise each row is written into this object and Nothing is
    ''' returned, so with several rows the last wins, and with none this object is left as it was.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csPatrocinioFields)
        ' se chamada originada de uma consulta, então retorna uma Lista sWhere. caso contrário, atualiza os campos do objeto

        Dim sWhere As Boolean = (New StackTrace(True).GetFrame(1).GetMethod.GetParameters()(0).Name = "sWhere")

        Dim TmpList As List(Of csPatrocinioFields) = Nothing
        If sWhere Then TmpList = New List(Of csPatrocinioFields)

        Dim MyFieldClass As csPatrocinioFields
        For Each DtRow As DataRow In dtbAtualiza.Rows
            If sWhere Then
                MyFieldClass = New csPatrocinioFields()
            Else
                MyFieldClass = Me
            End If

            ' Called before each row so no value from the object's earlier state carries over.
            MyFieldClass.LimpaVar()
            With DtRow
                ' Nullable columns map NULL to a default: 0 for numbers, an empty string for text,
                ' False for flags and Date.MinValue for the date.
                MyFieldClass.PKCODPATROCINIO = IIf(.Item("COD_PATROCINIO") Is DBNull.Value, 0, .Item("COD_PATROCINIO"))
                MyFieldClass.CODFEDERACAO = IIf(.Item("COD_FEDERACAO") Is DBNull.Value, 0, .Item("COD_FEDERACAO"))
                MyFieldClass.NOMPATROCINADOR = IIf(.Item("NOM_PATROCINADOR") Is DBNull.Value, String.Empty, .Item("NOM_PATROCINADOR"))
                MyFieldClass.DSCENDERECO = IIf(.Item("DSC_ENDERECO") Is DBNull.Value, String.Empty, .Item("DSC_ENDERECO"))
                MyFieldClass.NOMIMAGEM = IIf(.Item("NOM_IMAGEM") Is DBNull.Value, String.Empty, .Item("NOM_IMAGEM"))
                MyFieldClass.DSCPOSICAO = IIf(.Item("DSC_POSICAO") Is DBNull.Value, String.Empty, .Item("DSC_POSICAO"))
                MyFieldClass.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
                MyFieldClass.NUMORDEM = IIf(.Item("NUM_ORDEM") Is DBNull.Value, 0, .Item("NUM_ORDEM"))
                MyFieldClass.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
                MyFieldClass.INDATIVO = IIf(.Item("IND_ATIVO") Is DBNull.Value, False, .Item("IND_ATIVO"))
                MyFieldClass.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))
                ' The image column is assigned as read, with no NULL check.
                MyFieldClass.IMGPATROCINADOR = .Item("IMG_PATROCINADOR")
                MyFieldClass.INDSITE = IIf(.Item("IND_SITE") Is DBNull.Value, False, .Item("IND_SITE"))
                MyFieldClass.INDSUMULA = IIf(.Item("IND_SUMULA") Is DBNull.Value, False, .Item("IND_SUMULA"))
                MyFieldClass.INDAPLICATIVO = IIf(.Item("IND_APLICATIVO") Is DBNull.Value, False, .Item("IND_APLICATIVO"))

                ' Set after all assignments so the loaded record counts as unchanged.
                MyFieldClass.Status = MConfig.enumDBStatus.NoChange
            End With
            If sWhere Then
                TmpList.Add(MyFieldClass)
            End If
        Next
        Return TmpList
    End Function

    ''' <summary>
    ''' Loads one record by key into this object; the parameter is not named sWhere, so
    ''' AtualizaCampos fills Me.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODPATROCINIO As Integer)
        Dim sSql As String = "select * from PATROCINIO where cod_PATROCINIO = " & PKCODPATROCINIO

        Dim dtbGeral As DataTable = New DataTable
        dtbGeral = ADados.ConsultarSQL(sSql)

        AtualizaCampos(dtbGeral)
    End Sub

    ''' <summary>
    ''' NoInlining keeps this frame on the stack, where AtualizaCampos looks for the sWhere
    ''' parameter name; renaming the parameter would send the rows into this object instead of a
    ''' list.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csPatrocinioFields)
        Dim sSql As String = "select * from PATROCINIO"
        ' sWhere is appended verbatim, and a blank value returns all rows. Example: "COD_FEDERACAO
        ' = 3 and IND_ATIVO = 1" gives select * from PATROCINIO where COD_FEDERACAO = 3 and
        ' IND_ATIVO = 1.
        If Trim(sWhere) <> String.Empty Then sSql &= " where " & sWhere

        Dim dtbGeral As DataTable = New DataTable
        dtbGeral = ADados.ConsultarSQL(sSql)

        Dim MyClassList As List(Of csPatrocinioFields) = AtualizaCampos(dtbGeral)
        ' Guarantees a list for the caller, empty when no rows match.
        If IsNothing(MyClassList) Then MyClassList = New List(Of csPatrocinioFields)
        Return MyClassList
    End Function
End Class
