' Persists and loads rows of the COMPETICAO table in SQLite, using the inherited field set as the
' in-memory record. Submit turns each record's Status into one INSERT, UPDATE or DELETE command,
' runs it through the DBAccess instance held by the object, and then marks the record as
' unchanged. The two GetDetail overloads run a SELECT and hand the resulting DataTable to
' AtualizaCampos. AtualizaCampos inspects its caller on the stack: when called from the sWhere
' overload it returns a new list of records, otherwise it copies the row into this object.
Imports DBAccess
Imports System.Data.SQLite

Public Class csCompeticao : Inherits csCompeticaoFields

    ''' <summary>
    ''' Each instance owns its own DBAccess, and both the writes in Submit and the reads in
    ''' GetDetail go through it.
    ''' </summary>
    Dim ADados As New DBAccess

    ''' <summary>
    ''' Atualiza apenas uma linha
    ''' </summary>

    Public Sub Submit()
        ' Single-record form: it wraps this object in a one-item list, so this object's Status
        ' and, after an insert, its PKCODCOMPETICAO are updated in place.
        Submit(New List(Of csCompeticaoFields) From {Me})
    End Sub

    ''' <summary>
    ''' Records are processed one by one in list order, each with its own command. If ExecuteCommand
    ''' throws, the exception leaves Submit: records already handled have been reset to NoChange,
    ''' and the rest keep their pending Status.
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csCompeticaoFields))

        ' The same prefix is used in the SQL text and in every parameter name, so placeholders and
        ' parameters match by name.
        Dim sBind As String = "@"
        Dim cmdSQL As SQLiteCommand
        Dim mId As Integer

        For Each Comp In csFieldsClass

            ' A record with nothing pending has no SQL to run.
            If Comp.Status = enumDBStatus.NoChange Then Continue For

            ' A new command per record keeps one record's parameters from carrying over to the
            ' next.
            cmdSQL = New SQLiteCommand

            With cmdSQL
                Select Case Comp.Status
                    Case enumDBStatus.Add, enumDBStatus.Edit
                        If Comp.Status = enumDBStatus.Add Then
                            ' The column list and the VALUES list are in the same order, and each
                            ' name needs a matching parameter from the shared block below.
                            .CommandText = "INSERT INTO COMPETICAO(" &
                                  "COD_FEDERACAO," &
                                  "NOM_COMPETICAO," &
                                  "DSC_ABRANGENCIA," &
                                  "IND_MASCULINO," &
                                  "DAT_INICIO," &
                                  "DAT_TERMINO," &
                                  "DAT_CTR_INCLUSAO," &
                                  "NOM_CTR_ACESSO," &
                                  "COD_CATEGORIA_COMPETICAO," &
                                  "NOM_CTR_PROCESSO," &
                                  "NOM_ARQUIVO_CLASSIFICACAO," &
                                  "COD_FORMA_DISPUTA," &
                                  "QTD_TEMPO_PERIODO," &
                                  "QTD_TEMPO_PRORROGACAO," &
                                  "IND_ACEITA_CONVIDADO," &
                                  "IND_CLASSIFICACAO," &
                                  "QTD_PERIODOS," &
                                  "COD_MODALIDADE_ESPORTIVA," &
                                  "NOM_ABREVIADO," &
                                  "QTD_PRORROGACAO," &
                                  "QTD_PONTO_SET," &
                                  "QTD_PONTO_SET_DESEMPATE," &
                                  "COD_EXTERNO," &
                                  "COD_DIVISAO_CAMPEONATO," &
                                  "IND_SITE," &
                                  "QTD_SUBSTITUICAO," &
                                  "IND_ACEITA_TIME_INCOMPLETO" &
                                  ")" &
                                  "VALUES (" &
                                  sBind & "COD_FEDERACAO," &
                                  sBind & "NOM_COMPETICAO," &
                                  sBind & "DSC_ABRANGENCIA," &
                                  sBind & "IND_MASCULINO," &
                                  sBind & "DAT_INICIO," &
                                  sBind & "DAT_TERMINO," &
                                  sBind & "DAT_CTR_INCLUSAO," &
                                  sBind & "NOM_CTR_ACESSO," &
                                  sBind & "COD_CATEGORIA_COMPETICAO," &
                                  sBind & "NOM_CTR_PROCESSO," &
                                  sBind & "NOM_ARQUIVO_CLASSIFICACAO," &
                                  sBind & "COD_FORMA_DISPUTA," &
                                  sBind & "QTD_TEMPO_PERIODO," &
                                  sBind & "QTD_TEMPO_PRORROGACAO," &
                                  sBind & "IND_ACEITA_CONVIDADO," &
                                  sBind & "IND_CLASSIFICACAO," &
                                  sBind & "QTD_PERIODOS," &
                                  sBind & "COD_MODALIDADE_ESPORTIVA," &
                                  sBind & "NOM_ABREVIADO," &
                                  sBind & "QTD_PRORROGACAO," &
                                  sBind & "QTD_PONTO_SET," &
                                  sBind & "QTD_PONTO_SET_DESEMPATE," &
                                  sBind & "COD_EXTERNO," &
                                  sBind & "COD_DIVISAO_CAMPEONATO," &
                                  sBind & "IND_SITE," &
                                  sBind & "QTD_SUBSTITUICAO," &
                                  sBind & "IND_ACEITA_TIME_INCOMPLETO" &
                                  ");"

                            .CommandText &= "SELECT last_insert_rowid();"

                            .Parameters.Add(sBind & "COD_COMPETICAO", DbType.Int32)
                        Else
                            ' Every column except the key is rewritten from the record's current
                            ' values, so a field left at its default overwrites the stored value.
                            .CommandText = "UPDATE COMPETICAO SET " &
                                  "COD_FEDERACAO = " & sBind & "COD_FEDERACAO," &
                                  "NOM_COMPETICAO = " & sBind & "NOM_COMPETICAO," &
                                  "DSC_ABRANGENCIA = " & sBind & "DSC_ABRANGENCIA," &
                                  "IND_MASCULINO = " & sBind & "IND_MASCULINO," &
                                  "DAT_INICIO = " & sBind & "DAT_INICIO," &
                                  "DAT_TERMINO = " & sBind & "DAT_TERMINO," &
                                  "DAT_CTR_INCLUSAO = " & sBind & "DAT_CTR_INCLUSAO," &
                                  "NOM_CTR_ACESSO = " & sBind & "NOM_CTR_ACESSO," &
                                  "COD_CATEGORIA_COMPETICAO = " & sBind & "COD_CATEGORIA_COMPETICAO," &
                                  "NOM_CTR_PROCESSO = " & sBind & "NOM_CTR_PROCESSO," &
                                  "NOM_ARQUIVO_CLASSIFICACAO = " & sBind & "NOM_ARQUIVO_CLASSIFICACAO," &
                                  "COD_FORMA_DISPUTA = " & sBind & "COD_FORMA_DISPUTA," &
                                  "QTD_TEMPO_PERIODO = " & sBind & "QTD_TEMPO_PERIODO," &
                                  "QTD_TEMPO_PRORROGACAO = " & sBind & "QTD_TEMPO_PRORROGACAO," &
                                  "IND_ACEITA_CONVIDADO = " & sBind & "IND_ACEITA_CONVIDADO," &
                                  "IND_CLASSIFICACAO = " & sBind & "IND_CLASSIFICACAO," &
                                  "QTD_PERIODOS = " & sBind & "QTD_PERIODOS," &
                                  "COD_MODALIDADE_ESPORTIVA = " & sBind & "COD_MODALIDADE_ESPORTIVA," &
                                  "NOM_ABREVIADO = " & sBind & "NOM_ABREVIADO," &
                                  "QTD_PRORROGACAO = " & sBind & "QTD_PRORROGACAO," &
                                  "QTD_PONTO_SET = " & sBind & "QTD_PONTO_SET," &
                                  "QTD_PONTO_SET_DESEMPATE = " & sBind & "QTD_PONTO_SET_DESEMPATE," &
                                  "COD_EXTERNO = " & sBind & "COD_EXTERNO," &
                                  "COD_DIVISAO_CAMPEONATO = " & sBind & "COD_DIVISAO_CAMPEONATO," &
                                  "IND_SITE = " & sBind & "IND_SITE," &
                                  "QTD_SUBSTITUICAO = " & sBind & "QTD_SUBSTITUICAO," &
                                  "IND_ACEITA_TIME_INCOMPLETO = " & sBind & "IND_ACEITA_TIME_INCOMPLETO" &
                                  " WHERE COD_COMPETICAO = " & sBind & "COD_COMPETICAO"

                            ' The key comes from PKCODCOMPETICAO. If no row has that key, for
                            ' example a record still at 0, the UPDATE changes no rows.
                            .Parameters.Add(sBind & "COD_COMPETICAO", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(sBind & "COD_COMPETICAO").Value = Comp.PKCODCOMPETICAO
                        End If

                        ' These parameters serve both the INSERT and the UPDATE. To add a column,
                        ' add it to the INSERT column and VALUES lists, to the SET list, here, and
                        ' to the reading in AtualizaCampos.
                        .Parameters.Add(sBind & "COD_FEDERACAO", DbType.Int32).Value = Comp.CODFEDERACAO
                        .Parameters.Add(sBind & "NOM_COMPETICAO", DbType.String).Value = Comp.NOMCOMPETICAO
                        .Parameters.Add(sBind & "DSC_ABRANGENCIA", DbType.String).Value = Comp.DSCABRANGENCIA
                        .Parameters.Add(sBind & "IND_MASCULINO", DbType.Boolean).Value = Comp.INDMASCULINO
                        .Parameters.Add(sBind & "DAT_INICIO", DbType.DateTime).Value = Comp.DATINICIO
                        .Parameters.Add(sBind & "DAT_TERMINO", DbType.DateTime).Value = Comp.DATTERMINO
                        .Parameters.Add(sBind & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = Comp.DATCTRINCLUSAO
                        .Parameters.Add(sBind & "NOM_CTR_ACESSO", DbType.String).Value = Comp.NOMCTRACESSO
                        .Parameters.Add(sBind & "COD_CATEGORIA_COMPETICAO", DbType.Int32).Value = Comp.CODCATEGORIACOMPETICAO
                        .Parameters.Add(sBind & "NOM_CTR_PROCESSO", DbType.String).Value = Comp.NOMCTRPROCESSO
                        .Parameters.Add(sBind & "NOM_ARQUIVO_CLASSIFICACAO", DbType.String).Value = Comp.NOMARQUIVOCLASSIFICACAO
                        .Parameters.Add(sBind & "COD_FORMA_DISPUTA", DbType.Int32).Value = Comp.CODFORMADISPUTA
                        .Parameters.Add(sBind & "QTD_TEMPO_PERIODO", DbType.Int32).Value = Comp.QTDTEMPOPERIODO
                        .Parameters.Add(sBind & "QTD_TEMPO_PRORROGACAO", DbType.Int32).Value = Comp.QTDTEMPOPRORROGACAO
                        .Parameters.Add(sBind & "IND_ACEITA_CONVIDADO", DbType.Boolean).Value = Comp.INDACEITACONVIDADO
                        .Parameters.Add(sBind & "IND_CLASSIFICACAO", DbType.Boolean).Value = Comp.INDCLASSIFICACAO
                        .Parameters.Add(sBind & "QTD_PERIODOS", DbType.Int32).Value = Comp.QTDPERIODOS
                        .Parameters.Add(sBind & "COD_MODALIDADE_ESPORTIVA", DbType.Int32).Value = Comp.CODMODALIDADEESPORTIVA
                        .Parameters.Add(sBind & "NOM_ABREVIADO", DbType.String).Value = Comp.NOMABREVIADO
                        .Parameters.Add(sBind & "QTD_PRORROGACAO", DbType.Int32).Value = Comp.QTDPRORROGACAO
                        .Parameters.Add(sBind & "QTD_PONTO_SET", DbType.Int32).Value = Comp.QTDPONTOSET
                        .Parameters.Add(sBind & "QTD_PONTO_SET_DESEMPATE", DbType.Int32).Value = Comp.QTDPONTOSETDESEMPATE
                        .Parameters.Add(sBind & "COD_EXTERNO", DbType.Int32).Value = Comp.CODEXTERNO
                        .Parameters.Add(sBind & "COD_DIVISAO_CAMPEONATO", DbType.Int32).Value = Comp.CODDIVISAOCAMPEONATO
                        .Parameters.Add(sBind & "IND_SITE", DbType.Boolean).Value = Comp.INDSITE
                        .Parameters.Add(sBind & "QTD_SUBSTITUICAO", DbType.Int32).Value = Comp.QTDSUBSTITUICAO
                        .Parameters.Add(sBind & "IND_ACEITA_TIME_INCOMPLETO", DbType.Boolean).Value = Comp.INDACEITATIMEINCOMPLETO

                    Case enumDBStatus.Delete
                        ' Only the key is bound for a delete, so the other field values play no
                        ' part.
                        .CommandText = "DELETE FROM COMPETICAO WHERE COD_COMPETICAO = " & sBind & "COD_COMPETICAO"

                        .Parameters.Add(sBind & "COD_COMPETICAO", DbType.Int32).Value = Comp.PKCODCOMPETICAO
                End Select
            End With

            ' For Edit and Delete the returned value is stored in mId but not used afterwards.
            mId = ADados.ExecuteCommand(cmdSQL, CommandType.Text)

            If Comp.Status = enumDBStatus.Add Then
                Comp.PKCODCOMPETICAO = mId
            End If
            ' Reached for every record that ran a command, so a second Submit on the same list
            ' issues nothing until a Status is changed again.
            Comp.Status = enumDBStatus.NoChange

        Next
    End Sub

    ''' <summary>
    ''' Maps DataTable rows to records and turns database NULLs into defaults. It either builds a
    ''' list (multi mode) or fills this object (single mode), depending on who called it.
    ''' </summary>
    Private Function AtualizaCampos(dtbAtualiza As DataTable) As List(Of csCompeticaoFields)
        Dim lstRetorno As List(Of csCompeticaoFields)
        ' Frame 1 is the direct caller. Multi mode is chosen only when that caller's first
        ' parameter is named sWhere, which holds for the string GetDetail overload. Renaming that
        ' parameter switches it to single mode. A caller with no parameters makes the (0) index
        ' throw IndexOutOfRangeException.
        Dim bMultiplos As Boolean = (New StackTrace(True).GetFrame(1).GetMethod.GetParameters()(0).Name = "sWhere")

        If bMultiplos Then
            lstRetorno = New List(Of csCompeticaoFields)
        End If
        For Each dtrAtualiza As DataRow In dtbAtualiza.Rows
            Dim dados As csCompeticaoFields
            ' In single mode every row is written into this same object, so with several rows the
            ' last one wins. With zero rows this object is left untouched, not even cleared.
            If bMultiplos Then dados = New csCompeticaoFields Else dados = Me

            dados.LimpaVar()

            With dtrAtualiza
                ' NULL columns become 0, an empty string, False or Date.MinValue. After loading, a
                ' stored NULL can't be told apart from a real 0 or False, and a later Submit
                ' writes these defaults back.
                dados.PKCODCOMPETICAO = IIf(.Item("COD_COMPETICAO") Is DBNull.Value, 0, .Item("COD_COMPETICAO"))
                dados.CODFEDERACAO = IIf(.Item("COD_FEDERACAO") Is DBNull.Value, 0, .Item("COD_FEDERACAO"))
                dados.NOMCOMPETICAO = IIf(.Item("NOM_COMPETICAO") Is DBNull.Value, String.Empty, .Item("NOM_COMPETICAO"))
                dados.DSCABRANGENCIA = IIf(.Item("DSC_ABRANGENCIA") Is DBNull.Value, String.Empty, .Item("DSC_ABRANGENCIA"))
                dados.INDMASCULINO = IIf(.Item("IND_MASCULINO") Is DBNull.Value, False, .Item("IND_MASCULINO"))
                dados.DATINICIO = IIf(.Item("DAT_INICIO") Is DBNull.Value, Date.MinValue, .Item("DAT_INICIO"))
                dados.DATTERMINO = IIf(.Item("DAT_TERMINO") Is DBNull.Value, Date.MinValue, .Item("DAT_TERMINO"))
                dados.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
                dados.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
                dados.CODCATEGORIACOMPETICAO = IIf(.Item("COD_CATEGORIA_COMPETICAO") Is DBNull.Value, 0, .Item("COD_CATEGORIA_COMPETICAO"))
                dados.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))
                dados.NOMARQUIVOCLASSIFICACAO = IIf(.Item("NOM_ARQUIVO_CLASSIFICACAO") Is DBNull.Value, String.Empty, .Item("NOM_ARQUIVO_CLASSIFICACAO"))
                dados.CODFORMADISPUTA = IIf(.Item("COD_FORMA_DISPUTA") Is DBNull.Value, 0, .Item("COD_FORMA_DISPUTA"))
                dados.QTDTEMPOPERIODO = IIf(.Item("QTD_TEMPO_PERIODO") Is DBNull.Value, 0, .Item("QTD_TEMPO_PERIODO"))
                dados.QTDTEMPOPRORROGACAO = IIf(.Item("QTD_TEMPO_PRORROGACAO") Is DBNull.Value, 0, .Item("QTD_TEMPO_PRORROGACAO"))
                dados.INDACEITACONVIDADO = IIf(.Item("IND_ACEITA_CONVIDADO") Is DBNull.Value, False, .Item("IND_ACEITA_CONVIDADO"))
                dados.INDCLASSIFICACAO = IIf(.Item("IND_CLASSIFICACAO") Is DBNull.Value, False, .Item("IND_CLASSIFICACAO"))
                dados.QTDPERIODOS = IIf(.Item("QTD_PERIODOS") Is DBNull.Value, 0, .Item("QTD_PERIODOS"))
                dados.CODMODALIDADEESPORTIVA = IIf(.Item("COD_MODALIDADE_ESPORTIVA") Is DBNull.Value, 0, .Item("COD_MODALIDADE_ESPORTIVA"))
                dados.NOMABREVIADO = IIf(.Item("NOM_ABREVIADO") Is DBNull.Value, String.Empty, .Item("NOM_ABREVIADO"))
                dados.QTDPRORROGACAO = IIf(.Item("QTD_PRORROGACAO") Is DBNull.Value, 0, .Item("QTD_PRORROGACAO"))
                dados.QTDPONTOSET = IIf(.Item("QTD_PONTO_SET") Is DBNull.Value, 0, .Item("QTD_PONTO_SET"))
                dados.QTDPONTOSETDESEMPATE = IIf(.Item("QTD_PONTO_SET_DESEMPATE") Is DBNull.Value, 0, .Item("QTD_PONTO_SET_DESEMPATE"))
                dados.CODEXTERNO = IIf(.Item("COD_EXTERNO") Is DBNull.Value, 0, .Item("COD_EXTERNO"))
                dados.CODDIVISAOCAMPEONATO = IIf(.Item("COD_DIVISAO_CAMPEONATO") Is DBNull.Value, 0, .Item("COD_DIVISAO_CAMPEONATO"))
                dados.INDSITE = IIf(.Item("IND_SITE") Is DBNull.Value, False, .Item("IND_SITE"))
                dados.QTDSUBSTITUICAO = IIf(.Item("QTD_SUBSTITUICAO") Is DBNull.Value, 0, .Item("QTD_SUBSTITUICAO"))
                dados.INDACEITATIMEINCOMPLETO = IIf(.Item("IND_ACEITA_TIME_INCOMPLETO") Is DBNull.Value, False, .Item("IND_ACEITA_TIME_INCOMPLETO"))

                ' Freshly loaded records count as unchanged, so passing them to Submit runs no SQL
                ' until a Status is set.
                dados.Status = enumDBStatus.NoChange
            End With

            ' Each row gets its own csCompeticaoFields object in multi mode, so list items don't
            ' share state.
            If bMultiplos Then lstRetorno.Add(dados)

        Next

        ' In single mode the list is never created, so Nothing is returned.
        Return lstRetorno

    End Function

    ''' <summary>
    ''' Carrega apenas um registro
    ''' </summary>

    Public Sub GetDetail(ByVal PKCODCOMPETICAO As Integer)

        ' The integer is concatenated into the text, e.g. 7 gives "select * from COMPETICAO where
        ' cod_COMPETICAO = 7". When no row matches, the earlier field values and Status of this
        ' object remain.
        Dim strSQL As String = "select * from COMPETICAO where cod_COMPETICAO = " & PKCODCOMPETICAO

        Dim dtbCamposRetornados As New DataTable
        dtbCamposRetornados = ADados.ConsultarSQL(strSQL)

        ' The return value is ignored because this call runs in single mode and the results land
        ' in this object's fields.
        AtualizaCampos(dtbCamposRetornados)

    End Sub

    ''' <summary>
    ''' Carrega múltiplos registros
    ''' </summary>

    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csCompeticaoFields)

        ' The NoInlining attribute keeps this method as its own stack frame, which AtualizaCampos
        ' needs in order to see the sWhere parameter name. sWhere is added verbatim after " where
        ' ", so it must be a complete SQL condition.
        Dim strSQL As String = "select * from COMPETICAO"
        ' An empty or whitespace-only sWhere drops the WHERE clause and loads every row of the
        ' table.
        If Trim(sWhere) <> String.Empty Then
            strSQL = strSQL & " where " & sWhere
        End If

        Dim dtbCamposRetornados As New DataTable
        dtbCamposRetornados = ADados.ConsultarSQL(strSQL)

        Dim lstRetorno As List(Of csCompeticaoFields) = AtualizaCampos(dtbCamposRetornados)
        ' Fallback for the case where AtualizaCampos ran in single mode and returned Nothing:
        ' callers then get an empty list, never Nothing.
        If IsNothing(lstRetorno) Then
            lstRetorno = New List(Of csCompeticaoFields)
        End If

        Return lstRetorno

    End Function

End Class
