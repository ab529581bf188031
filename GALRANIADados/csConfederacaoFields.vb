' Holds the column values of one confederation record in memory, together with a flag for the
' change that is pending on it. Each property setter stores its value and, if the flag is
' NoChange, moves it to Edit, so touching any field marks the record dirty. Records already marked
' Add or Delete keep that mark. LimpaVar resets every field to a blank value and marks the record
' Add. DeleteRecord marks it Delete and leaves the fields alone.
Imports DBAccess
Public Class csConfederacaoFields
    ''' <summary>
    ''' Pending-change flag. It is read and written as-is through Status, which, unlike the other
    ''' setters, never promotes it by itself.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus
    Private M_CODCONFEDERACAO As Int32
    Private M_NOMRAZAOSOCIAL As String
    Private M_NOMFANTASIA As String
    Private M_NOMIMAGEM As String
    Private M_NOMPRESIDENTE As String
    Private M_DATCTRINCLUSAO As DateTime
    Private M_NOMCTRPROCESSO As String
    Private M_NOMCTRACESSO As String
    Private M_QTDDIASDOWNLOADJOGO As Int32

    Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal value As MConfig.enumDBStatus)
            iStatus = value
        End Set
    End Property

    ''' <summary>
    ''' Setting the key counts as an edit like any other field. Code that fills these fields from
    ''' stored data therefore has to set Status back to NoChange after the last assignment.
    ''' </summary>
    Public Property PKCODCONFEDERACAO() As Int32
        Get
            PKCODCONFEDERACAO = M_CODCONFEDERACAO
        End Get
        Set(ByVal value As Int32)
            M_CODCONFEDERACAO = value
            ' Only NoChange is promoted. Editing a record marked Add or Delete does not change
            ' that mark, so a later edit never undoes a pending delete.
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMRAZAOSOCIAL() As String
        Get
            NOMRAZAOSOCIAL = M_NOMRAZAOSOCIAL
        End Get
        Set(ByVal value As String)
            M_NOMRAZAOSOCIAL = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMFANTASIA() As String
        Get
            NOMFANTASIA = M_NOMFANTASIA
        End Get
        Set(ByVal value As String)
            M_NOMFANTASIA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMIMAGEM() As String
        Get
            NOMIMAGEM = M_NOMIMAGEM
        End Get
        Set(ByVal value As String)
            M_NOMIMAGEM = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMPRESIDENTE() As String
        Get
            NOMPRESIDENTE = M_NOMPRESIDENTE
        End Get
        Set(ByVal value As String)
            M_NOMPRESIDENTE = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' DateTime.MinValue is the blank value LimpaVar writes here, so MinValue means no date has
    ''' been set.
    ''' </summary>
    Public Property DATCTRINCLUSAO() As DateTime
        Get
            DATCTRINCLUSAO = M_DATCTRINCLUSAO
        End Get
        Set(ByVal value As DateTime)
            M_DATCTRINCLUSAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMCTRPROCESSO() As String
        Get
            NOMCTRPROCESSO = M_NOMCTRPROCESSO
        End Get
        Set(ByVal value As String)
            M_NOMCTRPROCESSO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMCTRACESSO() As String
        Get
            NOMCTRACESSO = M_NOMCTRACESSO
        End Get
        Set(ByVal value As String)
            M_NOMCTRACESSO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property QTDDIASDOWNLOADJOGO() As Int32
        Get
            QTDDIASDOWNLOADJOGO = M_QTDDIASDOWNLOADJOGO
        End Get
        Set(ByVal value As Int32)
            M_QTDDIASDOWNLOADJOGO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' Writes the private fields directly instead of going through the properties, so the reset
    ''' never triggers the Edit promotion. Int32 fields set to Nothing become 0.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODCONFEDERACAO = Nothing
        M_NOMRAZAOSOCIAL = String.Empty
        M_NOMFANTASIA = String.Empty
        M_NOMIMAGEM = String.Empty
        M_NOMPRESIDENTE = String.Empty
        M_DATCTRINCLUSAO = DateTime.MinValue
        M_NOMCTRPROCESSO = String.Empty
        M_NOMCTRACESSO = String.Empty
        M_QTDDIASDOWNLOADJOGO = Nothing
        ' Set last, so a cleared record counts as new and awaiting insertion, even if it had been
        ' loaded before.
        iStatus = MConfig.enumDBStatus.Add
    End Sub

    Public Sub DeleteRecord()
        ' Only the flag changes. The field values, including the key, stay as they were.
        iStatus = MConfig.enumDBStatus.Delete
    End Sub
End Class
