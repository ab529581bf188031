' Exercises the service client end to end: it writes a file, appends to it, then checks the file's
' size, its lines, the directory listing and a downloaded byte range.
Imports Xunit

''' <summary>The wsgrey client (004) against the federation stand-in that .ci/run starts on 127.0.0.1:8090.</summary>
Public Class WsgreyTests

    <Fact>
    Public Sub GravaLeEListaArquivoPeloServico()
        Dim ws As New eSumulaSync.ServicoEsumula.wsgrey
        Dim sId As String = ((Date.Now.Year - 356) + Date.Now.Day * 5 - 150) * 115 & "__pkey"
        ws.WriteFile(sId, "testes\wsgrey.txt", Text.Encoding.UTF8.GetBytes("linha 1"), False, "")
        ws.WriteFile(sId, "testes\wsgrey.txt", Text.Encoding.UTF8.GetBytes(vbLf & "linha 2"), True, "")
        ' "linha 1" (7 bytes) plus the LF (1 byte) plus "linha 2" (7 bytes) gives 15.
        Assert.Equal(15, ws.RetornaTamanhoArquivo("testes\wsgrey.txt"))
        Assert.Equal({"linha 1", "linha 2"}, ws.ReadLog(sId, "testes\wsgrey.txt"))
        Assert.True(ws.listFiles(sId, "testes", ".txt").Rows.Count >= 1)
        Dim sErro As String = Nothing
        ' The first 15 bytes of an SQLite database file are the standard "SQLite format 3" header
        ' text.
        Assert.Equal("SQLite format 3", Text.Encoding.ASCII.GetString(ws.DownloadFile(sId, 0, 15, sErro, True, "1")))
    End Sub

End Class
