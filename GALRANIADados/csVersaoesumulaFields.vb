Imports MConfig

Public Class csVersaoesumulaFields
    Inherits Object

    ''' <summary>
    ''' Read by Submit: NoChange is skipped, Add inserts, Edit updates, Delete deletes, and
    ''' afterwards Submit sets it to NoChange.
    ''' </summary>
    Private iStatus As enumDBStatus

    Public Property Status() As enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal value As enumDBStatus)
            iStatus = value
        End Set
    End Property


    Private M_CODVERSAOESUMULA As Integer

    ''' <summary>
    ''' Key used in the WHERE clause for UPDATE and DELETE. Submit also assigns it after an INSERT;
    ''' because Status is Add then, that assignment does not turn the record into Edit.
    ''' </summary>
    Public Property PKCODVERSAOESUMULA() As Integer
        Get
            Return M_CODVERSAOESUMULA
        End Get
        Set(ByVal Value As Integer)
            M_CODVERSAOESUMULA = Value

            ' No value comparison takes place: after a load sets NoChange, even reassigning the
            ' same value triggers an UPDATE on the next Submit.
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

    Private M_NUMVERSAOESUMULA As String

    Public Property NUMVERSAOESUMULA() As String
        Get
            Return M_NUMVERSAOESUMULA
        End Get
        Set(ByVal Value As String)
            M_NUMVERSAOESUMULA = Value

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

    Private M_DSCOBSERVACAO As String

    Public Property DSCOBSERVACAO() As String
        Get
            Return M_DSCOBSERVACAO
        End Get
        Set(ByVal Value As String)
            M_DSCOBSERVACAO = Value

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

    Private M_NOMARQUIVOATUALIZACAO As String

    Public Property NOMARQUIVOATUALIZACAO() As String
        Get
            Return M_NOMARQUIVOATUALIZACAO
        End Get
        Set(ByVal Value As String)
            M_NOMARQUIVOATUALIZACAO = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    ''' <summary>
    ''' 0 is the empty value here. Submit sends 0 as NULL and AtualizaCampos reads NULL back as 0.
    ''' </summary>
    Private M_codfederacao As Integer

    Public Property codfederacao() As Integer
        Get
            Return M_codfederacao
        End Get
        Set(ByVal Value As Integer)
            M_codfederacao = Value

            If iStatus = enumDBStatus.NoChange Then

                iStatus = enumDBStatus.Edit

            End If
        End Set
    End Property

    ''' <summary>
    ''' Clears through the private fields, so no setter logic runs, then sets Add. AtualizaCampos
    ''' calls this before each row and finally sets NoChange.
    ''' </summary>
    Public Sub LimpaVar()

        M_CODVERSAOESUMULA = 0
        M_DATCTRINCLUSAO = Date.MinValue
        M_NUMVERSAOESUMULA = String.Empty
        M_NOMCTRACESSO = String.Empty
        M_DSCOBSERVACAO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        M_NOMARQUIVOATUALIZACAO = String.Empty
        M_codfederacao = Nothing

        iStatus = enumDBStatus.Add

    End Sub

    ''' <summary>
    ''' Only the Status changes. Submit deletes by PKCODVERSAOESUMULA, so the key must already be
    ''' set, for example by GetDetail.
    ''' </summary>
    Public Sub DeleteRecord()

        iStatus = enumDBStatus.Delete

    End Sub

End Class
