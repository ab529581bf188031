' Maps rows of the REDESIGNACAO_LIBERO table to objects and writes changed objects back as SQLite
' commands run through DBAccess. csRedesignacaoliberoFields holds one row's values and a Status
' flag: its setters move NoChange to Edit, LimpaVar sets Add and DeleteRecord sets Delete.
' csRedesignacaolibero inherits those fields, so an instance can act as a single record itself or
' hand out lists of separate field objects. Both GetDetail overloads load through AtualizaCampos,
' which leaves every loaded row at NoChange. Submit turns each row's status into an INSERT, UPDATE
' or DELETE and then resets it to NoChange.
Imports System.Data.SQLite
Public Class csRedesignacaolibero
    Inherits csRedesignacaoliberoFields
    ''' <summary>
    ''' Shared by Submit and both GetDetail overloads, so every query and command of this instance
    ''' goes through this one object.
    ''' </summary>
    Private ADados As New DBAccess
    ''' <summary>
    ''' Set by each GetDetail overload just before it calls AtualizaCampos. False loads rows into
    ''' this instance and True builds a new list; a call made without setting it reuses the mode of
    ''' the last GetDetail.
    ''' </summary>
    Private bModoLista As Boolean

    ''' <summary>
    ''' Wraps this instance in a one-element list so that a single-record save takes the same path
    ''' as a batch save.
    ''' </summary>
    Public Overloads Sub Submit()
        Dim csTemp() As csRedesignacaoliberoFields = {Me}
        Submit(csTemp.ToList)
    End Sub
    ''' <summary>
    ''' Sends one command per changed row, in list order, and skips rows at NoChange, so an empty or
    ''' unchanged list issues no SQL. If a command throws, the rows before it are already saved and
    ''' marked NoChange, while the failing row and later rows keep their status.
    ''' </summary>
    Public Overloads Sub Submit(ByVal csFieldsClass As List(Of csRedesignacaoliberoFields))
        Dim sSQL As String
        Dim csCommand As SQLiteCommand

        Const cParam = "@"
        For Each csRow As csRedesignacaoliberoFields In csFieldsClass
            If csRow.Status = enumDBStatus.NoChange Then Continue For
            ' A fresh command for each row keeps one row's parameters from carrying over into the
            ' next.
            csCommand = New SQLiteCommand
            With csCommand
                Select Case csRow.Status
                    ' Add and Edit share the column parameters bound below; only the SQL text and
                    ' the handling of the key differ.
                    Case enumDBStatus.Add, enumDBStatus.Edit
                        If csRow.Status = enumDBStatus.Add Then
                            .CommandText = "INSERT INTO REDESIGNACAO_LIBERO(COD_ANTIGO_LIBERO,COD_NOVO_LIBERO,COD_JOGO,NUM_ETAPA,QTD_PLACAR_EQUIPE_A,QTD_PLACAR_EQUIPE_B,COD_TIME,DAT_CTR_INCLUSAO,NOM_CTR_PROCESSO,NOM_CTR_ACESSO)" &
                            "VALUES (" & cParam & "COD_ANTIGO_LIBERO," & _
                                       cParam & "COD_NOVO_LIBERO," & _
                                       cParam & "COD_JOGO," & _
                                       cParam & "NUM_ETAPA," & _
                                       cParam & "QTD_PLACAR_EQUIPE_A," & _
                                       cParam & "QTD_PLACAR_EQUIPE_B," & _
                                       cParam & "COD_TIME," & _
                                       cParam & "DAT_CTR_INCLUSAO," & _
                                       cParam & "NOM_CTR_PROCESSO," & _
                                       cParam & "NOM_CTR_ACESSO);"

                            ' Appending this query makes the same command return the rowid SQLite
                            ' gave the inserted row, and Submit stores that value as the new key.
                            .CommandText += "SELECT last_insert_rowid();"
                            .Parameters.Add(cParam & "COD_REDESIGNACAO_LIBERO", DbType.Int32)
                        Else
                            ' Every column is rewritten, not only the changed ones, so all
                            ' properties must hold current values before an Edit row is submitted.
                            .CommandText = "UPDATE REDESIGNACAO_LIBERO SET COD_ANTIGO_LIBERO = " & cParam & "COD_ANTIGO_LIBERO," & _
                                                                   "COD_NOVO_LIBERO = " & cParam & "COD_NOVO_LIBERO," & _
                                                                   "COD_JOGO = " & cParam & "COD_JOGO," & _
                                                                   "NUM_ETAPA = " & cParam & "NUM_ETAPA," & _
                                                                   "QTD_PLACAR_EQUIPE_A = " & cParam & "QTD_PLACAR_EQUIPE_A," & _
                                                                   "QTD_PLACAR_EQUIPE_B = " & cParam & "QTD_PLACAR_EQUIPE_B," & _
                                                                   "COD_TIME = " & cParam & "COD_TIME," & _
                                                                   "DAT_CTR_INCLUSAO = " & cParam & "DAT_CTR_INCLUSAO," & _
                                                                   "NOM_CTR_PROCESSO = " & cParam & "NOM_CTR_PROCESSO," & _
                                                                   "NOM_CTR_ACESSO = " & cParam & "NOM_CTR_ACESSO" & _
                                                                   " WHERE COD_REDESIGNACAO_LIBERO = " & cParam & "COD_REDESIGNACAO_LIBERO"
                            .Parameters.Add(cParam & "COD_REDESIGNACAO_LIBERO", DbType.Int32).Direction = System.Data.ParameterDirection.Input
                            .Parameters(cParam & "COD_REDESIGNACAO_LIBERO").Value = csRow.PKCODREDESIGNACAOLIBERO
                        End If
                        ' Values are bound exactly as the object holds them, with no NULL mapping:
                        ' an unset integer is stored as 0 and an unset date as Date.MinValue.
                        .Parameters.Add(cParam & "COD_ANTIGO_LIBERO", DbType.Int32).Value = csRow.CODANTIGOLIBERO
                        .Parameters.Add(cParam & "COD_NOVO_LIBERO", DbType.Int32).Value = csRow.CODNOVOLIBERO
                        .Parameters.Add(cParam & "COD_JOGO", DbType.Int32).Value = csRow.CODJOGO
                        .Parameters.Add(cParam & "NUM_ETAPA", DbType.Int32).Value = csRow.NUMETAPA
                        .Parameters.Add(cParam & "QTD_PLACAR_EQUIPE_A", DbType.Int32).Value = csRow.QTDPLACAREQUIPEA
                        .Parameters.Add(cParam & "QTD_PLACAR_EQUIPE_B", DbType.Int32).Value = csRow.QTDPLACAREQUIPEB
                        .Parameters.Add(cParam & "COD_TIME", DbType.Int32).Value = csRow.CODTIME
                        .Parameters.Add(cParam & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = csRow.DATCTRINCLUSAO
                        .Parameters.Add(cParam & "NOM_CTR_PROCESSO", DbType.String).Value = csRow.NOMCTRPROCESSO
                        .Parameters.Add(cParam & "NOM_CTR_ACESSO", DbType.String).Value = csRow.NOMCTRACESSO
                    ' Delete binds only the key, so the row's other properties play no part.
                    Case enumDBStatus.Delete
                        .CommandText = "DELETE FROM REDESIGNACAO_LIBERO WHERE COD_REDESIGNACAO_LIBERO = " & cParam & "COD_REDESIGNACAO_LIBERO"
                        .Parameters.Add(cParam & "COD_REDESIGNACAO_LIBERO", DbType.Int32).Value = csRow.PKCODREDESIGNACAOLIBERO
                End Select

            End With
            ' The returned integer is used only for Add rows, where the trailing SELECT makes it
            ' the new key; for Edit and Delete it is ignored.
            Dim iID As Integer = ADados.ExecuteCommand(csCommand, CommandType.Text)
            If csRow.Status = enumDBStatus.Add Then
                ' Setting the key through the property leaves the status at Add, because the
                ' setter changes only NoChange; the next line is what marks the row as saved.
                csRow.PKCODREDESIGNACAOLIBERO = iID
            End If
            csRow.Status = enumDBStatus.NoChange

        Next

    End Sub

    ''' <summary>
    ''' Copies each DataTable row into field objects and maps NULL columns to 0, Date.MinValue or an
    ''' empty string. In single mode every row is written into this same instance: with several rows
    ''' the last one wins, with none the instance keeps its earlier values and status, and Nothing
    ''' is returned. In list mode each row gets a new object, and an empty table yields an empty
    ''' list.
    ''' </summary>
    Private Function AtualizaCampos(dtbAtualiza As DataTable) As List(Of csRedesignacaoliberoFields)
        Dim bRetList As Boolean = bModoLista
        Dim csRowTable As csRedesignacaoliberoFields
        Dim csRetList As List(Of csRedesignacaoliberoFields)
        If bRetList Then csRetList = New List(Of csRedesignacaoliberoFields)
        For Each csRow As DataRow In dtbAtualiza.Rows
            If bRetList Then
                csRowTable = New csRedesignacaoliberoFields
            Else
                csRowTable = Me
            End If

            With csRowTable
                ' LimpaVar sets the status to Add, and the setters below change only NoChange, so
                ' it stays Add. Status has to be set to NoChange last; otherwise a freshly loaded
                ' row would look edited.
                .LimpaVar()
                .PKCODREDESIGNACAOLIBERO = IIf(csRow("COD_REDESIGNACAO_LIBERO") Is DBNull.Value, 0, csRow("COD_REDESIGNACAO_LIBERO"))
                .CODANTIGOLIBERO = IIf(csRow("COD_ANTIGO_LIBERO") Is DBNull.Value, 0, csRow("COD_ANTIGO_LIBERO"))
                .CODNOVOLIBERO = IIf(csRow("COD_NOVO_LIBERO") Is DBNull.Value, 0, csRow("COD_NOVO_LIBERO"))
                .CODJOGO = IIf(csRow("COD_JOGO") Is DBNull.Value, 0, csRow("COD_JOGO"))
                .NUMETAPA = IIf(csRow("NUM_ETAPA") Is DBNull.Value, 0, csRow("NUM_ETAPA"))
                .QTDPLACAREQUIPEA = IIf(csRow("QTD_PLACAR_EQUIPE_A") Is DBNull.Value, 0, csRow("QTD_PLACAR_EQUIPE_A"))
                .QTDPLACAREQUIPEB = IIf(csRow("QTD_PLACAR_EQUIPE_B") Is DBNull.Value, 0, csRow("QTD_PLACAR_EQUIPE_B"))
                .CODTIME = IIf(csRow("COD_TIME") Is DBNull.Value, 0, csRow("COD_TIME"))
                .DATCTRINCLUSAO = IIf(csRow("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, csRow("DAT_CTR_INCLUSAO"))
                .NOMCTRPROCESSO = IIf(csRow("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, csRow("NOM_CTR_PROCESSO"))
                .NOMCTRACESSO = IIf(csRow("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, csRow("NOM_CTR_ACESSO"))
                .Status = enumDBStatus.NoChange
            End With
            If bRetList Then csRetList.Add(csRowTable)
        Next
        Return csRetList
    End Function

    ''' <summary>
    ''' Loads one record into this instance by key. The key is an Integer, so it is concatenated
    ''' into the SQL as a plain number; for example, 42 gives "where cod_REDESIGNACAO_LIBERO = 42".
    ''' </summary>
    Public Overloads Sub GetDetail(ByVal PKCODREDESIGNACAOLIBERO As Integer)
        Dim sSQL As String = "select * from REDESIGNACAO_LIBERO where cod_REDESIGNACAO_LIBERO = " & PKCODREDESIGNACAOLIBERO
        Dim dtbDados As New DataTable

        dtbDados = ADados.ConsultarSQL(sSQL)
        bModoLista = False
        AtualizaCampos(dtbDados)

    End Sub

    ''' <summary>
    ''' Returns new field objects and leaves this instance's own values untouched. sWhere is
    ''' appended after "where" as raw SQL text, and blank or whitespace-only input returns every row
    ''' of the table.
    ''' </summary>
    Public Overloads Function GetDetail(Optional ByVal sWhere As String = "") As List(Of csRedesignacaoliberoFields)
        Dim sSQL As String = "select * from REDESIGNACAO_LIBERO"
        If Trim(sWhere) <> String.Empty Then sSQL = sSQL & " where " & sWhere
        Dim dtbDados As New DataTable
        Dim csReturn As List(Of csRedesignacaoliberoFields)
        dtbDados = ADados.ConsultarSQL(sSQL)
        bModoLista = True
        csReturn = AtualizaCampos(dtbDados)
        ' Ensures that callers never receive Nothing from the list overload.
        If IsNothing(csReturn) Then csReturn = New List(Of csRedesignacaoliberoFields)
        Return csReturn
    End Function

End Class
''' <summary>
''' Holds one row's values together with the change-tracking Status that Submit reads to choose
''' between INSERT, UPDATE and DELETE.
''' </summary>
Public Class csRedesignacaoliberoFields
    Private iStatus As enumDBStatus

    Public Property Status() As enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal Value As enumDBStatus)
            iStatus = Value
        End Set
    End Property


    Private M_CODREDESIGNACAOLIBERO As Integer
    Private M_CODANTIGOLIBERO As Integer
    Private M_CODNOVOLIBERO As Integer
    Private M_CODJOGO As Integer
    Private M_NUMETAPA As Integer
    Private M_QTDPLACAREQUIPEA As Integer
    Private M_QTDPLACAREQUIPEB As Integer
    Private M_CODTIME As Integer
    Private M_DATCTRINCLUSAO As Date
    Private M_NOMCTRPROCESSO As String
    Private M_NOMCTRACESSO As String
    ''' <summary>
    ''' Every setter in this class follows this pattern. A change on a NoChange row marks it Edit,
    ''' while Add and Delete are kept, so a new row stays an insert and a row flagged for deletion
    ''' stays a delete even if properties change afterwards.
    ''' </summary>
    Public Property PKCODREDESIGNACAOLIBERO As Integer
        Get
            Return M_CODREDESIGNACAOLIBERO
        End Get
        Set(ByVal Value As Integer)
            M_CODREDESIGNACAOLIBERO = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit
        End Set
    End Property
    Public Property CODANTIGOLIBERO As Integer
        Get
            Return M_CODANTIGOLIBERO
        End Get
        Set(ByVal Value As Integer)
            M_CODANTIGOLIBERO = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit
        End Set
    End Property
    Public Property CODNOVOLIBERO As Integer
        Get
            Return M_CODNOVOLIBERO
        End Get
        Set(ByVal Value As Integer)
            M_CODNOVOLIBERO = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit
        End Set
    End Property
    Public Property CODJOGO As Integer
        Get
            Return M_CODJOGO
        End Get
        Set(ByVal Value As Integer)
            M_CODJOGO = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit
        End Set
    End Property
    Public Property NUMETAPA As Integer
        Get
            Return M_NUMETAPA
        End Get
        Set(ByVal Value As Integer)
            M_NUMETAPA = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit
        End Set
    End Property
    Public Property QTDPLACAREQUIPEA As Integer
        Get
            Return M_QTDPLACAREQUIPEA
        End Get
        Set(ByVal Value As Integer)
            M_QTDPLACAREQUIPEA = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit
        End Set
    End Property
    Public Property QTDPLACAREQUIPEB As Integer
        Get
            Return M_QTDPLACAREQUIPEB
        End Get
        Set(ByVal Value As Integer)
            M_QTDPLACAREQUIPEB = Value
            If iStatus = enumDBStatus.NoChange Then iStatus = enumDBStatus.Edit
        End Set
    End Property
    Public Property CODTIME As Integer
        Get
            Return M_CODTIME
        End Get
        Set(ByVal Value As Integer)
            M_CODTIME = Value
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
    Public Property NOMCTRPROCESSO As String
        Get
            Return M_NOMCTRPROCESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRPROCESSO = Value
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
    ''' Writes the backing fields directly, so the setters' status logic is bypassed, and then marks
    ''' the object as a new row. Calling it on a loaded record makes the next Submit an INSERT.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODREDESIGNACAOLIBERO = 0
        M_CODANTIGOLIBERO = 0
        M_CODNOVOLIBERO = 0
        M_CODJOGO = 0
        M_NUMETAPA = 0
        M_QTDPLACAREQUIPEA = 0
        M_QTDPLACAREQUIPEB = 0
        M_CODTIME = 0
        M_DATCTRINCLUSAO = Date.MinValue
        M_NOMCTRPROCESSO = String.Empty
        M_NOMCTRACESSO = String.Empty
        iStatus = enumDBStatus.Add
    End Sub
    ''' <summary>
    ''' Only flags the row; nothing is removed until Submit runs, and Submit deletes by the current
    ''' PKCODREDESIGNACAOLIBERO value.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = enumDBStatus.Delete
    End Sub

End Class
