' Maps DOCUMENTO rows, each a description and an image path plus up to four optional person codes,
' to objects and saves their pending changes. csDocumentoFields keeps the values and a status. Any
' property assignment moves that status from NoChange to Edit, LimpaVar prepares a new record as
' Add, and DeleteRecord marks one for removal. csDocumento reads through ConsultarSQL into
' AtualizaCampos, which fills either the object itself or a new list according to the calling
' GetDetail overload. Submit builds one SQLite command per pending object, executes it through
' DBAccess, and after success stores any generated key and clears the status. Zero, Date.MinValue
' and empty values travel to the database as NULL and come back unchanged.
Imports System.Data.SQLite
Imports GALRANIA.DBAccess

''' <summary>
''' One instance serves both as a single editable document and as the loader and saver for lists of
''' csDocumentoFields.
''' </summary>
Public Class csDocumento
    Inherits csDocumentoFields

    ''' <summary>
    ''' Shared by GetDetail and Submit. A new helper is created with each instance.
    ''' </summary>
    Private ADados As New DBAccess

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Saving one record reuses the list overload, so the status rules are identical.
    ''' </summary>
    Public Sub Submit()
        Dim arrData() As csDocumentoFields = {Me}
        Submit(arrData.ToList)
    End Sub

    ''' <summary>
    ''' Objects are processed one after another, and each statement runs before the next is built.
    ''' After a failure, the earlier objects stay saved and marked NoChange, and the later ones keep
    ''' their flags.
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csDocumentoFields))
        Dim cmdCommand As SQLiteCommand
        Dim Param As String = "@"
        For Each csTableClass As csDocumentoFields In csFieldsClass
            If csTableClass.Status = MConfig.enumDBStatus.NoChange Then Continue For
            cmdCommand = New SQLiteCommand
            ' Here the Try also covers building the parameters, so the command is disposed even if
            ' filling them throws.
            Try
            With cmdCommand
                ' Only Add, Edit and Delete set CommandText and parameters here. Any other
                ' status (NoChange) is skipped at the top of the loop.
                Select Case csTableClass.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        'StatusAdd/Edit
                        If csTableClass.Status = MConfig.enumDBStatus.Add Then
                            .CommandText = "INSERT INTO DOCUMENTO (DSC_DOCUMENTO,DSC_CAMINHO_IMAGEM,COD_PROFISSIONAL_FILIADO,COD_OFICIAL,COD_ATLETA,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO,NOM_CTR_PROCESSO,COD_PROFISSIONAL_FEDERACAO)VALUES " &
                                           "(" & Param & "DSC_DOCUMENTO," & Param & "DSC_CAMINHO_IMAGEM," & Param & "COD_PROFISSIONAL_FILIADO," & Param & "COD_OFICIAL," & Param & "COD_ATLETA," & Param & "DAT_CTR_INCLUSAO," & Param & "NOM_CTR_ACESSO," & Param & "NOM_CTR_PROCESSO," & Param & "COD_PROFISSIONAL_FEDERACAO);SELECT last_insert_rowid();"
                            ' The INSERT text does not use this parameter. The new key for
                            ' records with status Add is the last_insert_rowid() that
                            ' ExecuteCommand returns.
                            .Parameters.Add(Param & "COD_DOCUMENTO", DbType.Int32)
                        Else
                            ' The row to change is found by the key currently held. Assigning a
                            ' different key to a loaded record therefore redirects the update to
                            ' that other row.
                            .CommandText = "UPDATE DOCUMENTO SET DSC_DOCUMENTO = " & Param & "DSC_DOCUMENTO,DSC_CAMINHO_IMAGEM = " & Param & "DSC_CAMINHO_IMAGEM,COD_PROFISSIONAL_FILIADO = " & Param & "COD_PROFISSIONAL_FILIADO,COD_OFICIAL = " & Param & "COD_OFICIAL,COD_ATLETA = " & Param & "COD_ATLETA,DAT_CTR_INCLUSAO = " & Param & "DAT_CTR_INCLUSAO,NOM_CTR_ACESSO = " & Param & "NOM_CTR_ACESSO,NOM_CTR_PROCESSO = " & Param & "NOM_CTR_PROCESSO,COD_PROFISSIONAL_FEDERACAO = " & Param & "COD_PROFISSIONAL_FEDERACAO" &
                                           " WHERE COD_DOCUMENTO  = " & Param & "COD_DOCUMENTO"
                            .Parameters.Add(Param & "COD_DOCUMENTO", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters.Item(Param & "COD_DOCUMENTO").Value = csTableClass.PKCODDOCUMENTO
                        End If
                        ' Two strings carry declared sizes, 100 for the description and 120 for
                        ' the image path. An empty or Nothing string is sent as NULL, because VB
                        ' equality counts Nothing as empty.
                        .Parameters.Add(Param & "DSC_DOCUMENTO", DbType.String, 100).Value = IIf(csTableClass.DSCDOCUMENTO = String.Empty, DBNull.Value, csTableClass.DSCDOCUMENTO)
                        .Parameters.Add(Param & "DSC_CAMINHO_IMAGEM", DbType.String, 120).Value = IIf(csTableClass.DSCCAMINHOIMAGEM = String.Empty, DBNull.Value, csTableClass.DSCCAMINHOIMAGEM)
                        ' Each of the four person codes is sent as NULL when 0. For example, a
                        ' document holding only an athlete code of 12 stores NULL in
                        ' COD_PROFISSIONAL_FILIADO, COD_OFICIAL and COD_PROFISSIONAL_FEDERACAO.
                        .Parameters.Add(Param & "COD_PROFISSIONAL_FILIADO", DbType.Int32).Value = IIf(csTableClass.CODPROFISSIONALFILIADO = 0, DBNull.Value, csTableClass.CODPROFISSIONALFILIADO)
                        .Parameters.Add(Param & "COD_OFICIAL", DbType.Int32).Value = IIf(csTableClass.CODOFICIAL = 0, DBNull.Value, csTableClass.CODOFICIAL)
                        .Parameters.Add(Param & "COD_ATLETA", DbType.Int32).Value = IIf(csTableClass.CODATLETA = 0, DBNull.Value, csTableClass.CODATLETA)
                        ' An unassigned Date equals Nothing, which is Date.MinValue, and is sent
                        ' as NULL.
                        .Parameters.Add(Param & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(csTableClass.DATCTRINCLUSAO = Nothing, DBNull.Value, csTableClass.DATCTRINCLUSAO)
                        .Parameters.Add(Param & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(csTableClass.NOMCTRACESSO = String.Empty, DBNull.Value, csTableClass.NOMCTRACESSO)
                        .Parameters.Add(Param & "NOM_CTR_PROCESSO", DbType.String, 40).Value = IIf(csTableClass.NOMCTRPROCESSO = String.Empty, DBNull.Value, csTableClass.NOMCTRPROCESSO)
                        .Parameters.Add(Param & "COD_PROFISSIONAL_FEDERACAO", DbType.Int32).Value = IIf(csTableClass.CODPROFISSIONALFEDERACAO = 0, DBNull.Value, csTableClass.CODPROFISSIONALFEDERACAO)
                    ' Removal needs only the key, and no other column is bound.
                    Case MConfig.enumDBStatus.Delete
                        .CommandText = "DELETE FROM DOCUMENTO WHERE COD_DOCUMENTO = " & Param & "COD_DOCUMENTO"
                        .Parameters.Add(Param & "COD_DOCUMENTO", DbType.Int32).Value = csTableClass.PKCODDOCUMENTO
                End Select
            End With
            ' The returned integer matters only for inserts, where it is the last_insert_rowid()
            ' selected after the INSERT.
            Dim iNovaChave As Integer = ADados.ExecuteCommand(cmdCommand, CommandType.Text)
            ' The key setter does not alter an Add status, so the record stays Add until the next
            ' line.
            If csTableClass.Status = MConfig.enumDBStatus.Add Then
                csTableClass.PKCODDOCUMENTO = iNovaChave
            End If
            ' Clearing the flag keeps a repeated Submit from sending this statement again.
            csTableClass.Status = MConfig.enumDBStatus.NoChange
            Finally
                cmdCommand.Dispose()
            End Try
        Next
    End Sub

    ''' <summary>
    ''' In list mode it builds a fresh object per row. Otherwise it overwrites this instance and
    ''' returns Nothing.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csDocumentoFields)
        Dim ObjClass As csDocumentoFields
        Dim Rows As DataRow
        ' The stack frame above this one belongs to the caller. The list is built only when that
        ' caller's first parameter is named sWhere, which is why that overload must not be
        ' inlined.
        Dim bIsList As Boolean = (New System.Diagnostics.StackTrace(True)).GetFrame(1).GetMethod.GetParameters()(0).Name = "sWhere"
        Dim ListObjClass As List(Of csDocumentoFields) = Nothing
        If (bIsList) Then
            ListObjClass = New List(Of csDocumentoFields)
        End If
        ' When overwriting Me, several rows leave only the last one's values. Zero rows leave Me,
        ' including its status, as it was.
        For Each Rows In dtbAtualiza.Rows
            If (bIsList) Then
                ObjClass = New csDocumentoFields
            Else
                ObjClass = Me
            End If
            ' Resetting to Add first keeps the assignments below from switching the status to
            ' Edit.
            ObjClass.LimpaVar()
            With Rows
                ' DBNull becomes 0. The Object from IIf is narrowed implicitly to Integer, so a
                ' stored value beyond Integer range throws an overflow error.
                ObjClass.PKCODDOCUMENTO = IIf(.Item("COD_DOCUMENTO") Is DBNull.Value, 0, .Item("COD_DOCUMENTO"))
                ' Appending an empty string turns DBNull into an empty string.
                ObjClass.DSCDOCUMENTO = .Item("DSC_DOCUMENTO") & ""
                ObjClass.DSCCAMINHOIMAGEM = .Item("DSC_CAMINHO_IMAGEM") & ""
                ObjClass.CODPROFISSIONALFILIADO = IIf(.Item("COD_PROFISSIONAL_FILIADO") Is DBNull.Value, 0, .Item("COD_PROFISSIONAL_FILIADO"))
                ObjClass.CODOFICIAL = IIf(.Item("COD_OFICIAL") Is DBNull.Value, 0, .Item("COD_OFICIAL"))
                ObjClass.CODATLETA = IIf(.Item("COD_ATLETA") Is DBNull.Value, 0, .Item("COD_ATLETA"))
                ' A NULL date comes back as Date.MinValue, which Submit writes as NULL again.
                ObjClass.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
                ObjClass.NOMCTRACESSO = .Item("NOM_CTR_ACESSO") & ""
                ObjClass.NOMCTRPROCESSO = .Item("NOM_CTR_PROCESSO") & ""
                ObjClass.CODPROFISSIONALFEDERACAO = IIf(.Item("COD_PROFISSIONAL_FEDERACAO") Is DBNull.Value, 0, .Item("COD_PROFISSIONAL_FEDERACAO"))
                ' This line is needed last: an object still marked Add would be inserted as a
                ' duplicate by Submit.
                ObjClass.Status = MConfig.enumDBStatus.NoChange
            End With
            If (bIsList) Then
                ListObjClass.Add(ObjClass)
            End If
        Next
        Return ListObjClass
    End Function

    ''' <summary>
    ''' The Integer key keeps the concatenated statement numeric. A missing row leaves the object as
    ''' it was.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODDOCUMENTO As Integer)
        Dim sSQL As String = "select * from documento where cod_documento = " & PKCODDOCUMENTO
        Dim dtbSelect As New DataTable
        dtbSelect = ADados.ConsultarSQL(sSQL)
        Call AtualizaCampos(dtbSelect)
    End Sub

    ''' <summary>
    ''' Prevents inlining, so this method stays on the stack and AtualizaCampos sees sWhere as its
    ''' caller's first parameter.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csDocumentoFields)
        Dim sSQL As String = "select * from documento "
        ' The filter is raw SQL text after WHERE, including any quoting. Whitespace alone counts
        ' as no filter and loads the whole table.
        If Trim(sWhere) <> String.Empty Then
            sSQL = sSQL & " where " & sWhere
        End If
        Dim dtbSelect As New DataTable
        dtbSelect = ADados.ConsultarSQL(sSQL)
        Dim csListDocumento As List(Of csDocumentoFields) = AtualizaCampos(dtbSelect)
        ' Guarantees a list, even when no rows match.
        If IsNothing(csListDocumento) Then
            csListDocumento = New List(Of csDocumentoFields)
        End If
        Return csListDocumento
    End Function

End Class

''' <summary>
''' Carries one DOCUMENTO row and its pending change, and does no database work itself.
''' </summary>
Public Class csDocumentoFields

    ''' <summary>
    ''' Read by Submit: Add inserts, Edit updates, Delete removes and NoChange is skipped.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus

    Private M_CODDOCUMENTO As Integer
    Private M_DSCDOCUMENTO As String
    Private M_DSCCAMINHOIMAGEM As String
    Private M_CODPROFISSIONALFILIADO As Integer
    Private M_CODOFICIAL As Integer
    Private M_CODATLETA As Integer
    Private M_DATCTRINCLUSAO As Date
    Private M_NOMCTRACESSO As String
    Private M_NOMCTRPROCESSO As String
    Private M_CODPROFISSIONALFEDERACAO As Integer


    Public Property Status As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(value As MConfig.enumDBStatus)
            iStatus = value
        End Set
    End Property

    Public Property PKCODDOCUMENTO() As Integer
        Get
            Return M_CODDOCUMENTO
        End Get
        Set(value As Integer)
            M_CODDOCUMENTO = value
            ' Every setter follows this rule: only NoChange turns into Edit, so a new or deleted
            ' record keeps its flag when fields change.
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property DSCDOCUMENTO() As String
        Get
            Return M_DSCDOCUMENTO
        End Get
        Set(value As String)
            M_DSCDOCUMENTO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property DSCCAMINHOIMAGEM() As String
        Get
            Return M_DSCCAMINHOIMAGEM
        End Get
        Set(value As String)
            M_DSCCAMINHOIMAGEM = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property CODPROFISSIONALFILIADO() As Integer
        Get
            Return M_CODPROFISSIONALFILIADO
        End Get
        Set(value As Integer)
            M_CODPROFISSIONALFILIADO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property CODOFICIAL() As Integer
        Get
            Return M_CODOFICIAL
        End Get
        Set(value As Integer)
            M_CODOFICIAL = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property CODATLETA() As Integer
        Get
            Return M_CODATLETA
        End Get
        Set(value As Integer)
            M_CODATLETA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property DATCTRINCLUSAO() As Date
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(value As Date)
            M_DATCTRINCLUSAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMCTRACESSO() As String
        Get
            Return M_NOMCTRACESSO
        End Get
        Set(value As String)
            M_NOMCTRACESSO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMCTRPROCESSO() As String
        Get
            Return M_NOMCTRPROCESSO
        End Get
        Set(value As String)
            M_NOMCTRPROCESSO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property CODPROFISSIONALFEDERACAO() As Integer
        Get
            Return M_CODPROFISSIONALFEDERACAO
        End Get
        Set(value As Integer)
            M_CODPROFISSIONALFEDERACAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    ''' <summary>
    ''' Codes become 0, the date becomes Date.MinValue and the texts become empty, all of which
    ''' Submit stores as NULL. Setting Add means the next Submit inserts.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODDOCUMENTO = Nothing
        M_DSCDOCUMENTO = String.Empty
        M_DSCCAMINHOIMAGEM = String.Empty
        M_CODPROFISSIONALFILIADO = Nothing
        M_CODOFICIAL = Nothing
        M_CODATLETA = Nothing
        M_DATCTRINCLUSAO = Nothing
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        M_CODPROFISSIONALFEDERACAO = Nothing
        iStatus = MConfig.enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' The next Submit removes the row with the current key. The field values stay in memory.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub
End Class
