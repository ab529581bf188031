' Loads and saves funcao_oficial rows through SQLite, adding database access to the fields class.
' Submit issues one INSERT, UPDATE or DELETE for each record whose status is not NoChange, stores
' the returned value as the key of inserted records, and then marks each record NoChange.
' GetDetail builds a select, optionally filtered, and passes the DataTable to AtualizaCampos.
' AtualizaCampos fills this instance when the key overload calls it and builds a list of new
' objects when the sWhere overload calls it. Reading turns NULL columns into empty defaults, while
' writing sends every value exactly as it is.
Imports System.Data.SQLite
Public Class csFuncaooficial
    Inherits csFuncaooficialFields

#Region " Campos Public "

    Private ADados As DBAccess

    Sub New()
        ADados = New DBAccess()
    End Sub

#End Region

#Region " Metodos Public "

    Public Sub Submit()
        Dim sDB(0) As csFuncaooficialFields
        sDB(0) = Me
        Submit(sDB.ToList)
    End Sub

    Public Sub Submit(ByVal csFieldsClass As List(Of csFuncaooficialFields))

        Dim SQL As SQLiteCommand
        Dim sParSeparator As String = "@"
        For Each sField As csFuncaooficialFields In csFieldsClass
            ' Records in NoChange get no command. If ExecuteCommand throws, the records before it
            ' are already NoChange, while the failing one and those after it keep their status.
            If sField.Status = MConfig.enumDBStatus.NoChange Then Continue For
            SQL = New SQLiteCommand()
            With SQL
                Select Case sField.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        If sField.Status = MConfig.enumDBStatus.Add Then
                            .CommandText = "INSERT INTO funcao_oficial(" & _
                                           "NOM_FUNCAO_OFICIAL," & _
                                           "DAT_CTR_INCLUSAO," & _
                                           "NOM_CTR_ACESSO," & _
                                           "NOM_CTR_PROCESSO," & _
                                           "NUM_PRIORIDADE_OFICIAL," & _
                                           "IND_ARBITRO," & _
                                           "COD_MODALIDADE_ESPORTIVA)" & _
                                           "VALUES (" & _
                                           sParSeparator & "NOM_FUNCAO_OFICIAL," & _
                                           sParSeparator & "DAT_CTR_INCLUSAO," & _
                                           sParSeparator & "NOM_CTR_ACESSO," & _
                                           sParSeparator & "NOM_CTR_PROCESSO," & _
                                           sParSeparator & "NUM_PRIORIDADE_OFICIAL," & _
                                           sParSeparator & "IND_ARBITRO," & _
                                           sParSeparator & "COD_MODALIDADE_ESPORTIVA);"
                            ' This select makes the statement produce the id SQLite assigned to
                            ' the new row, which the Add branch below stores as the key.
                            .CommandText &= "SELECT last_insert_rowid();"
                            .Parameters.Add(sParSeparator & "COD_FUNCAO_OFICIAL", DbType.Int32)
                        Else
                            .CommandText = "UPDATE funcao_oficial SET " & _
                                           "NOM_FUNCAO_OFICIAL = " & sParSeparator & "NOM_FUNCAO_OFICIAL," & _
                                           "DAT_CTR_INCLUSAO = " & sParSeparator & "DAT_CTR_INCLUSAO," & _
                                           "NOM_CTR_ACESSO = " & sParSeparator & "NOM_CTR_ACESSO," & _
                                           "NOM_CTR_PROCESSO = " & sParSeparator & "NOM_CTR_PROCESSO," & _
                                           "NUM_PRIORIDADE_OFICIAL = " & sParSeparator & "NUM_PRIORIDADE_OFICIAL," & _
                                           "IND_ARBITRO = " & sParSeparator & "IND_ARBITRO," & _
                                           "COD_MODALIDADE_ESPORTIVA = " & sParSeparator & "COD_MODALIDADE_ESPORTIVA" & _
                                           " WHERE COD_FUNCAO_OFICIAL = " & sParSeparator & "COD_FUNCAO_OFICIAL"
                            .Parameters.Add(sParSeparator & "COD_FUNCAO_OFICIAL", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(sParSeparator & "COD_FUNCAO_OFICIAL").Value = sField.PKCODFUNCAOOFICIAL
                        End If
                        ' Values are sent with no empty-to-NULL step, so an empty string is
                        ' written as empty text and DateTime.MinValue as that date.
                        .Parameters.Add(sParSeparator & "NOM_FUNCAO_OFICIAL", DbType.String).Value = sField.NOMFUNCAOOFICIAL
                        .Parameters.Add(sParSeparator & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = sField.DATCTRINCLUSAO
                        .Parameters.Add(sParSeparator & "NOM_CTR_ACESSO", DbType.String).Value = sField.NOMCTRACESSO
                        .Parameters.Add(sParSeparator & "NOM_CTR_PROCESSO", DbType.String).Value = sField.NOMCTRPROCESSO
                        .Parameters.Add(sParSeparator & "NUM_PRIORIDADE_OFICIAL", DbType.Int32).Value = sField.NUMPRIORIDADEOFICIAL
                        .Parameters.Add(sParSeparator & "IND_ARBITRO", DbType.Boolean).Value = sField.INDARBITRO
                        .Parameters.Add(sParSeparator & "COD_MODALIDADE_ESPORTIVA", DbType.Int32).Value = sField.CODMODALIDADEESPORTIVA
                    Case MConfig.enumDBStatus.Delete
                        .CommandText = "DELETE FROM funcao_oficial WHERE COD_FUNCAO_OFICIAL = " & sParSeparator & "COD_FUNCAO_OFICIAL"
                        .Parameters.Add(sParSeparator & "COD_FUNCAO_OFICIAL", DbType.Int32).Value = sField.PKCODFUNCAOOFICIAL
                End Select
            End With
            Dim iNumRowsAffected As Integer = ADados.ExecuteCommand(SQL, Data.CommandType.Text)
            If sField.Status = MConfig.enumDBStatus.Add Then
                ' For an Add, ExecuteCommand's return value becomes the key. Updates and deletes
                ' ignore it.
                sField.PKCODFUNCAOOFICIAL = iNumRowsAffected
            End If
            ' From here on, a further Submit skips this record until a setter, LimpaVar or
            ' DeleteRecord changes its status again.
            sField.Status = MConfig.enumDBStatus.NoChange
        Next
    End Sub

#End Region

#Region " Metodos Private "

    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csFuncaooficialFields)
        ' The frame one level up is the calling GetDetail. If its first parameter is named sWhere,
        ' a new object per row is collected into a returned list. Otherwise every row is written
        ' into this instance and Nothing is returned, so the last row wins, and with no rows the
        ' instance keeps its previous values and status.
        Dim isListValue As Boolean = (New StackTrace(True)).GetFrame(1).GetMethod.GetParameters()(0).Name = "sWhere"
        AtualizaCampos = Nothing
        If isListValue Then
            AtualizaCampos = New List(Of csFuncaooficialFields)()
        End If
        Dim fCampo As csFuncaooficialFields
        For Each dtrAtualiza As DataRow In dtbAtualiza.Rows
            If isListValue Then
                fCampo = New csFuncaooficialFields()
            Else
                fCampo = Me
            End If
            fCampo.LimpaVar()
            With dtrAtualiza
                fCampo.PKCODFUNCAOOFICIAL = IIf(.Item("COD_FUNCAO_OFICIAL") Is DBNull.Value, 0, .Item("COD_FUNCAO_OFICIAL"))
                ' Each NULL column becomes the same default LimpaVar sets, so a record loaded with
                ' NULLs reads like an unfilled one.
                fCampo.NOMFUNCAOOFICIAL = IIf(.Item("NOM_FUNCAO_OFICIAL") Is DBNull.Value, String.Empty, .Item("NOM_FUNCAO_OFICIAL"))
                fCampo.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, DateTime.MinValue, .Item("DAT_CTR_INCLUSAO"))
                fCampo.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
                fCampo.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))
                fCampo.NUMPRIORIDADEOFICIAL = IIf(.Item("NUM_PRIORIDADE_OFICIAL") Is DBNull.Value, 0, .Item("NUM_PRIORIDADE_OFICIAL"))
                fCampo.INDARBITRO = IIf(.Item("IND_ARBITRO") Is DBNull.Value, False, .Item("IND_ARBITRO"))
                fCampo.CODMODALIDADEESPORTIVA = IIf(.Item("COD_MODALIDADE_ESPORTIVA") Is DBNull.Value, 0, .Item("COD_MODALIDADE_ESPORTIVA"))
                ' This line must stay last. The setters above leave LimpaVar's Add untouched, but
                ' they would have promoted a NoChange set earlier to Edit.
                fCampo.Status = MConfig.enumDBStatus.NoChange
            End With
            If isListValue Then
                AtualizaCampos.Add(fCampo)
            End If
        Next
    End Function

