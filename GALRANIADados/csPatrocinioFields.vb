' Holds one table row as fifteen typed values plus a status that tells a saving routine what to do
' with the row. Each value setter stores its value and then moves the status from NoChange to
' Edit, so loading code must set the status back to NoChange after filling the fields. LimpaVar
' empties every value and marks the row Add, and DeleteRecord marks it Delete. Neither of them
' touches a database; that only happens when other code reads Status and acts on it.
Imports GALRANIA.MConfig
Imports GALRANIA.UConfig
Imports System.Data.SQLite


Public Class csPatrocinioFields

    ''' <summary>
    ''' Pending action for this row. LimpaVar, DeleteRecord and the Status setter write it directly,
    ''' and every value setter promotes it from NoChange to Edit.
    ''' </summary>
    Private iStatus As enumDBStatus

    ''' <summary>
    ''' Unlike the value properties, this setter takes any status as given, with no promotion check.
    ''' Loading code uses it to mark freshly read data as unchanged.
    ''' </summary>
    Public Property Status() As enumDBStatus
        Get
            Return Me.iStatus
        End Get
        Set(ByVal Value As enumDBStatus)
            Me.iStatus = Value
        End Set
    End Property

    Private M_CODPATROCINIO As Integer

    ''' <summary>
    ''' Key column of the row. Setting it counts as a change like any other value, so giving a
    ''' loaded row a new key marks it Edit.
    ''' </summary>
    Public Property PKCODPATROCINIO() As Integer
        Get
            Return Me.M_CODPATROCINIO
        End Get
        Set(ByVal Value As Integer)
            Me.M_CODPATROCINIO = Value

            ' Only NoChange is promoted, so a row in Add stays Add and a row in Delete stays
            ' Delete; edits made after DeleteRecord do not undo the deletion. For example, once a
            ' load leaves the status at NoChange, setting CODFEDERACAO to 5 turns it into Edit,
            ' and setting it again leaves it at Edit.
            If Me.iStatus = enumDBStatus.NoChange Then
                Me.iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_CODFEDERACAO As Integer

    Public Property CODFEDERACAO() As Integer
        Get
            Return Me.M_CODFEDERACAO
        End Get
        Set(ByVal Value As Integer)
            Me.M_CODFEDERACAO = Value

            If Me.iStatus = enumDBStatus.NoChange Then
                Me.iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_NOMPATROCINADOR As String

    Public Property NOMPATROCINADOR() As String
        Get
            Return Me.M_NOMPATROCINADOR
        End Get
        Set(ByVal Value As String)
            Me.M_NOMPATROCINADOR = Value

            If Me.iStatus = enumDBStatus.NoChange Then
                Me.iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_DSCENDERECO As String

    Public Property DSCENDERECO() As String
        Get
            Return Me.M_DSCENDERECO
        End Get
        Set(ByVal Value As String)
            Me.M_DSCENDERECO = Value

            If Me.iStatus = enumDBStatus.NoChange Then
                Me.iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_NOMIMAGEM As String

    Public Property NOMIMAGEM() As String
        Get
            Return Me.M_NOMIMAGEM
        End Get
        Set(ByVal Value As String)
            Me.M_NOMIMAGEM = Value

            If Me.iStatus = enumDBStatus.NoChange Then
                Me.iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_DSCPOSICAO As String

    Public Property DSCPOSICAO() As String
        Get
            Return Me.M_DSCPOSICAO
        End Get
        Set(ByVal Value As String)
            Me.M_DSCPOSICAO = Value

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

    Private M_NUMORDEM As Integer

    Public Property NUMORDEM() As Integer
        Get
            Return Me.M_NUMORDEM
        End Get
        Set(ByVal Value As Integer)
            Me.M_NUMORDEM = Value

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

    Private M_INDATIVO As Boolean

    Public Property INDATIVO() As Boolean
        Get
            Return Me.M_INDATIVO
        End Get
        Set(ByVal Value As Boolean)
            Me.M_INDATIVO = Value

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
    ''' Declared as Object, so it holds whatever the caller supplies with no type check. It is the
    ''' one field that LimpaVar clears to Nothing.
    ''' </summary>
    Private M_IMGPATROCINADOR As Object

    Public Property IMGPATROCINADOR() As Object
        Get
            Return Me.M_IMGPATROCINADOR
        End Get
        Set(ByVal Value As Object)
            Me.M_IMGPATROCINADOR = Value

            If Me.iStatus = enumDBStatus.NoChange Then
                Me.iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_INDSITE As Boolean

    Public Property INDSITE() As Boolean
        Get
            Return Me.M_INDSITE
        End Get
        Set(ByVal Value As Boolean)
            Me.M_INDSITE = Value

            If Me.iStatus = enumDBStatus.NoChange Then
                Me.iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_INDSUMULA As Boolean

    Public Property INDSUMULA() As Boolean
        Get
            Return Me.M_INDSUMULA
        End Get
        Set(ByVal Value As Boolean)
            Me.M_INDSUMULA = Value

            If Me.iStatus = enumDBStatus.NoChange Then
                Me.iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_INDAPLICATIVO As Boolean

    Public Property INDAPLICATIVO() As Boolean
        Get
            Return Me.M_INDAPLICATIVO
        End Get
        Set(ByVal Value As Boolean)
            Me.M_INDAPLICATIVO = Value

            If Me.iStatus = enumDBStatus.NoChange Then
                Me.iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' Writes the backing fields directly instead of going through the properties, so the clearing
    ''' never triggers the Edit promotion, and the last step marks the row Add. Code that reuses the
    ''' object to hold stored data must set Status to NoChange after filling it, or the row stays
    ''' marked Add.
    ''' </summary>
    Public Sub LimpaVar()
        Me.M_CODPATROCINIO = 0
        Me.M_CODFEDERACAO = 0
        Me.M_NOMPATROCINADOR = String.Empty
        Me.M_DSCENDERECO = String.Empty
        Me.M_NOMIMAGEM = String.Empty
        Me.M_DSCPOSICAO = String.Empty
        ' Date.MinValue stands for "no date" here, so a cleared row and a row that really holds
        ' that date look the same.
        Me.M_DATCTRINCLUSAO = Date.MinValue
        Me.M_NUMORDEM = 0
        Me.M_NOMCTRACESSO = String.Empty
        Me.M_INDATIVO = False
        Me.M_NOMCTRPROCESSO = String.Empty
        Me.M_IMGPATROCINADOR = Nothing
        Me.M_INDSITE = False
        Me.M_INDSUMULA = False
        Me.M_INDAPLICATIVO = False
        Me.iStatus = enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Only flags the row and leaves every value in place, so a saving routine can still read the
    ''' key to find the row to remove.
    ''' </summary>
    Public Sub DeleteRecord()
        Me.iStatus = enumDBStatus.Delete
    End Sub

End Class
