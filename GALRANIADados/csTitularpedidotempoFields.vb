''' <summary>
''' Holds one row of the titular_pedido_tempo table plus the database action still pending for it.
''' Each setter stores its value and turns NoChange into Edit, leaving Add and Delete untouched.
''' LimpaVar resets the fields and marks the row for insertion, and DeleteRecord marks it for
''' deletion. csTitularpedidotempo inherits this class and reads Status in Submit to choose the SQL
''' statement, then resets it to NoChange.
''' </summary>
Public Class csTitularpedidotempoFields
    Private iStatus As MConfig.enumDBStatus

    Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal value As MConfig.enumDBStatus)
            ' Unlike the field setters, this setter applies no rule. Submit and AtualizaCampos
            ' rely on it to force NoChange after a save or a load.
            iStatus = value
        End Set
    End Property

#Region " Fields in table: titular_pedido_tempo "

    Private M_CODTITULARPEDIDOTEMPO As Integer

    Public Property PKCODTITULARPEDIDOTEMPO() As Integer
        Get
            Return M_CODTITULARPEDIDOTEMPO
        End Get
        Set(ByVal value As Integer)
            M_CODTITULARPEDIDOTEMPO = value
            ' Even the key setter marks the row edited. During an insert, Submit assigns the key
            ' while the status is still Add, so the row stays Add until Submit resets it.
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Private M_CODPEDIDOTEMPO As Integer

    Public Property CODPEDIDOTEMPO() As Integer
        Get
            Return M_CODPEDIDOTEMPO
        End Get
        Set(ByVal value As Integer)
            M_CODPEDIDOTEMPO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Private M_CODESCALACAOJOGO As Integer

    Public Property CODESCALACAOJOGO() As Integer
        Get
            Return M_CODESCALACAOJOGO
        End Get
        Set(ByVal value As Integer)
            M_CODESCALACAOJOGO = value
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

#End Region

#Region " Clear "
    ''' <summary>
    ''' Bypasses the setters so the reset does not trigger Edit, then marks the object as a new row.
    ''' AtualizaCampos calls this before loading each row.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODTITULARPEDIDOTEMPO = 0
        M_CODPEDIDOTEMPO = 0
        M_CODESCALACAOJOGO = 0
        M_DATCTRINCLUSAO = #12:00:00 AM#
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        iStatus = MConfig.enumDBStatus.Add
    End Sub
#End Region

#Region " DeleteRecord "
    Public Sub DeleteRecord()
        ' Takes precedence over any earlier status, so the next Submit issues a DELETE for this
        ' key.
        iStatus = MConfig.enumDBStatus.Delete
    End Sub
#End Region

End Class
