' Holds one row of the funcao_oficial table as typed fields plus a change status. Each data
' property setter stores its value and, if the status is NoChange, promotes it to Edit, so any
' assignment after a load marks the object dirty, while Add and Delete are left as they are.
' LimpaVar resets every field and marks the object Add, and DeleteRecord marks it Delete, so the
' status tells a caller which kind of write the object needs.
Imports GALRANIA
Imports System.Data.SQLite
''' <summary>
''' Classe para tabela: funcao_oficial
''' </summary>
Public Class csFuncaooficialFields
    ''' <summary>
    ''' Change state read and written through Status; assigning Status directly never triggers the
    ''' NoChange-to-Edit promotion, which is what lets a loader set NoChange after filling the
    ''' fields.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus
#Region "PROPRIEDADES"
    Private M_CODFUNCAOOFICIAL As Integer
    Private M_NOMFUNCAOOFICIAL As String
    Private M_DATCTRINCLUSAO As Date
    Private M_NOMCTRACESSO As String
    Private M_NOMCTRPROCESSO As String
    Private M_NUMPRIORIDADEOFICIAL As Integer
    Private M_INDARBITRO As Boolean
    Private M_CODMODALIDADEESPORTIVA As Integer
#End Region

#Region "PROPRIEDADES PUBLICAS"
    ''' <summary>
    ''' Status do objeto para atualização do Banco de Dados
    ''' </summary>
    ''' <value>enumDBStatus</value>
    ''' <returns>Integer</returns>
    Public Property Status() As MConfig.enumDBStatus
        Get
            Return Me.iStatus
        End Get
        Set(ByVal value As MConfig.enumDBStatus)
            Me.iStatus = value
        End Set
    End Property

    ''' <summary>
    ''' The key follows the same rule as every setter here: setting it on an unchanged object turns
    ''' it into Edit, while an object in Add or Delete keeps that status.
    ''' </summary>
    Public Property PKCODFUNCAOOFICIAL() As Integer
        Get
            Return M_CODFUNCAOOFICIAL
        End Get
        Set(ByVal value As Integer)
            M_CODFUNCAOOFICIAL = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMFUNCAOOFICIAL() As String
        Get
            Return M_NOMFUNCAOOFICIAL
        End Get
        Set(ByVal value As String)
            M_NOMFUNCAOOFICIAL = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property DATCTRINCLUSAO() As Date
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(ByVal value As Date)
            M_DATCTRINCLUSAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMCTRACESSO() As String
        Get
            Return M_NOMCTRACESSO
        End Get
        Set(ByVal value As String)
            M_NOMCTRACESSO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMCTRPROCESSO() As String
        Get
            Return M_NOMCTRPROCESSO
        End Get
        Set(ByVal value As String)
            M_NOMCTRPROCESSO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NUMPRIORIDADEOFICIAL() As Integer
        Get
            Return M_NUMPRIORIDADEOFICIAL
        End Get
        Set(ByVal value As Integer)
            M_NUMPRIORIDADEOFICIAL = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property INDARBITRO() As Boolean
        Get
            Return M_INDARBITRO
        End Get
        Set(ByVal value As Boolean)
            M_INDARBITRO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property CODMODALIDADEESPORTIVA() As Integer
        Get
            Return M_CODMODALIDADEESPORTIVA
        End Get
        Set(ByVal value As Integer)
            M_CODMODALIDADEESPORTIVA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

#End Region

#Region "METODOS"
    ''' <summary>
    ''' Nothing on the Integer, Boolean and Date fields gives 0, False and the default date, while
    ''' the strings get String.Empty rather than Nothing; the status becomes Add whatever it was
    ''' before, so a previously loaded object is now treated as a new record.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODFUNCAOOFICIAL = Nothing
        M_NOMFUNCAOOFICIAL = String.Empty
        M_DATCTRINCLUSAO = Nothing
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        M_NUMPRIORIDADEOFICIAL = Nothing
        M_INDARBITRO = Nothing
        M_CODMODALIDADEESPORTIVA = Nothing
        iStatus = MConfig.enumDBStatus.Add
    End Sub
    ''' <summary>
    ''' Only the status changes; the field values, including the key, are kept as they are.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub
#End Region
End Class
