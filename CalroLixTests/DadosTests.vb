' xUnit tests of the data classes' round trip through the game database, each starting with
' GameDb.Criar. Objects get Status Add, Edit or Delete and call Submit, then are read back through
' GetDetail or through raw SQL with GameDb.Executar. GetDetail is used with a key, which fills the
' object itself, and with a condition string, which returns a list of field records; one condition
' even starts with "where".
Imports GALRANIA.Dados
Imports Xunit

Public Class DadosTests

    <Fact>
    Public Sub RegistroSalvoLidoAlteradoExcluido()
        GameDb.Criar()
        Dim oFed As New csFederacao With {.NOMRAZAOSOCIAL = "Federação Teste", .Status = MConfig.enumDBStatus.Add}
        oFed.Submit()
        ' Submit with Add fills the object's key with the new row's value.
        Assert.True(oFed.PKCODFEDERACAO > 0)

        Dim oLida As New csFederacao
        oLida.GetDetail(oFed.PKCODFEDERACAO)
        Assert.Equal("Federação Teste", oLida.NOMRAZAOSOCIAL)

        oLida.NOMRAZAOSOCIAL = "Outra"
        oLida.Status = MConfig.enumDBStatus.Edit
        oLida.Submit()
        Assert.Equal("Outra", New csFederacao().GetDetail("COD_FEDERACAO = " & oFed.PKCODFEDERACAO).Single().NOMRAZAOSOCIAL)

        oLida.Status = MConfig.enumDBStatus.Delete
        oLida.Submit()
        ' After Delete, GetDetail("") returns an empty list, so the only row is gone.
        Assert.Empty(New csFederacao().GetDetail(""))
    End Sub

    <Fact>
    Public Sub GetDetailComESemWhere()
        GameDb.Criar()
        For Each sNome In {"A", "B"}
            Dim oTime As New csTime With {.NOMTIME = sNome, .Status = MConfig.enumDBStatus.Add}
            oTime.Submit()
        Next
        Assert.Equal(2, New csTime().GetDetail().Count)
        Assert.Equal("B", New csTime().GetDetail("NOM_TIME = 'B'").Single().NOMTIME)
    End Sub

    <Fact>
    Public Sub InclusaoDevolveAChaveNova()
        GameDb.Criar()
        ' A row with key 4 is inserted directly, and the next Add gets 5, one past it.
        GameDb.Executar("INSERT INTO MUDANCA_JOGO (COD_MUDANCA_JOGO) VALUES (4)")
        Dim oMud As New csMudancaJogo With {.DSCMOTIVOALTERACAO = "Chuva", .Status = MConfig.enumDBStatus.Add}
        oMud.Submit()
        Assert.Equal(5, oMud.PKCODMUDANCAJOGO)
        oMud.DSCMOTIVOALTERACAO = "Vento"
        oMud.Status = MConfig.enumDBStatus.Edit
        oMud.Submit()
        Assert.Equal("Vento", GameDb.Executar("SELECT DSC_MOTIVO_ALTERACAO FROM MUDANCA_JOGO WHERE COD_MUDANCA_JOGO = 5"))
        ' On an empty table the first Add gets key 1.
        Dim oVer As New csVersaoesumula With {.NUMVERSAOESUMULA = "2.0.4.0", .Status = MConfig.enumDBStatus.Add}
        oVer.Submit()
        Assert.Equal(1, oVer.PKCODVERSAOESUMULA)
    End Sub

    <Fact>
    Public Sub ListaComRegistroSemAlteracaoGravada()
        GameDb.Criar()
        For Each sNome In {"Copa", "Taça"}
            Dim oComp As New csCompeticao With {.NOMCOMPETICAO = sNome, .Status = MConfig.enumDBStatus.Add}
            oComp.Submit()
        Next
        Dim lista As List(Of csCompeticaoFields) = New csCompeticao().GetDetail("")
        ' The second item, key 2, is renamed without setting its Status, and submitting the list
        ' still writes the new name.
        lista(1).NOMCOMPETICAO = "Liga"
        Call New csCompeticao().Submit(lista)
        Assert.Equal("Liga", GameDb.Executar("SELECT NOM_COMPETICAO FROM COMPETICAO WHERE COD_COMPETICAO = 2"))
    End Sub

    <Fact>
    Public Sub GetDetailPelaChaveECondicaoComWhere()
        GameDb.Criar()
        ' In each table key 1 has federation 2 and key 2 has federation 1, so reading "N1", "P1"
        ' and "T1" shows that GetDetail(1) looks up the row key.
        GameDb.Executar("INSERT INTO NOTA_OFICIAL (COD_NOTA_OFICIAL, COD_FEDERACAO, NUM_NOTA_OFICIAL) VALUES (1, 2, 'N1'), (2, 1, 'N2')")
        GameDb.Executar("INSERT INTO PROTOCOLO (COD_PROTOCOLO, COD_FEDERACAO, NOM_RAZAO_SOCIAL) VALUES (1, 2, 'P1'), (2, 1, 'P2')")
        GameDb.Executar("INSERT INTO NOTICIA (COD_NOTICIA, COD_FEDERACAO, DSC_TITULO) VALUES (1, 2, 'T1'), (2, 1, 'T2')")
        Dim oNota As New csNotaOficial
        oNota.GetDetail(1)
        Assert.Equal("N1", oNota.NUMNOTAOFICIAL)
        Dim oProt As New csProtocolo
        oProt.GetDetail(1)
        Assert.Equal("P1", oProt.NOMRAZAOSOCIAL)
        Dim oNot As New csNoticia
        oNot.GetDetail(1)
        Assert.Equal("T1", oNot.DSCTITULO)
        GameDb.Executar("INSERT INTO ACAO_JOGO (COD_JOGO, NUM_ETAPA) VALUES (1, 1), (1, 2)")
        ' A condition that begins with "where" still selects the single row of etapa 2.
        Assert.Equal(2, New csAcaojogo().GetDetail("where NUM_ETAPA = 2").Single().NUMETAPA)
    End Sub

End Class