#End Region

#Region " Metodos Refletidos "

    Public Sub GetDetail(ByVal PKCODFUNCAOOFICIAL As Int32)

        ' Key 12 gives "... where cod_funcao_oficial = 12". The rows fill this instance and
        ' nothing is returned.
        Dim sSQL As String = "select * from funcao_oficial where cod_funcao_oficial = " & PKCODFUNCAOOFICIAL
        Dim dtbDado As New DataTable
        dtbDado = ADados.ConsultarSQL(sSQL)
        AtualizaCampos(dtbDado)
    End Sub

    ''' <summary>
    ''' NoInlining keeps this overload as a separate stack frame, so AtualizaCampos can see its
    ''' sWhere parameter name.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(Optional ByVal sWhere As String = "") As List(Of csFuncaooficialFields)
        Dim sSQL As String = "select * from funcao_oficial"
        ' When the argument is omitted or blank, no where clause is added and every row is
        ' returned. Otherwise sWhere is appended as is, as the SQL condition.
        If Trim(sWhere) <> String.Empty Then
            sSQL += " where " & sWhere
        End If
        Dim dtbDado As New DataTable
        dtbDado = ADados.ConsultarSQL(sSQL)
        GetDetail = AtualizaCampos(dtbDado)
        ' Guarantees callers a list object, replacing a Nothing from AtualizaCampos' single-record
        ' mode with an empty list.
        If IsNothing(GetDetail) Then
            GetDetail = New List(Of csFuncaooficialFields)()
        End If
    End Function

#End Region

End Class
