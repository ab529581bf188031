' Part of the stand-in for Microsoft.Reporting.WinForms: a small text-only PDF writer (Helvetica,
' WinAnsi text, A4 pages) used by LocalReport.Render("PDF").
Imports System.IO
Imports System.Text

Namespace Microsoft.Reporting.WinForms

    Friend NotInheritable Class PdfTextWriter
        Private Const PageWidth As Single = 595, PageHeight As Single = 842, Margin As Single = 40
        Private Const BodySize As Single = 8

        Private ReadOnly _pages As New List(Of StringBuilder)
        Private _y As Single

        Public Sub New()
            NewPage()
        End Sub

        ''' <summary>A bold line (wrapped if long).</summary>
        Public Sub Heading(text As String, size As Single)
            Write(text, "F2", size, 0, 0)
        End Sub

        ''' <summary>A plain line, wrapped to the page width; continuation lines are indented.</summary>
        Public Sub Line(text As String, indent As Single)
            Write(text, "F1", BodySize, 0, indent)
        End Sub

        Public Sub Space()
            _y -= BodySize
        End Sub

        Private Sub Write(text As String, font As String, size As Single, firstIndent As Single, nextIndent As Single)
            Dim indent As Single = firstIndent
            For Each piece As String In Wrap(Clean(text), size, firstIndent, nextIndent)
                If _y - size < Margin Then NewPage()
                _y -= size * 1.25F
                _pages.Last().AppendFormat(Globalization.CultureInfo.InvariantCulture,
                    "BT /{0} {1} Tf {2} {3} Td ({4}) Tj ET" & vbLf, font, size, Margin + indent, _y, Escape(piece))
                indent = nextIndent
            Next
        End Sub

        Private Sub NewPage()
            _pages.Add(New StringBuilder())
            _y = PageHeight - Margin
        End Sub

        Private Shared Function Clean(text As String) As String
            Dim sb As New StringBuilder()
            For Each ch As Char In If(text, "")
                sb.Append(If(Char.IsControl(ch), " "c, ch))
            Next
            Return sb.ToString()
        End Function

        ''' <summary>Splits text into lines that fit the page, breaking at spaces where it can.</summary>
        Private Shared Iterator Function Wrap(text As String, size As Single, firstIndent As Single, nextIndent As Single) As IEnumerable(Of String)
            Dim avail As Single = PageWidth - 2 * Margin - firstIndent
            Dim start As Integer = 0
            If text.Length = 0 Then Yield "" : Return
            While start < text.Length
                Dim width As Single = 0, i As Integer = start, lastSpace As Integer = -1
                While i < text.Length
                    width += CharWidth(text(i)) * size / 1000
                    If width > avail Then Exit While
                    If text(i) = " "c Then lastSpace = i
                    i += 1
                End While
                Dim [end] As Integer = i
                If i < text.Length AndAlso lastSpace > start Then [end] = lastSpace
                If [end] = start Then [end] = start + 1
                Yield text.Substring(start, [end] - start).TrimEnd()
                start = [end]
                While start < text.Length AndAlso text(start) = " "c
                    start += 1
                End While
                avail = PageWidth - 2 * Margin - nextIndent
            End While
        End Function

        ''' <summary>Approximate Helvetica advance width (1/1000 em), slightly generous so lines never overflow.</summary>
        Private Shared Function CharWidth(ch As Char) As Integer
            Select Case ch
                Case " "c, "."c, ","c, ":"c, ";"c, "!"c, "'"c, "|"c, "i"c, "j"c, "l"c, "I"c, "í"c, "Í"c
                    Return 280
                Case "f"c, "t"c, "r"c, "("c, ")"c, "["c, "]"c, "/"c, "-"c
                    Return 340
                Case "m"c, "M"c, "W"c, "@"c, "%"c
                    Return 950
                Case "w"c
                    Return 730
                Case Else
                    If Char.IsUpper(ch) Then Return 730
                    Return 560
            End Select
        End Function

        ''' <summary>Escapes a PDF string; characters past Latin-1 become '?' (held in chars 0-255).</summary>
        Private Shared Function Escape(text As String) As String
            Dim sb As New StringBuilder()
            For Each ch As Char In text
                Dim code As Integer = If(AscW(ch) <= 255, AscW(ch), AscW("?"c))
                Select Case code
                    Case AscW("("c), AscW(")"c), AscW("\"c)
                        sb.Append("\"c).Append(ChrW(code))
                    Case Else
                        sb.Append(ChrW(code))
                End Select
            Next
            Return sb.ToString()
        End Function

        ''' <summary>The whole document: catalog, page tree, two fonts, then a page and a content stream per page.</summary>
        Public Function ToBytes() As Byte()
            Dim latin1 As Encoding = Encoding.GetEncoding(28591)
            Dim n As Integer = _pages.Count
            Dim objects As New List(Of String)
            Dim kids As New StringBuilder()
            For p As Integer = 0 To n - 1
                kids.Append(5 + 2 * p).Append(" 0 R ")
            Next
            objects.Add("<< /Type /Catalog /Pages 2 0 R >>")
            objects.Add("<< /Type /Pages /Kids [" & kids.ToString().TrimEnd() & "] /Count " & n & " >>")
            objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>")
            objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica-Bold /Encoding /WinAnsiEncoding >>")
            For p As Integer = 0 To n - 1
                Dim content As String = _pages(p).ToString()
                objects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & PageWidth & " " & PageHeight &
                            "] /Resources << /Font << /F1 3 0 R /F2 4 0 R >> >> /Contents " & (6 + 2 * p) & " 0 R >>")
                objects.Add("<< /Length " & latin1.GetByteCount(content) & " >>" & vbLf & "stream" & vbLf & content & "endstream")
            Next
            Using ms As New MemoryStream()
                Dim put = Sub(s As String)
                              Dim b As Byte() = latin1.GetBytes(s)
                              ms.Write(b, 0, b.Length)
                          End Sub
                put("%PDF-1.4" & vbLf & "%" & ChrW(226) & ChrW(227) & ChrW(207) & ChrW(211) & vbLf)
                Dim offsets As New List(Of Long)
                For i As Integer = 0 To objects.Count - 1
                    offsets.Add(ms.Position)
                    put((i + 1) & " 0 obj" & vbLf & objects(i) & vbLf & "endobj" & vbLf)
                Next
                Dim xref As Long = ms.Position
                Dim sb As New StringBuilder()
                sb.Append("xref" & vbLf & "0 " & (objects.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each o As Long In offsets
                    sb.Append(o.ToString("0000000000") & " 00000 n " & vbLf)
                Next
                sb.Append("trailer" & vbLf & "<< /Size " & (objects.Count + 1) & " /Root 1 0 R >>" & vbLf &
                          "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
                put(sb.ToString())
                Return ms.ToArray()
            End Using
        End Function
    End Class

End Namespace
