''' <summary>
''' Gathers the enums that the rest of the program uses for game state, people, fouls, connections
''' and sport. Several enums tag each member with a StringValue attribute holding a string separate
''' from its numeric value. Code that reads the attribute gets that string, while a cast yields the
''' number. Because they live in a Module, the enums are reachable without qualification.
''' </summary>
Public Module Structures

    ''' <summary>
    ''' The only member is 1, so an uninitialized EnumBanco field holds 0, which has no name.
    ''' </summary>
    Public Enum EnumBanco
        SqlServer = 1
    End Enum

    Public Enum EnumCamisaPonto
        Camisa = 0
        Ponto = 1
    End Enum

    ''' <summary>
    ''' Values start at 1, so 0 is unnamed. The string on each member, not the number, is what an
    ''' attribute reader returns.
    ''' </summary>
    Public Enum EnumConexao
        <StringValue("CsPadrao")> Padrao = 1
        <StringValue("CsLocal")> Local = 2
        <StringValue("CsSellevo")> ServidorSellevo = 3
    End Enum

    ''' <summary>
    ''' Members are not declared in numeric order. The numbers form two contiguous ranges, 101 to
    ''' 103 and 201 to 221, so code should compare by value, never by declaration position.
    ''' </summary>
    Public Enum EnumFundamento
        <StringValue("E0274499-1E75-4ECC-A70F-54791BAB9263")> Arremesso2Pontos = 102
        <StringValue("82982F46-4F41-452F-A217-CA90D73B48C2")> Arremesso1Ponto = 101
        <StringValue("82982F46-4F41-452F-A217-CA90D73B48C8")> Arremesso3Pontos = 103
        <StringValue("82982F46-4F41-452F-A217-CA90D73B48C1")> FaltaTecnica1 = 201
        <StringValue("ADD97E35-D501-4B45-A7F7-342FBCDE064B")> FaltaAntidesportiva1 = 205
        <StringValue("954AE4B7-E909-48A3-AB94-338AC7009495")> FaltaDesqualificatoria1 = 206
        <StringValue("82982F46-4F41-452F-A217-CA90D73B48C6")> FaltaBancoB2 = 202
        <StringValue("D1E8323C-BC67-4C22-A504-3155D9A1A238")> FaltaBancoBC = 219
        <StringValue("5A493874-0CB2-41C5-B226-CF2B45993DC2")> FaltaBancoC2 = 220
        <StringValue("5F0F9F99-4BF0-4D89-9F0A-A902856FC797")> FaltaBancoCC = 221

        <StringValue("3E21D14C-51A8-4149-9AC1-BFB4B59DFF51")> FaltaPessoal = 204
        <StringValue("8D73ED72-244C-4E07-98D1-2106EEC64304")> FaltaPessoal1 = 207
        <StringValue("F2258974-CC25-41E0-BCD2-EE9E44564FDB")> FaltaPessoal3 = 203
        <StringValue("73E8DBF3-EAE4-4F6F-B310-A6297B6B14BB")> FaltaPessoalCompensado = 209
        <StringValue("54C78390-1D1D-4397-8E3E-DE7776038206")> FaltaPessoal2 = 208
        <StringValue("673ED390-191D-4C41-8DB1-4AEE63C6FC06")> FaltaTecnica2 = 210
        <StringValue("F947004D-4F4E-4FA8-A19C-9E8B20012631")> FaltaTecnica3 = 211
        <StringValue("52CAC5B5-6DFE-46AF-B311-896E8F48E807")> FaltaTecnicaCompensado = 212

        <StringValue("19EC6BA8-A91A-4632-A05A-D7678047DAF1")> FaltaAntidesportiva2 = 213
        <StringValue("3BF8AF7C-F778-4830-BCDC-86055A6FF037")> FaltaAntidesportiva3 = 214
        <StringValue("122811F4-DF25-4442-BBED-25ACB4A65514")> FaltaAntidesportivaCompensado = 215
        <StringValue("F7DB22C9-BC16-4709-8BDF-41D6D50EC24E")> FaltaDesqualificatoria2 = 216
        <StringValue("6F3C3DAE-A270-4500-8712-D298C0E66ED6")> FaltaDesqualificatoria3 = 217
        <StringValue("399018DE-443E-48C0-BE5E-D214455EEDE3")> FaltaDesqualificatoriaCompensado = 218
    End Enum

    ''' <summary>
    ''' Criado is 0, so a default or freshly allocated EnumStatusJogo already reads as Criado.
    ''' </summary>
    Public Enum EnumStatusJogo
        <StringValue("73001933-C8A9-4C26-A2D3-4558F8D2EC45")> Criado = 0
        <StringValue("8C1D0CC1-EF98-4DB7-BC08-766B9A1A71EC")> Exportado = 1
        <StringValue("1474F95B-E02C-473A-BF80-AFEF7BB2ACF7")> Importado = 2
        <StringValue("690DCECD-AAE2-44CA-9E8A-DE180DADE75E")> Iniciado = 3
        <StringValue("C1DC92B9-6170-43DC-A415-E630F06E2574")> Finalizado = 4
    End Enum

    ''' <summary>
    ''' Casa is 0, so an unset EnumTipoEquipe reads as Casa.
    ''' </summary>
    Public Enum EnumTipoEquipe
        Casa = 0
        Visitante = 1
    End Enum

    Public Enum EnumTipoPeriodo
        Impar = 0
        Par = 1
    End Enum

    ''' <summary>
    ''' The underlying type is Short. Values fall in two ranges, 100 to 107 and 200 to 205, and a
    ''' value outside them has no name.
    ''' </summary>
    Public Enum EnumTipoPessoa As Short
        <StringValue("2F421E03-B7C6-49E4-8B14-EA4B34E7E3BD")> Federacao = 100
        <StringValue("2F421E03-B7C6-49E4-8B14-EA4B34E7E3B7")> Arbitro = 101
        <StringValue("2F421E03-B7C6-49E4-8B14-EA4B34E7E3B9")> Apontador = 102
        <StringValue("D4DFC5D3-2FEF-4512-B2D7-36A8718C94C1")> Cronometrista = 103
        <StringValue("A43247A1-9ED6-4E32-8DEB-76A9C94D744D")> OperadorDe24 = 104
        <StringValue("AE55BA00-3ED6-4610-841E-DB5CFEDF1094")> Representante = 105
        <StringValue("9D5386F1-0C89-4FEB-A11E-06B3A6B87C53")> Fiscal1 = 106
        <StringValue("2F7A5CA0-967C-4AEA-990A-32236B676324")> Fiscal2 = 107
        <StringValue("9513F2AF-CF9C-4FCA-8795-882493839870")> Equipe = 200
        <StringValue("2F421E03-B7C6-49E4-8B14-EA4B34E7E3B3")> Atleta = 201
        <StringValue("CBEC2498-ED53-46FD-A9A6-60F0617925BE")> Diretor = 202
        <StringValue("F390D6F9-0103-4AC4-94F1-AD7F0D11182C")> Tecnico = 203
        <StringValue("919AA816-560C-470C-8FF8-41B6B3FFE2CB")> Fisioterapeuta = 204
        <StringValue("737A53B6-25D3-4435-94A4-E8D4ED47CB19")> AssistenteTecnico = 205
    End Enum

    ''' <summary>
    ''' Sim is 0 and Nao is 1, the reverse of a Boolean. For example,
    ''' CBool(EnumUltimoPontoPeriodo.Sim) is False.
    ''' </summary>
    Public Enum EnumUltimoPontoPeriodo
        Sim = 0
        Nao = 1
    End Enum

    ''' <summary>
    ''' Values start at 1, so 0 is unnamed. Tecnico here is 3, which is separate from
    ''' EnumTipoPessoa.Tecnico at 203.
    ''' </summary>
    Public Enum TipoJogador
        Reserva = 1
        Titular = 2
        Tecnico = 3
    End Enum

    ''' <summary>Sport codes as __Parametros.CodModalidade holds them (MODALIDADE_ESPORTIVA).</summary>
    Public Enum ModalidadeDeEsporte
        Basquete = 1
        Handebol = 2
        Futsal = 3
        Volei = 4
        Futebol = 5
        ''' <summary>
        ''' The value 6 is skipped, so casting 6 to ModalidadeDeEsporte gives a value with no name.
        ''' </summary>
        Fut7 = 7
    End Enum

End Module
