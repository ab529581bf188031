Imports CalroLix
Imports Xunit

Public Class InicioTests

    ''' <summary>The program's first window: the login with the INTERNET / JOGO choice (needs DISPLAY, set by .ci/run).</summary>
    <Fact>
    Public Sub AbreJanelaDeAcesso()
        Windows.Forms.WindowsFormsSynchronizationContext.AutoInstall = False
        Using frm As New frmAcesso
            frm.Show()
            Assert.True(frm.Visible)
            Assert.Contains("INTERNET", frm.cmbBanco.Items.Cast(Of String))
            Assert.Contains("JOGO", frm.cmbBanco.Items.Cast(Of String))
        End Using
    End Sub

End Class
