''' <summary>
''' Saves and loads HISTORICO_VERSAO rows, holding each row in csHistoricoversaoFields, which tracks
''' a Status next to the column values. Setting any property turns NoChange into Edit, LimpaVar
''' marks a blank object as Add, and DeleteRecord marks Delete. Submit reads that Status to issue an
''' INSERT, UPDATE or DELETE, then resets it to NoChange. GetDetail selects rows, and AtualizaCampos
''' turns them into field objects, either in this instance or in a new list depending on the caller.
''' A new record is therefore created with LimpaVar, then property sets, then Submit.
''' </summary>
Public Class csHistoricoversao
    Inherits csHistoricoversaoFields
    ''' <summary>
    ''' Each instance owns its own DBAccess, used by every query and command of this object.
    ''' </summary>
    Private ADados As New DBAccess

    ''' <summary>
    ''' Salva o registro corrente no banco de dados
    ''' </summary>
    Public Sub Submit()
        ' Single-record save reuses the list path. Me itself receives its new key and NoChange
        ' status.
        Dim objList As New List(Of csHistoricoversaoFields) From {Me}
        Me.Submit(objList)
    End Sub

    ''' <summary>
    ''' Salva a lista de objetos no banco de dados
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csHistoricoversaoFields))
        Dim objCommand As SQLite.SQLiteCommand
        Dim NOMPARAM As String = "@"

        ' Items run in list order with one command each. An exception stops the loop, and items
        ' before it have already been reset to NoChange.
        For Each objItem In csFieldsClass
            ' Items loaded and not edited since are skipped.
            If objItem.Status = enumDBStatus.NoChange Then Continue For
            objCommand = New SQLite.SQLiteCommand

            With objCommand
                Select Case objItem.Status
                    Case enumDBStatus.Edit, enumDBStatus.Add
                        If (objItem.Status = enumDBStatus.Add) Then
                            ' Column order and VALUES order must match the parameters added below.
                            ' The trailing select of last_insert_rowid() makes ExecuteCommand's
                            ' integer result the new key.
                            .CommandText = "INSERT INTO HISTORICO_VERSAO(NUM_MAJOR,NUM_MINOR,NUM_BUILD,NUM_REVISION,DSC_VERSAO,IND_SUPORTE,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO)VALUES (" + NOMPARAM + "NUM_MAJOR," + NOMPARAM + "NUM_MINOR," + NOMPARAM + "NUM_BUILD," + NOMPARAM + "NUM_REVISION," + NOMPARAM + "DSC_VERSAO," + NOMPARAM + "IND_SUPORTE," + NOMPARAM + "DAT_CTR_INCLUSAO," + NOMPARAM + "NOM_CTR_ACESSO);"
                            .CommandText += "SELECT last_insert_rowid();"
                            .Parameters.Add(NOMPARAM + "COD_HISTORICO_VERSAO", DbType.Int32)

                        Else
                            ' All columns are rewritten, and the row is found by
                            ' PKCODHISTORICOVERSAO, which must still hold the stored key.
                            .CommandText = "UPDATE HISTORICO_VERSAO SET NUM_MAJOR = " + NOMPARAM + "NUM_MAJOR,NUM_MINOR = " + NOMPARAM + "NUM_MINOR,NUM_BUILD = " + NOMPARAM + "NUM_BUILD,NUM_REVISION = " + NOMPARAM + "NUM_REVISION,DSC_VERSAO = " + NOMPARAM + "DSC_VERSAO,IND_SUPORTE = " + NOMPARAM + "IND_SUPORTE,DAT_CTR_INCLUSAO = " + NOMPARAM + "DAT_CTR_INCLUSAO,NOM_CTR_ACESSO = " + NOMPARAM + "NOM_CTR_ACESSO WHERE COD_HISTORICO_VERSAO = " + NOMPARAM + "COD_HISTORICO_VERSAO"
                            .Parameters.Add(NOMPARAM + "COD_HISTORICO_VERSAO", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(NOMPARAM + "COD_HISTORICO_VERSAO").Value = objItem.PKCODHISTORICOVERSAO

                        End If

                        .Parameters.Add(NOMPARAM + "NUM_MAJOR", DbType.Int32).Value = objItem.NUMMAJOR
                        .Parameters.Add(NOMPARAM + "NUM_MINOR", DbType.Int32).Value = objItem.NUMMINOR
                        .Parameters.Add(NOMPARAM + "NUM_BUILD", DbType.Int32).Value = objItem.NUMBUILD
                        .Parameters.Add(NOMPARAM + "NUM_REVISION", DbType.Int32).Value = objItem.NUMREVISION
                        .Parameters.Add(NOMPARAM + "DSC_VERSAO", DbType.String).Value = objItem.DSCVERSAO
                        ' Bound as DbType.Boolean, and when loading, a NULL in this column reads
                        ' back as False.
                        .Parameters.Add(NOMPARAM + "IND_SUPORTE", DbType.Boolean).Value = objItem.INDSUPORTE
                        .Parameters.Add(NOMPARAM + "DAT_CTR_INCLUSAO", DbType.DateTime).Value = objItem.DATCTRINCLUSAO
                        .Parameters.Add(NOMPARAM + "NOM_CTR_ACESSO", DbType.String).Value = objItem.NOMCTRACESSO

                    Case enumDBStatus.Delete
                        ' Delete binds only the key. The object keeps its values and ends with
                        ' Status NoChange.
                        .CommandText = "DELETE FROM HISTORICO_VERSAO WHERE COD_HISTORICO_VERSAO = " + NOMPARAM + "COD_HISTORICO_VERSAO"
                        .Parameters.Add(NOMPARAM + "COD_HISTORICO_VERSAO", DbType.Int32).Value = objItem.PKCODHISTORICOVERSAO

                End Select

                Dim intTemp As Integer = Me.ADados.ExecuteCommand(objCommand, CommandType.Text)

                If objItem.Status = enumDBStatus.Add Then
                    ' For example, if the insert gets rowid 7, PKCODHISTORICOVERSAO becomes 7. Its
                    ' setter sees Status Add and leaves it, and the next line then sets NoChange.
                    objItem.PKCODHISTORICOVERSAO = intTemp
                End If
                objItem.Status = enumDBStatus.NoChange
            End With
        Next
    End Sub

    ''' <summary>
    ''' Atualiza os campos de controle com o DataTable 
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As System.Data.DataTable) As List(Of csHistoricoversaoFields)
        ' Same caller test as in the other data classes. If frame 1's first parameter is sWhere,
        ' rows become a new list; otherwise each row is loaded into Me and Nothing is returned.
        ' NoInlining on GetDetail(sWhere) keeps that overload as frame 1.
        Dim blnRetorno As Boolean = (New StackTrace(True)).GetFrame(1).GetMethod().GetParameters(0).Name = "sWhere"

        Dim objListRetorno As List(Of csHistoricoversaoFields) = Nothing
        If blnRetorno Then
            objListRetorno = New List(Of csHistoricoversaoFields)
        End If
        Dim objReturn As csHistoricoversaoFields

        For Each dtbRow As DataRow In dtbAtualiza.Rows
            If blnRetorno Then
                objReturn = New csHistoricoversaoFields
            Else
                ' With several rows Me ends up holding the last one, and with none Me is left
                ' unchanged.
                objReturn = Me
            End If
            ' LimpaVar sets Status to Add, so the property setters below keep Add instead of
            ' switching to Edit, and Status is forced to NoChange at the end.
            objReturn.LimpaVar()

            With dtbRow
                objReturn.PKCODHISTORICOVERSAO = IIf(.Item("COD_HISTORICO_VERSAO") Is DBNull.Value, 0, .Item("COD_HISTORICO_VERSAO"))
                objReturn.NUMMAJOR = IIf(.Item("NUM_MAJOR") Is DBNull.Value, 0, .Item("NUM_MAJOR"))
                objReturn.NUMMINOR = IIf(.Item("NUM_MINOR") Is DBNull.Value, 0, .Item("NUM_MINOR"))
                objReturn.NUMBUILD = IIf(.Item("NUM_BUILD") Is DBNull.Value, 0, .Item("NUM_BUILD"))
                objReturn.NUMREVISION = IIf(.Item("NUM_REVISION") Is DBNull.Value, 0, .Item("NUM_REVISION"))
                objReturn.DSCVERSAO = IIf(.Item("DSC_VERSAO") Is DBNull.Value, String.Empty, .Item("DSC_VERSAO"))
                ' NULL maps to 0, String.Empty, False or Date.MinValue, the same defaults LimpaVar
                ' sets.
                objReturn.INDSUPORTE = IIf(.Item("IND_SUPORTE") Is DBNull.Value, False, .Item("IND_SUPORTE"))
                objReturn.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
                objReturn.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
                objReturn.Status = enumDBStatus.NoChange
            End With

            If blnRetorno Then
                objListRetorno.Add(objReturn)
            End If
        Next
        Return objListRetorno
    End Function

    ''' <summary>
    ''' Traz todos os campos da tabela HISTORICO_VERSAO, utilizando as chaves da tabela
    ''' </summary>
    ''' <param name="PKCODHISTORICOVERSAO">Indica o PKCODHISTORICOVERSAO para consulta dos dados</param>
    Public Sub GetDetail(ByVal PKCODHISTORICOVERSAO As Integer)
        Dim strSQL As String
        ' For example, key 5 gives select * from HISTORICO_VERSAO where cod_HISTORICO_VERSAO = 5,
        ' loaded into Me.
        strSQL = "select * from HISTORICO_VERSAO" +
            " where cod_HISTORICO_VERSAO = " + CStr(PKCODHISTORICOVERSAO)

        Dim dtbDados As New DataTable
        dtbDados = ADados.ConsultarSQL(strSQL)

        Me.AtualizaCampos(dtbDados)
    End Sub

    ''' <summary>
    ''' Traz todos os campos da tabela HISTORICO_VERSAO, utilizando um parâmetro para filtrar os registros
    ''' </summary>
    ''' <param name="sWhere">Pode passar o WHERE com o nome do campo
    '''  ou passar o parâmetro sem o WHERE, apenas o nome do campo. Neste caso, 
    '''    deve-se passar com o ALIAS da tabela.
    '''    Ex: Where NomeCampo = 1 ou NomeTabela.NomeCampo = 1
    ''' </param>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csHistoricoversaoFields)
        Dim strSQL As String
        strSQL = "select * from HISTORICO_VERSAO"

        ' A blank filter selects all rows. Otherwise the text always goes after " where ", so it
        ' must be the bare condition. For example, NUM_MAJOR = 2 gives select * from
        ' HISTORICO_VERSAO where NUM_MAJOR = 2.
        If Trim(sWhere) <> String.Empty Then
            strSQL += " where " + sWhere
        End If

        Dim dtbDados As New DataTable
        dtbDados = ADados.ConsultarSQL(strSQL)

        Dim objReturn As List(Of csHistoricoversaoFields)
        objReturn = Me.AtualizaCampos(dtbDados)
        ' Callers always receive a list, empty when nothing matched.
        If IsNothing(objReturn) Then
            objReturn = New List(Of csHistoricoversaoFields)
        End If
        Return objReturn
    End Function

