''' <summary>
''' Record states that Submit reads to choose insert, update, delete or skip.
''' </summary>
Public Module MConfig

    Public Enum enumDBStatus
        NoChange = 0
        Edit = 1
        Add = 2
        Delete = 3
    End Enum

End Module
