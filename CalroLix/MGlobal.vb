' Serves as the program entry point and holds the shared csParametros instance. Main switches the
' thread to Brazilian Portuguese culture, then runs the login form modally. The application ends
' when that dialog closes.
Option Strict On
Option Explicit On
Imports DBEsumula.DBAssinatura
Imports System.Globalization
Imports System.Threading
Imports CalroLix.ConexaoSqlServer

Public Module MGlobal
    ''' <summary>
    ''' Created when the module loads, so __Parametros returns an object without any setup call
    ''' unless someone assigns Nothing.
    ''' </summary>
    Private M_Parametros As csParametros = New csParametros
    Public Property __Parametros() As csParametros
        Get
            Return M_Parametros
        End Get
        Set(ByVal value As csParametros)
            M_Parametros = value
        End Set
    End Property

    <System.STAThread()> _
    Public Sub Main()
        ' The web service replies must not wait for the UI thread that is blocked waiting for them (Mono).
        System.Windows.Forms.WindowsFormsSynchronizationContext.AutoInstall = False
        Try
            Dim cultureName As String = "pt-BR"
            Dim culture As New CultureInfo(cultureName)
            ' Set before any form is built, so dates and numbers are formatted and parsed the
            ' pt-BR way, for example 1.234,56.
            Thread.CurrentThread.CurrentCulture = culture
            Thread.CurrentThread.CurrentUICulture = culture

            Dim objfrm As New frmAcesso
            ' ShowDialog blocks until the form closes. Main then returns, which ends the process.
            objfrm.ShowDialog()

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.ToString(), "Erro", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)

        End Try
    End Sub
End Module
