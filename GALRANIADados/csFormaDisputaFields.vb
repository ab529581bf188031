''' <summary>
''' Holds the values of one FORMA_DISPUTA row, plus a status saying what a save should do with it.
''' Each data setter stores its value and turns NoChange into Edit, while leaving Add and Delete
''' intact. LimpaVar resets all fields to empty defaults and marks the record Add, and DeleteRecord
''' marks it Delete. Loaders and savers set Status directly, with no side effect, to mark a record
''' NoChange.
''' </summary>
Public Class csFormaDisputaFields

#Region " Declaracoes de Vari醙eis "

    Private iStatus As MConfig.enumDBStatus
    Private M_CODFORMADISPUTA As Int32
    Private M_NOMFORMADISPUTA As String
    Private M_DATCTRINCLUSAO As DateTime
    Private M_NOMCTRACESSO As String
    Private M_NOMCTRPROCESSO As String
#End Region


#Region " Propriedades "

    Public Property Status() As MConfig.enumDBStatus
        Get
            Return Me.iStatus
        End Get
        Set(ByVal Value As MConfig.enumDBStatus)
            Me.iStatus = Value
        End Set
    End Property

    ''' <value>Corresponde ao campo COD_FORMA_DISPUTA.</value>
    Public Property PKCODFORMADISPUTA() As Int32
        Get
            Return Me.M_CODFORMADISPUTA
        End Get
        Set(ByVal Value As Int32)
            Me.M_CODFORMADISPUTA = Value
            ' Because assigning a key to a NoChange record makes it Edit, a loader must set Status
            ' to NoChange only after all values are assigned.
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <value>Corresponde ao campo NOM_FORMA_DISPUTA.</value>
    Public Property NOMFORMADISPUTA() As String
        Get
            Return Me.M_NOMFORMADISPUTA
        End Get
        Set(ByVal Value As String)
            Me.M_NOMFORMADISPUTA = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <value>Corresponde ao campo DAT_CTR_INCLUSAO.</value>
    Public Property DATCTRINCLUSAO() As DateTime
        Get
            Return Me.M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As DateTime)
            Me.M_DATCTRINCLUSAO = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <value>Corresponde ao campo NOM_CTR_ACESSO.</value>
    Public Property NOMCTRACESSO() As String
        Get
            Return Me.M_NOMCTRACESSO
        End Get
        Set(ByVal Value As String)
            Me.M_NOMCTRACESSO = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <value>Corresponde ao campo NOM_CTR_PROCESSO.</value>
    Public Property NOMCTRPROCESSO() As String
        Get
            Return Me.M_NOMCTRPROCESSO
        End Get
        Set(ByVal Value As String)
            Me.M_NOMCTRPROCESSO = Value
            If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                Me.iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property
#End Region

#Region " Metodos de Classe "

    ''' <summary>
    ''' String.Empty and DateTime.MinValue are the reset values that csFormaDisputa.Submit writes as
    ''' NULL.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODFORMADISPUTA = 0
        M_NOMFORMADISPUTA = String.Empty
        M_DATCTRINCLUSAO = DateTime.MinValue
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        Me.iStatus = MConfig.enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' The key stays in place, because the delete statement finds the row by it.
    ''' </summary>
    Public Sub DeleteRecord()
        Me.iStatus = MConfig.enumDBStatus.Delete
    End Sub

#End Region

End Class
