' Reads and writes rows of the PROTOCOLO table through a DBAccess helper, using the inherited
' field properties and Status flag of csProtocoloFields. Submit walks a list of field objects and
' runs an INSERT, UPDATE or DELETE for each one, chosen by its Status. It then writes back the new
' key on insert and resets Status to NoChange. The two GetDetail overloads run a SELECT and pass
' the rows to AtualizaCampos, which either loads the current object in place or builds a list of
' fresh objects. It picks between the two by inspecting the call stack to see which overload
' called it.
Option Explicit On


Imports DBAccess
Imports GALRANIA.MConfig
Imports System.Data.SQLite

Public Class csProtocolo
    Inherits csProtocoloFields


    ''' <summary>
    ''' Each instance creates and keeps its own DBAccess, and every query and command of this object
    ''' goes through it.
    ''' </summary>
    Private ADados As DBAccess

    Sub New()
        MyBase.New()
        ADados = New DBAccess()
    End Sub
#Region "Submit"

    ''' <summary>
    ''' Update/Insert na table
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Submit()

        ' Wraps the current object in a one-item list so a single record takes the same path as a
        ' batch. Afterwards Me carries the new key if it was inserted, and its Status is NoChange.
        Submit(New List(Of csProtocoloFields) From {Me})

    End Sub

    ''' <summary>
    ''' Items may be plain csProtocoloFields, such as those returned by GetDetail(sWhere), so any
    ''' csProtocolo instance can save a list loaded elsewhere. Each item runs as its own command. If
    ''' ExecuteCommand throws, the loop stops: earlier items are already reset to NoChange and later
    ''' ones keep their status.
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csProtocoloFields))

        Dim iCmd As SQLiteCommand
        Dim sPrefix As String
        Dim sWhere As String

        sPrefix = "@"

        For Each itm In csFieldsClass
            ' Unchanged objects cost no database call.
            If itm.Status = enumDBStatus.NoChange Then Continue For

            iCmd = New SQLiteCommand

            With iCmd
                Select Case itm.Status
                    Case enumDBStatus.Add, enumDBStatus.Edit
                        If itm.Status = enumDBStatus.Add Then
                            ' COD_PROTOCOLO is left out of the column list, so the database
                            ' supplies it. The trailing SELECT last_insert_rowid() makes the batch
                            ' yield the rowid SQLite assigned to the new row.
                            .CommandText = "INSERT INTO PROTOCOLO (" &
                                                                        "NOM_RAZAO_SOCIAL," &
                        "DAT_CTR_INCLUSAO," &
                        "NOM_CTR_ACESSO," &
                        "DSC_DOCUMENTOS," &
                        "TIPO_PROTOCOLO," &
                        "COD_USUARIO," &
                        "COD_TRANSFERENCIA," &
                        "COD_FILIADO," &
                        "COD_ATLETA," &
                        "COD_BID," &
                        "NOM_ATLETA," &
                        "cod_federacao" &
                                                                    ")" &
                                                                    "VALUES (" &
                                                                        sPrefix & "NOM_RAZAO_SOCIAL," &
                        sPrefix & "DAT_CTR_INCLUSAO," &
                        sPrefix & "NOM_CTR_ACESSO," &
                        sPrefix & "DSC_DOCUMENTOS," &
                        sPrefix & "TIPO_PROTOCOLO," &
                        sPrefix & "COD_USUARIO," &
                        sPrefix & "COD_TRANSFERENCIA," &
                        sPrefix & "COD_FILIADO," &
                        sPrefix & "COD_ATLETA," &
                        sPrefix & "COD_BID," &
                        sPrefix & "NOM_ATLETA," &
                        sPrefix & "cod_federacao" &
                                                                    ");SELECT last_insert_rowid();"
                            .Parameters.Add(sPrefix & "COD_PROTOCOLO", DbType.Int32)
                        Else
                            ' The target row is identified only by PKCODPROTOCOLO.
                            sWhere = " WHERE COD_PROTOCOLO  = " & sPrefix & "COD_PROTOCOLO"
                            .CommandText = "UPDATE PROTOCOLO SET NOM_RAZAO_SOCIAL = " & sPrefix & "NOM_RAZAO_SOCIAL,DAT_CTR_INCLUSAO = " & sPrefix & "DAT_CTR_INCLUSAO,NOM_CTR_ACESSO = " & sPrefix & "NOM_CTR_ACESSO,DSC_DOCUMENTOS = " & sPrefix & "DSC_DOCUMENTOS,TIPO_PROTOCOLO = " & sPrefix & "TIPO_PROTOCOLO,COD_USUARIO = " & sPrefix & "COD_USUARIO,COD_TRANSFERENCIA = " & sPrefix & "COD_TRANSFERENCIA,COD_FILIADO = " & sPrefix & "COD_FILIADO,COD_ATLETA = " & sPrefix & "COD_ATLETA,COD_BID = " & sPrefix & "COD_BID,NOM_ATLETA = " & sPrefix & "NOM_ATLETA,cod_federacao = " & sPrefix & "cod_federacao" & sWhere
                            .Parameters.Add(sPrefix & "COD_PROTOCOLO", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(sPrefix & "COD_PROTOCOLO").Value = itm.PKCODPROTOCOLO
                        End If

                        ' Each value goes through IIf so that an empty string, a zero code or a
                        ' default date is stored as NULL. For example, CODBID = 0 writes NULL to
                        ' COD_BID, and an unset DATCTRINCLUSAO (Date.MinValue) writes NULL. A real
                        ' 0 or empty text therefore cannot be stored this way.
                        .Parameters.Add(sPrefix & "NOM_RAZAO_SOCIAL", DbType.String, 80).Value = IIf(itm.NOMRAZAOSOCIAL = String.Empty, DBNull.Value, itm.NOMRAZAOSOCIAL)
                        .Parameters.Add(sPrefix & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(itm.DATCTRINCLUSAO = Nothing, DBNull.Value, itm.DATCTRINCLUSAO)
                        .Parameters.Add(sPrefix & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(itm.NOMCTRACESSO = String.Empty, DBNull.Value, itm.NOMCTRACESSO)
                        .Parameters.Add(sPrefix & "DSC_DOCUMENTOS", DbType.String, 255).Value = IIf(itm.DSCDOCUMENTOS = String.Empty, DBNull.Value, itm.DSCDOCUMENTOS)
                        .Parameters.Add(sPrefix & "TIPO_PROTOCOLO", DbType.String, 50).Value = IIf(itm.TIPOPROTOCOLO = String.Empty, DBNull.Value, itm.TIPOPROTOCOLO)
                        .Parameters.Add(sPrefix & "COD_USUARIO", DbType.Int32).Value = IIf(itm.CODUSUARIO = 0, DBNull.Value, itm.CODUSUARIO)
                        .Parameters.Add(sPrefix & "COD_TRANSFERENCIA", DbType.Int32).Value = IIf(itm.CODTRANSFERENCIA = 0, DBNull.Value, itm.CODTRANSFERENCIA)
                        .Parameters.Add(sPrefix & "COD_FILIADO", DbType.Int32).Value = IIf(itm.CODFILIADO = 0, DBNull.Value, itm.CODFILIADO)
                        .Parameters.Add(sPrefix & "COD_ATLETA", DbType.Int32).Value = IIf(itm.CODATLETA = 0, DBNull.Value, itm.CODATLETA)
                        .Parameters.Add(sPrefix & "COD_BID", DbType.Int32).Value = IIf(itm.CODBID = 0, DBNull.Value, itm.CODBID)
                        .Parameters.Add(sPrefix & "NOM_ATLETA", DbType.String, 1073741823).Value = IIf(itm.NOMATLETA = String.Empty, DBNull.Value, itm.NOMATLETA)
                        .Parameters.Add(sPrefix & "cod_federacao", DbType.Int32).Value = IIf(itm.codfederacao = 0, DBNull.Value, itm.codfederacao)

                    ' Deletes by key alone; the other field values are ignored.
                    Case enumDBStatus.Delete
                        .CommandText = "DELETE FROM PROTOCOLO WHERE COD_PROTOCOLO = " & sPrefix & "COD_PROTOCOLO"
                        .Parameters.Add(sPrefix & "COD_PROTOCOLO", DbType.Int32).Value = itm.PKCODPROTOCOLO
                End Select
            End With

            ' For an insert the returned integer is taken as the new key; for updates and deletes
            ' it is not used.
            Dim iNovaChave As Integer = ADados.ExecuteCommand(iCmd, CommandType.Text)

            ' This must be checked before Status is reset below, or the key write-back is lost.
            ' Assigning the key does not turn Add into Edit, because the setter only promotes
            ' NoChange.
            If itm.Status = enumDBStatus.Add Then
                itm.PKCODPROTOCOLO = iNovaChave
            End If

            ' Marks the item as matching the database, so a repeated Submit skips it.
            itm.Status = enumDBStatus.NoChange
        Next

    End Sub

#End Region

#Region "Update Class"

    ''' <summary>
    ''' Atualiza a classe com o datatable
    ''' </summary>
    ''' <param name="dtbAtualiza"></param>
    ''' <remarks></remarks>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csProtocoloFields)
        Dim iItems As csProtocoloFields
        Dim iitem As DataRow
        Dim oList As List(Of csProtocoloFields)

        oList = Nothing

        ' The mode is picked from the caller. If the calling method's first parameter is named
        ' sWhere, a new list of objects is built; otherwise the rows load into Me and the function
        ' returns Nothing. Renaming that parameter changes the behaviour. NoInlining on
        ' GetDetail(sWhere) keeps it as its own stack frame so this check can see it.
        If New StackTrace(True).GetFrame(1).GetMethod().GetParameters()(0).Name = "sWhere" Then
            oList = New List(Of csProtocoloFields)
        End If

        For Each iitem In dtbAtualiza.Rows
            If oList Is Nothing Then
                ' In load-into-Me mode every row overwrites the same object. With several rows the
                ' last one wins; with no rows Me keeps its earlier values and Status.
                iItems = Me
            Else
                iItems = New csProtocoloFields
            End If
            ' LimpaVar sets Status to Add, so the setters below leave it as Add instead of
            ' promoting it to Edit. The explicit NoChange at the end then marks the loaded object
            ' as matching the database.
            iItems.LimpaVar()
            With iitem
                ' A DBNull code comes back as 0 and a DBNull date as Date.MinValue, the same
                ' values Submit turns back into NULL, so loading and then saving keeps NULLs as
                ' NULLs.
                iItems.PKCODPROTOCOLO = IIf(.Item("COD_PROTOCOLO") Is DBNull.Value, 0, .Item("COD_PROTOCOLO"))
                ' Concatenating with an empty string turns DBNull into an empty string before
                ' CStr.
                iItems.NOMRAZAOSOCIAL = CStr(.Item("NOM_RAZAO_SOCIAL") & "")
                iItems.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
                iItems.NOMCTRACESSO = CStr(.Item("NOM_CTR_ACESSO") & "")
                iItems.DSCDOCUMENTOS = CStr(.Item("DSC_DOCUMENTOS") & "")
                iItems.TIPOPROTOCOLO = CStr(.Item("TIPO_PROTOCOLO") & "")
                iItems.CODUSUARIO = IIf(.Item("COD_USUARIO") Is DBNull.Value, 0, .Item("COD_USUARIO"))
                iItems.CODTRANSFERENCIA = IIf(.Item("COD_TRANSFERENCIA") Is DBNull.Value, 0, .Item("COD_TRANSFERENCIA"))
                iItems.CODFILIADO = IIf(.Item("COD_FILIADO") Is DBNull.Value, 0, .Item("COD_FILIADO"))
                iItems.CODATLETA = IIf(.Item("COD_ATLETA") Is DBNull.Value, 0, .Item("COD_ATLETA"))
                iItems.CODBID = IIf(.Item("COD_BID") Is DBNull.Value, 0, .Item("COD_BID"))
                iItems.NOMATLETA = CStr(.Item("NOM_ATLETA") & "")
                iItems.codfederacao = IIf(.Item("cod_federacao") Is DBNull.Value, 0, .Item("cod_federacao"))

                iItems.Status = enumDBStatus.NoChange
            End With
            If oList IsNot Nothing Then
                oList.Add(iItems)
            End If
        Next

        ' Nothing in load-into-Me mode; otherwise the list, which is empty when no rows matched.
        Return oList
    End Function

