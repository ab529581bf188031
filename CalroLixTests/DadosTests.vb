Imports GALRANIA.Dados
Imports Xunit

Public Class DadosTests

    <Fact>
    Public Sub RegistroSalvoLidoAlteradoExcluido()
        GameDb.Criar()
        Dim oFed As New csFederacao With {.NOMRAZAOSOCIAL = "Federação Teste", .Status = MConfig.enumDBStatus.Add}
        oFed.Submit()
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

End Class
