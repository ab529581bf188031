''' <summary>
''' One staff row of the football grids: code, name, function, penalty (grid column order).
''' </summary>
Public Class clsProfissionaisFutebol
    Property codProfissional() As Integer
    Property nomProfissional() As String
    Property nomFuncao() As String
    Property iPenalidade() As Integer
End Class