End Class

''' <summary>
''' Classe que possui as propriedades da entidade
''' </summary>
Public Class csHistoricoversaoFields
    ''' <summary>
    ''' Change-tracking state read by Submit. It is Add after LimpaVar, Edit after a setter runs on
    ''' a NoChange object, Delete after DeleteRecord, and NoChange after a load or a submit.
    ''' </summary>
    Private iStatus As enumDBStatus

    'Variáveis das colunas do Banco
    Private M_CODHISTORICOVERSAO As Integer
    Private M_NUMMAJOR As Integer
    Private M_NUMMINOR As Integer
    Private M_NUMBUILD As Integer
    Private M_NUMREVISION As Integer
    Private M_DSCVERSAO As String
    Private M_INDSUPORTE As Boolean
    Private M_DATCTRINCLUSAO As Date
    Private M_NOMCTRACESSO As String

    ''' <summary>
    ''' Plain setter with no transition rule, used by the loader and by Submit to force a state.
    ''' </summary>
    Public Property Status() As enumDBStatus
        Get
            Return iStatus
        End Get
        Set(ByVal value As enumDBStatus)
            iStatus = value
        End Set
    End Property

    'Propriedades
    Public Property PKCODHISTORICOVERSAO() As Integer
        Get
            Return M_CODHISTORICOVERSAO
        End Get
        Set(ByVal value As Integer)
            ' Every property setter follows this rule: only NoChange becomes Edit. Add and Delete
            ' survive later property changes, so editing a record marked for deletion still
            ' deletes it on Submit.
            M_CODHISTORICOVERSAO = value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NUMMAJOR() As Integer
        Get
            Return M_NUMMAJOR
        End Get
        Set(ByVal value As Integer)
            M_NUMMAJOR = value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NUMMINOR() As Integer
        Get
            Return M_NUMMINOR
        End Get
        Set(ByVal value As Integer)
            M_NUMMINOR = value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NUMBUILD() As Integer
        Get
            Return M_NUMBUILD
        End Get
        Set(ByVal value As Integer)
            M_NUMBUILD = value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NUMREVISION() As Integer
        Get
            Return M_NUMREVISION
        End Get
        Set(ByVal value As Integer)
            M_NUMREVISION = value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property DSCVERSAO() As String
        Get
            Return M_DSCVERSAO
        End Get
        Set(ByVal value As String)
            M_DSCVERSAO = value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property INDSUPORTE() As Boolean
        Get
            Return M_INDSUPORTE
        End Get
        Set(ByVal value As Boolean)
            M_INDSUPORTE = value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property DATCTRINCLUSAO() As Date
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(ByVal value As Date)
            M_DATCTRINCLUSAO = value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    Public Property NOMCTRACESSO() As String
        Get
            Return M_NOMCTRACESSO
        End Get
        Set(ByVal value As String)
            M_NOMCTRACESSO = value
            If iStatus = enumDBStatus.NoChange Then
                iStatus = enumDBStatus.Edit
            End If
        End Set
    End Property

    ''' <summary>
    ''' Limpa as variáves..
    ''' </summary>
    Public Sub LimpaVar()
        ' Writes the fields directly, bypassing the setters, then marks the object Add so the next
        ' Submit inserts it.
        M_CODHISTORICOVERSAO = 0
        M_NUMMAJOR = 0
        M_NUMMINOR = 0
        M_NUMBUILD = 0
        M_NUMREVISION = 0
        M_DSCVERSAO = String.Empty
        M_INDSUPORTE = False
        M_DATCTRINCLUSAO = Date.MinValue
        M_NOMCTRACESSO = String.Empty
        iStatus = enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Método que deleta um registro
    ''' </summary>
    Public Sub DeleteRecord()
        ' Only flags the object. The row is removed on the next Submit, which binds
        ' PKCODHISTORICOVERSAO as the key.
        iStatus = enumDBStatus.Delete
    End Sub

End Class
