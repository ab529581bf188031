Imports System.IO
Imports System.Text

''' <summary>
''' Shared helpers of every part: error text, small text files and the connection string of the game
''' database that GALRANIA.Dados.DBAccess opens.
''' </summary>
Public Module Properties

    Public Function TrataErro(ByVal ex As Exception) As String
        Trace.WriteLine(ex.ToString())
        Return ex.Message
    End Function

    Public Sub GravarTxt(ByVal sTexto As String, ByVal sCaminho As String, ByVal modo As FileMode, ByVal encoding As Encoding)
        Using fs As New FileStream(sCaminho, modo, FileAccess.Write)
            Dim bytes As Byte() = If(encoding, Encoding.Default).GetBytes(sTexto)
            fs.Write(bytes, 0, bytes.Length)
        End Using
    End Sub

    Public Class ConnectionProperties
        Public Shared ServerName As String
        Public Shared UserDBPassword As String

        Public Shared Function BuildStringConn() As String
            Return "Data Source=" & ServerName & ";Version=3;"
        End Function
    End Class

End Module

Public Class Booleans
    Public Shared Function IsFalse(ByVal value As Object) As Boolean
        Return value Is Nothing OrElse IsDBNull(value) OrElse Not CBool(value)
    End Function
End Class
