' Holds one PROTOCOLO row in memory, together with a Status flag that csProtocolo.Submit reads to
' choose INSERT, UPDATE, DELETE or no action. Each setter writes its field and moves Status from
' NoChange to Edit, so a loader must set Status to NoChange after filling an object, as
' AtualizaCampos does. LimpaVar prepares a blank new record marked Add, and DeleteRecord marks an
' object for deletion on the next Submit.
Option Strict On
Option Explicit On

Imports DBAccess
Imports GALRANIA.MConfig
Imports System.Data.SQLite

''' -----------------------------------------------------------------------------
''' <summary>
''' Classe de atributos da protocolo
''' </summary>
''' <remarks>
''' </remarks>
''' -----------------------------------------------------------------------------
Public Class csProtocoloFields

#Region "TableAttributes"

    ''' <summary>
    ''' Drives Submit: NoChange is skipped, Add inserts, Edit updates and Delete deletes. Submit
    ''' resets it to NoChange after each command.
    ''' </summary>
    Private iStatus As enumDBStatus
    ''' <summary>
    ''' Key of the row; 0 on a new record until Submit stores the value returned by the insert.
    ''' </summary>
    Private M_CODPROTOCOLO As Integer
    Private M_NOMRAZAOSOCIAL As String
    Private M_DATCTRINCLUSAO As Date
    Private M_NOMCTRACESSO As String
    Private M_DSCDOCUMENTOS As String
    Private M_TIPOPROTOCOLO As String
    Private M_CODUSUARIO As Integer
    Private M_CODTRANSFERENCIA As Integer
    Private M_CODFILIADO As Integer
    Private M_CODATLETA As Integer
    Private M_CODBID As Integer
    Private M_NOMATLETA As String
    Private M_codfederacao As Integer

    ''' <summary>
    ''' A plain assignment with no flag logic, used by AtualizaCampos and by Submit to mark an
    ''' object as matching the database.
    ''' </summary>
    Public Property Status() As enumDBStatus
        Get
            Status = iStatus
        End Get
        Set(ByVal Value As enumDBStatus)
            iStatus = Value
        End Set
    End Property

    Public Property PKCODPROTOCOLO() As Integer
        Get
            PKCODPROTOCOLO = M_CODPROTOCOLO
        End Get
        Set(ByVal Value As Integer)
            M_CODPROTOCOLO = Value
            ' Assigning the key after an insert leaves Add untouched, since only NoChange is
            ' promoted. This key is what Submit uses to target UPDATE and DELETE.
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property NOMRAZAOSOCIAL() As String
        Get
            NOMRAZAOSOCIAL = M_NOMRAZAOSOCIAL
        End Get
        Set(ByVal Value As String)
            M_NOMRAZAOSOCIAL = Value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' A default Date here (Date.MinValue) is saved as NULL, and a NULL loaded from the table comes
    ''' back as Date.MinValue.
    ''' </summary>
    Public Property DATCTRINCLUSAO() As Date
        Get
            DATCTRINCLUSAO = M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As Date)
            M_DATCTRINCLUSAO = Value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMCTRACESSO() As String
        Get
            NOMCTRACESSO = M_NOMCTRACESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRACESSO = Value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property DSCDOCUMENTOS() As String
        Get
            DSCDOCUMENTOS = M_DSCDOCUMENTOS
        End Get
        Set(ByVal Value As String)
            M_DSCDOCUMENTOS = Value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property TIPOPROTOCOLO() As String
        Get
            TIPOPROTOCOLO = M_TIPOPROTOCOLO
        End Get
        Set(ByVal Value As String)
            M_TIPOPROTOCOLO = Value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property
    ''' <summary>
    ''' As with the other code fields, 0 means no value, and Submit writes NULL for it.
    ''' </summary>
    Public Property CODUSUARIO() As Integer
        Get
            CODUSUARIO = M_CODUSUARIO
        End Get
        Set(ByVal Value As Integer)
            M_CODUSUARIO = Value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property CODTRANSFERENCIA() As Integer
        Get
            CODTRANSFERENCIA = M_CODTRANSFERENCIA
        End Get
        Set(ByVal Value As Integer)
            M_CODTRANSFERENCIA = Value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property CODFILIADO() As Integer
        Get
            CODFILIADO = M_CODFILIADO
        End Get
        Set(ByVal Value As Integer)
            M_CODFILIADO = Value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property CODATLETA() As Integer
        Get
            CODATLETA = M_CODATLETA
        End Get
        Set(ByVal Value As Integer)
            M_CODATLETA = Value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property CODBID() As Integer
        Get
            CODBID = M_CODBID
        End Get
        Set(ByVal Value As Integer)
            M_CODBID = Value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property NOMATLETA() As String
        Get
            NOMATLETA = M_NOMATLETA
        End Get
        Set(ByVal Value As String)
            M_NOMATLETA = Value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property
    ''' <summary>
    ''' Read from and written to column cod_federacao; 0 is stored as NULL.
    ''' </summary>
    Public Property codfederacao() As Integer
        Get
            codfederacao = M_codfederacao
        End Get
        Set(ByVal Value As Integer)
            M_codfederacao = Value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' Leaves every value in the form Submit treats as absent: 0, empty string or default date.
    ''' Saving a cleared object right away therefore inserts a row whose columns are all NULL except
    ''' the key the database assigns.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODPROTOCOLO = 0
        M_NOMRAZAOSOCIAL = String.Empty
        M_DATCTRINCLUSAO = Nothing
        M_NOMCTRACESSO = String.Empty
        M_DSCDOCUMENTOS = String.Empty
        M_TIPOPROTOCOLO = String.Empty
        M_CODUSUARIO = 0
        M_CODTRANSFERENCIA = 0
        M_CODFILIADO = 0
        M_CODATLETA = 0
        M_CODBID = 0
        M_NOMATLETA = String.Empty
        M_codfederacao = 0
        ' Overrides any earlier status, including Delete, so calling LimpaVar cancels a pending
        ' deletion.
        iStatus = enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Only the flag changes, and the key stays so Submit's DELETE can find the row. After Submit
    ''' runs it, Status becomes NoChange while the object still holds the old values.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = enumDBStatus.Delete
    End Sub

#End Region

End Class
