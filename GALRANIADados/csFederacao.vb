Imports System.Linq
Imports System.Object
Imports System.Data
Imports System.Data.SQLite
Imports DBAccess.DBAccess

Public Class csFederacao
    Inherits csFederacaoFields
    Private ADados As DBAccess = New DBAccess()


    Public Sub New()

    End Sub

    ''' <summary>
    ''' Atualiza banco de dados, de acordo com Status do objeto de dados.  
    ''' </summary>
    ''' <remarks></remarks>
    ''' <revisionHistory>
    ''' <revision date=07/19/2016>Transportada classe para o projeto DBEsumula.</revision>
    ''' </revisionHistory>        
    Public Sub Submit()
        'Submete um discionário de campos da classe para tabela no BD
        Dim csFieldsClass As New List(Of csFederacaoFields)
        csFieldsClass.Add(Me)
        Submit(csFieldsClass)
    End Sub

    ''' <summary>
    ''' Atualiza banco de dados, de acordo com Status do objeto de dados.  
    ''' </summary>
    ''' <param name="csFieldsClass" type="List(of csFieldsClass)"></param>
    ''' <remarks></remarks>
    ''' <revisionHistory>
    ''' <revision date=04/14/2016>Método criado</revision>
    ''' </revisionHistory>    
    Public Sub Submit(csFieldsClass As List(Of csFederacaoFields))
        Dim bd_char As String = "@"    ''11/03/2016 - Alterado de : para @. Devido a um erro ao inserir registros

        'Submete um discionário de campos da classe para tabela no BD
        For Each pCampos As csFederacaoFields In csFieldsClass
            If pCampos.Status = MConfig.enumDBStatus.NoChange Then Continue For
            Dim command = New SQLiteCommand()

            Select Case pCampos.Status
                Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit

                    If pCampos.Status = MConfig.enumDBStatus.Add Then
                        command.CommandText = "INSERT INTO FEDERACAO(NOM_RAZAO_SOCIAL,NOM_FANTASIA,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO,NOM_PRESIDENTE,NUM_ULTIMO_BID,NOM_CTR_PROCESSO,NOM_IMAGEM,DSC_EMAIL_TECNICO,COD_CONFEDERACAO,COD_CPF_CNPJ,QTD_DIAS_DOWNLOAD_JOGO,COD_LIGA_ESPORTIVA,COD_FEDERACAO_REFERENCIA,IND_LIGA,QTD_DIAS_DOWNLOAD_BORDERO)" & _
                        "VALUES (" & bd_char & "NOM_RAZAO_SOCIAL," & bd_char & "NOM_FANTASIA," & bd_char & "DAT_CTR_INCLUSAO," & bd_char & "NOM_CTR_ACESSO," & bd_char & "NOM_PRESIDENTE," & bd_char & "NUM_ULTIMO_BID," & bd_char & "NOM_CTR_PROCESSO," & bd_char & "NOM_IMAGEM," & bd_char & "DSC_EMAIL_TECNICO," & bd_char & "COD_CONFEDERACAO," & bd_char & "COD_CPF_CNPJ," & bd_char & "QTD_DIAS_DOWNLOAD_JOGO," & bd_char & "COD_LIGA_ESPORTIVA," & bd_char & "COD_FEDERACAO_REFERENCIA," & bd_char & "IND_LIGA," & bd_char & "QTD_DIAS_DOWNLOAD_BORDERO);"

                        command.CommandText += "SELECT last_insert_rowid();"
                        command.Parameters.Add(bd_char & "COD_FEDERACAO", DbType.Int32)
                    Else
                        command.CommandText = "UPDATE FEDERACAO SET " & _
                        "NOM_RAZAO_SOCIAL = " & bd_char & "NOM_RAZAO_SOCIAL," & _
                        "NOM_FANTASIA = " & bd_char & "NOM_FANTASIA," & _
                        "DAT_CTR_INCLUSAO = " & bd_char & "DAT_CTR_INCLUSAO," & _
                        "NOM_CTR_ACESSO = " & bd_char & "NOM_CTR_ACESSO," & _
                        "NOM_PRESIDENTE = " & bd_char & "NOM_PRESIDENTE," & _
                        "NUM_ULTIMO_BID = " & bd_char & "NUM_ULTIMO_BID," & _
                        "NOM_CTR_PROCESSO = " & bd_char & "NOM_CTR_PROCESSO," & _
                        "NOM_IMAGEM = " & bd_char & "NOM_IMAGEM," & _
                        "DSC_EMAIL_TECNICO = " & bd_char & "DSC_EMAIL_TECNICO," & _
                        "COD_CONFEDERACAO = " & bd_char & "COD_CONFEDERACAO," & _
                        "COD_CPF_CNPJ = " & bd_char & "COD_CPF_CNPJ," & _
                        "QTD_DIAS_DOWNLOAD_JOGO = " & bd_char & "QTD_DIAS_DOWNLOAD_JOGO," & _
                        "COD_LIGA_ESPORTIVA = " & bd_char & "COD_LIGA_ESPORTIVA," & _
                        "COD_FEDERACAO_REFERENCIA = " & bd_char & "COD_FEDERACAO_REFERENCIA," & _
                        "IND_LIGA = " & bd_char & "IND_LIGA," & _
                        "QTD_DIAS_DOWNLOAD_BORDERO = " & bd_char & "QTD_DIAS_DOWNLOAD_BORDERO " & _
                        "WHERE COD_FEDERACAO = " & bd_char & "COD_FEDERACAO"

                        command.Parameters.Add(bd_char & "COD_FEDERACAO", DbType.Int32).Direction = ParameterDirection.Input
                        command.Parameters.Item(bd_char & "COD_FEDERACAO").Value = pCampos.PKCODFEDERACAO

                    End If

                    command.Parameters.Add(bd_char & "NOM_RAZAO_SOCIAL", DbType.[String]).Value = pCampos.NOMRAZAOSOCIAL
                    command.Parameters.Add(bd_char & "NOM_FANTASIA", DbType.[String]).Value = pCampos.NOMFANTASIA
                    command.Parameters.Add(bd_char & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = pCampos.DATCTRINCLUSAO
                    command.Parameters.Add(bd_char & "NOM_CTR_ACESSO", DbType.[String]).Value = pCampos.NOMCTRACESSO
                    command.Parameters.Add(bd_char & "NOM_PRESIDENTE", DbType.[String]).Value = pCampos.NOMPRESIDENTE
                    command.Parameters.Add(bd_char & "NUM_ULTIMO_BID", DbType.Int32).Value = pCampos.NUMULTIMOBID
                    command.Parameters.Add(bd_char & "NOM_CTR_PROCESSO", DbType.[String]).Value = pCampos.NOMCTRPROCESSO
                    command.Parameters.Add(bd_char & "NOM_IMAGEM", DbType.[String]).Value = pCampos.NOMIMAGEM
                    command.Parameters.Add(bd_char & "DSC_EMAIL_TECNICO", DbType.[String]).Value = pCampos.DSCEMAILTECNICO
                    command.Parameters.Add(bd_char & "COD_CONFEDERACAO", DbType.Int32).Value = pCampos.CODCONFEDERACAO
                    command.Parameters.Add(bd_char & "COD_CPF_CNPJ", DbType.[String]).Value = pCampos.CODCPFCNPJ
                    command.Parameters.Add(bd_char & "QTD_DIAS_DOWNLOAD_JOGO", DbType.Int32).Value = pCampos.QTDDIASDOWNLOADJOGO
                    command.Parameters.Add(bd_char & "COD_LIGA_ESPORTIVA", DbType.Int32).Value = pCampos.CODLIGAESPORTIVA
                    command.Parameters.Add(bd_char & "COD_FEDERACAO_REFERENCIA", DbType.Int32).Value = pCampos.CODFEDERACAOREFERENCIA
                    command.Parameters.Add(bd_char & "IND_LIGA", DbType.Boolean).Value = pCampos.INDLIGA
                    command.Parameters.Add(bd_char & "QTD_DIAS_DOWNLOAD_BORDERO", DbType.Int32).Value = pCampos.QTDDIASDOWNLOADBORDERO

                Case MConfig.enumDBStatus.Delete
                    command.CommandText = "DELETE FROM FEDERACAO WHERE COD_FEDERACAO = " & bd_char & "COD_FEDERACAO"
                    command.Parameters.Add(bd_char & "COD_FEDERACAO", DbType.Int32).Value = pCampos.PKCODFEDERACAO

            End Select

            Dim last_insert_rowid As Integer = ADados.ExecuteCommand(command, CommandType.Text)
            If pCampos.Status = MConfig.enumDBStatus.Add Then
                pCampos.PKCODFEDERACAO = last_insert_rowid
            End If

            pCampos.Status = MConfig.enumDBStatus.NoChange

        Next
    End Sub

    ''' <summary>
    ''' Atualiza dados de acordo com SQL de consultado. 
    ''' </summary> 
    ''' <param name="dtbAtualiza">DataTable como os dados a serem transferidos para objeto</param> 
    ''' <remarks></remarks>
    ''' <revisionHistory>
    ''' <revision date="04/26/2016">Transportada classe para o projeto DBEsumula</revision>
    ''' </revisionHistory>   
    Private Function AtualizaCampos(dtbAtualiza As DataTable) As List(Of csFederacaoFields)
        Dim sMethod As String = New StackTrace(True).GetFrame(1).GetMethod().GetParameters()(0).Name
        Dim bAtribuiResultado As Boolean = (sMethod = "sWhere")
        Dim col As List(Of csFederacaoFields) ''Lista utiliza quanso sWhere
        Dim pCampos As csFederacaoFields ''se List vazia, utiliza meso objeto

        If bAtribuiResultado = True Then
            col = New List(Of csFederacaoFields)
        End If

        For Each rowDSQL As DataRow In dtbAtualiza.Rows
            If bAtribuiResultado = True Then
                ''Cria objeto novo para adicionar a lista
                pCampos = New csFederacaoFields()
            Else
                ''Senão, utiliza o propir objeto, zera valor das variáveis
                pCampos = Me
            End If

            pCampos.LimpaVar()

            With rowDSQL
                ''Lê campos da Classe
                pCampos.PKCODFEDERACAO = IIf(.Item("COD_FEDERACAO") Is DBNull.Value, 0, .Item("COD_FEDERACAO"))
                pCampos.NOMRAZAOSOCIAL = IIf(.Item("NOM_RAZAO_SOCIAL") Is DBNull.Value, String.Empty, .Item("NOM_RAZAO_SOCIAL"))
                pCampos.NOMFANTASIA = IIf(.Item("NOM_FANTASIA") Is DBNull.Value, String.Empty, .Item("NOM_FANTASIA"))
                pCampos.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, DateTime.MinValue, .Item("DAT_CTR_INCLUSAO"))
                pCampos.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
                pCampos.NOMPRESIDENTE = IIf(.Item("NOM_PRESIDENTE") Is DBNull.Value, String.Empty, .Item("NOM_PRESIDENTE"))
                pCampos.NUMULTIMOBID = IIf(.Item("NUM_ULTIMO_BID") Is DBNull.Value, 0, .Item("NUM_ULTIMO_BID"))
                pCampos.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))
                pCampos.NOMIMAGEM = IIf(.Item("NOM_IMAGEM") Is DBNull.Value, String.Empty, .Item("NOM_IMAGEM"))
                pCampos.DSCEMAILTECNICO = IIf(.Item("DSC_EMAIL_TECNICO") Is DBNull.Value, String.Empty, .Item("DSC_EMAIL_TECNICO"))
                pCampos.CODCONFEDERACAO = IIf(.Item("COD_CONFEDERACAO") Is DBNull.Value, 0, .Item("COD_CONFEDERACAO"))
                pCampos.CODCPFCNPJ = IIf(.Item("COD_CPF_CNPJ") Is DBNull.Value, String.Empty, .Item("COD_CPF_CNPJ"))
                pCampos.QTDDIASDOWNLOADJOGO = IIf(.Item("QTD_DIAS_DOWNLOAD_JOGO") Is DBNull.Value, 0, .Item("QTD_DIAS_DOWNLOAD_JOGO"))
                pCampos.CODLIGAESPORTIVA = IIf(.Item("COD_LIGA_ESPORTIVA") Is DBNull.Value, 0, .Item("COD_LIGA_ESPORTIVA"))
                pCampos.CODFEDERACAOREFERENCIA = IIf(.Item("COD_FEDERACAO_REFERENCIA") Is DBNull.Value, 0, .Item("COD_FEDERACAO_REFERENCIA"))
                pCampos.INDLIGA = IIf(.Item("IND_LIGA") Is DBNull.Value, False, .Item("IND_LIGA"))
                pCampos.QTDDIASDOWNLOADBORDERO = IIf(.Item("QTD_DIAS_DOWNLOAD_BORDERO") Is DBNull.Value, 0, .Item("QTD_DIAS_DOWNLOAD_BORDERO"))

                pCampos.Status = MConfig.enumDBStatus.NoChange

            End With

            If bAtribuiResultado = True Then
                col.Add(pCampos)
            End If
        Next

        ''Retorna objeto preenchido 
        Return col
    End Function

    ''' <summary>
    ''' Retorna apenas um registro com base em PK. 
    ''' </summary>
    ''' <param name="PKCODFEDERACAO"></param>
    ''' <remarks>Atualmente (09.10), método não é utilizado. Mas, em alguns momentos, pode ser mais rápido do que outros.</remarks>
    ''' <revisionHistory>
    ''' <revision date="04/26/2016">Transportada classe para o projeto DBEsumula</revision>
    ''' </revisionHistory> 
    Public Sub GetDetail(ByVal PKCODFEDERACAO As Integer)

        'Consulta SQL
        Dim strSQL As String = "select * from FEDERACAO where cod_FEDERACAO = " & PKCODFEDERACAO

        'Ds com dados da consulta sql
        Dim dtbResultado As DataTable = New DataTable()

        'Preenche tabela com resultados da consulta sql
        dtbResultado = ADados.ConsultarSQL(strSQL)

        'Agora atualiza os dados do db no objeto
        Me.AtualizaCampos(dtbResultado)

    End Sub

    ''' <summary>
    ''' Retorna lista com base nas condições em (sWhere). 
    ''' </summary>
    ''' <param name="sWhere"></param>
    ''' <remarks>Utilizado para carregar dados iniciais e casos quando SQL caso seja apropriada</remarks>
    ''' <revisionHistory>
    ''' <revision date="04/26/2016">Transportada classe para o projeto DBEsumula</revision>
    ''' </revisionHistory>  
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csFederacaoFields)
        'Consulta SQL
        Dim strSQL As String = "select * from FEDERACAO"

        If Trim(sWhere) <> String.Empty Then
            strSQL += " where " & sWhere
        End If

        'Ds com dados da consulta sql
        Dim dtbResultado As DataTable = New DataTable()

        'Preenche tabela com resultados da consulta sql
        dtbResultado = ADados.ConsultarSQL(strSQL)

        'Agora atualiza os dados do db no objeto
        Dim col = Me.AtualizaCampos(dtbResultado)

        'Se coleção vazia, atualiza para "new list". Neste caso, manter objeto como menor prejuízo à aplicação
        If IsNothing(col) = True Then
            col = New List(Of csFederacaoFields)
        End If

        Return col

    End Function

End Class
