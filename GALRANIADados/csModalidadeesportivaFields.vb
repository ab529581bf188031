' Holds one MODALIDADE_ESPORTIVA record in memory, together with a status flag that tells Submit
' in the derived class what to do with it. Every data setter marks a synced record as Edit,
' LimpaVar clears the fields and marks the record Add, and DeleteRecord marks it Delete. The
' loader and Submit set the flag back to NoChange once memory and table agree.
Imports System.Data.SQLite
Public Class csModalidadeesportivaFields
#Region " Variaveis locais "
    Private iStatus          As MConfig.enumDBStatus
    Private M_CODMODALIDADEESPORTIVA As Integer
    Private M_DATCTRINCLUSAO As Date
    Private M_NOMMODALIDADEESPORTIVA As String
    Private M_NOMCTRACESSO As String
    Private M_NOMCTRPROCESSO As String
    Private M_QTDMAXJOGADORES As Integer
    Private M_QTDMAXOFICIAIS As Integer
    Private M_QTDMAXTITULARES As Integer
    Private M_QTDMAXPROFISSIONAIS As Integer
    Private M_QTDMINOFICIAIS As Integer
#End Region

#Region " Properties "

    ''' <summary>
    ''' Assigning Status directly bypasses change tracking; the loader and Submit use it to mark a
    ''' record NoChange after its data is in place.
    ''' </summary>
    Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal Value As MConfig.enumDBStatus)
            iStatus = Value
        End Set
    End Property

    ''' <summary> Código interno da tabela </summary>
    Public Property PKCODMODALIDADEESPORTIVA() As Integer
        Get
            Return M_CODMODALIDADEESPORTIVA
        End Get
        Set(ByVal Value As Integer)
            M_CODMODALIDADEESPORTIVA = Value
            ' Only NoChange becomes Edit; Add and Delete are kept. For example, a loaded record at
            ' NoChange that gets QTDMAXJOGADORES = 11 turns Edit, and the next Submit sends an
            ' UPDATE. Assigning a value equal to the current one still marks the record Edit.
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
    Public Property NOMMODALIDADEESPORTIVA() As String
        Get
            Return M_NOMMODALIDADEESPORTIVA
        End Get
        Set(ByVal Value As String)
            M_NOMMODALIDADEESPORTIVA = Value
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
    Public Property QTDMAXJOGADORES() As Integer
        Get
            Return M_QTDMAXJOGADORES
        End Get
        Set(ByVal Value As Integer)
            M_QTDMAXJOGADORES = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property QTDMAXOFICIAIS() As Integer
        Get
            Return M_QTDMAXOFICIAIS
        End Get
        Set(ByVal Value As Integer)
            M_QTDMAXOFICIAIS = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property QTDMAXTITULARES() As Integer
        Get
            Return M_QTDMAXTITULARES
        End Get
        Set(ByVal Value As Integer)
            M_QTDMAXTITULARES = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property QTDMAXPROFISSIONAIS() As Integer
        Get
            Return M_QTDMAXPROFISSIONAIS
        End Get
        Set(ByVal Value As Integer)
            M_QTDMAXPROFISSIONAIS = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property
    Public Property QTDMINOFICIAIS() As Integer
        Get
            Return M_QTDMINOFICIAIS
        End Get
        Set(ByVal Value As Integer)
            M_QTDMINOFICIAIS = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

#End Region

#Region " Limpa Variaveis "
    Public Sub LimpaVar()
        ' Nothing gives 0 for the Integer fields and Date.MinValue for the date, matching the
        ' values the loader uses for NULL columns.
        M_CODMODALIDADEESPORTIVA = Nothing
        M_DATCTRINCLUSAO = Nothing
        M_NOMMODALIDADEESPORTIVA = String.Empty
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        M_QTDMAXJOGADORES = Nothing
        M_QTDMAXOFICIAIS = Nothing
        M_QTDMAXTITULARES = Nothing
        M_QTDMAXPROFISSIONAIS = Nothing
        M_QTDMINOFICIAIS = Nothing

        ' Marks the cleared record as new, so the next Submit inserts it and writes the generated
        ' key back. The fields are cleared through the private variables, so no setter runs here.
        iStatus = MConfig.enumDBStatus.Add
    End Sub


#End Region

    Public Sub DeleteRecord()
        ' Only flags the record. The row is removed on the next Submit, which matches it by
        ' PKCODMODALIDADEESPORTIVA alone, and later setter calls keep the Delete status.
        iStatus = MConfig.enumDBStatus.Delete
    End Sub


   
End Class
