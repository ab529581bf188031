' Holds one SOLICITACAO record in memory and tracks what Submit should do with it. Each property
' setter stores its value and marks the record Edit if it was NoChange, leaving Add and Delete
' untouched. LimpaVar resets every field to the values that map to NULL and marks the record Add,
' and DeleteRecord marks it Delete. csSolicitacao inherits these members and reads Status to
' choose INSERT, UPDATE or DELETE.
#Region " Imports "
Imports System
Imports System.Data.SqlClient
Imports System.Data.SQLite
#End Region
Public Class csSolicitacaoFields

    ''' <summary>
    ''' Drives Submit: Add inserts, Edit updates, Delete deletes and NoChange is skipped. Until
    ''' LimpaVar, DeleteRecord or a load sets it, it holds the enum's default value.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus
    Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal Value As MConfig.enumDBStatus)
            ' Setting Status directly bypasses the setter rules below, so it can move a record to
            ' any state, for example back to NoChange after saving.
            iStatus = Value
        End Set
    End Property

    Private M_CODSOLICITACAO As Int32
    ''' <summary>
    ''' Submit sets this key from the new rowid after an insert and uses it in the WHERE clause of
    ''' updates and deletes.
    ''' </summary>
    Public Property PKCODSOLICITACAO() As Int32
        Get
            Return M_CODSOLICITACAO
        End Get
        Set(ByVal Value As Int32)

            M_CODSOLICITACAO = Value
            ' Only NoChange is promoted. A record loaded from the database becomes Edit on its
            ' first change, an Add stays Add and a Delete stays Delete, so editing a record marked
            ' for deletion does not cancel the delete.
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    Private M_TIPOSOLICITACAO As String
    Public Property TIPOSOLICITACAO() As String
        Get
            Return M_TIPOSOLICITACAO
        End Get
        Set(ByVal Value As String)

            M_TIPOSOLICITACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    Private M_FILIADOSOLICITANTE As String
    Public Property FILIADOSOLICITANTE() As String
        Get
            Return M_FILIADOSOLICITANTE
        End Get
        Set(ByVal Value As String)

            M_FILIADOSOLICITANTE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    ''' <summary>
    ''' DateTime.MinValue means no date, and Submit writes it as NULL.
    ''' </summary>
    Private M_DATCTRINCLUSAO As DateTime
    Public Property DATCTRINCLUSAO() As DateTime
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As DateTime)

            M_DATCTRINCLUSAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    Private M_NOMCTRACESSO As String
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


    ''' <summary>
    ''' As with the other Int32 codes, 0 means absent and Submit stores it as NULL.
    ''' </summary>
    Private M_CODUSUARIO As Int32
    Public Property CODUSUARIO() As Int32
        Get
            Return M_CODUSUARIO
        End Get
        Set(ByVal Value As Int32)

            M_CODUSUARIO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    ''' <summary>
    ''' Booleans have no empty value, so False is written as False rather than NULL.
    ''' </summary>
    Private M_INDEFETIVADA As Boolean
    Public Property INDEFETIVADA() As Boolean
        Get
            Return M_INDEFETIVADA
        End Get
        Set(ByVal Value As Boolean)

            M_INDEFETIVADA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    Private M_INDDELETADA As Boolean
    Public Property INDDELETADA() As Boolean
        Get
            Return M_INDDELETADA
        End Get
        Set(ByVal Value As Boolean)

            M_INDDELETADA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    Private M_CODFILIADO As Int32
    Public Property CODFILIADO() As Int32
        Get
            Return M_CODFILIADO
        End Get
        Set(ByVal Value As Int32)

            M_CODFILIADO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    Private M_CODTRANSFERENCIA As Int32
    Public Property CODTRANSFERENCIA() As Int32
        Get
            Return M_CODTRANSFERENCIA
        End Get
        Set(ByVal Value As Int32)

            M_CODTRANSFERENCIA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    Private M_CODATLETA As Int32
    Public Property CODATLETA() As Int32
        Get
            Return M_CODATLETA
        End Get
        Set(ByVal Value As Int32)

            M_CODATLETA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    Private M_CODBID As Int32
    Public Property CODBID() As Int32
        Get
            Return M_CODBID
        End Get
        Set(ByVal Value As Int32)

            M_CODBID = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    Private M_NOMESOLICITANTE As String
    Public Property NOMESOLICITANTE() As String
        Get
            Return M_NOMESOLICITANTE
        End Get
        Set(ByVal Value As String)

            M_NOMESOLICITANTE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    Private M_codfederacao As Int32
    Public Property codfederacao() As Int32
        Get
            Return M_codfederacao
        End Get
        Set(ByVal Value As Int32)

            M_codfederacao = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property


    ''' <summary>
    ''' Writes the backing fields directly, so no setter runs and Status is not touched until the
    ''' final line. Strings become String.Empty, codes become 0, the date becomes DateTime.MinValue
    ''' and the flags become False (Nothing on a Boolean), which are the values Submit turns into
    ''' NULL.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODSOLICITACAO = 0
        M_TIPOSOLICITACAO = String.Empty
        M_FILIADOSOLICITANTE = String.Empty
        M_DATCTRINCLUSAO = DateTime.MinValue
        M_NOMCTRACESSO = String.Empty
        M_CODUSUARIO = 0
        M_INDEFETIVADA = Nothing
        M_INDDELETADA = Nothing
        M_CODFILIADO = 0
        M_CODTRANSFERENCIA = 0
        M_CODATLETA = 0
        M_CODBID = 0
        M_NOMESOLICITANTE = String.Empty
        M_codfederacao = 0

        ' Leaves the record ready to insert; AtualizaCampos calls this before copying a row and
        ' then overrides Status to NoChange.
        iStatus = MConfig.enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Submit's DELETE uses only PKCODSOLICITACAO, and later property sets keep the Delete status.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub

End Class
