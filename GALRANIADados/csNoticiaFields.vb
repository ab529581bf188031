' Holds the column values of one record in private fields behind properties, and keeps a status
' that tells callers what to do with that record. Each property setter moves the status from
' NoChange to Edit. LimpaVar blanks every field and marks the record Add, and DeleteRecord marks
' it Delete. Status can also be read or overwritten directly, so a caller can set it back to
' NoChange itself.
Imports GALRANIA.MConfig.TypeServer
Imports GALRANIA.MConfig.TypeCast
Imports System.Data.Common
Imports System.Data.SQLite
Public Class csNoticiaFields
    ''' <summary>
    ''' Record state; it holds the enum's default value until it is changed through Status, a
    ''' property setter, LimpaVar or DeleteRecord.
    ''' </summary>
    Private iStatus As MConfig.enumDBStatus
    Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(value As MConfig.enumDBStatus)
            iStatus = value
        End Set
    End Property

	' *** COLUNAS
	'
	' Tabela: noticia
	Private M_CODNOTICIA As Integer
	''' <summary>
	''' The date columns are DateTime value types, so they can never hold a null; see LimpaVar for
	''' how they are cleared.
	''' </summary>
	Private M_DATNOTICIA As DateTime
	Private M_CODFEDERACAO As Integer
	Private M_DSCTITULO As String
	Private M_DSCNOTICIA As String
	Private M_DATCTRINCLUSAO As DateTime
	Private M_NOMCTRACESSO As String
	Private M_NOMCTRPROCESSO As String
	Private M_IMGNOTICIA As String
	Private M_DSCLINK As String

	' *** MÉTODOS
	'
	' PK codnoticia
    Public Property PKCODNOTICIA() As Integer
        Get
            PKCODNOTICIA = M_CODNOTICIA
        End Get

        Set(ByVal value As Integer)
            M_CODNOTICIA = value
            ' Only NoChange is promoted, so a record already marked Add or Delete keeps that mark;
            ' filling fields after LimpaVar still leaves it Add. The mark is set even when the new
            ' value equals the old one, because no comparison is made.
            If (iStatus = MConfig.enumDBStatus.NoChange) Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATNOTICIA() As DateTime
        Get
            DATNOTICIA = M_DATNOTICIA
        End Get

        Set(ByVal value As DateTime)
            M_DATNOTICIA = value
            If (iStatus = MConfig.enumDBStatus.NoChange) Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODFEDERACAO() As Integer
        Get
            CODFEDERACAO = M_CODFEDERACAO
        End Get

        Set(ByVal value As Integer)
            M_CODFEDERACAO = value
            If (iStatus = MConfig.enumDBStatus.NoChange) Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DSCTITULO() As String
        Get
            DSCTITULO = M_DSCTITULO
        End Get

        Set(ByVal value As String)
            M_DSCTITULO = value
            If (iStatus = MConfig.enumDBStatus.NoChange) Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DSCNOTICIA() As String
        Get
            DSCNOTICIA = M_DSCNOTICIA
        End Get

        Set(ByVal value As String)
            M_DSCNOTICIA = value
            If (iStatus = MConfig.enumDBStatus.NoChange) Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATCTRINCLUSAO() As DateTime
        Get
            DATCTRINCLUSAO = M_DATCTRINCLUSAO
        End Get

        Set(ByVal value As DateTime)
            M_DATCTRINCLUSAO = value
            If (iStatus = MConfig.enumDBStatus.NoChange) Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMCTRACESSO() As String
        Get
            NOMCTRACESSO = M_NOMCTRACESSO
        End Get

        Set(ByVal value As String)
            M_NOMCTRACESSO = value
            If (iStatus = MConfig.enumDBStatus.NoChange) Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMCTRPROCESSO() As String
        Get
            NOMCTRPROCESSO = M_NOMCTRPROCESSO
        End Get

        Set(ByVal value As String)
            M_NOMCTRPROCESSO = value
            If (iStatus = MConfig.enumDBStatus.NoChange) Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property IMGNOTICIA() As String
        Get
            IMGNOTICIA = M_IMGNOTICIA
        End Get

        Set(ByVal value As String)
            M_IMGNOTICIA = value
            If (iStatus = MConfig.enumDBStatus.NoChange) Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DSCLINK() As String
        Get
            DSCLINK = M_DSCLINK
        End Get

        Set(ByVal value As String)
            M_DSCLINK = value
            If (iStatus = MConfig.enumDBStatus.NoChange) Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property


    ''' <summary>
    ''' Prepares the object for a new record; the integer columns become 0, so PKCODNOTICIA reads 0
    ''' until it is assigned.
    ''' </summary>
    Public Sub LimpaVar()
		M_CODNOTICIA = 0
		' Assigning Nothing to a DateTime stores DateTime.MinValue rather than a null, so a
		' cleared date cannot be told apart from that value.
		M_DATNOTICIA = Nothing
		M_CODFEDERACAO = 0
		' Strings are cleared to String.Empty rather than Nothing, so getters called right after
		' LimpaVar return an empty string, not a null reference.
		M_DSCTITULO = String.Empty
		M_DSCNOTICIA = String.Empty
		M_DATCTRINCLUSAO = Nothing
		M_NOMCTRACESSO = String.Empty
		M_NOMCTRPROCESSO = String.Empty
		M_IMGNOTICIA = String.Empty
		M_DSCLINK = String.Empty

		' The resets above write the backing fields directly and bypass the setters, so this line
		' alone decides the status: Add, whatever it was before, even Delete.
		iStatus = MConfig.enumDBStatus.Add
	End Sub

	Public Sub DeleteRecord()
		' Only flags the record; the field values stay as they are, and later property assignments
		' keep Delete because setters promote only NoChange.
		iStatus = MConfig.enumDBStatus.Delete
	End Sub
End Class
