' Exports game data as XML files and checks for a game's local database file. GerarXML picks one
' query by tipo, each filtered by codigo. ParaDataTable turns the query's rows into a DataTable,
' and GerarXML writes that table with its schema, inside a DataSet named bancos, to the XML folder
' beside the program. The file name joins tipo and codigo, so a later call with the same pair
' replaces the earlier file. verificarDados only looks for Bancos\Jogo_<code>.db in the same base
' folder and reads nothing from it.
Imports CalroLix.MGlobal
Imports GALRANIA
Imports System.Data.SqlClient
Imports System.Data
Public Module FuncoesPublicas

    ''' <summary>
    ''' Writes the data for codigo to XML\<tipo>_<codigo>.xml beside the program. tipo is "Lance", "Tempo",
    ''' "Substituicao", "Deleta", "InicioJogo" or "FimJogo"; any other value throws.
    ''' </summary>
    Public Sub GerarXML(ByVal codigo As Integer, ByVal tipo As String)
        Try
            ' When UsaInternet is False nothing is queried or written, and the sub returns without
            ' any error.
            If __Parametros.UsaInternet Then
                Dim ds As New DataSet("bancos")
                Dim dt As DataTable, dt2 As Object
                ' Shared by the Lance and Substituicao branches, which both take the team from a
                ' lineup row.
                Dim escalacaoProxy As New GALRANIA.Dados.csEscalacaojogo
                If tipo = "Lance" Then

                    ' For Lance, codigo is a game key: each play of that game is returned with the
                    ' game's current score, repeated on every row, and the fundamento's foul flag.
                    Dim acaojogoProxy As New GALRANIA.Dados.csAcaojogo
                    Dim jogoProxy As New GALRANIA.Dados.csJogo
                    Dim fundamentoProxy As New GALRANIA.Dados.csFundamento

                    ' The team is reached through the athlete's lineup row, not through the play
                    ' itself. QTDPONTO becomes 0 when the fundamento has no point value.
                    dt2 = From AJ In acaojogoProxy.GetDetail(String.Empty) _
                          Join J In jogoProxy.GetDetail(String.Empty) On AJ.CODJOGO Equals J.PKCODJOGO _
                          Join F In fundamentoProxy.GetDetail(String.Empty) On AJ.CODFUNDAMENTO Equals F.PKCODFUNDAMENTO _
                          Join EJ In escalacaoProxy.GetDetail(String.Empty) On AJ.CODATLETA Equals EJ.CODATLETA _
                          Where AJ.CODJOGO = codigo _
                          Select PKCODACAOJOGO = AJ.PKCODACAOJOGO,
                                 CODJOGO = AJ.CODJOGO,
                                 QTDTEMPOJOGO = AJ.QTDTEMPOJOGO,
                                 PKCODTIME = EJ.CODTIME,
                                 CODATLETA = AJ.CODATLETA,
                                 CODFUNDAMENTO = AJ.CODFUNDAMENTO,
                                 NUMETAPA = AJ.NUMETAPA,
                                 QTDPLACAREQUIPEA = J.QTDPLACAREQUIPEA,
                                 QTDPLACAREQUIPEB = J.QTDPLACAREQUIPEB,
                                 INDFALTA = F.INDFALTA,
                                 DATCTRINCLUSAO = AJ.DATCTRINCLUSAO,
                                 QTDPONTO = If(IsDBNull(F.QTDPONTO), 0, F.QTDPONTO)

                ElseIf tipo = "Tempo" Then

                    Dim pedidotempoProxy As New GALRANIA.Dados.csPedidotempo
                    ' Time-out requests of game codigo, one row per request, with the requesting
                    ' team and stage.
                    dt2 = From PT In pedidotempoProxy.GetDetail(String.Empty) Where PT.CODJOGO = codigo _
                          Select PKCODPEDIDOTEMPO = PT.PKCODPEDIDOTEMPO,
                                 CODJOGO = PT.CODJOGO,
                                 CODTIME = PT.CODTIME,
                                 NUMETAPA = PT.NUMETAPA,
                                 DATCTRINCLUSAO = PT.DATCTRINCLUSAO

                ElseIf tipo = "Substituicao" Then

                    Dim substituicaoProxy As New GALRANIA.Dados.csSubstituicao
                    ' The team comes from the incoming athlete's lineup row, and Distinct removes
                    ' duplicate rows that this join can produce.
                    dt2 = From S In substituicaoProxy.GetDetail(String.Empty) _
                          Join EJ In escalacaoProxy.GetDetail(String.Empty) On S.CODATLETAENTRADA Equals EJ.CODATLETA _
                          Where S.CODJOGO = codigo _
                          Select PKCODSUBSTITUICAO = S.PKCODSUBSTITUICAO,
                                 CODJOGO = S.CODJOGO,
                                 PKCODTIME = EJ.CODTIME,
                                 CODATLETAENTRADA = S.CODATLETAENTRADA,
                                 CODATLETASAIDA = S.CODATLETASAIDA,
                                 NUMETAPA = S.NUMETAPA,
                                 DATCTRINCLUSAO = S.DATCTRINCLUSAO _
                          Distinct

                ElseIf tipo = "Deleta" Then

                    ' Here codigo is a play key (PKCODACAOJOGO), not a game key, so the file is
                    ' named after the play.
                    dt2 = From AJ In New GALRANIA.Dados.csAcaojogo().GetDetail(String.Empty) Where AJ.PKCODACAOJOGO = codigo _
                          Select PKCODACAOJOGO = AJ.PKCODACAOJOGO, CODJOGO = AJ.CODJOGO

                ElseIf tipo = "InicioJogo" Or tipo = "FimJogo" Then

                    ' Game start and game end write the same score and status fields; only the
                    ' file name differs by tipo.
                    dt2 = From J In New GALRANIA.Dados.csJogo().GetDetail(String.Empty) Where J.PKCODJOGO = codigo _
                          Select PKCODJOGO = J.PKCODJOGO, QTDPLACAREQUIPEA = J.QTDPLACAREQUIPEA, QTDPLACAREQUIPEB = J.QTDPLACAREQUIPEB,
                                 INDJOGOINICIADO = J.INDJOGOINICIADO, DATTERMINO = J.DATTERMINO

                Else
                    ' This is raised inside the Try, so the caller receives it rewrapped by the
                    ' Catch below.
                    Throw New Exception("Tipo de ação não encontrado.")
                End If

                ' dt2 holds the result of whichever query branch ran.
                dt = ParaDataTable(dt2)
                ds.Tables.Add(dt.Copy)
                ' Example: tipo Tempo and codigo 12 give XML\Tempo_12.xml under the program's base
                ' folder.
                Dim filename As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "XML", tipo & "_" & codigo & ".xml")
                ' CreateDirectory does nothing when the XML folder already exists, so it can run
                ' on every call.
                IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(filename))
                ' WriteSchema stores column names and types with the data so a reader can rebuild
                ' typed columns; an existing file with the same name is overwritten.
                ds.WriteXml(filename, XmlWriteMode.WriteSchema)
            End If
        Catch ex As Exception
            ' Any failure, including an unknown tipo, is rethrown as a new exception whose message
            ' gains the GerarXML tag after passing through TrataErro.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - GerarXML - linha: " & CStr(Erl()))))
        End Try
    End Sub

    ''' <summary>A table with one column per property of the query's rows.</summary>
    Private Function ParaDataTable(ByVal linhas As IEnumerable) As DataTable
        ' Columns come from the first row's properties, so all rows must share that type; an empty
        ' sequence gives a table with no columns and no rows.
        Dim dt As New DataTable("dados")
        For Each linha As Object In linhas
            Dim props = linha.GetType().GetProperties()
            If dt.Columns.Count = 0 Then
                For Each p In props
                    ' DataTable columns cannot use Nullable(Of T), so a nullable property gets its
                    ' underlying type, for example Integer? becomes Integer.
                    dt.Columns.Add(p.Name, If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType))
                Next
            End If
            ' Values follow the same property order used for the columns, and Nothing is stored as
            ' DBNull.
            dt.Rows.Add(props.Select(Function(p) If(p.GetValue(linha, Nothing), DBNull.Value)).ToArray())
        Next
        Return dt
    End Function

    ''' <summary>True when the game already has its database in Bancos (downloaded before by this official).</summary>
    Public Function verificarDados(ByVal iCodJogo As Integer) As Boolean
        ' Only existence is tested; for example, 7 checks Bancos\Jogo_7.db without opening it.
        Return IO.File.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Bancos", "Jogo_" & iCodJogo & ".db"))
    End Function

End Module
