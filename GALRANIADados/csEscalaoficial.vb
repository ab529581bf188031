' Maps rows of the escala_oficial table to csEscalaoficialFields objects and saves them back
' through DBAccess. Submit sends an INSERT, UPDATE or DELETE for each record according to its
' Status and then marks it NoChange. AtualizaCampos, called only by the GetDetail overloads, fills
' either this object or a new list depending on which overload called it.
Imports System.Data.SQLite
Public Class csEscalaoficial
    Inherits csEscalaoficialFields

    'cria acesso a dados
    Dim ADados As New DBAccess

#Region "SubmitRecord"

    Public Sub Submit()
        Submit((New csEscalaoficialFields() {Me}).ToList())
    End Sub

    ''' <summary>
    ''' Skips NoChange records and writes the rest one command at a time in list order. An Add
    ''' receives the new rowid as its key, and every written record ends as NoChange.
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csEscalaoficialFields))
        Dim iCmd As String = "@"

        For Each iData As csEscalaoficialFields In csFieldsClass
            If iData.Status = MConfig.enumDBStatus.NoChange Then Continue For

            'limpa comando
            Dim cmd As New SQLiteCommand

            ' Receives what ExecuteCommand returns; it is used only as the key of a newly added
            ' row.
            Dim intRetorno As Integer

            Select Case iData.Status
                Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                    '//Insert
                    If iData.Status = MConfig.enumDBStatus.Add Then
                        ' The INSERT and the appended SELECT last_insert_rowid() run as one
                        ' command text, so the returned value is the rowid of the row just
                        ' inserted.
                        cmd.CommandText = "INSERT INTO escala_oficial" & _
                        "(COD_OFICIAL," & _
                            "COD_ESCALA_ARBITRAGEM," & _
                            "COD_FUNCAO_OFICIAL," & _
                            "DAT_CTR_INCLUSAO," & _
                            "NOM_CTR_ACESSO," & _
                            "NOM_CTR_PROCESSO," & _
                            "ind_presente)" & _
                        "VALUES (" & iCmd & "COD_OFICIAL," & _
                            iCmd & "COD_ESCALA_ARBITRAGEM," & _
                            iCmd & "COD_FUNCAO_OFICIAL," & _
                            iCmd & "DAT_CTR_INCLUSAO," & _
                            iCmd & "NOM_CTR_ACESSO," & _
                            iCmd & "NOM_CTR_PROCESSO," & _
                            iCmd & "ind_presente);"

                        '//Get ID Criado
                        cmd.CommandText &= "SELECT last_insert_rowid();"

                        'adiciona Parameter
                        cmd.Parameters.Add(iCmd & "COD_ESCALA_OFICIAL", DbType.Int32)
                    Else
                        'update

                        cmd.CommandText = "UPDATE escala_oficial SET " & _
                            "COD_OFICIAL = " & iCmd & "COD_OFICIAL," & _
                            "COD_ESCALA_ARBITRAGEM = " & iCmd & "COD_ESCALA_ARBITRAGEM," & _
                            "COD_FUNCAO_OFICIAL = " & iCmd & "COD_FUNCAO_OFICIAL," & _
                            "DAT_CTR_INCLUSAO = " & iCmd & "DAT_CTR_INCLUSAO," & _
                            "NOM_CTR_ACESSO = " & iCmd & "NOM_CTR_ACESSO," & _
                            "NOM_CTR_PROCESSO = " & iCmd & "NOM_CTR_PROCESSO," & _
                            "ind_presente = " & iCmd & "ind_presente" & _
                            " WHERE COD_ESCALA_OFICIAL = " & iCmd & "COD_ESCALA_OFICIAL"

                        'adiciona Parameter
                        cmd.Parameters.Add(iCmd & "COD_ESCALA_OFICIAL", DbType.Int32).Direction = ParameterDirection.Input
                        cmd.Parameters(iCmd & "COD_ESCALA_OFICIAL").Value = iData.PKCODESCALAOFICIAL
                    End If
                    ' 0, Date.MinValue and empty or Nothing text are sent as NULL; these string
                    ' parameters are given no size.
                    cmd.Parameters.Add(iCmd & "COD_OFICIAL", DbType.Int32).Value = IIf(iData.CODOFICIAL = 0, DBNull.Value, iData.CODOFICIAL)
                    cmd.Parameters.Add(iCmd & "COD_ESCALA_ARBITRAGEM", DbType.Int32).Value = IIf(iData.CODESCALAARBITRAGEM = 0, DBNull.Value, iData.CODESCALAARBITRAGEM)
                    cmd.Parameters.Add(iCmd & "COD_FUNCAO_OFICIAL", DbType.Int32).Value = IIf(iData.CODFUNCAOOFICIAL = 0, DBNull.Value, iData.CODFUNCAOOFICIAL)
                    cmd.Parameters.Add(iCmd & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(iData.DATCTRINCLUSAO = Date.MinValue, DBNull.Value, iData.DATCTRINCLUSAO)
                    cmd.Parameters.Add(iCmd & "NOM_CTR_ACESSO", DbType.String).Value = IIf(iData.NOMCTRACESSO = String.Empty, DBNull.Value, iData.NOMCTRACESSO)
                    cmd.Parameters.Add(iCmd & "NOM_CTR_PROCESSO", DbType.String).Value = IIf(iData.NOMCTRPROCESSO = String.Empty, DBNull.Value, iData.NOMCTRPROCESSO)
                    ' ind_presente is written as it is, so False is stored, not NULL.
                    cmd.Parameters.Add(iCmd & "ind_presente", DbType.Boolean).Value = iData.indpresente

                Case MConfig.enumDBStatus.Delete
                    '//Delete
                    cmd.CommandText = "DELETE FROM escala_oficial WHERE COD_ESCALA_OFICIAL = " & iCmd & "COD_ESCALA_OFICIAL"

                    cmd.Parameters.Add(iCmd & "COD_ESCALA_OFICIAL", DbType.Int32).Value = iData.PKCODESCALAOFICIAL

            End Select

            intRetorno = ADados.ExecuteCommand(cmd, CommandType.Text)

            '//Update Add PK
            If iData.Status = MConfig.enumDBStatus.Add Then
                ' Status is reset on the next step, so an inserted record ends as NoChange
                ' whatever this assignment does to it.
                iData.PKCODESCALAOFICIAL = intRetorno
            End If

            iData.Status = MConfig.enumDBStatus.NoChange

        Next

    End Sub

#End Region

#Region "Get Fields"

    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csEscalaoficialFields)
        'verifica se é para adicionar a uma lista
        Dim bolAddList As Boolean = (New StackTrace(True).GetFrame(1).GetMethod().GetParameters()(0).Name = "sWhere")
        Dim Retorno As List(Of csEscalaoficialFields)
        Dim Campos As csEscalaoficialFields
        If bolAddList Then Retorno = New List(Of csEscalaoficialFields)

        For Each linha As DataRow In dtbAtualiza.Rows

            '//se for lista adiciona no list, senão atualiza campos 
            If bolAddList Then
                Campos = New csEscalaoficialFields

            Else
                Campos = Me
            End If

            'limpa variaveiss com valores default
            Campos.LimpaVar()

            ' LimpaVar runs first and Status is set to NoChange last, so a freshly loaded record
            ' counts as unchanged.
            With linha
                Campos.PKCODESCALAOFICIAL = IIf(.Item("COD_ESCALA_OFICIAL") Is DBNull.Value, 0, .Item("COD_ESCALA_OFICIAL"))
                Campos.CODOFICIAL = IIf(.Item("COD_OFICIAL") Is DBNull.Value, 0, .Item("COD_OFICIAL"))
                Campos.CODESCALAARBITRAGEM = IIf(.Item("COD_ESCALA_ARBITRAGEM") Is DBNull.Value, 0, .Item("COD_ESCALA_ARBITRAGEM"))
                Campos.CODFUNCAOOFICIAL = IIf(.Item("COD_FUNCAO_OFICIAL") Is DBNull.Value, 0, .Item("COD_FUNCAO_OFICIAL"))
                Campos.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
                ' NULL text becomes String.Empty and NULL ind_presente becomes False, alongside 0
                ' for NULL codes. These are the same values Submit turns back into NULL or False.
                Campos.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
                Campos.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))
                Campos.indpresente = IIf(.Item("ind_presente") Is DBNull.Value, False, .Item("ind_presente"))
                Campos.Status = MConfig.enumDBStatus.NoChange
            End With

            '//add na lista se não estiver add direto no obj
            If bolAddList Then Retorno.Add(Campos)

        Next
        Return Retorno

    End Function

    ''' <summary>
    ''' Loads one row by key into this object; if no row matches, its values and Status stay as they
    ''' were.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODESCALAOFICIAL As Integer)
        Dim strSQL As String
        strSQL = "select * from escala_oficial where cod_escala_oficial = " & PKCODESCALAOFICIAL
        Dim dt As New DataTable
        dt = ADados.ConsultarSQL(strSQL)
        AtualizaCampos(dt)
    End Sub

    ''' <summary>
    ''' NoInlining keeps this overload as a distinct frame for AtualizaCampos's caller check.
    ''' Because sWhere is Optional, GetDetail() with no argument returns every row as a list.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(Optional ByVal sWhere As String = "") As List(Of csEscalaoficialFields)
        Dim strSQL As String
        strSQL = "select * from escala_oficial"
        'verifica se tem condicao
        If Trim(sWhere) <> String.Empty Then strSQL &= " where " & sWhere
        Dim dt As New DataTable
        dt = ADados.ConsultarSQL(strSQL)
        Dim Result = AtualizaCampos(dt)
        ' Ensures a list is always returned, empty when no rows match.
        If IsNothing(Result) Then Result = New List(Of csEscalaoficialFields)
        Return Result

    End Function

#End Region

End Class
