' Loads and saves EXTRATO_RITA rows through a DBAccess instance, using the inherited field
' properties and Status flag to decide what each object needs. Submit walks a list and skips
' NoChange objects. For each remaining one it builds a parameterised INSERT, UPDATE or DELETE
' according to Status, runs it, stores the returned key for inserts and resets the object to
' NoChange. GetDetail runs a SELECT and hands the DataTable to AtualizaCampos, which either fills
' this object or builds a new list depending on which GetDetail overload called it. Zero, empty
' strings and Date.MinValue are written as NULL, and NULL is read back as those same values.
Option Explicit On

Imports System.Data.OleDb
Imports System.Collections.Generic
Imports System.Data.SQLite
Imports System.Data
Imports DBAccess

Public Class csExtratoRita
    Inherits csExtratoRitaFields

    ''' <summary>
    ''' One instance serves every Submit and GetDetail call made on this object.
    ''' </summary>
    Private ADados As New DBAccess

    ''' <summary>
    ''' Wraps this object in a one-element list so it goes through the same status rules as a batch.
    ''' </summary>
    Public Sub Submit()
        Dim objList(0) As csExtratoRitaFields
        objList(0) = Me
        Submit(objList.ToList)
    End Sub

    Public Sub Submit(ByVal csFieldsClass As List(Of csExtratoRitaFields))
        Dim sSQL As String
        Dim clsTable As csExtratoRitaFields
        Dim cmdInsert As SQLiteCommand

        Dim _ARROBA As String = "@"

        For Each clsTable In csFieldsClass
            ' Loaded, unchanged objects cause no database call.
            If clsTable.Status = MConfig.enumDBStatus.NoChange Then Continue For

            cmdInsert = New SQLiteCommand

            With cmdInsert
                Select Case clsTable.Status
                    ' Add and Edit share the parameter list below; only the command text and the
                    ' handling of the key parameter differ.
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        If clsTable.Status = MConfig.enumDBStatus.Add Then
                            ' The trailing SELECT last_insert_rowid() gives the command a result
                            ' holding the new row's key, which is stored after execution.
                            .CommandText = "INSERT INTO EXTRATO_RITA (" & _
                                "COD_ATLETA," & _
                                "DAT_CTR_INCLUSAO," & _
                                "DAT_MOVIMENTO," & _
                                "DSC_MOVIMENTO," & _
                                "VLR_MOVIMENTO," & _
                                "NOM_CTR_ACESSO," & _
                                "NOM_CTR_PROCESSO," & _
                                "IND_CREDITO," & _
                                "VLR_SALDO," & _
                                "COD_CONVOCACAO_FEDERACAO" & _
                                ")VALUES (" & _
                                _ARROBA & "COD_ATLETA," & _
                                _ARROBA & "DAT_CTR_INCLUSAO," & _
                                _ARROBA & "DAT_MOVIMENTO," & _
                                _ARROBA & "DSC_MOVIMENTO," & _
                                _ARROBA & "VLR_MOVIMENTO," & _
                                _ARROBA & "NOM_CTR_ACESSO," & _
                                _ARROBA & "NOM_CTR_PROCESSO," & _
                                _ARROBA & "IND_CREDITO," & _
                                _ARROBA & "VLR_SALDO," & _
                                _ARROBA & "COD_CONVOCACAO_FEDERACAO);SELECT last_insert_rowid();"
                            .Parameters.Add(_ARROBA & "COD_EXTRATO_RITA", DbType.Int32)
                        Else
                            .CommandText = "UPDATE EXTRATO_RITA SET " & _
                                "COD_ATLETA = " & _ARROBA & "COD_ATLETA," & _
                                "DAT_CTR_INCLUSAO = " & _ARROBA & "DAT_CTR_INCLUSAO," & _
                                "DAT_MOVIMENTO = " & _ARROBA & "DAT_MOVIMENTO," & _
                                "DSC_MOVIMENTO = " & _ARROBA & "DSC_MOVIMENTO," & _
                                "VLR_MOVIMENTO = " & _ARROBA & "VLR_MOVIMENTO," & _
                                "NOM_CTR_ACESSO = " & _ARROBA & "NOM_CTR_ACESSO," & _
                                "NOM_CTR_PROCESSO = " & _ARROBA & "NOM_CTR_PROCESSO," & _
                                "IND_CREDITO = " & _ARROBA & "IND_CREDITO," & _
                                "VLR_SALDO = " & _ARROBA & "VLR_SALDO," & _
                                "COD_CONVOCACAO_FEDERACAO = " & _ARROBA & "COD_CONVOCACAO_FEDERACAO " & _
                                "WHERE COD_EXTRATO_RITA  = " & _ARROBA & "COD_EXTRATO_RITA"
                            ' The key appears only in the WHERE clause, so an update never changes
                            ' COD_EXTRATO_RITA.
                            .Parameters.Add(_ARROBA & "COD_EXTRATO_RITA", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters.Item(_ARROBA & "COD_EXTRATO_RITA").Value = clsTable.PKCODEXTRATORITA
                        End If
                        ' IIf evaluates both branches and returns Object. A code of 0 becomes
                        ' NULL: CODATLETA = 0 is stored as NULL and read back by AtualizaCampos as
                        ' 0, so 0 cannot be kept as a real value.
                        .Parameters.Add(_ARROBA & "COD_ATLETA", DbType.Int32).Value = IIf(clsTable.CODATLETA = 0, DBNull.Value, clsTable.CODATLETA)
                        .Parameters.Add(_ARROBA & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(clsTable.DATCTRINCLUSAO = Date.MinValue, DBNull.Value, clsTable.DATCTRINCLUSAO)
                        .Parameters.Add(_ARROBA & "DAT_MOVIMENTO", DbType.DateTime).Value = IIf(clsTable.DATMOVIMENTO = Date.MinValue, DBNull.Value, clsTable.DATMOVIMENTO)
                        ' The VB string comparison also treats Nothing as equal to String.Empty,
                        ' so both are written as NULL; 80 is the declared parameter size.
                        .Parameters.Add(_ARROBA & "DSC_MOVIMENTO", DbType.String, 80).Value = IIf(clsTable.DSCMOVIMENTO = String.Empty, DBNull.Value, clsTable.DSCMOVIMENTO)
                        .Parameters.Add(_ARROBA & "VLR_MOVIMENTO", DbType.Int32).Value = IIf(clsTable.VLRMOVIMENTO = 0, DBNull.Value, clsTable.VLRMOVIMENTO)
                        .Parameters.Add(_ARROBA & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(clsTable.NOMCTRACESSO = String.Empty, DBNull.Value, clsTable.NOMCTRACESSO)
                        .Parameters.Add(_ARROBA & "NOM_CTR_PROCESSO", DbType.String, 80).Value = IIf(clsTable.NOMCTRPROCESSO = String.Empty, DBNull.Value, clsTable.NOMCTRPROCESSO)
                        ' IND_CREDITO is the only column not mapped to NULL; False is written as a
                        ' value.
                        .Parameters.Add(_ARROBA & "IND_CREDITO", DbType.Boolean).Value = clsTable.INDCREDITO
                        .Parameters.Add(_ARROBA & "VLR_SALDO", DbType.Int32).Value = IIf(clsTable.VLRSALDO = 0, DBNull.Value, clsTable.VLRSALDO)
                        .Parameters.Add(_ARROBA & "COD_CONVOCACAO_FEDERACAO", DbType.Int32).Value = IIf(clsTable.CODCONVOCACAOFEDERACAO = 0, DBNull.Value, clsTable.CODCONVOCACAOFEDERACAO)

                    Case MConfig.enumDBStatus.Delete
                        .CommandText = "DELETE FROM EXTRATO_RITA WHERE COD_EXTRATO_RITA = " & _ARROBA & "COD_EXTRATO_RITA"
                        .Parameters.Add(_ARROBA & "COD_EXTRATO_RITA", DbType.Int32).Value = clsTable.PKCODEXTRATORITA
                End Select
            End With

            ' For Add this return value is taken as the new key. For Edit and Delete it is
            ' ignored.
            Dim iNovaChave As Integer = ADados.ExecuteCommand(cmdInsert, CommandType.Text)

            ' This check must come before the reset below, while Status still holds Add. The PK
            ' setter leaves Add unchanged, so assigning the key does not turn the object into
            ' Edit.
            If clsTable.Status = MConfig.enumDBStatus.Add Then clsTable.PKCODEXTRATORITA = iNovaChave

            ' A second Submit with the same list now skips this object. If ExecuteCommand throws,
            ' this line is not reached and the object keeps its previous status.
            clsTable.Status = MConfig.enumDBStatus.NoChange

        Next

    End Sub

    ''' <summary>
    ''' Chooses its mode from the caller: it reads the stack frame one level up and checks whether
    ''' that method's first parameter is named sWhere. Called from GetDetail(sWhere), it returns a
    ''' new list with one fresh object per row. Called from GetDetail(Integer), it loads each row
    ''' into Me and returns Nothing. With several rows the last one wins, and with no rows Me keeps
    ''' its previous values.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csExtratoRitaFields)
        'Monta o vetor de acordo com a busca
        Dim bCollection As Boolean = New StackTrace(True).GetFrame(1).GetMethod.GetParameters()(0).Name = "sWhere"

        Dim ClassMember As csExtratoRitaFields
        ' In single-object mode the function result is never assigned and stays Nothing.
        If bCollection Then AtualizaCampos = New List(Of csExtratoRitaFields)

        Dim crCurrentRow As DataRow
        For Each crCurrentRow In dtbAtualiza.Rows
            If bCollection Then
                ClassMember = New csExtratoRitaFields
            Else
                ClassMember = Me
            End If

            With ClassMember
                ' LimpaVar sets Status to Add, the setters below leave Add alone, and Status
                ' becomes NoChange at the end, so a freshly loaded object is not seen as edited.
                .LimpaVar()
                .PKCODEXTRATORITA = IIf(crCurrentRow("COD_EXTRATO_RITA") Is DBNull.Value, 0, crCurrentRow("COD_EXTRATO_RITA"))
                .CODATLETA = IIf(crCurrentRow("COD_ATLETA") Is DBNull.Value, 0, crCurrentRow("COD_ATLETA"))
                .DATCTRINCLUSAO = IIf(crCurrentRow("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, crCurrentRow("DAT_CTR_INCLUSAO"))
                .DATMOVIMENTO = IIf(crCurrentRow("DAT_MOVIMENTO") Is DBNull.Value, Date.MinValue, crCurrentRow("DAT_MOVIMENTO"))
                ' Concatenating with vbNullString turns a DBNull into an empty string, the reverse
                ' of Submit writing empty strings as NULL.
                .DSCMOVIMENTO = crCurrentRow("DSC_MOVIMENTO") & vbNullString
                .VLRMOVIMENTO = IIf(crCurrentRow("VLR_MOVIMENTO") Is DBNull.Value, 0, crCurrentRow("VLR_MOVIMENTO"))
                .NOMCTRACESSO = crCurrentRow("NOM_CTR_ACESSO") & vbNullString
                .NOMCTRPROCESSO = crCurrentRow("NOM_CTR_PROCESSO") & vbNullString
                ' The column value is first turned into a string and then converted to Boolean by
                ' the property assignment.
                .INDCREDITO = crCurrentRow("IND_CREDITO") & vbNullString
                .VLRSALDO = IIf(crCurrentRow("VLR_SALDO") Is DBNull.Value, 0, crCurrentRow("VLR_SALDO"))
                .CODCONVOCACAOFEDERACAO = IIf(crCurrentRow("COD_CONVOCACAO_FEDERACAO") Is DBNull.Value, 0, crCurrentRow("COD_CONVOCACAO_FEDERACAO"))

                .Status = MConfig.enumDBStatus.NoChange

            End With

            If bCollection Then AtualizaCampos.Add(ClassMember)

        Next crCurrentRow

    End Function

    Public Sub GetDetail(ByVal PKCODEXTRATORITA As Integer)

        ' The Integer key is concatenated straight into the SQL text; no match leaves this object
        ' unchanged.
        Dim sSQL As String = "select * from extrato_rita where cod_extrato_rita = " & PKCODEXTRATORITA
        Dim dtbResultado As New DataTable

        dtbResultado = ADados.ConsultarSQL(sSQL)

        AtualizaCampos(dtbResultado)

    End Sub

    ''' <summary>
    ''' NoInlining keeps this method as its own stack frame, which AtualizaCampos inspects for the
    ''' sWhere parameter name. Renaming that parameter would switch AtualizaCampos into
    ''' single-object mode.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csExtratoRitaFields)

        Dim sSQL As String = "select * from extrato_rita "
        ' A blank or whitespace-only sWhere selects every row; otherwise the text is appended as
        ' given after WHERE.
        If Trim(sWhere) <> String.Empty Then sSQL &= " where " & sWhere

        Dim dtbResultado As New DataTable
        dtbResultado = ADados.ConsultarSQL(sSQL)
        GetDetail = AtualizaCampos(dtbResultado)
        ' Callers always receive a list, which is empty when no rows match.
        If IsNothing(GetDetail) Then GetDetail = New List(Of csExtratoRitaFields)

    End Function


End Class
