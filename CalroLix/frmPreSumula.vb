' Windows Forms designer part of frmPreSumula; being Partial, its private fields are visible
' across the whole class.
Imports DBEsumula
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.IO.File
Imports Microsoft.Reporting.WinForms
Imports CalroLix.ClassEnvio

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPreSumula
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Both strings start as Nothing until assigned, so check before calling string methods.
    ''' </summary>
    Dim tipoAcesso As String
    Dim Equipe As String

End Class
