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

    ''' <summary>Runs one statement with @p0, @p1... on the current test database; answers its first value.</summary>
    Public Function Executar(ByVal sSql As String, ByVal ParamArray valores() As Object) As Object
        Using conn As New SQLiteConnection(Properties.ConnectionProperties.BuildStringConn())
            conn.Open()
            Using cmd As New SQLiteCommand(sSql, conn)
                For i As Integer = 0 To valores.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, valores(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Selects the rows of a grid, as clicks do.</summary>
    Public Sub Selecionar(ByVal dgv As Windows.Forms.DataGridView, ByVal ParamArray linhas() As Integer)
        dgv.ClearSelection()
        For Each i In linhas
            dgv.Rows(i).Selected = True
        Next
    End Sub

    Public Const Flags As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic

    ''' <summary>A control or field of a form, by name (WithEvents fields are properties).</summary>
    Public Function C(ByVal o As Object, ByVal sNome As String) As Object
        Dim p As Reflection.PropertyInfo = o.GetType().GetProperty(sNome, Flags)
        Return If(p IsNot Nothing, p.GetValue(o, Nothing), o.GetType().GetField(sNome, Flags).GetValue(o))
    End Function

    ''' <summary>Sets a field of a form, by name.</summary>
    Public Sub Define(ByVal o As Object, ByVal sNome As String, ByVal oValor As Object)
        o.GetType().GetField(sNome, Flags).SetValue(o, oValor)
    End Sub

End Module
