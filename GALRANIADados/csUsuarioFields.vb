' Holds one record's values in private fields behind public properties, together with a Status of
' type enumDBStatus that says what should be done with the record. Each data property's setter
' stores its value and then moves Status from NoChange to Edit, leaving Add, Edit and Delete as
' they are, so the first change to a loaded record marks it for update. LimpaVar resets every
' field to an empty value (0, String.Empty, Date.MinValue or False) and marks the record Add.
' DeleteRecord only marks it Delete. Status has its own plain setter, which is how a loader puts a
' freshly filled record back to NoChange.
Imports MConfig

Public Class csUsuarioFields
    Inherits Object

    ''' <summary>
    ''' Backing field for Status. A new instance holds the enumDBStatus member whose underlying
    ''' value is 0 until LimpaVar, DeleteRecord or the Status setter assigns it.
    ''' </summary>
    Private iStatus As enumDBStatus

    ''' <summary>
    ''' Unlike the data properties, this setter takes any value with no transition rule. Within this
    ''' class it is the only member that can put a record into NoChange.
    ''' </summary>
    Public Property Status() As enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal value As enumDBStatus)
            iStatus = value
        End Set
    End Property


    Private M_CODUSUARIO As Integer

    ''' <summary>
    ''' Setting the key counts as a change like any other field. The setter does not compare the old
    ''' and new values, so assigning the same number to a NoChange record still marks it Edit.
    ''' </summary>
    Public Property PKCODUSUARIO() As Integer
        Get
            Return M_CODUSUARIO
        End Get
        Set(ByVal Value As Integer)
            M_CODUSUARIO = Value

            ' Trace: after LimpaVar, Status is Add, so setting PKCODUSUARIO = 7 leaves it Add.
            ' After a loader sets Status to NoChange, setting 7 again turns Status into Edit.
            ' After DeleteRecord, it stays Delete.
            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    ''' <summary>
    ''' String fields are cleared to String.Empty rather than Nothing. In Visual Basic a Nothing
    ''' string also compares equal to String.Empty with =, so either state reads as empty to such a
    ''' check.
    ''' </summary>
    Private M_NOMUSUARIO As String

    Public Property NOMUSUARIO() As String
        Get
            Return M_NOMUSUARIO
        End Get
        Set(ByVal Value As String)
            M_NOMUSUARIO = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored exactly as assigned; the setter applies no transformation or length check.
    ''' </summary>
    Private M_DSCSENHA As String

    Public Property DSCSENHA() As String
        Get
            Return M_DSCSENHA
        End Get
        Set(ByVal Value As String)
            M_DSCSENHA = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_NOMACESSO As String

    Public Property NOMACESSO() As String
        Get
            Return M_NOMACESSO
        End Get
        Set(ByVal Value As String)
            M_NOMACESSO = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_DSCMOTIVOBLOQUEIO As String

    Public Property DSCMOTIVOBLOQUEIO() As String
        Get
            Return M_DSCMOTIVOBLOQUEIO
        End Get
        Set(ByVal Value As String)
            M_DSCMOTIVOBLOQUEIO = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_ENDEMAIL As String

    Public Property ENDEMAIL() As String
        Get
            Return M_ENDEMAIL
        End Get
        Set(ByVal Value As String)
            M_ENDEMAIL = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    ''' <summary>
    ''' Date fields use Date.MinValue as their empty value after LimpaVar. csVersaoesumula.Submit
    ''' treats the same sentinel as NULL for its own date column, so a stored MinValue and an unset
    ''' date hold the same value.
    ''' </summary>
    Private M_DATEXPIRACAOSENHA As Date

    Public Property DATEXPIRACAOSENHA() As Date
        Get
            Return M_DATEXPIRACAOSENHA
        End Get
        Set(ByVal Value As Date)
            M_DATEXPIRACAOSENHA = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_DATALTERASENHA As Date

    Public Property DATALTERASENHA() As Date
        Get
            Return M_DATALTERASENHA
        End Get
        Set(ByVal Value As Date)
            M_DATALTERASENHA = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    ''' <summary>
    ''' Boolean fields clear to False, so after LimpaVar there is no separate unset state for them:
    ''' False means either cleared or explicitly set.
    ''' </summary>
    Private M_INDBLOQUEIO As Boolean

    Public Property INDBLOQUEIO() As Boolean
        Get
            Return M_INDBLOQUEIO
        End Get
        Set(ByVal Value As Boolean)
            M_INDBLOQUEIO = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_INDADMINISTRADOR As Boolean

    Public Property INDADMINISTRADOR() As Boolean
        Get
            Return M_INDADMINISTRADOR
        End Get
        Set(ByVal Value As Boolean)
            M_INDADMINISTRADOR = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_DATULTIMOACESSO As Date

    Public Property DATULTIMOACESSO() As Date
        Get
            Return M_DATULTIMOACESSO
        End Get
        Set(ByVal Value As Date)
            M_DATULTIMOACESSO = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_DATBLOQUEIO As Date

    Public Property DATBLOQUEIO() As Date
        Get
            Return M_DATBLOQUEIO
        End Get
        Set(ByVal Value As Date)
            M_DATBLOQUEIO = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_DATTERMINOBLOQUEIO As Date

    Public Property DATTERMINOBLOQUEIO() As Date
        Get
            Return M_DATTERMINOBLOQUEIO
        End Get
        Set(ByVal Value As Date)
            M_DATTERMINOBLOQUEIO = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_INDMONITORAACESSO As Boolean

    Public Property INDMONITORAACESSO() As Boolean
        Get
            Return M_INDMONITORAACESSO
        End Get
        Set(ByVal Value As Boolean)
            M_INDMONITORAACESSO = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    ''' <summary>
    ''' LimpaVar resets this with Nothing, which for an Integer in Visual Basic is 0. No range is
    ''' enforced, so zero or negative values are stored as given.
    ''' </summary>
    Private M_QTDDIATROCASENHA As Integer

    Public Property QTDDIATROCASENHA() As Integer
        Get
            Return M_QTDDIATROCASENHA
        End Get
        Set(ByVal Value As Integer)
            M_QTDDIATROCASENHA = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_INDCONSULTAGLOBAL As Boolean

    Public Property INDCONSULTAGLOBAL() As Boolean
        Get
            Return M_INDCONSULTAGLOBAL
        End Get
        Set(ByVal Value As Boolean)
            M_INDCONSULTAGLOBAL = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_INDLIBERABLOQUEIO As Boolean

    Public Property INDLIBERABLOQUEIO() As Boolean
        Get
            Return M_INDLIBERABLOQUEIO
        End Get
        Set(ByVal Value As Boolean)
            M_INDLIBERABLOQUEIO = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_DATCTRINCLUSAO As Date

    Public Property DATCTRINCLUSAO() As Date
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As Date)
            M_DATCTRINCLUSAO = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_NOMCTRACESSO As String

    Public Property NOMCTRACESSO() As String
        Get
            Return M_NOMCTRACESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRACESSO = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_NOMCTRPROCESSO As String

    Public Property NOMCTRPROCESSO() As String
        Get
            Return M_NOMCTRPROCESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRPROCESSO = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_NOMIMPRESSORAPADRAO As String

    Public Property NOMIMPRESSORAPADRAO() As String
        Get
            Return M_NOMIMPRESSORAPADRAO
        End Get
        Set(ByVal Value As String)
            M_NOMIMPRESSORAPADRAO = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    ''' <summary>
    ''' Integer codes use 0 as their empty value (LimpaVar assigns Nothing, i.e. 0). No setter
    ''' checks that a code refers to an existing record.
    ''' </summary>
    Private M_CODFILIADO As Integer

    Public Property CODFILIADO() As Integer
        Get
            Return M_CODFILIADO
        End Get
        Set(ByVal Value As Integer)
            M_CODFILIADO = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_CODPERFILUSUARIO As Integer

    Public Property CODPERFILUSUARIO() As Integer
        Get
            Return M_CODPERFILUSUARIO
        End Get
        Set(ByVal Value As Integer)
            M_CODPERFILUSUARIO = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_CODFEDERACAO As Integer

    Public Property CODFEDERACAO() As Integer
        Get
            Return M_CODFEDERACAO
        End Get
        Set(ByVal Value As Integer)
            M_CODFEDERACAO = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_DSCTIPOUSUARIO As String

    Public Property DSCTIPOUSUARIO() As String
        Get
            Return M_DSCTIPOUSUARIO
        End Get
        Set(ByVal Value As String)
            M_DSCTIPOUSUARIO = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_CODATLETA As Integer

    Public Property CODATLETA() As Integer
        Get
            Return M_CODATLETA
        End Get
        Set(ByVal Value As Integer)
            M_CODATLETA = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_CODPROFISSIONALFILIADO As Integer

    Public Property CODPROFISSIONALFILIADO() As Integer
        Get
            Return M_CODPROFISSIONALFILIADO
        End Get
        Set(ByVal Value As Integer)
            M_CODPROFISSIONALFILIADO = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_CODOFICIAL As Integer

    Public Property CODOFICIAL() As Integer
        Get
            Return M_CODOFICIAL
        End Get
        Set(ByVal Value As Integer)
            M_CODOFICIAL = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    ''' <summary>
    ''' Kept as an ordinary String with no format or size check; whatever text the caller assigns is
    ''' held as is.
    ''' </summary>
    Private M_DSCDIGITALDEDO1 As String

    Public Property DSCDIGITALDEDO1() As String
        Get
            Return M_DSCDIGITALDEDO1
        End Get
        Set(ByVal Value As String)
            M_DSCDIGITALDEDO1 = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_DSCDIGITALDEDO2 As String

    Public Property DSCDIGITALDEDO2() As String
        Get
            Return M_DSCDIGITALDEDO2
        End Get
        Set(ByVal Value As String)
            M_DSCDIGITALDEDO2 = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    ''' <summary>
    ''' Same setter rule as the other Boolean properties: any assignment, even False onto False,
    ''' moves NoChange to Edit.
    ''' </summary>
    Private M_indfinanceiro As Boolean

    Public Property indfinanceiro() As Boolean
        Get
            Return M_indfinanceiro
        End Get
        Set(ByVal Value As Boolean)
            M_indfinanceiro = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_DATULTIMOACESSOAPLICATIVO As Date

    Public Property DATULTIMOACESSOAPLICATIVO() As Date
        Get
            Return M_DATULTIMOACESSOAPLICATIVO
        End Get
        Set(ByVal Value As Date)
            M_DATULTIMOACESSOAPLICATIVO = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_NOMARQUIVOAVATAR As String

    Public Property NOMARQUIVOAVATAR() As String
        Get
            Return M_NOMARQUIVOAVATAR
        End Get
        Set(ByVal Value As String)
            M_NOMARQUIVOAVATAR = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_INDPARTICIPAATA As Boolean

    Public Property INDPARTICIPAATA() As Boolean
        Get
            Return M_INDPARTICIPAATA
        End Get
        Set(ByVal Value As Boolean)
            M_INDPARTICIPAATA = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    Private M_CODLIGAESPORTIVA As Integer

    Public Property CODLIGAESPORTIVA() As Integer
        Get
            Return M_CODLIGAESPORTIVA
        End Get
        Set(ByVal Value As Integer)
            M_CODLIGAESPORTIVA = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    ''' <summary>
    ''' Writes the private fields directly rather than through the properties, so the per-setter
    ''' Edit rule is skipped during the reset. Status is set to Add only after every field is
    ''' cleared. A loader that then fills the properties keeps Add, because setters move only
    ''' NoChange to Edit, and must set Status to NoChange itself at the end, as
    ''' csVersaoesumula.AtualizaCampos does for its fields class.
    ''' </summary>
    Public Sub LimpaVar()

        M_CODUSUARIO = 0
        M_NOMUSUARIO = String.Empty
        M_DSCSENHA = String.Empty
        M_NOMACESSO = String.Empty
        M_DSCMOTIVOBLOQUEIO = String.Empty
        M_ENDEMAIL = String.Empty
        M_DATEXPIRACAOSENHA = Date.MinValue
        M_DATALTERASENHA = Date.MinValue
        M_INDBLOQUEIO = False
        M_INDADMINISTRADOR = False
        M_DATULTIMOACESSO = Date.MinValue
        M_DATBLOQUEIO = Date.MinValue
        M_DATTERMINOBLOQUEIO = Date.MinValue
        M_INDMONITORAACESSO = False
        M_QTDDIATROCASENHA = Nothing
        M_INDCONSULTAGLOBAL = False
        M_INDLIBERABLOQUEIO = False
        M_DATCTRINCLUSAO = Date.MinValue
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        M_NOMIMPRESSORAPADRAO = String.Empty
        M_CODFILIADO = Nothing
        M_CODPERFILUSUARIO = Nothing
        M_CODFEDERACAO = Nothing
        M_DSCTIPOUSUARIO = String.Empty
        M_CODATLETA = Nothing
        M_CODPROFISSIONALFILIADO = Nothing
        M_CODOFICIAL = Nothing
        M_DSCDIGITALDEDO1 = String.Empty
        M_DSCDIGITALDEDO2 = String.Empty
        M_indfinanceiro = False
        M_DATULTIMOACESSOAPLICATIVO = Date.MinValue
        M_NOMARQUIVOAVATAR = String.Empty
        M_INDPARTICIPAATA = False
        M_CODLIGAESPORTIVA = Nothing

        ' Set last so that a cleared object is treated as a new record, whatever Status it had
        ' before, including Delete.
        iStatus = enumDBStatus.Add

    End Sub

    ''' <summary>
    ''' Changes only Status. The field values, including PKCODUSUARIO, stay in place. Later property
    ''' assignments will not leave Delete, because only NoChange is moved to Edit. Only LimpaVar or
    ''' the Status setter changes it again.
    ''' </summary>
    Public Sub DeleteRecord()

        iStatus = enumDBStatus.Delete

    End Sub

End Class
