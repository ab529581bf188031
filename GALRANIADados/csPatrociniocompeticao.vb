' Pairs a plain record of six column values with a class that reads and writes such records in a
' SQLite table. The record's status drives saving: Submit walks a list, builds an INSERT, UPDATE
' or DELETE for each record from its status, runs it through DBAccess, stores the returned integer
' as the key after an insert, and marks the record NoChange. Loading runs the other way: GetDetail
' queries the table, and AtualizaCampos copies each row into either this object or new record
' objects. Each record is cleared first and ends at NoChange. Which of the two targets is filled
' depends on which GetDetail overload made the call.
Imports GALRANIA.MConfig
Imports GALRANIA.UConfig
Imports System.Data.SQLite


Public Class csPatrociniocompeticaoFields

    Private iStatus As enumDBStatus

    Public Property Status() As enumDBStatus
        Get
            Return Me.iStatus
        End Get
        Set(ByVal Value As enumDBStatus)
            Me.iStatus = Value
        End Set
    End Property

    Private M_CODPATROCINIOCOMPETICAO As Integer

    Public Property PKCODPATROCINIOCOMPETICAO() As Integer
        Get
            Return Me.M_CODPATROCINIOCOMPETICAO
        End Get
        Set(ByVal Value As Integer)
            Me.M_CODPATROCINIOCOMPETICAO = Value

            ' Same promotion rule for every value here: only NoChange becomes Edit, so Add and
            ' Delete survive later assignments.
            If Me.iStatus = enumDBStatus.NoChange Then
                Me.iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_CODPATROCINIO As Integer

    Public Property CODPATROCINIO() As Integer
        Get
            Return Me.M_CODPATROCINIO
        End Get
        Set(ByVal Value As Integer)
            Me.M_CODPATROCINIO = Value

            If Me.iStatus = enumDBStatus.NoChange Then
                Me.iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_CODCOMPETICAO As Integer

    Public Property CODCOMPETICAO() As Integer
        Get
            Return Me.M_CODCOMPETICAO
        End Get
        Set(ByVal Value As Integer)
            Me.M_CODCOMPETICAO = Value

            If Me.iStatus = enumDBStatus.NoChange Then
                Me.iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_DATCTRINCLUSAO As Date

    Public Property DATCTRINCLUSAO() As Date
        Get
            Return Me.M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As Date)
            Me.M_DATCTRINCLUSAO = Value

            If Me.iStatus = enumDBStatus.NoChange Then
                Me.iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_NOMCTRACESSO As String

    Public Property NOMCTRACESSO() As String
        Get
            Return Me.M_NOMCTRACESSO
        End Get
        Set(ByVal Value As String)
            Me.M_NOMCTRACESSO = Value

            If Me.iStatus = enumDBStatus.NoChange Then
                Me.iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_NOMCTRPROCESSO As String

    Public Property NOMCTRPROCESSO() As String
        Get
            Return Me.M_NOMCTRPROCESSO
        End Get
        Set(ByVal Value As String)
            Me.M_NOMCTRPROCESSO = Value

            If Me.iStatus = enumDBStatus.NoChange Then
                Me.iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' Clears through the backing fields and then marks the record Add. AtualizaCampos calls this
    ''' before copying a row, so a NULL column ends up as the cleared value.
    ''' </summary>
    Public Sub LimpaVar()
        Me.M_CODPATROCINIOCOMPETICAO = 0
        Me.M_CODPATROCINIO = 0
        Me.M_CODCOMPETICAO = 0
        Me.M_DATCTRINCLUSAO = Date.MinValue
        Me.M_NOMCTRACESSO = String.Empty
        Me.M_NOMCTRPROCESSO = String.Empty
        Me.iStatus = enumDBStatus.Add
    End Sub

    Public Sub DeleteRecord()
        Me.iStatus = enumDBStatus.Delete
    End Sub

End Class

