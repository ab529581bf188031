''' <summary>
''' Holds one row of the time table in memory, together with the database action still pending for
''' that row. Each property setter stores its value and turns a NoChange status into Edit, while Add
''' and Delete stay as they are. LimpaVar resets every field and marks the object as a new row
''' (Add). DeleteRecord marks the object for deletion.
''' </summary>
Public Class csTimeFields
    ''' <summary>
    ''' Pending database action for this row. Setters change it only when it is NoChange, so a later
    ''' edit cannot turn an Add into an update or cancel a Delete.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus

    Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal value As MConfig.enumDBStatus)
            iStatus = value
        End Set
    End Property

#Region " Fields in table: time "

    Private M_CODTIME As Integer

    Public Property PKCODTIME() As Integer
        Get
            Return M_CODTIME
        End Get
        Set(ByVal value As Integer)
            M_CODTIME = value
            ' Any assignment counts as a change, even one that repeats the current value. A
            ' freshly cleared object stays Add, so it will still be inserted rather than updated.
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Private M_NOMTIME As String

    Public Property NOMTIME() As String
        Get
            Return M_NOMTIME
        End Get
        Set(ByVal value As String)
            M_NOMTIME = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Private M_DATCTRINCLUSAO As Date

    Public Property DATCTRINCLUSAO() As Date
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(ByVal value As Date)
            M_DATCTRINCLUSAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Private M_CODFILIADO As Integer

    Public Property CODFILIADO() As Integer
        Get
            Return M_CODFILIADO
        End Get
        Set(ByVal value As Integer)
            M_CODFILIADO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Private M_NOMCTRACESSO As String

    Public Property NOMCTRACESSO() As String
        Get
            Return M_NOMCTRACESSO
        End Get
        Set(ByVal value As String)
            M_NOMCTRACESSO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Private M_NOMCTRPROCESSO As String

    Public Property NOMCTRPROCESSO() As String
        Get
            Return M_NOMCTRPROCESSO
        End Get
        Set(ByVal value As String)
            M_NOMCTRPROCESSO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Private M_NOMFANTASIA As String

    Public Property NOMFANTASIA() As String
        Get
            Return M_NOMFANTASIA
        End Get
        Set(ByVal value As String)
            M_NOMFANTASIA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Private M_CODMODALIDADEESPORTIVA As Integer

    Public Property CODMODALIDADEESPORTIVA() As Integer
        Get
            Return M_CODMODALIDADEESPORTIVA
        End Get
        Set(ByVal value As Integer)
            M_CODMODALIDADEESPORTIVA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    ''' <summary>
    ''' Typed as Object, so it takes whatever value the caller supplies with no conversion; LimpaVar
    ''' resets it to Nothing.
    ''' </summary>
    Private M_IMGESCUDO As Object
    Public Property IMGESCUDO() As Object
        Get
            Return M_IMGESCUDO
        End Get
        Set(ByVal value As Object)
            M_IMGESCUDO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

#End Region

#Region " Clear "
    ''' <summary>
    ''' Writes the backing fields directly instead of going through the setters, so the reset never
    ''' flips the status to Edit part-way. It then ends by marking the object as a new row.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODTIME = 0
        M_NOMTIME = String.Empty
        ' This literal is the default Date value, midnight of 1/1/0001, the same value an
        ' unassigned Date holds.
        M_DATCTRINCLUSAO = #12:00:00 AM#
        M_CODFILIADO = 0
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        M_NOMFANTASIA = String.Empty
        M_CODMODALIDADEESPORTIVA = 0
        M_IMGESCUDO = Nothing
        iStatus = MConfig.enumDBStatus.Add
    End Sub
#End Region

#Region " DeleteRecord "
    ''' <summary>
    ''' Overrides whatever status was there, including Add, so an object cleared with LimpaVar and
    ''' then deleted is no longer pending insertion.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub
#End Region

End Class
