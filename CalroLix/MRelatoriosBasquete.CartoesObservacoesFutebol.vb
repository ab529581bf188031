' Builds report data: both card builders pass their fundamento codes unchanged to montaCartoes,
' and montaObservacoesFutebol returns a one-row table filled from the game named by
' __Parametros.CodJogo.
Imports GALRANIA.Dados
Partial Public Module MRelatoriosBasquete

#Region "Constantes"

#End Region

#Region "Variaveis"
#End Region

#Region "Funcoes"
    Function montaCartoesVermelhos(ByVal iCodFundamento As Integer()) As Object
        Return montaCartoes(iCodFundamento)
    End Function

    Function montaCartoesAmarelos(ByVal iCodFundamento As Integer()) As Object
        Return montaCartoes(iCodFundamento)
    End Function

    Function montaObservacoesFutebol() As Object
        Dim dt As DataTable = CType(createTableObservacoesFutebol(), DataTable)
        Dim oJogo As New csJogo
        ' The game's fields are read only after this load.
        oJogo.GetDetail(__Parametros.CodJogo)
        Dim dr As DataRow = dt.NewRow
        dr("acrescimos") = oJogo.DSCMOTIVOACRESCIMOS
        dr("relassistente") = oJogo.DSCRELATORIOASSISTENTE

        ' NewRow only creates a detached row, so without Add the returned table would be empty.
        dt.Rows.Add(dr)

        Return dt
    End Function
#End Region

End Module
