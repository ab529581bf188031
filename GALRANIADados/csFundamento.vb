' Loads and saves rows of the fundamento table through DBAccess, with the same flow as the
' FUNCAO_TECNICA class. Submit turns each object's status into an INSERT, UPDATE or DELETE and
' then resets the object to NoChange, storing the returned value as the key after an insert.
' GetDetail either fills this instance's inherited fields (lookup by key) or returns separate
' csFundamentoFields objects (lookup by filter), both through AtualizaCampos.
Imports GALRANIA
Imports System.Data.SQLite
Public Class csFundamento
    Inherits csFundamentoFields
    Private ADados As New DBAccess


    Public Sub Submit()
        Dim alist(0) As csFundamentoFields
        alist(0) = Me
        Submit(alist.ToList)
    End Sub
    ''' <summary>
    ''' NoChange objects are skipped, so submitting the same list twice writes only what changed in
    ''' between.
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csFundamentoFields))
        Dim cmdinsert As SQLiteCommand
        Dim ParNome As String = "@"
        For Each oclass As csFundamentoFields In csFieldsClass
            If oclass.Status = MConfig.enumDBStatus.NoChange Then Continue For
            cmdinsert = New SQLiteCommand
            With cmdinsert
                Select Case oclass.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        If oclass.Status = MConfig.enumDBStatus.Add Then
                            ' The column list and the VALUES list are matched by position, so
                            ' adding or reordering a column means changing both in the same order;
                            ' the parameters themselves are bound by name.
                            .CommandText = "INSERT INTO fundamento(NOM_FUNDAMENTO,IND_FALTA,IND_PONTO,QTD_PONTO,DAT_CTR_INCLUSAO,SGL_FUNDAMENTO,NOM_CTR_ACESSO,NOM_CTR_PROCESSO,COD_MODALIDADE_ESPORTIVA)VALUES (" & ParNome & "NOM_FUNDAMENTO," & ParNome & "IND_FALTA," & ParNome & "IND_PONTO," & ParNome & "QTD_PONTO," & ParNome & "DAT_CTR_INCLUSAO," & ParNome & "SGL_FUNDAMENTO," & ParNome & "NOM_CTR_ACESSO," & ParNome & "NOM_CTR_PROCESSO," & ParNome & "COD_MODALIDADE_ESPORTIVA);"
                            .CommandText += "SELECT last_insert_rowid();"
                            .Parameters.Add(ParNome & "COD_FUNDAMENTO", DbType.Int32)
                        Else
                            .CommandText = "UPDATE fundamento SET NOM_FUNDAMENTO = " & ParNome & "NOM_FUNDAMENTO,IND_FALTA = " & ParNome & "IND_FALTA,IND_PONTO = " & ParNome & "IND_PONTO,QTD_PONTO = " & ParNome & "QTD_PONTO,DAT_CTR_INCLUSAO = " & ParNome & "DAT_CTR_INCLUSAO,SGL_FUNDAMENTO = " & ParNome & "SGL_FUNDAMENTO,NOM_CTR_ACESSO = " & ParNome & "NOM_CTR_ACESSO,NOM_CTR_PROCESSO = " & ParNome & "NOM_CTR_PROCESSO,COD_MODALIDADE_ESPORTIVA = " & ParNome & "COD_MODALIDADE_ESPORTIVA WHERE COD_FUNDAMENTO = " & ParNome & "COD_FUNDAMENTO"
                            .Parameters.Add(ParNome & "COD_FUNDAMENTO", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(ParNome & "COD_FUNDAMENTO").Value = oclass.PKCODFUNDAMENTO
                        End If
                        .Parameters.Add(ParNome & "NOM_FUNDAMENTO", DbType.String).Value = oclass.NOMFUNDAMENTO
                        .Parameters.Add(ParNome & "IND_FALTA", DbType.Boolean).Value = oclass.INDFALTA
                        .Parameters.Add(ParNome & "IND_PONTO", DbType.Boolean).Value = oclass.INDPONTO
                        .Parameters.Add(ParNome & "QTD_PONTO", DbType.Int32).Value = oclass.QTDPONTO
                        .Parameters.Add(ParNome & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = oclass.DATCTRINCLUSAO
                        .Parameters.Add(ParNome & "SGL_FUNDAMENTO", DbType.String).Value = oclass.SGLFUNDAMENTO
                        .Parameters.Add(ParNome & "NOM_CTR_ACESSO", DbType.String).Value = oclass.NOMCTRACESSO
                        .Parameters.Add(ParNome & "NOM_CTR_PROCESSO", DbType.String).Value = oclass.NOMCTRPROCESSO
                        .Parameters.Add(ParNome & "COD_MODALIDADE_ESPORTIVA", DbType.Int32).Value = oclass.CODMODALIDADEESPORTIVA
                    Case MConfig.enumDBStatus.Delete
                        .CommandText = "DELETE FROM fundamento WHERE COD_FUNDAMENTO = " & ParNome & "COD_FUNDAMENTO"
                        .Parameters.Add(ParNome & "COD_FUNDAMENTO", DbType.Int32).Value = oclass.PKCODFUNDAMENTO
                End Select
            End With
            Dim iRet As Integer = ADados.ExecuteCommand(cmdinsert, CommandType.Text)
            If oclass.Status = MConfig.enumDBStatus.Add Then
                ' The key is stored while the status is still Add, so the setter does not flip it
                ' to Edit before the reset on the next line.
                oclass.PKCODFUNDAMENTO = iRet
            End If
            oclass.Status = MConfig.enumDBStatus.NoChange
        Next

    End Sub

    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csFundamentoFields)
        ' Chooses the mode by the caller's first parameter name: the sWhere overload gets a list
        ' of new objects, while the PKCODFUNDAMENTO overload has rows loaded into Me and receives
        ' Nothing.
        Dim AllRows As Boolean = New StackTrace(True).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere"
        Dim acsargList As List(Of csFundamentoFields)
        If AllRows Then
            acsargList = New List(Of csFundamentoFields)
        End If
        Dim csClass As csFundamentoFields
        For Each dr As DataRow In dtbAtualiza.Rows
            If AllRows Then
                csClass = New csFundamentoFields
            Else
                ' Several rows overwrite Me in turn, leaving the last; zero rows leave Me with its
                ' previous values and status.
                csClass = Me
            End If
            csClass.LimpaVar()
            With dr
                csClass.PKCODFUNDAMENTO = IIf(.Item("COD_FUNDAMENTO") Is DBNull.Value, 0, .Item("COD_FUNDAMENTO"))
                csClass.NOMFUNDAMENTO = IIf(.Item("NOM_FUNDAMENTO") Is DBNull.Value, String.Empty, .Item("NOM_FUNDAMENTO"))
                csClass.INDFALTA = IIf(.Item("IND_FALTA") Is DBNull.Value, False, .Item("IND_FALTA"))
                csClass.INDPONTO = IIf(.Item("IND_PONTO") Is DBNull.Value, False, .Item("IND_PONTO"))
                ' A NULL QTD_PONTO becomes 0, and NULL IND_FALTA or IND_PONTO become False, so a
                ' loaded object cannot tell NULL from a stored 0 or False, and a later UPDATE
                ' writes those defaults back.
                csClass.QTDPONTO = IIf(.Item("QTD_PONTO") Is DBNull.Value, 0, .Item("QTD_PONTO"))
                csClass.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
                csClass.SGLFUNDAMENTO = IIf(.Item("SGL_FUNDAMENTO") Is DBNull.Value, String.Empty, .Item("SGL_FUNDAMENTO"))
                csClass.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
                csClass.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))
                csClass.CODMODALIDADEESPORTIVA = IIf(.Item("COD_MODALIDADE_ESPORTIVA") Is DBNull.Value, 0, .Item("COD_MODALIDADE_ESPORTIVA"))

                csClass.Status = MConfig.enumDBStatus.NoChange
            End With
            If AllRows Then
                acsargList.Add(csClass)
            End If
        Next
        Return acsargList
    End Function
    Public Sub GetDetail(ByVal PKCODFUNDAMENTO As Integer)
        ' The key is an Integer, so the concatenated SQL holds only digits, e.g. 12 gives where
        ' cod_fundamento = 12.
        Dim sSql As String = "select * from fundamento" & " where cod_fundamento = " & CStr(PKCODFUNDAMENTO)
        Dim dtb As New DataTable
        dtb = ADados.ConsultarSQL(sSql)
        AtualizaCampos(dtb)
    End Sub
    ''' <summary>
    ''' NoInlining preserves this frame for the caller inspection in AtualizaCampos.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(Optional ByVal sWhere As String = "") As List(Of csFundamentoFields)
        Dim sSql As String = "select * from fundamento"
        If Trim(sWhere) <> String.Empty Then
            sSql += " where " & sWhere
        End If
        Dim dtb As New DataTable
        dtb = ADados.ConsultarSQL(sSql)
        Dim alist As List(Of csFundamentoFields) = AtualizaCampos(dtb)
        ' Returns an empty list rather than Nothing when no list comes back.
        If IsNothing(alist) Then
            alist = New List(Of csFundamentoFields)
        End If
        Return alist
    End Function


End Class
