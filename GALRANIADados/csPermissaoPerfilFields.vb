''' <summary>
''' Holds the values of one PERMISSAO_PERFIL row together with a status flag that
''' csPermissaoPerfil.Submit uses to choose INSERT, UPDATE or DELETE. Every property setter changes
''' the status from NoChange to Edit, so a loaded record becomes dirty once any field is assigned.
''' LimpaVar writes the backing fields directly, so it clears them without that promotion and then
''' marks the record Add. DeleteRecord marks it Delete.
''' </summary>
Public Class csPermissaoPerfilFields
    'Variáveis para Gerenciamento
    Private iStatus As MConfig.enumDBStatus 'Flag de Status
    Private M_CODPERMISSAOPERFIL As Integer
    Private M_CODROTINASISTEMA As Integer
    Private M_CODEMPRESA As Integer
    Private M_CODPERFILUSUARIO As Integer
    Private M_INDINCLUSAO As Boolean
    Private M_INDALTERACAO As Boolean
    Private M_INDEXCLUSAO As Boolean
    Private M_DATCTRINCLUSAO As Date
    Private M_NOMCTRACESSO As String
    Private M_NOMCTRPROCESSO As String

    Public Sub New()
        '//Necesário Nova Classe no caso de utilização de contadores de módulo
    End Sub
    'Propriedades de Banco
    Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal value As MConfig.enumDBStatus)
            ' Assigning the status directly is never promoted or checked, unlike the field
            ' setters.
            iStatus = value
        End Set
    End Property
    Public Property PKCODPERMISSAOPERFIL() As Integer
        Get
            Return M_CODPERMISSAOPERFIL
        End Get
        Set(ByVal Value As Integer)
            ' A key of 0 is treated as absent when csPermissaoPerfil reads and writes.
            M_CODPERMISSAOPERFIL = Value
            ' Only NoChange is changed to Edit. A record marked Add or Delete keeps that status,
            ' so a new record is still inserted after its fields are set.
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property CODROTINASISTEMA() As Integer
        Get
            Return M_CODROTINASISTEMA
        End Get
        Set(ByVal Value As Integer)
            M_CODROTINASISTEMA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property CODEMPRESA() As Integer
        Get
            Return M_CODEMPRESA
        End Get
        Set(ByVal Value As Integer)
            M_CODEMPRESA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property CODPERFILUSUARIO() As Integer
        Get
            Return M_CODPERFILUSUARIO
        End Get
        Set(ByVal Value As Integer)
            M_CODPERFILUSUARIO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property INDINCLUSAO() As Boolean
        Get
            Return M_INDINCLUSAO
        End Get
        Set(ByVal Value As Boolean)
            M_INDINCLUSAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property INDALTERACAO() As Boolean
        Get
            Return M_INDALTERACAO
        End Get
        Set(ByVal Value As Boolean)
            M_INDALTERACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property INDEXCLUSAO() As Boolean
        Get
            Return M_INDEXCLUSAO
        End Get
        Set(ByVal Value As Boolean)
            M_INDEXCLUSAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property DATCTRINCLUSAO() As Date
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As Date)
            M_DATCTRINCLUSAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property NOMCTRACESSO() As String
        Get
            Return M_NOMCTRACESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRACESSO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property NOMCTRPROCESSO() As String
        Get
            Return M_NOMCTRPROCESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRPROCESSO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    ''' <summary>
    ''' Writes the private fields rather than the properties, so clearing does not pass through the
    ''' Edit promotion.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODPERMISSAOPERFIL = 0
        M_CODROTINASISTEMA = 0
        M_CODEMPRESA = 0
        M_CODPERFILUSUARIO = 0
        M_INDINCLUSAO = False
        M_INDALTERACAO = False
        M_INDEXCLUSAO = False
        ' Nothing for a Date is Date.MinValue, which Submit writes as NULL.
        M_DATCTRINCLUSAO = Nothing
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty

        ' A cleared object is treated as a new row, and its next Submit inserts it.
        iStatus = MConfig.enumDBStatus.Add
    End Sub
    ''' <summary>
    ''' Only the status changes. Submit then deletes by PKCODPERMISSAOPERFIL, which must already
    ''' hold the record's key.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub
End Class
