''' <summary>
''' Three classes map the PROFISSIONAL_MIDIA, PROFISSIONAL_MIDIA_R_TIME and protesto_jogo tables to
''' objects that carry a pending-action status next to their column values. Every field setter moves
''' the status from NoChange to Edit. LimpaVar clears all fields and marks the object Add, and
''' DeleteRecord marks it Delete. Each data-access class inherits its fields class and fills objects
''' from query results through GetDetail and AtualizaCampos, which leave each loaded record at
''' NoChange. Submit then turns each changed record into one SQLite INSERT, UPDATE or DELETE and
''' resets it to NoChange afterwards.
''' </summary>
Public Class csProfissionalMidiaFields
    ''' <summary>
    ''' The record's pending action; it starts at the enum's default until LimpaVar, a loader or a
    ''' caller sets it.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus
    ''' <summary>
    ''' The setter assigns directly with no side effect, which is how loaders force NoChange after
    ''' filling the fields.
    ''' </summary>
    Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal Value As MConfig.enumDBStatus)
            iStatus = Value
        End Set
    End Property
    Private M_CODPROFISSIONALMIDIA As Integer
    Public Property PKCODPROFISSIONALMIDIA() As Integer
        Get
            Return M_CODPROFISSIONALMIDIA
        End Get
        Set(ByVal Value As Integer)
            M_CODPROFISSIONALMIDIA = Value
            ' Only NoChange is turned into Edit, so a record already marked Add or Delete keeps
            ' that action when a field changes afterwards.
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Private M_NOMPROFISSIONALMIDIA As String
    Public Property NOMPROFISSIONALMIDIA() As String
        Get
            Return M_NOMPROFISSIONALMIDIA
        End Get
        Set(ByVal Value As String)
            M_NOMPROFISSIONALMIDIA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Private M_ENDEMAIL As String
    Public Property ENDEMAIL() As String
        Get
            Return M_ENDEMAIL
        End Get
        Set(ByVal Value As String)
            M_ENDEMAIL = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Private M_NUMTELEFONE As String
    Public Property NUMTELEFONE() As String
        Get
            Return M_NUMTELEFONE
        End Get
        Set(ByVal Value As String)
            M_NUMTELEFONE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Private M_DATCTRINCLUSAO As DateTime
    Public Property DATCTRINCLUSAO() As DateTime
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As DateTime)
            M_DATCTRINCLUSAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Private M_NOMCTRACESSO As String
    Public Property NOMCTRACESSO() As String
        Get
            Return M_NOMCTRACESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRACESSO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Private M_NOMCTRPROCESSO As String
    Public Property NOMCTRPROCESSO() As String
        Get
            Return M_NOMCTRPROCESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRPROCESSO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Private M_INDSUMULA As Boolean
    Public Property INDSUMULA() As Boolean
        Get
            Return M_INDSUMULA
        End Get
        Set(ByVal Value As Boolean)
            M_INDSUMULA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Private M_INDRESUMO As Boolean
    Public Property INDRESUMO() As Boolean
        Get
            Return M_INDRESUMO
        End Get
        Set(ByVal Value As Boolean)
            M_INDRESUMO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Private M_INDLANCE As Boolean
    Public Property INDLANCE() As Boolean
        Get
            Return M_INDLANCE
        End Get
        Set(ByVal Value As Boolean)
            M_INDLANCE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    ''' <summary>
    ''' Writes the private fields directly so the status is not flipped to Edit along the way, then
    ''' marks the record Add so a cleared object is saved as a new row.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODPROFISSIONALMIDIA = 0
        M_NOMPROFISSIONALMIDIA = String.Empty
        M_ENDEMAIL = String.Empty
        M_NUMTELEFONE = String.Empty
        ' Nothing gives DateTime its default value, DateTime.MinValue, which is the value the save
        ' code compares against Nothing.
        M_DATCTRINCLUSAO = Nothing
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        M_INDSUMULA = False
        M_INDRESUMO = False
        M_INDLANCE = False
        iStatus = MConfig.enumDBStatus.Add
    End Sub
    ''' <summary>
    ''' Only marks the record; no row is removed until a Submit processes this object.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub
End Class

''' <summary>
''' Loads and saves PROFISSIONAL_MIDIA_R_TIME rows through the inherited field set and its status,
''' sending every query and command through its own DBAccess instance.
''' </summary>
Public Class csProfissionalMidiaRTime
    Inherits csProfissionalMidiaRTimeFields
    Private ADados As New DBAccess

    ''' <summary>
    ''' Wraps Me in a one-element list so saving a single object takes the same path as a batch; if
    ''' Me is NoChange nothing runs.
    ''' </summary>
    Public Sub Submit()
        Dim FieldsClass() As csProfissionalMidiaRTimeFields = {Me}
        Submit(FieldsClass.ToList)
    End Sub

    ''' <summary>
    ''' Records are handled in list order, and each one gets its own command that is executed at
    ''' once, with no transaction shown around the loop. If ExecuteCommand throws, the earlier
    ''' records are already saved and reset to NoChange, while the failing record and the ones after
    ''' it keep their status.
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csProfissionalMidiaRTimeFields))
        Dim cmdCommand As System.Data.SQLite.SQLiteCommand
        Dim strPrefixoParametro As String = ""
        strPrefixoParametro = "@"
        For Each csFields As csProfissionalMidiaRTimeFields In csFieldsClass
            ' Skipping NoChange records means freshly loaded, untouched objects cost no database
            ' call.
            If csFields.Status = MConfig.enumDBStatus.NoChange Then Continue For
            cmdCommand = New System.Data.SQLite.SQLiteCommand
            With cmdCommand
                Select Case csFields.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        If csFields.Status = MConfig.enumDBStatus.Add Then
                            ' The key column is left out of the INSERT, so the database assigns
                            ' it.
                            .CommandText = "INSERT INTO PROFISSIONAL_MIDIA_R_TIME (" & _
                            "COD_TIME," & _
