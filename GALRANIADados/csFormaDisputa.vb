' Loads and saves FORMA_DISPUTA rows through SQLite, adding database access to the fields class.
' Submit walks the records in order and, according to each one's status, runs an INSERT that reads
' back the new row id, an UPDATE by key, a DELETE by key, or nothing, then marks the record
' NoChange. GetDetail runs a select and hands the DataTable to AtualizaCampos. AtualizaCampos
' either fills this instance or builds a new list, depending on which GetDetail overload called
' it. Empty strings and DateTime.MinValue are written as NULL and read back as those same empty
' values.
Imports System.Data.SQLite
Public Class csFormaDisputa
    Inherits csFormaDisputaFields

#Region " Campos Public "

    Private ADados As DBAccess

    Sub New()
        ADados = New DBAccess()
    End Sub

#End Region

#Region " Metodos Public "

    ''' <summary>
    ''' Saves only this object by wrapping it in a one-element list, so single and batch saves share
    ''' one code path.
    ''' </summary>
    Public Sub Submit()
        Dim sDB(0) As csFormaDisputaFields
        sDB(0) = Me
        Submit(sDB.ToList)
    End Sub

    Public Sub Submit(ByVal csFieldsClass As List(Of csFormaDisputaFields))

        Dim SQL As SQLiteCommand
        Dim sParSeparator As String = "@"
        For Each sField As csFormaDisputaFields In csFieldsClass
            ' Records in NoChange get no command. If ExecuteCommand throws, earlier records are
            ' already NoChange, while the current and later ones keep their status.
            If sField.Status = MConfig.enumDBStatus.NoChange Then Continue For
            SQL = New SQLiteCommand()
            With SQL
                Select Case sField.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        If sField.Status = MConfig.enumDBStatus.Add Then
                            ' The trailing SELECT last_insert_rowid() makes the statement yield
                            ' the id SQLite generated for the new row, and that is the value
                            ' stored as the key below.
                            .CommandText = "INSERT INTO FORMA_DISPUTA (" & _
                                           "NOM_FORMA_DISPUTA," & _
                                           "DAT_CTR_INCLUSAO," & _
                                           "NOM_CTR_ACESSO," & _
                                           "NOM_CTR_PROCESSO)" & _
                                           "VALUES (" & _
                                           sParSeparator & "NOM_FORMA_DISPUTA," & _
                                           sParSeparator & "DAT_CTR_INCLUSAO," & _
                                           sParSeparator & "NOM_CTR_ACESSO," & _
                                           sParSeparator & "NOM_CTR_PROCESSO);SELECT last_insert_rowid();"
                            .Parameters.Add(sParSeparator & "COD_FORMA_DISPUTA", DbType.Int32)
                        Else
                            .CommandText = "UPDATE FORMA_DISPUTA SET " & _
                                           "NOM_FORMA_DISPUTA = " & sParSeparator & "NOM_FORMA_DISPUTA," & _
                                           "DAT_CTR_INCLUSAO = " & sParSeparator & "DAT_CTR_INCLUSAO," & _
                                           "NOM_CTR_ACESSO = " & sParSeparator & "NOM_CTR_ACESSO," & _
                                           "NOM_CTR_PROCESSO = " & sParSeparator & "NOM_CTR_PROCESSO" & _
                                           " WHERE COD_FORMA_DISPUTA  = " & sParSeparator & "COD_FORMA_DISPUTA"
                            .Parameters.Add(sParSeparator & "COD_FORMA_DISPUTA", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(sParSeparator & "COD_FORMA_DISPUTA").Value = sField.PKCODFORMADISPUTA
                        End If
                        ' IIf maps an empty name to NULL. In Visual Basic, comparing Nothing with
                        ' String.Empty gives True, so a Nothing name is also written as NULL.
                        .Parameters.Add(sParSeparator & "NOM_FORMA_DISPUTA", DbType.String, 80).Value = IIf(sField.NOMFORMADISPUTA = String.Empty, DBNull.Value, sField.NOMFORMADISPUTA)
                        .Parameters.Add(sParSeparator & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(sField.DATCTRINCLUSAO = DateTime.MinValue, DBNull.Value, sField.DATCTRINCLUSAO)
                        .Parameters.Add(sParSeparator & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(sField.NOMCTRACESSO = String.Empty, DBNull.Value, sField.NOMCTRACESSO)
                        .Parameters.Add(sParSeparator & "NOM_CTR_PROCESSO", DbType.String, 80).Value = IIf(sField.NOMCTRPROCESSO = String.Empty, DBNull.Value, sField.NOMCTRPROCESSO)
                    Case MConfig.enumDBStatus.Delete
                        .CommandText = "DELETE FROM FORMA_DISPUTA WHERE COD_FORMA_DISPUTA = " & sParSeparator & "COD_FORMA_DISPUTA"
                        .Parameters.Add(sParSeparator & "COD_FORMA_DISPUTA", DbType.Int32).Value = sField.PKCODFORMADISPUTA
                End Select
            End With
            Dim iNovaChave As Integer = ADados.ExecuteCommand(SQL, Data.CommandType.Text)
            ' Only inserts use the returned value, taking it as the new key. For updates and
            ' deletes it is ignored and the key stays as set.
            If sField.Status = MConfig.enumDBStatus.Add Then
                sField.PKCODFORMADISPUTA = iNovaChave
            End If
            sField.Status = MConfig.enumDBStatus.NoChange
        Next
    End Sub

#End Region

#Region " Metodos Private "

    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csFormaDisputaFields)
        ' Chooses its mode by inspecting the caller one frame up. If that caller's first parameter
        ' is named sWhere, each row becomes a new object in a returned list. Otherwise each row
        ' overwrites this instance and Nothing is returned, so with several rows the last one
        ' wins, and with none this instance is left untouched.
        Dim isListValue As Boolean = (New StackTrace(True)).GetFrame(1).GetMethod.GetParameters()(0).Name = "sWhere"
        AtualizaCampos = Nothing
        If isListValue Then
            AtualizaCampos = New List(Of csFormaDisputaFields)()
        End If
        Dim fCampo As csFormaDisputaFields
        For Each dtrAtualiza As DataRow In dtbAtualiza.Rows
            If isListValue Then
                fCampo = New csFormaDisputaFields()
            Else
                fCampo = Me
            End If
            ' The setters below leave LimpaVar's Add status unchanged, and the final line sets
            ' NoChange. Setting NoChange any earlier would let those setters flip the status to
            ' Edit.
            fCampo.LimpaVar()
            With dtrAtualiza
                fCampo.PKCODFORMADISPUTA = IIf(.Item("COD_FORMA_DISPUTA") Is DBNull.Value, 0, .Item("COD_FORMA_DISPUTA"))
                ' Visual Basic's & treats DBNull as an empty string, so a NULL column comes back
                ' as String.Empty.
                fCampo.NOMFORMADISPUTA = .Item("NOM_FORMA_DISPUTA") & ""
                fCampo.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, DateTime.MinValue, .Item("DAT_CTR_INCLUSAO"))
                fCampo.NOMCTRACESSO = .Item("NOM_CTR_ACESSO") & ""
                fCampo.NOMCTRPROCESSO = .Item("NOM_CTR_PROCESSO") & ""
                fCampo.Status = MConfig.enumDBStatus.NoChange
            End With
            If isListValue Then
                AtualizaCampos.Add(fCampo)
            End If
        Next
    End Function

#End Region

#Region " Metodos Refletidos "

    ''' <summary>
    ''' The integer key is concatenated into the SQL, so 7 gives "... where cod_forma_disputa = 7".
    ''' The rows fill this instance, and AtualizaCampos' return value is ignored.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODFORMADISPUTA As Integer)

        Dim sSQL As String = "select * from forma_disputa where cod_forma_disputa = " & PKCODFORMADISPUTA
        Dim dtbDado As New DataTable
        dtbDado = ADados.ConsultarSQL(sSQL)
        AtualizaCampos(dtbDado)
    End Sub

    ''' <summary>
    ''' NoInlining keeps this method as its own stack frame, which AtualizaCampos relies on when it
    ''' reads the caller's parameter name.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csFormaDisputaFields)
        Dim sSQL As String = "select * from forma_disputa "
        ' sWhere is appended as raw SQL after "where", so it must be a complete condition. Blank
        ' or whitespace-only text returns every row.
        If Trim(sWhere) <> String.Empty Then
            sSQL += " where " & sWhere
        End If
        Dim dtbDado As New DataTable
        dtbDado = ADados.ConsultarSQL(sSQL)
        GetDetail = AtualizaCampos(dtbDado)
        If IsNothing(GetDetail) Then
            GetDetail = New List(Of csFormaDisputaFields)()
        End If
    End Function

#End Region

End Class
