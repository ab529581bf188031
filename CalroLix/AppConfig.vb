' Reads and writes named appSettings values: reads come from the loaded configuration, and writes
' are saved to the executable's own config file.
Imports System.Configuration

Namespace AppConfig

    ''' <summary>Parameters kept in the program's config file (appSettings), such as the proxy settings.</summary>
    Public Class Functions

        Public Shared Function GetParametro(ByVal sNome As String, ByVal sPadrao As String) As String
            Dim sValor As String = ConfigurationManager.AppSettings(sNome)
            ' Only a key that is missing from appSettings falls back to sPadrao.
            Return If(sValor Is Nothing, sPadrao, sValor)
        End Function

        Public Shared Sub SetParametro(ByVal sNome As String, ByVal sValor As String, ByVal sSecao As String)
            Dim cfg As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
            If cfg.AppSettings.Settings(sNome) Is Nothing Then
                cfg.AppSettings.Settings.Add(sNome, sValor)
            Else
                cfg.AppSettings.Settings(sNome).Value = sValor
            End If
            cfg.Save(ConfigurationSaveMode.Modified)
            ' Without the refresh, later GetParametro calls would keep returning the value cached
            ' before the save.
            ConfigurationManager.RefreshSection("appSettings")
        End Sub

    End Class

End Namespace
