' Persists and loads rows of the SOLICITACAO table through a DBAccess helper, using the inherited
' field properties as the in-memory record. Submit walks a list of records, turns each record's
' Status into an INSERT, UPDATE or DELETE run as a SQLite command, and then marks the record
' NoChange. GetDetail runs a select and hands the DataTable to AtualizaCampos, which either fills
' this instance or builds new instances, depending on which GetDetail overload called it. Empty
' strings, zero codes and DateTime.MinValue are written as NULL, and NULL columns are read back as
' those same values.
#Region " Imports "
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports System.Collections.Generic
#End Region
Public Class csSolicitacao
    Inherits csSolicitacaoFields

    Private ADados As DBAccess
    Public Sub New()
        ADados = New DBAccess()
    End Sub

    ''' <summary>
    ''' Saves only this instance by wrapping it in a one-item list, so its current Status decides
    ''' which statement runs.
    ''' </summary>
    Public Sub Submit()
        Submit((New csSolicitacaoFields() {Me}).ToList())
    End Sub

    ''' <summary>
    ''' Records are handled in list order with one command each; if one command fails, earlier
    ''' records have already been executed and marked NoChange.
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csSolicitacaoFields))
        Dim oCommand As SQLiteCommand
        Dim sParam As String = "@"

        For Each cField In csFieldsClass
            If cField.Status = MConfig.enumDBStatus.NoChange Then Continue For

            oCommand = New SQLiteCommand
            With oCommand
                Select Case cField.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        If cField.Status = MConfig.enumDBStatus.Add Then
                            ' The trailing SELECT last_insert_rowid() makes the batch yield the
                            ' rowid SQLite assigned, which is read back below as the new key.
                            .CommandText = "INSERT INTO SOLICITACAO (TIPO_SOLICITACAO,FILIADO_SOLICITANTE,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO,COD_USUARIO,IND_EFETIVADA,IND_DELETADA,COD_FILIADO,COD_TRANSFERENCIA,COD_ATLETA,COD_BID,NOME_SOLICITANTE,cod_federacao)" & _
                                           "VALUES (" & sParam & "TIPO_SOLICITACAO," & sParam & "FILIADO_SOLICITANTE," & sParam & "DAT_CTR_INCLUSAO," & sParam & "NOM_CTR_ACESSO," & sParam & "COD_USUARIO," & sParam & "IND_EFETIVADA," & sParam & "IND_DELETADA," & sParam & "COD_FILIADO," & sParam & "COD_TRANSFERENCIA," & sParam & "COD_ATLETA," & sParam & "COD_BID," & sParam & "NOME_SOLICITANTE," & sParam & "cod_federacao);SELECT last_insert_rowid();"

                            .Parameters.Add(sParam & "COD_SOLICITACAO", DbType.Int32)
                        Else
                            .CommandText = "UPDATE SOLICITACAO SET TIPO_SOLICITACAO = " & sParam & "TIPO_SOLICITACAO,FILIADO_SOLICITANTE = " & sParam & "FILIADO_SOLICITANTE,DAT_CTR_INCLUSAO = " & sParam & "DAT_CTR_INCLUSAO,NOM_CTR_ACESSO = " & sParam & "NOM_CTR_ACESSO,COD_USUARIO = " & sParam & "COD_USUARIO,IND_EFETIVADA = " & sParam & "IND_EFETIVADA,IND_DELETADA = " & sParam & "IND_DELETADA,COD_FILIADO = " & sParam & "COD_FILIADO,COD_TRANSFERENCIA = " & sParam & "COD_TRANSFERENCIA,COD_ATLETA = " & sParam & "COD_ATLETA,COD_BID = " & sParam & "COD_BID,NOME_SOLICITANTE = " & sParam & "NOME_SOLICITANTE,cod_federacao = " & sParam & "cod_federacao WHERE COD_SOLICITACAO  = " & sParam & "COD_SOLICITACAO"
                            .Parameters.Add(sParam & "COD_SOLICITACAO", DbType.Int32).Direction = ParameterDirection.Input
                            ' The WHERE clause matches on the record's current key, so the key
                            ' must already be loaded by GetDetail or by an earlier insert before
                            ' an Edit is submitted.
                            .Parameters(sParam & "COD_SOLICITACAO").Value = cField.PKCODSOLICITACAO
                        End If

                        ' These parameters are shared by insert and update. Empty strings, zero
                        ' codes and DateTime.MinValue are sent as NULL, which mirrors how
                        ' AtualizaCampos reads NULL back; for example, CODBID = 0 is stored as
                        ' NULL.
                        .Parameters.Add(sParam & "TIPO_SOLICITACAO", DbType.String, 50).Value = IIf(cField.TIPOSOLICITACAO = String.Empty, DBNull.Value, cField.TIPOSOLICITACAO)
                        .Parameters.Add(sParam & "FILIADO_SOLICITANTE", DbType.String, 100).Value = IIf(cField.FILIADOSOLICITANTE = String.Empty, DBNull.Value, cField.FILIADOSOLICITANTE)
                        .Parameters.Add(sParam & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(cField.DATCTRINCLUSAO = DateTime.MinValue, DBNull.Value, cField.DATCTRINCLUSAO)
                        .Parameters.Add(sParam & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(cField.NOMCTRACESSO = String.Empty, DBNull.Value, cField.NOMCTRACESSO)
                        .Parameters.Add(sParam & "COD_USUARIO", DbType.Int32).Value = IIf(cField.CODUSUARIO = 0, DBNull.Value, cField.CODUSUARIO)
                        .Parameters.Add(sParam & "IND_EFETIVADA", DbType.Boolean).Value = cField.INDEFETIVADA
                        .Parameters.Add(sParam & "IND_DELETADA", DbType.Boolean).Value = cField.INDDELETADA
                        .Parameters.Add(sParam & "COD_FILIADO", DbType.Int32).Value = IIf(cField.CODFILIADO = 0, DBNull.Value, cField.CODFILIADO)
                        .Parameters.Add(sParam & "COD_TRANSFERENCIA", DbType.Int32).Value = IIf(cField.CODTRANSFERENCIA = 0, DBNull.Value, cField.CODTRANSFERENCIA)
                        .Parameters.Add(sParam & "COD_ATLETA", DbType.Int32).Value = IIf(cField.CODATLETA = 0, DBNull.Value, cField.CODATLETA)
                        .Parameters.Add(sParam & "COD_BID", DbType.Int32).Value = IIf(cField.CODBID = 0, DBNull.Value, cField.CODBID)
                        .Parameters.Add(sParam & "NOME_SOLICITANTE", DbType.String, 1073741823).Value = IIf(cField.NOMESOLICITANTE = String.Empty, DBNull.Value, cField.NOMESOLICITANTE)
                        .Parameters.Add(sParam & "cod_federacao", DbType.Int32).Value = IIf(cField.codfederacao = 0, DBNull.Value, cField.codfederacao)
                    Case MConfig.enumDBStatus.Delete
                        .CommandText = "DELETE FROM SOLICITACAO WHERE COD_SOLICITACAO = " & sParam & "COD_SOLICITACAO"
                        .Parameters.Add(sParam & "COD_SOLICITACAO", DbType.Int32).Value = cField.PKCODSOLICITACAO
                End Select
            End With

            ' For an insert, the returned integer is the rowid selected by the batch; for other
            ' statuses it is discarded.
            Dim iNovaChave As Integer = ADados.ExecuteCommand(oCommand, CommandType.Text)
            ' Assigning the key while Status is still Add leaves it at Add, because the setter
            ' only changes NoChange to Edit.
            If cField.Status = MConfig.enumDBStatus.Add Then cField.PKCODSOLICITACAO = iNovaChave
            ' This must come after the key assignment. Resetting first would let the PK setter
            ' flip the record to Edit, and the next Submit would issue a redundant UPDATE.
            cField.Status = MConfig.enumDBStatus.NoChange
        Next

    End Sub


    ''' <summary>
    ''' The caller's first parameter name picks the mode. When the caller is GetDetail(sWhere), each
    ''' row becomes a new object in the returned list. Otherwise every row is copied into Me, so the
    ''' last row wins and the function returns Nothing.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csSolicitacaoFields)
        ' Frame 1 is the direct caller. This works because GetDetail(String) is marked NoInlining,
        ' and renaming its parameter would silently switch to the fill-Me mode.
        Dim lsbRetorno As Boolean = (New StackTrace(True)).GetFrame(1).GetMethod().GetParameters()(0).Name = "sWhere"
        If lsbRetorno Then
            AtualizaCampos = New List(Of csSolicitacaoFields)
        End If
        Dim cCampos As csSolicitacaoFields
        Dim oRow As DataRow
        For Each oRow In dtbAtualiza.Rows
            If lsbRetorno Then
                cCampos = New csSolicitacaoFields
            Else
                cCampos = Me
            End If
            ' LimpaVar sets Status to Add, so the setters below leave it there instead of flipping
            ' it to Edit; Status is then forced to NoChange after all columns are copied.
            cCampos.LimpaVar()
            With oRow
                ' Preenche os campos da classe com os dados da tabela
                cCampos.PKCODSOLICITACAO = IIf(.Item("COD_SOLICITACAO") Is DBNull.Value, 0, .Item("COD_SOLICITACAO"))
                cCampos.TIPOSOLICITACAO = .Item("TIPO_SOLICITACAO") & ""
                cCampos.FILIADOSOLICITANTE = .Item("FILIADO_SOLICITANTE") & ""
                cCampos.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, DateTime.MinValue, .Item("DAT_CTR_INCLUSAO"))
                cCampos.NOMCTRACESSO = .Item("NOM_CTR_ACESSO") & ""
                cCampos.CODUSUARIO = IIf(.Item("COD_USUARIO") Is DBNull.Value, 0, .Item("COD_USUARIO"))
                cCampos.INDEFETIVADA = .Item("IND_EFETIVADA") & ""
                cCampos.INDDELETADA = .Item("IND_DELETADA") & ""
                cCampos.CODFILIADO = IIf(.Item("COD_FILIADO") Is DBNull.Value, 0, .Item("COD_FILIADO"))
                cCampos.CODTRANSFERENCIA = IIf(.Item("COD_TRANSFERENCIA") Is DBNull.Value, 0, .Item("COD_TRANSFERENCIA"))
                cCampos.CODATLETA = IIf(.Item("COD_ATLETA") Is DBNull.Value, 0, .Item("COD_ATLETA"))
                cCampos.CODBID = IIf(.Item("COD_BID") Is DBNull.Value, 0, .Item("COD_BID"))
                cCampos.NOMESOLICITANTE = .Item("NOME_SOLICITANTE") & ""
                cCampos.codfederacao = IIf(.Item("cod_federacao") Is DBNull.Value, 0, .Item("cod_federacao"))
                cCampos.Status = MConfig.enumDBStatus.NoChange
            End With
            If lsbRetorno Then
                AtualizaCampos.Add(cCampos)
            End If
        Next
    End Function


    ''' <summary>
    ''' Loads the record with this key into Me through AtualizaCampos's fill mode; when no row
    ''' matches, Me keeps its previous values and Status.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODSOLICITACAO As Int32)

        Dim sSQL As String = "select * from solicitacao where cod_solicitacao = " & PKCODSOLICITACAO
        Dim dtbDados As New DataTable
        dtbDados = ADados.ConsultarSQL(sSQL)
        AtualizaCampos(dtbDados)

    End Sub


    ''' <summary>
    ''' sWhere is appended after WHERE as raw SQL text, and a blank or whitespace-only filter
    ''' returns every row. NoInlining keeps this method as its own stack frame so AtualizaCampos can
    ''' recognise it.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csSolicitacaoFields)
        Dim sSQL As String
        Dim dtbDados As DataTable
        sSQL = "select * from solicitacao "
        If Trim(sWhere) <> String.Empty Then
            sSQL = sSQL & " where " & sWhere
        End If

        dtbDados = New DataTable
        dtbDados = ADados.ConsultarSQL(sSQL)
        GetDetail = AtualizaCampos(dtbDados)
        ' Callers get an empty list rather than Nothing even if AtualizaCampos ran in fill-Me
        ' mode.
        If IsNothing(GetDetail) Then
            GetDetail = New List(Of csSolicitacaoFields)
        End If
    End Function


End Class
