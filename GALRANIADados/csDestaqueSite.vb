' Reads and writes rows of the DESTAQUE_SITE table in SQLite through a DBAccess helper, using the
' same pattern as the department persistence class. csDestaqueSiteFields stores the columns and a
' status that records whether the row is to be inserted, updated, deleted or left alone.
' csDestaqueSite inherits those fields and adds Submit, which builds one parameterised command per
' pending record and clears its status afterwards. The two GetDetail overloads query the table and
' let AtualizaCampos either fill the current instance or return a list of new objects, chosen by
' which overload is on the stack.
Imports GALRANIA.Dados.MConfig
Imports System.Data.SQLite
Imports DBAccess


''' <summary>
''' Classe de persistência nova do projeto
''' </summary>
''' <remarks></remarks>
Public Class csDestaqueSite
    Inherits csDestaqueSiteFields

    ''' <summary>
    ''' Connection helper private to this instance; every read and write in the class goes through
    ''' it.
    ''' </summary>
    Private ADados As New DBAccess()


    Public Sub New()

    End Sub

    ''' <summary>
    ''' Saves the current instance through the list overload, so its new key and cleared status land
    ''' on this same object.
    ''' </summary>
    Public Sub Submit()
        Dim oFields() As csDestaqueSiteFields = {Me}

        Submit(oFields.ToList)
    End Sub


    ''' <summary>
    ''' Commands run one record at a time in list order; there is no grouping, so a failure partway
    ''' leaves earlier records saved and later ones pending.
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csDestaqueSiteFields))
        Dim sprmt As String = "@"
        For Each csFields As csDestaqueSiteFields In csFieldsClass
            ' Records that are unchanged produce no command at all.
            If csFields.Status = enumDBStatus.NoChange Then Continue For
            Dim sCmd As New SQLiteCommand

            With sCmd
                Select Case csFields.Status
                    Case enumDBStatus.Add, enumDBStatus.Edit
                        ' Insert omits COD_DESTAQUE_SITE so SQLite generates it, and the SELECT
                        ' last_insert_rowid() after the INSERT returns that generated value.
                        If csFields.Status = enumDBStatus.Add Then

                            .CommandText = "INSERT INTO DESTAQUE_SITE " & _
                                           "(DSC_TITULO,DSC_TEXTO,NOM_IMAGEM,COD_FEDERACAO,DAT_CTR_INCLUSAO,NUM_ORDEM,NOM_CTR_ACESSO,NOM_CTR_PROCESSO)" & _
                                           "VALUES (" & sprmt & "DSC_TITULO," & sprmt & "DSC_TEXTO," & sprmt & "NOM_IMAGEM," & sprmt & "COD_FEDERACAO," & sprmt & "DAT_CTR_INCLUSAO," & sprmt & "NUM_ORDEM," & sprmt & "NOM_CTR_ACESSO," & sprmt & "NOM_CTR_PROCESSO);SELECT last_insert_rowid();"
                            .Parameters.Add(sprmt & "COD_DESTAQUE_SITE", DbType.Int32)

                        Else
                            ' Update sets all eight data columns from the object and selects the
                            ' row by PKCODDESTAQUESITE.
                            .CommandText = "UPDATE DESTAQUE_SITE SET " & _
                                           "DSC_TITULO = " & sprmt & "DSC_TITULO," & _
"DSC_TEXTO = " & sprmt & "DSC_TEXTO," & _
"NOM_IMAGEM = " & sprmt & "NOM_IMAGEM," & _
"COD_FEDERACAO = " & sprmt & "COD_FEDERACAO," & _
"DAT_CTR_INCLUSAO = " & sprmt & "DAT_CTR_INCLUSAO," & _
"NUM_ORDEM = " & sprmt & "NUM_ORDEM," & _
"NOM_CTR_ACESSO = " & sprmt & "NOM_CTR_ACESSO," & _
"NOM_CTR_PROCESSO = " & sprmt & "NOM_CTR_PROCESSO WHERE COD_DESTAQUE_SITE  = " & sprmt & "COD_DESTAQUE_SITE"
                            .Parameters.Add(sprmt & "COD_DESTAQUE_SITE", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters.Item(sprmt & "COD_DESTAQUE_SITE").Value = csFields.PKCODDESTAQUESITE

                        End If

                        ' Blank text, zero numbers and an unset date are bound as NULL; the
                        ' numbers after DbType.String are the declared parameter lengths.
                        .Parameters.Add(sprmt & "DSC_TITULO", DbType.String, 100).Value = IIf(csFields.DSCTITULO = String.Empty, DBNull.Value, csFields.DSCTITULO)
                        ' DSC_TEXTO is declared with a far larger length than the other text
                        ' columns.
                        .Parameters.Add(sprmt & "DSC_TEXTO", DbType.String, 1073741823).Value = IIf(csFields.DSCTEXTO = String.Empty, DBNull.Value, csFields.DSCTEXTO)
                        .Parameters.Add(sprmt & "NOM_IMAGEM", DbType.String, 100).Value = IIf(csFields.NOMIMAGEM = String.Empty, DBNull.Value, csFields.NOMIMAGEM)
                        .Parameters.Add(sprmt & "COD_FEDERACAO", DbType.Int32).Value = IIf(csFields.CODFEDERACAO = 0, DBNull.Value, csFields.CODFEDERACAO)
                        .Parameters.Add(sprmt & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(csFields.DATCTRINCLUSAO = Nothing, DBNull.Value, csFields.DATCTRINCLUSAO)
                        ' A NUMORDEM of 0 and a missing order are both stored as NULL, and both
                        ' come back as 0 when read.
                        .Parameters.Add(sprmt & "NUM_ORDEM", DbType.Int32).Value = IIf(csFields.NUMORDEM = 0, DBNull.Value, csFields.NUMORDEM)
                        .Parameters.Add(sprmt & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(csFields.NOMCTRACESSO = String.Empty, DBNull.Value, csFields.NOMCTRACESSO)
                        .Parameters.Add(sprmt & "NOM_CTR_PROCESSO", DbType.String, 40).Value = IIf(csFields.NOMCTRPROCESSO = String.Empty, DBNull.Value, csFields.NOMCTRPROCESSO)


                    ' Delete needs only the key; the object keeps its field values after the row
                    ' is removed.
                    Case enumDBStatus.Delete
                        .CommandText = "DELETE FROM DESTAQUE_SITE WHERE COD_DESTAQUE_SITE = " & sprmt & "COD_DESTAQUE_SITE"
                        .Parameters.Add(sprmt & "COD_DESTAQUE_SITE", DbType.Int32).Value = csFields.PKCODDESTAQUESITE

                End Select
            End With

            ' The result becomes the new key for inserts and is ignored for updates and deletes.
            Dim iNovaChave As Integer = ADados.ExecuteCommand(sCmd, CommandType.Text)

            If csFields.Status = enumDBStatus.Add Then
                ' Assigned before the status reset, while the status is Add, so the setter does
                ' not turn the status into Edit.
                csFields.PKCODDESTAQUESITE = iNovaChave
            End If

            csFields.Status = enumDBStatus.NoChange
            ' Frees the command after each record; if ExecuteCommand throws, this line is not
            ' reached for that record.
            sCmd.Dispose()
        Next

    End Sub

    ''' <summary>
    ''' Maps DataTable rows to csDestaqueSiteFields. It checks the first parameter name of the
    ''' calling method in the stack trace: sWhere means it returns a new list of objects, while any
    ''' other name means it loads into Me and returns Nothing.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csDestaqueSiteFields)
        ' Depends on the string overload keeping both NoInlining and the parameter name sWhere; if
        ' either changes, the string query stops returning a list.
        Dim sWhere As Boolean = (New StackTrace(True)).GetFrame(1).GetMethod.GetParameters()(0).Name = "sWhere"

        Dim oFields As List(Of csDestaqueSiteFields)
        If sWhere Then oFields = New List(Of csDestaqueSiteFields)
        Dim oObj As csDestaqueSiteFields

        For Each dr As DataRow In dtbAtualiza.Rows
            If sWhere Then
                oObj = New csDestaqueSiteFields
            Else
                ' When loading into Me, each row replaces the previous one, so only the last row
                ' remains, and an empty result leaves Me untouched.
                oObj = Me
            End If
            ' Starting from LimpaVar puts the status at Add, so the setters below do not flag Edit
            ' before the status is set to NoChange at the end.
            oObj.LimpaVar()
            With dr
                ' NULL integer columns load as 0, and in the next lines a NULL date loads as
                ' Date.MinValue, matching the defaults that Submit sends back as NULL.
                oObj.PKCODDESTAQUESITE = IIf(.Item("COD_DESTAQUE_SITE") Is DBNull.Value, 0, .Item("COD_DESTAQUE_SITE"))
                ' Appending "" turns a DBNull into an empty string.
                oObj.DSCTITULO = .Item("DSC_TITULO") & ""
                oObj.DSCTEXTO = .Item("DSC_TEXTO") & ""
                oObj.NOMIMAGEM = .Item("NOM_IMAGEM") & ""
                oObj.CODFEDERACAO = IIf(.Item("COD_FEDERACAO") Is DBNull.Value, 0, .Item("COD_FEDERACAO"))
                oObj.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
                oObj.NUMORDEM = IIf(.Item("NUM_ORDEM") Is DBNull.Value, 0, .Item("NUM_ORDEM"))
                oObj.NOMCTRACESSO = .Item("NOM_CTR_ACESSO") & ""
                oObj.NOMCTRPROCESSO = .Item("NOM_CTR_PROCESSO") & ""
                oObj.Status = enumDBStatus.NoChange
            End With
            If sWhere Then
                oFields.Add(oObj)
            End If
        Next
        ' Nothing is returned when the caller was the key overload, since no list was created.
        Return oFields

    End Function

    ''' <summary>
    ''' Fills this instance from the row with the given COD_DESTAQUE_SITE; the Integer is written
    ''' into the SQL text as digits.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODDESTAQUESITE As Integer)
        Dim sqlSelect As String = "select * from destaque_site where " & _
                                  "cod_destaque_site = " & PKCODDESTAQUESITE
        Dim dtbRetorno As New DataTable

        dtbRetorno = ADados.ConsultarSQL(sqlSelect)
        ' The result is discarded because this path loads the fields into Me.
        AtualizaCampos(dtbRetorno)

    End Sub

    ''' <summary>
    ''' The NoInlining attribute keeps this frame on the stack so AtualizaCampos can read its
    ''' parameter name.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csDestaqueSiteFields)
        Dim sqlSelect As String = "select * from destaque_site "
        ' sWhere is placed word for word after WHERE; a blank or whitespace-only value selects all
        ' rows.
        If Trim(sWhere) <> String.Empty Then sqlSelect = sqlSelect & " where " & sWhere
        Dim dtbRetorno As New DataTable

        dtbRetorno = ADados.ConsultarSQL(sqlSelect)
        GetDetail = AtualizaCampos(dtbRetorno)
        ' Callers always receive a list, empty when nothing matches.
        If IsNothing(GetDetail) Then GetDetail = New List(Of csDestaqueSiteFields)
    End Function


End Class

''' <summary>
''' One DESTAQUE_SITE row with its pending-change status: Add after LimpaVar, Delete after
''' DeleteRecord, Edit when a setter runs on a NoChange record, and NoChange after Submit or a load.
''' </summary>
Public Class csDestaqueSiteFields
    '// Variável de controle de alterações //
    Private iStatus As enumDBStatus

    ' // Local variable(s) to hold property value(s)
    Private M_CODDESTAQUESITE As Integer    ' // Local copy of property

    ' // Local variable(s) to hold property value(s)
    Private M_DSCTITULO As String    ' // Local copy of property

    ' // Local variable(s) to hold property value(s)
    Private M_DSCTEXTO As String    ' // Local copy of property

    ' // Local variable(s) to hold property value(s)
    Private M_NOMIMAGEM As String    ' // Local copy of property

    ' // Local variable(s) to hold property value(s)
    Private M_CODFEDERACAO As Integer    ' // Local copy of property

    ' // Local variable(s) to hold property value(s)
    Private M_DATCTRINCLUSAO As Date    ' // Local copy of property

    ' // Local variable(s) to hold property value(s)
    Private M_NUMORDEM As Integer    ' // Local copy of property

    ' // Local variable(s) to hold property value(s)
    Private M_NOMCTRACESSO As String    ' // Local copy of property

    ' // Local variable(s) to hold property value(s)
    Private M_NOMCTRPROCESSO As String    ' // Local copy of property

    ''
    ' // Usado para controle de alterações nos campos da classe
    ''
    Public Property Status() As enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal Value As enumDBStatus)
            iStatus = Value
        End Set
    End Property


    Public Property PKCODDESTAQUESITE() As Integer
        Get
            PKCODDESTAQUESITE = M_CODDESTAQUESITE
        End Get
        Set(ByVal Value As Integer)
            M_CODDESTAQUESITE = Value
            ' A setter promotes only NoChange to Edit, so a record waiting to be inserted or
            ' deleted keeps that intent.
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit

        End Set
    End Property

    Public Property DSCTITULO() As String
        Get
            DSCTITULO = M_DSCTITULO
        End Get
        Set(ByVal Value As String)
            M_DSCTITULO = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit

        End Set
    End Property

    Public Property DSCTEXTO() As String
        Get
            DSCTEXTO = M_DSCTEXTO
        End Get
        Set(ByVal Value As String)
            M_DSCTEXTO = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit

        End Set
    End Property

    Public Property NOMIMAGEM() As String
        Get
            NOMIMAGEM = M_NOMIMAGEM
        End Get
        Set(ByVal Value As String)
            M_NOMIMAGEM = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit

        End Set
    End Property

    Public Property CODFEDERACAO() As Integer
        Get
            CODFEDERACAO = M_CODFEDERACAO
        End Get
        Set(ByVal Value As Integer)
            M_CODFEDERACAO = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit

        End Set
    End Property

    Public Property DATCTRINCLUSAO() As Date
        Get
            DATCTRINCLUSAO = M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As Date)
            M_DATCTRINCLUSAO = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit

        End Set
    End Property

    Public Property NUMORDEM() As Integer
        Get
            NUMORDEM = M_NUMORDEM
        End Get
        Set(ByVal Value As Integer)
            M_NUMORDEM = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit

        End Set
    End Property

    Public Property NOMCTRACESSO() As String
        Get
            NOMCTRACESSO = M_NOMCTRACESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRACESSO = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit

        End Set
    End Property

    Public Property NOMCTRPROCESSO() As String
        Get
            NOMCTRPROCESSO = M_NOMCTRPROCESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRPROCESSO = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit

        End Set
    End Property

    ''' <summary>
    ''' Resets all values and sets the status to Add, so a reused instance is inserted as a new row
    ''' on the next Submit.
    ''' </summary>
    Public Sub LimpaVar()
        ''
        ' // Inicializa as variáveis
        ''
        M_CODDESTAQUESITE = 0
        M_DSCTITULO = String.Empty
        M_DSCTEXTO = String.Empty
        M_NOMIMAGEM = String.Empty
        M_CODFEDERACAO = 0
        M_DATCTRINCLUSAO = Nothing
        M_NUMORDEM = 0
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        iStatus = enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Marks the record for deletion; the row is removed on the next Submit, by the current
    ''' PKCODDESTAQUESITE.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = enumDBStatus.Delete
    End Sub


End Class
