' Reads and writes rows of the ESCALA_CONVOCACAO_FEDERACAO table through DBAccess.
' csEscalaConvocacaoFederacaoFields holds one row's values and a Status flag that tells Submit
' what to do with the row. Setters turn NoChange into Edit, LimpaVar marks a record Add, and
' DeleteRecord marks it Delete. Submit turns each flagged record into an INSERT, UPDATE or DELETE
' and then resets it to NoChange. The GetDetail overloads load rows back, either into this object
' or into a new list, and AtualizaCampos picks between the two by inspecting its caller on the
' call stack.
Imports System.Data.SQLite
Public Class csEscalaConvocacaoFederacao
    Inherits csEscalaConvocacaoFederacaoFields

    'cria acesso a dados
    Dim ADados As New DBAccess

#Region "SubmitRecord"

    ''' <summary>
    ''' Wraps this object in a one-element list, so a single save takes exactly the same path as a
    ''' batch.
    ''' </summary>
    Public Sub Submit()
        Submit((New csEscalaConvocacaoFederacaoFields() {Me}).ToList())
    End Sub

    ''' <summary>
    ''' Runs one ExecuteCommand per record whose Status is not NoChange, in list order. Each written
    ''' record ends as NoChange, so submitting the same list again writes nothing unless values
    ''' change in between.
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csEscalaConvocacaoFederacaoFields))
        Dim iCmd As String = "@"

        For Each iData As csEscalaConvocacaoFederacaoFields In csFieldsClass
            If iData.Status = MConfig.enumDBStatus.NoChange Then Continue For

            'limpa comando
            Dim cmd As New SQLiteCommand

            Select Case iData.Status
                Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                    '//Insert
                    If iData.Status = MConfig.enumDBStatus.Add Then
                        ' The trailing SELECT last_insert_rowid() returns the rowid SQLite gave
                        ' the new row, and that value is used below as the new primary key.
                        cmd.CommandText = "INSERT INTO ESCALA_CONVOCACAO_FEDERACAO " & _
                            "(COD_CONVOCACAO_FEDERACAO," & _
                            "DAT_CTR_INCLUSAO," & _
                            "COD_PROFISSIONAL_FEDERACAO," & _
                            "NOM_CTR_ACESSO," & _
                            "NOM_CTR_PROCESSO," & _
                            "IND_EMAIL_CONVOCACAO," & _
                             "COD_FUNCAO_TECNICA)" & _
                        "VALUES (" & iCmd & "COD_CONVOCACAO_FEDERACAO," & _
                            iCmd & "DAT_CTR_INCLUSAO," & _
                            iCmd & "COD_PROFISSIONAL_FEDERACAO," & _
                                 iCmd & "NOM_CTR_ACESSO," & _
                            iCmd & "NOM_CTR_PROCESSO," & _
                            iCmd & "IND_EMAIL_CONVOCACAO," & _
                        iCmd & "COD_FUNCAO_TECNICA);SELECT last_insert_rowid();"

                        'adiciona Parameter
                        cmd.Parameters.Add(iCmd & "COD_ESCALA_CONVOCACAO_FEDERACAO", DbType.Int32)
                    Else
                        'update

                        cmd.CommandText = "UPDATE ESCALA_CONVOCACAO_FEDERACAO SET " & _
                            "COD_CONVOCACAO_FEDERACAO = " & iCmd & "COD_CONVOCACAO_FEDERACAO," & _
                            "DAT_CTR_INCLUSAO = " & iCmd & "DAT_CTR_INCLUSAO," & _
                            "COD_PROFISSIONAL_FEDERACAO = " & iCmd & "COD_PROFISSIONAL_FEDERACAO," & _
                            "NOM_CTR_ACESSO = " & iCmd & "NOM_CTR_ACESSO," & _
                            "NOM_CTR_PROCESSO = " & iCmd & "NOM_CTR_PROCESSO," & _
                            "IND_EMAIL_CONVOCACAO = " & iCmd & "IND_EMAIL_CONVOCACAO," & _
                            "COD_FUNCAO_TECNICA = " & iCmd & "COD_FUNCAO_TECNICA" & _
                       " WHERE COD_ESCALA_CONVOCACAO_FEDERACAO  = " & iCmd & "COD_ESCALA_CONVOCACAO_FEDERACAO"

                        'adiciona Parameter
                        cmd.Parameters.Add(iCmd & "COD_ESCALA_CONVOCACAO_FEDERACAO", DbType.Int32).Direction = ParameterDirection.Input
                        ' Binds the WHERE clause, so the UPDATE touches only the row whose key
                        ' equals this object's PKCODESCALACONVOCACAOFEDERACAO.
                        cmd.Parameters(iCmd & "COD_ESCALA_CONVOCACAO_FEDERACAO").Value = iData.PKCODESCALACONVOCACAOFEDERACAO
                    End If
                    ' Zero, Date.MinValue and empty text are sent as NULL, which mirrors how
                    ' AtualizaCampos reads NULL back. For example, CODFUNCAOTECNICA = 0 is stored
                    ' as NULL, so the value 0 itself cannot be kept in these columns.
                    cmd.Parameters.Add(iCmd & "COD_CONVOCACAO_FEDERACAO", DbType.Int32).Value = IIf(iData.CODCONVOCACAOFEDERACAO = 0, DBNull.Value, iData.CODCONVOCACAOFEDERACAO)
                    cmd.Parameters.Add(iCmd & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(iData.DATCTRINCLUSAO = Date.MinValue, DBNull.Value, iData.DATCTRINCLUSAO)
                    cmd.Parameters.Add(iCmd & "COD_PROFISSIONAL_FEDERACAO", DbType.Int32).Value = IIf(iData.CODPROFISSIONALFEDERACAO = 0, DBNull.Value, iData.CODPROFISSIONALFEDERACAO)
                    ' VB string comparison treats Nothing as equal to String.Empty, so a Nothing
                    ' name is also written as NULL.
                    cmd.Parameters.Add(iCmd & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(iData.NOMCTRACESSO = String.Empty, DBNull.Value, iData.NOMCTRACESSO)
                    cmd.Parameters.Add(iCmd & "NOM_CTR_PROCESSO", DbType.String, 40).Value = IIf(iData.NOMCTRPROCESSO = String.Empty, DBNull.Value, iData.NOMCTRPROCESSO)
                    ' The flag is written as it is, so False is stored rather than NULL.
                    cmd.Parameters.Add(iCmd & "IND_EMAIL_CONVOCACAO", DbType.Boolean).Value = iData.INDEMAILCONVOCACAO
                    cmd.Parameters.Add(iCmd & "COD_FUNCAO_TECNICA", DbType.Int32).Value = IIf(iData.CODFUNCAOTECNICA = 0, DBNull.Value, iData.CODFUNCAOTECNICA)

                Case MConfig.enumDBStatus.Delete
                    '//Delete
                    cmd.CommandText = "DELETE FROM ESCALA_CONVOCACAO_FEDERACAO WHERE COD_ESCALA_CONVOCACAO_FEDERACAO = " & iCmd & "COD_ESCALA_CONVOCACAO_FEDERACAO"

                    cmd.Parameters.Add(iCmd & "COD_ESCALA_CONVOCACAO_FEDERACAO", DbType.Int32).Value = iData.PKCODESCALACONVOCACAOFEDERACAO

            End Select

            ' For Add the returned value becomes the new key; for Edit and Delete it is ignored.
            Dim iNovaChave As Integer = ADados.ExecuteCommand(cmd, CommandType.Text)

            '//Update Add PK
            If iData.Status = MConfig.enumDBStatus.Add Then
                ' This assignment does not change Status, because the setter only flips NoChange
                ' to Edit and the record is still Add here.
                iData.PKCODESCALACONVOCACAOFEDERACAO = iNovaChave
            End If

            ' Must follow the key assignment above. In the reverse order, setting the key would
            ' leave an inserted record flagged Edit.
            iData.Status = MConfig.enumDBStatus.NoChange

        Next

    End Sub

#End Region

#Region "Get Fields"

    ''' <summary>
    ''' Looks one frame up the stack and checks whether the caller's first parameter is named
    ''' sWhere. If it is, each row becomes a new object in the returned list. Otherwise every row is
    ''' written into this object and Nothing is returned, so with several rows the last one wins and
    ''' with zero rows the object is left untouched. Renaming the sWhere parameter changes the mode.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csEscalaConvocacaoFederacaoFields)
        'verifica se é para adicionar a uma lista
        Dim bolAddList As Boolean = (New StackTrace(True).GetFrame(1).GetMethod().GetParameters()(0).Name = "sWhere")
        Dim Retorno As List(Of csEscalaConvocacaoFederacaoFields)
        Dim Campos As csEscalaConvocacaoFederacaoFields
        If bolAddList Then Retorno = New List(Of csEscalaConvocacaoFederacaoFields)

        For Each linha As DataRow In dtbAtualiza.Rows

            '//se for lista adiciona no list, senão atualiza campos 
            If bolAddList Then
                Campos = New csEscalaConvocacaoFederacaoFields

            Else
                Campos = Me
            End If

            'limpa variaveiss com valores default
            Campos.LimpaVar()

            ' LimpaVar sets Status to Add first, so the setters below keep it as Add instead of
            ' switching to Edit. The final NoChange then marks the loaded record as unchanged.
            With linha
                Campos.PKCODESCALACONVOCACAOFEDERACAO = IIf(.Item("COD_ESCALA_CONVOCACAO_FEDERACAO") Is DBNull.Value, 0, .Item("COD_ESCALA_CONVOCACAO_FEDERACAO"))
                Campos.CODCONVOCACAOFEDERACAO = IIf(.Item("COD_CONVOCACAO_FEDERACAO") Is DBNull.Value, 0, .Item("COD_CONVOCACAO_FEDERACAO"))
                Campos.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
                Campos.CODPROFISSIONALFEDERACAO = IIf(.Item("COD_PROFISSIONAL_FEDERACAO") Is DBNull.Value, 0, .Item("COD_PROFISSIONAL_FEDERACAO"))
                ' Appending "" turns a NULL column into empty text, which matches the
                ' empty-means-NULL rule used by Submit.
                Campos.NOMCTRACESSO = .Item("NOM_CTR_ACESSO") & ""
                Campos.NOMCTRPROCESSO = .Item("NOM_CTR_PROCESSO") & ""
                ' The column value is converted to text and then to Boolean by VB, so stored
                ' True/False text or a number is read as the flag.
                Campos.INDEMAILCONVOCACAO = .Item("IND_EMAIL_CONVOCACAO") & ""
                Campos.CODFUNCAOTECNICA = IIf(.Item("COD_FUNCAO_TECNICA") Is DBNull.Value, 0, .Item("COD_FUNCAO_TECNICA"))
                Campos.Status = MConfig.enumDBStatus.NoChange
            End With

            '//add na lista se não estiver add direto no obj
            If bolAddList Then Retorno.Add(Campos)

        Next
        Return Retorno

    End Function

    ''' <summary>
    ''' The integer key is written straight into the SQL text. If no row matches, the object keeps
    ''' its previous values and Status.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODESCALACONVOCACAOFEDERACAO As Integer)
        Dim strSQL As String
        strSQL = "select * from escala_convocacao_federacao where cod_escala_convocacao_federacao = " & PKCODESCALACONVOCACAOFEDERACAO
        Dim dt As New DataTable
        dt = ADados.ConsultarSQL(strSQL)
        AtualizaCampos(dt)
    End Sub

    ''' <summary>
    ''' NoInlining keeps this method as its own stack frame, which AtualizaCampos needs in order to
    ''' find the sWhere parameter and build a list.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csEscalaConvocacaoFederacaoFields)
        Dim strSQL As String
        ' sWhere is appended after " where " as raw SQL; a blank or whitespace-only sWhere selects
        ' every row.
        strSQL = "select * from escala_convocacao_federacao "
        'verifica se tem condicao
        If Trim(sWhere) <> String.Empty Then strSQL &= " where " & sWhere
        Dim dt As New DataTable
        dt = ADados.ConsultarSQL(strSQL)
        Dim Result = AtualizaCampos(dt)
        ' Callers always receive a list, empty when nothing matches.
        If IsNothing(Result) Then Result = New List(Of csEscalaConvocacaoFederacaoFields)
        Return Result

    End Function

#End Region

End Class

''' <summary>
''' Holds one row in memory. Every setter except Status moves a NoChange record to Edit, while Add
''' and Delete records keep their flag.
''' </summary>
Public Class csEscalaConvocacaoFederacaoFields
    Private iStatus As MConfig.enumDBStatus

    Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal value As MConfig.enumDBStatus)
            iStatus = value
        End Set
    End Property

    Private M_CODESCALACONVOCACAOFEDERACAO As Integer
    Property PKCODESCALACONVOCACAOFEDERACAO() As Integer
        Get
            Return M_CODESCALACONVOCACAOFEDERACAO
        End Get
        Set(ByVal Value As Integer)
            M_CODESCALACONVOCACAOFEDERACAO = Value
            ' Only NoChange moves to Edit, so changing a field of a Delete record still deletes
            ' it, and an Add record still inserts.
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Private M_CODCONVOCACAOFEDERACAO As Integer
    Property CODCONVOCACAOFEDERACAO() As Integer
        Get
            Return M_CODCONVOCACAOFEDERACAO
        End Get
        Set(ByVal Value As Integer)
            M_CODCONVOCACAOFEDERACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Private M_DATCTRINCLUSAO As Date
    Property DATCTRINCLUSAO() As Date
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(ByVal Value As Date)
            M_DATCTRINCLUSAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Private M_CODPROFISSIONALFEDERACAO As Integer
    Property CODPROFISSIONALFEDERACAO() As Integer
        Get
            Return M_CODPROFISSIONALFEDERACAO
        End Get
        Set(ByVal Value As Integer)
            M_CODPROFISSIONALFEDERACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Private M_NOMCTRACESSO As String
    Property NOMCTRACESSO() As String
        Get
            Return M_NOMCTRACESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRACESSO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Private M_NOMCTRPROCESSO As String
    Property NOMCTRPROCESSO() As String
        Get
            Return M_NOMCTRPROCESSO
        End Get
        Set(ByVal Value As String)
            M_NOMCTRPROCESSO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Private M_INDEMAILCONVOCACAO As Boolean
    Property INDEMAILCONVOCACAO() As Boolean
        Get
            Return M_INDEMAILCONVOCACAO
        End Get
        Set(ByVal Value As Boolean)
            M_INDEMAILCONVOCACAO = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Private M_CODFUNCAOTECNICA As Integer
    Property CODFUNCAOTECNICA() As Integer
        Get
            Return M_CODFUNCAOTECNICA
        End Get
        Set(ByVal Value As Integer)
            M_CODFUNCAOTECNICA = Value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property


    ''' <summary>
    ''' Resets fields to the values Submit writes as NULL: 0, a Nothing date (equal to
    ''' Date.MinValue) and empty text, with False for the flag. It then marks the record Add, so the
    ''' next Submit inserts it.
    ''' </summary>
    Public Sub LimpaVar()
        'limpa todos os campos e zera valores
        M_CODESCALACONVOCACAOFEDERACAO = 0
        M_CODCONVOCACAOFEDERACAO = 0
        M_DATCTRINCLUSAO = Nothing
        M_CODPROFISSIONALFEDERACAO = 0
        M_NOMCTRACESSO = String.Empty
        M_NOMCTRPROCESSO = String.Empty
        M_INDEMAILCONVOCACAO = False
        M_CODFUNCAOTECNICA = 0
        iStatus = MConfig.enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Only flags the record; the row is removed by the next Submit, using
    ''' PKCODESCALACONVOCACAOFEDERACAO as the key.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub

End Class
