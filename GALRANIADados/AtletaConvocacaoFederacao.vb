' Maps rows of the ATLETA_CONVOCACAO_FEDERACAO table to and from objects in SQLite.
' csAtletaConvocacaoFederacaoFields holds one row's values and a change status. Its property
' setters move that status from NoChange to Edit, LimpaVar sets Add and DeleteRecord sets Delete.
' csAtletaConvocacaoFederacao inherits those fields and loads them through GetDetail, which runs a
' SELECT via DBAccess and feeds the DataTable to AtualizaCampos. It writes them back through
' Submit, which picks INSERT, UPDATE or DELETE by status and then resets the status to NoChange.
' Zero numbers, Date.MinValue and empty strings are stored as NULL and read back as those same
' defaults.
Imports DBAccess
Imports System.Data
Imports System.Data.SQLite

Public Class csAtletaConvocacaoFederacao
    Inherits csAtletaConvocacaoFederacaoFields
    ''' <summary>
    ''' Data access helper used by every query and command this object runs; the field initializer
    ''' gives each instance its own.
    ''' </summary>
    Dim ADados As New DBAccess
    ''' <summary>
    ''' Saves only this object by wrapping it in a one-item list, so single and batch saves share
    ''' the same logic.
    ''' </summary>
    Public Sub Submit()
        Submit(New List(Of csAtletaConvocacaoFederacaoFields) From {Me})
    End Sub
    ''' <summary>
    ''' Builds one SQLiteCommand per item and picks the SQL from its Status; items run in list
    ''' order, each is executed on its own, and each ends with Status NoChange, including items that
    ''' were already NoChange.
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csAtletaConvocacaoFederacaoFields))
        Dim strTag As String = "@"
        Dim tmpCommand As SQLiteCommand
        For Each csTmp As csAtletaConvocacaoFederacaoFields In csFieldsClass
            tmpCommand = New SQLiteCommand()
            With tmpCommand
                ' Add and Edit share the field-parameter block below; only the statement text and
                ' the key parameter differ.
                Select Case csTmp.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        If csTmp.Status = MConfig.enumDBStatus.Add Then
                            ' The trailing SELECT last_insert_rowid() makes the command yield the
                            ' key SQLite generated for the new row, which is stored as the primary
                            ' key after execution.
                            .CommandText = "INSERT INTO ATLETA_CONVOCACAO_FEDERACAO " _
                                          & "(" _
                                          & "COD_ATLETA,DAT_CTR_INCLUSAO,COD_CONVOCACAO_FEDERACAO,IND_EMAIL_PRECONVOCACAO,NOM_CTR_ACESSO,IND_EMAIL_CONVOCACAO,IND_EFETIVO,NOM_CTR_PROCESSO" _
                                          & ")" _
                                          & "VALUES " _
                                          & "(" _
                                          & strTag & "COD_ATLETA," _
                                          & strTag & "DAT_CTR_INCLUSAO," _
                                          & strTag & "COD_CONVOCACAO_FEDERACAO," _
                                          & strTag & "IND_EMAIL_PRECONVOCACAO," _
                                          & strTag & "NOM_CTR_ACESSO," _
                                          & strTag & "IND_EMAIL_CONVOCACAO," _
                                          & strTag & "IND_EFETIVO," _
                                          & strTag & "NOM_CTR_PROCESSO" _
                                          & ");SELECT last_insert_rowid();"
                            .Parameters.Add(strTag & "COD_ATLETA_CONVOCACAO_FEDERACAO", DbType.Int32)
                        Else
                            .CommandText = "UPDATE ATLETA_CONVOCACAO_FEDERACAO " _
                                          & "SET " _
                                          & "COD_ATLETA = " & strTag & "COD_ATLETA," _
                                          & "DAT_CTR_INCLUSAO = " & strTag & "DAT_CTR_INCLUSAO," _
                                          & "COD_CONVOCACAO_FEDERACAO = " & strTag & "COD_CONVOCACAO_FEDERACAO," _
                                          & "IND_EMAIL_PRECONVOCACAO = " & strTag & "IND_EMAIL_PRECONVOCACAO," _
                                          & "NOM_CTR_ACESSO = " & strTag & "NOM_CTR_ACESSO," _
                                          & "IND_EMAIL_CONVOCACAO = " & strTag & "IND_EMAIL_CONVOCACAO," _
                                          & "IND_EFETIVO = " & strTag & "IND_EFETIVO," _
                                          & "NOM_CTR_PROCESSO = " & strTag & "NOM_CTR_PROCESSO" _
                                          & " WHERE COD_ATLETA_CONVOCACAO_FEDERACAO  = " & strTag & "COD_ATLETA_CONVOCACAO_FEDERACAO"
                            ' The UPDATE finds the row by primary key, so
                            ' PKCODATLETACONVOCACAOFEDERACAO must already hold the stored key, as
                            ' it does after GetDetail or an earlier Add.
                            .Parameters.Add(strTag & "COD_ATLETA_CONVOCACAO_FEDERACAO", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(strTag & "COD_ATLETA_CONVOCACAO_FEDERACAO").Value = csTmp.PKCODATLETACONVOCACAOFEDERACAO
                        End If

                        'atribuição dos campos.
                        .Parameters.Add(strTag & "COD_ATLETA", DbType.Int32).Value = IIf(csTmp.CODATLETA = 0, DBNull.Value, csTmp.CODATLETA)
                        .Parameters.Add(strTag & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(csTmp.DATCTRINCLUSAO = Date.MinValue, DBNull.Value, csTmp.DATCTRINCLUSAO)
                        .Parameters.Add(strTag & "COD_CONVOCACAO_FEDERACAO", DbType.Int32).Value = IIf(csTmp.CODCONVOCACAOFEDERACAO = 0, DBNull.Value, csTmp.CODCONVOCACAOFEDERACAO)
                        ' Boolean flags have no empty value here and are always sent as they are,
                        ' so a cleared object writes False.
                        .Parameters.Add(strTag & "IND_EMAIL_PRECONVOCACAO", DbType.Boolean).Value = csTmp.INDEMAILPRECONVOCACAO
                        .Parameters.Add(strTag & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(csTmp.NOMCTRACESSO = String.Empty, DBNull.Value, csTmp.NOMCTRACESSO)
                        .Parameters.Add(strTag & "IND_EMAIL_CONVOCACAO", DbType.Boolean).Value = csTmp.INDEMAILCONVOCACAO
                        .Parameters.Add(strTag & "IND_EFETIVO", DbType.Boolean).Value = csTmp.INDEFETIVO
                        .Parameters.Add(strTag & "NOM_CTR_PROCESSO", DbType.String, 40).Value = IIf(csTmp.NOMCTRPROCESSO = String.Empty, DBNull.Value, csTmp.NOMCTRPROCESSO)

                    Case MConfig.enumDBStatus.Delete
                        ' Delete needs only the primary key; the other fields are not sent.
                        .CommandText = "DELETE FROM ATLETA_CONVOCACAO_FEDERACAO WHERE COD_ATLETA_CONVOCACAO_FEDERACAO = " & strTag & "COD_ATLETA_CONVOCACAO_FEDERACAO"
                        .Parameters.Add(strTag & "COD_ATLETA_CONVOCACAO_FEDERACAO", DbType.Int32).Value = csTmp.PKCODATLETACONVOCACAOFEDERACAO
                End Select
            End With
            Dim iNovaChave As Integer
            ' A status that matches no Case, such as NoChange, leaves CommandText empty, so
            ' nothing is executed and iNovaChave stays 0.
            If tmpCommand.CommandText <> String.Empty Then iNovaChave = ADados.ExecuteCommand(tmpCommand, CommandType.Text)
            'atribui o valor da chave 
            If csTmp.Status = MConfig.enumDBStatus.Add Then
                ' Only new rows take the returned value as their key; for Edit and Delete the
                ' value is discarded.
                csTmp.PKCODATLETACONVOCACAOFEDERACAO = iNovaChave
            End If
            ' Resetting to NoChange means a second Submit with no new changes builds no SQL for
            ' this item.
            csTmp.Status = MConfig.enumDBStatus.NoChange
        Next
    End Sub
    ''' <summary>
    ''' Fills objects from query rows in one of two modes, chosen by looking at the caller's stack
    ''' frame. If the calling method's first parameter is named sWhere, as in GetDetail(String), it
    ''' creates a new object per row and returns them in a list. Otherwise it loads each row into Me
    ''' and returns Nothing, so with several rows the last one wins, and with no rows Me is left
    ''' untouched.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csAtletaConvocacaoFederacaoFields)
        ' GetFrame(1) is the direct caller, so this check depends on that caller keeping its
        ' parameter name and not being inlined.
        Dim bMultisRecords As Boolean = (New Diagnostics.StackTrace(True)).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere"
        Dim llsReturn As List(Of csAtletaConvocacaoFederacaoFields)
        If bMultisRecords Then
            llsReturn = New List(Of csAtletaConvocacaoFederacaoFields)
        End If
        Dim tmpClass As csAtletaConvocacaoFederacaoFields
        For Each dtbRow As DataRow In dtbAtualiza.Rows
            If bMultisRecords Then
                tmpClass = New csAtletaConvocacaoFederacaoFields
            Else
                tmpClass = Me
            End If
            With tmpClass
                ' LimpaVar sets Status to Add, so the setters below leave it as Add instead of
                ' switching to Edit; the explicit NoChange at the end then marks the object as
                ' matching the database.
                .LimpaVar()
                ' NULL columns become the same defaults that Submit turns back into NULL.
                .PKCODATLETACONVOCACAOFEDERACAO = IIf(dtbRow("COD_ATLETA_CONVOCACAO_FEDERACAO") Is DBNull.Value, 0, dtbRow("COD_ATLETA_CONVOCACAO_FEDERACAO"))
                .CODATLETA = IIf(dtbRow("COD_ATLETA") Is DBNull.Value, 0, dtbRow("COD_ATLETA"))
                .DATCTRINCLUSAO = IIf(dtbRow("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, dtbRow("DAT_CTR_INCLUSAO"))
                .CODCONVOCACAOFEDERACAO = IIf(dtbRow("COD_CONVOCACAO_FEDERACAO") Is DBNull.Value, 0, dtbRow("COD_CONVOCACAO_FEDERACAO"))
                ' Concatenating with an empty string turns DBNull into an empty string before the
                ' value is converted to the property's type.
                .INDEMAILPRECONVOCACAO = dtbRow("IND_EMAIL_PRECONVOCACAO") & ""
                .NOMCTRACESSO = dtbRow("NOM_CTR_ACESSO") & ""
                .INDEMAILCONVOCACAO = dtbRow("IND_EMAIL_CONVOCACAO") & ""
                .INDEFETIVO = dtbRow("IND_EFETIVO") & ""
                .NOMCTRPROCESSO = dtbRow("NOM_CTR_PROCESSO") & ""
                .Status = MConfig.enumDBStatus.NoChange
                If bMultisRecords Then
                    llsReturn.Add(tmpClass)
                End If
            End With
        Next
        Return llsReturn
    End Function
    ''' <summary>
    ''' Loads the single row with this primary key into the object itself; if no row matches, the
    ''' object keeps its current values and status.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODATLETACONVOCACAOFEDERACAO As Int32)
        ' The integer key is concatenated into the SQL text rather than bound as a parameter.
        Dim myCommand As String = "select * from atleta_convocacao_federacao where cod_atleta_convocacao_federacao = " & PKCODATLETACONVOCACAOFEDERACAO
        Dim dtbCampos As New DataTable
        dtbCampos = ADados.ConsultarSQL(myCommand)
        AtualizaCampos(dtbCampos)
    End Sub
    ''' <summary>
    ''' NoInlining keeps this method as its own stack frame, which AtualizaCampos relies on to
    ''' detect list mode.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csAtletaConvocacaoFederacaoFields)
        Dim myCommand As String = "select * from atleta_convocacao_federacao "
        ' sWhere is raw SQL condition text without the WHERE keyword, and a blank or
        ' whitespace-only value returns every row; for example sWhere = "cod_atleta = 5" gives
        ' select * from atleta_convocacao_federacao  where cod_atleta = 5.
        If Trim(sWhere) <> String.Empty Then myCommand &= " where " & sWhere

        Dim dtbCampos As New DataTable
        dtbCampos = ADados.ConsultarSQL(myCommand)
        GetDetail = AtualizaCampos(dtbCampos)
        ' Returns an empty list instead of Nothing if AtualizaCampos ran in single-object mode.
        If IsNothing(GetDetail) Then
            GetDetail = New List(Of csAtletaConvocacaoFederacaoFields)
        End If

    End Function
End Class

''' <summary>
''' Holds one row's values and tracks the change status that Submit uses to choose its SQL
''' statement.
''' </summary>
Public Class csAtletaConvocacaoFederacaoFields
    Private iStatus As MConfig.enumDBStatus
    Private M_CODATLETACONVOCACAOFEDERACAO As Int32
    Private M_CODATLETA As Int32
    Private M_DATCTRINCLUSAO As Date
    Private M_CODCONVOCACAOFEDERACAO As Int32
    Private M_INDEMAILPRECONVOCACAO As Boolean
    Private M_NOMCTRACESSO As String
    Private M_INDEMAILCONVOCACAO As Boolean
    Private M_INDEFETIVO As Boolean
    Private M_NOMCTRPROCESSO As String
    Public Property Status As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal Value As MConfig.enumDBStatus)
            iStatus = Value
        End Set
    End Property
    Public Property PKCODATLETACONVOCACAOFEDERACAO() As Int32
        Get
            Return M_CODATLETACONVOCACAOFEDERACAO
        End Get
        Set(ByVal Value As Int32)
            ' Every setter follows this pattern: only NoChange moves to Edit, so later assignments
            ' never replace a pending Add or Delete.
            M_CODATLETACONVOCACAOFEDERACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property CODATLETA() As Int32
        Get
            Return M_CODATLETA
        End Get
        Set(ByVal Value As Int32)
            M_CODATLETA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    Public Property DATCTRINCLUSAO() As Date
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As Date)
            M_DATCTRINCLUSAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    Public Property CODCONVOCACAOFEDERACAO() As Int32
        Get
            Return M_CODCONVOCACAOFEDERACAO
        End Get
        Set(ByVal Value As Int32)
            M_CODCONVOCACAOFEDERACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    Public Property INDEMAILPRECONVOCACAO() As Boolean
        Get
            Return M_INDEMAILPRECONVOCACAO
        End Get
        Set(ByVal Value As Boolean)
            M_INDEMAILPRECONVOCACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    Public Property NOMCTRACESSO() As String
        Get
            Return M_NOMCTRACESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRACESSO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    Public Property INDEMAILCONVOCACAO() As Boolean
        Get
            Return M_INDEMAILCONVOCACAO
        End Get
        Set(ByVal Value As Boolean)
            M_INDEMAILCONVOCACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    Public Property INDEFETIVO() As Boolean
        Get
            Return M_INDEFETIVO
        End Get
        Set(ByVal Value As Boolean)
            M_INDEFETIVO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    Public Property NOMCTRPROCESSO() As String
        Get
            Return M_NOMCTRPROCESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRPROCESSO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    ''' <summary>
    ''' Resets every field to the empty value Submit writes as NULL (Nothing is Date.MinValue for a
    ''' Date and False for a Boolean) and marks the object as a new row to insert.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODATLETACONVOCACAOFEDERACAO = 0
        M_CODATLETA = 0
        M_DATCTRINCLUSAO = Nothing
        M_CODCONVOCACAOFEDERACAO = 0
        M_INDEMAILPRECONVOCACAO = Nothing
        M_NOMCTRACESSO = String.Empty
        M_INDEMAILCONVOCACAO = Nothing
        M_INDEFETIVO = Nothing
        M_NOMCTRPROCESSO = String.Empty
        iStatus = MConfig.enumDBStatus.Add
    End Sub
    ''' <summary>
    ''' Only marks the object; the row is removed by the next Submit, using
    ''' PKCODATLETACONVOCACAOFEDERACAO as the key.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub

End Class
