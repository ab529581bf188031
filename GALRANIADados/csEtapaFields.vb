' Holds one stage row in memory as private fields behind public properties, together with a status
' flag that records what the row needs from the database. Every data setter stores its value and
' then moves the status from NoChange to Edit, leaving Add and Delete untouched. A row that was
' loaded and then changed is therefore marked for update, while a new or deleted row keeps its
' mark. LimpaVar resets every field to its empty value and marks the row Add, and DeleteRecord
' marks it Delete. Code that saves or loads the row reads Status to choose the operation and sets
' it back to NoChange itself, as csExtratoRita does for its own field class.
Option Explicit On

Public Class csEtapaFields

    ''' <summary>
    ''' Only the Status property writes this flag directly. It skips the NoChange-to-Edit rule the
    ''' data setters apply, so a loader can set NoChange after filling the fields.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus

    ''' <summary>
    ''' Setting the key through PKCODETAPA counts as an edit like any other field. Code that stores
    ''' a key after an insert must therefore set Status afterwards to the value it wants.
    ''' </summary>
    Private M_CODETAPA As Int32
    Private M_NUMETAPA As Int32
    Private M_CODJOGO As Int32
    Private M_CODTIMESAQUE As Int32
    ''' <summary>
    ''' The six CODATLETAnA fields and the six CODATLETAnB fields further down are parallel sets of
    ''' Int32 codes. Their empty value is 0, which LimpaVar assigns, and nothing here checks that
    ''' the codes are distinct.
    ''' </summary>
    Private M_CODATLETA1A As Int32
    Private M_CODATLETA2A As Int32
    Private M_CODATLETA3A As Int32
    Private M_CODATLETA4A As Int32
    Private M_CODATLETA5A As Int32
    Private M_CODATLETA6A As Int32
    ''' <summary>
    ''' Date is a value type, so an unset date is Date.MinValue rather than Nothing; LimpaVar uses
    ''' that value for every date field.
    ''' </summary>
    Private M_DATINICIO As Date
    Private M_DATFIM As Date
    Private M_CODATLETA1B As Int32
    Private M_CODATLETA2B As Int32
    Private M_CODATLETA3B As Int32
    Private M_CODATLETA4B As Int32
    Private M_CODATLETA5B As Int32
    Private M_CODATLETA6B As Int32
    Private M_CODTIMEA As Int32
    Private M_CODTIMEB As Int32
    Private M_CODTIMEESQUERDA As Int32
    Private M_CODTIMEDIREITA As Int32
    Private M_DATCTRINCLUSAO As Date
    ''' <summary>
    ''' String fields stay Nothing until a setter or LimpaVar runs; LimpaVar sets them to
    ''' String.Empty.
    ''' </summary>
    Private M_NOMCTRACESSO As String
    Private M_NOMCTRPROCESSO As String
    ''' <summary>
    ''' Int32 quantities with 0 as their empty value. Negative numbers are accepted as given.
    ''' </summary>
    Private M_QTDACRESCIMO As Int32
    Private M_DATENTRADAVISITANTE As Date
    Private M_DATENTRADAMANDANTE As Date
    Private M_QTDATRASOMANDANTE As Int32
    Private M_QTDATRASOVISITANTE As Int32
    Private M_QTDATRASOINICIO As Int32

    ''' <summary>
    ''' Plain accessor with no side effects. Use it to set NoChange after loading, or to force a
    ''' status the setters would not produce.
    ''' </summary>
    Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal value As MConfig.enumDBStatus)
            iStatus = value
        End Set
    End Property

    Public Property PKCODETAPA() As Int32
        Get
            Return M_CODETAPA
        End Get
        Set(ByVal Value As Int32)
            M_CODETAPA = Value
            ' Only NoChange becomes Edit: a row marked Add stays Add so it is still inserted, and
            ' a row marked Delete stays Delete even after further assignments. The old value is
            ' not compared, so writing the same value again still marks a loaded row as Edit.
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NUMETAPA() As Int32
        Get
            Return M_NUMETAPA
        End Get
        Set(ByVal Value As Int32)
            M_NUMETAPA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODJOGO() As Int32
        Get
            Return M_CODJOGO
        End Get
        Set(ByVal Value As Int32)
            M_CODJOGO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODTIMESAQUE() As Int32
        Get
            Return M_CODTIMESAQUE
        End Get
        Set(ByVal Value As Int32)
            M_CODTIMESAQUE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODATLETA1A() As Int32
        Get
            Return M_CODATLETA1A
        End Get
        Set(ByVal Value As Int32)
            M_CODATLETA1A = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODATLETA2A() As Int32
        Get
            Return M_CODATLETA2A
        End Get
        Set(ByVal Value As Int32)
            M_CODATLETA2A = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODATLETA3A() As Int32
        Get
            Return M_CODATLETA3A
        End Get
        Set(ByVal Value As Int32)
            M_CODATLETA3A = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODATLETA4A() As Int32
        Get
            Return M_CODATLETA4A
        End Get
        Set(ByVal Value As Int32)
            M_CODATLETA4A = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODATLETA5A() As Int32
        Get
            Return M_CODATLETA5A
        End Get
        Set(ByVal Value As Int32)
            M_CODATLETA5A = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODATLETA6A() As Int32
        Get
            Return M_CODATLETA6A
        End Get
        Set(ByVal Value As Int32)
            M_CODATLETA6A = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    ''' <summary>
    ''' DATINICIO and DATFIM are set independently. Either may be Date.MinValue, and an end earlier
    ''' than the start is accepted as given.
    ''' </summary>
    Public Property DATINICIO() As Date
        Get
            Return M_DATINICIO
        End Get
        Set(ByVal Value As Date)
            M_DATINICIO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATFIM() As Date
        Get
            Return M_DATFIM
        End Get
        Set(ByVal Value As Date)
            M_DATFIM = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODATLETA1B() As Int32
        Get
            Return M_CODATLETA1B
        End Get
        Set(ByVal Value As Int32)
            M_CODATLETA1B = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODATLETA2B() As Int32
        Get
            Return M_CODATLETA2B
        End Get
        Set(ByVal Value As Int32)
            M_CODATLETA2B = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODATLETA3B() As Int32
        Get
            Return M_CODATLETA3B
        End Get
        Set(ByVal Value As Int32)
            M_CODATLETA3B = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODATLETA4B() As Int32
        Get
            Return M_CODATLETA4B
        End Get
        Set(ByVal Value As Int32)
            M_CODATLETA4B = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODATLETA5B() As Int32
        Get
            Return M_CODATLETA5B
        End Get
        Set(ByVal Value As Int32)
            M_CODATLETA5B = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODATLETA6B() As Int32
        Get
            Return M_CODATLETA6B
        End Get
        Set(ByVal Value As Int32)
            M_CODATLETA6B = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    ''' <summary>
    ''' CODTIMEA and CODTIMEB are stored separately from CODTIMEESQUERDA, CODTIMEDIREITA and
    ''' CODTIMESAQUE. No setter keeps these codes consistent with one another.
    ''' </summary>
    Public Property CODTIMEA() As Int32
        Get
            Return M_CODTIMEA
        End Get
        Set(ByVal Value As Int32)
            M_CODTIMEA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODTIMEB() As Int32
        Get
            Return M_CODTIMEB
        End Get
        Set(ByVal Value As Int32)
            M_CODTIMEB = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODTIMEESQUERDA() As Int32
        Get
            Return M_CODTIMEESQUERDA
        End Get
        Set(ByVal Value As Int32)
            M_CODTIMEESQUERDA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODTIMEDIREITA() As Int32
        Get
            Return M_CODTIMEDIREITA
        End Get
        Set(ByVal Value As Int32)
            M_CODTIMEDIREITA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    ''' <summary>
    ''' Stored exactly as assigned; nothing in this class fills it when a row is created.
    ''' </summary>
    Public Property DATCTRINCLUSAO() As Date
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As Date)
            M_DATCTRINCLUSAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    ''' <summary>
    ''' Either a null or an empty string may be stored here. LimpaVar uses String.Empty, while a
    ''' fresh object holds Nothing.
    ''' </summary>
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
    ''' Like the other QTD fields this is a plain Int32 with no range check; 0 doubles as its empty
    ''' value.
    ''' </summary>
    Public Property QTDACRESCIMO() As Int32
        Get
            Return M_QTDACRESCIMO
        End Get
        Set(ByVal Value As Int32)
            M_QTDACRESCIMO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    ''' <summary>
    ''' Independent of DATINICIO; no ordering between the entry dates and the start or end dates is
    ''' enforced.
    ''' </summary>
    Public Property DATENTRADAVISITANTE() As Date
        Get
            Return M_DATENTRADAVISITANTE
        End Get
        Set(ByVal Value As Date)
            M_DATENTRADAVISITANTE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATENTRADAMANDANTE() As Date
        Get
            Return M_DATENTRADAMANDANTE
        End Get
        Set(ByVal Value As Date)
            M_DATENTRADAMANDANTE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property QTDATRASOMANDANTE() As Int32
        Get
            Return M_QTDATRASOMANDANTE
        End Get
        Set(ByVal Value As Int32)
            M_QTDATRASOMANDANTE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property QTDATRASOVISITANTE() As Int32
        Get
            Return M_QTDATRASOVISITANTE
        End Get
        Set(ByVal Value As Int32)
            M_QTDATRASOVISITANTE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property QTDATRASOINICIO() As Int32
        Get
            Return M_QTDATRASOINICIO
        End Get
        Set(ByVal Value As Int32)
            M_QTDATRASOINICIO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    ''' <summary>
    ''' Assigns the private fields directly, bypassing the setters, so the NoChange-to-Edit rule
    ''' never fires during the reset. A loader calls this first and then uses the setters, which
    ''' leave Add alone. The row therefore stays Add until the loader sets NoChange, as
    ''' csExtratoRita.AtualizaCampos does for its field class.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODETAPA = 0
        M_NUMETAPA = 0
        M_CODJOGO = 0
        M_CODTIMESAQUE = 0
        M_CODATLETA1A = 0
        M_CODATLETA2A = 0
        M_CODATLETA3A = 0
        M_CODATLETA4A = 0
        M_CODATLETA5A = 0
        M_CODATLETA6A = 0
        M_DATINICIO = Date.MinValue
        M_DATFIM = Date.MinValue
        M_CODATLETA1B = 0
        M_CODATLETA2B = 0
        M_CODATLETA3B = 0
        M_CODATLETA4B = 0
        M_CODATLETA5B = 0
        M_CODATLETA6B = 0
        M_CODTIMEA = 0
        M_CODTIMEB = 0
        M_CODTIMEESQUERDA = 0
        M_CODTIMEDIREITA = 0
        M_DATCTRINCLUSAO = Date.MinValue
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        M_QTDACRESCIMO = 0
        M_DATENTRADAVISITANTE = Date.MinValue
        M_DATENTRADAMANDANTE = Date.MinValue
        M_QTDATRASOMANDANTE = 0
        M_QTDATRASOVISITANTE = 0
        M_QTDATRASOINICIO = 0
        ' Done last so that, after a reset, the object counts as a new row whatever its previous
        ' status was, Delete included.
        iStatus = MConfig.enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Only changes the flag; the field values, including the key, stay as they are. Later setter
    ''' calls leave Delete in place, and only LimpaVar or the Status property changes it back.
    ''' </summary>
    Public Sub DeleteRecord()

        iStatus = MConfig.enumDBStatus.Delete

    End Sub

End Class
