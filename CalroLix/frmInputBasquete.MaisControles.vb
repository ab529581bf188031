' Declares more of this form's controls as fields and holds no logic; any other part of the class
' that names a base type must name this same Form.
Partial Class frmInputBasquete
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because the field is WithEvents, handlers declared with Handles on it follow whatever
    ''' control is assigned to it and are detached when it is set to Nothing.
    ''' </summary>
    Private WithEvents btnFaltas As btnPadrao
    Private WithEvents flowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Private WithEvents pnlJogadorVisitante1 As System.Windows.Forms.Panel
    Private WithEvents pnlJogadorVisitante2 As System.Windows.Forms.Panel
    Private WithEvents pnlJogadorVisitante3 As System.Windows.Forms.Panel
    Private WithEvents pnlJogadorVisitante4 As System.Windows.Forms.Panel
    Private WithEvents pnlJogadorVisitante5 As System.Windows.Forms.Panel
    Private WithEvents btnLbl1 As btnFalta
    Private WithEvents BtnExcluirTempo1 As btnFalta
    Private WithEvents btnLbl2 As btnFalta
    Private WithEvents BtnExcluirTempo2 As btnFalta
    Private WithEvents BtnAcao11 As btnAcao
    Private WithEvents BtnAcao12 As btnAcao
    Private WithEvents pnlAcoes As System.Windows.Forms.FlowLayoutPanel
    Private WithEvents btnAcaoValor1 As System.Windows.Forms.Button
    Private WithEvents btnAcaoValor2 As System.Windows.Forms.Button
    Private WithEvents btnAcaoValor3 As System.Windows.Forms.Button

End Class
