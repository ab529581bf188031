' Maps rows of NOTA_OFICIAL onto csNotaOficialFields objects and writes their pending changes back
' through DBAccess. Submit acts on each object's Status: Add inserts the row and stores the new
' key, Edit updates by key, and Delete removes by key. Each saved object is then marked NoChange.
' GetDetail by key fills this instance in place. GetDetail with a where clause returns new
' objects. AtualizaCampos, which both use, chooses between these by looking at its caller's first
' parameter name, so the two overloads must keep their parameter names.
Imports System.Data.SQLite

Public Class csNotaOficial
    Inherits csNotaOficialFields
    Private ADados As New DBAccess

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Wraps this instance in a one-element list so that a single save and a batch save share one
    ''' code path.
    ''' </summary>
    Public Sub Submit()
        Dim csFieldClass As csNotaOficialFields() = {Me}
        Submit(csFieldClass.ToList)
    End Sub

    Public Sub Submit(ByVal csFieldsClass As List(Of csNotaOficialFields))

        Dim Comando As SQLiteCommand
        Dim sArroba As String = "@"

        For Each p As csNotaOficialFields In csFieldsClass
            ' Objects already marked NoChange get no command and keep their state, so calling
            ' Submit twice does not write twice.
            If p.Status = MConfig.enumDBStatus.NoChange Then Continue For
            Comando = New SQLiteCommand

            With Comando
                Select Case p.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit

                        If p.Status = MConfig.enumDBStatus.Add Then
                            .CommandText = "INSERT INTO NOTA_OFICIAL " &
                               "(DAT_NOTA_OFICIAL,NUM_NOTA_OFICIAL,DSC_NOTA_OFICIAL,NOM_ARQUIVO,DAT_CTR_INCLUSAO,COD_FEDERACAO,NOM_CTR_ACESSO,NOM_CTR_PROCESSO)" &
                               "VALUES " &
                               "(" & sArroba & "DAT_NOTA_OFICIAL," & sArroba & "NUM_NOTA_OFICIAL," & sArroba & "DSC_NOTA_OFICIAL," & sArroba & "NOM_ARQUIVO," & sArroba & "DAT_CTR_INCLUSAO," & sArroba & "COD_FEDERACAO," & sArroba & "NOM_CTR_ACESSO," & sArroba & "NOM_CTR_PROCESSO);SELECT last_insert_rowid();"


                            .Parameters.Add(sArroba & "COD_NOTA_OFICIAL", DbType.Int32)


                        Else
                            .CommandText = "UPDATE NOTA_OFICIAL " &
                                   "SET DAT_NOTA_OFICIAL = " & sArroba & "DAT_NOTA_OFICIAL," &
                                        "NUM_NOTA_OFICIAL = " & sArroba & "NUM_NOTA_OFICIAL," &
                                        "DSC_NOTA_OFICIAL = " & sArroba & "DSC_NOTA_OFICIAL," &
                                        "NOM_ARQUIVO = " & sArroba & "NOM_ARQUIVO," &
                                        "DAT_CTR_INCLUSAO = " & sArroba & "DAT_CTR_INCLUSAO," &
                                        "COD_FEDERACAO = " & sArroba & "COD_FEDERACAO," &
                                        "NOM_CTR_ACESSO = " & sArroba & "NOM_CTR_ACESSO," &
                                        "NOM_CTR_PROCESSO = " & sArroba & "NOM_CTR_PROCESSO" &
                                " WHERE COD_NOTA_OFICIAL  = " & sArroba & "COD_NOTA_OFICIAL"

                            .Parameters.Add(sArroba & "COD_NOTA_OFICIAL", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(sArroba & "COD_NOTA_OFICIAL").Value = p.PKCODNOTAOFICIAL

                        End If

                            ' Empty values are written as NULL: Nothing or Date.MinValue for
                            ' dates, an empty string for texts and 0 for COD_FEDERACAO.
                            ' AtualizaCampos turns NULL back into these same values, so a saved
                            ' and reloaded object compares equal.
                            .Parameters.Add(sArroba & "DAT_NOTA_OFICIAL", DbType.DateTime).Value = IIf(p.DATNOTAOFICIAL = Nothing, DBNull.Value, p.DATNOTAOFICIAL)
                            .Parameters.Add(sArroba & "NUM_NOTA_OFICIAL", DbType.String, 10).Value = IIf(p.NUMNOTAOFICIAL = String.Empty, DBNull.Value, p.NUMNOTAOFICIAL)
                            .Parameters.Add(sArroba & "DSC_NOTA_OFICIAL", DbType.String, 100).Value = IIf(p.DSCNOTAOFICIAL = String.Empty, DBNull.Value, p.DSCNOTAOFICIAL)
                            .Parameters.Add(sArroba & "NOM_ARQUIVO", DbType.String, 100).Value = IIf(p.NOMARQUIVO = String.Empty, DBNull.Value, p.NOMARQUIVO)
                            .Parameters.Add(sArroba & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(p.DATCTRINCLUSAO = Nothing, DBNull.Value, p.DATCTRINCLUSAO)
                            .Parameters.Add(sArroba & "COD_FEDERACAO", DbType.Int32).Value = IIf(p.CODFEDERACAO = 0, DBNull.Value, p.CODFEDERACAO)
                            .Parameters.Add(sArroba & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(p.NOMCTRACESSO = String.Empty, DBNull.Value, p.NOMCTRACESSO)
                            .Parameters.Add(sArroba & "NOM_CTR_PROCESSO", DbType.String, 40).Value = IIf(p.NOMCTRPROCESSO = String.Empty, DBNull.Value, p.NOMCTRPROCESSO)
                    Case MConfig.enumDBStatus.Delete
                        .CommandText = "DELETE FROM NOTA_OFICIAL WHERE COD_NOTA_OFICIAL = " & sArroba & "COD_NOTA_OFICIAL"

                        .Parameters.Add(sArroba & "COD_NOTA_OFICIAL", DbType.Int32).Value = p.PKCODNOTAOFICIAL
                End Select
            End With
            ' The returned integer is used as the key only for Add, whose command text ends with
            ' SELECT last_insert_rowid().
            Dim iNovaChave As Integer = ADados.ExecuteCommand(Comando, CommandType.Text)
            If p.Status = MConfig.enumDBStatus.Add Then
                p.PKCODNOTAOFICIAL = iNovaChave
            End If
            ' The reset makes a later Submit skip this object unless its Status is changed again.
            p.Status = MConfig.enumDBStatus.NoChange
        Next
    End Sub


    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csNotaOficialFields)

        Dim lDados As List(Of csNotaOficialFields)
        ' Frame 1 is the immediate caller. When it is GetDetail(sWhere), the rows go into new
        ' objects. When it is GetDetail(PKCODNOTAOFICIAL), the name does not match, so the rows
        ' are loaded into Me.
        Dim bRecord As Boolean = (New StackTrace(True).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere")

        If bRecord Then
            lDados = New List(Of csNotaOficialFields)
        End If

        Dim Campos As csNotaOficialFields

        For Each dtbRow As DataRow In dtbAtualiza.Rows

            If bRecord Then
                Campos = New csNotaOficialFields

            Else
                ' Each row overwrites Me, so with several rows the last one remains. With no rows
                ' Me is left as it was.
                Campos = Me
            End If
            Campos.LimpaVar()

            With dtbRow
                ' NULL columns become 0, Date.MinValue or an empty string. Concatenating with ""
                ' turns DBNull into an empty string.
                Campos.PKCODNOTAOFICIAL = IIf(.Item("COD_NOTA_OFICIAL") Is DBNull.Value, 0, .Item("COD_NOTA_OFICIAL"))
                Campos.DATNOTAOFICIAL = IIf(.Item("DAT_NOTA_OFICIAL") Is DBNull.Value, Date.MinValue, .Item("DAT_NOTA_OFICIAL"))
                Campos.NUMNOTAOFICIAL = .Item("NUM_NOTA_OFICIAL") & ""
                Campos.DSCNOTAOFICIAL = .Item("DSC_NOTA_OFICIAL") & ""
                Campos.NOMARQUIVO = .Item("NOM_ARQUIVO") & ""
                Campos.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
                Campos.CODFEDERACAO = IIf(.Item("COD_FEDERACAO") Is DBNull.Value, 0, .Item("COD_FEDERACAO"))
                Campos.NOMCTRACESSO = .Item("NOM_CTR_ACESSO") & ""
                Campos.NOMCTRPROCESSO = .Item("NOM_CTR_PROCESSO") & ""

                ' Freshly loaded data counts as unchanged, so Submit ignores it until a caller
                ' sets a Status.
                Campos.Status = MConfig.enumDBStatus.NoChange
            End With
            If bRecord Then
                lDados.Add(Campos)
            End If
        Next

        ' In the fill-Me path no list was created, so this returns Nothing. GetDetail by key
        ' discards the result.
        Return lDados
    End Function

    Public Sub GetDetail(ByVal PKCODNOTAOFICIAL As Integer)
        Dim sSQL As String
        ' The key is an Integer, so only its digits reach the SQL text.
        sSQL = "select * from nota_oficial where cod_nota_oficial = " & PKCODNOTAOFICIAL
        Dim dtb As DataTable = New DataTable

        dtb = ADados.ConsultarSQL(sSQL)

        AtualizaCampos(dtb)
    End Sub

    ''' <summary>
    ''' NoInlining keeps this method as a separate stack frame, so the caller check in
    ''' AtualizaCampos still finds it.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csNotaOficialFields)
        Dim sSQL As String
        Dim dtb As DataTable = New DataTable
        Dim lDados As List(Of csNotaOficialFields)
        sSQL = "select * from nota_oficial "
        ' sWhere is inserted verbatim as a SQL condition. A blank or whitespace-only value selects
        ' every row.
        If Trim(sWhere) <> String.Empty Then sSQL &= " where " & sWhere

        dtb = ADados.ConsultarSQL(sSQL)

        lDados = AtualizaCampos(dtb)

        ' An empty table still yields an empty list here, so callers never get Nothing.
        If IsNothing(lDados) Then lDados = New List(Of csNotaOficialFields)

        Return lDados
    End Function

End Class
