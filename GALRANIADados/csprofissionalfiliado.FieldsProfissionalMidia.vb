''' <summary>
''' Campos da tabela profissionalfiliado
''' </summary>
Public Class csProfissionalfiliadoFields

    ''' <summary>
    ''' Lifecycle state that Submit in csProfissionalfiliado reads to choose INSERT, UPDATE, DELETE
    ''' or no command. Every data setter moves it from NoChange to Edit, LimpaVar sets Add and
    ''' DeleteRecord sets Delete. Submit and AtualizaCampos set it back to NoChange.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus
    ''' <summary>
    ''' The backing fields match the PROFISSIONAL_FILIADO columns one to one. An empty value is kept
    ''' as 0, String.Empty, Date.MinValue or False rather than Nothing, because that is how
    ''' AtualizaCampos maps NULL columns and how LimpaVar resets the fields.
    ''' </summary>
    Private M_CODPROFISSIONALFILIADO As Integer
    Private M_CODFILIADO As Integer
    Private M_NOMPROFISSIONALFILIADO As String
    Private M_CODFUNCAOTECNICA As Integer
    Private M_DSCENDERECO As String
    Private M_NUMREGISTROCONFEDERACAO As String
    Private M_NUMREGISTROPROFISSIONAL As String
    Private M_DATNASCIMENTO As Date
    Private M_DATCTRINCLUSAO As Date
    Private M_NUMIDENTIDADE As String
    Private M_NOMCTRACESSO As String
    Private M_NOMCTRPROCESSO As String
    Private M_DSCNACIONALIDADE As String
    Private M_DSCNATURALIDADE As String
    Private M_NUMTELEFONE As String
    Private M_ENDEMAIL As String
    Private M_NOMCIDADE As String
    Private M_DSCCOMPLEMENTO As String
    Private M_SGLUF As String
    Private M_CODCEP As String
    Private M_IMGFOTO As String
    Private M_NOMAPELIDOPROFISSIONALFILIADO As String
    ''' <summary>
    ''' Typed Object, unlike the other fields. AtualizaCampos copies the raw column value here
    ''' without a NULL check, so after a load it can hold DBNull.Value, while LimpaVar sets it to
    ''' Nothing. Submit binds whatever it holds with DbType.Object.
    ''' </summary>
    Private M_IMGRUBRICA As Object
    Private M_INDATIVO As Boolean
    Private M_NUMCPF As String
    Private M_CODEXTERNO As Integer
    Private M_DSCNIVELENTB As String
    Private M_NUMCARTEIRAENTB As String
    Private M_DATINICIOTREINADOR As Date
    Private M_NUMTELEFONEALTERNATIVO As String
    Private M_NUMREGISTROFEDERACAO As Integer
    Private M_INDMASCULINO As Boolean
    Private M_NOMPAI As String
    Private M_NOMMAE As String
    Private M_NUMCELULAR As String
    Private M_CODLOCALIDADE As Integer
    Private M_INDREVALIDACAO As Boolean
    Private M_DATREVALIDACAO As Date

    ''' <summary>
    ''' Reads and writes the lifecycle state with no side effect. That is why AtualizaCampos and
    ''' Submit assign it last: it overrides the Add or Edit left behind by LimpaVar and the data
    ''' setters.
    ''' </summary>
    Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal Value As MConfig.enumDBStatus)
            iStatus = Value
        End Set
    End Property

    ''' <summary>
    ''' Primary key. After an INSERT, Submit writes the new rowid here. UPDATE and DELETE bind it in
    ''' their WHERE clause, so it must hold the stored key before a record marked Edit or Delete is
    ''' submitted.
    ''' </summary>
    Public Property PKCODPROFISSIONALFILIADO() As Integer
        Get
            Return M_CODPROFISSIONALFILIADO
        End Get
        Set(ByVal Value As Integer)
            M_CODPROFISSIONALFILIADO = Value
            ' Only NoChange turns into Edit. A record in Add stays an insert, and one in Delete
            ' stays a delete, however many fields change afterwards. Example: a row loaded by
            ' GetDetail has NoChange; assigning any property makes it Edit, and the next Submit
            ' issues an UPDATE for it.
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' AtualizaCampos loads a NULL column as 0. Submit binds 0 back as a real value, not DBNull, so
    ''' a NULL becomes 0 once the record is updated.
    ''' </summary>
    Public Property CODFILIADO() As Integer
        Get
            Return M_CODFILIADO
        End Get
        Set(ByVal Value As Integer)
            M_CODFILIADO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' A NULL column is loaded as String.Empty. Submit sends the empty string as a value, so an
    ''' updated record stores '' where NULL was; the same holds for every String property below.
    ''' </summary>
    Public Property NOMPROFISSIONALFILIADO() As String
        Get
            Return M_NOMPROFISSIONALFILIADO
        End Get
        Set(ByVal Value As String)
            M_NOMPROFISSIONALFILIADO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property CODFUNCAOTECNICA() As Integer
        Get
            Return M_CODFUNCAOTECNICA
        End Get
        Set(ByVal Value As Integer)
            M_CODFUNCAOTECNICA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property DSCENDERECO() As String
        Get
            Return M_DSCENDERECO
        End Get
        Set(ByVal Value As String)
            M_DSCENDERECO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NUMREGISTROCONFEDERACAO() As String
        Get
            Return M_NUMREGISTROCONFEDERACAO
        End Get
        Set(ByVal Value As String)
            M_NUMREGISTROCONFEDERACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NUMREGISTROPROFISSIONAL() As String
        Get
            Return M_NUMREGISTROPROFISSIONAL
        End Get
        Set(ByVal Value As String)
            M_NUMREGISTROPROFISSIONAL = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' Date.MinValue is the "no date" marker: LimpaVar sets it and AtualizaCampos uses it for NULL.
    ''' DATCTRINCLUSAO, DATINICIOTREINADOR and DATREVALIDACAO follow the same rule, and Submit
    ''' writes the marker as an ordinary date.
    ''' </summary>
    Public Property DATNASCIMENTO() As Date
        Get
            Return M_DATNASCIMENTO
        End Get
        Set(ByVal Value As Date)
            M_DATNASCIMENTO = Value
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

    Public Property NUMIDENTIDADE() As String
        Get
            Return M_NUMIDENTIDADE
        End Get
        Set(ByVal Value As String)
            M_NUMIDENTIDADE = Value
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

    Public Property DSCNACIONALIDADE() As String
        Get
            Return M_DSCNACIONALIDADE
        End Get
        Set(ByVal Value As String)
            M_DSCNACIONALIDADE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property DSCNATURALIDADE() As String
        Get
            Return M_DSCNATURALIDADE
        End Get
        Set(ByVal Value As String)
            M_DSCNATURALIDADE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NUMTELEFONE() As String
        Get
            Return M_NUMTELEFONE
        End Get
        Set(ByVal Value As String)
            M_NUMTELEFONE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property ENDEMAIL() As String
        Get
            Return M_ENDEMAIL
        End Get
        Set(ByVal Value As String)
            M_ENDEMAIL = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMCIDADE() As String
        Get
            Return M_NOMCIDADE
        End Get
        Set(ByVal Value As String)
            M_NOMCIDADE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property DSCCOMPLEMENTO() As String
        Get
            Return M_DSCCOMPLEMENTO
        End Get
        Set(ByVal Value As String)
            M_DSCCOMPLEMENTO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property SGLUF() As String
        Get
            Return M_SGLUF
        End Get
        Set(ByVal Value As String)
            M_SGLUF = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property CODCEP() As String
        Get
            Return M_CODCEP
        End Get
        Set(ByVal Value As String)
            M_CODCEP = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' Kept as a String, not as binary data. AtualizaCampos assigns the column value through
    ''' implicit conversion, and Submit binds it with DbType.String.
    ''' </summary>
    Public Property IMGFOTO() As String
        Get
            Return M_IMGFOTO
        End Get
        Set(ByVal Value As String)
            M_IMGFOTO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMAPELIDOPROFISSIONALFILIADO() As String
        Get
            Return M_NOMAPELIDOPROFISSIONALFILIADO
        End Get
        Set(ByVal Value As String)
            M_NOMAPELIDOPROFISSIONALFILIADO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' Assigning Nothing or DBNull.Value still counts as a change, so a NoChange record becomes
    ''' Edit. The next Submit then rewrites every column, not only this one.
    ''' </summary>
    Public Property IMGRUBRICA() As Object
        Get
            Return M_IMGRUBRICA
        End Get
        Set(ByVal Value As Object)
            M_IMGRUBRICA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' A NULL column loads as False, so callers cannot tell a missing flag from an explicit False;
    ''' INDMASCULINO and INDREVALIDACAO behave the same way.
    ''' </summary>
    Public Property INDATIVO() As Boolean
        Get
            Return M_INDATIVO
        End Get
        Set(ByVal Value As Boolean)
            M_INDATIVO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NUMCPF() As String
        Get
            Return M_NUMCPF
        End Get
        Set(ByVal Value As String)
            M_NUMCPF = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property CODEXTERNO() As Integer
        Get
            Return M_CODEXTERNO
        End Get
        Set(ByVal Value As Integer)
            M_CODEXTERNO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property DSCNIVELENTB() As String
        Get
            Return M_DSCNIVELENTB
        End Get
        Set(ByVal Value As String)
            M_DSCNIVELENTB = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NUMCARTEIRAENTB() As String
        Get
            Return M_NUMCARTEIRAENTB
        End Get
        Set(ByVal Value As String)
            M_NUMCARTEIRAENTB = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property DATINICIOTREINADOR() As Date
        Get
            Return M_DATINICIOTREINADOR
        End Get
        Set(ByVal Value As Date)
            M_DATINICIOTREINADOR = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NUMTELEFONEALTERNATIVO() As String
        Get
            Return M_NUMTELEFONEALTERNATIVO
        End Get
        Set(ByVal Value As String)
            M_NUMTELEFONEALTERNATIVO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' Integer, while NUMREGISTROCONFEDERACAO and NUMREGISTROPROFISSIONAL are strings. A NULL
    ''' column loads as 0 and is bound back with DbType.Int32.
    ''' </summary>
    Public Property NUMREGISTROFEDERACAO() As Integer
        Get
            Return M_NUMREGISTROFEDERACAO
        End Get
        Set(ByVal Value As Integer)
            M_NUMREGISTROFEDERACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property INDMASCULINO() As Boolean
        Get
            Return M_INDMASCULINO
        End Get
        Set(ByVal Value As Boolean)
            M_INDMASCULINO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMPAI() As String
        Get
            Return M_NOMPAI
        End Get
        Set(ByVal Value As String)
            M_NOMPAI = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMMAE() As String
        Get
            Return M_NOMMAE
        End Get
        Set(ByVal Value As String)
            M_NOMMAE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NUMCELULAR() As String
        Get
            Return M_NUMCELULAR
        End Get
        Set(ByVal Value As String)
            M_NUMCELULAR = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property CODLOCALIDADE() As Integer
        Get
            Return M_CODLOCALIDADE
        End Get
        Set(ByVal Value As Integer)
            M_CODLOCALIDADE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property INDREVALIDACAO() As Boolean
        Get
            Return M_INDREVALIDACAO
        End Get
        Set(ByVal Value As Boolean)
            M_INDREVALIDACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing in this class ties this date to INDREVALIDACAO; each is loaded and saved on its own.
    ''' </summary>
    Public Property DATREVALIDACAO() As Date
        Get
            Return M_DATREVALIDACAO
        End Get
        Set(ByVal Value As Date)
            M_DATREVALIDACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' Resets every field to its empty marker and puts the record in Add, so a freshly cleared
    ''' object is inserted by the next Submit. The fields are written directly, bypassing the
    ''' setters, so the status change comes only from the last line. AtualizaCampos calls this
    ''' before copying a row and then forces NoChange.
    ''' </summary>
    Public Sub LimpaVar()

        M_CODPROFISSIONALFILIADO = 0
        M_CODFILIADO = 0
        M_NOMPROFISSIONALFILIADO = String.Empty
        M_CODFUNCAOTECNICA = 0
        M_DSCENDERECO = String.Empty
        M_NUMREGISTROCONFEDERACAO = String.Empty
        M_NUMREGISTROPROFISSIONAL = String.Empty
        M_DATNASCIMENTO = Date.MinValue
        M_DATCTRINCLUSAO = Date.MinValue
        M_NUMIDENTIDADE = String.Empty
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        M_DSCNACIONALIDADE = String.Empty
        M_DSCNATURALIDADE = String.Empty
        M_NUMTELEFONE = String.Empty
        M_ENDEMAIL = String.Empty
        M_NOMCIDADE = String.Empty
        M_DSCCOMPLEMENTO = String.Empty
        M_SGLUF = String.Empty
        M_CODCEP = String.Empty
        M_IMGFOTO = String.Empty
        M_NOMAPELIDOPROFISSIONALFILIADO = String.Empty
        M_IMGRUBRICA = Nothing
        M_INDATIVO = False
        M_NUMCPF = String.Empty
        M_CODEXTERNO = 0
        M_DSCNIVELENTB = String.Empty
        M_NUMCARTEIRAENTB = String.Empty
        M_DATINICIOTREINADOR = Date.MinValue
        M_NUMTELEFONEALTERNATIVO = String.Empty
        M_NUMREGISTROFEDERACAO = 0
        M_INDMASCULINO = False
        M_NOMPAI = String.Empty
        M_NOMMAE = String.Empty
        M_NUMCELULAR = String.Empty
        M_CODLOCALIDADE = 0
        M_INDREVALIDACAO = False
        M_DATREVALIDACAO = Date.MinValue


        ' Sets Add whatever the previous state was, including Delete, so clearing a record marked
        ' for deletion turns it back into a pending insert.
        iStatus = MConfig.enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Marks the record for deletion without touching its fields. The row is removed only when
    ''' Submit runs, and Submit binds PKCODPROFISSIONALFILIADO in the DELETE, so the key must
    ''' already be loaded. Setters called afterwards keep Delete, because they only change NoChange.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub

End Class

''' <summary>
''' Classe responsavel pela comunicacao com a tabela profissional_midia
''' </summary>
Public Class csProfissionalMidia
    Inherits csProfissionalMidiaFields

    ''' <summary>
    ''' Each instance creates its own DBAccess. Submit and both GetDetail overloads send every query
    ''' and command through it.
    ''' </summary>
    Private ADados As New DBAccess
    ''' <summary>
    ''' Wraps this object in a one-element list so single-record saves share the batch path. The
    ''' list holds a reference to Me, so the key and status that the list overload writes end up on
    ''' this instance.
    ''' </summary>
    Public Sub Submit()
        Dim csFieldsClasses() As csProfissionalMidiaFields = {Me}
        Submit(csFieldsClasses.ToList)
    End Sub

    ''' <summary>
    ''' Saves each record according to its Status, building and running one command per record in
    ''' list order. If ExecuteCommand throws, records already executed stay saved and marked
    ''' NoChange, and the rest keep their pending status.
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csProfissionalMidiaFields))
        Dim csField As csProfissionalMidiaFields
        Dim SQLCmd As SQLite.SQLiteCommand
        ' Prefix for SQLite named parameters. The same string builds both the placeholders in the
        ' SQL text and the names passed to Parameters.Add, so the two must stay identical.
        Dim cParam As String = "@"

        For Each csField In csFieldsClass
            ' Unchanged records are skipped before a command is created, so they cost no database
            ' call.
            If csField.Status = MConfig.enumDBStatus.NoChange Then Continue For
            SQLCmd = New SQLite.SQLiteCommand

            With SQLCmd
                Select Case csField.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        ' Add and Edit share the column bindings after this If; the branch only
                        ' picks the statement text and how the key is handled.
                        If csField.Status = MConfig.enumDBStatus.Add Then
                            ' The column list leaves out COD_PROFISSIONAL_MIDIA so SQLite assigns
                            ' it. The trailing SELECT last_insert_rowid() makes the command yield
                            ' the new row's id, which the code after ExecuteCommand stores in
                            ' PKCODPROFISSIONALMIDIA.
                            .CommandText = "INSERT INTO PROFISSIONAL_MIDIA " & _
                                                "(NOM_PROFISSIONAL_MIDIA," & _
                                                "END_EMAIL," & _
                                                "NUM_TELEFONE," & _
                                                "DAT_CTR_INCLUSAO," & _
                                                "NOM_CTR_ACESSO," & _
                                                "NOM_CTR_PROCESSO," & _
                                                "IND_SUMULA," & _
                                                "IND_RESUMO," & _
                                                "IND_LANCE)" & _
                                            "VALUES " & _
                                                "(" & cParam & "NOM_PROFISSIONAL_MIDIA," & _
                                                cParam & "END_EMAIL," & _
                                                cParam & "NUM_TELEFONE," & _
                                                cParam & "DAT_CTR_INCLUSAO," & _
                                                cParam & "NOM_CTR_ACESSO," & _
                                                cParam & "NOM_CTR_PROCESSO," & _
                                                cParam & "IND_SUMULA," & _
                                                cParam & "IND_RESUMO," & _
                                                cParam & "IND_LANCE);SELECT last_insert_rowid();"

                            .Parameters.Add(cParam & "COD_PROFISSIONAL_MIDIA", DbType.Int32)

                        Else
                            ' Every listed column is overwritten, not only the ones that changed.
                            ' An object edited without first being filled by GetDetail writes its
                            ' unset values over the stored row, and empty strings become NULL
                            ' through the bindings below.
                            .CommandText = "UPDATE PROFISSIONAL_MIDIA SET " & _
                                                "NOM_PROFISSIONAL_MIDIA = " & cParam & "NOM_PROFISSIONAL_MIDIA," & _
                                                "END_EMAIL = " & cParam & "END_EMAIL," & _
                                                "NUM_TELEFONE = " & cParam & "NUM_TELEFONE," & _
                                                "DAT_CTR_INCLUSAO = " & cParam & "DAT_CTR_INCLUSAO," & _
                                                "NOM_CTR_ACESSO = " & cParam & "NOM_CTR_ACESSO," & _
                                                "NOM_CTR_PROCESSO = " & cParam & "NOM_CTR_PROCESSO," & _
                                                "IND_SUMULA = " & cParam & "IND_SUMULA," & _
                                                "IND_RESUMO = " & cParam & "IND_RESUMO," & _
                                                "IND_LANCE = " & cParam & "IND_LANCE" & _
                                            " WHERE COD_PROFISSIONAL_MIDIA  = " & cParam & "COD_PROFISSIONAL_MIDIA"

                            ' The key is bound only for UPDATE, where it selects the row in the
                            ' WHERE clause.
                            .Parameters.Add(cParam & "COD_PROFISSIONAL_MIDIA", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(cParam & "COD_PROFISSIONAL_MIDIA").Value = csField.PKCODPROFISSIONALMIDIA
                        End If

                        ' An empty string is sent as DBNull, and AtualizaCampos turns NULL back
                        ' into String.Empty, so the round trip is stable. In VB a Nothing string
                        ' also compares equal to String.Empty, so an unset value is stored as NULL
                        ' too. The third argument sets the parameter size.
                        .Parameters.Add(cParam & "NOM_PROFISSIONAL_MIDIA", DbType.String, 80).Value = IIf(csField.NOMPROFISSIONALMIDIA = String.Empty, System.DBNull.Value, csField.NOMPROFISSIONALMIDIA)
                        .Parameters.Add(cParam & "END_EMAIL", DbType.String, 100).Value = IIf(csField.ENDEMAIL = String.Empty, System.DBNull.Value, csField.ENDEMAIL)
                        .Parameters.Add(cParam & "NUM_TELEFONE", DbType.String, 20).Value = IIf(csField.NUMTELEFONE = String.Empty, System.DBNull.Value, csField.NUMTELEFONE)
                        ' Date.MinValue is the empty marker and is written as NULL. AtualizaCampos
                        ' maps NULL back to Date.MinValue, so saving and reloading keeps the
                        ' marker.
                        .Parameters.Add(cParam & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(csField.DATCTRINCLUSAO = Date.MinValue, System.DBNull.Value, csField.DATCTRINCLUSAO)
                        .Parameters.Add(cParam & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(csField.NOMCTRACESSO = String.Empty, System.DBNull.Value, csField.NOMCTRACESSO)
                        .Parameters.Add(cParam & "NOM_CTR_PROCESSO", DbType.String, 40).Value = IIf(csField.NOMCTRPROCESSO = String.Empty, System.DBNull.Value, csField.NOMCTRPROCESSO)
                        ' The flags get no NULL mapping; whatever the properties hold is bound
                        ' directly as Boolean.
                        .Parameters.Add(cParam & "IND_SUMULA", DbType.Boolean).Value = csField.INDSUMULA
                        .Parameters.Add(cParam & "IND_RESUMO", DbType.Boolean).Value = csField.INDRESUMO
                        .Parameters.Add(cParam & "IND_LANCE", DbType.Boolean).Value = csField.INDLANCE

                    ' Delete binds only the key; the other properties are ignored.
                    Case MConfig.enumDBStatus.Delete
                        .CommandText = "DELETE FROM PROFISSIONAL_MIDIA WHERE COD_PROFISSIONAL_MIDIA = " & cParam & "COD_PROFISSIONAL_MIDIA"
                        .Parameters.Add(cParam & "COD_PROFISSIONAL_MIDIA", DbType.Int32).Value = csField.PKCODPROFISSIONALMIDIA

                End Select

            End With


            ' The returned integer is used only for Add, where it comes from the SELECT
            ' last_insert_rowid() appended to the INSERT.
            Dim iNovaChave As Integer = ADados.ExecuteCommand(SQLCmd, CommandType.Text)

            If csField.Status = MConfig.enumDBStatus.Add Then
                ' Example: if SQLite gives the new row id 42, the result 42 becomes
                ' PKCODPROFISSIONALMIDIA, so a later edit and Submit updates row 42.
                csField.PKCODPROFISSIONALMIDIA = iNovaChave
            End If

            ' Set after the command runs, so submitting the same object again sends nothing. This
            ' also happens after a Delete, so the object no longer shows that its row is gone.
            csField.Status = MConfig.enumDBStatus.NoChange

        Next
    End Sub

    ''' <summary>
    ''' Copies DataTable rows into field objects. From the call stack it decides whether to build a
    ''' new list of objects or to load the rows into Me.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csProfissionalMidiaFields)
        ' Frame 1 is the method that called this one. If its first parameter is named sWhere, as
        ' in GetDetail(String), each row gets a new object returned in a list; otherwise the rows
        ' are loaded into Me. Renaming that parameter silently switches GetDetail(String) to the
        ' single-object path.
        Dim bNewClassInstance As Boolean = (New StackTrace(True).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere")
        Dim lstProduto As List(Of csProfissionalMidiaFields)

        ' The list exists only in list mode; in single-object mode lstProduto stays Nothing, and
        ' that is what gets returned.
        If bNewClassInstance Then
            lstProduto = New List(Of csProfissionalMidiaFields)
        End If

        Dim csProduto As csProfissionalMidiaFields

        For Each dclLinha As DataRow In dtbAtualiza.Rows

            If bNewClassInstance Then
                csProduto = New csProfissionalMidiaFields
            Else
                ' In single-object mode each row overwrites Me, so with several rows the last one
                ' wins. With no rows, Me keeps its previous values and status.
                csProduto = Me
            End If

            ' Clearing before copying means no value from an earlier row or an earlier load
            ' survives in the reused object.
            csProduto.LimpaVar()

            With dclLinha
                ' IIf is used because a DBNull cannot be converted to Integer; a NULL key becomes
                ' 0.
                csProduto.PKCODPROFISSIONALMIDIA = IIf(.Item("COD_PROFISSIONAL_MIDIA") Is DBNull.Value, 0, .Item("COD_PROFISSIONAL_MIDIA"))
                ' Concatenating with "" turns a DBNull column into an empty string and any other
                ' value into its text, so NULL needs no separate check.
                csProduto.NOMPROFISSIONALMIDIA = .Item("NOM_PROFISSIONAL_MIDIA") & ""
                csProduto.ENDEMAIL = .Item("END_EMAIL") & ""
                csProduto.NUMTELEFONE = .Item("NUM_TELEFONE") & ""
                ' NULL dates become Date.MinValue, the value Submit treats as empty and writes
                ' back as NULL.
                csProduto.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
                csProduto.NOMCTRACESSO = .Item("NOM_CTR_ACESSO") & ""
                csProduto.NOMCTRPROCESSO = .Item("NOM_CTR_PROCESSO") & ""
                csProduto.INDSUMULA = .Item("IND_SUMULA") & ""
                csProduto.INDRESUMO = .Item("IND_RESUMO") & ""
                csProduto.INDLANCE = .Item("IND_LANCE") & ""
                ' Set last, so whatever status the calls above left, the loaded object counts as
                ' unchanged and Submit skips it.
                csProduto.Status = MConfig.enumDBStatus.NoChange
            End With

            If bNewClassInstance Then
                lstProduto.Add(csProduto)
            End If

        Next

        ' In list mode this holds one element per row and is empty when there are no rows; in
        ' single-object mode it is Nothing.
        Return lstProduto

    End Function

    ''' <summary>
    ''' Retorna os valores de ProfissionalMidia
    ''' </summary>
    ''' <param name="PKCODPROFISSIONALMIDIA">Identificador do profissional que se quer preencher o objeto</param>
    Public Sub GetDetail(ByVal PKCODPROFISSIONALMIDIA As Integer)
        Dim psSQL As String = "select * from profissional_midia where cod_profissional_midia = " & PKCODPROFISSIONALMIDIA
        Dim dtbAtualiza As New DataTable

        dtbAtualiza = ADados.ConsultarSQL(psSQL)
        ' The caller's first parameter is PKCODPROFISSIONALMIDIA, not sWhere, so AtualizaCampos
        ' fills this object and its return value is discarded. If the key matches no row, the
        ' object is left as it was.
        AtualizaCampos(dtbAtualiza)

    End Sub

    ''' <summary>
    ''' Retorna varios valores de ProfissionalMidia conforme condicao em sWhere, se nao informado, retorna todos os itens
    ''' </summary>
    ''' <param name="sWhere">Condicao para filtro</param>
    ''' <returns>Lista de objetos ProfissionalMidia</returns>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csProfissionalMidiaFields)
        ' NoInlining keeps this overload as its own stack frame, which the stack check in
        ' AtualizaCampos relies on to find the parameter named sWhere.
        Dim lstCampos As List(Of csProfissionalMidiaFields)
        Dim psSQL As String = "select * from profissional_midia "

        ' A blank or whitespace-only sWhere returns every row. Any other text is appended verbatim
        ' after WHERE, so it must be a complete SQL condition, for example "ind_sumula = 1".
        If Trim(sWhere) <> String.Empty Then
            psSQL = psSQL & " where " & sWhere
        End If

        Dim dtbAtualiza As New DataTable
        dtbAtualiza = ADados.ConsultarSQL(psSQL)
        ' The parameter name sWhere makes AtualizaCampos build and return a new list instead of
        ' filling this object.
        lstCampos = AtualizaCampos(dtbAtualiza)

        ' Callers get a list, never Nothing; it is empty when no row matched.
        If IsNothing(lstCampos) Then
            lstCampos = New List(Of csProfissionalMidiaFields)
        End If

        Return lstCampos

    End Function

End Class
