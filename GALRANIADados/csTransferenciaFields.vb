''' <summary>
''' Holds the values of one transfer record in private fields, exposes them through read/write
''' properties, and keeps a status flag of type MConfig.enumDBStatus that records what is pending
''' for that record. Every data property setter stores the new value and then changes the flag only
''' when it is NoChange, moving it to Edit; any other status is kept as it is. LimpaVar resets every
''' backing field to a default and sets the flag to Add, and DeleteRecord sets the flag to Delete
''' without touching the data. The Status property reads and writes the flag with no rule attached,
''' so callers can inspect it or assign any value, including NoChange. For example, a record at
''' NoChange becomes Edit when NOMATLETA is set, then Delete after DeleteRecord, and stays Delete
''' when CODATLETA is set afterwards.
''' </summary>
Public Class csTransferenciaFields
    ''' <summary>
    ''' Flag shared by all data setters, LimpaVar and DeleteRecord. A new instance holds the enum's
    ''' default value until Status is assigned or LimpaVar runs. The setters only compare it against
    ''' NoChange, so whatever that default is decides whether the first assignment on a fresh object
    ''' marks it Edit.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus
    ' local copy
    Private M_CODTRANSFERENCIA As Integer
    ''' <summary>
    ''' Date fields like this one keep Date.MinValue (01/01/0001 00:00) after LimpaVar, because
    ''' assigning Nothing to a Date stores the type's default value.
    ''' </summary>
    Private M_DATULTIMATRANSF As Date
    Private M_DATULTIMOJOGO As Date
    ''' <summary>
    ''' Boolean flag fields; assigning Nothing in LimpaVar stores False.
    ''' </summary>
    Private M_INDESTAGIO As Boolean
    Private M_INDPENA As Boolean
    ''' <summary>
    ''' Integer fields such as this one become 0 after LimpaVar, so 0 is what a cleared record
    ''' reports for its codes.
    ''' </summary>
    Private M_CODATLETA As Integer
    ''' <summary>
    ''' String fields start as Nothing on a new instance but become "" after LimpaVar, so callers
    ''' may see either value for an unset text field depending on whether the object was reset.
    ''' </summary>
    Private M_NOMFILIADOATUAL As String
    Private M_NOMFILIADODESTINO As String
    Private M_DATESTAGIO As Date
    Private M_DATPENA As Date
    Private M_DATTRANSFERENCIA As Date
    Private M_NOMCTRACESSO As String
    Private M_DATCTRINCLUSAO As Date
    Private M_PERIODOINSCRICAO As Integer
    Private M_TIPOTRANSF As Integer
    Private M_DSCEND As String
    Private M_NOMATLETA As String
    Private M_NACIONALIDADEATLETA As String
    ''' <summary>
    ''' Kept as a String even though the other date fields are Date. No parsing or checking happens
    ''' here, and LimpaVar clears it to "" rather than to Date.MinValue.
    ''' </summary>
    Private M_DATNASCIMENTO As String
    Private M_NOMPAI As String
    Private M_NOMMAE As String
    Private M_LOCALNASCIMENTO As String
    Private M_ESTADOCIVIL As String
    Private M_PASSAPORTEATLETA As String
    Private M_PAISATLETA As String
    Private M_NOMCLUBEANTIGO As String
    Private M_CIDADECLUBEANTIGO As String
    Private M_PAISCLUBEANTIGO As String
    Private M_IMGFOTO As String
    Private M_CIDADECLUBE As String
    Private M_ESTADOCLUBE As String
    Private M_DATINICIOINSCRICAO As Date
    Private M_DATTERMINOINSCRICAO As Date
    Private M_DATSAIDA As Date
    Private M_DATENTRADA As Date
    Private M_CODFILIADOATUAL As Integer
    Private M_CODFILIADODESTINO As Integer
    Private M_FEDERACAODESTINO As String
    Private M_FEDERACAOATUAL As String

    ''' <summary>
    ''' The only property that writes the flag directly, without the NoChange-to-Edit rule.
    ''' Assigning NoChange here means the next data setter call switches the flag to Edit again;
    ''' assigning Add or Delete means later data setters leave it alone.
    ''' </summary>
    Public Property Status() As MConfig.enumDBStatus
            Get
                Return Me.iStatus
            End Get
            Set(ByVal Value As MConfig.enumDBStatus)
                Me.iStatus = Value
            End Set
        End Property

    ''' <summary>
    ''' Goes through the same rule as every data property: the value is stored, then NoChange
    ''' becomes Edit and any other status is kept. For example, after LimpaVar (status Add)
    ''' assigning 15 here stores 15 and leaves the status at Add.
    ''' </summary>
    Public Property PKCODTRANSFERENCIA() As Integer
            Get
                Return Me.M_CODTRANSFERENCIA
            End Get
            Set(ByVal Value As Integer)
                ' The value is stored unconditionally, before the status is looked at, so the
                ' field changes even when the record is marked Delete.
                Me.M_CODTRANSFERENCIA = Value
                ' The old value is never compared with the new one, so assigning the same value
                ' the field already holds still moves NoChange to Edit.
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property DATULTIMATRANSF() As Date
            Get
                Return Me.M_DATULTIMATRANSF
            End Get
            Set(ByVal Value As Date)
                Me.M_DATULTIMATRANSF = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property DATULTIMOJOGO() As Date
            Get
                Return Me.M_DATULTIMOJOGO
            End Get
            Set(ByVal Value As Date)
                Me.M_DATULTIMOJOGO = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    ''' <summary>
    ''' A setter call marks the record as changed even when it sets False on a field that already
    ''' holds False.
    ''' </summary>
    Public Property INDESTAGIO() As Boolean
            Get
                Return Me.M_INDESTAGIO
            End Get
            Set(ByVal Value As Boolean)
                Me.M_INDESTAGIO = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property INDPENA() As Boolean
            Get
                Return Me.M_INDPENA
            End Get
            Set(ByVal Value As Boolean)
                Me.M_INDPENA = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property CODATLETA() As Integer
            Get
                Return Me.M_CODATLETA
            End Get
            Set(ByVal Value As Integer)
                Me.M_CODATLETA = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    ''' <summary>
    ''' The setter accepts Nothing as well as any string; there is no trimming or length check, so
    ''' whatever is assigned here is exactly what the getter returns.
    ''' </summary>
    Public Property NOMFILIADOATUAL() As String
            Get
                Return Me.M_NOMFILIADOATUAL
            End Get
            Set(ByVal Value As String)
                Me.M_NOMFILIADOATUAL = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property NOMFILIADODESTINO() As String
            Get
                Return Me.M_NOMFILIADODESTINO
            End Get
            Set(ByVal Value As String)
                Me.M_NOMFILIADODESTINO = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property DATESTAGIO() As Date
            Get
                Return Me.M_DATESTAGIO
            End Get
            Set(ByVal Value As Date)
                Me.M_DATESTAGIO = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property DATPENA() As Date
            Get
                Return Me.M_DATPENA
            End Get
            Set(ByVal Value As Date)
                Me.M_DATPENA = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    ''' <summary>
    ''' Like the other Date properties, it accepts Date.MinValue, which is also the value LimpaVar
    ''' leaves behind, so a getter result of Date.MinValue cannot tell a cleared field from one
    ''' explicitly set to that date.
    ''' </summary>
    Public Property DATTRANSFERENCIA() As Date
            Get
                Return Me.M_DATTRANSFERENCIA
            End Get
            Set(ByVal Value As Date)
                Me.M_DATTRANSFERENCIA = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property NOMCTRACESSO() As String
            Get
                Return Me.M_NOMCTRACESSO
            End Get
            Set(ByVal Value As String)
                Me.M_NOMCTRACESSO = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property DATCTRINCLUSAO() As Date
            Get
                Return Me.M_DATCTRINCLUSAO
            End Get
            Set(ByVal Value As Date)
                Me.M_DATCTRINCLUSAO = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    ''' <summary>
    ''' Integer with no range check; negative values and 0 are stored as given, and 0 is also the
    ''' value after LimpaVar.
    ''' </summary>
    Public Property PERIODOINSCRICAO() As Integer
            Get
                Return Me.M_PERIODOINSCRICAO
            End Get
            Set(ByVal Value As Integer)
                Me.M_PERIODOINSCRICAO = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    ''' <summary>
    ''' Plain Integer with no check against a set of allowed codes; any number is stored and marks
    ''' the record as changed by the usual rule.
    ''' </summary>
    Public Property TIPOTRANSF() As Integer
            Get
                Return Me.M_TIPOTRANSF
            End Get
            Set(ByVal Value As Integer)
                Me.M_TIPOTRANSF = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property DSCEND() As String
            Get
                Return Me.M_DSCEND
            End Get
            Set(ByVal Value As String)
                Me.M_DSCEND = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property NOMATLETA() As String
            Get
                Return Me.M_NOMATLETA
            End Get
            Set(ByVal Value As String)
                Me.M_NOMATLETA = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property NACIONALIDADEATLETA() As String
            Get
                Return Me.M_NACIONALIDADEATLETA
            End Get
            Set(ByVal Value As String)
                Me.M_NACIONALIDADEATLETA = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    ''' <summary>
    ''' Accepts any text, including text that is not a date, because the backing field is a String.
    ''' Assigning "" sets the same value LimpaVar leaves behind.
    ''' </summary>
    Public Property DATNASCIMENTO() As String
            Get
                Return Me.M_DATNASCIMENTO
            End Get
            Set(ByVal Value As String)
                Me.M_DATNASCIMENTO = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property NOMPAI() As String
            Get
                Return Me.M_NOMPAI
            End Get
            Set(ByVal Value As String)
                Me.M_NOMPAI = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property NOMMAE() As String
            Get
                Return Me.M_NOMMAE
            End Get
            Set(ByVal Value As String)
                Me.M_NOMMAE = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property LOCALNASCIMENTO() As String
            Get
                Return Me.M_LOCALNASCIMENTO
            End Get
            Set(ByVal Value As String)
                Me.M_LOCALNASCIMENTO = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property ESTADOCIVIL() As String
            Get
                Return Me.M_ESTADOCIVIL
            End Get
            Set(ByVal Value As String)
                Me.M_ESTADOCIVIL = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property PASSAPORTEATLETA() As String
            Get
                Return Me.M_PASSAPORTEATLETA
            End Get
            Set(ByVal Value As String)
                Me.M_PASSAPORTEATLETA = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property PAISATLETA() As String
            Get
                Return Me.M_PAISATLETA
            End Get
            Set(ByVal Value As String)
                Me.M_PAISATLETA = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property NOMCLUBEANTIGO() As String
            Get
                Return Me.M_NOMCLUBEANTIGO
            End Get
            Set(ByVal Value As String)
                Me.M_NOMCLUBEANTIGO = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property CIDADECLUBEANTIGO() As String
            Get
                Return Me.M_CIDADECLUBEANTIGO
            End Get
            Set(ByVal Value As String)
                Me.M_CIDADECLUBEANTIGO = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property PAISCLUBEANTIGO() As String
            Get
                Return Me.M_PAISCLUBEANTIGO
            End Get
            Set(ByVal Value As String)
                Me.M_PAISCLUBEANTIGO = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    ''' <summary>
    ''' Stored as a String; the setter only keeps the text and does not load or check anything it
    ''' might refer to.
    ''' </summary>
    Public Property IMGFOTO() As String
            Get
                Return Me.M_IMGFOTO
            End Get
            Set(ByVal Value As String)
                Me.M_IMGFOTO = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property CIDADECLUBE() As String
            Get
                Return Me.M_CIDADECLUBE
            End Get
            Set(ByVal Value As String)
                Me.M_CIDADECLUBE = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property ESTADOCLUBE() As String
            Get
                Return Me.M_ESTADOCLUBE
            End Get
            Set(ByVal Value As String)
                Me.M_ESTADOCLUBE = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property DATINICIOINSCRICAO() As Date
            Get
                Return Me.M_DATINICIOINSCRICAO
            End Get
            Set(ByVal Value As Date)
                Me.M_DATINICIOINSCRICAO = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property DATTERMINOINSCRICAO() As Date
            Get
                Return Me.M_DATTERMINOINSCRICAO
            End Get
            Set(ByVal Value As Date)
                Me.M_DATTERMINOINSCRICAO = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property DATSAIDA() As Date
            Get
                Return Me.M_DATSAIDA
            End Get
            Set(ByVal Value As Date)
                Me.M_DATSAIDA = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property DATENTRADA() As Date
            Get
                Return Me.M_DATENTRADA
            End Get
            Set(ByVal Value As Date)
                Me.M_DATENTRADA = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    ''' <summary>
    ''' Plain Integer set by the caller; nothing here keeps it in step with NOMFILIADOATUAL or
    ''' FEDERACAOATUAL, which are separate fields with their own setters.
    ''' </summary>
    Public Property CODFILIADOATUAL() As Integer
            Get
                Return Me.M_CODFILIADOATUAL
            End Get
            Set(ByVal Value As Integer)
                Me.M_CODFILIADOATUAL = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    ''' <summary>
    ''' Independent of CODFILIADOATUAL; the class does not compare the two codes, so equal values
    ''' are stored without complaint.
    ''' </summary>
    Public Property CODFILIADODESTINO() As Integer
            Get
                Return Me.M_CODFILIADODESTINO
            End Get
            Set(ByVal Value As Integer)
                Me.M_CODFILIADODESTINO = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    Public Property FEDERACAODESTINO() As String
            Get
                Return Me.M_FEDERACAODESTINO
            End Get
            Set(ByVal Value As String)
                Me.M_FEDERACAODESTINO = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    ''' <summary>
    ''' Last data property; it follows the same store-then-mark pattern, and LimpaVar resets its
    ''' field to "".
    ''' </summary>
    Public Property FEDERACAOATUAL() As String
            Get
                Return Me.M_FEDERACAOATUAL
            End Get
            Set(ByVal Value As String)
                Me.M_FEDERACAOATUAL = Value
                If Me.iStatus = MConfig.enumDBStatus.NoChange Then
                    Me.iStatus = MConfig.enumDBStatus.Edit
                End If
            End Set
        End Property

    ''' <summary>
    ''' Resets the record for a new entry by writing each backing field directly instead of going
    ''' through the properties, so the NoChange-to-Edit rule never runs during the reset. The flag
    ''' is then set explicitly at the end, which makes the result Add regardless of what it was
    ''' before, including Delete.
    ''' </summary>
    Public Sub LimpaVar()

        ' Assigning Nothing to a value-type field stores its default: 0 for Integer, False for
        ' Boolean and Date.MinValue for Date.
        Me.M_CODTRANSFERENCIA = Nothing
        Me.M_DATULTIMATRANSF = Nothing
        Me.M_DATULTIMOJOGO = Nothing
        Me.M_INDESTAGIO = Nothing
        Me.M_INDPENA = Nothing
        Me.M_CODATLETA = Nothing
        ' String fields get "" instead of Nothing, so getters on a reset record return empty
        ' strings that callers can use without a Nothing check.
        Me.M_NOMFILIADOATUAL = ""
        Me.M_NOMFILIADODESTINO = ""
        Me.M_DATESTAGIO = Nothing
        Me.M_DATPENA = Nothing
        Me.M_DATTRANSFERENCIA = Nothing
        Me.M_NOMCTRACESSO = ""
        Me.M_DATCTRINCLUSAO = Nothing
        Me.M_PERIODOINSCRICAO = Nothing
        Me.M_TIPOTRANSF = Nothing
        Me.M_DSCEND = ""
        Me.M_NOMATLETA = ""
        Me.M_NACIONALIDADEATLETA = ""
        ' DATNASCIMENTO is cleared like the other strings to "", not to a date default, because
        ' its field is a String.
        Me.M_DATNASCIMENTO = ""
        Me.M_NOMPAI = ""
        Me.M_NOMMAE = ""
        Me.M_LOCALNASCIMENTO = ""
        Me.M_ESTADOCIVIL = ""
        Me.M_PASSAPORTEATLETA = ""
        Me.M_PAISATLETA = ""
        Me.M_NOMCLUBEANTIGO = ""
        Me.M_CIDADECLUBEANTIGO = ""
        Me.M_PAISCLUBEANTIGO = ""
        Me.M_IMGFOTO = ""
        Me.M_CIDADECLUBE = ""
        Me.M_ESTADOCLUBE = ""
        ' Registration-period and entry/exit dates return to Date.MinValue, the same value a fresh
        ' instance holds for them.
        Me.M_DATINICIOINSCRICAO = Nothing
        Me.M_DATTERMINOINSCRICAO = Nothing
        Me.M_DATSAIDA = Nothing
        Me.M_DATENTRADA = Nothing
        ' Both affiliation codes become 0, so a reset record reports 0 for the current and
        ' destination codes until they are assigned.
        Me.M_CODFILIADOATUAL = Nothing
        Me.M_CODFILIADODESTINO = Nothing
        Me.M_FEDERACAODESTINO = ""
        Me.M_FEDERACAOATUAL = ""

        ' Set after all field writes so the reset ends in Add no matter what happened before;
        ' later setter calls keep Add because they only act on NoChange.
        Me.iStatus = MConfig.enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Only changes the flag; every field keeps its current value so the data stays readable. Later
    ''' data setter calls leave the status at Delete because they only act on NoChange, while
    ''' LimpaVar or a direct Status assignment moves it away from Delete.
    ''' </summary>
    Public Sub DeleteRecord()
        Me.iStatus = MConfig.enumDBStatus.Delete
    End Sub


End Class
