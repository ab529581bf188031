' Persists and loads rows of the MODALIDADE_ESPORTIVA table in SQLite through the DBAccess helper,
' using the inherited fields class as the record. Submit walks a list of records and picks INSERT,
' UPDATE or DELETE from each record's Status, then resets the status to NoChange. For inserts, it
' writes the generated key back into the record. The two GetDetail overloads query the table and
' pass the DataTable to AtualizaCampos, which either fills this instance or builds a new list,
' depending on which overload called it. The status flags set by the fields class's property
' setters decide what work Submit does.
Imports System.Data
Imports System.Data.SQLite
Imports System.Collections.Generic
Public Class csModalidadeesportiva
    Inherits csModalidadeesportivaFields
    ''' <summary>
    ''' One DBAccess instance per object, and every query and command of this class goes through it.
    ''' </summary>
    Private ADados As New DBAccess
    
    ''' <summary> insere um valor na tabela ou atualiza os valores para o campo PKCODMODALIDADEESPORTIVA no campo </summary>
    Public Sub Submit()
        ' Wraps this instance in a one-item list, so the status reset and any new key set by the
        ' list overload land on this same object.
        Submit(New List(Of csModalidadeesportivaFields) From {Me})
    End Sub
    
    ''' <summary> insere uma lista de valores na tabela ou atualiza os valores para o campo PKCODMODALIDADEESPORTIVA no campo </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csModalidadeesportivaFields))
        Dim SQLComando As SQLiteCommand
        Dim prefix As String = "@"
        Try
    
            For Each item As csModalidadeesportivaFields In csFieldsClass
                ' Records already in sync are skipped without building a command, so a second
                ' Submit right after a successful one does nothing.
                If item.Status = MConfig.enumDBStatus.NoChange Then Continue For
                SQLComando = New SQLiteCommand
                Dim iNewCODMODALIDADEESPORTIVA As Integer
                With SQLComando
                    Select Case item.Status
                        Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                            If item.Status = MConfig.enumDBStatus.Add Then
                                .CommandText = "" & _
                                    "INSERT INTO MODALIDADE_ESPORTIVA" & _
                                    "(DAT_CTR_INCLUSAO," & _
                                    "NOM_MODALIDADE_ESPORTIVA," & _
                                    "NOM_CTR_ACESSO," & _
                                    "NOM_CTR_PROCESSO," & _
                                    "QTD_MAX_JOGADORES," & _
                                    "QTD_MAX_OFICIAIS," & _
                                    "QTD_MAX_TITULARES," & _
                                    "QTD_MAX_PROFISSIONAIS," & _
                                    "QTD_MIN_OFICIAIS)" & _
                                    "VALUES (" & _
                                    "" & prefix & "DAT_CTR_INCLUSAO," & _
                                    "" & prefix & "NOM_MODALIDADE_ESPORTIVA," & _
                                    "" & prefix & "NOM_CTR_ACESSO," & _
                                    "" & prefix & "NOM_CTR_PROCESSO," & _
                                    "" & prefix & "QTD_MAX_JOGADORES," & _
                                    "" & prefix & "QTD_MAX_OFICIAIS," & _
                                    "" & prefix & "QTD_MAX_TITULARES," & _
                                    "" & prefix & "QTD_MAX_PROFISSIONAIS," & _
                                    "" & prefix & "QTD_MIN_OFICIAIS);"
                                ' Appending the rowid query to the same command text returns the
                                ' key SQLite just assigned to the inserted row.
                                .CommandText &= "SELECT last_insert_rowid();"
    
                                .Parameters.Add(prefix & "COD_MODALIDADE_ESPORTIVA", DbType.Int32)
                            Else

                                .CommandText = "" & _
                                    "UPDATE MODALIDADE_ESPORTIVA SET " & _
                                    "DAT_CTR_INCLUSAO = " & prefix & "DAT_CTR_INCLUSAO," & _
                                    "NOM_MODALIDADE_ESPORTIVA = " & prefix & "NOM_MODALIDADE_ESPORTIVA," & _
                                    "NOM_CTR_ACESSO = " & prefix & "NOM_CTR_ACESSO," & _
                                    "NOM_CTR_PROCESSO = " & prefix & "NOM_CTR_PROCESSO," & _
                                    "QTD_MAX_JOGADORES = " & prefix & "QTD_MAX_JOGADORES," & _
                                    "QTD_MAX_OFICIAIS = " & prefix & "QTD_MAX_OFICIAIS," & _
                                    "QTD_MAX_TITULARES = " & prefix & "QTD_MAX_TITULARES," & _
                                    "QTD_MAX_PROFISSIONAIS = " & prefix & "QTD_MAX_PROFISSIONAIS," & _
                                    "QTD_MIN_OFICIAIS = " & prefix & "QTD_MIN_OFICIAIS" & _
                                    " WHERE COD_MODALIDADE_ESPORTIVA = " & prefix & "COD_MODALIDADE_ESPORTIVA"

                                .Parameters.Add(prefix & "COD_MODALIDADE_ESPORTIVA", DbType.Int32).Direction = ParameterDirection.Input
                                ' UPDATE finds the row only by this key, so an Edit record must
                                ' still carry the key it was loaded with.
                                .Parameters(prefix & "COD_MODALIDADE_ESPORTIVA").Value = item.PKCODMODALIDADEESPORTIVA
                            End If

                            ' These nine parameters are shared by INSERT and UPDATE, which is why
                            ' they are added after the branch; their names must match the
                            ' placeholders in both command texts.
                            .Parameters.Add(prefix & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = item.DATCTRINCLUSAO
                            .Parameters.Add(prefix & "NOM_MODALIDADE_ESPORTIVA", DbType.String).Value = item.NOMMODALIDADEESPORTIVA
                            .Parameters.Add(prefix & "NOM_CTR_ACESSO", DbType.String).Value = item.NOMCTRACESSO
                            .Parameters.Add(prefix & "NOM_CTR_PROCESSO", DbType.String).Value = item.NOMCTRPROCESSO
                            .Parameters.Add(prefix & "QTD_MAX_JOGADORES", DbType.Int32).Value = item.QTDMAXJOGADORES
                            .Parameters.Add(prefix & "QTD_MAX_OFICIAIS", DbType.Int32).Value = item.QTDMAXOFICIAIS
                            .Parameters.Add(prefix & "QTD_MAX_TITULARES", DbType.Int32).Value = item.QTDMAXTITULARES
                            .Parameters.Add(prefix & "QTD_MAX_PROFISSIONAIS", DbType.Int32).Value = item.QTDMAXPROFISSIONAIS
                            .Parameters.Add(prefix & "QTD_MIN_OFICIAIS", DbType.Int32).Value = item.QTDMINOFICIAIS
                            
    
                        Case MConfig.enumDBStatus.Delete
                            .CommandText = "DELETE FROM MODALIDADE_ESPORTIVA WHERE COD_MODALIDADE_ESPORTIVA = " & prefix & "COD_MODALIDADE_ESPORTIVA"
                            ' Only the key is sent for a delete; the other field values play no
                            ' part.
                            .Parameters.Add(prefix & "COD_MODALIDADE_ESPORTIVA", DbType.Int32).Value = item.PKCODMODALIDADEESPORTIVA

                    End Select
                End With
                ' The value ExecuteCommand returns is kept only for Add items, where the command
                ' ends with the rowid query; for other statuses it is discarded. If the call
                ' throws, the loop stops: earlier items are already written and marked NoChange,
                ' this and later items keep their status, and the exception reaches the caller.
                iNewCODMODALIDADEESPORTIVA = ADados.ExecuteCommand(SQLComando, CommandType.Text)
                ' The key is assigned before the status reset because the setter turns NoChange
                ' into Edit; at this point the status is still Add, so it stays Add until the next
                ' line.
                If item.Status = MConfig.enumDBStatus.Add Then item.PKCODMODALIDADEESPORTIVA = iNewCODMODALIDADEESPORTIVA
                item.Status = MConfig.enumDBStatus.NoChange
            Next
    
        Finally
    
        End Try
    
    End Sub
    
    ''' <summary> preenche os valores baseados em um filtro </summary>
    ''' <returns> lista com todos os resultados da pesquisa </returns>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csModalidadeesportivaFields)
        'este método lista os dados obtidos na tabela para os campos
        Dim blnList As Boolean = (New StackTrace(True).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere")
        Dim lstReturn As List(Of csModalidadeesportivaFields)
        Dim objItem As csModalidadeesportivaFields
        ' List mode is chosen by reading the name of the caller's first parameter from the stack.
        ' Only the overload whose parameter is sWhere gets a new list; the integer overload fills
        ' this instance and gets Nothing back. Renaming that parameter, or the caller being
        ' inlined, changes the mode.
        If blnList Then lstReturn = New List(Of csModalidadeesportivaFields)
        For Each dtbRow As DataRow In dtbAtualiza.Rows
            If blnList Then
                objItem = New csModalidadeesportivaFields
            Else
                ' In single mode every row overwrites this instance, so with several rows the last
                ' one wins, and with no rows the instance keeps its previous values and status.
                objItem = Me
            End If

            ' LimpaVar sets the status to Add, so the setters below leave it alone. The NoChange
            ' assignment must come last, because if NoChange were set first, each setter would
            ' flip it to Edit.
            objItem.LimpaVar()
            With dtbRow
                ' Database NULLs become 0, Date.MinValue or String.Empty, the same empty values
                ' LimpaVar uses, so a NULL column reads back like an unset field.
                objItem.PKCODMODALIDADEESPORTIVA = IIf(.Item("COD_MODALIDADE_ESPORTIVA") Is DBNull.Value, 0, .Item("COD_MODALIDADE_ESPORTIVA"))
                objItem.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
                objItem.NOMMODALIDADEESPORTIVA = IIf(.Item("NOM_MODALIDADE_ESPORTIVA") Is DBNull.Value, String.Empty, .Item("NOM_MODALIDADE_ESPORTIVA"))
                objItem.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
                objItem.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))
                objItem.QTDMAXJOGADORES = IIf(.Item("QTD_MAX_JOGADORES") Is DBNull.Value, 0, .Item("QTD_MAX_JOGADORES"))
                objItem.QTDMAXOFICIAIS = IIf(.Item("QTD_MAX_OFICIAIS") Is DBNull.Value, 0, .Item("QTD_MAX_OFICIAIS"))
                objItem.QTDMAXTITULARES = IIf(.Item("QTD_MAX_TITULARES") Is DBNull.Value, 0, .Item("QTD_MAX_TITULARES"))
                objItem.QTDMAXPROFISSIONAIS = IIf(.Item("QTD_MAX_PROFISSIONAIS") Is DBNull.Value, 0, .Item("QTD_MAX_PROFISSIONAIS"))
                objItem.QTDMINOFICIAIS = IIf(.Item("QTD_MIN_OFICIAIS") Is DBNull.Value, 0, .Item("QTD_MIN_OFICIAIS"))
                objItem.Status = MConfig.enumDBStatus.NoChange
            End With

            If blnList Then
                lstReturn.Add(objItem)
            End If


        Next

        Return lstReturn
    End Function
    
    ''' <summary> preenche os valores baseados em um filtro </summary>
    ''' <param> PKCODMODALIDADEESPORTIVA como inteiro/objeto </param>
    Public Sub GetDetail(ByVal PKCODMODALIDADEESPORTIVA As Integer)
        'esta função busca uma row na tabela 
        Dim sSQL As String = "select * from MODALIDADE_ESPORTIVA where cod_MODALIDADE_ESPORTIVA = " & PKCODMODALIDADEESPORTIVA
        Dim dtb As New DataTable

        ' The key is an Integer, so the concatenated text is always a plain number. The result of
        ' AtualizaCampos is ignored here because this caller's parameter is not named sWhere, so
        ' it fills this instance instead.
        dtb = ADados.ConsultarSQL(sSQL)

        AtualizaCampos(dtb)
    End Sub
    
    ''' <summary> preenche os valores e retorna uma lista baseados em um filtro </summary>
    ''' <param> sWhere como string </param>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csModalidadeesportivaFields)
        ' NoInlining on this overload keeps its frame on the stack, so AtualizaCampos can see the
        ' sWhere parameter name and return a list.
        Dim sSQL As String = "select * from MODALIDADE_ESPORTIVA"
        ' A blank or whitespace-only filter, or Nothing, which Trim turns into an empty string,
        ' loads every row. Otherwise the text is appended as is: for example, QTD_MAX_JOGADORES >
        ' 10 gives select * from MODALIDADE_ESPORTIVA where QTD_MAX_JOGADORES > 10.
        If Trim(sWhere) <> String.Empty Then sSQL += " where " & sWhere
        Dim dtb As New DataTable
        Dim lstReturn As List(Of csModalidadeesportivaFields)
        dtb = ADados.ConsultarSQL(sSQL)

        lstReturn = AtualizaCampos(dtb)

        ' Ensures callers get a list, which is empty when no rows match.
        If IsNothing(lstReturn) Then lstReturn = New List(Of csModalidadeesportivaFields)
        Return lstReturn
    End Function

End Class
