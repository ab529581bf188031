' Maps rows of the SQLite table video_jogo to and from csVideojogoFields objects. GetDetail runs a
' query through DBAccess.ConsultarSQL and AtualizaCampos copies the rows either into this instance
' or into a new list. Submit walks records and, by each one's Status, sends an INSERT, UPDATE or
' DELETE through DBAccess.ExecuteCommand, then resets that Status to NoChange. The Status it reads
' is set by the inherited property setters, LimpaVar and DeleteRecord.
Imports System.Data.SQLite

Public Class csVideojogo
    Inherits csVideojogoFields

    Private ADados As New DBAccess

    Public Sub Submit()
        ' Wraps this instance in a one-item list so single-record saves reuse the batch loop.
        Submit(New csVideojogoFields() {Me}.ToList)
    End Sub

    Public Sub Submit(ByVal csFieldsClass As List(Of csVideojogoFields))
        ' Parameter prefix; every name built here must match exactly between CommandText and
        ' Parameters.
        Dim sCampo As String = "@"
        For Each csFields As csVideojogoFields In csFieldsClass
            ' Unchanged records produce no command and no database call.
            If csFields.Status = MConfig.enumDBStatus.NoChange Then Continue For
            Dim Cmd As New SQLiteCommand
            With Cmd
                Select Case csFields.Status
                    Case MConfig.enumDBStatus.Add,
                    MConfig.enumDBStatus.Edit
                        If csFields.Status = MConfig.enumDBStatus.Add Then
                            .CommandText = "INSERT INTO video_jogo(" &
                            "DSC_CAMINHO_VIDEO" & "," &
                            "DAT_CTR_INCLUSAO" & "," &
                            "NOM_CTR_ACESSO" & "," &
                            "NOM_CTR_PROCESSO" & "," &
                            "QTD_TEMPO_SINCRONIA" & "," &
                            "COD_JOGO" & "," &
                            "QTD_TEMPO_JOGO" & "," &
                            "NUM_ETAPA" & "," &
                            "DAT_TEMPO_CORRIDO" &
                            ")" &
                            "VALUES (" &
                            sCampo & "DSC_CAMINHO_VIDEO" & "," &
                            sCampo & "DAT_CTR_INCLUSAO" & "," &
                            sCampo & "NOM_CTR_ACESSO" & "," &
                            sCampo & "NOM_CTR_PROCESSO" & "," &
                            sCampo & "QTD_TEMPO_SINCRONIA" & "," &
                            sCampo & "COD_JOGO" & "," &
                            sCampo & "QTD_TEMPO_JOGO" & "," &
                            sCampo & "NUM_ETAPA" & "," &
                            sCampo & "DAT_TEMPO_CORRIDO" & ");"

                            ' Sent in the same command as the INSERT so the new rowid comes back
                            ' from one execution.
                            .CommandText &= "SELECT last_insert_rowid();"
                            .Parameters.Add(sCampo & "COD_VIDEO_JOGO", DbType.Int32)
                        Else
                            .CommandText = "UPDATE video_jogo SET " &
                            "DSC_CAMINHO_VIDEO = " & sCampo & "DSC_CAMINHO_VIDEO" & "," &
                            "DAT_CTR_INCLUSAO = " & sCampo & "DAT_CTR_INCLUSAO" & "," &
                            "NOM_CTR_ACESSO = " & sCampo & "NOM_CTR_ACESSO" & "," &
                            "NOM_CTR_PROCESSO = " & sCampo & "NOM_CTR_PROCESSO" & "," &
                            "QTD_TEMPO_SINCRONIA = " & sCampo & "QTD_TEMPO_SINCRONIA" & "," &
                            "COD_JOGO = " & sCampo & "COD_JOGO" & "," &
                            "QTD_TEMPO_JOGO = " & sCampo & "QTD_TEMPO_JOGO" & "," &
                            "NUM_ETAPA = " & sCampo & "NUM_ETAPA" & "," &
                            "DAT_TEMPO_CORRIDO = " & sCampo & "DAT_TEMPO_CORRIDO" &
                            " WHERE COD_VIDEO_JOGO = " & sCampo & "COD_VIDEO_JOGO"
                            ' Key bound only for the WHERE clause; the SET list never changes
                            ' COD_VIDEO_JOGO.
                            .Parameters.Add(sCampo & "COD_VIDEO_JOGO", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(sCampo & "COD_VIDEO_JOGO").Value = csFields.PKCODVIDEOJOGO
                        End If

                        ' Shared binding for Add and Edit. A date never set is Date's default
                        ' (1/1/0001) and is written as that value, not as NULL.
                        .Parameters.Add(sCampo & "DSC_CAMINHO_VIDEO", DbType.String).Value = csFields.DSCCAMINHOVIDEO
                        .Parameters.Add(sCampo & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = csFields.DATCTRINCLUSAO
                        .Parameters.Add(sCampo & "NOM_CTR_ACESSO", DbType.String).Value = csFields.NOMCTRACESSO
                        .Parameters.Add(sCampo & "NOM_CTR_PROCESSO", DbType.String).Value = csFields.NOMCTRPROCESSO
                        .Parameters.Add(sCampo & "QTD_TEMPO_SINCRONIA", DbType.Int32).Value = csFields.QTDTEMPOSINCRONIA
                        .Parameters.Add(sCampo & "COD_JOGO", DbType.Int32).Value = csFields.CODJOGO
                        .Parameters.Add(sCampo & "QTD_TEMPO_JOGO", DbType.Int32).Value = csFields.QTDTEMPOJOGO
                        .Parameters.Add(sCampo & "NUM_ETAPA", DbType.Int32).Value = csFields.NUMETAPA
                        .Parameters.Add(sCampo & "DAT_TEMPO_CORRIDO", DbType.DateTime).Value = csFields.DATTEMPOCORRIDO
                    Case MConfig.enumDBStatus.Delete
                        ' Deletes by key alone; the other fields of the record are not read.
                        .CommandText = "DELETE FROM video_jogo WHERE COD_VIDEO_JOGO = " & sCampo & "COD_VIDEO_JOGO"
                        .Parameters.Add(sCampo & "COD_VIDEO_JOGO", DbType.Int32).Value = csFields.PKCODVIDEOJOGO
                End Select
            End With
            Dim Resultado As Integer
            ' There is no Try here, so a failure propagates and leaves this record and later ones
            ' with their Status intact, while earlier records are already reset to NoChange.
            Resultado = ADados.ExecuteCommand(Cmd, System.Data.CommandType.Text)

            ' The integer from ExecuteCommand becomes the new key. The setter leaves Status at
            ' Add, so the reset below still runs from Add.
            If csFields.Status = MConfig.enumDBStatus.Add Then csFields.PKCODVIDEOJOGO = Resultado

            csFields.Status = MConfig.enumDBStatus.NoChange
        Next
    End Sub

    ''' <summary>
    ''' Chooses its mode from the caller's first parameter name. When it is sWhere, as in
    ''' GetDetail(String), each row becomes a new object and the list is returned. Otherwise every
    ''' row is written into Me, so the last row wins and Nothing is returned. Renaming that
    ''' parameter switches the mode.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As System.Data.DataTable) As List(Of csVideojogoFields)
        Dim st As New System.Diagnostics.StackTrace(True)
        Dim sName As String = st.GetFrame(1).GetMethod.GetParameters(0).Name
        Dim isList As Boolean = sName = "sWhere"

        Dim LST As List(Of csVideojogoFields)
        If isList Then LST = New List(Of csVideojogoFields)

        Dim objFields As csVideojogoFields
        For Each dtrAtualiza As DataRow In dtbAtualiza.Rows
            If isList Then
                objFields = New csVideojogoFields
            Else
                objFields = Me
            End If
            With objFields
                ' LimpaVar sets Status to Add, so the setters below keep Add rather than promoting
                ' to Edit until Status is forced to NoChange at the end.
                .LimpaVar()
                ' DBNull becomes 0, an empty string or the default Date, so loaded values never
                ' hold DBNull.
                .PKCODVIDEOJOGO = IIf(dtrAtualiza("COD_VIDEO_JOGO") Is System.DBNull.Value, 0, dtrAtualiza("COD_VIDEO_JOGO"))
                .DSCCAMINHOVIDEO = IIf(dtrAtualiza("DSC_CAMINHO_VIDEO") Is System.DBNull.Value, String.Empty, dtrAtualiza("DSC_CAMINHO_VIDEO"))
                .DATCTRINCLUSAO = IIf(dtrAtualiza("DAT_CTR_INCLUSAO") Is System.DBNull.Value, Nothing, dtrAtualiza("DAT_CTR_INCLUSAO"))
                .NOMCTRACESSO = IIf(dtrAtualiza("NOM_CTR_ACESSO") Is System.DBNull.Value, String.Empty, dtrAtualiza("NOM_CTR_ACESSO"))
                .NOMCTRPROCESSO = IIf(dtrAtualiza("NOM_CTR_PROCESSO") Is System.DBNull.Value, String.Empty, dtrAtualiza("NOM_CTR_PROCESSO"))
                .QTDTEMPOSINCRONIA = IIf(dtrAtualiza("QTD_TEMPO_SINCRONIA") Is System.DBNull.Value, 0, dtrAtualiza("QTD_TEMPO_SINCRONIA"))
                .CODJOGO = IIf(dtrAtualiza("COD_JOGO") Is System.DBNull.Value, 0, dtrAtualiza("COD_JOGO"))
                .QTDTEMPOJOGO = IIf(dtrAtualiza("QTD_TEMPO_JOGO") Is System.DBNull.Value, 0, dtrAtualiza("QTD_TEMPO_JOGO"))
                .NUMETAPA = IIf(dtrAtualiza("NUM_ETAPA") Is System.DBNull.Value, 0, dtrAtualiza("NUM_ETAPA"))
                .DATTEMPOCORRIDO = IIf(dtrAtualiza("DAT_TEMPO_CORRIDO") Is System.DBNull.Value, Nothing, dtrAtualiza("DAT_TEMPO_CORRIDO"))

                .Status = MConfig.enumDBStatus.NoChange
            End With

            If isList Then LST.Add(objFields)
        Next

        ' Still Nothing in single-record mode, because LST is only created when isList is true.
        Return LST
    End Function

    Public Sub GetDetail(ByVal PKCODVIDEOJOGO As Integer)
        Dim sSQL As String
        ' An Integer key concatenates only as digits. If no row matches, AtualizaCampos loops zero
        ' times and this instance keeps its previous values.
        sSQL = "select * from video_jogo where cod_video_jogo = " & PKCODVIDEOJOGO

        Dim dtbDados As New DataTable
        dtbDados = ADados.ConsultarSQL(sSQL)
        ' The result is ignored because this path fills Me in place.
        AtualizaCampos(dtbDados)
    End Sub

    ''' <summary>
    ''' Prevents inlining, so this method keeps its own stack frame and AtualizaCampos can see its
    ''' sWhere parameter.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csVideojogoFields)
        Dim sSQL As String
        sSQL = "select * from video_jogo"

        ' sWhere is raw SQL appended after WHERE. A blank or whitespace-only value, or Nothing
        ' (Trim returns an empty string), selects every row.
        If Trim(sWhere) <> String.Empty Then sSQL &= " where " & sWhere

        Dim dtbDados As New DataTable
        dtbDados = ADados.ConsultarSQL(sSQL)
        GetDetail = AtualizaCampos(dtbDados)
        ' Guarantees callers a list, empty when nothing matched.
        If IsNothing(GetDetail) Then GetDetail = New List(Of csVideojogoFields)
    End Function

End Class