#End Region

#Region "GetDetail"

    ''' <summary>
    ''' Carrega a classe de acordo com o PK
    ''' </summary>
    ''' <param name="PKCODPROTOCOLO"></param>
    ''' <remarks></remarks>
    Public Sub GetDetail(ByVal PKCODPROTOCOLO As Integer)
        Dim sSQL As String
        Dim dtbDados As DataTable

        ' The key is inserted as an integer literal. The result of AtualizaCampos is not kept,
        ' because this overload loads Me in place.
        sSQL = "select * from protocolo where cod_protocolo = " & PKCODPROTOCOLO

        dtbDados = New DataTable

        dtbDados = ADados.ConsultarSQL(sSQL)

        AtualizaCampos(dtbDados)

    End Sub
    ''' <summary>
    ''' Retorna lista dos dados
    ''' </summary>
    ''' <param name="sWhere">Condição da busca</param>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csProtocoloFields)
        Dim sSQL As String
        Dim dtbDados As DataTable
        Dim aRetorno As List(Of csProtocoloFields)

        sSQL = "select * from protocolo "

        ' A blank or whitespace-only sWhere returns every row. Otherwise the text is appended as
        ' is after WHERE and must be a valid SQL condition on protocolo columns.
        If Trim(sWhere) <> String.Empty Then
            sSQL = sSQL & " where " & sWhere
        End If
        dtbDados = New DataTable
        dtbDados = ADados.ConsultarSQL(sSQL)
        aRetorno = AtualizaCampos(dtbDados)
        ' Covers the case where AtualizaCampos loaded Me and returned Nothing, so callers always
        ' receive a list.
        If IsNothing(aRetorno) Then aRetorno = New List(Of csProtocoloFields)

        Return aRetorno
    End Function

#End Region


End Class
