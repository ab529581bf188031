' Holds one EXTRATO_RITA row as private fields behind properties, plus a Status flag that
' csExtratoRita.Submit reads to choose INSERT, UPDATE or DELETE. Each data setter stores its value
' and turns NoChange into Edit, leaving Add and Delete as they are. LimpaVar resets the fields to
' 0, String.Empty, Date.MinValue and False and marks the row Add, and DeleteRecord marks it
' Delete. csExtratoRita inherits this class and also creates plain instances of it for list
' queries.
Option Explicit On

Public Class csExtratoRitaFields

    ''' <summary>
    ''' Written directly by the Status property, unlike the data fields, so loaders and Submit can
    ''' reset it to NoChange.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus

    Private M_CODEXTRATORITA As Int32
    Private M_CODATLETA As Int32
    Private M_DATCTRINCLUSAO As Date
    Private M_DATMOVIMENTO As Date
    Private M_DSCMOVIMENTO As String
    Private M_VLRMOVIMENTO As Int32
    Private M_NOMCTRACESSO As String
    Private M_NOMCTRPROCESSO As String
    Private M_INDCREDITO As Boolean
    Private M_VLRSALDO As Int32
    Private M_CODCONVOCACAOFEDERACAO As Int32

    Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal value As MConfig.enumDBStatus)
            iStatus = value
        End Set
    End Property

    ''' <summary>
    ''' Submit assigns the new key here after an insert while Status is still Add, so the setter
    ''' leaves the status unchanged.
    ''' </summary>
    Public Property PKCODEXTRATORITA() As Int32
        Get
            Return M_CODEXTRATORITA
        End Get
        Set(ByVal Value As Int32)
            M_CODEXTRATORITA = Value
            ' Only NoChange becomes Edit; the old value is not compared, so assigning an identical
            ' value still marks a loaded row as changed.
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODATLETA() As Int32
        Get
            Return M_CODATLETA
        End Get
        Set(ByVal Value As Int32)
            M_CODATLETA = Value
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

    Public Property DATMOVIMENTO() As Date
        Get
            Return M_DATMOVIMENTO
        End Get
        Set(ByVal Value As Date)
            M_DATMOVIMENTO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    ''' <summary>
    ''' Submit writes an empty string or Nothing here as NULL, and a NULL is loaded back as an empty
    ''' string.
    ''' </summary>
    Public Property DSCMOVIMENTO() As String
        Get
            Return M_DSCMOVIMENTO
        End Get
        Set(ByVal Value As String)
            M_DSCMOVIMENTO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    ''' <summary>
    ''' Submit writes 0 as NULL, and NULL is read back as 0, so a zero amount makes the round trip
    ''' only through that mapping.
    ''' </summary>
    Public Property VLRMOVIMENTO() As Int32
        Get
            Return M_VLRMOVIMENTO
        End Get
        Set(ByVal Value As Int32)
            M_VLRMOVIMENTO = Value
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
    ''' Submit always writes this field as a value, False included.
    ''' </summary>
    Public Property INDCREDITO() As Boolean
        Get
            Return M_INDCREDITO
        End Get
        Set(ByVal Value As Boolean)
            M_INDCREDITO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property VLRSALDO() As Int32
        Get
            Return M_VLRSALDO
        End Get
        Set(ByVal Value As Int32)
            M_VLRSALDO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODCONVOCACAOFEDERACAO() As Int32
        Get
            Return M_CODCONVOCACAOFEDERACAO
        End Get
        Set(ByVal Value As Int32)
            M_CODCONVOCACAOFEDERACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    ''' <summary>
    ''' Assigns the fields directly rather than through the setters, then marks the object Add so it
    ''' is inserted unless a loader later sets NoChange.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODEXTRATORITA = 0
        M_CODATLETA = 0
        M_DATCTRINCLUSAO = Date.MinValue
        M_DATMOVIMENTO = Date.MinValue
        M_DSCMOVIMENTO = String.Empty
        M_VLRMOVIMENTO = 0
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        M_INDCREDITO = False
        M_VLRSALDO = 0
        M_CODCONVOCACAOFEDERACAO = 0
        iStatus = MConfig.enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Keeps PKCODEXTRATORITA, which Submit puts in the DELETE's WHERE clause. After Submit the
    ''' object is NoChange and is not removed from any list.
    ''' </summary>
    Public Sub DeleteRecord()

        iStatus = MConfig.enumDBStatus.Delete

    End Sub

End Class
