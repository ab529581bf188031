' Keeps the column values of a single match record in memory, with one MConfig.enumDBStatus flag
' that other code reads to decide what to do with the row. Each property setter writes its backing
' field and then, in a second step, promotes the shared flag from NoChange to Edit. LimpaVar
' resets every backing field to its default and sets Add, DeleteRecord sets Delete, and the Status
' setter writes any value directly. To load an existing row without it showing as edited, fill the
' fields through the properties first and assign Status = NoChange last. The flag only records
' which members were called; it is never derived from the field values.
Imports System.Data.SQLite

''' <summary>
''' Holds one match row as plain fields plus a status flag telling the saving code whether the row
''' is new, changed, unchanged or to be deleted. Every property setter follows the same
''' NoChange-to-Edit rule, so a new property must copy that line or its changes will not mark the
''' record.
''' </summary>
Public Class csJogoFields
    ''' <summary>
    ''' Never initialized here, so a new instance starts at the enum's zero value rather than Add.
    ''' Only LimpaVar, DeleteRecord, the Status setter and the property setters change it.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus
    ''' <summary>
    ''' Backing field for PKCODJOGO. It is the only field whose property name differs from its own,
    ''' so a search by column name will not find the property.
    ''' </summary>
    Private M_CODJOGO As Integer
    Private M_CODCOMPETICAO As Integer
    ''' <summary>
    ''' Stored as String rather than Integer. Until LimpaVar runs it is Nothing, and afterwards it
    ''' is String.Empty.
    ''' </summary>
    Private M_NUMJOGO As String
    Private M_CODLOCALCOMPETICAO As Integer
    ''' <summary>
    ''' Boolean flag fields like this one start as False and are cleared back to False. A stored
    ''' False therefore cannot be told apart from a value that was never set.
    ''' </summary>
    Private M_INDCANCELADO As Boolean
    ''' <summary>
    ''' A DateTime field, so it can never be Nothing. Whenever it has not been set it holds
    ''' DateTime.MinValue.
    ''' </summary>
    Private M_DATCTRINCLUSAO As DateTime
    Private M_NOMCTRACESSO As String
    Private M_NOMCTRPROCESSO As String
    ''' <summary>
    ''' The score fields for teams A and B are separate Integers, and no code here relates one to
    ''' the other.
    ''' </summary>
    Private M_QTDPLACAREQUIPEA As Integer
    Private M_QTDPLACAREQUIPEB As Integer
    Private M_DATJOGO As DateTime
    ''' <summary>
    ''' Team codes for side A and side B sit in separate fields. Nothing ties them to the team name
    ''' fields further down.
    ''' </summary>
    Private M_CODEQUIPEA As Integer
    Private M_CODEQUIPEB As Integer
    Private M_CODFEDERACAO As Integer
    Private M_NOMARQUIVOSUMULA As String
    Private M_DSCOBSERVACAO As String
    Private M_DATDOWNLOAD As DateTime
    Private M_CODUSUARIODOWNLOAD As Integer
    Private M_CODUSUARIOVALIDACAOEQUIPEA As Integer
    Private M_CODUSUARIOVALIDACAOEQUIPEB As Integer
    Private M_CODUSUARIOVALIDACAOOFICIAL As Integer
    Private M_DATTERMINO As DateTime
    Private M_INDRELATORIOFISICO As Boolean
    Private M_INDJOGOINICIADO As Boolean
    Private M_DATUPLOAD As DateTime
    Private M_CODUSUARIOUPLOAD As Integer
    Private M_NOMARQUIVORESUMO As String
    Private M_NOMARQUIVOLANCE As String
    Private M_INDWO As Boolean
    Private M_NOMEQUIPEA As String
    Private M_NOMEQUIPEB As String
    Private M_NUMCOLOCACAOA As Integer
    Private M_NUMCOLOCACAOB As Integer
    Private M_CODFASECOMPETICAO As Integer
    Private M_NOMARQUIVOBORDERO As String
    Private M_CODVERSAO As String
    Private M_CODTIMESAIDA As Integer
    Private M_INDJOGOONLINE As Boolean
    Private M_DSCRELATORIOASSISTENTE As String
    Private M_DSCMOTIVOACRESCIMOS As String
    Private M_NUMRODADA As Integer
    Private M_CODUSUARIOSUMULAWEB As Integer
    Private M_IMGUNIFORMEA As String
    Private M_IMGUNIFORMEB As String
    ''' <summary>
    ''' A second pair of scores, kept apart from QTDPLACAREQUIPEA and QTDPLACAREQUIPEB. No code here
    ''' copies values between the two pairs or compares them.
    ''' </summary>
    Private M_QTDPLACARSITEA As Integer
    Private M_QTDPLACARSITEB As Integer
    Private M_CODVERSAOBORDERO As String
    Private M_DATDOWNLOADBORDERO As DateTime
    Private M_CODUSUARIODOWNLOADBORDERO As Integer
    Private M_INDIGNORAPONTUACAO As Boolean
    Private M_DATUPLOADBORDERO As DateTime
    Private M_CODUSUARIOUPLOADBORDERO As Integer
    Private M_NOMARQUIVOPREVIABORDERO As String
    ''' <summary>
    ''' Last field declared. Any field added after it also needs a property setter that follows the
    ''' status rule and a reset line in LimpaVar.
    ''' </summary>
    Private M_CODCONFEDERACAO As Integer

    ''' <summary>
    ''' Assigns the status with no checks, and is the only way shown to return a record to NoChange.
    ''' Set it after filling the fields through the properties, because each of those assignments
    ''' turns NoChange into Edit.
    ''' </summary>
    Public Property Status() As MConfig.enumDBStatus
        Get
            ' Returns the stored flag as it is. Changing a field and then changing it back still
            ' reads Edit, because nothing compares values.
            Return iStatus
        End Get
        Set(ByVal Value As MConfig.enumDBStatus)
            ' Any value of the enum can be assigned here, including Add or Delete. This setter
            ' does not apply the NoChange-to-Edit rule to itself.
            iStatus = Value
        End Set
    End Property

    ''' <summary>
    ''' Changing the key also marks the record as edited, just like any other field.
    ''' </summary>
    Public Property PKCODJOGO() As Integer
        Get
            ' The getter has no side effects, so reading the key never changes the status.
            Return M_CODJOGO
        End Get
        Set(ByVal Value As Integer)
            ' The field is written before the status test, so the new value is kept whatever the
            ' status is, Add and Delete included.
            M_CODJOGO = Value
            ' Only NoChange moves to Edit. Add and Delete are kept, so editing a new record still
            ' leaves it as Add and editing a deleted one leaves it as Delete. The old value is not
            ' compared, so assigning the same value again still yields Edit.
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property


    ''' <summary>
    ''' Same pattern as PKCODJOGO: write the field, then promote NoChange to Edit.
    ''' </summary>
    Public Property CODCOMPETICAO() As Integer
        Get
            Return M_CODCOMPETICAO
        End Get
        Set(ByVal Value As Integer)
            ' Example: a loaded record set to NoChange gets CODCOMPETICAO = 5 and reads Edit. A
            ' second assignment leaves it at Edit, because the test only fires on NoChange.
            M_CODCOMPETICAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NUMJOGO() As String
        Get
            Return M_NUMJOGO
        End Get
        Set(ByVal Value As String)
            ' The string is stored without trimming or checks, so Nothing, an empty string and
            ' spaces are all kept exactly as passed.
            M_NUMJOGO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODLOCALCOMPETICAO() As Integer
        Get
            Return M_CODLOCALCOMPETICAO
        End Get
        Set(ByVal Value As Integer)
            ' Assigning 0 counts as a change too. On a NoChange record it yields Edit even though
            ' 0 matches the cleared default.
            M_CODLOCALCOMPETICAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property INDCANCELADO() As Boolean
        Get
            Return M_INDCANCELADO
        End Get
        Set(ByVal Value As Boolean)
            ' Assigning False to a NoChange record still marks it Edit, even though False is the
            ' field's default.
            M_INDCANCELADO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATCTRINCLUSAO() As DateTime
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As DateTime)
            ' The DateTime is stored as passed, with its Kind unchanged. No conversion between
            ' local and universal time happens here.
            M_DATCTRINCLUSAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMCTRACESSO() As String
        Get
            Return M_NOMCTRACESSO
        End Get
        Set(ByVal Value As String)
            ' Written like any other field. Nothing here fills it in automatically when the record
            ' changes.
            M_NOMCTRACESSO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMCTRPROCESSO() As String
        Get
            Return M_NOMCTRPROCESSO
        End Get
        Set(ByVal Value As String)
            ' Same setter pattern; the value is stored as given, Nothing included.
            M_NOMCTRPROCESSO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    ''' <summary>
    ''' After LimpaVar this reads 0, which cannot be told apart from a real score of zero.
    ''' </summary>
    Public Property QTDPLACAREQUIPEA() As Integer
        Get
            Return M_QTDPLACAREQUIPEA
        End Get
        Set(ByVal Value As Integer)
            ' No range check, so negative values are stored as given.
            M_QTDPLACAREQUIPEA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property QTDPLACAREQUIPEB() As Integer
        Get
            Return M_QTDPLACAREQUIPEB
        End Get
        Set(ByVal Value As Integer)
            ' Independent of QTDPLACAREQUIPEA. Setting one score does not touch the other.
            M_QTDPLACAREQUIPEB = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    ''' <summary>
    ''' DateTime cannot hold Nothing, so a cleared record reads DateTime.MinValue (year 1). Code
    ''' that needs to detect "no date" has to test for that value.
    ''' </summary>
    Public Property DATJOGO() As DateTime
        Get
            Return M_DATJOGO
        End Get
        Set(ByVal Value As DateTime)
            ' Assigning DateTime.MinValue stores the same value a cleared record holds, but on a
            ' NoChange record it still marks Edit.
            M_DATJOGO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODEQUIPEA() As Integer
        Get
            Return M_CODEQUIPEA
        End Get
        Set(ByVal Value As Integer)
            ' The setter does not look at CODEQUIPEB, so both sides can end up holding the same
            ' code.
            M_CODEQUIPEA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODEQUIPEB() As Integer
        Get
            Return M_CODEQUIPEB
        End Get
        Set(ByVal Value As Integer)
            ' Mirrors CODEQUIPEA for side B, with the same status rule.
            M_CODEQUIPEB = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODFEDERACAO() As Integer
        Get
            Return M_CODFEDERACAO
        End Get
        Set(ByVal Value As Integer)
            ' Stored without looking at CODCONFEDERACAO. The two codes are set separately.
            M_CODFEDERACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMARQUIVOSUMULA() As String
        Get
            Return M_NOMARQUIVOSUMULA
        End Get
        Set(ByVal Value As String)
            ' The file name is stored as text only. Nothing here opens the file or checks that it
            ' exists.
            M_NOMARQUIVOSUMULA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DSCOBSERVACAO() As String
        Get
            Return M_DSCOBSERVACAO
        End Get
        Set(ByVal Value As String)
            ' Free text with no length limit imposed here.
            M_DSCOBSERVACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATDOWNLOAD() As DateTime
        Get
            Return M_DATDOWNLOAD
        End Get
        Set(ByVal Value As DateTime)
            ' Download date and download user are separate properties, and setting one does not
            ' fill the other.
            M_DATDOWNLOAD = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODUSUARIODOWNLOAD() As Integer
        Get
            Return M_CODUSUARIODOWNLOAD
        End Get
        Set(ByVal Value As Integer)
            ' A user code of 0 is stored as given, the same value LimpaVar leaves behind.
            M_CODUSUARIODOWNLOAD = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODUSUARIOVALIDACAOEQUIPEA() As Integer
        Get
            Return M_CODUSUARIOVALIDACAOEQUIPEA
        End Get
        Set(ByVal Value As Integer)
            ' The three validation user fields, for side A, side B and the official, are set
            ' independently. No order between them is enforced here.
            M_CODUSUARIOVALIDACAOEQUIPEA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODUSUARIOVALIDACAOEQUIPEB() As Integer
        Get
            Return M_CODUSUARIOVALIDACAOEQUIPEB
        End Get
        Set(ByVal Value As Integer)
            ' Same pattern as the side A validation user.
            M_CODUSUARIOVALIDACAOEQUIPEB = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODUSUARIOVALIDACAOOFICIAL() As Integer
        Get
            Return M_CODUSUARIOVALIDACAOOFICIAL
        End Get
        Set(ByVal Value As Integer)
            ' Stored as given, like the other validation user codes.
            M_CODUSUARIOVALIDACAOOFICIAL = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATTERMINO() As DateTime
        Get
            Return M_DATTERMINO
        End Get
        Set(ByVal Value As DateTime)
            ' No check against DATJOGO, so an end time earlier than the match date is accepted.
            M_DATTERMINO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property INDRELATORIOFISICO() As Boolean
        Get
            Return M_INDRELATORIOFISICO
        End Get
        Set(ByVal Value As Boolean)
            ' Boolean flag, with the same rule that False on a NoChange record still yields Edit.
            M_INDRELATORIOFISICO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property INDJOGOINICIADO() As Boolean
        Get
            Return M_INDJOGOINICIADO
        End Get
        Set(ByVal Value As Boolean)
            ' Setting this flag does not change any other field, such as DATJOGO or DATTERMINO.
            M_INDJOGOINICIADO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATUPLOAD() As DateTime
        Get
            Return M_DATUPLOAD
        End Get
        Set(ByVal Value As DateTime)
            ' Upload date and upload user are separate properties, and this setter fills only the
            ' date.
            M_DATUPLOAD = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODUSUARIOUPLOAD() As Integer
        Get
            Return M_CODUSUARIOUPLOAD
        End Get
        Set(ByVal Value As Integer)
            ' Stored as given, 0 included.
            M_CODUSUARIOUPLOAD = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMARQUIVORESUMO() As String
        Get
            Return M_NOMARQUIVORESUMO
        End Get
        Set(ByVal Value As String)
            ' Only the name is held. Any file content stays outside this class.
            M_NOMARQUIVORESUMO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMARQUIVOLANCE() As String
        Get
            Return M_NOMARQUIVOLANCE
        End Get
        Set(ByVal Value As String)
            ' Same setter pattern as the other file name fields.
            M_NOMARQUIVOLANCE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property INDWO() As Boolean
        Get
            Return M_INDWO
        End Get
        Set(ByVal Value As Boolean)
            ' Setting this flag leaves the score fields untouched. Any link between the two is
            ' left to other code.
            M_INDWO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMEQUIPEA() As String
        Get
            Return M_NOMEQUIPEA
        End Get
        Set(ByVal Value As String)
            ' The team name is stored on its own and is not looked up from CODEQUIPEA.
            M_NOMEQUIPEA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMEQUIPEB() As String
        Get
            Return M_NOMEQUIPEB
        End Get
        Set(ByVal Value As String)
            ' Side B counterpart of NOMEQUIPEA, with the same rule.
            M_NOMEQUIPEB = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NUMCOLOCACAOA() As Integer
        Get
            Return M_NUMCOLOCACAOA
        End Get
        Set(ByVal Value As Integer)
            ' Placement values are stored without range checks.
            M_NUMCOLOCACAOA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NUMCOLOCACAOB() As Integer
        Get
            Return M_NUMCOLOCACAOB
        End Get
        Set(ByVal Value As Integer)
            ' Independent of NUMCOLOCACAOA.
            M_NUMCOLOCACAOB = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODFASECOMPETICAO() As Integer
        Get
            Return M_CODFASECOMPETICAO
        End Get
        Set(ByVal Value As Integer)
            ' Stored as given; 0 is the cleared value.
            M_CODFASECOMPETICAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMARQUIVOBORDERO() As String
        Get
            Return M_NOMARQUIVOBORDERO
        End Get
        Set(ByVal Value As String)
            ' Same setter pattern as the other file name fields.
            M_NOMARQUIVOBORDERO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODVERSAO() As String
        Get
            Return M_CODVERSAO
        End Get
        Set(ByVal Value As String)
            ' A String code: LimpaVar leaves it as String.Empty, while a never-cleared instance
            ' holds Nothing.
            M_CODVERSAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODTIMESAIDA() As Integer
        Get
            Return M_CODTIMESAIDA
        End Get
        Set(ByVal Value As Integer)
            ' Stored as an Integer code and not checked against CODEQUIPEA or CODEQUIPEB.
            M_CODTIMESAIDA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property INDJOGOONLINE() As Boolean
        Get
            Return M_INDJOGOONLINE
        End Get
        Set(ByVal Value As Boolean)
            ' Boolean flag with the usual status rule.
            M_INDJOGOONLINE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DSCRELATORIOASSISTENTE() As String
        Get
            Return M_DSCRELATORIOASSISTENTE
        End Get
        Set(ByVal Value As String)
            ' Free text, stored as given.
            M_DSCRELATORIOASSISTENTE = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DSCMOTIVOACRESCIMOS() As String
        Get
            Return M_DSCMOTIVOACRESCIMOS
        End Get
        Set(ByVal Value As String)
            ' Free text, stored as given.
            M_DSCMOTIVOACRESCIMOS = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NUMRODADA() As Integer
        Get
            Return M_NUMRODADA
        End Get
        Set(ByVal Value As Integer)
            ' Stored as given; 0 is the cleared value.
            M_NUMRODADA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODUSUARIOSUMULAWEB() As Integer
        Get
            Return M_CODUSUARIOSUMULAWEB
        End Get
        Set(ByVal Value As Integer)
            ' Stored as given, with the usual status rule.
            M_CODUSUARIOSUMULAWEB = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property IMGUNIFORMEA() As String
        Get
            Return M_IMGUNIFORMEA
        End Get
        Set(ByVal Value As String)
            ' Held as a String. No image is loaded or checked here.
            M_IMGUNIFORMEA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property IMGUNIFORMEB() As String
        Get
            Return M_IMGUNIFORMEB
        End Get
        Set(ByVal Value As String)
            ' Side B counterpart of IMGUNIFORMEA.
            M_IMGUNIFORMEB = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property QTDPLACARSITEA() As Integer
        Get
            Return M_QTDPLACARSITEA
        End Get
        Set(ByVal Value As Integer)
            ' Changing this score does not update QTDPLACAREQUIPEA.
            M_QTDPLACARSITEA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property QTDPLACARSITEB() As Integer
        Get
            Return M_QTDPLACARSITEB
        End Get
        Set(ByVal Value As Integer)
            ' Changing this score does not update QTDPLACAREQUIPEB.
            M_QTDPLACARSITEB = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODVERSAOBORDERO() As String
        Get
            Return M_CODVERSAOBORDERO
        End Get
        Set(ByVal Value As String)
            ' Kept separate from CODVERSAO, and neither value is derived from the other.
            M_CODVERSAOBORDERO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATDOWNLOADBORDERO() As DateTime
        Get
            Return M_DATDOWNLOADBORDERO
        End Get
        Set(ByVal Value As DateTime)
            ' Kept apart from DATDOWNLOAD, and each is set on its own.
            M_DATDOWNLOADBORDERO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODUSUARIODOWNLOADBORDERO() As Integer
        Get
            Return M_CODUSUARIODOWNLOADBORDERO
        End Get
        Set(ByVal Value As Integer)
            ' Kept apart from CODUSUARIODOWNLOAD.
            M_CODUSUARIODOWNLOADBORDERO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property INDIGNORAPONTUACAO() As Boolean
        Get
            Return M_INDIGNORAPONTUACAO
        End Get
        Set(ByVal Value As Boolean)
            ' Boolean flag, stored as given, with the usual status rule.
            M_INDIGNORAPONTUACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATUPLOADBORDERO() As DateTime
        Get
            Return M_DATUPLOADBORDERO
        End Get
        Set(ByVal Value As DateTime)
            ' Kept apart from DATUPLOAD.
            M_DATUPLOADBORDERO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODUSUARIOUPLOADBORDERO() As Integer
        Get
            Return M_CODUSUARIOUPLOADBORDERO
        End Get
        Set(ByVal Value As Integer)
            ' Kept apart from CODUSUARIOUPLOAD.
            M_CODUSUARIOUPLOADBORDERO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMARQUIVOPREVIABORDERO() As String
        Get
            Return M_NOMARQUIVOPREVIABORDERO
        End Get
        Set(ByVal Value As String)
            ' Same setter pattern as the other file name fields.
            M_NOMARQUIVOPREVIABORDERO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODCONFEDERACAO() As Integer
        Get
            Return M_CODCONFEDERACAO
        End Get
        Set(ByVal Value As Integer)
            ' Last property. Any property added after it must keep the two-step setter.
            M_CODCONFEDERACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property


    ''' <summary>
    ''' Resets every field and marks the record as Add. It writes the backing fields directly, so no
    ''' setter runs and none of these assignments touches the status. It also undoes DeleteRecord,
    ''' since the status ends as Add whatever it was before.
    ''' </summary>
    Public Sub LimpaVar()
        ' Nothing on a value type gives that type's default: 0 for Integer, False for Boolean,
        ' DateTime.MinValue for DateTime. A cleared code of 0 therefore looks the same as a real
        ' code 0.
        M_CODJOGO = Nothing
        ' Because these lines write fields directly, calling LimpaVar on a NoChange record never
        ' passes through Edit on the way to Add.
        M_CODCOMPETICAO = Nothing
        ' Strings get String.Empty rather than Nothing. An instance that was never cleared still
        ' holds Nothing in every string field, so callers can meet either value.
        M_NUMJOGO = String.Empty
        M_CODLOCALCOMPETICAO = Nothing
        ' A Boolean cleared with Nothing becomes False.
        M_INDCANCELADO = Nothing
        ' A DateTime cleared with Nothing becomes DateTime.MinValue, the value a caller must test
        ' for to detect "no date".
        M_DATCTRINCLUSAO = Nothing
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        ' Example: after LimpaVar, QTDPLACAREQUIPEA and QTDPLACAREQUIPEB both read 0, which looks
        ' like a 0–0 score.
        M_QTDPLACAREQUIPEA = Nothing
        M_QTDPLACAREQUIPEB = Nothing
        M_DATJOGO = Nothing
        M_CODEQUIPEA = Nothing
        M_CODEQUIPEB = Nothing
        M_CODFEDERACAO = Nothing
        M_NOMARQUIVOSUMULA = String.Empty
        M_DSCOBSERVACAO = String.Empty
        M_DATDOWNLOAD = Nothing
        M_CODUSUARIODOWNLOAD = Nothing
        M_CODUSUARIOVALIDACAOEQUIPEA = Nothing
        M_CODUSUARIOVALIDACAOEQUIPEB = Nothing
        M_CODUSUARIOVALIDACAOOFICIAL = Nothing
        M_DATTERMINO = Nothing
        M_INDRELATORIOFISICO = Nothing
        M_INDJOGOINICIADO = Nothing
        M_DATUPLOAD = Nothing
        M_CODUSUARIOUPLOAD = Nothing
        M_NOMARQUIVORESUMO = String.Empty
        M_NOMARQUIVOLANCE = String.Empty
        M_INDWO = Nothing
        M_NOMEQUIPEA = String.Empty
        M_NOMEQUIPEB = String.Empty
        M_NUMCOLOCACAOA = Nothing
        M_NUMCOLOCACAOB = Nothing
        M_CODFASECOMPETICAO = Nothing
        M_NOMARQUIVOBORDERO = String.Empty
        ' Cleared to String.Empty, as is every String field in this method.
        M_CODVERSAO = String.Empty
        M_CODTIMESAIDA = Nothing
        M_INDJOGOONLINE = Nothing
        M_DSCRELATORIOASSISTENTE = String.Empty
        M_DSCMOTIVOACRESCIMOS = String.Empty
        M_NUMRODADA = Nothing
        M_CODUSUARIOSUMULAWEB = Nothing
        M_IMGUNIFORMEA = String.Empty
        M_IMGUNIFORMEB = String.Empty
        M_QTDPLACARSITEA = Nothing
        M_QTDPLACARSITEB = Nothing
        M_CODVERSAOBORDERO = String.Empty
        M_DATDOWNLOADBORDERO = Nothing
        M_CODUSUARIODOWNLOADBORDERO = Nothing
        M_INDIGNORAPONTUACAO = Nothing
        M_DATUPLOADBORDERO = Nothing
        M_CODUSUARIOUPLOADBORDERO = Nothing
        M_NOMARQUIVOPREVIABORDERO = String.Empty
        ' Last field reset. A field added to the class but missing here would keep its old value
        ' when the instance is reused.
        M_CODCONFEDERACAO = Nothing
        ' Set after all the fields, so it overrides whatever status the record had, including Edit
        ' and Delete.
        iStatus = MConfig.enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Only marks the record; nothing is removed here. Later property assignments keep Delete
    ''' because the setters only move NoChange to Edit. LimpaVar or the Status setter will replace
    ''' it.
    ''' </summary>
    Public Sub DeleteRecord()
        ' Overwrites any status, Add and Edit included. A record that was Add therefore reads
        ' Delete, and the flag no longer shows that the row was new.
        iStatus = MConfig.enumDBStatus.Delete
    End Sub

End Class
