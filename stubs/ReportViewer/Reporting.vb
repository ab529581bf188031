' Stand-in for Microsoft.Reporting.WinForms (Microsoft ReportViewer for Windows Forms). The .rdlc
' layouts are not read: the viewer shows each data source in a grid, and LocalReport.Render("PDF")
' writes a plain PDF that lists every data source with its rows (see PdfTextWriter.vb).
Imports System.ComponentModel

Namespace Microsoft.Reporting.WinForms

    Public Enum DisplayMode
        Normal
        PrintLayout
    End Enum

    Public Enum ZoomMode
        Percent
    End Enum

    ''' <summary>A rendering warning. This stand-in never produces one.</summary>
    Public NotInheritable Class Warning
    End Class

    ''' <summary>A named data set of the report: Value is a BindingSource, DataTable, DataView or list.</summary>
    Public NotInheritable Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object

        ''' <summary>Column names and the text of each row, read from Value as it is now.</summary>
        Friend Sub ReadRows(ByRef columns As List(Of String), ByRef rows As List(Of String()))
            columns = New List(Of String)
            rows = New List(Of String())
            If Value Is Nothing Then Return
            Dim props As PropertyDescriptorCollection = ListBindingHelper.GetListItemProperties(Value)
            For Each pd As PropertyDescriptor In props
                columns.Add(pd.Name)
            Next
            Dim list = TryCast(ListBindingHelper.GetList(Value), IEnumerable)
            If list Is Nothing Then Return
            For Each item As Object In list
                Dim cells(props.Count - 1) As String
                For i As Integer = 0 To props.Count - 1
                    cells(i) = CellText(props(i).GetValue(item))
                Next
                rows.Add(cells)
            Next
        End Sub

        Private Shared Function CellText(v As Object) As String
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
            If TypeOf v Is Byte() OrElse TypeOf v Is Image Then Return "[imagem]"
            Return v.ToString()
        End Function
    End Class

    ''' <summary>The report processed locally: its path, its data sources and its rendering.</summary>
    Public NotInheritable Class LocalReport
        ''' <summary>Path of the .rdlc file. Only its name is used (as the title); the file need not exist.</summary>
        Public Property ReportPath As String

        Public ReadOnly Property DataSources As New List(Of ReportDataSource)

        Friend ReadOnly Property Title As String
            Get
                If String.IsNullOrEmpty(ReportPath) Then Return "Relatório"
                Dim name As String = ReportPath.Split("\"c, "/"c).Last()
                Dim dot As Integer = name.LastIndexOf("."c)
                Return If(dot > 0, name.Substring(0, dot), name)
            End Get
        End Property

        Public Function Render(format As String) As Byte()
            Return Render(format, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        End Function

        Public Function Render(format As String, deviceInfo As String, ByRef mimeType As String,
                               ByRef encoding As String, ByRef fileNameExtension As String,
                               ByRef streams As String(), ByRef warnings As Warning()) As Byte()
            Dim pdf As New PdfTextWriter()
            pdf.Heading(Title, 14)
            For Each ds As ReportDataSource In DataSources
                Dim columns As List(Of String) = Nothing
                Dim rows As List(Of String()) = Nothing
                ds.ReadRows(columns, rows)
                pdf.Space()
                pdf.Heading(ds.Name & " (" & rows.Count & If(rows.Count = 1, " linha)", " linhas)"), 10)
                If rows.Count = 0 Then pdf.Line("(sem linhas)", 0)
                For r As Integer = 0 To rows.Count - 1
                    Dim parts As New List(Of String)
                    For c As Integer = 0 To columns.Count - 1
                        parts.Add(columns(c) & ": " & rows(r)(c))
                    Next
                    pdf.Line((r + 1) & ". " & String.Join("; ", parts), 12)
                Next
            Next
            mimeType = "application/pdf"
            encoding = Nothing
            fileNameExtension = "pdf"
            streams = New String() {}
            warnings = New Warning() {}
            Return pdf.ToBytes()
        End Function
    End Class

    ''' <summary>Shows each data source of its LocalReport in a grid, one tab per data source.</summary>
    Public Class ReportViewer
        Inherits Control

        Private ReadOnly _tabs As New TabControl()

        Public Sub New()
            _tabs.Dock = DockStyle.Fill
            Controls.Add(_tabs)
        End Sub

        Public ReadOnly Property LocalReport As New LocalReport()
        Public Property ZoomMode As ZoomMode = ZoomMode.Percent
        Public Property ZoomPercent As Integer = 100

        ''' <summary>Display mode and page settings shape a printed layout, which these grids and the PDF do not have.</summary>
        Public Sub SetDisplayMode(mode As DisplayMode)
        End Sub

        Public Sub SetPageSettings(pageSettings As System.Drawing.Printing.PageSettings)
        End Sub

        ''' <summary>Rebuilds the tabs from the data sources as they are now.</summary>
        Public Sub RefreshReport()
            _tabs.SuspendLayout()
            For Each page As TabPage In _tabs.TabPages.Cast(Of TabPage).ToList()
                page.Dispose()
            Next
            _tabs.TabPages.Clear()
            For Each ds As ReportDataSource In LocalReport.DataSources
                Dim grid As New DataGridView() With {
                    .Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
                    .AllowUserToDeleteRows = False, .RowHeadersVisible = False,
                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells}
                grid.DataSource = ds.Value
                Dim page As New TabPage(ds.Name)
                page.Controls.Add(grid)
                _tabs.TabPages.Add(page)
            Next
            _tabs.ResumeLayout()
        End Sub
    End Class

End Namespace
