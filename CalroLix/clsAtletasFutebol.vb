''' <summary>
''' One athlete row of the football grids: code, shirt number, name, penalty, starter. The order of the
''' properties is the grid's column order (CellFormatting reads the penalty from Cells(3)).
''' </summary>
Public Class clsAtletasFutebol
    Property codAtleta() As Integer
    Property numAtleta() As Integer
    Property nomAtleta() As String
    Property iPenalidade() As Integer
    Property bTitular() As Boolean
End Class
