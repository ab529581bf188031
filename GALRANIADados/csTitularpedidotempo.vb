' Reads and writes rows of the titular_pedido_tempo table in SQLite, reusing the inherited field
' container for each row. Submit walks a list of rows and picks INSERT, UPDATE or DELETE from each
' row's Status. It binds the values as named parameters, runs the command through DBAccess, stores
' the new key after an insert and resets the status to NoChange. Both GetDetail overloads run a
' SELECT and pass the resulting DataTable to AtualizaCampos. AtualizaCampos either fills this
' instance or builds new objects, depending on which overload called it. Loaded rows end at
' NoChange, so only rows changed afterwards are written back.
Imports System.Data.SQLite

Public Class csTitularpedidotempo
    Inherits csTitularpedidotempoFields

    Private ADados As New DBAccess

    Public Sub Submit()
        ' Wraps this instance in a one-item list, so a single save and a batch save share the same
        ' code path.
        Me.Submit(New List(Of csTitularpedidotempoFields) From {Me})
    End Sub

    Public Sub Submit(ByVal csFieldsClass As List(Of csTitularpedidotempoFields))
        Dim cmd As SQLiteCommand
        Dim vAux As String
        Dim iAux As Integer

        vAux = "@"

        For Each obj As csTitularpedidotempoFields In csFieldsClass
            ' Rows with no pending change get no command and no database round trip.
            If obj.Status = MConfig.enumDBStatus.NoChange Then Continue For
            cmd = New SQLiteCommand
            With cmd
                Select Case obj.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        If obj.Status = MConfig.enumDBStatus.Add Then
                            .CommandText = "INSERT INTO titular_pedido_tempo(COD_PEDIDO_TEMPO,COD_ESCALACAO_JOGO,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO,NOM_CTR_PROCESSO)VALUES (" & vAux & "COD_PEDIDO_TEMPO," & vAux & "COD_ESCALACAO_JOGO," & vAux & "DAT_CTR_INCLUSAO," & vAux & "NOM_CTR_ACESSO," & vAux & "NOM_CTR_PROCESSO);"
                            ' Appends a second statement that returns the rowid just generated,
                            ' giving the caller the new row's key from the same command.
                            .CommandText += "SELECT last_insert_rowid();"
                            .Parameters.Add(vAux & "COD_TITULAR_PEDIDO_TEMPO", DbType.Int32)
                        Else
                            .CommandText = "UPDATE titular_pedido_tempo SET COD_PEDIDO_TEMPO = " & vAux & "COD_PEDIDO_TEMPO,COD_ESCALACAO_JOGO = " & vAux & "COD_ESCALACAO_JOGO,DAT_CTR_INCLUSAO = " & vAux & "DAT_CTR_INCLUSAO,NOM_CTR_ACESSO = " & vAux & "NOM_CTR_ACESSO,NOM_CTR_PROCESSO = " & vAux & "NOM_CTR_PROCESSO WHERE COD_TITULAR_PEDIDO_TEMPO = " & vAux & "COD_TITULAR_PEDIDO_TEMPO"
                            ' The key is bound only for the WHERE clause, so an update never
                            ' changes the key column itself.
                            .Parameters.Add(vAux & "COD_TITULAR_PEDIDO_TEMPO", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(vAux & "COD_TITULAR_PEDIDO_TEMPO").Value = obj.PKCODTITULARPEDIDOTEMPO
                        End If
                        ' These five parameters are common to INSERT and UPDATE, so they are added
                        ' once after the branch.
                        .Parameters.Add(vAux & "COD_PEDIDO_TEMPO", DbType.Int32).Value = obj.CODPEDIDOTEMPO
                        .Parameters.Add(vAux & "COD_ESCALACAO_JOGO", DbType.Int32).Value = obj.CODESCALACAOJOGO
                        .Parameters.Add(vAux & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = obj.DATCTRINCLUSAO
                        .Parameters.Add(vAux & "NOM_CTR_ACESSO", DbType.String).Value = obj.NOMCTRACESSO
                        .Parameters.Add(vAux & "NOM_CTR_PROCESSO", DbType.String).Value = obj.NOMCTRPROCESSO
                    Case MConfig.enumDBStatus.Delete
                        .CommandText = "DELETE FROM titular_pedido_tempo WHERE COD_TITULAR_PEDIDO_TEMPO = " & vAux & "COD_TITULAR_PEDIDO_TEMPO"
                        .Parameters.Add(vAux & "COD_TITULAR_PEDIDO_TEMPO", DbType.Int32).Value = obj.PKCODTITULARPEDIDOTEMPO
                End Select
            End With
            iAux = ADados.ExecuteCommand(cmd, CommandType.Text)
            ' Status is still Add at this point, so this check must run before the reset below.
            ' Assigning the key through its setter leaves Add unchanged, because the setter only
            ' converts NoChange.
            If obj.Status = MConfig.enumDBStatus.Add Then obj.PKCODTITULARPEDIDOTEMPO = iAux
            ' Deleted rows also end at NoChange and stay in the caller's list, so submitting them
            ' again does nothing.
            obj.Status = MConfig.enumDBStatus.NoChange
        Next
    End Sub

#Region " Table fields "
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csTitularpedidotempoFields)
        Dim objRow As DataRow
        Dim objCurr As csTitularpedidotempoFields
        Dim retorno As List(Of csTitularpedidotempoFields)

        ' Reads the name of the caller's first parameter from the stack. Only the list overload of
        ' GetDetail names it sWhere, so renaming that parameter would switch this method to
        ' filling Me instead.
        Dim bAchou As Boolean = (New StackTrace(True)).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere"
        ' When Me is filled instead, retorno is never created and the function returns Nothing.
        If bAchou Then retorno = New List(Of csTitularpedidotempoFields)

        For Each objRow In dtbAtualiza.Rows

            If bAchou Then
                objCurr = New csTitularpedidotempoFields
            Else
                ' If several rows come back while filling Me, each row overwrites the previous
                ' one, so the last row wins.
                objCurr = Me
            End If
            objCurr.LimpaVar()
            With objRow

                ' IIf evaluates both branches before choosing one. A database null becomes 0, an
                ' empty string or the default Date, matching the values LimpaVar uses.
                objCurr.PKCODTITULARPEDIDOTEMPO = IIf(.Item("COD_TITULAR_PEDIDO_TEMPO") Is DBNull.Value, 0, .Item("COD_TITULAR_PEDIDO_TEMPO"))
                objCurr.CODPEDIDOTEMPO = IIf(.Item("COD_PEDIDO_TEMPO") Is DBNull.Value, 0, .Item("COD_PEDIDO_TEMPO"))
                objCurr.CODESCALACAOJOGO = IIf(.Item("COD_ESCALACAO_JOGO") Is DBNull.Value, 0, .Item("COD_ESCALACAO_JOGO"))
                objCurr.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, #12:00:00 AM#, .Item("DAT_CTR_INCLUSAO"))
                objCurr.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
                objCurr.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))

                objCurr.Status = MConfig.enumDBStatus.NoChange
            End With
            If bAchou Then retorno.Add(objCurr)
        Next
        Return retorno
    End Function
