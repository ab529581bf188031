Imports DBEsumula.entidades.seleta

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSeteMetros
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Disposing is False when this runs from the finalizer, so the components are touched
            ' only on explicit disposal. The container is Nothing when the form has no non-control
            ' components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form still releases its handle and child controls
            ' even if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private frmIN As Object

    ''' <summary>
    ''' Both counters start at 0 and the flag starts at False whenever a new form is created.
    ''' </summary>
    Private iVezesA As Integer
    Private iVezesB As Integer
    Private bVezMandante As Boolean

    Private iQntBatidasA As Integer
    Private iQntBatidasB As Integer

    ''' <summary>
    ''' Both flags start at False.
    ''' </summary>
    Private bDecisivoA As Boolean
    Private bDecisivoB As Boolean

    ''' <summary>
    ''' One As clause covers every name in the list, so both sCodsA and sCodsB are String and start
    ''' as Nothing.
    ''' </summary>
    Private sCodsA, sCodsB As String

    ''' <summary>
    ''' These tables are Nothing until assigned, so any code that reads them must run after they are
    ''' set.
    ''' </summary>
    Private dtbTimeA As DataTable
    Private dtbTimeB As DataTable

    ''' <summary>The game and the lists declared by btnDefinirLista, kept while the program runs for a reopened shoot-out.</summary>
    Private Shared oListasDeclaradas As Tuple(Of Integer, DataTable, DataTable)

End Class
