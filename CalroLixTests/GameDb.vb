Imports System.IO
Imports System.Data.SQLite
Imports GALRANIA.Tools

''' <summary>A fresh game database made from the shipped schema, opened through ConnectionProperties.</summary>
Public Module GameDb

    Public Function Criar() As String
        ' As MGlobal.Main: web service replies must not wait for the (UI) thread of the test.
        Windows.Forms.WindowsFormsSynchronizationContext.AutoInstall = False
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        Dim sPath As String = Path.Combine(Path.GetTempPath(), "CalroLixTests_" & Guid.NewGuid().ToString("N") & ".db")
        Properties.ConnectionProperties.ServerName = sPath
        Using conn As New SQLiteConnection(Properties.ConnectionProperties.BuildStringConn())
            conn.Open()
            For Each sFile As String In {"schema.sql", "referencia.sql"}
                Dim sFull As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, sFile)
                If File.Exists(sFull) Then
                    Using cmd As New SQLiteCommand(File.ReadAllText(sFull), conn)
                        cmd.ExecuteNonQuery()
                    End Using
                End If
            Next
        End Using
        Return sPath
    End Function

End Module
