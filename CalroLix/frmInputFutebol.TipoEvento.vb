Partial Public Class frmInputFutebol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Football fundamento codes the yellow-card and own-goal buttons pass to frmDefineTempo.
    ''' </summary>
    Private Enum enumTipoEvento
        CARTAO_AMARELO = 65
        GOLCONTRA = 67
    End Enum

End Class
