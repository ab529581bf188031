' Declares the form's designer-managed grid columns, labels and btnPadrao buttons, along with its
' private selection state, and handles creating and disposing the form. The constructor runs
' InitializeComponent before the form is used. Dispose releases the component container first and
' then hands off to the base Form.
Imports System.Data.SqlClient
Imports ESSCore
Imports CalroLix.clsDados

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInputFutebol7
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dgvCcodProfA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents funcaocasa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCnomProfA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl2TmpVisitante As System.Windows.Forms.Label
    ''' <summary>
    ''' Five numbered btnPadrao buttons whose names pair the visiting side with the second half; the
    ''' matching home set below pairs the home side with the first half.
    ''' </summary>
    Friend WithEvents btnFaltaVisitante2TC5 As btnPadrao
    Friend WithEvents btnFaltaVisitante2TC4 As btnPadrao
    Friend WithEvents btnFaltaVisitante2TC3 As btnPadrao
    Friend WithEvents btnFaltaVisitante2TC2 As btnPadrao
    Friend WithEvents btnFaltaVisitante2TC1 As btnPadrao
    Friend WithEvents lblFaltasVisitante As System.Windows.Forms.Label
    Friend WithEvents lbl1TmpCasa As System.Windows.Forms.Label
    Friend WithEvents btnFaltaCasa1TC1 As btnPadrao
    Friend WithEvents btnFaltaCasa1TC2 As btnPadrao
    Friend WithEvents btnFaltaCasa1TC3 As btnPadrao
    Friend WithEvents btnFaltaCasa1TC4 As btnPadrao
    Friend WithEvents btnFaltaCasa1TC5 As btnPadrao
    Friend WithEvents lbl2TmpCasa As System.Windows.Forms.Label

    ''' <summary>
    ''' These selected codes stay 0 until code assigns them, so 0 means nothing has been picked yet.
    ''' </summary>
    Private iCodTecnicoSelecionado As Integer
    Private iCodReservaSelecionado As Integer
    Private iCodAtletaSelecionado As Integer
    Private iCodTimeSelecionado As Integer
    Private iNumMaxEtapa As Integer = 2
    Private bPrimeiro As Boolean = True
    ''' <summary>
    ''' The lists are created at declaration, so they start empty rather than Nothing.
    ''' </summary>
    Private lAtletasA As New List(Of clsAtletasFutebol)
    Private lAtletasB As New List(Of clsAtletasFutebol)
    Private lProfissionaisA As New List(Of clsProfissionaisFutebol)
    Private lProfissionaisB As New List(Of clsProfissionaisFutebol)
    Private bMontaTela As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container can be Nothing when the form holds no designer components, so
            ' disposing is skipped in that case.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base Dispose still runs even if disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
