' A Windows Forms window class whose grid columns describe championship games (teams, stadium,
' dates, championship, modality and pre-sumula validation keys), and which keeps its own
' GALRANIA.Security instance; its Dispose releases designer components before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmListarJogos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each form instance gets its own object here, built before the constructor body runs.
    ''' </summary>
    Private cEnc As New GALRANIA.Security

    ''' <summary>
    ''' The WithEvents column fields below stay Nothing until the designer setup assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base form is disposed even if releasing components throws.
        Try
            ' On a finalizer call (disposing False) managed components are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these columns once they are assigned.
    ''' </summary>
    Friend WithEvents DtPrevista As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IMGLogoFederacaoCampeonato As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DtEfetiva As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Modalidade As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NmEquipeCasa As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NmEquipeVisitante As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NmEstadio As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NmCampeonato As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PkJogoCampeonato As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FKProfissionalJogoCasaValidaPreSumula As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FKProfissionalJogoVisitanteValidaPreSumula As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FKOficialJogoValidaPreSumulaEquipeCasa As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FKOficialJogoValidaPreSumulaEquipeVisitante As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JogoCampeonato As Windows.Forms.DataGridViewTextBoxColumn
End Class
