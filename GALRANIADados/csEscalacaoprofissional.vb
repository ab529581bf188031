' Reads and writes rows of the SQLite table escalacao_profissional. csEscalacaoprofissionalFields
' holds one row with the same NoChange-to-Edit tracking. csEscalacaoprofissional inherits it and
' adds database access through DBAccess. Submit walks a list of records and issues one INSERT,
' UPDATE or DELETE per record according to its Status, then writes back new keys and resets Status
' to NoChange. GetDetail reads rows back through AtualizaCampos, which either fills this object or
' builds a new list, depending on which GetDetail overload called it.
Imports System.Data.SQLite
Imports System.Collections.Generic

''' <summary>
''' One row of escalacao_profissional in memory. Every setter moves Status from NoChange to Edit and
''' leaves Add or Delete as they are.
''' </summary>
Public Class csEscalacaoprofissionalFields
    Private iStatus As MConfig.enumDBStatus

    Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal value As MConfig.enumDBStatus)
            iStatus = value
        End Set
    End Property

    Private M_CODESCALACAOPROFISSIONAL As Integer
    Public Property PKCODESCALACAOPROFISSIONAL() As Integer
        Get
            Return M_CODESCALACAOPROFISSIONAL
        End Get
        Set(ByVal value As Integer)
            M_CODESCALACAOPROFISSIONAL = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_CODJOGO As Integer
    Public Property CODJOGO() As Integer
        Get
            Return M_CODJOGO
        End Get
        Set(ByVal value As Integer)
            M_CODJOGO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_CODPROFISSIONALFILIADO As Integer
    Public Property CODPROFISSIONALFILIADO() As Integer
        Get
            Return M_CODPROFISSIONALFILIADO
        End Get
        Set(ByVal value As Integer)
            M_CODPROFISSIONALFILIADO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_CODFUNCAOTECNICA As Integer
    Public Property CODFUNCAOTECNICA() As Integer
        Get
            Return M_CODFUNCAOTECNICA
        End Get
        Set(ByVal value As Integer)
            M_CODFUNCAOTECNICA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_DATCTRINCLUSAO As Date
    Public Property DATCTRINCLUSAO() As Date
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(ByVal value As Date)
            M_DATCTRINCLUSAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_NOMCTRACESSO As String
    Public Property NOMCTRACESSO() As String
        Get
            Return M_NOMCTRACESSO
        End Get
        Set(ByVal value As String)
            M_NOMCTRACESSO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_NOMCTRPROCESSO As String
    Public Property NOMCTRPROCESSO() As String
        Get
            Return M_NOMCTRPROCESSO
        End Get
        Set(ByVal value As String)
            M_NOMCTRPROCESSO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_CODTIME As Integer
    Public Property CODTIME() As Integer
        Get
            Return M_CODTIME
        End Get
        Set(ByVal value As Integer)
            M_CODTIME = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_QTDFALTA As Integer
    Public Property QTDFALTA() As Integer
        Get
            Return M_QTDFALTA
        End Get
        Set(ByVal value As Integer)
            M_QTDFALTA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_INDDESQUALIFICADO As Boolean
    Public Property INDDESQUALIFICADO() As Boolean
        Get
            Return M_INDDESQUALIFICADO
        End Get
        Set(ByVal value As Boolean)
            M_INDDESQUALIFICADO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' Clears each field to the value Submit turns into NULL (0, default Date, empty string) and
    ''' marks the record Add. A freshly cleared object therefore submits as an INSERT of a mostly
    ''' NULL row; IND_DESQUALIFICADO is the exception and is written as false.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODESCALACAOPROFISSIONAL = 0
        M_CODJOGO = 0
        M_CODPROFISSIONALFILIADO = 0
        M_CODFUNCAOTECNICA = 0
        M_DATCTRINCLUSAO = Nothing
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        M_CODTIME = 0
        M_QTDFALTA = 0
        M_INDDESQUALIFICADO = False
        iStatus = MConfig.enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Only the status changes. The next Submit deletes by PKCODESCALACAOPROFISSIONAL, so that key
    ''' must hold the stored row's value.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub

End Class

''' <summary>
''' Because it inherits the field class, an instance is itself a record: the parameterless Submit
''' and GetDetail(Integer) both work on Me.
''' </summary>
Public Class csEscalacaoprofissional
    Inherits csEscalacaoprofissionalFields

    Dim ADados As New DBAccess

    '------------------------------------------------------------------------------------
    'SUBMIT DATA - INCLUI/ALTERA/EXCLUI - Update your Insert/Update/Delete SQL strings
    '------------------------------------------------------------------------------------
    Public Sub Submit()
        ' Wraps Me in a one-element array so the single record goes through the list logic,
        ' including writing the new key back onto Me after an insert.
        Dim aFields() As csEscalacaoprofissionalFields = {Me}
        Submit(aFields.ToList())
    End Sub


    '------------------------------------------------------------------------------------
    'SUBMIT DATA - INCLUI/ALTERA/EXCLUI - Update your Insert/Update/Delete SQL strings
    '------------------------------------------------------------------------------------
    Public Sub Submit(ByVal csFieldsClass As List(Of csEscalacaoprofissionalFields))

        Dim CmdExecute As SQLiteCommand
        Dim sParamSimbol As String = "@"

        ' Records are handled in list order, one command each, and this method opens no
        ' transaction. If ExecuteCommand throws, earlier records stay written and marked NoChange,
        ' while this record and the rest keep their statuses.
        For Each csFields As csEscalacaoprofissionalFields In csFieldsClass
            ' NoChange records send no command and keep their status.
            If csFields.Status = MConfig.enumDBStatus.NoChange Then Continue For
            CmdExecute = New SQLiteCommand
            With CmdExecute

                Select Case csFields.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        If csFields.Status = MConfig.enumDBStatus.Add Then
                            .CommandText = "INSERT INTO escalacao_profissional(COD_JOGO," _
                            & "COD_PROFISSIONAL_FILIADO," _
                            & "COD_FUNCAO_TECNICA," _
                            & "DAT_CTR_INCLUSAO," _
                            & "NOM_CTR_ACESSO," _
                            & "NOM_CTR_PROCESSO," _
                            & "COD_TIME," _
                            & "QTD_FALTA," _
                            & "IND_DESQUALIFICADO" _
                                & ")" _
                            & "VALUES (" _
                            & sParamSimbol & "COD_JOGO," _
                            & sParamSimbol & "COD_PROFISSIONAL_FILIADO," _
                            & sParamSimbol & "COD_FUNCAO_TECNICA," _
                            & sParamSimbol & "DAT_CTR_INCLUSAO," _
                            & sParamSimbol & "NOM_CTR_ACESSO," _
                            & sParamSimbol & "NOM_CTR_PROCESSO," _
                            & sParamSimbol & "COD_TIME," _
                            & sParamSimbol & "QTD_FALTA," _
                            & sParamSimbol & "IND_DESQUALIFICADO" _
                                & ");"

                            ' Appending this query makes the same command return the rowid SQLite
                            ' assigned to the insert. Whatever ExecuteCommand returns is then
                            ' stored as the record's key further down.
                            .CommandText &= "SELECT last_insert_rowid();"
                            .Parameters.Add(sParamSimbol & "COD_ESCALACAO_PROFISSIONAL", DbType.Int32)
                        Else
                            .CommandText = "UPDATE escalacao_profissional SET " _
                               & "COD_JOGO = " & sParamSimbol & "COD_JOGO," _
                               & "COD_PROFISSIONAL_FILIADO = " & sParamSimbol & "COD_PROFISSIONAL_FILIADO," _
                               & "COD_FUNCAO_TECNICA = " & sParamSimbol & "COD_FUNCAO_TECNICA," _
                               & "DAT_CTR_INCLUSAO = " & sParamSimbol & "DAT_CTR_INCLUSAO," _
                               & "NOM_CTR_ACESSO = " & sParamSimbol & "NOM_CTR_ACESSO," _
                               & "NOM_CTR_PROCESSO = " & sParamSimbol & "NOM_CTR_PROCESSO," _
                               & "COD_TIME = " & sParamSimbol & "COD_TIME," _
                               & "QTD_FALTA = " & sParamSimbol & "QTD_FALTA," _
                               & "IND_DESQUALIFICADO = " & sParamSimbol & "IND_DESQUALIFICADO" _
                            & " WHERE COD_ESCALACAO_PROFISSIONAL = " & sParamSimbol & "COD_ESCALACAO_PROFISSIONAL"


                            ' On update the key appears only in the WHERE clause, so a stored
                            ' row's key is never rewritten.
                            .Parameters.Add(sParamSimbol & "COD_ESCALACAO_PROFISSIONAL", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(sParamSimbol & "COD_ESCALACAO_PROFISSIONAL").Value = csFields.PKCODESCALACAOPROFISSIONAL
                        End If
                        ' IIf compares with Nothing, which for an Integer means 0, so a zero is
                        ' stored as NULL: CODJOGO 0 goes in as NULL, CODJOGO 7 as 7. The same rule
                        ' holds for the other Integer fields and for a default Date. IIf evaluates
                        ' both branches before choosing one.
                        .Parameters.Add(sParamSimbol & "COD_JOGO", DbType.Int32).Value = IIf(csFields.CODJOGO = Nothing, DBNull.Value, csFields.CODJOGO)
                        .Parameters.Add(sParamSimbol & "COD_PROFISSIONAL_FILIADO", DbType.Int32).Value = IIf(csFields.CODPROFISSIONALFILIADO = Nothing, DBNull.Value, csFields.CODPROFISSIONALFILIADO)
                        .Parameters.Add(sParamSimbol & "COD_FUNCAO_TECNICA", DbType.Int32).Value = IIf(csFields.CODFUNCAOTECNICA = Nothing, DBNull.Value, csFields.CODFUNCAOTECNICA)
                        .Parameters.Add(sParamSimbol & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(csFields.DATCTRINCLUSAO = Nothing, DBNull.Value, csFields.DATCTRINCLUSAO)
                        ' VB string comparison treats Nothing and String.Empty as equal, so a null
                        ' name and an empty name are both stored as NULL.
                        .Parameters.Add(sParamSimbol & "NOM_CTR_ACESSO", DbType.String).Value = IIf(csFields.NOMCTRACESSO = String.Empty, DBNull.Value, csFields.NOMCTRACESSO)
                        .Parameters.Add(sParamSimbol & "NOM_CTR_PROCESSO", DbType.String).Value = IIf(csFields.NOMCTRPROCESSO = String.Empty, DBNull.Value, csFields.NOMCTRPROCESSO)
                        .Parameters.Add(sParamSimbol & "COD_TIME", DbType.Int32).Value = IIf(csFields.CODTIME = Nothing, DBNull.Value, csFields.CODTIME)
                        .Parameters.Add(sParamSimbol & "QTD_FALTA", DbType.Int32).Value = IIf(csFields.QTDFALTA = Nothing, DBNull.Value, csFields.QTDFALTA)
                        ' Booleans get no empty-to-NULL mapping: False is sent as false.
                        .Parameters.Add(sParamSimbol & "IND_DESQUALIFICADO", DbType.Boolean).Value = csFields.INDDESQUALIFICADO
                    Case MConfig.enumDBStatus.Delete
                        ' A delete needs only the key; the record's other field values are
                        ' ignored.
                        .CommandText = "DELETE FROM escalacao_profissional WHERE COD_ESCALACAO_PROFISSIONAL = " & sParamSimbol & "COD_ESCALACAO_PROFISSIONAL"
                        .Parameters.Add(sParamSimbol & "COD_ESCALACAO_PROFISSIONAL", DbType.Int32).Value = csFields.PKCODESCALACAOPROFISSIONAL
                End Select

            End With

            'Executa o comando SQL
            Dim iResult As Integer = ADados.ExecuteCommand(CmdExecute, CommandType.Text)

            'Se for uma inclusăo, recebe o código retornado
            If csFields.Status = MConfig.enumDBStatus.Add Then csFields.PKCODESCALACAOPROFISSIONAL = iResult

            ' Reached after every successful command, so submitting the same list again sends
            ' nothing for these records unless they are changed or re-marked.
            csFields.Status = MConfig.enumDBStatus.NoChange

        Next

    End Sub


    '----------------------------------------------------------------------------------------
    ' ATUALIZA PROPRIEDADES
    '----------------------------------------------------------------------------------------
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csEscalacaoprofissionalFields)

        ' Picks the mode from the caller, because frame 1 is the method that called
        ' AtualizaCampos. From GetDetail(sWhere) the first parameter is named sWhere, so bLista is
        ' True and a new list is built. From GetDetail(PKCODESCALACAOPROFISSIONAL) it is False and
        ' rows are copied into Me. Renaming either parameter changes this result.
        Dim bLista As Boolean = New System.Diagnostics.StackTrace(True).GetFrame(1).GetMethod.GetParameters()(0).Name = "sWhere"
        Dim Result As List(Of csEscalacaoprofissionalFields)

        If bLista Then Result = New List(Of csEscalacaoprofissionalFields)

        Dim csFields As csEscalacaoprofissionalFields
        Dim CurrentRow As DataRow

        ' In single-object mode each row overwrites Me, so when several rows match only the last
        ' one remains.
        For Each CurrentRow In dtbAtualiza.Rows
            If bLista Then
                csFields = New csEscalacaoprofissionalFields
            Else
                csFields = Me
            End If
            ' LimpaVar first sets Status to Add, so the setters below leave it as Add instead of
            ' making it Edit. Status becomes NoChange only once all fields are filled.
            csFields.LimpaVar()

            With CurrentRow
                ' NULL columns become 0, default Date or empty string, the inverse of Submit's
                ' mapping. A NULL in these columns, read and then submitted again, is therefore
                ' written back as NULL.
                csFields.PKCODESCALACAOPROFISSIONAL = IIf(.Item("COD_ESCALACAO_PROFISSIONAL") Is DBNull.Value, 0, .Item("COD_ESCALACAO_PROFISSIONAL"))
                csFields.CODJOGO = IIf(.Item("COD_JOGO") Is DBNull.Value, 0, .Item("COD_JOGO"))
                csFields.CODPROFISSIONALFILIADO = IIf(.Item("COD_PROFISSIONAL_FILIADO") Is DBNull.Value, 0, .Item("COD_PROFISSIONAL_FILIADO"))
                csFields.CODFUNCAOTECNICA = IIf(.Item("COD_FUNCAO_TECNICA") Is DBNull.Value, 0, .Item("COD_FUNCAO_TECNICA"))
                csFields.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Nothing, .Item("DAT_CTR_INCLUSAO"))
                csFields.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
                csFields.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))
                csFields.CODTIME = IIf(.Item("COD_TIME") Is DBNull.Value, 0, .Item("COD_TIME"))
                csFields.QTDFALTA = IIf(.Item("QTD_FALTA") Is DBNull.Value, 0, .Item("QTD_FALTA"))
                csFields.INDDESQUALIFICADO = IIf(.Item("IND_DESQUALIFICADO") Is DBNull.Value, False, .Item("IND_DESQUALIFICADO"))
                csFields.Status = MConfig.enumDBStatus.NoChange
            End With

            If bLista Then Result.Add(csFields)
        Next

        ' In single-object mode Result is never assigned, so Nothing is returned.
        Return Result

    End Function


    '--------------------------------------------------------------------------------
    'GET ALL DETAiLS - RETORNA UM RECORDCOUNT - Use para consultas simples com UM retorno
    '--------------------------------------------------------------------------------
    Public Sub GetDetail(ByVal PKCODESCALACAOPROFISSIONAL As Integer)
        '1. Create a new command
        Dim sSQL As String
        ' The key is an Integer, so concatenating it produces a plain numeric literal.
        sSQL = "select * from escalacao_profissional " _
            & "where cod_escalacao_profissional = " & PKCODESCALACAOPROFISSIONAL

        '2. Create a New DataAdapter
        Dim dtbAtualiza As New DataTable
        dtbAtualiza = ADados.ConsultarSQL(sSQL)

        ' The return value is discarded; the row's values end up in Me's properties. If no row
        ' matches, the loop never runs and Me keeps whatever values and Status it already had.
        AtualizaCampos(dtbAtualiza)
    End Sub

    '--------------------------------------------------------------------------------
    'GET ALL DETAiLS - RETORNA UM RECORDCOUNT - Use para consultas simples com UM retorno
    '--------------------------------------------------------------------------------
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(Optional ByVal sWhere As String = "") As List(Of csEscalacaoprofissionalFields)

        Dim Result As List(Of csEscalacaoprofissionalFields)
        Dim sSQL As String
        ' Without a condition every row of the table comes back; sWhere is appended as raw SQL
        ' text after WHERE.
        sSQL = "select * from escalacao_profissional"

        If Trim(sWhere) <> String.Empty Then
            sSQL &= " where " & sWhere
        End If

        '2. Create a New DataAdapter
        Dim dtbAtualiza As New DataTable
        dtbAtualiza = ADados.ConsultarSQL(sSQL)

        Result = AtualizaCampos(dtbAtualiza)
        ' Callers always get a list, empty when no rows match, never Nothing.
        If IsNothing(Result) Then Result = New List(Of csEscalacaoprofissionalFields)

        GetDetail = Result

    End Function

End Class
