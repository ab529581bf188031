' Holds one athlete record's column values in memory, together with a status flag that tells the
' data layer what to do with the record when it is saved. Each property setter stores its value in
' a private backing field. If the record is currently marked NoChange, the setter also promotes it
' to Edit; a record already marked Add, Edit or Delete keeps that mark. LimpaVar blanks every
' field and marks the record Add, DeleteRecord marks it Delete, and Status can be overwritten
' directly. A loader that fills the properties and then sets Status to NoChange leaves a record
' whose later changes are detected.
Imports DBAccess

Public Class csAtletaFields
    ''' <summary>
    ''' Backing field for Status. Until something assigns it, it holds the enum's default value. The
    ''' setters only ever compare it against NoChange, so any other value stops them from changing
    ''' it.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus
    ''' <summary>
    ''' Assigning Status bypasses every transition rule, and it is the only way here to put a record
    ''' back to NoChange, for example after it has been read or saved. Order matters: setting
    ''' NoChange before filling the properties turns the record into Edit at the first assignment,
    ''' while setting it afterwards leaves it clean.
    ''' </summary>
    Public Property Status As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(value As MConfig.enumDBStatus)
            iStatus = value
        End Set
    End Property

    Private M_CODATLETA As Integer
    ''' <summary>
    ''' The key is writable like any other column, and changing it marks the record edited exactly
    ''' as a plain data field would.
    ''' </summary>
    Public Property PKCODATLETA As Integer
        Get
            Return M_CODATLETA
        End Get
        Set(value As Integer)
            M_CODATLETA = value
            ' The status moves only from NoChange to Edit. With Status NoChange, assigning 5 here
            ' makes it Edit; with Add it stays Add, so a new record is still treated as new; with
            ' Delete it stays Delete. No comparison with the old value is made, so assigning the
            ' value the field already holds still marks the record Edit. Every setter below
            ' follows this same rule.
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_CODREGISTROFMB As Integer
    ''' <summary>
    ''' An Integer code, so a reset or never-assigned value reads 0, which callers cannot tell apart
    ''' from a real code 0.
    ''' </summary>
    Public Property CODREGISTROFMB As Integer
        Get
            Return M_CODREGISTROFMB
        End Get
        Set(value As Integer)
            M_CODREGISTROFMB = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_CODREGISTROCBB As String
    ''' <summary>
    ''' Unlike the registration code just above, this one is a String. After LimpaVar it holds an
    ''' empty string rather than zero, and before any reset it holds Nothing.
    ''' </summary>
    Public Property CODREGISTROCBB As String
        Get
            Return M_CODREGISTROCBB
        End Get
        Set(value As String)
            M_CODREGISTROCBB = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_DATINICIOINSCRICAO As Date
    ''' <summary>
    ''' Date is a value type, so an unset or reset date holds Date's default value rather than being
    ''' absent. Code that reads this property must treat that default as meaning "not filled"; the
    ''' same applies to every Date property in the class.
    ''' </summary>
    Public Property DATINICIOINSCRICAO As Date
        Get
            Return M_DATINICIOINSCRICAO
        End Get
        Set(value As Date)
            M_DATINICIOINSCRICAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_DATTERMINOINSCRICAO As Date
    Public Property DATTERMINOINSCRICAO As Date
        Get
            Return M_DATTERMINOINSCRICAO
        End Get
        Set(value As Date)
            M_DATTERMINOINSCRICAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_INDAPROVADO As Boolean
    ''' <summary>
    ''' Boolean flags have no third state. After LimpaVar they read False, which cannot be told
    ''' apart from an explicit No; this holds for every Boolean property here.
    ''' </summary>
    Public Property INDAPROVADO As Boolean
        Get
            Return M_INDAPROVADO
        End Get
        Set(value As Boolean)
            M_INDAPROVADO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_NOMATLETA As String
    Public Property NOMATLETA As String
        Get
            Return M_NOMATLETA
        End Get
        Set(value As String)
            M_NOMATLETA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_NOMAPELIDOATLETA As String
    Public Property NOMAPELIDOATLETA As String
        Get
            Return M_NOMAPELIDOATLETA
        End Get
        Set(value As String)
            M_NOMAPELIDOATLETA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_DATNASCIMENTO As Date
    Public Property DATNASCIMENTO As Date
        Get
            Return M_DATNASCIMENTO
        End Get
        Set(value As Date)
            M_DATNASCIMENTO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_INDMASCULINOFEMININO As Boolean
    ''' <summary>
    ''' Kept as a single Boolean, so it carries exactly two values and reads False after LimpaVar.
    ''' </summary>
    Public Property INDMASCULINOFEMININO As Boolean
        Get
            Return M_INDMASCULINOFEMININO
        End Get
        Set(value As Boolean)
            M_INDMASCULINOFEMININO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_CODFILIADO As Integer
    ''' <summary>
    ''' An Integer like the key, reset to 0 by LimpaVar.
    ''' </summary>
    Public Property CODFILIADO As Integer
        Get
            Return M_CODFILIADO
        End Get
        Set(value As Integer)
            M_CODFILIADO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_NUMREGISTROGERAL As String
    Public Property NUMREGISTROGERAL As String
        Get
            Return M_NUMREGISTROGERAL
        End Get
        Set(value As String)
            M_NUMREGISTROGERAL = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_NUMCPF As String
    ''' <summary>
    ''' Stored as free text with no format checks. Whatever string is assigned, including Nothing or
    ''' an empty string, is kept as is and marks a NoChange record Edit.
    ''' </summary>
    Public Property NUMCPF As String
        Get
            Return M_NUMCPF
        End Get
        Set(value As String)
            M_NUMCPF = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_NUMCERTIDAONASCIMENTO As String
    Public Property NUMCERTIDAONASCIMENTO As String
        Get
            Return M_NUMCERTIDAONASCIMENTO
        End Get
        Set(value As String)
            M_NUMCERTIDAONASCIMENTO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_DSCENDERECO As String
    Public Property DSCENDERECO As String
        Get
            Return M_DSCENDERECO
        End Get
        Set(value As String)
            M_DSCENDERECO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_NOMPAI As String
    Public Property NOMPAI As String
        Get
            Return M_NOMPAI
        End Get
        Set(value As String)
            M_NOMPAI = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_NOMMAE As String
    Public Property NOMMAE As String
        Get
            Return M_NOMMAE
        End Get
        Set(value As String)
            M_NOMMAE = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_NUMTELEFONE As String
    Public Property NUMTELEFONE As String
        Get
            Return M_NUMTELEFONE
        End Get
        Set(value As String)
            M_NUMTELEFONE = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_DSCEMAIL As String
    Public Property DSCEMAIL As String
        Get
            Return M_DSCEMAIL
        End Get
        Set(value As String)
            M_DSCEMAIL = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_DATCTRINCLUSAO As Date
    ''' <summary>
    ''' This goes through the same setter rule as the user-entered fields. Stamping it on a NoChange
    ''' record therefore marks the record Edit just like any other change.
    ''' </summary>
    Public Property DATCTRINCLUSAO As Date
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(value As Date)
            M_DATCTRINCLUSAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_NOMCTRACESSO As String
    Public Property NOMCTRACESSO As String
        Get
            Return M_NOMCTRACESSO
        End Get
        Set(value As String)
            M_NOMCTRACESSO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_ESTADOCIVIL As String
    Public Property ESTADOCIVIL As String
        Get
            Return M_ESTADOCIVIL
        End Get
        Set(value As String)
            M_ESTADOCIVIL = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_ALTURAATLETA As Decimal
    ''' <summary>
    ''' Decimal keeps fractional values, for example 1.85 stays 1.85, and LimpaVar resets it to 0.
    ''' </summary>
    Public Property ALTURAATLETA As Decimal
        Get
            Return M_ALTURAATLETA
        End Get
        Set(value As Decimal)
            M_ALTURAATLETA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_PESOATLETA As Integer
    ''' <summary>
    ''' Unlike the height, this is an Integer and holds whole numbers only; it resets to 0.
    ''' </summary>
    Public Property PESOATLETA As Integer
        Get
            Return M_PESOATLETA
        End Get
        Set(value As Integer)
            M_PESOATLETA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_ESCOLARIDADEATLETA As String
    Public Property ESCOLARIDADEATLETA As String
        Get
            Return M_ESCOLARIDADEATLETA
        End Get
        Set(value As String)
            M_ESCOLARIDADEATLETA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_NUMCELULAR As String
    Public Property NUMCELULAR As String
        Get
            Return M_NUMCELULAR
        End Get
        Set(value As String)
            M_NUMCELULAR = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_INDREVALIDACAO As Boolean
    Public Property INDREVALIDACAO As Boolean
        Get
            Return M_INDREVALIDACAO
        End Get
        Set(value As Boolean)
            M_INDREVALIDACAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_IMGFOTO As String
    ''' <summary>
    ''' Held as a String, and reset to an empty string by LimpaVar, like the other text fields.
    ''' </summary>
    Public Property IMGFOTO As String
        Get
            Return M_IMGFOTO
        End Get
        Set(value As String)
            M_IMGFOTO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_DATREVALIDACAO As Date
    ''' <summary>
    ''' Separate from the INDREVALIDACAO flag. Nothing here links the two, so setting the flag does
    ''' not fill this date and resetting one does not touch the other.
    ''' </summary>
    Public Property DATREVALIDACAO As Date
        Get
            Return M_DATREVALIDACAO
        End Get
        Set(value As Date)
            M_DATREVALIDACAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_DSCENDERECOPAI As String
    Public Property DSCENDERECOPAI As String
        Get
            Return M_DSCENDERECOPAI
        End Get
        Set(value As String)
            M_DSCENDERECOPAI = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_DSCENDERECOMAE As String
    Public Property DSCENDERECOMAE As String
        Get
            Return M_DSCENDERECOMAE
        End Get
        Set(value As String)
            M_DSCENDERECOMAE = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_NUMCPFPAI As String
    Public Property NUMCPFPAI As String
        Get
            Return M_NUMCPFPAI
        End Get
        Set(value As String)
            M_NUMCPFPAI = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_NUMCPFMAE As String
    Public Property NUMCPFMAE As String
        Get
            Return M_NUMCPFMAE
        End Get
        Set(value As String)
            M_NUMCPFMAE = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_DSCEMAILPAI As String
    Public Property DSCEMAILPAI As String
        Get
            Return M_DSCEMAILPAI
        End Get
        Set(value As String)
            M_DSCEMAILPAI = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_DSCEMAILMAE As String
    Public Property DSCEMAILMAE As String
        Get
            Return M_DSCEMAILMAE
        End Get
        Set(value As String)
            M_DSCEMAILMAE = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_NUMTELEFONEPAI As String
    Public Property NUMTELEFONEPAI As String
        Get
            Return M_NUMTELEFONEPAI
        End Get
        Set(value As String)
            M_NUMTELEFONEPAI = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_NUMTELEFONEMAE As String
    Public Property NUMTELEFONEMAE As String
        Get
            Return M_NUMTELEFONEMAE
        End Get
        Set(value As String)
            M_NUMTELEFONEMAE = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_PERIODOINSCRICAO As Integer
    ''' <summary>
    ''' An Integer whose reset value is 0.
    ''' </summary>
    Public Property PERIODOINSCRICAO As Integer
        Get
            Return M_PERIODOINSCRICAO
        End Get
        Set(value As Integer)
            M_PERIODOINSCRICAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_INDATIVO As Boolean
    ''' <summary>
    ''' INDATIVO and DSCMOTIVOINATIVO are independent fields. Setting the flag neither requires nor
    ''' clears the reason text, so keeping them consistent is left to the callers.
    ''' </summary>
    Public Property INDATIVO As Boolean
        Get
            Return M_INDATIVO
        End Get
        Set(value As Boolean)
            M_INDATIVO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_DSCMOTIVOINATIVO As String
    ''' <summary>
    ''' Plain text that is kept even after INDATIVO changes. Callers that reactivate a record must
    ''' clear it themselves if they want it empty.
    ''' </summary>
    Public Property DSCMOTIVOINATIVO As String
        Get
            Return M_DSCMOTIVOINATIVO
        End Get
        Set(value As String)
            M_DSCMOTIVOINATIVO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_NUMCAMISA As Integer
    ''' <summary>
    ''' An Integer, so after LimpaVar it reads 0, the same as an explicit number 0.
    ''' </summary>
    Public Property NUMCAMISA As Integer
        Get
            Return M_NUMCAMISA
        End Get
        Set(value As Integer)
            M_NUMCAMISA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_INDSUSPENSO As Boolean
    ''' <summary>
    ''' An independent Boolean like INDATIVO. Nothing here prevents a record from being both
    ''' suspended and active at once.
    ''' </summary>
    Public Property INDSUSPENSO As Boolean
        Get
            Return M_INDSUSPENSO
        End Get
        Set(value As Boolean)
            M_INDSUSPENSO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_DSCNATURALIDADE As String
    Public Property DSCNATURALIDADE As String
        Get
            Return M_DSCNATURALIDADE
        End Get
        Set(value As String)
            M_DSCNATURALIDADE = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_ENVERGADURAATLETA As Decimal
    ''' <summary>
    ''' Decimal like the height, so fractional values survive; it resets to 0.
    ''' </summary>
    Public Property ENVERGADURAATLETA As Decimal
        Get
            Return M_ENVERGADURAATLETA
        End Get
        Set(value As Decimal)
            M_ENVERGADURAATLETA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_CODEXTERNO As Integer
    ''' <summary>
    ''' An Integer reset to 0, indistinguishable from a real code of 0.
    ''' </summary>
    Public Property CODEXTERNO As Integer
        Get
            Return M_CODEXTERNO
        End Get
        Set(value As Integer)
            M_CODEXTERNO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_INDPROFISSIONAL As Boolean
    Public Property INDPROFISSIONAL As Boolean
        Get
            Return M_INDPROFISSIONAL
        End Get
        Set(value As Boolean)
            M_INDPROFISSIONAL = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_ARQCERTIDAONASCIMENTO As String
    ''' <summary>
    ''' This and the three String properties after it hold whatever text is assigned and are reset
    ''' to an empty string by LimpaVar.
    ''' </summary>
    Public Property ARQCERTIDAONASCIMENTO As String
        Get
            Return M_ARQCERTIDAONASCIMENTO
        End Get
        Set(value As String)
            M_ARQCERTIDAONASCIMENTO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_ARQIDENTIDADE As String
    Public Property ARQIDENTIDADE As String
        Get
            Return M_ARQIDENTIDADE
        End Get
        Set(value As String)
            M_ARQIDENTIDADE = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_ARQATESTADOMEDICO As String
    Public Property ARQATESTADOMEDICO As String
        Get
            Return M_ARQATESTADOMEDICO
        End Get
        Set(value As String)
            M_ARQATESTADOMEDICO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    Private M_ARQALISTAMENTOMILITAR As String
    Public Property ARQALISTAMENTOMILITAR As String
        Get
            Return M_ARQALISTAMENTOMILITAR
        End Get
        Set(value As String)
            M_ARQALISTAMENTOMILITAR = value
            If iStatus = MConfig.enumDBStatus.NoChange Then
                iStatus = MConfig.enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' Prepares the object to receive a new record: every column goes back to its blank value and
    ''' the status becomes Add. It is meant to be called before filling a new record's properties,
    ''' because the setters keep Add afterwards.
    ''' </summary>
    Public Sub LimpaVar()
        ' Writes go to the backing fields directly rather than through the properties, so none of
        ' these resets triggers the NoChange-to-Edit promotion. The status is decided once, at the
        ' end of the method.
        M_CODATLETA = Nothing
        M_CODREGISTROFMB = Nothing
        ' Strings are reset to String.Empty, not Nothing. A freshly constructed object therefore
        ' differs from a cleared one: its strings are Nothing until LimpaVar or a setter runs.
        M_CODREGISTROCBB = String.Empty
        ' Assigning Nothing to a value type gives that type's default: 0 for Integer and Decimal,
        ' False for Boolean, and Date's default value for Date.
        M_DATINICIOINSCRICAO = Nothing
        M_DATTERMINOINSCRICAO = Nothing
        M_INDAPROVADO = Nothing
        M_NOMATLETA = String.Empty
        M_NOMAPELIDOATLETA = String.Empty
        M_DATNASCIMENTO = Nothing
        M_INDMASCULINOFEMININO = Nothing
        M_CODFILIADO = Nothing
        M_NUMREGISTROGERAL = String.Empty
        M_NUMCPF = String.Empty
        M_NUMCERTIDAONASCIMENTO = String.Empty
        M_DSCENDERECO = String.Empty
        M_NOMPAI = String.Empty
        M_NOMMAE = String.Empty
        M_NUMTELEFONE = String.Empty
        M_DSCEMAIL = String.Empty
        M_DATCTRINCLUSAO = Nothing
        M_NOMCTRACESSO = String.Empty
        M_ESTADOCIVIL = String.Empty
        M_ALTURAATLETA = Nothing
        M_PESOATLETA = Nothing
        M_ESCOLARIDADEATLETA = String.Empty
        M_NUMCELULAR = String.Empty
        M_INDREVALIDACAO = Nothing
        M_IMGFOTO = String.Empty
        M_DATREVALIDACAO = Nothing
        M_DSCENDERECOPAI = String.Empty
        M_DSCENDERECOMAE = String.Empty
        M_NUMCPFPAI = String.Empty
        M_NUMCPFMAE = String.Empty
        M_DSCEMAILPAI = String.Empty
        M_DSCEMAILMAE = String.Empty
        M_NUMTELEFONEPAI = String.Empty
        M_NUMTELEFONEMAE = String.Empty
        M_PERIODOINSCRICAO = Nothing
        M_INDATIVO = Nothing
        M_DSCMOTIVOINATIVO = String.Empty
        M_NUMCAMISA = Nothing
        M_INDSUSPENSO = Nothing
        M_DSCNATURALIDADE = String.Empty
        M_ENVERGADURAATLETA = Nothing
        M_CODEXTERNO = Nothing
        M_INDPROFISSIONAL = Nothing
        M_ARQCERTIDAONASCIMENTO = String.Empty
        M_ARQIDENTIDADE = String.Empty
        M_ARQATESTADOMEDICO = String.Empty
        M_ARQALISTAMENTOMILITAR = String.Empty
        ' Set last and unconditionally, so the record is marked Add whatever its previous status
        ' was, including Delete. Later property assignments keep it Add because the setters only
        ' promote NoChange.
        iStatus = MConfig.enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Marks the record for removal without touching its field values, so the key and other data
    ''' stay available for the code that performs the delete.
    ''' </summary>
    Public Sub DeleteRecord()
        ' This overrides any previous status, including Add. Later property assignments do not
        ' undo it, since the setters change only a NoChange status; only a direct Status
        ' assignment or LimpaVar replaces it.
        iStatus = MConfig.enumDBStatus.Delete
    End Sub

End Class
