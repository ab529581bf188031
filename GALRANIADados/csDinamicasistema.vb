' Reads and writes rows of DINAMICA_SISTEMA, each holding a federation code, a confederation code,
' two titles, three logo values, two Boolean flags and audit columns. Submit turns each record's
' Status into one INSERT, UPDATE or DELETE run through the DBAccess helper, stores the new key
' after an insert and marks the record NoChange. GetDetail by key fills this object, while
' GetDetail by filter returns new record objects. Both rely on AtualizaCampos, which tells the two
' apart by looking at the stack frame of its caller.
Imports DBAccess
Imports System
Imports System.Data.SQLite

Public Class csDinamicasistema
    Inherits csDinamicasistemaFields

    Private ADados As New DBAccess

    Public Sub Submit()
        Dim item As csDinamicasistemaFields() = New csDinamicasistemaFields() {Me}
        Submit(item.ToList)
    End Sub

    Public Sub Submit(ByVal csFieldsClass As List(Of csDinamicasistemaFields))
        Dim iReturnID As Integer
        Dim sParamChar As String = "@"

        Dim Command As SQLiteCommand
        For Each item As csDinamicasistemaFields In csFieldsClass
            ' Records in NoChange are skipped, so resubmitting a clean list sends nothing.
            If item.Status = MConfig.enumDBStatus.NoChange Then Continue For
            Command = New SQLiteCommand
            With Command
                Select Case item.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        If item.Status = MConfig.enumDBStatus.Add Then
                            ' Inserts the twelve columns other than the key. The trailing SELECT
                            ' last_insert_rowid() makes the command end by yielding the rowid
                            ' SQLite assigned.
                            .CommandText = "INSERT INTO DINAMICA_SISTEMA(COD_FEDERACAO,COD_CONFEDERACAO,DSC_TITULO_SUMULA,DSC_TITULO_EMAIL,IMG_LOGO_SUMULA,IND_COMPROMISSO,IND_LIGA,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO,NOM_CTR_PROCESSO,IMG_LOGO_EMAIL,IMG_LOGO_SUMULA_APP)" & _
                                           "VALUES (" & sParamChar & "COD_FEDERACAO," & sParamChar & "COD_CONFEDERACAO," & sParamChar & "DSC_TITULO_SUMULA," & sParamChar & "DSC_TITULO_EMAIL," & sParamChar & "IMG_LOGO_SUMULA," & sParamChar & "IND_COMPROMISSO," & sParamChar & "IND_LIGA," & sParamChar & "DAT_CTR_INCLUSAO," & sParamChar & "NOM_CTR_ACESSO," & sParamChar & "NOM_CTR_PROCESSO," & sParamChar & "IMG_LOGO_EMAIL," & sParamChar & "IMG_LOGO_SUMULA_APP);"
                            .CommandText &= "SELECT last_insert_rowid();"

                            .Parameters.Add(sParamChar & "COD_DINAMICA_SISTEMA", DbType.Int32)
                        Else
                            ' Rewrites all twelve columns, not only the changed ones, so every
                            ' field must hold its current value before an Edit is submitted. A key
                            ' that matches no row updates nothing.
                            .CommandText = "UPDATE DINAMICA_SISTEMA SET " & _
                                "COD_FEDERACAO = " & sParamChar & "COD_FEDERACAO," & _
                                        "COD_CONFEDERACAO = " & sParamChar & "COD_CONFEDERACAO," & _
                                        "DSC_TITULO_SUMULA = " & sParamChar & "DSC_TITULO_SUMULA," & _
                                        "DSC_TITULO_EMAIL = " & sParamChar & "DSC_TITULO_EMAIL," & _
                                        "IMG_LOGO_SUMULA = " & sParamChar & "IMG_LOGO_SUMULA," & _
                                        "IND_COMPROMISSO = " & sParamChar & "IND_COMPROMISSO," & _
                                        "IND_LIGA = " & sParamChar & "IND_LIGA," & _
                                        "DAT_CTR_INCLUSAO = " & sParamChar & "DAT_CTR_INCLUSAO," & _
                                        "NOM_CTR_ACESSO = " & sParamChar & "NOM_CTR_ACESSO," & _
                                        "NOM_CTR_PROCESSO = " & sParamChar & "NOM_CTR_PROCESSO," & _
                                        "IMG_LOGO_EMAIL = " & sParamChar & "IMG_LOGO_EMAIL," & _
                                        "IMG_LOGO_SUMULA_APP = " & sParamChar & "IMG_LOGO_SUMULA_APP " & _
                                        "WHERE COD_DINAMICA_SISTEMA = " & sParamChar & "COD_DINAMICA_SISTEMA"

                            .Parameters.Add(sParamChar & "COD_DINAMICA_SISTEMA", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(sParamChar & "COD_DINAMICA_SISTEMA").Value = item.PKCODDINAMICASISTEMA
                        End If
                        ' Shared by the INSERT and the UPDATE. The names must match the @
                        ' placeholders of both statements.
                        .Parameters.Add(sParamChar & "COD_FEDERACAO", DbType.Int32).Value = item.CODFEDERACAO
                        .Parameters.Add(sParamChar & "COD_CONFEDERACAO", DbType.Int32).Value = item.CODCONFEDERACAO
                        .Parameters.Add(sParamChar & "DSC_TITULO_SUMULA", DbType.String).Value = item.DSCTITULOSUMULA
                        .Parameters.Add(sParamChar & "DSC_TITULO_EMAIL", DbType.String).Value = item.DSCTITULOEMAIL
                        .Parameters.Add(sParamChar & "IMG_LOGO_SUMULA", DbType.String).Value = item.IMGLOGOSUMULA
                        .Parameters.Add(sParamChar & "IND_COMPROMISSO", DbType.Boolean).Value = item.INDCOMPROMISSO
                        .Parameters.Add(sParamChar & "IND_LIGA", DbType.Boolean).Value = item.INDLIGA
                        .Parameters.Add(sParamChar & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = item.DATCTRINCLUSAO
                        .Parameters.Add(sParamChar & "NOM_CTR_ACESSO", DbType.String).Value = item.NOMCTRACESSO
                        .Parameters.Add(sParamChar & "NOM_CTR_PROCESSO", DbType.String).Value = item.NOMCTRPROCESSO
                        .Parameters.Add(sParamChar & "IMG_LOGO_EMAIL", DbType.String).Value = item.IMGLOGOEMAIL
                        ' Bound as DbType.Object, so the value goes in whatever form
                        ' IMGLOGOSUMULAAPP holds. The other two logo columns are bound as strings.
                        .Parameters.Add(sParamChar & "IMG_LOGO_SUMULA_APP", DbType.Object).Value = item.IMGLOGOSUMULAAPP
                    Case MConfig.enumDBStatus.Delete
                        .CommandText = "DELETE FROM DINAMICA_SISTEMA WHERE COD_DINAMICA_SISTEMA = " & sParamChar & "COD_DINAMICA_SISTEMA"

                        .Parameters.Add(sParamChar & "COD_DINAMICA_SISTEMA", DbType.Int32).Value = item.PKCODDINAMICASISTEMA
                End Select

            End With

            ' For an insert, this result becomes the record's key. Otherwise it is not used.
            iReturnID = ADados.ExecuteCommand(Command, CommandType.Text)

            If item.Status = MConfig.enumDBStatus.Add Then
                item.PKCODDINAMICASISTEMA = iReturnID
            End If

            ' Reached only when ExecuteCommand returns. An exception leaves this record and the
            ' rest of the list with their pending status.
            item.Status = MConfig.enumDBStatus.NoChange
        Next
    End Sub

    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csDinamicasistemaFields)

        Dim bLista As Boolean
        Dim rDataRow As DataRow
        Dim var As csDinamicasistemaFields
        Dim lCla As List(Of csDinamicasistemaFields)

        ' Frame 1 is the calling method, and of the two GetDetail overloads only GetDetail(String)
        ' has a first parameter named sWhere. True selects list mode with new objects, and false
        ' loads rows into Me.
        bLista = (New System.Diagnostics.StackTrace(True)).GetFrame(1).GetMethod.GetParameters()(0).Name = "sWhere"
        If bLista Then
            lCla = New List(Of csDinamicasistemaFields)
        End If

        For Each rDataRow In dtbAtualiza.Rows
            ' In single mode, several rows overwrite Me one after another and the last one wins.
            ' Zero rows leave Me untouched.
            If bLista Then var = New csDinamicasistemaFields Else var = Me
            With var
                ' LimpaVar sets Status to Add, so the setters below do not flip it to Edit.
                Call .LimpaVar()
                ' Each NULL column is replaced by a neutral value: 0 for the codes, an empty
                ' string for text, False for the flags and MinValue for the date.
                .PKCODDINAMICASISTEMA = CInt(IIf(rDataRow.Item("COD_DINAMICA_SISTEMA") Is DBNull.Value, 0, rDataRow.Item("COD_DINAMICA_SISTEMA")))
                .CODFEDERACAO = CInt(IIf(rDataRow.Item("COD_FEDERACAO") Is DBNull.Value, 0, rDataRow.Item("COD_FEDERACAO")))
                .CODCONFEDERACAO = CInt(IIf(rDataRow.Item("COD_CONFEDERACAO") Is DBNull.Value, 0, rDataRow.Item("COD_CONFEDERACAO")))
                .DSCTITULOSUMULA = CStr(IIf(rDataRow.Item("DSC_TITULO_SUMULA") Is DBNull.Value, String.Empty, rDataRow.Item("DSC_TITULO_SUMULA")))
                .DSCTITULOEMAIL = CStr(IIf(rDataRow.Item("DSC_TITULO_EMAIL") Is DBNull.Value, String.Empty, rDataRow.Item("DSC_TITULO_EMAIL")))
                .IMGLOGOSUMULA = CStr(IIf(rDataRow.Item("IMG_LOGO_SUMULA") Is DBNull.Value, String.Empty, rDataRow.Item("IMG_LOGO_SUMULA")))
                .INDCOMPROMISSO = CBool(IIf(rDataRow.Item("IND_COMPROMISSO") Is DBNull.Value, False, rDataRow.Item("IND_COMPROMISSO")))
                .INDLIGA = CBool(IIf(rDataRow.Item("IND_LIGA") Is DBNull.Value, False, rDataRow.Item("IND_LIGA")))
                .DATCTRINCLUSAO = CDate(IIf(rDataRow.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, DateTime.MinValue, rDataRow.Item("DAT_CTR_INCLUSAO")))
                .NOMCTRACESSO = CStr(IIf(rDataRow.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, rDataRow.Item("NOM_CTR_ACESSO")))
                .NOMCTRPROCESSO = CStr(IIf(rDataRow.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, rDataRow.Item("NOM_CTR_PROCESSO")))
                .IMGLOGOEMAIL = CStr(IIf(rDataRow.Item("IMG_LOGO_EMAIL") Is DBNull.Value, String.Empty, rDataRow.Item("IMG_LOGO_EMAIL")))
                ' Assigned as the raw column value, without the DBNull check the other columns
                ' get.
                .IMGLOGOSUMULAAPP = rDataRow.Item("IMG_LOGO_SUMULA_APP")

                ' Set after every field so the loaded record reads as clean.
                .Status = MConfig.enumDBStatus.NoChange
            End With
            If bLista Then lCla.Add(var)
        Next

        ' In single mode lCla was never created, so Nothing is returned.
        Return lCla
    End Function

    Public Overloads Sub GetDetail(ByVal PKCODDINAMICASISTEMA As Int32)
        ' Example: key 4 builds select * from DINAMICA_SISTEMA where cod_DINAMICA_SISTEMA = 4. The
        ' row lands in the fields of Me, and the return value of AtualizaCampos is dropped.
        Dim sSql As String = "select * from DINAMICA_SISTEMA where cod_DINAMICA_SISTEMA = " & PKCODDINAMICASISTEMA
        Dim dtbAtualiza As New DataTable
        dtbAtualiza = ADados.ConsultarSQL(sSql)
        Call AtualizaCampos(dtbAtualiza)
    End Sub

    ''' <summary>
    ''' Must not be inlined, because AtualizaCampos reads this method's parameter name from its
    ''' stack frame and an inlined call would leave no such frame.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Overloads Function GetDetail(ByVal sWhere As String) As List(Of csDinamicasistemaFields)
        Dim csParam As List(Of csDinamicasistemaFields)

        Dim sSql As String = "select * from DINAMICA_SISTEMA"
        ' An empty or spaces-only filter returns every row. Other text follows where unchanged, so
        ' COD_FEDERACAO = 2 gives select * from DINAMICA_SISTEMA where COD_FEDERACAO = 2.
        If Trim(sWhere) <> String.Empty Then sSql &= " where " & sWhere
        Dim dtbAtualiza As New DataTable
        dtbAtualiza = ADados.ConsultarSQL(sSql)

        csParam = Me.AtualizaCampos(dtbAtualiza)

        If IsNothing(csParam) Then csParam = New List(Of csDinamicasistemaFields)
        Return csParam
    End Function

End Class
