' Holds one CONFEDERACAO_R_MODALIDADE row in memory, plus the Status flag that
' csConfederacaormodalidade.Submit reads to choose an INSERT, an UPDATE, a DELETE or nothing.
' Setters store the value and move NoChange to Edit. LimpaVar blanks every field and marks the
' record Add, and DeleteRecord marks it Delete.
Imports DBAccess
Public Class csConfederacaormodalidadeFields
    Private iStatus As MConfig.enumDBStatus
    Private M_CODCONFEDERACAORMODALIDADE As Int32
    Private M_CODCONFEDERACAO As Int32
    Private M_CODMODALIDADEESPORTIVA As Int32
    Private M_DATCTRINCLUSAO As DateTime
    Private M_NOMCTRPROCESSO As String
    Private M_NOMCTRACESSO As String

    Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal value As MConfig.enumDBStatus)
            iStatus = value
        End Set
    End Property

    ''' <summary>
    ''' Row key. Submit writes the new rowid here after an insert and uses it in the WHERE clause of
    ''' updates and deletes.
    ''' </summary>
    Public Property PKCODCONFEDERACAORMODALIDADE() As Int32
        Get
            PKCODCONFEDERACAORMODALIDADE = M_CODCONFEDERACAORMODALIDADE
        End Get
        Set(ByVal value As Int32)
            M_CODCONFEDERACAORMODALIDADE = value
            ' Only NoChange becomes Edit. Add stays Add so a new record is still inserted, and
            ' Delete stays Delete.
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property CODCONFEDERACAO() As Int32
        Get
            CODCONFEDERACAO = M_CODCONFEDERACAO
        End Get
        Set(ByVal value As Int32)
            M_CODCONFEDERACAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property CODMODALIDADEESPORTIVA() As Int32
        Get
            CODMODALIDADEESPORTIVA = M_CODMODALIDADEESPORTIVA
        End Get
        Set(ByVal value As Int32)
            M_CODMODALIDADEESPORTIVA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' DateTime.MinValue stands for no date, both after LimpaVar and when the column was NULL on
    ''' load.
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
    ''' <summary>
    ''' Assigns the backing fields directly, so no Edit promotion happens. Nothing gives 0 for the
    ''' Int32 codes.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODCONFEDERACAORMODALIDADE = Nothing
        M_CODCONFEDERACAO = Nothing
        M_CODMODALIDADEESPORTIVA = Nothing
        M_DATCTRINCLUSAO = DateTime.MinValue
        M_NOMCTRPROCESSO = String.Empty
        M_NOMCTRACESSO = String.Empty
        iStatus = MConfig.enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' The fields are kept, because Submit needs the key to build the DELETE.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub
End Class
