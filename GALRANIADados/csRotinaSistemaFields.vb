''' <summary>
''' Holds the values of one routine record in private fields, together with a status flag that
''' records what should later happen to that record. Each property setter stores its value and then
''' moves the status from NoChange to Edit. Any other status, such as Add or Delete, is left as it
''' is. LimpaVar resets every field and marks the object Add, and DeleteRecord marks it Delete
''' without touching any value. Status can also be assigned directly, and that is the only path
''' shown back to NoChange. A caller that loads values should therefore set the properties first and
''' Status last, or loading alone leaves the object marked Edit.
''' </summary>
Public Class csRotinaSistemaFields

    ''' <summary>
    ''' Shared by every setter, LimpaVar and DeleteRecord. Until one of them or the Status property
    ''' assigns it, it holds the default value of the enum type.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus

    'local property variable(s) to hold property value(s)
    Private M_CODROTINASISTEMA As Integer 'local copy
    Private M_NOMROTINASISTEMA As String 'local copy
    Private M_INDBLOQUEADO As Boolean 'local copy
    Private M_INDPROCESSAMENTO As Boolean 'local copy
    Private M_INDCONSULTA As Boolean 'local copy
    Private M_INDCADASTRO As Boolean 'local copy
    Private M_INDPERMISSAOINTERNA As Boolean 'local copy
    Private M_DSCROTINA As String 'local copy
    Private M_INDMANUTENCAO As Boolean 'local copy
    Private M_INDMONITORATRANSACAO As Boolean 'local copy
    ''' <summary>
    ''' Keeps Date's default value, Date.MinValue, until assigned. LimpaVar puts it back to that
    ''' value by assigning Nothing.
    ''' </summary>
    Private M_DATCTRINCLUSAO As Date 'local copy
    Private M_NOMCTRACESSO As String 'local copy
    Private M_NOMCTRPROCESSO As String 'local copy
    Private M_INDUSUARIO As Boolean 'local copy
    Private M_INDADMINISTRADOR As Boolean 'local copy
    Private M_INDFINANCEIRO As Boolean 'local copy
    ''ROTINA_SISTEMA 
    ''COD_ROTINA_SISTEMA
    ''NOM_ROTINA_SISTEMA
    ''IND_BLOQUEADO
    ''IND_PROCESSAMENTO
    ''IND_CONSULTA
    ''IND_CADASTRO
    ''IND_PERMISSAO_INTERNA
    ''DSC_ROTINA
    ''IND_MANUTENCAO
    ''IND_MONITORA_TRANSACAO
    ''DAT_CTR_INCLUSAO
    ''NOM_CTR_ACESSO
    ''NOM_CTR_PROCESSO
    ''IND_USUARIO
    ''IND_ADMINISTRADOR
    ''IND_FINANCEIRO

    Public Property Status() As MConfig.enumDBStatus
        Get
            ' Reading has no side effects, so callers can check the status as often as they like
            ' without changing it.
            Status = iStatus
        End Get
        Set(ByVal Value As MConfig.enumDBStatus)
            ' Writes the status with no check at all, unlike the field setters. It can move to any
            ' state, including back to NoChange after a load or a save.
            iStatus = Value
        End Set
    End Property

    ''' <summary>
    ''' The key field follows the same rule as the others. Changing it on a NoChange object marks
    ''' the object Edit, and on an Add or Delete object the status stays as it was.
    ''' </summary>
    Public Property PKCODROTINASISTEMA() As Integer
        Get
            PKCODROTINASISTEMA = M_CODROTINASISTEMA
        End Get
        Set(ByVal Value As Integer)
            M_CODROTINASISTEMA = Value
            ' The new value is not compared with the old one, so assigning the same value still
            ' counts as a change. For example, a NoChange object given its current name becomes
            ' Edit, an Add object stays Add, and a Delete object stays Delete.
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMROTINASISTEMA() As String
        Get
            NOMROTINASISTEMA = M_NOMROTINASISTEMA
        End Get
        Set(ByVal Value As String)
            M_NOMROTINASISTEMA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property INDBLOQUEADO() As Boolean
        Get
            INDBLOQUEADO = M_INDBLOQUEADO
        End Get
        Set(ByVal Value As Boolean)
            M_INDBLOQUEADO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property INDPROCESSAMENTO() As Boolean
        Get
            INDPROCESSAMENTO = M_INDPROCESSAMENTO
        End Get
        Set(ByVal Value As Boolean)
            M_INDPROCESSAMENTO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property INDCONSULTA() As Boolean
        Get
            INDCONSULTA = M_INDCONSULTA
        End Get
        Set(ByVal Value As Boolean)
            M_INDCONSULTA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property INDCADASTRO() As Boolean
        Get
            INDCADASTRO = M_INDCADASTRO
        End Get
        Set(ByVal Value As Boolean)
            M_INDCADASTRO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property INDPERMISSAOINTERNA() As Boolean
        Get
            INDPERMISSAOINTERNA = M_INDPERMISSAOINTERNA
        End Get
        Set(ByVal Value As Boolean)
            M_INDPERMISSAOINTERNA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property DSCROTINA() As String
        Get
            DSCROTINA = M_DSCROTINA
        End Get
        Set(ByVal Value As String)
            M_DSCROTINA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property INDMANUTENCAO() As Boolean
        Get
            INDMANUTENCAO = M_INDMANUTENCAO
        End Get
        Set(ByVal Value As Boolean)
            M_INDMANUTENCAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property INDMONITORATRANSACAO() As Boolean
        Get
            INDMONITORATRANSACAO = M_INDMONITORATRANSACAO
        End Get
        Set(ByVal Value As Boolean)
            M_INDMONITORATRANSACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' Like the other setters, this one accepts any Date, including Date.MinValue, without
    ''' validation.
    ''' </summary>
    Public Property DATCTRINCLUSAO() As Date
        Get
            DATCTRINCLUSAO = M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As Date)
            M_DATCTRINCLUSAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMCTRACESSO() As String
        Get
            NOMCTRACESSO = M_NOMCTRACESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRACESSO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMCTRPROCESSO() As String
        Get
            NOMCTRPROCESSO = M_NOMCTRPROCESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRPROCESSO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property INDUSUARIO() As Boolean
        Get
            INDUSUARIO = M_INDUSUARIO
        End Get
        Set(ByVal Value As Boolean)
            M_INDUSUARIO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property INDADMINISTRADOR() As Boolean
        Get
            INDADMINISTRADOR = M_INDADMINISTRADOR
        End Get
        Set(ByVal Value As Boolean)
            M_INDADMINISTRADOR = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property INDFINANCEIRO() As Boolean
        Get
            INDFINANCEIRO = M_INDFINANCEIRO
        End Get
        Set(ByVal Value As Boolean)
            M_INDFINANCEIRO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' Clears the object for reuse as a new record. It writes the private fields directly, so the
    ''' setters' NoChange-to-Edit rule never runs. Nothing gives 0 for the Integer key, False for
    ''' each Boolean and Date.MinValue for the date.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODROTINASISTEMA = Nothing
        ' Text fields get String.Empty rather than Nothing, so reads after a clear return an empty
        ' string and not a null reference.
        M_NOMROTINASISTEMA = String.Empty
        M_INDBLOQUEADO = Nothing
        M_INDPROCESSAMENTO = Nothing
        M_INDCONSULTA = Nothing
        M_INDCADASTRO = Nothing
        M_INDPERMISSAOINTERNA = Nothing
        M_DSCROTINA = String.Empty
        M_INDMANUTENCAO = Nothing
        M_INDMONITORATRANSACAO = Nothing
        M_DATCTRINCLUSAO = Nothing
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        M_INDUSUARIO = Nothing
        M_INDADMINISTRADOR = Nothing
        M_INDFINANCEIRO = Nothing

        ' Set after the fields so the object ends up as Add whatever its earlier status was. Later
        ' setter calls leave it as Add, because they only change a NoChange status.
        iStatus = MConfig.enumDBStatus.Add

    End Sub


    ''' <summary>
    ''' Only changes the flag. Every field, including the key, keeps its value, and later setter
    ''' calls leave the status as Delete, because they only act on NoChange.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub
End Class