"COD_PROFISSIONAL_MIDIA," & _
"DAT_CTR_INCLUSAO," & _
"NOM_CTR_ACESSO," & _
"NOM_CTR_PROCESSO)VALUES (" & strPrefixoParametro & "COD_TIME," & _
strPrefixoParametro & "COD_PROFISSIONAL_MIDIA," & _
strPrefixoParametro & "DAT_CTR_INCLUSAO," & _
strPrefixoParametro & "NOM_CTR_ACESSO," & _
strPrefixoParametro & "NOM_CTR_PROCESSO);"
                            ' A second statement in the same command asks for the new row id; the
                            ' value ExecuteCommand returns becomes the object's key further down.
                            .CommandText += "SELECT last_insert_rowid();"

                            .Parameters.Add(strPrefixoParametro & "COD_PROFISSIONAL_MIDIA_R_TIME", DbType.Int32)
                        Else
                            ' Overwrites every non-key column with the object's current values,
                            ' matching the row by primary key.
                            .CommandText = "UPDATE PROFISSIONAL_MIDIA_R_TIME SET " & _
"COD_TIME = " & strPrefixoParametro & "COD_TIME," & _
"COD_PROFISSIONAL_MIDIA = " & strPrefixoParametro & "COD_PROFISSIONAL_MIDIA," & _
"DAT_CTR_INCLUSAO = " & strPrefixoParametro & "DAT_CTR_INCLUSAO," & _
"NOM_CTR_ACESSO = " & strPrefixoParametro & "NOM_CTR_ACESSO," & _
"NOM_CTR_PROCESSO = " & strPrefixoParametro & "NOM_CTR_PROCESSO" & _
" WHERE COD_PROFISSIONAL_MIDIA_R_TIME  = " & strPrefixoParametro & "COD_PROFISSIONAL_MIDIA_R_TIME"
                            .Parameters.Add(strPrefixoParametro & "COD_PROFISSIONAL_MIDIA_R_TIME", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(strPrefixoParametro & "COD_PROFISSIONAL_MIDIA_R_TIME").Value = csFields.PKCODPROFISSIONALMIDIARTIME
                        End If
                        ' Zero codes, the default date and empty strings are sent as NULL. For
                        ' example, CODTIME = 0 writes NULL into COD_TIME and CODTIME = 7 writes 7.
                        ' In VB a Nothing string compares equal to String.Empty, so it is also
                        ' sent as NULL.
                        .Parameters.Add(strPrefixoParametro & "COD_TIME", DbType.Int32).Value = IIf(csFields.CODTIME = 0, DBNull.Value, csFields.CODTIME)
                        .Parameters.Add(strPrefixoParametro & "COD_PROFISSIONAL_MIDIA", DbType.Int32).Value = IIf(csFields.CODPROFISSIONALMIDIA = 0, DBNull.Value, csFields.CODPROFISSIONALMIDIA)
                        .Parameters.Add(strPrefixoParametro & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(csFields.DATCTRINCLUSAO = Nothing, DBNull.Value, csFields.DATCTRINCLUSAO)
                        ' The third argument sets the parameter Size: 80 here and 40 for
                        ' NOM_CTR_PROCESSO.
                        .Parameters.Add(strPrefixoParametro & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(csFields.NOMCTRACESSO = String.Empty, DBNull.Value, csFields.NOMCTRACESSO)
                        .Parameters.Add(strPrefixoParametro & "NOM_CTR_PROCESSO", DbType.String, 40).Value = IIf(csFields.NOMCTRPROCESSO = String.Empty, DBNull.Value, csFields.NOMCTRPROCESSO)
                    Case MConfig.enumDBStatus.Delete
                        ' Only the key is used, so PKCODPROFISSIONALMIDIARTIME must hold the row's
                        ' id before DeleteRecord and Submit.
                        .CommandText = "DELETE FROM PROFISSIONAL_MIDIA_R_TIME WHERE COD_PROFISSIONAL_MIDIA_R_TIME = " & strPrefixoParametro & "COD_PROFISSIONAL_MIDIA_R_TIME"
                        .Parameters.Add(strPrefixoParametro & "COD_PROFISSIONAL_MIDIA_R_TIME", DbType.Int32).Value = csFields.PKCODPROFISSIONALMIDIARTIME
                End Select
            End With
            Dim intCodigoOut As Integer = ADados.ExecuteCommand(cmdCommand, CommandType.Text)
            ' This check has to come before the reset below because it reads the status that the
            ' reset clears. Assigning the key while the status is Add leaves it Add, and Edit or
            ' Delete results are discarded.
            If csFields.Status = MConfig.enumDBStatus.Add Then csFields.PKCODPROFISSIONALMIDIARTIME = intCodigoOut
            ' Deleted records are also marked NoChange, so submitting the same object again runs
            ' nothing.
            csFields.Status = MConfig.enumDBStatus.NoChange
        Next
    End Sub

    ''' <summary>
    ''' Picks its mode from the caller: frame 1 of a new stack trace is the calling method. When
    ''' that method's first parameter is named sWhere, each row becomes a new fields object
    ''' collected into the returned list. Otherwise every row is written into Me and the function
    ''' returns Nothing.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of GALRANIA.Dados.csProfissionalMidiaRTimeFields)
        Dim AtualizaLista As Boolean = (New StackTrace(True)).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere"
        Dim FieldsClass As csProfissionalMidiaRTimeFields
        Dim drwLinha As DataRow
        Dim Lista As List(Of csProfissionalMidiaRTimeFields)
        ' The list exists before the loop, so an empty table in list mode yields an empty list
        ' rather than Nothing.
        If AtualizaLista Then Lista = New List(Of csProfissionalMidiaRTimeFields)
        For Each drwLinha In dtbAtualiza.Rows
            ' In single-object mode every row overwrites Me, so when several rows match, the last
            ' one read wins.
            If AtualizaLista Then
                FieldsClass = New csProfissionalMidiaRTimeFields
            Else FieldsClass = Me
            End If
            ' LimpaVar sets Add first, and Add is not changed by the setters, so the loaded values
            ' are written without the record turning into Edit.
            FieldsClass.LimpaVar()
            With drwLinha
                ' DBNull becomes 0 or the default date; IIf returns Object, which VB converts to
                ' the property type on assignment.
                FieldsClass.PKCODPROFISSIONALMIDIARTIME = IIf(.Item("COD_PROFISSIONAL_MIDIA_R_TIME") Is DBNull.Value, 0, .Item("COD_PROFISSIONAL_MIDIA_R_TIME"))
                FieldsClass.CODTIME = IIf(.Item("COD_TIME") Is DBNull.Value, 0, .Item("COD_TIME"))
                FieldsClass.CODPROFISSIONALMIDIA = IIf(.Item("COD_PROFISSIONAL_MIDIA") Is DBNull.Value, 0, .Item("COD_PROFISSIONAL_MIDIA"))
                FieldsClass.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Nothing, .Item("DAT_CTR_INCLUSAO"))
                ' VB concatenation treats DBNull as an empty string, so a NULL column loads as ""
                ' and any other value as its text.
                FieldsClass.NOMCTRACESSO = .Item("NOM_CTR_ACESSO") & ""
                FieldsClass.NOMCTRPROCESSO = .Item("NOM_CTR_PROCESSO") & ""
                ' Set last so a freshly loaded record is neither an Add nor an Edit and a later
                ' Submit skips it until something changes.
                FieldsClass.Status = MConfig.enumDBStatus.NoChange
            End With
            If AtualizaLista Then Lista.Add(FieldsClass)
        Next
        Return Lista
    End Function
    ''' <summary>
    ''' The integer key is built straight into the SQL; when no row matches, the loop never runs and
    ''' Me keeps its previous fields and status.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODPROFISSIONALMIDIARTIME As Integer)
        Dim Sql As String = "select * from profissional_midia_r_time where cod_profissional_midia_r_time = " & PKCODPROFISSIONALMIDIARTIME
        Dim dtb As New DataTable
        dtb = ADados.ConsultarSQL(Sql)
        AtualizaCampos(dtb)
    End Sub

    ''' <summary>
    ''' NoInlining keeps this method as its own stack frame, so AtualizaCampos finds a caller whose
    ''' first parameter is named sWhere and switches to list mode.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of GALRANIA.Dados.csProfissionalMidiaRTimeFields)
        Dim Sql As String = "select * from profissional_midia_r_time "
        ' sWhere is appended as raw SQLite condition text. Blank or whitespace input, and Nothing
        ' (Trim returns ""), returns every row.
        If Trim(sWhere) <> String.Empty Then Sql += " where " & sWhere
        Dim dtb As New DataTable
        dtb = ADados.ConsultarSQL(Sql)
        Dim retorno As List(Of csProfissionalMidiaRTimeFields) = AtualizaCampos(dtb)
        ' Guarantees callers get a list, never Nothing, even if AtualizaCampos ran in
        ' single-object mode.
        If IsNothing(retorno) Then retorno = New List(Of csProfissionalMidiaRTimeFields)
        Return retorno
    End Function
End Class

''' <summary>
''' Holds one PROFISSIONAL_MIDIA_R_TIME row and uses the same status rules as the other fields
''' classes; csProfissionalMidiaRTime adds the database access on top.
''' </summary>
Public Class csProfissionalMidiaRTimeFields
    Private iStatus As MConfig.enumDBStatus
    Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal Value As MConfig.enumDBStatus)
            iStatus = Value
        End Set
    End Property
    Private M_CODPROFISSIONALMIDIARTIME As Integer
    Public Property PKCODPROFISSIONALMIDIARTIME() As Integer
        Get
            Return M_CODPROFISSIONALMIDIARTIME
        End Get
        Set(ByVal Value As Integer)
            M_CODPROFISSIONALMIDIARTIME = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Private M_CODTIME As Integer
    Public Property CODTIME() As Integer
        Get
            Return M_CODTIME
        End Get
        Set(ByVal Value As Integer)
            M_CODTIME = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Private M_CODPROFISSIONALMIDIA As Integer
    Public Property CODPROFISSIONALMIDIA() As Integer
        Get
            Return M_CODPROFISSIONALMIDIA
        End Get
        Set(ByVal Value As Integer)
            M_CODPROFISSIONALMIDIA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Private M_DATCTRINCLUSAO As DateTime
    Public Property DATCTRINCLUSAO() As DateTime
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As DateTime)
            M_DATCTRINCLUSAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Private M_NOMCTRACESSO As String
    Public Property NOMCTRACESSO() As String
        Get
            Return M_NOMCTRACESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRACESSO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Private M_NOMCTRPROCESSO As String
    Public Property NOMCTRPROCESSO() As String
        Get
            Return M_NOMCTRPROCESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRPROCESSO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    ''' <summary>
    ''' AtualizaCampos calls this before filling each object, so the Add it sets is what keeps the
    ''' loading setters from producing Edit.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODPROFISSIONALMIDIARTIME = 0
        M_CODTIME = 0
        M_CODPROFISSIONALMIDIA = 0
        M_DATCTRINCLUSAO = Nothing
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        iStatus = MConfig.enumDBStatus.Add
    End Sub
    ''' <summary>
    ''' Submit then deletes by PKCODPROFISSIONALMIDIARTIME, so the key must already be set.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub
End Class

''' <summary>
''' Loads and saves protesto_jogo rows in the same shape as csProfissionalMidiaRTime, inheriting
''' csProtestojogoFields and using its own DBAccess.
''' </summary>
Public Class csProtestojogo
    Inherits csProtestojogoFields
    Private ADados As New DBAccess

    Public Sub Submit()
        Dim FieldsClass() As csProtestojogoFields = {Me}
        Submit(FieldsClass.ToList)
    End Sub

    Public Sub Submit(ByVal csFieldsClass As List(Of csProtestojogoFields))
        Dim cmdCommand As System.Data.SQLite.SQLiteCommand
        Dim strPrefixoParametro As String = ""
        strPrefixoParametro = "@"
        ' Same per-record loop as the other Submit: NoChange records are skipped and each changed
        ' record runs its own command immediately.
        For Each csFields As csProtestojogoFields In csFieldsClass
            If csFields.Status = MConfig.enumDBStatus.NoChange Then Continue For
            cmdCommand = New System.Data.SQLite.SQLiteCommand
            Dim intCodigoOut As Integer
            With cmdCommand
                Select Case csFields.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        If csFields.Status = MConfig.enumDBStatus.Add Then
                            .CommandText = "INSERT INTO protesto_jogo(" & _
                            "COD_JOGO," & _
"COD_TIME," & _
"COD_PROFISSIONAL_FILIADO," & _
"COD_ATLETA," & _
"DSC_PROTESTO," & _
"DAT_CTR_INCLUSAO," & _
"NOM_CTR_ACESSO," & _
"NOM_CTR_PROCESSO)VALUES (" & strPrefixoParametro & "COD_JOGO," & _
strPrefixoParametro & "COD_TIME," & _
strPrefixoParametro & "COD_PROFISSIONAL_FILIADO," & _
strPrefixoParametro & "COD_ATLETA," & _
strPrefixoParametro & "DSC_PROTESTO," & _
strPrefixoParametro & "DAT_CTR_INCLUSAO," & _
strPrefixoParametro & "NOM_CTR_ACESSO," & _
strPrefixoParametro & "NOM_CTR_PROCESSO);"
                            ' Returns the generated row id in the same command; the value
                            ' ExecuteCommand returns is stored as PKCODPROTESTOJOGO for Add
                            ' records.
                            .CommandText += "SELECT last_insert_rowid();"

                            .Parameters.Add(strPrefixoParametro & "COD_PROTESTO_JOGO", DbType.Int32)
                        Else
                            ' Updates every non-key column from the object, matching on
                            ' COD_PROTESTO_JOGO.
                            .CommandText = "UPDATE protesto_jogo SET " & _
"COD_JOGO = " & strPrefixoParametro & "COD_JOGO," & _
"COD_TIME = " & strPrefixoParametro & "COD_TIME," & _
"COD_PROFISSIONAL_FILIADO = " & strPrefixoParametro & "COD_PROFISSIONAL_FILIADO," & _
"COD_ATLETA = " & strPrefixoParametro & "COD_ATLETA," & _
"DSC_PROTESTO = " & strPrefixoParametro & "DSC_PROTESTO," & _
"DAT_CTR_INCLUSAO = " & strPrefixoParametro & "DAT_CTR_INCLUSAO," & _
"NOM_CTR_ACESSO = " & strPrefixoParametro & "NOM_CTR_ACESSO," & _
"NOM_CTR_PROCESSO = " & strPrefixoParametro & "NOM_CTR_PROCESSO" & _
" WHERE COD_PROTESTO_JOGO = " & strPrefixoParametro & "COD_PROTESTO_JOGO"
                            .Parameters.Add(strPrefixoParametro & "COD_PROTESTO_JOGO", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(strPrefixoParametro & "COD_PROTESTO_JOGO").Value = csFields.PKCODPROTESTOJOGO
                        End If
                        ' Unlike the PROFISSIONAL_MIDIA_R_TIME save, values are sent as they are:
                        ' CODATLETA = 0 is written as 0 and an empty DSCPROTESTO as an empty
                        ' string, not NULL.
                        .Parameters.Add(strPrefixoParametro & "COD_JOGO", DbType.Int32).Value = csFields.CODJOGO
                        .Parameters.Add(strPrefixoParametro & "COD_TIME", DbType.Int32).Value = csFields.CODTIME
                        .Parameters.Add(strPrefixoParametro & "COD_PROFISSIONAL_FILIADO", DbType.Int32).Value = csFields.CODPROFISSIONALFILIADO
                        .Parameters.Add(strPrefixoParametro & "COD_ATLETA", DbType.Int32).Value = csFields.CODATLETA
                        .Parameters.Add(strPrefixoParametro & "DSC_PROTESTO", DbType.String).Value = csFields.DSCPROTESTO
                        ' An unset date is sent as DateTime.MinValue rather than NULL.
                        .Parameters.Add(strPrefixoParametro & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = csFields.DATCTRINCLUSAO
                        .Parameters.Add(strPrefixoParametro & "NOM_CTR_ACESSO", DbType.String).Value = csFields.NOMCTRACESSO
                        .Parameters.Add(strPrefixoParametro & "NOM_CTR_PROCESSO", DbType.String).Value = csFields.NOMCTRPROCESSO
                    Case MConfig.enumDBStatus.Delete
                        ' Removes by key alone; the other fields on the object are ignored.
                        .CommandText = "DELETE FROM protesto_jogo WHERE COD_PROTESTO_JOGO = " & strPrefixoParametro & "COD_PROTESTO_JOGO"
                        .Parameters.Add(strPrefixoParametro & "COD_PROTESTO_JOGO", DbType.Int32).Value = csFields.PKCODPROTESTOJOGO
                End Select
            End With
            intCodigoOut = ADados.ExecuteCommand(cmdCommand, CommandType.Text)
            ' Must run before the status reset on the next line; only Add records take the
            ' returned id as their key.
            If csFields.Status = MConfig.enumDBStatus.Add Then csFields.PKCODPROTESTOJOGO = intCodigoOut
            csFields.Status = MConfig.enumDBStatus.NoChange
        Next
    End Sub

    ''' <summary>
    ''' Same caller-based mode choice as the other AtualizaCampos: list mode only when called from
    ''' the sWhere overload of GetDetail, otherwise rows are written into Me.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of GALRANIA.Dados.csProtestojogoFields)
        Dim AtualizaLista As Boolean = (New StackTrace(True)).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere"
        Dim FieldsClass As csProtestojogoFields
        Dim drwLinha As DataRow
        Dim Lista As List(Of csProtestojogoFields)
        If AtualizaLista Then Lista = New List(Of csProtestojogoFields)
        For Each drwLinha In dtbAtualiza.Rows
            If AtualizaLista Then
                FieldsClass = New csProtestojogoFields
            Else FieldsClass = Me
            End If
            ' Resetting to Add first stops the loading setters from marking the object Edit;
            ' NoChange is set after all fields are filled.
            FieldsClass.LimpaVar()
            With drwLinha
                FieldsClass.PKCODPROTESTOJOGO = IIf(.Item("COD_PROTESTO_JOGO") Is DBNull.Value, 0, .Item("COD_PROTESTO_JOGO"))
                FieldsClass.CODJOGO = IIf(.Item("COD_JOGO") Is DBNull.Value, 0, .Item("COD_JOGO"))
                FieldsClass.CODTIME = IIf(.Item("COD_TIME") Is DBNull.Value, 0, .Item("COD_TIME"))
                FieldsClass.CODPROFISSIONALFILIADO = IIf(.Item("COD_PROFISSIONAL_FILIADO") Is DBNull.Value, 0, .Item("COD_PROFISSIONAL_FILIADO"))
                FieldsClass.CODATLETA = IIf(.Item("COD_ATLETA") Is DBNull.Value, 0, .Item("COD_ATLETA"))
                ' Text columns here turn DBNull into String.Empty with an explicit check instead
                ' of concatenating "".
                FieldsClass.DSCPROTESTO = IIf(.Item("DSC_PROTESTO") Is DBNull.Value, String.Empty, .Item("DSC_PROTESTO"))
                FieldsClass.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Nothing, .Item("DAT_CTR_INCLUSAO"))
                FieldsClass.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
                FieldsClass.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))
                FieldsClass.Status = MConfig.enumDBStatus.NoChange
            End With
            If AtualizaLista Then Lista.Add(FieldsClass)
        Next
        Return Lista
    End Function
    ''' <summary>
    ''' An integer key that matches no row leaves Me's fields and status as they were.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODPROTESTOJOGO As Integer)
        Dim Sql As String = "select * from protesto_jogo where cod_protesto_jogo = " & PKCODPROTESTOJOGO
        Dim dtb As New DataTable
        dtb = ADados.ConsultarSQL(Sql)
        AtualizaCampos(dtb)
    End Sub

    ''' <summary>
    ''' NoInlining keeps this frame visible so AtualizaCampos sees the sWhere parameter name and
    ''' returns a list.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of GALRANIA.Dados.csProtestojogoFields)
        ' There is no trailing space here, but the appended clause starts with " where", so the
        ' SQL stays well formed.
        Dim Sql As String = "select * from protesto_jogo"
        If Trim(sWhere) <> String.Empty Then Sql += " where " & sWhere
        Dim dtb As New DataTable
        dtb = ADados.ConsultarSQL(Sql)
        Dim retorno As List(Of csProtestojogoFields) = AtualizaCampos(dtb)
        ' Callers always receive a list; an empty result gives an empty list.
        If IsNothing(retorno) Then retorno = New List(Of csProtestojogoFields)
        Return retorno
    End Function
End Class
