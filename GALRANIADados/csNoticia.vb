' Saves and loads NOTICIA rows in a SQLite database on top of csNoticiaFields, which holds the
' column values and a Status flag. Submit turns each object's Status into a parameterized INSERT,
' UPDATE or DELETE run through DBAccess, stores the returned key on inserts and resets Status to
' NoChange. Both GetDetail overloads query through DBAccess and pass the DataTable to
' AtualizaCampos. Depending on which overload called it, AtualizaCampos either fills this object
' or builds a list of new ones. Empty strings, zero numbers and default dates are written as NULL
' and read back the same way.
Imports System.Data.SQLite

Public Class csNoticia
    Inherits csNoticiaFields
    Private ADados As New DBAccess

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Wraps this object in a one-element list so single saves and batch saves share the same code.
    ''' </summary>
    Public Sub Submit()
        Dim csFieldClass As csNoticiaFields() = {Me}
        Submit(csFieldClass.ToList)
    End Sub

    Public Sub Submit(ByVal csFieldsClass As List(Of csNoticiaFields))

        Dim Comando As SQLiteCommand
        Dim sArroba As String = "@"

        For Each p As csNoticiaFields In csFieldsClass
            ' Objects whose Status is NoChange are skipped, so no command is built or run for
            ' them.
            If p.Status = MConfig.enumDBStatus.NoChange Then Continue For
            Comando = New SQLiteCommand

            With Comando
                Select Case p.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit

                        If p.Status = MConfig.enumDBStatus.Add Then
                            ' The trailing SELECT last_insert_rowid() makes the insert also yield
                            ' the row id SQLite assigned.
                            .CommandText = "INSERT INTO NOTICIA " &
                               "(DAT_NOTICIA,COD_FEDERACAO,DSC_TITULO,DSC_NOTICIA,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO,NOM_CTR_PROCESSO,IMG_NOTICIA,DSC_LINK)" &
                               "VALUES " &
                               "(" & sArroba & "DAT_NOTICIA," & sArroba & "COD_FEDERACAO," & sArroba & "DSC_TITULO," & sArroba & "DSC_NOTICIA," & sArroba & "DAT_CTR_INCLUSAO," & sArroba & "NOM_CTR_ACESSO," & sArroba & "NOM_CTR_PROCESSO," & sArroba & "IMG_NOTICIA," & sArroba & "DSC_LINK);SELECT last_insert_rowid();"


                            .Parameters.Add(sArroba & "COD_NOTICIA", DbType.Int32)


                        Else
                            .CommandText = "UPDATE NOTICIA " &
                                   "SET DAT_NOTICIA = " & sArroba & "DAT_NOTICIA," &
                                        "COD_FEDERACAO = " & sArroba & "COD_FEDERACAO," &
                                        "DSC_TITULO = " & sArroba & "DSC_TITULO," &
                                        "DSC_NOTICIA = " & sArroba & "DSC_NOTICIA," &
                                        "DAT_CTR_INCLUSAO = " & sArroba & "DAT_CTR_INCLUSAO," &
                                        "NOM_CTR_ACESSO = " & sArroba & "NOM_CTR_ACESSO," &
                                        "NOM_CTR_PROCESSO = " & sArroba & "NOM_CTR_PROCESSO," &
                                        "IMG_NOTICIA = " & sArroba & "IMG_NOTICIA," &
                                        "DSC_LINK = " & sArroba & "DSC_LINK" &
                                " WHERE COD_NOTICIA  = " & sArroba & "COD_NOTICIA"

                            .Parameters.Add(sArroba & "COD_NOTICIA", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(sArroba & "COD_NOTICIA").Value = p.PKCODNOTICIA

                        End If

                            ' Default values become NULL. For example, an unset DATNOTICIA
                            ' (Date.MinValue), a CODFEDERACAO of 0 or an empty DSCTITULO is stored
                            ' as NULL. AtualizaCampos turns NULL back into Date.MinValue, 0 or "",
                            ' so a saved-then-loaded record compares equal.
                            .Parameters.Add(sArroba & "DAT_NOTICIA", DbType.DateTime).Value = IIf(p.DATNOTICIA = Nothing, DBNull.Value, p.DATNOTICIA)
                            .Parameters.Add(sArroba & "COD_FEDERACAO", DbType.Int32).Value = IIf(p.CODFEDERACAO = 0, DBNull.Value, p.CODFEDERACAO)
                            .Parameters.Add(sArroba & "DSC_TITULO", DbType.String, 100).Value = IIf(p.DSCTITULO = String.Empty, DBNull.Value, p.DSCTITULO)
                            .Parameters.Add(sArroba & "DSC_NOTICIA", DbType.String, 1073741823).Value = IIf(p.DSCNOTICIA = String.Empty, DBNull.Value, p.DSCNOTICIA)
                            .Parameters.Add(sArroba & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(p.DATCTRINCLUSAO = Nothing, DBNull.Value, p.DATCTRINCLUSAO)
                            .Parameters.Add(sArroba & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(p.NOMCTRACESSO = String.Empty, DBNull.Value, p.NOMCTRACESSO)
                            .Parameters.Add(sArroba & "NOM_CTR_PROCESSO", DbType.String, 40).Value = IIf(p.NOMCTRPROCESSO = String.Empty, DBNull.Value, p.NOMCTRPROCESSO)
                            .Parameters.Add(sArroba & "IMG_NOTICIA", DbType.String, 100).Value = IIf(p.IMGNOTICIA = String.Empty, DBNull.Value, p.IMGNOTICIA)
                            .Parameters.Add(sArroba & "DSC_LINK", DbType.String, 80).Value = IIf(p.DSCLINK = String.Empty, DBNull.Value, p.DSCLINK)
                    Case MConfig.enumDBStatus.Delete
                        .CommandText = "DELETE FROM NOTICIA WHERE COD_NOTICIA = " & sArroba & "COD_NOTICIA"

                        .Parameters.Add(sArroba & "COD_NOTICIA", DbType.Int32).Value = p.PKCODNOTICIA
                End Select
            End With
            ' The integer returned by ExecuteCommand is used only for Add, as the new COD_NOTICIA.
            ' It is copied into the object so a later Edit or Delete targets the inserted row.
            Dim iNovaChave As Integer = ADados.ExecuteCommand(Comando, CommandType.Text)
            If p.Status = MConfig.enumDBStatus.Add Then
                p.PKCODNOTICIA = iNovaChave
            End If
            ' Once written, the object counts as unchanged, so submitting the same list again runs
            ' nothing for it until its Status changes.
            p.Status = MConfig.enumDBStatus.NoChange
        Next
    End Sub


    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csNoticiaFields)

        Dim lDados As List(Of csNoticiaFields)
        ' Frame 1 is the caller of this function. If that caller's first parameter is named sWhere
        ' (the list overload of GetDetail), a new object is built per row and returned. Otherwise,
        ' as with GetDetail(Integer), rows are loaded into Me and the result is Nothing. Renaming
        ' that parameter changes this behaviour.
        Dim bRecord As Boolean = (New StackTrace(True).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere")

        If bRecord Then
            lDados = New List(Of csNoticiaFields)
        End If

        Dim Campos As csNoticiaFields

        For Each dtbRow As DataRow In dtbAtualiza.Rows

            If bRecord Then
                Campos = New csNoticiaFields

            Else
                ' In single-object mode, each row overwrites Me, so only the last row's values
                ' remain. With zero rows, Me is left untouched.
                Campos = Me
            End If
            Campos.LimpaVar()

            With dtbRow
            ' DBNull maps to 0 or Date.MinValue, the same values Submit writes back as NULL.
            ' Appending "" to the string columns turns DBNull into an empty string.
            Campos.PKCODNOTICIA = IIf(.Item("COD_NOTICIA") Is DBNull.Value, 0, .Item("COD_NOTICIA"))
            Campos.DATNOTICIA = IIf(.Item("DAT_NOTICIA") Is DBNull.Value, Date.MinValue, .Item("DAT_NOTICIA"))
            Campos.CODFEDERACAO = IIf(.Item("COD_FEDERACAO") Is DBNull.Value, 0, .Item("COD_FEDERACAO"))
            Campos.DSCTITULO = .Item("DSC_TITULO") & ""
            Campos.DSCNOTICIA = .Item("DSC_NOTICIA") & ""
            Campos.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
            Campos.NOMCTRACESSO = .Item("NOM_CTR_ACESSO") & ""
            Campos.NOMCTRPROCESSO = .Item("NOM_CTR_PROCESSO") & ""
            Campos.IMGNOTICIA = .Item("IMG_NOTICIA") & ""
            Campos.DSCLINK = .Item("DSC_LINK") & ""
            
            ' Set last because the property setters and LimpaVar change Status. Without this line,
            ' a freshly loaded record would be treated as pending on the next Submit.
            Campos.Status = MConfig.enumDBStatus.NoChange
            End With
            If bRecord Then
                lDados.Add(Campos)
            End If
        Next

        Return lDados
    End Function

    ''' <summary>
    ''' Fills this object from the row whose key matches. If no row matches, the current values and
    ''' Status stay as they were.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODNOTICIA As Integer)
        Dim sSQL As String
        sSQL = "select * from noticia where cod_noticia = " & PKCODNOTICIA
        Dim dtb As DataTable = New DataTable

        dtb = ADados.ConsultarSQL(sSQL)

        AtualizaCampos(dtb)
    End Sub

    ''' <summary>
    ''' NoInlining keeps this method as its own stack frame, so AtualizaCampos can see its sWhere
    ''' parameter name.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csNoticiaFields)
        Dim sSQL As String
        Dim dtb As DataTable = New DataTable
        Dim lDados As List(Of csNoticiaFields)
        sSQL = "select * from noticia "
        ' sWhere is appended verbatim after "where". An empty or whitespace-only filter returns
        ' every row.
        If Trim(sWhere) <> String.Empty Then sSQL &= " where " & sWhere

        dtb = ADados.ConsultarSQL(sSQL)

        lDados = AtualizaCampos(dtb)

        ' Guarantees the caller gets an empty list rather than Nothing.
        If IsNothing(lDados) Then lDados = New List(Of csNoticiaFields)

        Return lDados

    End Function

End Class
