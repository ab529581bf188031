''' <summary>
''' Flat holder of values with no logic: each property reads and writes its own private field.
''' Strings come in numbered groups, most paired with an Integer whose name adds a Per prefix (Tmp11
''' with PerTmp11, FltTec1 with PerFltTec1), while the sixteen FltP strings form a 4-by-4 grid with
''' no partner. Byte arrays hold binary data, and a Boolean flag sits alongside them. Nothing ties
''' one property to another, so whoever fills the object must keep each pair consistent.
''' </summary>
Public Class EquipeVisao
    ''' <summary>
    ''' Starts as Nothing, and no setter trims or checks it, so an empty string and Nothing are both
    ''' possible and remain distinct.
    ''' </summary>
    Private m_NmEquipe As String

    Public Property NmEquipe() As String
        Get
            Return m_NmEquipe
        End Get
        Set(ByVal value As String)
            m_NmEquipe = value
        End Set
    End Property
    ''' <summary>
    ''' The Tmp strings come in three runs keyed by suffix: 11–12, 21–23 and E1–E4. Each has a
    ''' PerTmp Integer with the same suffix in its own field, so setting one never touches the
    ''' other.
    ''' </summary>
    Private m_Tmp11 As String

    Public Property Tmp11() As String
        Get
            Return m_Tmp11
        End Get
        Set(ByVal value As String)
            m_Tmp11 = value
        End Set
    End Property

    ''' <summary>
    ''' Integer, not Nullable, so it reads 0 until set; a caller cannot tell an unset value from a
    ''' stored 0, unlike the Tmp11 string, which stays Nothing.
    ''' </summary>
    Private m_PerTmp11 As Integer

    Public Property PerTmp11() As Integer
        Get
            Return m_PerTmp11
        End Get
        Set(ByVal value As Integer)
            m_PerTmp11 = value
        End Set
    End Property

    Private m_Tmp12 As String

    Public Property Tmp12() As String
        Get
            Return m_Tmp12
        End Get
        Set(ByVal value As String)
            m_Tmp12 = value
        End Set
    End Property

    Private m_PerTmp12 As Integer

    Public Property PerTmp12() As Integer
        Get
            Return m_PerTmp12
        End Get
        Set(ByVal value As Integer)
            m_PerTmp12 = value
        End Set
    End Property

    ''' <summary>
    ''' The second run has three slots (Tmp21 to Tmp23) against two in the first, so code that walks
    ''' these by name must handle runs of different lengths.
    ''' </summary>
    Private m_Tmp21 As String

    Public Property Tmp21() As String
        Get
            Return m_Tmp21
        End Get
        Set(ByVal value As String)
            m_Tmp21 = value
        End Set
    End Property

    Private m_PerTmp21 As Integer

    Public Property PerTmp21() As Integer
        Get
            Return m_PerTmp21
        End Get
        Set(ByVal value As Integer)
            m_PerTmp21 = value
        End Set
    End Property

    Private m_Tmp22 As String

    Public Property Tmp22() As String
        Get
            Return m_Tmp22
        End Get
        Set(ByVal value As String)
            m_Tmp22 = value
        End Set
    End Property

    Private m_PerTmp22 As Integer

    Public Property PerTmp22() As Integer
        Get
            Return m_PerTmp22
        End Get
        Set(ByVal value As Integer)
            m_PerTmp22 = value
        End Set
    End Property

    ''' <summary>
    ''' Highest slot of the middle run; the first run has no Tmp13 to match it.
    ''' </summary>
    Private m_Tmp23 As String

    Public Property Tmp23() As String
        Get
            Return m_Tmp23
        End Get
        Set(ByVal value As String)
            m_Tmp23 = value
        End Set
    End Property

    Private m_PerTmp23 As Integer

    Public Property PerTmp23() As Integer
        Get
            Return m_PerTmp23
        End Get
        Set(ByVal value As Integer)
            m_PerTmp23 = value
        End Set
    End Property

    ''' <summary>
    ''' The E run uses letter-and-digit suffixes E1 to E4 rather than two digits, so a loop that
    ''' builds names as Tmp plus two digits skips these four.
    ''' </summary>
    Private m_TmpE1 As String

    Public Property TmpE1() As String
        Get
            Return m_TmpE1
        End Get
        Set(ByVal value As String)
            m_TmpE1 = value
        End Set
    End Property

    ''' <summary>
    ''' The same 0-default rule as PerTmp11 applies to PerTmpE1 through PerTmpE4.
    ''' </summary>
    Private m_PerTmpE1 As Integer

    Public Property PerTmpE1() As Integer
        Get
            Return m_PerTmpE1
        End Get
        Set(ByVal value As Integer)
            m_PerTmpE1 = value
        End Set
    End Property

    Private m_TmpE2 As String

    Public Property TmpE2() As String
        Get
            Return m_TmpE2
        End Get
        Set(ByVal value As String)
            m_TmpE2 = value
        End Set
    End Property

    Private m_PerTmpE2 As Integer

    Public Property PerTmpE2() As Integer
        Get
            Return m_PerTmpE2
        End Get
        Set(ByVal value As Integer)
            m_PerTmpE2 = value
        End Set
    End Property

    Private m_TmpE3 As String

    Public Property TmpE3() As String
        Get
            Return m_TmpE3
        End Get
        Set(ByVal value As String)
            m_TmpE3 = value
        End Set
    End Property

    Private m_PerTmpE3 As Integer

    Public Property PerTmpE3() As Integer
        Get
            Return m_PerTmpE3
        End Get
        Set(ByVal value As Integer)
            m_PerTmpE3 = value
        End Set
    End Property

    Private m_TmpE4 As String

    Public Property TmpE4() As String
        Get
            Return m_TmpE4
        End Get
        Set(ByVal value As String)
            m_TmpE4 = value
        End Set
    End Property

    Private m_PerTmpE4 As Integer

    Public Property PerTmpE4() As Integer
        Get
            Return m_PerTmpE4
        End Get
        Set(ByVal value As Integer)
            m_PerTmpE4 = value
        End Set
    End Property

    ''' <summary>
    ''' The FltP strings fill every cell of a grid indexed 1–4 by 1–4, sixteen in all (FltP11 to
    ''' FltP44). Unlike the Tmp and FltTec strings, none has a Per Integer beside it.
    ''' </summary>
    Private m_FltP11 As String

    Public Property FltP11() As String
        Get
            Return m_FltP11
        End Get
        Set(ByVal value As String)
            m_FltP11 = value
        End Set
    End Property

    Private m_FltP12 As String

    Public Property FltP12() As String
        Get
            Return m_FltP12
        End Get
        Set(ByVal value As String)
            m_FltP12 = value
        End Set
    End Property

    Private m_FltP13 As String

    Public Property FltP13() As String
        Get
            Return m_FltP13
        End Get
        Set(ByVal value As String)
            m_FltP13 = value
        End Set
    End Property

    Private m_FltP14 As String

    Public Property FltP14() As String
        Get
            Return m_FltP14
        End Get
        Set(ByVal value As String)
            m_FltP14 = value
        End Set
    End Property

    ''' <summary>
    ''' Cells with first digit 2; any cell never assigned simply stays Nothing, since no property
    ''' supplies default text.
    ''' </summary>
    Private m_FltP21 As String

    Public Property FltP21() As String
        Get
            Return m_FltP21
        End Get
        Set(ByVal value As String)
            m_FltP21 = value
        End Set
    End Property

    Private m_FltP22 As String

    Public Property FltP22() As String
        Get
            Return m_FltP22
        End Get
        Set(ByVal value As String)
            m_FltP22 = value
        End Set
    End Property

    Private m_FltP23 As String

    Public Property FltP23() As String
        Get
            Return m_FltP23
        End Get
        Set(ByVal value As String)
            m_FltP23 = value
        End Set
    End Property

    Private m_FltP24 As String

    Public Property FltP24() As String
        Get
            Return m_FltP24
        End Get
        Set(ByVal value As String)
            m_FltP24 = value
        End Set
    End Property

    Private m_FltP31 As String

    Public Property FltP31() As String
        Get
            Return m_FltP31
        End Get
        Set(ByVal value As String)
            m_FltP31 = value
        End Set
    End Property

    Private m_FltP32 As String

    Public Property FltP32() As String
        Get
            Return m_FltP32
        End Get
        Set(ByVal value As String)
            m_FltP32 = value
        End Set
    End Property

    Private m_FltP33 As String

    Public Property FltP33() As String
        Get
            Return m_FltP33
        End Get
        Set(ByVal value As String)
            m_FltP33 = value
        End Set
    End Property

    Private m_FltP34 As String

    Public Property FltP34() As String
        Get
            Return m_FltP34
        End Get
        Set(ByVal value As String)
            m_FltP34 = value
        End Set
    End Property

    Private m_FltP41 As String

    Public Property FltP41() As String
        Get
            Return m_FltP41
        End Get
        Set(ByVal value As String)
            m_FltP41 = value
        End Set
    End Property

    Private m_FltP42 As String

    Public Property FltP42() As String
        Get
            Return m_FltP42
        End Get
        Set(ByVal value As String)
            m_FltP42 = value
        End Set
    End Property

    Private m_FltP43 As String

    Public Property FltP43() As String
        Get
            Return m_FltP43
        End Get
        Set(ByVal value As String)
            m_FltP43 = value
        End Set
    End Property

    Private m_FltP44 As String

    Public Property FltP44() As String
        Get
            Return m_FltP44
        End Get
        Set(ByVal value As String)
            m_FltP44 = value
        End Set
    End Property

    ''' <summary>
    ''' Tecnico and AssistenteTecnico are independent strings; nothing stops them holding the same
    ''' text, or one being set without the other.
    ''' </summary>
    Private m_Tecnico As String

    Public Property Tecnico() As String
        Get
            Return m_Tecnico
        End Get
        Set(ByVal value As String)
            m_Tecnico = value
        End Set
    End Property

    Private m_AssistenteTecnico As String

    Public Property AssistenteTecnico() As String
        Get
            Return m_AssistenteTecnico
        End Get
        Set(ByVal value As String)
            m_AssistenteTecnico = value
        End Set
    End Property


    ''' <summary>
    ''' XAzul, XVermelho, IgualAzul and IgualVermelho are raw byte arrays with no format check. The
    ''' setter keeps the caller's array reference rather than a copy, so later writes to that array
    ''' show through the getter.
    ''' </summary>
    Private m_XAzul As Byte()

    Public Property XAzul() As Byte()
        Get
            Return m_XAzul
        End Get
        Set(ByVal value As Byte())
            m_XAzul = value
        End Set
    End Property

    ''' <summary>
    ''' Shares the root Vermelho with IgualVermelho, as XAzul does with IgualAzul, but the four
    ''' arrays are stored independently and may be set in any order.
    ''' </summary>
    Private m_XVermelho As Byte()

    Public Property XVermelho() As Byte()
        Get
            Return m_XVermelho
        End Get
        Set(ByVal value As Byte())
            m_XVermelho = value
        End Set
    End Property

    Private m_IgualAzul As Byte()

    Public Property IgualAzul() As Byte()
        Get
            Return m_IgualAzul
        End Get
        Set(ByVal value As Byte())
            m_IgualAzul = value
        End Set
    End Property

    Private m_IgualVermelho As Byte()

    Public Property IgualVermelho() As Byte()
        Get
            Return m_IgualVermelho
        End Get
        Set(ByVal value As Byte())
            m_IgualVermelho = value
        End Set
    End Property

    ''' <summary>
    ''' Boolean that defaults to False, so an object never filled reads as not set; no other
    ''' property in the class reads this flag.
    ''' </summary>
    Private m_PossuiProtesto As Boolean

    Public Property PossuiProtesto() As Boolean
        Get
            Return m_PossuiProtesto
        End Get
        Set(ByVal value As Boolean)
            m_PossuiProtesto = value
        End Set
    End Property

    ''' <summary>
    ''' Byte array kept by reference like the four above; it is Nothing when no data was set, so
    ''' consumers must check before reading its Length.
    ''' </summary>
    Private m_AssinaturaTecnico As Byte()

    Public Property AssinaturaTecnico() As Byte()
        Get
            Return m_AssinaturaTecnico
        End Get
        Set(ByVal value As Byte())
            m_AssinaturaTecnico = value
        End Set
    End Property

    ''' <summary>
    ''' Three FltTec strings, each with a PerFltTec Integer of the same number; they mirror the Tmp
    ''' pairs, with the same 0-default caveat on the Integer side.
    ''' </summary>
    Private m_FltTec1 As String

    Public Property FltTec1() As String
        Get
            Return m_FltTec1
        End Get
        Set(ByVal value As String)
            m_FltTec1 = value
        End Set
    End Property

    ''' <summary>
    ''' Example: setting FltTec1 to some text but never setting PerFltTec1 leaves PerFltTec1 at 0,
    ''' which a consumer reads exactly as if 0 had been stored.
    ''' </summary>
    Private m_PerFltTec1 As Integer

    Public Property PerFltTec1() As Integer
        Get
            Return m_PerFltTec1
        End Get
        Set(ByVal value As Integer)
            m_PerFltTec1 = value
        End Set
    End Property
    
    Private m_FltTec2 As String

    Public Property FltTec2() As String
        Get
            Return m_FltTec2
        End Get
        Set(ByVal value As String)
            m_FltTec2 = value
        End Set
    End Property

    Private m_PerFltTec2 As Integer

    Public Property PerFltTec2() As Integer
        Get
            Return m_PerFltTec2
        End Get
        Set(ByVal value As Integer)
            m_PerFltTec2 = value
        End Set
    End Property

    Private m_FltTec3 As String

    Public Property FltTec3() As String
        Get
            Return m_FltTec3
        End Get
        Set(ByVal value As String)
            m_FltTec3 = value
        End Set
    End Property

    ''' <summary>
    ''' Last field of the class; nothing here enumerates members, so a new pair needs its own field
    ''' and property written like the others.
    ''' </summary>
    Private m_PerFltTec3 As Integer

    Public Property PerFltTec3() As Integer
        Get
            Return m_PerFltTec3
        End Get
        Set(ByVal value As Integer)
            m_PerFltTec3 = value
        End Set
    End Property

End Class
