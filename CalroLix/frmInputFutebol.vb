' Holds the selection state for a football input form: codes for the selected coach, reserve,
' athlete and team, a two-period stage limit, two flags starting True, and separate athlete and
' staff lists for sides A and B.
Imports Microsoft.Reporting.WinForms
Imports Tools
Imports Tools.TelaTools

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInputFutebol
    Inherits System.Windows.Forms.Form

#Region " Atributos "

    Dim iCodTecnicoSelecionado As Integer
    Dim iCodReservaSelecionado As Integer
    Dim iCodAtletaSelecionado As Integer
    Dim iCodTimeSelecionado As Integer
    Dim iNumMaxEtapa As Integer = 2 '-------- Número máximo de tempos de cada etapa

    Private bPrimeiro As Boolean = True
    ''' <summary>
    ''' Each side's list is created empty with the form, so reading it never meets Nothing.
    ''' </summary>
    Private lAtletasA As New List(Of clsAtletasFutebol)
    Private lAtletasB As New List(Of clsAtletasFutebol)
    Private lProfissionaisA As New List(Of clsProfissionaisFutebol)
    Private lProfissionaisB As New List(Of clsProfissionaisFutebol)
    Private bMontaTela As Boolean = True

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components are released only on an explicit Dispose, when disposing is True.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is still disposed if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
