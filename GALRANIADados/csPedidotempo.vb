' Saves and loads records of a SQLite table that has a key and ten value columns, three of them
' dates, through DBAccess. Submit turns each pending record into an INSERT, UPDATE or DELETE
' chosen by its status, stores the returned integer as the key after an insert, and marks the
' record NoChange. GetDetail builds a SELECT, and AtualizaCampos copies the resulting rows either
' into this object or into new records. The stack inspection in AtualizaCampos picks between those
' targets by the caller's parameter name.
Imports GALRANIA.MConfig
Imports GALRANIA.UConfig
Imports System.Data.SQLite


''' <summary>
''' The object doubles as one record, and its methods also accept or return lists of plain records.
''' </summary>
Public Class csPedidotempo
    Inherits csPedidotempoFields
    Private ADados As DBAccess = New DBAccess

    Public Sub New()

    End Sub

    ''' <summary>
    ''' A one-element list lets single saves reuse the batch loop, which writes the new key and the
    ''' NoChange status back into this object.
    ''' </summary>
    Public Sub Submit()
        Me.Submit(New csPedidotempoFields() {Me}.ToList())
    End Sub

    Public Sub Submit(ByVal csFieldsClass As List(Of csPedidotempoFields))
        Dim Param As String = "@"
        For Each csFields In csFieldsClass
            ' Records at NoChange produce no command at all.
            If csFields.Status = enumDBStatus.NoChange Then Continue For
            Dim command As New SQLiteCommand
            With command
                Select Case csFields.Status

                    Case enumDBStatus.Add, enumDBStatus.Edit

                        ' The statement text differs for Add and Edit, but both bind the same ten
                        ' value parameters after this branch.
                        If csFields.Status = enumDBStatus.Add Then
                            .CommandText = "INSERT INTO pedido_tempo(" _
                                 & "COD_JOGO" _
                                 & ",COD_TIME" _
                                 & ",NUM_ETAPA" _
                                 & ",DAT_CTR_INCLUSAO" _
                                 & ",NOM_CTR_ACESSO" _
                                 & ",NOM_CTR_PROCESSO" _
                                 & ",QTD_PLACAR_EQUIPE_A" _
                                 & ",DAT_TEMPO_JOGO" _
                                 & ",QTD_PLACAR_EQUIPE_B" _
                                 & ",DAT_TEMPO_CORRIDO" _
                                 & ")VALUES (" _
                                 & Param & "COD_JOGO" _
                                 & "," & Param & "COD_TIME" _
                                 & "," & Param & "NUM_ETAPA" _
                                 & "," & Param & "DAT_CTR_INCLUSAO" _
                                 & "," & Param & "NOM_CTR_ACESSO" _
                                 & "," & Param & "NOM_CTR_PROCESSO" _
                                 & "," & Param & "QTD_PLACAR_EQUIPE_A" _
                                 & "," & Param & "DAT_TEMPO_JOGO" _
                                 & "," & Param & "QTD_PLACAR_EQUIPE_B" _
                                 & "," & Param & "DAT_TEMPO_CORRIDO" _
                                 & ");"
                            ' Ending the batch with this query makes the command yield the rowid
                            ' of the inserted row. The integer from ExecuteCommand is then taken
                            ' as the key.
                            .CommandText &= "SELECT last_insert_rowid();"
                            .Parameters.Add(Param & "COD_PEDIDO_TEMPO", DbType.Int32)
                        Else
                            .CommandText = "UPDATE pedido_tempo SET " _
                            & "COD_JOGO = " & Param & "COD_JOGO" _
                            & ",COD_TIME = " & Param & "COD_TIME" _
                            & ",NUM_ETAPA = " & Param & "NUM_ETAPA" _
                            & ",DAT_CTR_INCLUSAO = " & Param & "DAT_CTR_INCLUSAO" _
                            & ",NOM_CTR_ACESSO = " & Param & "NOM_CTR_ACESSO" _
                            & ",NOM_CTR_PROCESSO = " & Param & "NOM_CTR_PROCESSO" _
                            & ",QTD_PLACAR_EQUIPE_A = " & Param & "QTD_PLACAR_EQUIPE_A" _
                            & ",DAT_TEMPO_JOGO = " & Param & "DAT_TEMPO_JOGO" _
                            & ",QTD_PLACAR_EQUIPE_B = " & Param & "QTD_PLACAR_EQUIPE_B" _
                            & ",DAT_TEMPO_CORRIDO = " & Param & "DAT_TEMPO_CORRIDO" _
                            & " WHERE COD_PEDIDO_TEMPO = " & Param & "COD_PEDIDO_TEMPO"
                            ' The UPDATE matches on the key, so an edited record must still carry
                            ' the key it was loaded with.
                            .Parameters.Add(Param & "COD_PEDIDO_TEMPO", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(Param & "COD_PEDIDO_TEMPO").Value = csFields.PKCODPEDIDOTEMPO
                        End If

                        ' Each parameter name matches a placeholder in the statement text built
                        ' above, whichever branch ran.
                        .Parameters.Add(Param & "COD_JOGO", DbType.Int32).Value = csFields.CODJOGO
                        .Parameters.Add(Param & "COD_TIME", DbType.Int32).Value = csFields.CODTIME
                        .Parameters.Add(Param & "NUM_ETAPA", DbType.Int32).Value = csFields.NUMETAPA
                        .Parameters.Add(Param & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = csFields.DATCTRINCLUSAO
                        .Parameters.Add(Param & "NOM_CTR_ACESSO", DbType.String).Value = csFields.NOMCTRACESSO
                        .Parameters.Add(Param & "NOM_CTR_PROCESSO", DbType.String).Value = csFields.NOMCTRPROCESSO
                        .Parameters.Add(Param & "QTD_PLACAR_EQUIPE_A", DbType.Int32).Value = csFields.QTDPLACAREQUIPEA
                        .Parameters.Add(Param & "DAT_TEMPO_JOGO", DbType.DateTime).Value = csFields.DATTEMPOJOGO
                        .Parameters.Add(Param & "QTD_PLACAR_EQUIPE_B", DbType.Int32).Value = csFields.QTDPLACAREQUIPEB
                        .Parameters.Add(Param & "DAT_TEMPO_CORRIDO", DbType.DateTime).Value = csFields.DATTEMPOCORRIDO

                    Case enumDBStatus.Delete
                        .CommandText = "DELETE FROM pedido_tempo WHERE COD_PEDIDO_TEMPO = " & Param & "COD_PEDIDO_TEMPO"
                        .Parameters.Add(Param & "COD_PEDIDO_TEMPO", DbType.Int32).Value = csFields.PKCODPEDIDOTEMPO
                End Select
            End With
            ' One command per record, in list order.
            Dim iIDRetorno As Integer = ADados.ExecuteCommand(command, CommandType.Text)

            ' Checked before the reset below clears the Add flag. The key setter does not disturb
            ' Add, so the record still reaches NoChange afterwards.
            If csFields.Status = enumDBStatus.Add Then
                csFields.PKCODPEDIDOTEMPO = iIDRetorno
            End If
            ' Later Submits skip this record until one of its values is set again or its status is
            ' changed.
            csFields.Status = enumDBStatus.NoChange
        Next
    End Sub

    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csPedidotempoFields)
        ' If the caller's first parameter is named sWhere, the rows go into new records in a
        ' returned list. Otherwise they overwrite this object and the result is Nothing.
        Dim bReturnList As Boolean = (New System.Diagnostics.StackTrace(True).GetFrame(1).GetMethod().GetParameters()(0).Name = "sWhere")
        Dim csReturnList As List(Of csPedidotempoFields) = Nothing
        If bReturnList Then csReturnList = New List(Of csPedidotempoFields)

        For Each dtrLinha As DataRow In dtbAtualiza.Rows
            Dim csFields As csPedidotempoFields
            If bReturnList Then
                csFields = New csPedidotempoFields
            Else
                ' In the single-record path every row reuses this object, so with several rows
                ' only the last one remains.
                csFields = Me
            End If

            With dtrLinha
                ' Resets the record and sets Add before copying, so setters cannot promote the
                ' status and NULL columns keep the cleared values.
                csFields.LimpaVar()

                csFields.PKCODPEDIDOTEMPO = IIf(.Item("COD_PEDIDO_TEMPO") Is DBNull.Value, 0, .Item("COD_PEDIDO_TEMPO"))
                csFields.CODJOGO = IIf(.Item("COD_JOGO") Is DBNull.Value, 0, .Item("COD_JOGO"))
                csFields.CODTIME = IIf(.Item("COD_TIME") Is DBNull.Value, 0, .Item("COD_TIME"))
                csFields.NUMETAPA = IIf(.Item("NUM_ETAPA") Is DBNull.Value, 0, .Item("NUM_ETAPA"))
                csFields.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
                csFields.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
                csFields.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))
                csFields.QTDPLACAREQUIPEA = IIf(.Item("QTD_PLACAR_EQUIPE_A") Is DBNull.Value, 0, .Item("QTD_PLACAR_EQUIPE_A"))
                ' NULL dates become Date.MinValue, the same value LimpaVar uses, so a missing time
                ' and a cleared one are indistinguishable.
                csFields.DATTEMPOJOGO = IIf(.Item("DAT_TEMPO_JOGO") Is DBNull.Value, Date.MinValue, .Item("DAT_TEMPO_JOGO"))
                csFields.QTDPLACAREQUIPEB = IIf(.Item("QTD_PLACAR_EQUIPE_B") Is DBNull.Value, 0, .Item("QTD_PLACAR_EQUIPE_B"))
                csFields.DATTEMPOCORRIDO = IIf(.Item("DAT_TEMPO_CORRIDO") Is DBNull.Value, Date.MinValue, .Item("DAT_TEMPO_CORRIDO"))
                ' Forcing NoChange last keeps a loaded record from being written back by the next
                ' Submit.
                csFields.Status = enumDBStatus.NoChange
            End With

            If bReturnList Then csReturnList.Add(csFields)
        Next

        Return csReturnList
    End Function

    ''' <summary>
    ''' Loads into this object, and returns nothing to the caller. A key that matches no row leaves
    ''' the object unchanged, including its status.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODPEDIDOTEMPO As Integer)
        Dim strSQL As String
        Dim dtbAtualiza As DataTable

        ' The key is an Integer, so it is concatenated as plain digits, for example 42 gives
        ' "where cod_pedido_tempo = 42".
        strSQL = "select * from pedido_tempo where cod_pedido_tempo = " & PKCODPEDIDOTEMPO
        dtbAtualiza = New DataTable
        dtbAtualiza = ADados.ConsultarSQL(strSQL)

        AtualizaCampos(dtbAtualiza)
    End Sub

    ''' <summary>
    ''' GetDetail() with no arguments resolves to this overload and returns every row. The parameter
    ''' is still named sWhere when omitted, so the list path is taken, and NoInlining keeps this
    ''' frame visible to that check.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(Optional ByVal sWhere As String = "") As List(Of csPedidotempoFields)
        Dim strSQL As String
        Dim dtbAtualiza As DataTable
        Dim lstReturn As List(Of csPedidotempoFields)

        strSQL = "select * from pedido_tempo"
        ' Whitespace-only text counts as empty and adds no filter. Other text is inserted as
        ' written after WHERE.
        If Trim(sWhere) <> String.Empty Then strSQL &= " where " & sWhere
        dtbAtualiza = New DataTable
        dtbAtualiza = ADados.ConsultarSQL(strSQL)

        lstReturn = AtualizaCampos(dtbAtualiza)

        ' Only the single-record path returns Nothing. The guard makes sure a list, possibly
        ' empty, always comes back.
        If IsNothing(lstReturn) Then lstReturn = New List(Of csPedidotempoFields)

        Return lstReturn
    End Function

End Class
