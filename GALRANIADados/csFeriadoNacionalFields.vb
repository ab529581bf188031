''' <summary>
''' Holds the column values of one FERIADO_NACIONAL row plus a Status that csFeriadoNacional.Submit
''' reads to choose insert, update, delete or skip. Every setter stores its value and moves Status
''' from NoChange to Edit. LimpaVar resets the values to 0, empty strings and Date.MinValue, which
''' Submit sends as NULL, and marks the object Add. DeleteRecord marks the object Delete.
''' </summary>
Public Class csFeriadoNacionalFields
    ''' <summary>
    ''' Until LimpaVar runs or Status is assigned, this holds the enum's zero value, and the string
    ''' fields are Nothing.
    ''' </summary>
    Dim iStatus As MConfig.enumDBStatus
    Dim M_CODFERIADONACIONAL As Integer
    Dim M_NUMDIAFERIADO As Integer
    Dim M_NUMMESFERIADO As Integer
    Dim M_CODFEDERACAO As Integer
    Dim M_DSCFERIADO As String
    Dim M_DATCTRINCLUSAO As Date
    Dim M_NOMCTRACESSO As String
    Dim M_NOMCTRPROCESSO As String

    Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal value As MConfig.enumDBStatus)
            iStatus = value
        End Set
    End Property
    Public Property PKCODFERIADONACIONAL() As Integer
        Get
            Return M_CODFERIADONACIONAL
        End Get
        Set(ByVal Value As Integer)
            M_CODFERIADONACIONAL = Value
            ' Only NoChange turns into Edit, so filling a cleared Add object keeps it an insert
            ' and a Delete object stays a delete. For example, after a load sets NoChange,
            ' assigning NUMMESFERIADO = 12 makes the object Edit.
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NUMDIAFERIADO() As Integer
        Get
            Return M_NUMDIAFERIADO
        End Get
        Set(ByVal Value As Integer)
            M_NUMDIAFERIADO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NUMMESFERIADO() As Integer
        Get
            Return M_NUMMESFERIADO
        End Get
        Set(ByVal Value As Integer)
            M_NUMMESFERIADO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODFEDERACAO() As Integer
        Get
            Return M_CODFEDERACAO
        End Get
        Set(ByVal Value As Integer)
            M_CODFEDERACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DSCFERIADO() As String
        Get
            Return M_DSCFERIADO
        End Get
        Set(ByVal Value As String)
            M_DSCFERIADO = Value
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

    Public Sub LimpaVar()
        M_CODFERIADONACIONAL = 0
        M_NUMDIAFERIADO = 0
        M_NUMMESFERIADO = 0
        M_CODFEDERACAO = 0
        M_DSCFERIADO = String.Empty
        ' This literal is Date.MinValue, which Submit writes as NULL.
        M_DATCTRINCLUSAO = #12:00:00 AM#
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        ' Marks the cleared object as new, so Submit inserts it unless Status is changed first.
        iStatus = MConfig.enumDBStatus.Add
    End Sub
    Public Sub DeleteRecord()
        ' Submit then deletes by PKCODFERIADONACIONAL. Later property assignments do not clear
        ' this status, because setters only act on NoChange.
        iStatus = MConfig.enumDBStatus.Delete
    End Sub
End Class
