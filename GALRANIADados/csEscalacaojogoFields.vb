' Holds one lineup row for a game in memory, together with a status that records what persistence
' the row needs: Add, Edit, Delete or NoChange. Each property setter stores its value. If the
' status is NoChange, the setter also moves it to Edit, so a loaded record that is later modified
' shows that it changed. LimpaVar resets every field and marks the record Add, and DeleteRecord
' marks it Delete. Status itself can be assigned freely, which lets a loader put a filled record
' back to NoChange.
Imports System.Data.SQLite

Public Class csEscalacaojogoFields
    ''' <summary>
    ''' Backing field for Status, touched by every setter below.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus

    ''' <summary>
    ''' Assigns the state directly with no transition rules, unlike the field setters, so any state
    ''' can be forced from outside.
    ''' </summary>
    Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal value As MConfig.enumDBStatus)
            iStatus = value
        End Set
    End Property

    Private M_CODESCALACAOJOGO As Integer
    ''' <summary>
    ''' The key is tracked like any other field: assigning it to a NoChange record turns the record
    ''' into Edit, so a loader has to set Status to NoChange after filling it.
    ''' </summary>
    Public Property PKCODESCALACAOJOGO() As Integer
        Get
            Return M_CODESCALACAOJOGO
        End Get
        Set(ByVal value As Integer)
            M_CODESCALACAOJOGO = value
            ' Only NoChange becomes Edit. A record marked Add stays Add, and one marked Delete
            ' stays Delete even when fields are changed afterwards.
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_CODJOGO As Integer
    Public Property CODJOGO() As Integer
        Get
            Return M_CODJOGO
        End Get
        Set(ByVal value As Integer)
            M_CODJOGO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_CODATLETA As Integer
    Public Property CODATLETA() As Integer
        Get
            Return M_CODATLETA
        End Get
        Set(ByVal value As Integer)
            M_CODATLETA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_NUMCAMISA As Integer
    Public Property NUMCAMISA() As Integer
        Get
            Return M_NUMCAMISA
        End Get
        Set(ByVal value As Integer)
            M_NUMCAMISA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' A Date cannot be null here. LimpaVar clears it to Nothing, which for a Date is the type's
    ''' default value, not a null reference.
    ''' </summary>
    Private M_DATCTRINCLUSAO As Date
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

    ''' <summary>
    ''' String fields are Nothing until assigned; LimpaVar sets them to String.Empty instead.
    ''' </summary>
    Private M_NOMCTRACESSO As String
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

    Private M_NOMCTRPROCESSO As String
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

    Private M_CODTIME As Integer
    Public Property CODTIME() As Integer
        Get
            Return M_CODTIME
        End Get
        Set(ByVal value As Integer)
            M_CODTIME = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' Counter fields accept any Integer, negatives included; no range is checked anywhere in this
    ''' class.
    ''' </summary>
    Private M_QTDPONTUACAO As Integer
    Public Property QTDPONTUACAO() As Integer
        Get
            Return M_QTDPONTUACAO
        End Get
        Set(ByVal value As Integer)
            M_QTDPONTUACAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_QTDFALTA As Integer
    Public Property QTDFALTA() As Integer
        Get
            Return M_QTDFALTA
        End Get
        Set(ByVal value As Integer)
            M_QTDFALTA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' Boolean flags follow the same tracking. Setting a flag to the value it already holds still
    ''' turns NoChange into Edit, because the setter never compares old and new values.
    ''' </summary>
    Private M_INDTITULAR As Boolean
    Public Property INDTITULAR() As Boolean
        Get
            Return M_INDTITULAR
        End Get
        Set(ByVal value As Boolean)
            M_INDTITULAR = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_INDCAPITAO As Boolean
    Public Property INDCAPITAO() As Boolean
        Get
            Return M_INDCAPITAO
        End Get
        Set(ByVal value As Boolean)
            M_INDCAPITAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_QTDTEMPOJOGADO As Integer
    Public Property QTDTEMPOJOGADO() As Integer
        Get
            Return M_QTDTEMPOJOGADO
        End Get
        Set(ByVal value As Integer)
            M_QTDTEMPOJOGADO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_INDDESQUALIFICADO As Boolean
    Public Property INDDESQUALIFICADO() As Boolean
        Get
            Return M_INDDESQUALIFICADO
        End Get
        Set(ByVal value As Boolean)
            M_INDDESQUALIFICADO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_INDTITULARENTRADA As Boolean
    Public Property INDTITULARENTRADA() As Boolean
        Get
            Return M_INDTITULARENTRADA
        End Get
        Set(ByVal value As Boolean)
            M_INDTITULARENTRADA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_INDRELATORIO As Boolean
    Public Property INDRELATORIO() As Boolean
        Get
            Return M_INDRELATORIO
        End Get
        Set(ByVal value As Boolean)
            M_INDRELATORIO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_INDLIBERO As Boolean
    Public Property INDLIBERO() As Boolean
        Get
            Return M_INDLIBERO
        End Get
        Set(ByVal value As Boolean)
            M_INDLIBERO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_INDDESQUALIFICADOSET As Boolean
    Public Property INDDESQUALIFICADOSET() As Boolean
        Get
            Return M_INDDESQUALIFICADOSET
        End Get
        Set(ByVal value As Boolean)
            M_INDDESQUALIFICADOSET = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_INDSEMCONDICAO As Boolean
    Public Property INDSEMCONDICAO() As Boolean
        Get
            Return M_INDSEMCONDICAO
        End Get
        Set(ByVal value As Boolean)
            M_INDSEMCONDICAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' Writes the backing fields directly rather than going through the setters, so the status is
    ''' not touched until the final line. That line then marks the object Add, ready to be reused as
    ''' a new row.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODESCALACAOJOGO = 0
        M_CODJOGO = 0
        M_CODATLETA = 0
        M_NUMCAMISA = 0
        M_DATCTRINCLUSAO = Nothing
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        M_CODTIME = 0
        M_QTDPONTUACAO = 0
        M_QTDFALTA = 0
        M_INDTITULAR = False
        M_INDCAPITAO = False
        M_QTDTEMPOJOGADO = 0
        M_INDDESQUALIFICADO = False
        M_INDTITULARENTRADA = False
        M_INDRELATORIO = False
        M_INDLIBERO = False
        M_INDDESQUALIFICADOSET = False
        M_INDSEMCONDICAO = False
        ' Add is set unconditionally, overwriting any earlier Delete, Edit or NoChange.
        iStatus = MConfig.enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Changes only the status and leaves every field value as it was; later setter calls keep the
    ''' record as Delete.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub

End Class
