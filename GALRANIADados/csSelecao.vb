' Maps rows of the SELECAO table in SQLite to csSelecaoFields objects and writes their pending
' changes back. Loading runs a select through the DBAccess instance and hands the DataTable to
' AtualizaCampos. AtualizaCampos either fills this object or builds a new list, depending on which
' GetDetail overload called it. Saving goes through Submit, which turns each object's Status into
' an INSERT, UPDATE or DELETE with named parameters and then marks the object NoChange. Empty
' strings, Date.MinValue and zero are written as NULL, and NULLs are read back as those same
' values.
Imports System.Data.SQLite

Public Class csSelecao
    Inherits csSelecaoFields
    ''' <summary>
    ''' Every query and command of this object, for both loading and saving, goes through this one
    ''' DBAccess instance.
    ''' </summary>
    Dim ADados As New DBAccess

    ''' <summary>
    ''' Saves only this object by wrapping it in a one-element list; this works because csSelecao
    ''' inherits csSelecaoFields.
    ''' </summary>
    Public Sub Submit()
        Submit((New csSelecaoFields() {Me}).ToList)
    End Sub
    ''' <summary>
    ''' Salva as classes carregadas na tabela no banco de dados.
    ''' </summary>
    ''' <param name="csFieldsClass">Valor de campos chaves da tabela.</param>
    ''' <remarks>Chamado diretamente, esta rotina irá executar as operações do SQL.
    ''' Deve-se verificar por transação já ativa para que esta funcione dentro
    ''' dela, no formulário chamador.</remarks>
    Public Sub Submit(ByVal csFieldsClass As List(Of csSelecaoFields))
        Dim scmSQL As SQLiteCommand
        Dim sArrobroba As String

        sArrobroba = "@"

        ' Each object gets its own new command, which is executed before the next object is
        ' examined.
        For Each csFieldBase In csFieldsClass
            ' Skipping unchanged objects means a freshly loaded row that was never edited produces
            ' no SQL at all.
            If csFieldBase.Status = MConfig.enumDBStatus.NoChange Then Continue For
            scmSQL = New SQLiteCommand
            With scmSQL
                Select Case csFieldBase.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit

                        If csFieldBase.Status = MConfig.enumDBStatus.Add Then
                            ' The insert leaves out COD_SELECAO so the database assigns the key,
                            ' and the trailing select of last_insert_rowid() returns that key to
                            ' be stored after execution.
                            .CommandText = "INSERT INTO SELECAO (NOM_SELECAO,DAT_CTR_INCLUSAO,IND_MASCULINO_FEMININO,COD_CATEGORIA_COMPETICAO,NOM_CTR_ACESSO,NOM_CTR_PROCESSO,VLR_RITA,COD_FEDERACAO)" & _
                            "VALUES (" &
                            sArrobroba & "NOM_SELECAO," & sArrobroba & "DAT_CTR_INCLUSAO," & sArrobroba & "IND_MASCULINO_FEMININO," & sArrobroba & "COD_CATEGORIA_COMPETICAO," & sArrobroba & "NOM_CTR_ACESSO," & sArrobroba & "NOM_CTR_PROCESSO," & sArrobroba & "VLR_RITA," & sArrobroba & "COD_FEDERACAO);SELECT last_insert_rowid();"
                            .Parameters.Add(sArrobroba & "COD_SELECAO", DbType.Int32)
                        Else
                            ' Every column is rewritten, not only the changed ones, and the row is
                            ' located by PKCODSELECAO.
                            .CommandText = "UPDATE SELECAO SET " &
              "NOM_SELECAO = " & sArrobroba & "NOM_SELECAO," &
              "DAT_CTR_INCLUSAO = " & sArrobroba & "DAT_CTR_INCLUSAO," &
              "IND_MASCULINO_FEMININO = " & sArrobroba & "IND_MASCULINO_FEMININO," &
              "COD_CATEGORIA_COMPETICAO = " & sArrobroba & "COD_CATEGORIA_COMPETICAO," &
              "NOM_CTR_ACESSO = " & sArrobroba & "NOM_CTR_ACESSO," &
              "NOM_CTR_PROCESSO = " & sArrobroba & "NOM_CTR_PROCESSO," &
              "VLR_RITA = " & sArrobroba & "VLR_RITA," &
              "COD_FEDERACAO = " & sArrobroba & "COD_FEDERACAO" &
    " WHERE " &
              "COD_SELECAO  = " & sArrobroba & "COD_SELECAO"
                            .Parameters.Add(sArrobroba & "COD_SELECAO", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(sArrobroba & "COD_SELECAO").Value = csFieldBase.PKCODSELECAO
                        End If

                        ' Default values become NULL: an empty string for text, Date.MinValue for
                        ' the date, and 0 for the integer codes and VLRRITA. For example,
                        ' CODFEDERACAO = 0 is stored as NULL, and AtualizaCampos reads that NULL
                        ' back as 0. The Boolean is always sent as it is.
                        .Parameters.Add(sArrobroba & "NOM_SELECAO", DbType.String, 50).Value = IIf(csFieldBase.NOMSELECAO = String.Empty, DBNull.Value, csFieldBase.NOMSELECAO)
                        .Parameters.Add(sArrobroba & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(csFieldBase.DATCTRINCLUSAO = Date.MinValue, DBNull.Value, csFieldBase.DATCTRINCLUSAO)
                        .Parameters.Add(sArrobroba & "IND_MASCULINO_FEMININO", DbType.Boolean).Value = csFieldBase.INDMASCULINOFEMININO
                        .Parameters.Add(sArrobroba & "COD_CATEGORIA_COMPETICAO", DbType.Int32).Value = IIf(csFieldBase.CODCATEGORIACOMPETICAO = 0, DBNull.Value, csFieldBase.CODCATEGORIACOMPETICAO)
                        .Parameters.Add(sArrobroba & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(csFieldBase.NOMCTRACESSO = String.Empty, DBNull.Value, csFieldBase.NOMCTRACESSO)
                        .Parameters.Add(sArrobroba & "NOM_CTR_PROCESSO", DbType.String, 80).Value = IIf(csFieldBase.NOMCTRPROCESSO = String.Empty, DBNull.Value, csFieldBase.NOMCTRPROCESSO)
                        .Parameters.Add(sArrobroba & "VLR_RITA", DbType.Int32).Value = IIf(csFieldBase.VLRRITA = 0, DBNull.Value, csFieldBase.VLRRITA)
                        .Parameters.Add(sArrobroba & "COD_FEDERACAO", DbType.Int32).Value = IIf(csFieldBase.CODFEDERACAO = 0, DBNull.Value, csFieldBase.CODFEDERACAO)

                    ' A delete needs only the key; the other field values are ignored.
                    Case MConfig.enumDBStatus.Delete
                        .CommandText = "DELETE FROM SELECAO WHERE COD_SELECAO = " & sArrobroba & "COD_SELECAO"
                        .Parameters.Add(sArrobroba & "COD_SELECAO", DbType.Int32).Value = csFieldBase.PKCODSELECAO
                End Select
            End With

            ' For an added object, the integer returned here is taken as the generated key and
            ' copied into PKCODSELECAO; for an edit or a delete it is discarded.
            Dim iNovaChave As Integer = ADados.ExecuteCommand(scmSQL, CommandType.Text)
            If csFieldBase.Status = MConfig.enumDBStatus.Add Then csFieldBase.PKCODSELECAO = iNovaChave
            ' The key is set before this reset on purpose: if the order were reversed, the
            ' PKCODSELECAO setter would turn NoChange back into Edit. After the reset, a second
            ' Submit on the same object issues nothing, and this holds after a delete too.
            csFieldBase.Status = MConfig.enumDBStatus.NoChange

        Next
    End Sub

    ''' <summary>
    ''' Alimenta a Classe com valores do banco de dados.
    ''' </summary>
    ''' <param name="dtbAtualiza">O objeto DataTable com dados da tabela Selecao.</param>
    ''' <remarks>Esta procedure serve para alimentar a classe de Selecao com valores 
    ''' de uma busca da dados de SQL.</remarks>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csSelecaoFields)
        ' Returns a new list only when called from GetDetail(String). Otherwise it fills this
        ' object with each row in turn, so the last row wins, and it returns Nothing.
        Dim ObjCl As csSelecaoFields
        Dim dtRow As DataRow
        Dim IsList As Boolean

        ' Se o chamador for o GetDetail(string) então retorne lista

        IsList = (New StackTrace(True).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere")

        ' IsList comes from the caller's first parameter name, which is "sWhere" only for
        ' GetDetail(String). Renaming that parameter would make this function fill Me and return
        ' Nothing instead of a list.
        If IsList Then AtualizaCampos = New List(Of csSelecaoFields)()

        For Each dtRow In dtbAtualiza.Rows
            'Se a chamada for uma lista, então crie um novo objeto (ObjCl)

            If IsList Then
                ObjCl = New csSelecaoFields
            Else
                ObjCl = Me
            End If
            With ObjCl

                ' LimpaVar sets Status to Add, so the setters below leave it untouched. Status is
                ' set to NoChange last, because setting it first would let each setter turn it
                ' into Edit.
                .LimpaVar()
                ' DBNull columns fall back to 0, an empty string or Date.MinValue, the same values
                ' Submit writes as NULL; the text columns use & "" to turn DBNull into an empty
                ' string.
                .PKCODSELECAO = IIf(dtRow.Item("COD_SELECAO") Is DBNull.Value, 0, dtRow.Item("COD_SELECAO"))
                .NOMSELECAO = dtRow.Item("NOM_SELECAO") & ""
                .DATCTRINCLUSAO = IIf(dtRow.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, dtRow.Item("DAT_CTR_INCLUSAO"))
                .INDMASCULINOFEMININO = dtRow.Item("IND_MASCULINO_FEMININO") & ""
                .CODCATEGORIACOMPETICAO = IIf(dtRow.Item("COD_CATEGORIA_COMPETICAO") Is DBNull.Value, 0, dtRow.Item("COD_CATEGORIA_COMPETICAO"))
                .NOMCTRACESSO = dtRow.Item("NOM_CTR_ACESSO") & ""
                .NOMCTRPROCESSO = dtRow.Item("NOM_CTR_PROCESSO") & ""
                .VLRRITA = IIf(dtRow.Item("VLR_RITA") Is DBNull.Value, 0, dtRow.Item("VLR_RITA"))
                .CODFEDERACAO = IIf(dtRow.Item("COD_FEDERACAO") Is DBNull.Value, 0, dtRow.Item("COD_FEDERACAO"))
                .Status = MConfig.enumDBStatus.NoChange
            End With
            If IsList Then AtualizaCampos.Add(ObjCl)
        Next
    End Function

    ''' <summary>
    ''' Loads one row by key into this object. If no row matches, the loop in AtualizaCampos never
    ''' runs, so the object keeps its previous values and Status.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODSELECAO As Integer)
        Dim strWherePK As String
        Dim dtdDados As New DataTable

        strWherePK = "select * from selecao where cod_selecao = " & PKCODSELECAO
        dtdDados = ADados.ConsultarSQL(strWherePK)

        Me.AtualizaCampos(dtdDados)

    End Sub

    ''' <summary>
    ''' NoInlining keeps this method as its own frame on the call stack, which AtualizaCampos
    ''' inspects to decide that it must return a list.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csSelecaoFields)
        Dim strSQL As String
        Dim dtdDados As New DataTable

        strSQL = "select * from selecao "

        ' A blank or whitespace-only filter selects every row; any other value is appended
        ' verbatim after WHERE and must be a valid condition on the SELECAO columns.
        If Trim(sWhere) <> String.Empty Then
            strSQL = strSQL & " where " & sWhere
        End If

        dtdDados = ADados.ConsultarSQL(strSQL)

        GetDetail = AtualizaCampos(dtdDados)

        ' This guarantees callers never receive Nothing, even if AtualizaCampos did not take the
        ' list path.
        If IsNothing(GetDetail) Then GetDetail = New List(Of csSelecaoFields)
    End Function

End Class
