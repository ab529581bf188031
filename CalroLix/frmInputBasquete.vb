' Declares the fields of one part of a designer-generated partial Form class: a DataGridView with
' text and image columns, plus labels, buttons, a text box and panels, all declared WithEvents. It
' also declares private selection and timing state. Importing CalroLix.clsTabelas lets that type's
' shared members be used unqualified.
Imports System.Timers
Imports CalroLix.clsTabelas

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInputBasquete
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets Handles clauses anywhere in this partial class hook these controls' events.
    ''' Assigning a new instance to one of these fields moves its handlers to that instance.
    ''' </summary>
    Friend WithEvents dvgAcoes As System.Windows.Forms.DataGridView
    Friend WithEvents lblTempo As System.Windows.Forms.Label
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents btnRetTempo As System.Windows.Forms.Button
    Friend WithEvents btnAddTempo As System.Windows.Forms.Button
    Friend WithEvents txtClick As System.Windows.Forms.TextBox
    Friend WithEvents pnlCronometro As System.Windows.Forms.Panel
    Friend WithEvents lblDelPedidoTempo1 As System.Windows.Forms.Label
    Friend WithEvents lblDelPedidoTempo2 As System.Windows.Forms.Label
    Friend WithEvents pnlFaltaTime As FlowLayoutPanel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents lblFaltasAjC As Label
    Friend WithEvents lblFaltasColetivasC As Label
    Friend WithEvents lblFaltasAjV As Label
    Friend WithEvents lblFaltasColetivasV As Label
    Friend WithEvents lblTitTecnicoCasa As Label
    Friend WithEvents lblTitTecnicoVisitante As Label
    Friend WithEvents lblNomTecnicoCasa As Label
    Friend WithEvents lblNomTecnicoVisitante As Label
    Friend WithEvents btnAjustaTempo As Button
    Friend WithEvents cod_atleta As DataGridViewTextBoxColumn
    Friend WithEvents cod_acao_jogo As DataGridViewTextBoxColumn
    Friend WithEvents Tempo As DataGridViewTextBoxColumn
    Friend WithEvents btnDeletarAcao As DataGridViewImageColumn
    Friend WithEvents Nom_Fundamento As DataGridViewTextBoxColumn
    Friend WithEvents Nom_Time As DataGridViewTextBoxColumn
    Friend WithEvents Num_Camisa As DataGridViewTextBoxColumn
    Friend WithEvents Nom_Atleta As DataGridViewTextBoxColumn
    Friend WithEvents btnEditarAcao As DataGridViewImageColumn
    Friend WithEvents QTD_TEMPO_JOGO As DataGridViewTextBoxColumn
    Friend WithEvents DAT_INCLUSAO As DataGridViewTextBoxColumn

    ''' <summary>
    ''' A class-level Dim is Private. Until assigned, these fields hold Nothing, 0, False and
    ''' Nothing, so a read of CodTimeSelecionado before any assignment returns 0.
    ''' </summary>
    Dim CodAtletaSelecionado As String
    Dim CodTimeSelecionado As Integer
    Dim bCasaVisitante As Boolean
    Dim sTipoFalta As String
    'Variavel cronometro
    ''' <summary>
    ''' The M_ fields are private to this form. M_sData and M_sDataInclusao start as Nothing until
    ''' assigned.
    ''' </summary>
    Private M_iSequencia As Integer
    ''' <summary>
    ''' Like every Integer field, M_iSequencia and M_iTempo start at 0.
    ''' </summary>
    Private M_iTempo As Integer
    Private M_sData As String
    Private M_sDataInclusao As String
End Class
