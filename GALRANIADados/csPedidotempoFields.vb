''' <summary>
''' Holds the values of one record in private fields and tracks, in one status value, what is
''' pending for that record. Each data setter stores its value and then promotes the status from
''' NoChange to Edit, leaving Add, Edit or Delete as they are. LimpaVar resets every field and marks
''' the record Add, while DeleteRecord marks it Delete and keeps the data.
''' </summary>
Public Class csPedidotempoFields
    ''' <summary>
    ''' Until Status, LimpaVar or DeleteRecord assigns it, this holds the enum's default member, so
    ''' a setter only records an edit if that default is NoChange.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus
    Private M_CODPEDIDOTEMPO As Integer
    Private M_CODJOGO As Integer
    Private M_CODTIME As Integer
    Private M_NUMETAPA As Integer
    Private M_DATCTRINCLUSAO As Date
    Private M_NOMCTRACESSO As String
    Private M_NOMCTRPROCESSO As String
    Private M_QTDPLACAREQUIPEA As Integer
    Private M_DATTEMPOJOGO As Date
    Private M_QTDPLACAREQUIPEB As Integer
    Private M_DATTEMPOCORRIDO As Date

    ''' <summary>
    ''' Assigns with no transition rule, so it is the only member here that can return the record to
    ''' NoChange.
    ''' </summary>
    Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal value As MConfig.enumDBStatus)
            iStatus = value
        End Set
    End Property

    Public Property PKCODPEDIDOTEMPO() As Integer
        Get
            Return M_CODPEDIDOTEMPO
        End Get
        Set(ByVal value As Integer)
            M_CODPEDIDOTEMPO = value
            ' There is no comparison with the old value: setting the same key again still turns
            ' NoChange into Edit, while a record in Add stays Add after, say, PKCODPEDIDOTEMPO =
            ' 7.
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODJOGO() As Integer
        Get
            Return M_CODJOGO
        End Get
        Set(ByVal value As Integer)
            M_CODJOGO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODTIME() As Integer
        Get
            Return M_CODTIME
        End Get
        Set(ByVal value As Integer)
            M_CODTIME = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NUMETAPA() As Integer
        Get
            Return M_NUMETAPA
        End Get
        Set(ByVal value As Integer)
            M_NUMETAPA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATCTRINCLUSAO() As Date
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(ByVal value As Date)
            M_DATCTRINCLUSAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMCTRACESSO() As String
        Get
            Return M_NOMCTRACESSO
        End Get
        Set(ByVal value As String)
            M_NOMCTRACESSO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMCTRPROCESSO() As String
        Get
            Return M_NOMCTRPROCESSO
        End Get
        Set(ByVal value As String)
            M_NOMCTRPROCESSO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property QTDPLACAREQUIPEA() As Integer
        Get
            Return M_QTDPLACAREQUIPEA
        End Get
        Set(ByVal value As Integer)
            M_QTDPLACAREQUIPEA = value
            ' Every setter follows the same rule: QTDPLACAREQUIPEA = 3 on a NoChange record yields
            ' Edit, but on an Add record it leaves Add.
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATTEMPOJOGO() As Date
        Get
            Return M_DATTEMPOJOGO
        End Get
        Set(ByVal value As Date)
            M_DATTEMPOJOGO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property QTDPLACAREQUIPEB() As Integer
        Get
            Return M_QTDPLACAREQUIPEB
        End Get
        Set(ByVal value As Integer)
            M_QTDPLACAREQUIPEB = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATTEMPOCORRIDO() As Date
        Get
            Return M_DATTEMPOCORRIDO
        End Get
        Set(ByVal value As Date)
            M_DATTEMPOCORRIDO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Sub LimpaVar()
        ' Nothing gives 0 for the Integer fields and Date.MinValue for the Date fields, not an
        ' absent value.
        M_CODPEDIDOTEMPO = Nothing
        M_CODJOGO = Nothing
        M_CODTIME = Nothing
        M_NUMETAPA = Nothing
        M_DATCTRINCLUSAO = Nothing
        ' Strings are reset to empty rather than Nothing.
        M_NOMCTRACESSO = ""
        M_NOMCTRPROCESSO = ""
        M_QTDPLACAREQUIPEA = Nothing
        M_DATTEMPOJOGO = Nothing
        M_QTDPLACAREQUIPEB = Nothing
        M_DATTEMPOCORRIDO = Nothing
        ' This is assigned last, so a cleared object counts as a new record whatever its earlier
        ' status.
        iStatus = MConfig.enumDBStatus.Add
    End Sub

    Public Sub DeleteRecord()
        ' Field values are kept, and later setters leave Delete in place because only NoChange is
        ' promoted.
        iStatus = MConfig.enumDBStatus.Delete
    End Sub
End Class
