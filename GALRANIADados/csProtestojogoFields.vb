' Holds one in-memory row of protest-for-a-game data plus a Status change flag that a save routine
' can read to decide whether to insert, update, delete or skip the row. Every property setter
' writes its backing field and then moves Status from NoChange to Edit, leaving Add and Delete as
' they are. LimpaVar resets all fields and marks the object as new, and DeleteRecord marks it for
' removal; neither touches a database.
Option Strict On
Option Explicit On
Imports DBAccess
Imports GALRANIA.MConfig
Imports System.Data.SQLite

''' -----------------------------------------------------------------------------
''' <summary>
''' Classe de atributos da protestojogo
''' </summary>
''' <remarks>
''' </remarks>
''' -----------------------------------------------------------------------------
Public Class csProtestojogoFields

#Region "TableAttributes"

    ''' <summary>
    ''' Change flag for the whole object. Only the setters, LimpaVar, DeleteRecord and the Status
    ''' property change it.
    ''' </summary>
    Private iStatus As enumDBStatus
    Private M_CODPROTESTOJOGO As Integer
    Private M_CODJOGO As Integer
    Private M_CODTIME As Integer
    Private M_CODPROFISSIONALFILIADO As Integer
    Private M_CODATLETA As Integer
    Private M_DSCPROTESTO As String
    Private M_DATCTRINCLUSAO As Date
    Private M_NOMCTRACESSO As String
    Private M_NOMCTRPROCESSO As String

    ''' <summary>
    ''' Setting Status directly skips the promotion logic of the other setters, so a loader can mark
    ''' a freshly filled object as NoChange after assigning every field.
    ''' </summary>
    Public Property Status() As enumDBStatus
        Get
            Status = iStatus
        End Get
        Set(ByVal Value As enumDBStatus)
            iStatus = Value
        End Set
    End Property

    Public Property PKCODPROTESTOJOGO() As Integer
        Get
            PKCODPROTESTOJOGO = M_CODPROTESTOJOGO
        End Get
        Set(ByVal Value As Integer)
            M_CODPROTESTOJOGO = Value
            ' Only NoChange is promoted. An object marked Add stays Add while its fields are
            ' filled, and one marked Delete stays Delete even if a field changes afterwards.
            ' Assigning the same value again still counts as an edit, because no comparison is
            ' made.
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property CODJOGO() As Integer
        Get
            CODJOGO = M_CODJOGO
        End Get
        Set(ByVal Value As Integer)
            M_CODJOGO = Value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property CODTIME() As Integer
        Get
            CODTIME = M_CODTIME
        End Get
        Set(ByVal Value As Integer)
            M_CODTIME = Value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property
    Public Property CODPROFISSIONALFILIADO() As Integer
        Get
            CODPROFISSIONALFILIADO = M_CODPROFISSIONALFILIADO
        End Get
        Set(ByVal Value As Integer)
            M_CODPROFISSIONALFILIADO = Value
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
    Public Property DSCPROTESTO() As String
        Get
            DSCPROTESTO = M_DSCPROTESTO
        End Get
        Set(ByVal Value As String)
            M_DSCPROTESTO = Value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property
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
    Public Property NOMCTRPROCESSO() As String
        Get
            NOMCTRPROCESSO = M_NOMCTRPROCESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRPROCESSO = Value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property
    ''' <summary>
    ''' Puts the object in the state of a brand-new record: codes 0, strings empty rather than
    ''' Nothing, and Status Add, so later setters keep it as Add.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODPROTESTOJOGO = 0
        M_CODJOGO = 0
        M_CODTIME = 0
        M_CODPROFISSIONALFILIADO = 0
        M_CODATLETA = 0
        M_DSCPROTESTO = String.Empty
        ' Nothing on a Date yields its default value, Date.MinValue, not a null.
        M_DATCTRINCLUSAO = Nothing
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        ' The fields above are written directly, bypassing the setters, so no Edit promotion
        ' happens. The status is then forced to Add whatever it was, Delete included.
        iStatus = enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Only flags the object; the field values, the key among them, are kept for whatever routine
    ''' later acts on Status Delete.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = enumDBStatus.Delete
    End Sub

#End Region

End Class
