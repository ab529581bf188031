' Reads and writes rows of the MUDANCA_JOGO table in SQLite through a DBAccess helper, using the
' inherited field holder as the in-memory form of one row. Submit walks a list of holders and,
' based on each one's Status, runs an INSERT, UPDATE or DELETE, then marks the holder NoChange;
' holders already at NoChange are skipped. GetDetail runs a SELECT and passes the DataTable to
' AtualizaCampos, which either loads a row into this object or builds a new list, depending on
' which GetDetail overload called it. A number of 0, a date of Date.MinValue and an empty string
' stand for NULL in both directions.
Imports System.Data.SQLite
Imports DBAccess
Public Class csMudancaJogo
    Inherits GALRANIA.Dados.csMudancaJogoFields
    ''' <summary>
    ''' One DBAccess per instance; every query and command issued by this object goes through it.
    ''' </summary>
    Private ADados As New DBAccess
    ''' <summary>
    ''' Wraps Me in a one-element list so that saving a single holder takes the same path as saving
    ''' a batch.
    ''' </summary>
    Public Sub Submit()
        Dim arrObjects() As csMudancaJogoFields = {Me}
        Submit(arrObjects.ToList)
    End Sub
    ''' <summary>
    ''' Each item gets its own command and its own ExecuteCommand call, so a failure part-way leaves
    ''' earlier items already written and already set to NoChange.
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csMudancaJogoFields))
        ' sDBQuote is the parameter prefix. It is used both in the SQL text and in the parameter
        ' names, which keeps the two matching.
        Dim objCommand As SQLiteCommand, sDBQuote As String = "@"
        For Each item As csMudancaJogoFields In csFieldsClass
            If item.Status = MConfig.enumDBStatus.NoChange Then Continue For
            objCommand = New SQLiteCommand
            With objCommand
                ' Add and Edit share the column parameter block below; only the statement text and
                ' the handling of the key differ.
                Select Case item.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        If item.Status = MConfig.enumDBStatus.Add Then
                            ' The trailing SELECT last_insert_rowid() returns the rowid SQLite
                            ' assigned to the new row, and Submit later stores that value as the
                            ' key.
                            .CommandText = "INSERT INTO MUDANCA_JOGO " & _
                                "(COD_JOGO," & _
                                "DAT_JOGO," & _
                                "DAT_JOGO_SUGERIDA," & _
                                "COD_LOCAL_COMPETICAO," & _
                                "COD_LOCAL_COMPETICAO_SUGERIDO," & _
                                "IND_ACEITA_PROPOSTA," & _
                                "DSC_MOTIVO_RECUSA_TIME," & _
                                "IND_APROVA_FEDERACAO," & _
                                "DSC_MOTIVO_RECUSA_FEDERACAO," & _
                                "COD_TIME_SOLICITANTE," & _
                                "DAT_CTR_INCLUSAO," & _
                                "NOM_CTR_ACESSO," & _
                                "NOM_CTR_PROCESSO," & _
                                "DSC_MOTIVO_ALTERACAO," & _
                                "ind_finalizado" & _
                                ")VALUES (" & _
                                sDBQuote & "COD_JOGO," & _
                                sDBQuote & "DAT_JOGO," & _
                                sDBQuote & "DAT_JOGO_SUGERIDA," & _
                                sDBQuote & "COD_LOCAL_COMPETICAO," & _
                                sDBQuote & "COD_LOCAL_COMPETICAO_SUGERIDO," & _
                                sDBQuote & "IND_ACEITA_PROPOSTA," & _
                                sDBQuote & "DSC_MOTIVO_RECUSA_TIME," & _
                                sDBQuote & "IND_APROVA_FEDERACAO," & _
                                sDBQuote & "DSC_MOTIVO_RECUSA_FEDERACAO," & _
                                sDBQuote & "COD_TIME_SOLICITANTE," & _
                                sDBQuote & "DAT_CTR_INCLUSAO," & _
                                sDBQuote & "NOM_CTR_ACESSO," & _
                                sDBQuote & "NOM_CTR_PROCESSO," & _
                                sDBQuote & "DSC_MOTIVO_ALTERACAO," & _
                                sDBQuote & "ind_finalizado" & _
                                ");SELECT last_insert_rowid();"
                            .Parameters.Add(sDBQuote & "COD_MUDANCA_JOGO", DbType.Int32)
                        Else
                            ' Every column is rewritten from the holder, not only the changed
                            ' ones, and the row is matched by PKCODMUDANCAJOGO.
                            .CommandText = "UPDATE MUDANCA_JOGO SET " & _
                                "COD_JOGO = " & sDBQuote & "COD_JOGO," & _
                                "DAT_JOGO = " & sDBQuote & "DAT_JOGO," & _
                                "DAT_JOGO_SUGERIDA = " & sDBQuote & "DAT_JOGO_SUGERIDA," & _
                                "COD_LOCAL_COMPETICAO = " & sDBQuote & "COD_LOCAL_COMPETICAO," & _
                                "COD_LOCAL_COMPETICAO_SUGERIDO = " & sDBQuote & "COD_LOCAL_COMPETICAO_SUGERIDO," & _
                                "IND_ACEITA_PROPOSTA = " & sDBQuote & "IND_ACEITA_PROPOSTA," & _
                                "DSC_MOTIVO_RECUSA_TIME = " & sDBQuote & "DSC_MOTIVO_RECUSA_TIME," & _
                                "IND_APROVA_FEDERACAO = " & sDBQuote & "IND_APROVA_FEDERACAO," & _
                                "DSC_MOTIVO_RECUSA_FEDERACAO = " & sDBQuote & "DSC_MOTIVO_RECUSA_FEDERACAO," & _
                                "COD_TIME_SOLICITANTE = " & sDBQuote & "COD_TIME_SOLICITANTE," & _
                                "DAT_CTR_INCLUSAO = " & sDBQuote & "DAT_CTR_INCLUSAO," & _
                                "NOM_CTR_ACESSO = " & sDBQuote & "NOM_CTR_ACESSO," & _
                                "NOM_CTR_PROCESSO = " & sDBQuote & "NOM_CTR_PROCESSO," & _
                                "DSC_MOTIVO_ALTERACAO = " & sDBQuote & "DSC_MOTIVO_ALTERACAO," & _
                                "ind_finalizado = " & sDBQuote & "ind_finalizado " & _
                                "WHERE COD_MUDANCA_JOGO  = " & sDBQuote & "COD_MUDANCA_JOGO"
                            .Parameters.Add(sDBQuote & "COD_MUDANCA_JOGO", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(sDBQuote & "COD_MUDANCA_JOGO").Value = item.PKCODMUDANCAJOGO
                        End If
                        ' An Integer of 0, a Date equal to Date.MinValue and an empty string are
                        ' all sent as DBNull, so CODJOGO = 0 stores NULL, not 0. VB string
                        ' equality treats Nothing as equal to String.Empty, so a Nothing string is
                        ' also sent as NULL.
                        .Parameters.Add(sDBQuote & "COD_JOGO", DbType.Int32).Value = IIf(item.CODJOGO = 0, DBNull.Value, item.CODJOGO)
                        .Parameters.Add(sDBQuote & "DAT_JOGO", DbType.DateTime).Value = IIf(item.DATJOGO = Date.MinValue, DBNull.Value, item.DATJOGO)
                        .Parameters.Add(sDBQuote & "DAT_JOGO_SUGERIDA", DbType.DateTime).Value = IIf(item.DATJOGOSUGERIDA = Date.MinValue, DBNull.Value, item.DATJOGOSUGERIDA)
                        .Parameters.Add(sDBQuote & "COD_LOCAL_COMPETICAO", DbType.Int32).Value = IIf(item.CODLOCALCOMPETICAO = 0, DBNull.Value, item.CODLOCALCOMPETICAO)
                        .Parameters.Add(sDBQuote & "COD_LOCAL_COMPETICAO_SUGERIDO", DbType.Int32).Value = IIf(item.CODLOCALCOMPETICAOSUGERIDO = 0, DBNull.Value, item.CODLOCALCOMPETICAOSUGERIDO)
                        ' Booleans have no NULL mapping, so False is written as False.
                        .Parameters.Add(sDBQuote & "IND_ACEITA_PROPOSTA", DbType.Boolean).Value = item.INDACEITAPROPOSTA
                        .Parameters.Add(sDBQuote & "DSC_MOTIVO_RECUSA_TIME", DbType.String, 80).Value = IIf(item.DSCMOTIVORECUSATIME = String.Empty, DBNull.Value, item.DSCMOTIVORECUSATIME)
                        'verifica o valor bit
                        .Parameters.Add(sDBQuote & "IND_APROVA_FEDERACAO", DbType.Boolean).Value = item.INDAPROVAFEDERACAO
                        .Parameters.Add(sDBQuote & "DSC_MOTIVO_RECUSA_FEDERACAO", DbType.String, 80).Value = IIf(item.DSCMOTIVORECUSAFEDERACAO = String.Empty, DBNull.Value, item.DSCMOTIVORECUSAFEDERACAO)
                        .Parameters.Add(sDBQuote & "COD_TIME_SOLICITANTE", DbType.Int32).Value = IIf(item.CODTIMESOLICITANTE = 0, DBNull.Value, item.CODTIMESOLICITANTE)
                        .Parameters.Add(sDBQuote & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(item.DATCTRINCLUSAO = Date.MinValue, DBNull.Value, item.DATCTRINCLUSAO)
                        .Parameters.Add(sDBQuote & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(item.NOMCTRACESSO = String.Empty, DBNull.Value, item.NOMCTRACESSO)
                        .Parameters.Add(sDBQuote & "NOM_CTR_PROCESSO", DbType.String, 40).Value = IIf(item.NOMCTRPROCESSO = String.Empty, DBNull.Value, item.NOMCTRPROCESSO)
                        .Parameters.Add(sDBQuote & "DSC_MOTIVO_ALTERACAO", DbType.String, 80).Value = IIf(item.DSCMOTIVOALTERACAO = String.Empty, DBNull.Value, item.DSCMOTIVOALTERACAO)
                        'verifica o valor bit
                        .Parameters.Add(sDBQuote & "ind_finalizado", DbType.Boolean).Value = item.indfinalizado
                    ' Delete needs only the key; the holder's other fields are ignored.
                    Case MConfig.enumDBStatus.Delete
                        'elimina os dados
                        .CommandText = "DELETE FROM MUDANCA_JOGO " & _
                            "WHERE COD_MUDANCA_JOGO = " & sDBQuote & "COD_MUDANCA_JOGO"
                        .Parameters.Add(sDBQuote & "COD_MUDANCA_JOGO", DbType.Int32).Value = item.PKCODMUDANCAJOGO
                End Select
            End With
            'executa o comando
            Dim iNovaChave As Integer = ADados.ExecuteCommand(objCommand, Data.CommandType.Text)
            ' The key is set while Status is still Add, so the property setter does not promote it
            ' to Edit. The line after this block then clears Status. Swapping these two steps
            ' would leave a freshly inserted row marked Edit.
            If item.Status = MConfig.enumDBStatus.Add Then
                item.PKCODMUDANCAJOGO = iNovaChave
            End If
            ' After this, a second Submit with the same list sends nothing for this item; a
            ' deleted item still keeps its field values in memory.
            item.Status = MConfig.enumDBStatus.NoChange
        Next
    End Sub
    ''' <summary>
    ''' Picks one of two modes from the name of the caller's first parameter, read off the call
    ''' stack. When the caller is the GetDetail overload taking sWhere, each row becomes a new
    ''' holder in the returned list. Otherwise every row is loaded into Me and Nothing is returned,
    ''' so with several rows Me ends up holding the last one.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csMudancaJogoFields)
        ' GetFrame(1) is the immediate caller. Renaming that parameter of GetDetail, or calling
        ' this method from another method whose first parameter is named sWhere, changes which
        ' mode runs.
        Dim blnTemp As Boolean = (New Diagnostics.StackTrace(True).GetFrame(1).GetMethod().GetParameters()(0).Name = "sWhere")
        Dim lstMudancaJogo As List(Of csMudancaJogoFields) = Nothing
        If blnTemp Then
            lstMudancaJogo = New List(Of csMudancaJogoFields)()
        End If
        Dim csTemp As csMudancaJogoFields
        For Each row As DataRow In dtbAtualiza.Rows
            If blnTemp Then
                csTemp = New csMudancaJogoFields()
            Else
                csTemp = Me
            End If
            ' LimpaVar resets the fields and sets Status to Add, so the property setters below do
            ' not flip it to Edit. Status is set to NoChange only after the whole row is loaded.
            csTemp.LimpaVar()
            With row
                ' NULL columns become 0 or Date.MinValue, the same values Submit turns back into
                ' NULL.
                csTemp.PKCODMUDANCAJOGO = CInt(IIf(row("COD_MUDANCA_JOGO") Is DBNull.Value, 0, row("COD_MUDANCA_JOGO")))
                csTemp.CODJOGO = CInt(IIf(row("COD_JOGO") Is DBNull.Value, 0, row("COD_JOGO")))
                csTemp.DATJOGO = CDate(IIf(row("DAT_JOGO") Is DBNull.Value, Date.MinValue, row("DAT_JOGO")))
                csTemp.DATJOGOSUGERIDA = CDate(IIf(row("DAT_JOGO_SUGERIDA") Is DBNull.Value, Date.MinValue, row("DAT_JOGO_SUGERIDA")))
                csTemp.CODLOCALCOMPETICAO = CInt(IIf(row("COD_LOCAL_COMPETICAO") Is DBNull.Value, 0, row("COD_LOCAL_COMPETICAO")))
                csTemp.CODLOCALCOMPETICAOSUGERIDO = CInt(IIf(row("COD_LOCAL_COMPETICAO_SUGERIDO") Is DBNull.Value, 0, row("COD_LOCAL_COMPETICAO_SUGERIDO")))
                ' Appending "" turns DBNull into an empty string. For the Boolean properties, VB
                ' converts the resulting text to Boolean on assignment.
                csTemp.INDACEITAPROPOSTA = row("IND_ACEITA_PROPOSTA") & ""
                csTemp.DSCMOTIVORECUSATIME = row("DSC_MOTIVO_RECUSA_TIME") & ""
                csTemp.INDAPROVAFEDERACAO = row("IND_APROVA_FEDERACAO") & ""
                csTemp.DSCMOTIVORECUSAFEDERACAO = row("DSC_MOTIVO_RECUSA_FEDERACAO") & ""
                csTemp.CODTIMESOLICITANTE = CInt(IIf(row("COD_TIME_SOLICITANTE") Is DBNull.Value, 0, row("COD_TIME_SOLICITANTE")))
                csTemp.DATCTRINCLUSAO = CDate(IIf(row("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, row("DAT_CTR_INCLUSAO")))
                csTemp.NOMCTRACESSO = row("NOM_CTR_ACESSO") & ""
                csTemp.NOMCTRPROCESSO = row("NOM_CTR_PROCESSO") & ""
                csTemp.DSCMOTIVOALTERACAO = row("DSC_MOTIVO_ALTERACAO") & ""
                csTemp.indfinalizado = row("ind_finalizado") & ""
                csTemp.Status = MConfig.enumDBStatus.NoChange
            End With
            If blnTemp Then lstMudancaJogo.Add(csTemp)
        Next
        Return lstMudancaJogo
    End Function
    ''' <summary>
    ''' Loads the row with this key into Me. If no row matches, the loop in AtualizaCampos never
    ''' runs and this object keeps its earlier values and Status.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODMUDANCAJOGO As Integer)
        ' The key is an Integer, so the concatenated text consists only of digits and an optional
        ' minus sign.
        Dim sSQL As String = "select * from mudanca_jogo where cod_mudanca_jogo = " & PKCODMUDANCAJOGO
        Dim dtbResultado As New DataTable
        dtbResultado = ADados.ConsultarSQL(sSQL)
        AtualizaCampos(dtbResultado)
    End Sub
    ''' <summary>
    ''' NoInlining keeps this method as its own stack frame, which AtualizaCampos relies on when it
    ''' reads its caller's parameter name.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csMudancaJogoFields)
        Dim sSQL As String = "select * from mudanca_jogo "
        If Trim(sWhere) <> String.Empty Then
            sSQL &= " where " & sWhere
        End If
        Dim dtbResultado As New DataTable
        dtbResultado = ADados.ConsultarSQL(sSQL)
        GetDetail = AtualizaCampos(dtbResultado)
        ' Ensures callers always receive a list, empty when no rows came back, rather than
        ' Nothing.
        If IsNothing(GetDetail) Then
            GetDetail = New List(Of csMudancaJogoFields)()
        End If
    End Function
End Class