#End Region

#Region " Get Detail "
    Public Sub GetDetail(ByVal PKCODTITULARPEDIDOTEMPO As Integer)
        Dim sSql As String = "select * from titular_pedido_tempo where cod_titular_pedido_tempo = " & PKCODTITULARPEDIDOTEMPO
        Dim dt As New DataTable
        dt = ADados.ConsultarSQL(sSql)
        ' The returned list is ignored because this overload fills the current instance. If no row
        ' matches, the fields keep their previous values.
        AtualizaCampos(dt)
    End Sub

    ''' <summary>
    ''' NoInlining keeps this method as its own stack frame, which the caller check in
    ''' AtualizaCampos depends on.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csTitularpedidotempoFields)
        Dim sSql As String
        sSql = "select * from titular_pedido_tempo"
        ' sWhere is appended as raw SQL, and a blank or whitespace-only value returns every row.
        ' For example, "COD_PEDIDO_TEMPO = 5" produces "select * from titular_pedido_tempo where
        ' COD_PEDIDO_TEMPO = 5".
        If Trim(sWhere) <> String.Empty Then sSql += " where " & sWhere

        Dim dt As New DataTable
        dt = ADados.ConsultarSQL(sSql)
        Dim AS_Detail As List(Of csTitularpedidotempoFields) = AtualizaCampos(dt)
        ' Guarantees callers a list, empty when nothing matched, and never Nothing.
        If IsNothing(AS_Detail) Then AS_Detail = New List(Of csTitularpedidotempoFields)
        Return AS_Detail
    End Function

#End Region

End Class
