' Loads and saves rows of the REVALIDACAO table. csRevalidacaoFields holds one row and its Status,
' and csRevalidacao inherits it and adds the DBAccess calls. The setters move NoChange to Edit,
' LimpaVar sets Add and DeleteRecord sets Delete; Submit turns each status into an INSERT, UPDATE
' or DELETE and resets it to NoChange. Submit stores zero, Date.MinValue and empty text as NULL.
' AtualizaCampos decides between filling this instance and building a list by looking at its
' caller on the call stack.
Imports System.Data.SQLite
Public Class csRevalidacao
    Inherits csRevalidacaoFields
    ''' <summary>
    ''' Every query and command of this instance goes through this one object.
    ''' </summary>
    Private ADados As New DBAccess


    ''' <summary>
    ''' Wraps this instance in a one-element list so that a single save follows the batch path.
    ''' </summary>
    Public Overloads Sub Submit()
        Dim csTemp() As csRevalidacaoFields = {Me}
        Submit(csTemp.ToList)
    End Sub
    ''' <summary>
    ''' Handles the list in order with one command per row and skips NoChange rows. If a command
    ''' throws, the rows already handled stay saved and marked NoChange.
    ''' </summary>
    Public Overloads Sub Submit(ByVal csFieldsClass As List(Of csRevalidacaoFields))
        Dim sSQL As String
        Dim csCommand As SQLiteCommand

        Const cParam = "@"
        For Each csRow As csRevalidacaoFields In csFieldsClass
            If csRow.Status = enumDBStatus.NoChange Then Continue For

            csCommand = New SQLiteCommand
            With csCommand
                Select Case csRow.Status
                    Case enumDBStatus.Add, enumDBStatus.Edit
                        If csRow.Status = enumDBStatus.Add Then
                            .CommandText = "INSERT INTO REVALIDACAO (COD_ATLETA,COD_USUARIO,DAT_REVALIDACAO,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO)" &
                            "VALUES " &
                            "(" & cParam & "COD_ATLETA," &
                            cParam & "COD_USUARIO," &
                            cParam & "DAT_REVALIDACAO," &
                            cParam & "DAT_CTR_INCLUSAO," &
                            cParam & "NOM_CTR_ACESSO);SELECT last_insert_rowid();"

                            .Parameters.Add(cParam & "COD_REVALIDACAO", DbType.Int32)
                        Else
                            ' Rewrites all five data columns of the row whose COD_REVALIDACAO
                            ' matches the object's key.
                            .CommandText = "UPDATE REVALIDACAO SET " &
                                           "COD_ATLETA = " & cParam & "COD_ATLETA," &
                                           "COD_USUARIO = " & cParam & "COD_USUARIO," &
                                           "DAT_REVALIDACAO = " & cParam & "DAT_REVALIDACAO," &
                                           "DAT_CTR_INCLUSAO = " & cParam & "DAT_CTR_INCLUSAO," &
                                           "NOM_CTR_ACESSO = " & cParam & "NOM_CTR_ACESSO" &
                                           " WHERE COD_REVALIDACAO  = " & cParam & "COD_REVALIDACAO"
                            .Parameters.Add(cParam & "COD_REVALIDACAO", DbType.Int32).Direction = System.Data.ParameterDirection.Input
                            .Parameters(cParam & "COD_REVALIDACAO").Value = csRow.PKCODREVALIDACAO
                        End If
                        ' With Integer, "= Nothing" compares against 0, so a code of 0 is written
                        ' as NULL. For a Date, Nothing is Date.MinValue, and an empty string or
                        ' Nothing compares equal to "", so these are stored as NULL too. Loading
                        ' maps NULL integers and dates back to 0 and Date.MinValue.
                        .Parameters.Add(cParam & "COD_ATLETA", DbType.Int32).Value = IIf(csRow.CODATLETA = Nothing, DBNull.Value, csRow.CODATLETA)
                        .Parameters.Add(cParam & "COD_USUARIO", DbType.Int32).Value = IIf(csRow.CODUSUARIO = Nothing, DBNull.Value, csRow.CODUSUARIO)
                        .Parameters.Add(cParam & "DAT_REVALIDACAO", DbType.DateTime).Value = IIf(csRow.DATREVALIDACAO = Nothing, DBNull.Value, csRow.DATREVALIDACAO)
                        .Parameters.Add(cParam & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(csRow.DATCTRINCLUSAO = Nothing, DBNull.Value, csRow.DATCTRINCLUSAO)
                        .Parameters.Add(cParam & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(csRow.NOMCTRACESSO = "", DBNull.Value, csRow.NOMCTRACESSO)
                    Case enumDBStatus.Delete
                        .CommandText = "DELETE FROM REVALIDACAO WHERE COD_REVALIDACAO = " & cParam & "COD_REVALIDACAO"
                        .Parameters.Add(cParam & "COD_REVALIDACAO", DbType.Int32).Value = csRow.PKCODREVALIDACAO
                End Select

            End With

            ' The result is used as the new key only for Add rows, whose command ends with SELECT
            ' last_insert_rowid().
            Dim iNovaChave As Integer = ADados.ExecuteCommand(csCommand, CommandType.Text)

            If csRow.Status = enumDBStatus.Add Then
                ' The setter leaves an Add status alone, so the next line is what marks the row as
                ' saved.
                csRow.PKCODREVALIDACAO = iNovaChave
            End If
            csRow.Status = enumDBStatus.NoChange

        Next

    End Sub

    Private Function AtualizaCampos(dtbAtualiza As DataTable) As List(Of csRevalidacaoFields)
        ' Frame 1 is the direct caller. List mode is chosen only when that method's first
        ' parameter is named sWhere, which matches GetDetail(sWhere) but not
        ' GetDetail(PKCODREVALIDACAO). Renaming that parameter, or calling this method from
        ' anywhere else, changes the mode.
        Dim bRetList As Boolean = (New System.Diagnostics.StackTrace(True)).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere"
        Dim csRowTable As csRevalidacaoFields
        Dim csRetList As List(Of csRevalidacaoFields)
        ' In single mode the list is never created and Nothing is returned; in list mode an empty
        ' table gives an empty list.
        If bRetList Then csRetList = New List(Of csRevalidacaoFields)
        For Each csRow As DataRow In dtbAtualiza.Rows
            If bRetList Then
                csRowTable = New csRevalidacaoFields
            Else
                csRowTable = Me
            End If

            With csRowTable
                ' LimpaVar sets Add, and the setters leave Add unchanged, so the NoChange set last
                ' is what marks the row as loaded and unmodified.
                .LimpaVar()
                .PKCODREVALIDACAO = IIf(csRow("COD_REVALIDACAO") Is DBNull.Value, 0, csRow("COD_REVALIDACAO"))
                .CODATLETA = IIf(csRow("COD_ATLETA") Is DBNull.Value, 0, csRow("COD_ATLETA"))
                .CODUSUARIO = IIf(csRow("COD_USUARIO") Is DBNull.Value, 0, csRow("COD_USUARIO"))
                .DATREVALIDACAO = IIf(csRow("DAT_REVALIDACAO") Is DBNull.Value, Date.MinValue, csRow("DAT_REVALIDACAO"))
                .DATCTRINCLUSAO = IIf(csRow("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, csRow("DAT_CTR_INCLUSAO"))
                ' Concatenating with an empty string converts the column value to a String instead
                ' of testing for DBNull explicitly.
                .NOMCTRACESSO = csRow("NOM_CTR_ACESSO") & ""
                .Status = enumDBStatus.NoChange
            End With
            If bRetList Then csRetList.Add(csRowTable)
        Next
        Return csRetList
    End Function

    ''' <summary>
    ''' Loads one record into this instance; if no row matches, the instance keeps its earlier
    ''' values and status.
    ''' </summary>
    Public Overloads Sub GetDetail(ByVal PKCODREVALIDACAO As Integer)
        Dim sSQL As String = "select * from revalidacao where cod_revalidacao = " & PKCODREVALIDACAO
        Dim dtbDados As New DataTable

        dtbDados = ADados.ConsultarSQL(sSQL)
        AtualizaCampos(dtbDados)

    End Sub

    ''' <summary>
    ''' NoInlining keeps this method in its own stack frame, which AtualizaCampos needs in order to
    ''' find the parameter name sWhere.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Overloads Function GetDetail(sWhere As String) As List(Of csRevalidacaoFields)
        Dim sSQL As String = "select * from revalidacao "
        ' sWhere is used as raw SQL after "where", and blank input returns all rows; the parameter
        ' has no default, so callers must pass at least an empty string.
        If Trim(sWhere) <> String.Empty Then sSQL = sSQL & " where " & sWhere
        Dim dtbDados As New DataTable
        Dim csReturn As List(Of csRevalidacaoFields)
        dtbDados = ADados.ConsultarSQL(sSQL)
        csReturn = AtualizaCampos(dtbDados)
        If IsNothing(csReturn) Then csReturn = New List(Of csRevalidacaoFields)
        Return csReturn
    End Function

End Class
''' <summary>
''' Holds one REVALIDACAO row and the Status that Submit uses to choose the command.
''' </summary>
Public Class csRevalidacaoFields
    Private iStatus As enumDBStatus

    Public Property Status() As enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal Value As enumDBStatus)
            iStatus = Value
        End Set
    End Property

    Private M_CODREVALIDACAO As Integer
    Private M_CODATLETA As Integer
    Private M_CODUSUARIO As Integer
    Private M_DATREVALIDACAO As Date
    Private M_DATCTRINCLUSAO As Date
    Private M_NOMCTRACESSO As String

    ''' <summary>
    ''' Each setter marks a NoChange row as Edit and keeps Add or Delete as they are.
    ''' </summary>
    Public Property PKCODREVALIDACAO As Integer

        Get
            Return M_CODREVALIDACAO
        End Get
        Set(ByVal Value As Integer)
            M_CODREVALIDACAO = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit
        End Set
    End Property

    Public Property CODATLETA As Integer

        Get
            Return M_CODATLETA
        End Get
        Set(ByVal Value As Integer)
            M_CODATLETA = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit
        End Set
    End Property
    Public Property CODUSUARIO As Integer
        Get
            Return M_CODUSUARIO
        End Get
        Set(ByVal Value As Integer)
            M_CODUSUARIO = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit
        End Set
    End Property
    Public Property DATREVALIDACAO As Date
        Get
            Return M_DATREVALIDACAO
        End Get
        Set(ByVal Value As Date)
            M_DATREVALIDACAO = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit
        End Set
    End Property

    Public Property DATCTRINCLUSAO As Date
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As Date)
            M_DATCTRINCLUSAO = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMCTRACESSO As String
        Get
            Return M_NOMCTRACESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRACESSO = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit
        End Set
    End Property


    ''' <summary>
    ''' Writes the backing fields directly, bypassing the setters, and marks the object as a new row
    ''' for the next Submit.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODREVALIDACAO = 0
        M_CODATLETA = 0
        M_CODUSUARIO = 0
        M_DATREVALIDACAO = Date.MinValue
        M_DATCTRINCLUSAO = Date.MinValue
        M_NOMCTRACESSO = String.Empty
        iStatus = enumDBStatus.Add
    End Sub
    ''' <summary>
    ''' Only flags the row; Submit later deletes by the current PKCODREVALIDACAO.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = enumDBStatus.Delete
    End Sub

End Class
