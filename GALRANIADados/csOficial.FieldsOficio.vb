' Holds rows of two SQLite tables, OFICIAL and OFICIO, in memory, and writes OFICIO rows back to
' the database. Each Fields class keeps one private field per column plus a status. The setters
' move that status from NoChange to Edit, LimpaVar sets it to Add, and DeleteRecord sets it to
' Delete. csOficio reads with GetDetail, which passes the DataTable to AtualizaCampos to fill
' either the instance itself or a new list of csOficioFields. It writes with Submit, which turns
' each object's status into an INSERT, UPDATE or DELETE and then marks the object NoChange.
' csOficialFields is the field holder that csOficial's own Submit and GetDetail work on.
Imports System.Data.SQLite

''' <summary>
''' One OFICIAL row. Property names drop the underscores of the column names (NUM_REGISTRO_CBB
''' becomes NUMREGISTROCBB), and the key property adds a PK prefix to COD_OFICIAL.
''' </summary>
Public Class csOficialFields
    ''' <summary>
    ''' Pending database action for this row. Only the setters, LimpaVar, DeleteRecord and the
    ''' Status property change it, and csOficial.Submit reads it to choose INSERT, UPDATE, DELETE or
    ''' no command at all.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus
    Private M_CODOFICIAL As Integer
    Private M_CODFEDERACAO As Integer
    Private M_NUMREGISTROCBB As String
    Private M_NOMOFICIAL As String
    Private M_DSCENDERECO As String
    Private M_CODCPFCNPJ As String
    Private M_NUMIDENTIDADE As String
    Private M_DSCPROFISSAO As String
    Private M_INDMASCULINO As Boolean
    ''' <summary>
    ''' Date fields use Nothing, which is DateTime's default value, to mean no date.
    ''' csOficial.Submit writes that value as it is rather than as NULL.
    ''' </summary>
    Private M_DATCTRINCLUSAO As Date
    Private M_NOMCTRACESSO As String
    Private M_DSCESTADOCIVIL As String
    Private M_DSCCATEGORIAPROFISSIONAL As String
    Private M_NOMCTRPROCESSO As String
    Private M_NUMTELEFONE As String
    Private M_ENDEMAIL As String
    Private M_DSCOCORRENCIAS As String
    Private M_NOMCIDADE As String
    Private M_DSCCOMPLEMENTO As String
    Private M_SGLUF As String
    Private M_CODCEP As String
    Private M_NUMREGISTROFIBA As String
    Private M_NUMREGISTROFMB As String
    Private M_IMGFOTO As String
    Private M_NOMAPELIDOOFICIAL As String
    ''' <summary>
    ''' Typed Object so it can hold whatever the IMG_RUBRICA column returns, including DBNull.Value,
    ''' because csOficial's AtualizaCampos copies that column without a null check.
    ''' </summary>
    Private M_IMGRUBRICA As Object
    Private M_INDARBITRO As Boolean
    Private M_INDATIVO As Boolean
    Private M_CODEXTERNO As Integer
    Private M_NUMBANCO As String
    Private M_NUMAGENCIA As String
    Private M_NUMCONTABANCARIA As String
    Private M_DSCOBSERVACAO As String
    Private M_CODCATEGORIAOFICIAL As Integer
    Private M_DATNASCIMENTOOFICIAL As Date
    Private M_NUMOPERACAOCAIXA As String
    Private M_NUMPIS As String
    ''' <summary>
    ''' Plain setter that touches no other field. AtualizaCampos and Submit use it to force NoChange
    ''' after loading or writing.
    ''' </summary>
    Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal value As MConfig.enumDBStatus)
            iStatus = value
        End Set
    End Property
    ''' <summary>
    ''' Like every setter below, storing a value moves the status from NoChange to Edit but leaves
    ''' Add and Delete as they are. A new record therefore stays an INSERT, and a deleted one stays
    ''' a DELETE, however many fields change afterwards. Example: after LimpaVar (Add), setting
    ''' NOMOFICIAL keeps Add; after a load (NoChange), the same assignment gives Edit.
    ''' </summary>
    Public Property PKCODOFICIAL() As Integer
        Get
            Return M_CODOFICIAL
        End Get
        Set(ByVal value As Integer)
            M_CODOFICIAL = value
            ' The check does not compare old and new values, so assigning a value equal to the
            ' current one still marks a loaded row as Edit.
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property CODFEDERACAO() As Integer
        Get
            Return M_CODFEDERACAO
        End Get
        Set(ByVal value As Integer)
            M_CODFEDERACAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property NUMREGISTROCBB() As String
        Get
            Return M_NUMREGISTROCBB
        End Get
        Set(ByVal value As String)
            M_NUMREGISTROCBB = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property NOMOFICIAL() As String
        Get
            Return M_NOMOFICIAL
        End Get
        Set(ByVal value As String)
            M_NOMOFICIAL = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property DSCENDERECO() As String
        Get
            Return M_DSCENDERECO
        End Get
        Set(ByVal value As String)
            M_DSCENDERECO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property CODCPFCNPJ() As String
        Get
            Return M_CODCPFCNPJ
        End Get
        Set(ByVal value As String)
            M_CODCPFCNPJ = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property NUMIDENTIDADE() As String
        Get
            Return M_NUMIDENTIDADE
        End Get
        Set(ByVal value As String)
            M_NUMIDENTIDADE = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property DSCPROFISSAO() As String
        Get
            Return M_DSCPROFISSAO
        End Get
        Set(ByVal value As String)
            M_DSCPROFISSAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property INDMASCULINO() As Boolean
        Get
            Return M_INDMASCULINO
        End Get
        Set(ByVal value As Boolean)
            M_INDMASCULINO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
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
    Public Property DSCESTADOCIVIL() As String
        Get
            Return M_DSCESTADOCIVIL
        End Get
        Set(ByVal value As String)
            M_DSCESTADOCIVIL = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property DSCCATEGORIAPROFISSIONAL() As String
        Get
            Return M_DSCCATEGORIAPROFISSIONAL
        End Get
        Set(ByVal value As String)
            M_DSCCATEGORIAPROFISSIONAL = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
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
    Public Property NUMTELEFONE() As String
        Get
            Return M_NUMTELEFONE
        End Get
        Set(ByVal value As String)
            M_NUMTELEFONE = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property ENDEMAIL() As String
        Get
            Return M_ENDEMAIL
        End Get
        Set(ByVal value As String)
            M_ENDEMAIL = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property DSCOCORRENCIAS() As String
        Get
            Return M_DSCOCORRENCIAS
        End Get
        Set(ByVal value As String)
            M_DSCOCORRENCIAS = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property NOMCIDADE() As String
        Get
            Return M_NOMCIDADE
        End Get
        Set(ByVal value As String)
            M_NOMCIDADE = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property DSCCOMPLEMENTO() As String
        Get
            Return M_DSCCOMPLEMENTO
        End Get
        Set(ByVal value As String)
            M_DSCCOMPLEMENTO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property SGLUF() As String
        Get
            Return M_SGLUF
        End Get
        Set(ByVal value As String)
            M_SGLUF = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property CODCEP() As String
        Get
            Return M_CODCEP
        End Get
        Set(ByVal value As String)
            M_CODCEP = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property NUMREGISTROFIBA() As String
        Get
            Return M_NUMREGISTROFIBA
        End Get
        Set(ByVal value As String)
            M_NUMREGISTROFIBA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property NUMREGISTROFMB() As String
        Get
            Return M_NUMREGISTROFMB
        End Get
        Set(ByVal value As String)
            M_NUMREGISTROFMB = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property IMGFOTO() As String
        Get
            Return M_IMGFOTO
        End Get
        Set(ByVal value As String)
            M_IMGFOTO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property NOMAPELIDOOFICIAL() As String
        Get
            Return M_NOMAPELIDOOFICIAL
        End Get
        Set(ByVal value As String)
            M_NOMAPELIDOOFICIAL = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    ''' <summary>
    ''' Accepts any object. csOficial.Submit sends it with DbType.Object, so what reaches the column
    ''' depends on what is assigned here.
    ''' </summary>
    Public Property IMGRUBRICA() As Object
        Get
            Return M_IMGRUBRICA
        End Get
        Set(ByVal value As Object)
            M_IMGRUBRICA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property INDARBITRO() As Boolean
        Get
            Return M_INDARBITRO
        End Get
        Set(ByVal value As Boolean)
            M_INDARBITRO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property INDATIVO() As Boolean
        Get
            Return M_INDATIVO
        End Get
        Set(ByVal value As Boolean)
            M_INDATIVO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property CODEXTERNO() As Integer
        Get
            Return M_CODEXTERNO
        End Get
        Set(ByVal value As Integer)
            M_CODEXTERNO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property NUMBANCO() As String
        Get
            Return M_NUMBANCO
        End Get
        Set(ByVal value As String)
            M_NUMBANCO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property NUMAGENCIA() As String
        Get
            Return M_NUMAGENCIA
        End Get
        Set(ByVal value As String)
            M_NUMAGENCIA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property NUMCONTABANCARIA() As String
        Get
            Return M_NUMCONTABANCARIA
        End Get
        Set(ByVal value As String)
            M_NUMCONTABANCARIA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property DSCOBSERVACAO() As String
        Get
            Return M_DSCOBSERVACAO
        End Get
        Set(ByVal value As String)
            M_DSCOBSERVACAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property CODCATEGORIAOFICIAL() As Integer
        Get
            Return M_CODCATEGORIAOFICIAL
        End Get
        Set(ByVal value As Integer)
            M_CODCATEGORIAOFICIAL = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property DATNASCIMENTOOFICIAL() As Date
        Get
            Return M_DATNASCIMENTOOFICIAL
        End Get
        Set(ByVal value As Date)
            M_DATNASCIMENTOOFICIAL = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property NUMOPERACAOCAIXA() As String
        Get
            Return M_NUMOPERACAOCAIXA
        End Get
        Set(ByVal value As String)
            M_NUMOPERACAOCAIXA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property NUMPIS() As String
        Get
            Return M_NUMPIS
        End Get
        Set(ByVal value As String)
            M_NUMPIS = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    ''' <summary>
    ''' Resets every field to its empty value (0, String.Empty, False or Nothing) and sets the
    ''' status to Add, so a cleared instance is saved as a new row by the next Submit.
    ''' AtualizaCampos calls it before copying each row, so no value from an earlier load survives.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODOFICIAL = 0
        M_CODFEDERACAO = 0
        M_NUMREGISTROCBB = String.Empty
        M_NOMOFICIAL = String.Empty
        M_DSCENDERECO = String.Empty
        M_CODCPFCNPJ = String.Empty
        M_NUMIDENTIDADE = String.Empty
        M_DSCPROFISSAO = String.Empty
        M_INDMASCULINO = False
        ' Nothing for a Date is DateTime's default value (01/01/0001 00:00), not a null reference.
        M_DATCTRINCLUSAO = Nothing
        M_NOMCTRACESSO = String.Empty
        M_DSCESTADOCIVIL = String.Empty
        M_DSCCATEGORIAPROFISSIONAL = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        M_NUMTELEFONE = String.Empty
        M_ENDEMAIL = String.Empty
        M_DSCOCORRENCIAS = String.Empty
        M_NOMCIDADE = String.Empty
        M_DSCCOMPLEMENTO = String.Empty
        M_SGLUF = String.Empty
        M_CODCEP = String.Empty
        M_NUMREGISTROFIBA = String.Empty
        M_NUMREGISTROFMB = String.Empty
        M_IMGFOTO = String.Empty
        M_NOMAPELIDOOFICIAL = String.Empty
        ' Reset to Nothing here, whereas a load from the database may leave DBNull.Value in this
        ' field.
        M_IMGRUBRICA = Nothing
        M_INDARBITRO = False
        M_INDATIVO = False
        M_CODEXTERNO = 0
        M_NUMBANCO = String.Empty
        M_NUMAGENCIA = String.Empty
        M_NUMCONTABANCARIA = String.Empty
        M_DSCOBSERVACAO = String.Empty
        M_CODCATEGORIAOFICIAL = 0
        M_DATNASCIMENTOOFICIAL = Nothing
        M_NUMOPERACAOCAIXA = String.Empty
        M_NUMPIS = String.Empty
        ' Set last, after all fields are cleared. The assignments above write straight to the M_
        ' members, so they never pass through the setters' NoChange-to-Edit rule.
        iStatus = MConfig.enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Only marks the row; nothing is removed until csOficial.Submit issues the DELETE by
    ''' COD_OFICIAL. Later setter calls do not undo the mark, because they only change NoChange.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub

End Class
''' <summary>
''' Adds database access for the OFICIO table on top of csOficioFields. Each instance creates and
''' owns its own DBAccess object.
''' </summary>
Public Class csOficio
    Inherits csOficioFields

    ''' <summary>
    ''' Used by Submit for writes and by both GetDetail overloads for reads.
    ''' </summary>
    Dim ADados As New DBAccess()
    ''' <summary>
    ''' Saves this instance alone by wrapping it in a one-element list, so it follows exactly the
    ''' same path as a batch save.
    ''' </summary>
    Public Sub Submit()
        Dim csFieldsClass() As csOficioFields = {Me}
        Submit(csFieldsClass.ToList)
    End Sub

    ''' <summary>
    ''' Processes the list in order, building, executing and disposing one command per object before
    ''' moving on. This method opens no transaction, and each object is marked NoChange inside the
    ''' loop, so an exception partway through leaves the earlier objects already marked NoChange.
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csOficioFields))
        Dim cmdInsert As SQLiteCommand
        ' Parameter prefix. The same names appear in the SQL text and in Parameters.Add, so both
        ' must change together.
        Dim pPrefix As String = "@"
        For Each pField As csOficioFields In csFieldsClass
            cmdInsert = New SQLiteCommand
            With cmdInsert
                ' Objects in NoChange status match no Case, so CommandText stays empty and the
                ' check before execution skips them.
                Select Case pField.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        If pField.Status = MConfig.enumDBStatus.Add Then
                            ' COD_OFICIO is left out of the column list. The appended SELECT
                            ' last_insert_rowid() returns the rowid SQLite gave the new row, and
                            ' Submit stores that value as the key.
                            .CommandText = "INSERT INTO OFICIO (" & _
                            "DSC_OFICIO," & _
                            "COD_FEDERACAO," & _
                            "DAT_CTR_INCLUSAO," & _
                            "NOM_CTR_ACESSO," & _
                            "NOM_CTR_PROCESSO" & _
                            ")VALUES (" & _
                            pPrefix & "DSC_OFICIO," & _
                            pPrefix & "COD_FEDERACAO," & _
                            pPrefix & "DAT_CTR_INCLUSAO," & _
                            pPrefix & "NOM_CTR_ACESSO," & _
                            pPrefix & "NOM_CTR_PROCESSO);SELECT last_insert_rowid();"
                            .Parameters.Add((pPrefix & "COD_OFICIO"), DbType.Int32)
                        Else
                            ' Rewrites all five data columns, not only the ones that changed, and
                            ' finds the row by COD_OFICIO taken from PKCODOFICIO.
                            .CommandText = "UPDATE OFICIO SET " & _
                            "DSC_OFICIO = " & pPrefix & "DSC_OFICIO," & _
                            "COD_FEDERACAO = " & pPrefix & "COD_FEDERACAO," & _
                            "DAT_CTR_INCLUSAO = " & pPrefix & "DAT_CTR_INCLUSAO," & _
                            "NOM_CTR_ACESSO = " & pPrefix & "NOM_CTR_ACESSO," & _
                            "NOM_CTR_PROCESSO = " & pPrefix & "NOM_CTR_PROCESSO" & _
                            " WHERE COD_OFICIO  = " & pPrefix & "COD_OFICIO"
                            .Parameters.Add((pPrefix & "COD_OFICIO"), DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters.Item(pPrefix & "COD_OFICIO").Value = pField.PKCODOFICIO
                        End If
                        ' An empty string is stored as NULL, and AtualizaCampos reads NULL back as
                        ' an empty string, so the two round-trip. Sizes are 1073741823 for the
                        ' description and 80 and 40 for the two control names below.
                        .Parameters.Add((pPrefix & "DSC_OFICIO"), DbType.String, 1073741823).Value = IIf(pField.DSCOFICIO = String.Empty, DBNull.Value, pField.DSCOFICIO)
                        ' A federation code of 0 is written as NULL, and on read NULL becomes 0
                        ' again.
                        .Parameters.Add((pPrefix & "COD_FEDERACAO"), DbType.Int32).Value = IIf(pField.CODFEDERACAO = 0, DBNull.Value, pField.CODFEDERACAO)
                        ' A date equal to Nothing (01/01/0001 00:00) is written as NULL, and
                        ' AtualizaCampos turns NULL back into CDate(Nothing), which is the same
                        ' value.
                        .Parameters.Add((pPrefix & "DAT_CTR_INCLUSAO"), DbType.DateTime).Value = IIf(pField.DATCTRINCLUSAO = Nothing, DBNull.Value, pField.DATCTRINCLUSAO)
                        .Parameters.Add((pPrefix & "NOM_CTR_ACESSO"), DbType.String, 80).Value = IIf(pField.NOMCTRACESSO = String.Empty, DBNull.Value, pField.NOMCTRACESSO)
                        .Parameters.Add((pPrefix & "NOM_CTR_PROCESSO"), DbType.String, 40).Value = IIf(pField.NOMCTRPROCESSO = String.Empty, DBNull.Value, pField.NOMCTRPROCESSO)
                    Case MConfig.enumDBStatus.Delete
                        ' Deletes by key only; the other fields are not sent.
                        .CommandText = "DELETE FROM OFICIO WHERE COD_OFICIO = " & pPrefix & "COD_OFICIO"
                        .Parameters.Add((pPrefix & "COD_OFICIO"), DbType.Int32).Value = pField.PKCODOFICIO
                End Select
            End With

            ' The integer result is used only for Add, where the command text ends in SELECT
            ' last_insert_rowid(). For NoChange nothing runs and the value stays 0.
            Dim iNovaChave As Integer
            If Not String.IsNullOrEmpty(cmdInsert.CommandText) Then iNovaChave = ADados.ExecuteCommand(cmdInsert, CommandType.Text)
            ' The key is assigned while the status is still Add, so the setter leaves the status
            ' alone, and the next line sets NoChange. In the reverse order, assigning the key
            ' would turn NoChange into Edit, and the object would be updated again on the next
            ' Submit.
            If pField.Status = MConfig.enumDBStatus.Add Then
                pField.PKCODOFICIO = iNovaChave
            End If

            ' Every processed object ends as NoChange, including deleted ones, which keep their
            ' field values in memory.
            pField.Status = MConfig.enumDBStatus.NoChange
            ' Each object gets its own command, disposed here once it has run.
            cmdInsert.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Copies DataTable rows into csOficioFields objects, choosing its mode from the call stack. If
    ''' the caller's first parameter is named sWhere (the list overload of GetDetail), it creates
    ''' one new object per row and returns them as a list. Otherwise, as with the key overload whose
    ''' parameter is PKCODOFICIO, it loads every row into Me and returns Nothing.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csOficioFields)
        ' GetFrame(1) is the immediate caller. Renaming the parameter of GetDetail(sWhere), or
        ' calling this from another method, changes which mode is used.
        Dim blnList As Boolean = New StackTrace(True).GetFrame(1).GetMethod().GetParameters(0).Name = "sWhere"
        If blnList Then
            AtualizaCampos = New List(Of csOficioFields)
        End If
        Dim Adados As csOficioFields
        ' With an empty table no object is touched: the key overload leaves Me unchanged and the
        ' list overload gets an empty list. In Me mode with several rows, the last row wins.
        For Each tblRow As DataRow In dtbAtualiza.Rows
            If blnList Then
                Adados = New csOficioFields
            Else
                Adados = Me
            End If
            ' LimpaVar sets the status to Add, so the setters below keep Add instead of switching
            ' to Edit until the status is forced to NoChange at the end.
            Adados.LimpaVar()
            With tblRow
                ' Check And Set codOficio
                Adados.PKCODOFICIO = IIf(.Item("COD_OFICIO") Is DBNull.Value, 0, .Item("COD_OFICIO"))
                ' Check And Set dscOficio
                Adados.DSCOFICIO = .Item("DSC_OFICIO") & ""
                ' Check And Set codFederacao
                Adados.CODFEDERACAO = IIf(.Item("COD_FEDERACAO") Is DBNull.Value, 0, .Item("COD_FEDERACAO"))
                ' Check And Set datCtrInclusao
                Adados.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, CDate(Nothing), .Item("DAT_CTR_INCLUSAO"))
                ' Check And Set nomCtrAcesso
                Adados.NOMCTRACESSO = .Item("NOM_CTR_ACESSO") & ""
                ' Check And Set nomCtrProcesso
                Adados.NOMCTRPROCESSO = .Item("NOM_CTR_PROCESSO") & ""
                ' Marks the freshly loaded object as matching the database, so Submit skips it
                ' until a setter changes a value.
                Adados.Status = MConfig.enumDBStatus.NoChange
            End With
            If blnList Then
                AtualizaCampos.Add(Adados)
            End If
        Next
    End Function

    ''' <summary>
    ''' Loads one OFICIO row into this instance, with the Integer key concatenated into the SQL.
    ''' AtualizaCampos sees this method's PKCODOFICIO parameter name and so fills Me. If no row has
    ''' the key, this instance keeps its previous values and status.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODOFICIO As Integer)
        Dim sSQL As String = "select * from oficio where cod_oficio = " & PKCODOFICIO
        Dim dtbOficio As New DataTable
        dtbOficio = ADados.ConsultarSQL(sSQL)

        AtualizaCampos(dtbOficio)
    End Sub

    ''' <summary>
    ''' NoInlining keeps this method in its own stack frame, which AtualizaCampos needs in order to
    ''' find the sWhere parameter name one frame up.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csOficioFields)
        Dim sSQL As String = "select * from oficio "
        ' A blank, whitespace-only or Nothing filter selects every row, because Trim returns an
        ' empty string for Nothing. Any other text is appended after WHERE exactly as given.
        If Trim(sWhere) <> String.Empty Then
            sSQL &= " where " & sWhere
        End If
        Dim dtbOficio As New DataTable
        dtbOficio = ADados.ConsultarSQL(sSQL)

        GetDetail = AtualizaCampos(dtbOficio)
        ' Guarantees that callers receive a list, which is empty when no row matches.
        If IsNothing(GetDetail) Then
            GetDetail = New List(Of csOficioFields)
        End If
    End Function

