' A designer-generated partial form class that declares control fields for a match-input screen:
' buttons, several grid column sets grouped by the suffixes A and B, and an actions grid with
' image columns. Because the fields are Friend WithEvents, handlers elsewhere in the partial class
' can bind to them with Handles clauses. Four Integer fields hold selection state that persists
' across event handlers for the life of each form instance.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInputFutsal
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' The btnFaltaCasa fields are typed as btnPadrao rather than Button, so their events and
    ''' properties come from that type, not necessarily from Button.
    ''' </summary>
    Friend WithEvents btnFaltaCasa3 As btnPadrao
    Friend WithEvents btnFaltaCasa4 As btnPadrao
    Friend WithEvents btnFaltaCasa5 As btnPadrao
    Friend WithEvents btnLimparGrids As System.Windows.Forms.Button
    ''' <summary>
    ''' The B-suffixed Titular and Reserva columns, like their A counterparts further down, follow
    ''' one pattern of four columns: cod, num, Tempo and Amarelo.
    ''' </summary>
    Friend WithEvents dgvCcodTitularB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCnumTitularB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCTempoTitularB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCAmareloTitularB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCcodReservaB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCnumReservaB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCTempoReservaB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCAmareloReservaB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCcodReservaA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCnumReservaA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCTempoReservaA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCAmareloReservaA As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The Prof column sets have three columns each and carry nom where the other sets have num,
    ''' with no Tempo column.
    ''' </summary>
    Friend WithEvents dgvCcodProfB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCnomProfB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCAmareloProfB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCcodProfA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCnomProfA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCAmareloProfA As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' These columns, together with the two image columns below, describe rows of the actions grid.
    ''' </summary>
    Friend WithEvents dgvCCodAJ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCnumTipoAcao As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' These two are grid columns, not buttons. Clicks on them reach code only through dgvAcoes
    ''' cell events such as CellContentClick, which must check the column index.
    ''' </summary>
    Friend WithEvents btnDeletarAcao As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents btnEditarAcao As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents dgvCEtapa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCTempo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCFundamento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCNumCamisa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCTime As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Unlike the btnFaltaCasa fields, btnGolContra is a plain Button.
    ''' </summary>
    Friend WithEvents btnGolContra As System.Windows.Forms.Button
    Friend WithEvents dgvCcodTitularA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCnumTitularA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCTempoTitularA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCAmareloTitularA As System.Windows.Forms.DataGridViewTextBoxColumn

#End Region

    ''' <summary>
    ''' In VB.NET every name before As gets that type, so both fields are Integer and start at 0
    ''' until assigned.
    ''' </summary>
    Dim iCodTecnicoSelecionado, iCodAtletaEntrada As Integer
    ''' <summary>
    ''' As a form-level field, this keeps its value between events, so whatever one handler stores
    ''' here is what the next one reads.
    ''' </summary>
    Dim iCodAtletaSelecionado As Integer
    ''' <summary>
    ''' This is shared by every handler in the class, so changing it in one place affects all later
    ''' reads on the same form instance.
    ''' </summary>
    Dim iCodTimeSelecionado As Integer

End Class