''' <summary>
''' Adds database access to the record. The object itself is one record, and it can also save or
''' load lists of plain records.
''' </summary>
Public Class csPatrociniocompeticao
    Inherits csPatrociniocompeticaoFields
    Private ADados As DBAccess = New DBAccess

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Wraps this object in a one-element list, so a single record and a batch share one code path.
    ''' The object is updated in place, including its new key after an insert.
    ''' </summary>
    Public Sub Submit()
        Me.Submit(New csPatrociniocompeticaoFields() {Me}.ToList())
    End Sub

    Public Sub Submit(ByVal csFieldsClass As List(Of csPatrociniocompeticaoFields))
        Dim Param As String = "@"
        For Each csFields In csFieldsClass
            ' Records with nothing pending are skipped, so they cost no command.
            If csFields.Status = enumDBStatus.NoChange Then Continue For
            Dim command As New SQLiteCommand
            With command
                Select Case csFields.Status

                    Case enumDBStatus.Add, enumDBStatus.Edit

                        ' Add and Edit share the value parameters bound below; they differ only in
                        ' statement text and in how the key is handled.
                        If csFields.Status = enumDBStatus.Add Then
                            .CommandText = "INSERT INTO PATROCINIO_COMPETICAO(" _
                                 & "COD_PATROCINIO" _
                                 & ",COD_COMPETICAO" _
                                 & ",DAT_CTR_INCLUSAO" _
                                 & ",NOM_CTR_ACESSO" _
                                 & ",NOM_CTR_PROCESSO" _
                                 & ")VALUES (" _
                                 & Param & "COD_PATROCINIO" _
                                 & "," & Param & "COD_COMPETICAO" _
                                 & "," & Param & "DAT_CTR_INCLUSAO" _
                                 & "," & Param & "NOM_CTR_ACESSO" _
                                 & "," & Param & "NOM_CTR_PROCESSO" _
                                 & ");"
                            ' Appending this query makes the same batch end by yielding the rowid
                            ' that SQLite gave the row just inserted. The value ExecuteCommand
                            ' returns is then taken as the key.
                            .CommandText &= "SELECT last_insert_rowid();"
                            .Parameters.Add(Param & "COD_PATROCINIO_COMPETICAO", DbType.Int32)
                        Else
                            .CommandText = "UPDATE PATROCINIO_COMPETICAO SET " _
                            & "COD_PATROCINIO = " & Param & "COD_PATROCINIO" _
                            & ",COD_COMPETICAO = " & Param & "COD_COMPETICAO" _
                            & ",DAT_CTR_INCLUSAO = " & Param & "DAT_CTR_INCLUSAO" _
                            & ",NOM_CTR_ACESSO = " & Param & "NOM_CTR_ACESSO" _
                            & ",NOM_CTR_PROCESSO = " & Param & "NOM_CTR_PROCESSO" _
                            & " WHERE COD_PATROCINIO_COMPETICAO = " & Param & "COD_PATROCINIO_COMPETICAO"
                            ' The key is bound only for UPDATE, where the WHERE clause needs it to
                            ' pick the single row to overwrite.
                            .Parameters.Add(Param & "COD_PATROCINIO_COMPETICAO", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(Param & "COD_PATROCINIO_COMPETICAO").Value = csFields.PKCODPATROCINIOCOMPETICAO
                        End If

                        .Parameters.Add(Param & "COD_PATROCINIO", DbType.Int32).Value = csFields.CODPATROCINIO
                        .Parameters.Add(Param & "COD_COMPETICAO", DbType.Int32).Value = csFields.CODCOMPETICAO
                        .Parameters.Add(Param & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = csFields.DATCTRINCLUSAO
                        .Parameters.Add(Param & "NOM_CTR_ACESSO", DbType.String).Value = csFields.NOMCTRACESSO
                        .Parameters.Add(Param & "NOM_CTR_PROCESSO", DbType.String).Value = csFields.NOMCTRPROCESSO

                    ' Deletes by key alone, so the other values of a record flagged by
                    ' DeleteRecord are ignored.
                    Case enumDBStatus.Delete
                        .CommandText = "DELETE FROM PATROCINIO_COMPETICAO WHERE COD_PATROCINIO_COMPETICAO = " & Param & "COD_PATROCINIO_COMPETICAO"
                        .Parameters.Add(Param & "COD_PATROCINIO_COMPETICAO", DbType.Int32).Value = csFields.PKCODPATROCINIOCOMPETICAO
                End Select
            End With
            Dim iIDRetorno As Integer = ADados.ExecuteCommand(command, CommandType.Text)

            ' This must run before the reset on the next line, because that reset erases the Add
            ' flag checked here. For example, an added record with CODPATROCINIO 3 and
            ' CODCOMPETICAO 7 for which ExecuteCommand returns 12 gets key 12. The key setter
            ' leaves the status at Add, and then it becomes NoChange.
            If csFields.Status = enumDBStatus.Add Then
                csFields.PKCODPATROCINIOCOMPETICAO = iIDRetorno
            End If
            ' Submitting the same list again sends nothing for records already saved. If
            ' ExecuteCommand throws, the loop stops: this record and later ones keep their pending
            ' status, and earlier ones are already NoChange.
            csFields.Status = enumDBStatus.NoChange
        Next
    End Sub

    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csPatrociniocompeticaoFields)
        ' Frame 1 of the stack is the method that called this one. If that caller's first
        ' parameter is named sWhere, every row becomes a new record in a returned list; otherwise
        ' each row is copied into this object and Nothing is returned. Renaming a GetDetail
        ' parameter therefore changes the behaviour, and any caller must have at least one
        ' parameter for the index to succeed.
        Dim bReturnList As Boolean = (New System.Diagnostics.StackTrace(True).GetFrame(1).GetMethod().GetParameters()(0).Name = "sWhere")
        Dim csReturnList As List(Of csPatrociniocompeticaoFields) = Nothing
        If bReturnList Then csReturnList = New List(Of csPatrociniocompeticaoFields)

        For Each dtrLinha As DataRow In dtbAtualiza.Rows
            Dim csFields As csPatrociniocompeticaoFields
            If bReturnList Then
                csFields = New csPatrociniocompeticaoFields
            Else
                csFields = Me
            End If

            With dtrLinha
                ' LimpaVar sets the status to Add, so the setters below keep it at Add rather than
                ' promoting it to Edit.
                csFields.LimpaVar()

                ' A NULL column becomes 0, an empty string or Date.MinValue, so after loading a
                ' NULL cannot be told apart from a real zero or empty value. The Object that IIf
                ' returns is converted to the property's type on assignment.
                csFields.PKCODPATROCINIOCOMPETICAO = IIf(.Item("COD_PATROCINIO_COMPETICAO") Is DBNull.Value, 0, .Item("COD_PATROCINIO_COMPETICAO"))
                csFields.CODPATROCINIO = IIf(.Item("COD_PATROCINIO") Is DBNull.Value, 0, .Item("COD_PATROCINIO"))
                csFields.CODCOMPETICAO = IIf(.Item("COD_COMPETICAO") Is DBNull.Value, 0, .Item("COD_COMPETICAO"))
                csFields.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
                csFields.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
                csFields.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))
                ' Forced last so the freshly loaded data reads as unchanged and a following Submit
                ' sends nothing for it.
                csFields.Status = enumDBStatus.NoChange
            End With

            If bReturnList Then csReturnList.Add(csFields)
        Next

        Return csReturnList
    End Function

    ''' <summary>
    ''' Fills this object in place. If no row matches, its values and status stay as they were. If
    ''' several rows match, each overwrites the previous one and the last row wins.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODPATROCINIOCOMPETICAO As Integer)
        Dim strSQL As String
        Dim dtbAtualiza As DataTable

        strSQL = "select * from PATROCINIO_COMPETICAO where cod_PATROCINIO_COMPETICAO = " & PKCODPATROCINIOCOMPETICAO
        dtbAtualiza = New DataTable
        dtbAtualiza = ADados.ConsultarSQL(strSQL)

        AtualizaCampos(dtbAtualiza)
    End Sub

    ''' <summary>
    ''' NoInlining keeps this overload as its own stack frame, so the parameter-name check in
    ''' AtualizaCampos sees sWhere. If it were inlined, frame 1 would be this method's caller.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csPatrociniocompeticaoFields)
        Dim strSQL As String
        Dim dtbAtualiza As DataTable
        Dim lstReturn As List(Of csPatrociniocompeticaoFields)

        strSQL = "select * from PATROCINIO_COMPETICAO"
        ' A blank or whitespace-only sWhere means no filter and every row. Any other text is
        ' appended as written after WHERE, so it must be a valid condition for this table.
        If Trim(sWhere) <> String.Empty Then strSQL &= " where " & sWhere
        dtbAtualiza = New DataTable
        dtbAtualiza = ADados.ConsultarSQL(strSQL)

        lstReturn = AtualizaCampos(dtbAtualiza)

        ' AtualizaCampos returns Nothing when it decides the caller is not this overload. The
        ' guard ensures callers always get a list, empty when no rows matched.
        If IsNothing(lstReturn) Then lstReturn = New List(Of csPatrociniocompeticaoFields)

        Return lstReturn
    End Function

End Class