End Class
''' <summary>
''' One OFICIO row with the same status rules as csOficialFields: setters move NoChange to Edit,
''' LimpaVar sets Add, and DeleteRecord sets Delete.
''' </summary>
Public Class csOficioFields
    Private iStatus As MConfig.enumDBStatus
    Private M_CODOFICIO As Integer
    Private M_DSCOFICIO As String
    Private M_CODFEDERACAO As Integer
    Private M_DATCTRINCLUSAO As Date
    Private M_NOMCTRACESSO As String
    Private M_NOMCTRPROCESSO As String
    Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal value As MConfig.enumDBStatus)
            iStatus = value
        End Set
    End Property
    ''' <summary>
    ''' The key also goes through the NoChange-to-Edit rule, which is why Submit assigns a new key
    ''' before resetting the status.
    ''' </summary>
    Public Property PKCODOFICIO() As Integer
        Get
            Return M_CODOFICIO
        End Get
        Set(ByVal value As Integer)
            M_CODOFICIO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property DSCOFICIO() As String
        Get
            Return M_DSCOFICIO
        End Get
        Set(ByVal value As String)
            M_DSCOFICIO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property CODFEDERACAO() As Integer
        Get
            Return M_CODFEDERACAO
        End Get
        Set(ByVal value As Integer)
            M_CODFEDERACAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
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
    ''' <summary>
    ''' Clears to 0, String.Empty and Nothing, exactly the values Submit converts to NULL. A cleared
    ''' record inserted as it is therefore gets NULL in every data column.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODOFICIO = 0
        M_DSCOFICIO = String.Empty
        M_CODFEDERACAO = 0
        M_DATCTRINCLUSAO = Nothing
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        iStatus = MConfig.enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Takes effect at the next Submit, which deletes by PKCODOFICIO and then sets NoChange.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub

End Class
