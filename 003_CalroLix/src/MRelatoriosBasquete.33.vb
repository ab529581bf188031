Partial Public Module MRelatoriosBasquete

    ''' <summary>Shifts an "mm:ss" text by iSegundos, not below "00:00": ("02:00", -1) gives "01:59".</summary>
    Public Function ModificaTempo(ByVal sTempo As String, ByVal iSegundos As Integer) As String
        Dim iTotal As Integer = Math.Max(0, CInt(sTempo.Split(":"c)(0)) * 60 + CInt(sTempo.Split(":"c)(1)) + iSegundos)
        Return Format(iTotal \ 60, "00") & ":" & Format(iTotal Mod 60, "00")
    End Function

End Module
