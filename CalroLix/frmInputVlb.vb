Imports System.Data.SqlClient
Imports System.Security.AccessControl
Imports System.Math
Imports System.Drawing.Drawing2D

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInputVlb
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnARcasa As System.Windows.Forms.Button
    Friend WithEvents btnSIcasa As System.Windows.Forms.Button
    Friend WithEvents btnARvisitante As System.Windows.Forms.Button
    Friend WithEvents btnSIvisitante As System.Windows.Forms.Button
    Friend WithEvents lblDelPedidoTempo1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

#Region "Variáveis globais"
    ''' <summary>
    ''' A class-level Dim is Private to frmInputVlb and its partial files, and it is per instance,
    ''' so two open scoring screens never share these values. Integer fields start at 0 until
    ''' assigned.
    ''' </summary>
    Dim iCodSaque As Integer
    Dim iCodAtletaSelecionado As Integer
    Dim iCodReservaSelecionado As Integer
    Dim iCodTecnicoSelecionado As Integer
    Dim iCodTimeSelecionado As Integer       'Variável que armazena o codigo do time Filiação que o atleta selecionado pertence
    ''' <summary>
    ''' This starts as False, so until it is assigned the home side is the one in effect.
    ''' </summary>
    Dim bCasaVisitante As Boolean            'FALSE=Casa    TRUE=Visitante
    Dim iNumMaxEtapa As Integer              'Armazena o número máximo de etapas de um rally
    Dim iNumMaxPontos As Integer             'Variável que armazena o número máximo de pontos que poderão ser marcados por set
    Dim iTempoParada As Integer
    ''' <summary>
    ''' The team and libero colours are held as String, not Color. They must be converted before
    ''' being assigned to a control colour or used with a brush or pen.
    ''' </summary>
    Dim corTimeA As String
    Dim corTimeB As String
    Dim corLiberoA As String
    Dim corLiberoB As String

#End Region

End Class
