Partial Public Module MRelatoriosBasquete

    ''' <summary>True when the text is a date of the current culture: "25/12/2000" under pt-BR.</summary>
    Public Function isValidDate(ByVal sData As String) As Boolean
        Return IsDate(sData)
    End Function

End Module
