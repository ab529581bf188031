' Reads and writes ETAPA rows in a SQLite database for objects that carry the csEtapaFields values
' and status flag. Submit walks a list and builds one parameterized INSERT, UPDATE or DELETE per
' record according to its Status. It runs each command through the DBAccess instance, then marks
' the record NoChange, copying back the returned key for inserts. GetDetail queries the table and
' hands the DataTable to AtualizaCampos, which either fills this object (lookup by key) or builds
' a new object per row (lookup by filter). AtualizaCampos picks between those modes by inspecting
' the calling method's first parameter name on the stack.
Imports System.Data.SQLite

Public Class csEtapa
    Inherits csEtapaFields
    ''' <summary>
    ''' Each csEtapa owns its own DBAccess, which both Submit and GetDetail use.
    ''' </summary>
    Private ADados As DBAccess = New DBAccess()


    ''' <summary>
    ''' Wraps this object in a one-element list so a single record takes the same path as a batch.
    ''' Afterwards its Status is NoChange and, if it was Add, PKCODETAPA holds the value returned by
    ''' the insert.
    ''' </summary>
    Public Sub Submit()
        Dim csFieldsClass(0) As csEtapaFields
        csFieldsClass(0) = Me
        Dim tmpList As List(Of csEtapaFields) = csFieldsClass.ToList()
        Submit(tmpList)
    End Sub
    ''' <summary>
    ''' Records are processed one at a time in list order, each with its own command and its own
    ''' ExecuteCommand call. If one fails part-way, earlier records are already written and already
    ''' reset to NoChange.
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csEtapaFields))
        Dim mCommand As SQLiteCommand
        ' Prefix shared by every placeholder in the SQL text and every parameter name; the two
        ' must match exactly, so changing it here changes both sides together.
        Dim InputParameter As String = "@"
        For Each MFieldsClass As csEtapaFields In csFieldsClass
            ' Unchanged records issue no command at all.
            If MFieldsClass.Status = MConfig.enumDBStatus.NoChange Then Continue For
            mCommand = Nothing
            mCommand = New SQLiteCommand()
            Select Case MFieldsClass.Status
                Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                    If MFieldsClass.Status = MConfig.enumDBStatus.Add Then
                        mCommand.CommandText = "INSERT INTO ETAPA(NUM_ETAPA,COD_JOGO,COD_TIME_SAQUE,COD_ATLETA_1A,COD_ATLETA_2A,COD_ATLETA_3A,COD_ATLETA_4A,COD_ATLETA_5A,COD_ATLETA_6A,DAT_INICIO,DAT_FIM,COD_ATLETA_1B,COD_ATLETA_2B,COD_ATLETA_3B,COD_ATLETA_4B,COD_ATLETA_5B,COD_ATLETA_6B,COD_TIME_A,COD_TIME_B,COD_TIME_ESQUERDA,COD_TIME_DIREITA,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO,NOM_CTR_PROCESSO,QTD_ACRESCIMO,DAT_ENTRADA_VISITANTE,DAT_ENTRADA_MANDANTE,QTD_ATRASO_MANDANTE,QTD_ATRASO_VISITANTE,QTD_ATRASO_INICIO)VALUES (" & InputParameter & "NUM_ETAPA," & InputParameter & "COD_JOGO," & InputParameter & "COD_TIME_SAQUE," & InputParameter & "COD_ATLETA_1A," & InputParameter & "COD_ATLETA_2A," & InputParameter & "COD_ATLETA_3A," & InputParameter & "COD_ATLETA_4A," & InputParameter & "COD_ATLETA_5A," & InputParameter & "COD_ATLETA_6A," & InputParameter & "DAT_INICIO," & InputParameter & "DAT_FIM," & InputParameter & "COD_ATLETA_1B," & InputParameter & "COD_ATLETA_2B," & InputParameter & "COD_ATLETA_3B," & InputParameter & "COD_ATLETA_4B," & InputParameter & "COD_ATLETA_5B," & InputParameter & "COD_ATLETA_6B," & InputParameter & "COD_TIME_A," & InputParameter & "COD_TIME_B," & InputParameter & "COD_TIME_ESQUERDA," & InputParameter & "COD_TIME_DIREITA," & InputParameter & "DAT_CTR_INCLUSAO," & InputParameter & "NOM_CTR_ACESSO," & InputParameter & "NOM_CTR_PROCESSO," & InputParameter & "QTD_ACRESCIMO," & InputParameter & "DAT_ENTRADA_VISITANTE," & InputParameter & "DAT_ENTRADA_MANDANTE," & InputParameter & "QTD_ATRASO_MANDANTE," & InputParameter & "QTD_ATRASO_VISITANTE," & InputParameter & "QTD_ATRASO_INICIO);"
                        ' The batch ends by selecting the key SQLite assigned to the new row; the
                        ' Add branch below stores ExecuteCommand's return value as PKCODETAPA.
                        mCommand.CommandText &= "SELECT last_insert_rowid();"
                        mCommand.Parameters.Add(InputParameter & "COD_ETAPA", DbType.Int32)
                    Else
                        ' The UPDATE writes every column, not only changed ones, keyed on
                        ' COD_ETAPA. The object must therefore hold the full current row (for
                        ' instance after GetDetail), or unloaded fields overwrite stored values
                        ' with their defaults.
                        mCommand.CommandText = "UPDATE ETAPA SET NUM_ETAPA = " & InputParameter & "NUM_ETAPA,COD_JOGO = " & InputParameter & "COD_JOGO,COD_TIME_SAQUE = " & InputParameter & "COD_TIME_SAQUE,COD_ATLETA_1A = " & InputParameter & "COD_ATLETA_1A,COD_ATLETA_2A = " & InputParameter & "COD_ATLETA_2A,COD_ATLETA_3A = " & InputParameter & "COD_ATLETA_3A,COD_ATLETA_4A = " & InputParameter & "COD_ATLETA_4A,COD_ATLETA_5A = " & InputParameter & "COD_ATLETA_5A,COD_ATLETA_6A = " & InputParameter & "COD_ATLETA_6A,DAT_INICIO = " & InputParameter & "DAT_INICIO,DAT_FIM = " & InputParameter & "DAT_FIM,COD_ATLETA_1B = " & InputParameter & "COD_ATLETA_1B,COD_ATLETA_2B = " & InputParameter & "COD_ATLETA_2B,COD_ATLETA_3B = " & InputParameter & "COD_ATLETA_3B,COD_ATLETA_4B = " & InputParameter & "COD_ATLETA_4B,COD_ATLETA_5B = " & InputParameter & "COD_ATLETA_5B,COD_ATLETA_6B = " & InputParameter & "COD_ATLETA_6B,COD_TIME_A = " & InputParameter & "COD_TIME_A,COD_TIME_B = " & InputParameter & "COD_TIME_B,COD_TIME_ESQUERDA = " & InputParameter & "COD_TIME_ESQUERDA,COD_TIME_DIREITA = " & InputParameter & "COD_TIME_DIREITA,DAT_CTR_INCLUSAO = " & InputParameter & "DAT_CTR_INCLUSAO,NOM_CTR_ACESSO = " & InputParameter & "NOM_CTR_ACESSO,NOM_CTR_PROCESSO = " & InputParameter & "NOM_CTR_PROCESSO,QTD_ACRESCIMO = " & InputParameter & "QTD_ACRESCIMO,DAT_ENTRADA_VISITANTE = " & InputParameter & "DAT_ENTRADA_VISITANTE,DAT_ENTRADA_MANDANTE = " & InputParameter & "DAT_ENTRADA_MANDANTE,QTD_ATRASO_MANDANTE = " & InputParameter & "QTD_ATRASO_MANDANTE,QTD_ATRASO_VISITANTE = " & InputParameter & "QTD_ATRASO_VISITANTE,QTD_ATRASO_INICIO = " & InputParameter & "QTD_ATRASO_INICIO WHERE COD_ETAPA = " & InputParameter & "COD_ETAPA"
                        mCommand.Parameters.Add(InputParameter & "COD_ETAPA", DbType.Int32).Direction = ParameterDirection.Input
                        mCommand.Parameters(InputParameter & "COD_ETAPA").Value = MFieldsClass.PKCODETAPA
                    End If

                    ' These parameters serve both INSERT and UPDATE, and each placeholder in
                    ' either statement needs a parameter with the same name here. Adding a column
                    ' means editing both SQL strings and this list.
                    mCommand.Parameters.Add(InputParameter & "NUM_ETAPA", DbType.Int32).Value = MFieldsClass.NUMETAPA
                    mCommand.Parameters.Add(InputParameter & "COD_JOGO", DbType.Int32).Value = MFieldsClass.CODJOGO
                    mCommand.Parameters.Add(InputParameter & "COD_TIME_SAQUE", DbType.Int32).Value = MFieldsClass.CODTIMESAQUE
                    mCommand.Parameters.Add(InputParameter & "COD_ATLETA_1A", DbType.Int32).Value = MFieldsClass.CODATLETA1A
                    mCommand.Parameters.Add(InputParameter & "COD_ATLETA_2A", DbType.Int32).Value = MFieldsClass.CODATLETA2A
                    mCommand.Parameters.Add(InputParameter & "COD_ATLETA_3A", DbType.Int32).Value = MFieldsClass.CODATLETA3A
                    mCommand.Parameters.Add(InputParameter & "COD_ATLETA_4A", DbType.Int32).Value = MFieldsClass.CODATLETA4A
                    mCommand.Parameters.Add(InputParameter & "COD_ATLETA_5A", DbType.Int32).Value = MFieldsClass.CODATLETA5A
                    mCommand.Parameters.Add(InputParameter & "COD_ATLETA_6A", DbType.Int32).Value = MFieldsClass.CODATLETA6A
                    mCommand.Parameters.Add(InputParameter & "DAT_INICIO", DbType.DateTime).Value = MFieldsClass.DATINICIO
                    mCommand.Parameters.Add(InputParameter & "DAT_FIM", DbType.DateTime).Value = MFieldsClass.DATFIM
                    mCommand.Parameters.Add(InputParameter & "COD_ATLETA_1B", DbType.Int32).Value = MFieldsClass.CODATLETA1B
                    mCommand.Parameters.Add(InputParameter & "COD_ATLETA_2B", DbType.Int32).Value = MFieldsClass.CODATLETA2B
                    mCommand.Parameters.Add(InputParameter & "COD_ATLETA_3B", DbType.Int32).Value = MFieldsClass.CODATLETA3B
                    mCommand.Parameters.Add(InputParameter & "COD_ATLETA_4B", DbType.Int32).Value = MFieldsClass.CODATLETA4B
                    mCommand.Parameters.Add(InputParameter & "COD_ATLETA_5B", DbType.Int32).Value = MFieldsClass.CODATLETA5B
                    mCommand.Parameters.Add(InputParameter & "COD_ATLETA_6B", DbType.Int32).Value = MFieldsClass.CODATLETA6B
                    mCommand.Parameters.Add(InputParameter & "COD_TIME_A", DbType.Int32).Value = MFieldsClass.CODTIMEA
                    mCommand.Parameters.Add(InputParameter & "COD_TIME_B", DbType.Int32).Value = MFieldsClass.CODTIMEB
                    mCommand.Parameters.Add(InputParameter & "COD_TIME_ESQUERDA", DbType.Int32).Value = MFieldsClass.CODTIMEESQUERDA
                    mCommand.Parameters.Add(InputParameter & "COD_TIME_DIREITA", DbType.Int32).Value = MFieldsClass.CODTIMEDIREITA
                    mCommand.Parameters.Add(InputParameter & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = MFieldsClass.DATCTRINCLUSAO
                    mCommand.Parameters.Add(InputParameter & "NOM_CTR_ACESSO", DbType.String).Value = MFieldsClass.NOMCTRACESSO
                    mCommand.Parameters.Add(InputParameter & "NOM_CTR_PROCESSO", DbType.String).Value = MFieldsClass.NOMCTRPROCESSO
                    mCommand.Parameters.Add(InputParameter & "QTD_ACRESCIMO", DbType.Int32).Value = MFieldsClass.QTDACRESCIMO
                    mCommand.Parameters.Add(InputParameter & "DAT_ENTRADA_VISITANTE", DbType.DateTime).Value = MFieldsClass.DATENTRADAVISITANTE
                    mCommand.Parameters.Add(InputParameter & "DAT_ENTRADA_MANDANTE", DbType.DateTime).Value = MFieldsClass.DATENTRADAMANDANTE
                    mCommand.Parameters.Add(InputParameter & "QTD_ATRASO_MANDANTE", DbType.Int32).Value = MFieldsClass.QTDATRASOMANDANTE
                    mCommand.Parameters.Add(InputParameter & "QTD_ATRASO_VISITANTE", DbType.Int32).Value = MFieldsClass.QTDATRASOVISITANTE
                    mCommand.Parameters.Add(InputParameter & "QTD_ATRASO_INICIO", DbType.Int32).Value = MFieldsClass.QTDATRASOINICIO
                ' Delete needs only the key; the other fields are ignored.
                Case MConfig.enumDBStatus.Delete
                    mCommand.CommandText = "DELETE FROM ETAPA WHERE COD_ETAPA = " & InputParameter & "COD_ETAPA"
                    mCommand.Parameters.Add(InputParameter & "COD_ETAPA", DbType.Int32).Value = MFieldsClass.PKCODETAPA
            End Select
            ' For an Edit or Delete the returned value stays in this local and is discarded; only
            ' an Add copies it into the object.
            Dim PKCODETAPA As Integer = ADados.ExecuteCommand(mCommand, CommandType.Text)
            If (MFieldsClass.Status = MConfig.enumDBStatus.Add) Then
                MFieldsClass.PKCODETAPA = PKCODETAPA
            End If
            ' Reset after each execution, so calling Submit again on the same list issues nothing
            ' for these records.
            MFieldsClass.Status = MConfig.enumDBStatus.NoChange
        Next
    End Sub
    ''' <summary>
    ''' Turns query rows into csEtapaFields objects in one of two modes. When called from
    ''' GetDetail(sWhere), it creates a new object per row and returns them as a list. Otherwise it
    ''' loads every row into Me in turn and returns Nothing. In that mode Me ends up holding the
    ''' last row and is left untouched when there are no rows.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csEtapaFields)
        ' Reads the caller's stack frame and checks whether that method's first parameter is named
        ' sWhere. This only works while the filtering GetDetail keeps that parameter name and is
        ' not inlined, which is why that overload carries NoInlining.
        Dim bWhere As Boolean = (New StackTrace(True).GetFrame(1).GetMethod.GetParameters()(0).Name = "sWhere")
        Dim csFieldsClass As List(Of csEtapaFields)
        Dim mFieldsClasse As csEtapaFields
        If (bWhere) Then csFieldsClass = New List(Of csEtapaFields)
        For Each mRow As DataRow In dtbAtualiza.Rows
            If (bWhere) Then
                mFieldsClasse = New csEtapaFields()
            Else
                mFieldsClasse = Me
            End If
            ' LimpaVar is called on each target before the row's columns are copied in.
            mFieldsClasse.LimpaVar()
            With (mRow)
                ' Each column maps a database null to a fallback: 0 for numbers, Nothing (the
                ' default Date) for dates and String.Empty for text. For example, a row with
                ' COD_ATLETA_1A null gives CODATLETA1A = 0. IIf evaluates both branches and
                ' returns Object, so the value is converted to the property type on assignment,
                ' and a column of an incompatible type would throw there.
                mFieldsClasse.PKCODETAPA = IIf(.Item("COD_ETAPA") Is DBNull.Value, 0, .Item("COD_ETAPA"))
                mFieldsClasse.NUMETAPA = IIf(.Item("NUM_ETAPA") Is DBNull.Value, 0, .Item("NUM_ETAPA"))
                mFieldsClasse.CODJOGO = IIf(.Item("COD_JOGO") Is DBNull.Value, 0, .Item("COD_JOGO"))
                mFieldsClasse.CODTIMESAQUE = IIf(.Item("COD_TIME_SAQUE") Is DBNull.Value, 0, .Item("COD_TIME_SAQUE"))
                mFieldsClasse.CODATLETA1A = IIf(.Item("COD_ATLETA_1A") Is DBNull.Value, 0, .Item("COD_ATLETA_1A"))
                mFieldsClasse.CODATLETA2A = IIf(.Item("COD_ATLETA_2A") Is DBNull.Value, 0, .Item("COD_ATLETA_2A"))
                mFieldsClasse.CODATLETA3A = IIf(.Item("COD_ATLETA_3A") Is DBNull.Value, 0, .Item("COD_ATLETA_3A"))
                mFieldsClasse.CODATLETA4A = IIf(.Item("COD_ATLETA_4A") Is DBNull.Value, 0, .Item("COD_ATLETA_4A"))
                mFieldsClasse.CODATLETA5A = IIf(.Item("COD_ATLETA_5A") Is DBNull.Value, 0, .Item("COD_ATLETA_5A"))
                mFieldsClasse.CODATLETA6A = IIf(.Item("COD_ATLETA_6A") Is DBNull.Value, 0, .Item("COD_ATLETA_6A"))
                mFieldsClasse.DATINICIO = IIf(.Item("DAT_INICIO") Is DBNull.Value, Nothing, .Item("DAT_INICIO"))
                mFieldsClasse.DATFIM = IIf(.Item("DAT_FIM") Is DBNull.Value, Nothing, .Item("DAT_FIM"))
                mFieldsClasse.CODATLETA1B = IIf(.Item("COD_ATLETA_1B") Is DBNull.Value, 0, .Item("COD_ATLETA_1B"))
                mFieldsClasse.CODATLETA2B = IIf(.Item("COD_ATLETA_2B") Is DBNull.Value, 0, .Item("COD_ATLETA_2B"))
                mFieldsClasse.CODATLETA3B = IIf(.Item("COD_ATLETA_3B") Is DBNull.Value, 0, .Item("COD_ATLETA_3B"))
                mFieldsClasse.CODATLETA4B = IIf(.Item("COD_ATLETA_4B") Is DBNull.Value, 0, .Item("COD_ATLETA_4B"))
                mFieldsClasse.CODATLETA5B = IIf(.Item("COD_ATLETA_5B") Is DBNull.Value, 0, .Item("COD_ATLETA_5B"))
                mFieldsClasse.CODATLETA6B = IIf(.Item("COD_ATLETA_6B") Is DBNull.Value, 0, .Item("COD_ATLETA_6B"))
                mFieldsClasse.CODTIMEA = IIf(.Item("COD_TIME_A") Is DBNull.Value, 0, .Item("COD_TIME_A"))
                mFieldsClasse.CODTIMEB = IIf(.Item("COD_TIME_B") Is DBNull.Value, 0, .Item("COD_TIME_B"))
                mFieldsClasse.CODTIMEESQUERDA = IIf(.Item("COD_TIME_ESQUERDA") Is DBNull.Value, 0, .Item("COD_TIME_ESQUERDA"))
                mFieldsClasse.CODTIMEDIREITA = IIf(.Item("COD_TIME_DIREITA") Is DBNull.Value, 0, .Item("COD_TIME_DIREITA"))
                mFieldsClasse.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Nothing, .Item("DAT_CTR_INCLUSAO"))
                mFieldsClasse.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
                mFieldsClasse.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))
                mFieldsClasse.QTDACRESCIMO = IIf(.Item("QTD_ACRESCIMO") Is DBNull.Value, 0, .Item("QTD_ACRESCIMO"))
                mFieldsClasse.DATENTRADAVISITANTE = IIf(.Item("DAT_ENTRADA_VISITANTE") Is DBNull.Value, Nothing, .Item("DAT_ENTRADA_VISITANTE"))
                mFieldsClasse.DATENTRADAMANDANTE = IIf(.Item("DAT_ENTRADA_MANDANTE") Is DBNull.Value, Nothing, .Item("DAT_ENTRADA_MANDANTE"))
                mFieldsClasse.QTDATRASOMANDANTE = IIf(.Item("QTD_ATRASO_MANDANTE") Is DBNull.Value, 0, .Item("QTD_ATRASO_MANDANTE"))
                mFieldsClasse.QTDATRASOVISITANTE = IIf(.Item("QTD_ATRASO_VISITANTE") Is DBNull.Value, 0, .Item("QTD_ATRASO_VISITANTE"))
                mFieldsClasse.QTDATRASOINICIO = IIf(.Item("QTD_ATRASO_INICIO") Is DBNull.Value, 0, .Item("QTD_ATRASO_INICIO"))

                ' Assigned last so that the setter calls above, which may flag the record as
                ' edited, leave it as NoChange; a later Submit then skips it until a property
                ' changes again.
                mFieldsClasse.Status = MConfig.enumDBStatus.NoChange
            End With
            If (bWhere) Then csFieldsClass.Add(mFieldsClasse)
        Next
        Return csFieldsClass
    End Function

    ''' <summary>
    ''' Loads the row whose COD_ETAPA equals the key into this object, with the integer concatenated
    ''' into the SQL. Its parameter name is not sWhere, so AtualizaCampos fills Me and its Nothing
    ''' result is ignored. If no row matches, the object keeps its previous values.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODETAPA As Integer)
        Dim strSQL As String = "select * from ETAPA where cod_ETAPA = " & PKCODETAPA
        Dim dtbAtualiza As DataTable = New DataTable()
        dtbAtualiza = ADados.ConsultarSQL(strSQL)
        AtualizaCampos(dtbAtualiza)
    End Sub
    ''' <summary>
    ''' NoInlining keeps this method as its own stack frame so AtualizaCampos can find the sWhere
    ''' parameter one frame up.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(Optional ByVal sWhere As String = "") As List(Of csEtapaFields)
        Dim strSQL As String = "select * from ETAPA"
        ' sWhere is appended verbatim after WHERE, so it must be valid SQL for ETAPA. Blank or
        ' whitespace-only input returns the whole table, and "COD_JOGO = 5" gives "select * from
        ' ETAPA where COD_JOGO = 5".
        If (Trim(sWhere) <> String.Empty) Then strSQL &= " where " & sWhere
        Dim dtbAtualiza As DataTable = New DataTable()
        dtbAtualiza = ADados.ConsultarSQL(strSQL)
        Dim csFieldsClass As List(Of csEtapaFields) = AtualizaCampos(dtbAtualiza)
        ' Guarantees callers get an empty list rather than Nothing.
        If (IsNothing(csFieldsClass)) Then csFieldsClass = New List(Of csEtapaFields)
        Return csFieldsClass
    End Function
End Class
