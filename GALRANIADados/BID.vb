' Reads and writes rows of the SQLite BID table through two classes: csBidFields holds one row's
' values and a change status, and csBid inherits it and adds persistence. GetDetail runs a SELECT
' through DBAccess and passes the DataTable to AtualizaCampos. AtualizaCampos either loads this
' object or builds a list, depending on which GetDetail overload called it. Submit turns each
' object's status into an INSERT, UPDATE or DELETE, stores the generated key for inserts and
' resets the status to NoChange. Zero numbers, Date.MinValue and empty strings are treated as NULL
' in both directions.
Imports DBAccess
Imports System.Data
Imports System.Data.SQLite

Public Class csBid
    Inherits csBidFields
    ''' <summary>
    ''' One DBAccess per instance, used for every query and command below.
    ''' </summary>
    Dim ADados As New DBAccess
    Public Sub Submit()
        ' Wraps this object in a one-item list so one code path serves both single and batch
        ' saves.
        Submit(New List(Of csBidFields) From {Me})
    End Sub
    Public Sub Submit(ByVal csFieldsClass As List(Of csBidFields))
        Dim strTag As String = "@"
        Dim tmpCommand As SQLiteCommand
        For Each csTmp As csBidFields In csFieldsClass
            ' Unchanged objects are skipped before any command is built or executed.
            If csTmp.Status = MConfig.enumDBStatus.NoChange Then Continue For
            tmpCommand = New SQLiteCommand()
            With tmpCommand
                Select Case csTmp.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        If csTmp.Status = MConfig.enumDBStatus.Add Then
                            ' The appended SELECT last_insert_rowid() returns the COD_BID that
                            ' SQLite assigned, which is stored on the object after execution.
                            .CommandText = "INSERT INTO BID " _
                                          & "(" _
                                          & "DAT_CTR_INCLUSAO,NOM_CTR_ACESSO,COD_FEDERACAO,NUM_BID,NUM_ULTIMO_BID" _
                                          & ")" _
                                          & "VALUES " _
                                          & "(" _
                                          & strTag & "DAT_CTR_INCLUSAO," _
                                          & strTag & "NOM_CTR_ACESSO," _
                                          & strTag & "COD_FEDERACAO," _
                                          & strTag & "NUM_BID," _
                                          & strTag & "NUM_ULTIMO_BID" _
                                          & ");SELECT last_insert_rowid();"
                            .Parameters.Add(strTag & "COD_BID", DbType.Int32)
                        Else
                            .CommandText = "UPDATE BID " _
                                          & "SET " _
                                          & "DAT_CTR_INCLUSAO = " & strTag & "DAT_CTR_INCLUSAO," _
                                          & "NOM_CTR_ACESSO = " & strTag & "NOM_CTR_ACESSO," _
                                          & "COD_FEDERACAO = " & strTag & "COD_FEDERACAO," _
                                          & "NUM_BID = " & strTag & "NUM_BID," _
                                          & "NUM_ULTIMO_BID = " & strTag & "NUM_ULTIMO_BID" _
                                          & " WHERE COD_BID  = " & strTag & "COD_BID"
                            ' UPDATE, and DELETE below, find the row by PKCODBID, so that key must
                            ' already be loaded.
                            .Parameters.Add(strTag & "COD_BID", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(strTag & "COD_BID").Value = csTmp.PKCODBID
                        End If

                        'atribuição dos campos.
                        .Parameters.Add(strTag & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(csTmp.DATCTRINCLUSAO = Date.MinValue, DBNull.Value, csTmp.DATCTRINCLUSAO)
                        .Parameters.Add(strTag & "NOM_CTR_ACESSO", DbType.String, 50).Value = IIf(csTmp.NOMCTRACESSO = String.Empty, DBNull.Value, csTmp.NOMCTRACESSO)
                        .Parameters.Add(strTag & "COD_FEDERACAO", DbType.Int32).Value = IIf(csTmp.CODFEDERACAO = 0, DBNull.Value, csTmp.CODFEDERACAO)
                        .Parameters.Add(strTag & "NUM_BID", DbType.Int32).Value = IIf(csTmp.NUMBID = 0, DBNull.Value, csTmp.NUMBID)
                        .Parameters.Add(strTag & "NUM_ULTIMO_BID", DbType.Int32).Value = IIf(csTmp.NUMULTIMOBID = 0, DBNull.Value, csTmp.NUMULTIMOBID)

                    Case MConfig.enumDBStatus.Delete
                        .CommandText = "DELETE FROM BID WHERE COD_BID = " & strTag & "COD_BID"
                        .Parameters.Add(strTag & "COD_BID", DbType.Int32).Value = csTmp.PKCODBID
                End Select
            End With
            ' Every item that reaches this point is executed; the return value matters only for
            ' inserts.
            Dim iNovaChave As Integer = ADados.ExecuteCommand(tmpCommand, CommandType.Text)
            'atribui o valor da chave 
            If csTmp.Status = MConfig.enumDBStatus.Add Then
                csTmp.PKCODBID = iNovaChave
            End If
            ' Resetting to NoChange means resubmitting the same list without new changes sends
            ' nothing.
            csTmp.Status = MConfig.enumDBStatus.NoChange
        Next
    End Sub
    ''' <summary>
    ''' Picks list mode when the direct caller's first parameter is named sWhere, as in
    ''' GetDetail(String), and then returns each row as a new csBidFields. For any other caller,
    ''' each row is loaded into Me and Nothing is returned. Only the last row then remains, and an
    ''' empty table leaves Me as it was.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csBidFields)
        Dim bMultisRecords As Boolean = (New Diagnostics.StackTrace(True)).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere"
        Dim llsReturn As List(Of csBidFields)
        If bMultisRecords Then
            llsReturn = New List(Of csBidFields)
        End If
        Dim tmpClass As csBidFields
        For Each dtbRow As DataRow In dtbAtualiza.Rows
            If bMultisRecords Then
                tmpClass = New csBidFields
            Else
                tmpClass = Me
            End If
            With tmpClass
                ' LimpaVar sets Add first, so the setters below keep that status instead of
                ' switching to Edit; the final NoChange then marks the object as loaded.
                .LimpaVar()
                .PKCODBID = IIf(dtbRow("COD_BID") Is DBNull.Value, 0, dtbRow("COD_BID"))
                .DATCTRINCLUSAO = IIf(dtbRow("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, dtbRow("DAT_CTR_INCLUSAO"))
                ' Concatenating with an empty string turns a NULL name into an empty string.
                .NOMCTRACESSO = dtbRow("NOM_CTR_ACESSO") & ""
                .CODFEDERACAO = IIf(dtbRow("COD_FEDERACAO") Is DBNull.Value, 0, dtbRow("COD_FEDERACAO"))
                .NUMBID = IIf(dtbRow("NUM_BID") Is DBNull.Value, 0, dtbRow("NUM_BID"))
                .NUMULTIMOBID = IIf(dtbRow("NUM_ULTIMO_BID") Is DBNull.Value, 0, dtbRow("NUM_ULTIMO_BID"))
                .Status = MConfig.enumDBStatus.NoChange
                If bMultisRecords Then
                    llsReturn.Add(tmpClass)
                End If
            End With
        Next
        Return llsReturn
    End Function
    ''' <summary>
    ''' Loads the row whose COD_BID matches into this object; if nothing matches, the current values
    ''' and status remain.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODBID As Int32)
        Dim myCommand As String = "select * from bid where cod_bid = " & PKCODBID
        Dim dtbCampos As New DataTable
        dtbCampos = ADados.ConsultarSQL(myCommand)
        AtualizaCampos(dtbCampos)
    End Sub
    ''' <summary>
    ''' NoInlining keeps this frame on the stack for AtualizaCampos to inspect.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csBidFields)
        Dim myCommand As String = "select * from bid "
        ' sWhere is appended as raw SQL after WHERE, and blank text selects all rows; for example
        ' sWhere = "num_bid > 10" gives select * from bid  where num_bid > 10.
        If Trim(sWhere) <> String.Empty Then myCommand &= " where " & sWhere

        Dim dtbCampos As New DataTable
        dtbCampos = ADados.ConsultarSQL(myCommand)
        GetDetail = AtualizaCampos(dtbCampos)
        ' Falls back to an empty list if AtualizaCampos returns Nothing.
        If IsNothing(GetDetail) Then
            GetDetail = New List(Of csBidFields)
        End If

    End Function
End Class

''' <summary>
''' Row values of the BID table plus the status Submit reads to decide what to execute.
''' </summary>
Public Class csBidFields
    Private iStatus As MConfig.enumDBStatus
    Private M_CODBID As Int32
    Private M_DATCTRINCLUSAO As Date
    Private M_NOMCTRACESSO As String
    Private M_CODFEDERACAO As Int32
    Private M_NUMBID As Int32
    Private M_NUMULTIMOBID As Int32
    Public Property Status As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal Value As MConfig.enumDBStatus)
            iStatus = Value
        End Set
    End Property
    Public Property PKCODBID() As Int32
        Get
            Return M_CODBID
        End Get
        Set(ByVal Value As Int32)
            ' As in every setter here, only NoChange becomes Edit, so Add and Delete survive later
            ' assignments.
            M_CODBID = Value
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


    Public Property CODFEDERACAO() As Int32
        Get
            Return M_CODFEDERACAO
        End Get
        Set(ByVal Value As Int32)
            M_CODFEDERACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    
    Public Property NUMBID() As Int32
        Get
            Return M_NUMBID
        End Get
        Set(ByVal Value As Int32)
            M_NUMBID = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    Public Property NUMULTIMOBID() As Int32
        Get
            Return M_NUMULTIMOBID
        End Get
        Set(ByVal Value As Int32)
            M_NUMULTIMOBID = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    ''' <summary>
    ''' Clears all fields to the values Submit sends as NULL (a Date set to Nothing equals
    ''' Date.MinValue) and marks the object for insertion.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODBID = 0
        M_DATCTRINCLUSAO = Nothing
        M_NOMCTRACESSO = String.Empty
        M_CODFEDERACAO = 0
        M_NUMBID = 0
        M_NUMULTIMOBID = 0
        iStatus = MConfig.enumDBStatus.Add
    End Sub
    ''' <summary>
    ''' Marks the row for deletion by PKCODBID on the next Submit; nothing is removed until then.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub

End Class
