''' <summary>
''' Lets the user choose between no explicit proxy and an HTTP proxy, and keeps host, port, user and
''' password as AppConfig.Functions parameters. On load, MontaEstadoProxy reads the stored Host to
''' pick the radio button and fill the text boxes. DefineVisao keeps the HTTP panel enabled only
''' while the HTTP option is checked. Saving writes the values, or blanks them, and then restarts
''' and exits the process.
''' </summary>
Public Class frmProxy
#Region "Variaveis"
    Private frm
#End Region


#Region "Metodos Manipuladores"

    ''' <summary>
    ''' Changes one column of the first row of the first table read from app.config, then writes the
    ''' file back with its schema. Under bin\Debug the path points to the project folder: a base
    ''' directory of C:\p\bin\Debug\ becomes C:\p\app.config. If the XML yields no tables, nothing
    ''' is written.
    ''' </summary>
    Private Sub AlteraXML(ByVal sCampo As String, ByVal sValor As String)
        Try
            Dim ds As New DataSet
            Dim APPXML As String

            'Fixa para teste, em prod pega a variável do XML de parâmetros
            If InStr(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
                APPXML = Replace(AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\app.config")
            Else
                APPXML = AppDomain.CurrentDomain.BaseDirectory & "app.config"
            End If

            'carrega o xml com o arquivo
            ds.ReadXml(APPXML)

            If ds.Tables.Count > 0 Then
                'limpa caches
                ds.AcceptChanges()

                'altera informação
                ds.Tables(0).Rows(0).Item(sCampo) = sValor

                'salva
                ds.WriteXml(APPXML, XmlWriteMode.WriteSchema)
            End If

        Catch ex As Exception
            ' Uses the inner exception's message when there is one, and keeps the caught exception
            ' as the inner exception.
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message.ToString), ex)
        End Try
    End Sub

    Private Sub DefineProxy()
        Try

            ' Trimmed values are stored for HTTP. In the other branch all four parameters are
            ' blanked, and MontaEstadoProxy reads an empty Host as the generic option.
            If Me.rbHTTP.Checked Then
                AppConfig.Functions.SetParametro("Host", Me.txtHost.Text.Trim(), "")
                AppConfig.Functions.SetParametro("Porta", Me.txtPorta.Text.Trim(), "")
                AppConfig.Functions.SetParametro("Usuario", Me.txtUsuario.Text.Trim(), "")
                AppConfig.Functions.SetParametro("Senha", Me.txtSenha.Text.Trim(), "")

            Else
                AppConfig.Functions.SetParametro("Host", "", "")
                AppConfig.Functions.SetParametro("Porta", "", "")
                AppConfig.Functions.SetParametro("Usuario", "", "")
                AppConfig.Functions.SetParametro("Senha", "", "")

            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub MontaEstadoProxy()
        Try
            Dim host As String
            Dim port As String
            Dim user As String
            Dim senha As String


            host = AppConfig.Functions.GetParametro("Host", "")

            ' Only Host decides the mode. Port, user and password are read only when Host is not
            ' empty.
            If host <> String.Empty Then
                Me.rbHTTP.Checked = True

                port = AppConfig.Functions.GetParametro("Porta", "")
                user = AppConfig.Functions.GetParametro("Usuario", "")
                senha = AppConfig.Functions.GetParametro("Senha", "")

                Me.txtHost.Text = host
                Me.txtPorta.Text = port
                Me.txtUsuario.Text = user
                Me.txtSenha.Text = senha


            Else
                Me.rbGenerico.Checked = True
            End If

            ' Called directly because setting Checked to the value it already has raises no
            ' CheckedChanged event, so the panel would otherwise keep its designer state.
            DefineVisao()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub DefineVisao()
        Me.pnlHTTP.Enabled = Me.rbHTTP.Checked
    End Sub

#End Region

#Region "Eventos"
    Public Sub New(ByVal frmA)
        InitializeComponent()
        frm = frmA
    End Sub

    Private Sub rbGenerico_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGenerico.CheckedChanged
        DefineVisao()
    End Sub

    Private Sub rbHTTP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbHTTP.CheckedChanged
        DefineVisao()
    End Sub

    Private Sub frmProxy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            MontaEstadoProxy()

        Catch ex As Exception
            Windows.Forms.MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - frmProxy_Load - linha: " & Erl)), "Load", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSalvar.Click
        Try

            ' The generic option saves blanks without any validation.
            If Me.rbGenerico.Checked Then
                DefineProxy()
            Else
                ' Only host and port are required, so user and password may be empty.
                If Me.txtHost.Text.Trim <> String.Empty And Me.txtPorta.Text.Trim <> String.Empty Then
                    DefineProxy()
                Else
                    MessageBox.Show("Preencha todas as informações!")
                    ' Leaving here means nothing is saved and the application does not restart.
                    Exit Sub
                End If
            End If

            ' Reached only after DefineProxy has stored the values.
            Application.Restart()
            ' Under Mono the access screen's dialog keeps this process alive after Restart.
            Environment.Exit(0)

        Catch ex As Exception
            Windows.Forms.MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - btnSalvar_Click - linha: " & Erl)), "Salvar", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
