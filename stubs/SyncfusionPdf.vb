' Stand-in for the Syncfusion PDF library (Syncfusion.Pdf, Syncfusion.Pdf.Graphics and
' Syncfusion.Pdf.Tables), with only the members that the report uses. Pages record their drawing
' and Save hands it on to PDFsharp, so the file written is a real PDF.
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts

Namespace Syncfusion.Pdf
    Public Class PdfDocument
        Friend Const PageWidth As Single = 595, PageHeight As Single = 842, Margin As Single = 40
        Public ReadOnly Property Pages As PdfPageCollection
        Public ReadOnly Property Template As New PdfDocumentTemplate

        Public Sub New()
            Pages = New PdfPageCollection(Me)
        End Sub

        ''' <summary>Height left for the page's own content below the top template.</summary>
        Friend ReadOnly Property ClientHeight As Single
            Get
                Return PageHeight - 2 * Margin - If(Template.Top Is Nothing, 0, Template.Top.Height)
            End Get
        End Property

        Public Sub Save(ByVal fileName As String)
            DejaVuFontResolver.Register()
            Using output As New PdfSharp.Pdf.PdfDocument()
                For Each page As PdfPage In Pages
                    Dim pdfPage As PdfSharp.Pdf.PdfPage = output.AddPage()
                    pdfPage.Width = XUnit.FromPoint(PageWidth)
                    pdfPage.Height = XUnit.FromPoint(PageHeight)
                    Using gfx As XGraphics = XGraphics.FromPdfPage(pdfPage)
                        Dim top As Single = Margin
                        If Template.Top IsNot Nothing Then
                            Template.Top.Graphics.Replay(gfx, Margin, top)
                            top += Template.Top.Height
                        End If
                        page.Graphics.Replay(gfx, Margin, top)
                    End Using
                Next
                output.Save(fileName)
            End Using
        End Sub

        Public Sub Close(ByVal completely As Boolean)
            ' The completely argument is ignored and only the page list is emptied; Syncfusion's
            ' Close(true) disposes of the document completely.
            Pages.Clear()
        End Sub
    End Class

    Public Class PdfPageCollection
        Inherits List(Of PdfPage)
        Private ReadOnly document As PdfDocument

        Friend Sub New(ByVal owner As PdfDocument)
            document = owner
        End Sub

        Public Overloads Function Add() As PdfPage
            Dim page As New PdfPage(document)
            MyBase.Add(page)
            Return page
        End Function
    End Class

    Public Class PdfPage
        Friend ReadOnly Document As PdfDocument
        Friend ReadOnly Graphics As New Graphics.PdfGraphics

        Friend Sub New(ByVal owner As PdfDocument)
            Document = owner
        End Sub

        Public Function GetClientSize() As SizeF
            Return New SizeF(PdfDocument.PageWidth - 2 * PdfDocument.Margin, Document.ClientHeight)
        End Function
    End Class

    Public Class PdfDocumentTemplate
        Public Property Top As Graphics.PdfPageTemplateElement
    End Class

    ''' <summary>Maps every font the report asks for onto Debian's DejaVu Sans.</summary>
    Friend Class DejaVuFontResolver
        Implements IFontResolver
        Private Const FontFolder As String = "/usr/share/fonts/truetype/dejavu/"

        Friend Shared Sub Register()
            If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New DejaVuFontResolver
        End Sub

        ''' <summary>
        ''' The family and italic flag are ignored, so all text comes out in DejaVu Sans or DejaVu
        ''' Sans Bold, whereas Syncfusion draws Helvetica as a built-in standard font that needs no
        ''' font files.
        ''' </summary>
        Public Function ResolveTypeface(familyName As String, isBold As Boolean, isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Return New FontResolverInfo(If(isBold, "DejaVuSans-Bold", "DejaVuSans"))
        End Function

        Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
            ' The face is read from a fixed Debian folder, so drawing text needs those .ttf files
            ' installed; Syncfusion's standard fonts are built in.
            Return IO.File.ReadAllBytes(FontFolder & faceName & ".ttf")
        End Function
    End Class
End Namespace

Namespace Syncfusion.Pdf.Graphics
    Public Enum PdfFontFamily
        Helvetica
    End Enum

    Public Enum PdfFontStyle
        Regular
        Bold
    End Enum

    Public Enum PdfTextAlignment
        Left
        Center
    End Enum

    Public Enum PdfVerticalAlignment
        Middle
        Bottom
    End Enum

    Public Enum PdfLayoutBreakType
        FitElement
    End Enum

    Public Enum PdfLayoutType
        Paginate
    End Enum

    Public Class PdfStandardFont
        Friend ReadOnly Font As XFont

        Public Sub New(ByVal family As PdfFontFamily, ByVal size As Single, Optional ByVal style As PdfFontStyle = PdfFontStyle.Regular)
            Syncfusion.Pdf.DejaVuFontResolver.Register()
            Font = New XFont(family.ToString(), size, If(style = PdfFontStyle.Bold, XFontStyleEx.Bold, XFontStyleEx.Regular))
        End Sub
    End Class

    Public Structure PdfColor
        Friend ReadOnly Color As Color

        Public Sub New(ByVal red As Byte, ByVal green As Byte, ByVal blue As Byte)
            Color = Color.FromArgb(red, green, blue)
        End Sub
    End Structure

    Public Class PdfBrush
        Friend Color As Color
    End Class

    Public Class PdfSolidBrush
        Inherits PdfBrush

        Public Sub New(ByVal pdfColor As PdfColor)
            Color = pdfColor.Color
        End Sub

        Public Sub New(ByVal brushColor As Color)
            Color = brushColor
        End Sub
    End Class

    Public NotInheritable Class PdfBrushes
        Public Shared ReadOnly Property DarkBlue As PdfBrush = New PdfSolidBrush(Color.DarkBlue)
        Public Shared ReadOnly Property White As PdfBrush = New PdfSolidBrush(Color.White)
    End Class

    Public Class PdfPen
        Friend Color As Color
        Public Property Width As Single = 1

        Public Sub New(ByVal brush As PdfBrush)
            Color = brush.Color
        End Sub

        Public Sub New(ByVal penColor As Color, ByVal penWidth As Single)
            Color = penColor
            Width = penWidth
        End Sub
    End Class

    Public NotInheritable Class PdfPens
        Public Shared ReadOnly Property DarkBlue As PdfPen = New PdfPen(Color.DarkBlue, 1)
    End Class

    Public Class PdfStringFormat
        Friend ReadOnly Alignment As PdfTextAlignment
        Friend ReadOnly LineAlignment As PdfVerticalAlignment

        Public Sub New(ByVal textAlignment As PdfTextAlignment, ByVal verticalAlignment As PdfVerticalAlignment)
            Alignment = textAlignment
            LineAlignment = verticalAlignment
        End Sub

        Friend Function ToXStringFormat() As XStringFormat
            Dim format As New XStringFormat()
            format.Alignment = CType(Alignment, XStringAlignment)
            format.LineAlignment = If(LineAlignment = PdfVerticalAlignment.Middle, XLineAlignment.Center, XLineAlignment.Far)
            Return format
        End Function
    End Class

    Public Class PdfLayoutFormat
        Public Property Break As PdfLayoutBreakType
        Public Property Layout As PdfLayoutType
    End Class

    ''' <summary>Records drawing in client coordinates; the document replays it when it saves.</summary>
    Public Class PdfGraphics
        Private ReadOnly operations As New List(Of Action(Of XGraphics))

        Public Sub DrawString(ByVal text As String, ByVal font As PdfStandardFont, ByVal brush As PdfBrush, ByVal layout As RectangleF, ByVal format As PdfStringFormat)
            Dim xformat As XStringFormat = format.ToXStringFormat()
            ' The text is drawn as one unwrapped line in the rectangle, whereas Syncfusion wraps
            ' it to the rectangle's width.
            operations.Add(Sub(gfx) gfx.DrawString(text, font.Font, New XSolidBrush(ToXColor(brush.Color)), New XRect(layout.X, layout.Y, layout.Width, layout.Height), xformat))
        End Sub

        Public Sub DrawLine(ByVal pen As PdfPen, ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single)
            operations.Add(Sub(gfx) gfx.DrawLine(ToXPen(pen), x1, y1, x2, y2))
        End Sub

        Friend Sub DrawCell(ByVal bounds As RectangleF, ByVal background As PdfBrush, ByVal border As PdfPen)
            operations.Add(Sub(gfx) gfx.DrawRectangle(If(border Is Nothing, Nothing, ToXPen(border)), If(background Is Nothing, Nothing, New XSolidBrush(ToXColor(background.Color))), New XRect(bounds.X, bounds.Y, bounds.Width, bounds.Height)))
        End Sub

        Friend Sub DrawText(ByVal text As String, ByVal font As XFont, ByVal brush As PdfBrush, ByVal bounds As RectangleF, ByVal format As XStringFormat, ByVal lineHeight As Single)
            Dim lines As String() = text.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
            operations.Add(Sub(gfx)
                               For i As Integer = 0 To lines.Length - 1
                                   gfx.DrawString(lines(i), font, New XSolidBrush(ToXColor(brush.Color)), New XRect(bounds.X, bounds.Y + i * lineHeight, bounds.Width, lineHeight), format)
                               Next
                           End Sub)
        End Sub

        Friend Sub Replay(ByVal gfx As XGraphics, ByVal left As Single, ByVal top As Single)
            Dim state As XGraphicsState = gfx.Save()
            gfx.TranslateTransform(left, top)
            For Each operation As Action(Of XGraphics) In operations
                operation(gfx)
            Next
            gfx.Restore(state)
        End Sub

        Private Shared Function ToXColor(ByVal color As Color) As XColor
            Return XColor.FromArgb(color.A, color.R, color.G, color.B)
        End Function

        Private Shared Function ToXPen(ByVal pen As PdfPen) As XPen
            Return New XPen(ToXColor(pen.Color), pen.Width)
        End Function
    End Class

    Public Class PdfPageTemplateElement
        Public ReadOnly Property Graphics As New PdfGraphics
        Public ReadOnly Property Width As Single
        Public ReadOnly Property Height As Single

        Public Sub New(ByVal bounds As RectangleF)
            Width = bounds.Width
            Height = bounds.Height
        End Sub
    End Class
End Namespace

Namespace Syncfusion.Pdf.Tables
    Public Enum PdfLightTableDataSourceType
        External
    End Enum

    Public Enum PdfBorderOverlapStyle
        Overlap
    End Enum

    Public Enum PdfHeaderSource
        ColumnCaptions
    End Enum

    Public Class PdfCellStyle
        Public Property Font As Graphics.PdfStandardFont
        Public Property BackgroundBrush As Graphics.PdfBrush
        Public Property TextBrush As Graphics.PdfBrush = New Graphics.PdfSolidBrush(Color.Black)
        Public Property BorderPen As Graphics.PdfPen
        Public Property StringFormat As Graphics.PdfStringFormat

        Public Sub New()
        End Sub

        Public Sub New(ByVal cellFont As Graphics.PdfStandardFont, ByVal fontBrush As Graphics.PdfBrush, ByVal cellBorder As Graphics.PdfPen)
            Font = cellFont
            TextBrush = fontBrush
            BorderPen = cellBorder
        End Sub
    End Class

    Public Class PdfLightTableStyle
        Public Property BorderOverlapStyle As PdfBorderOverlapStyle
        Public Property DefaultStyle As PdfCellStyle
        Public Property AlternateStyle As PdfCellStyle
        Public Property HeaderStyle As PdfCellStyle
        Public Property ShowHeader As Boolean
        Public Property RepeatHeader As Boolean
        Public Property HeaderSource As PdfHeaderSource
        Public Property BorderPen As Graphics.PdfPen
        Public Property CellPadding As Single
    End Class

    Public Class PdfLightTableLayoutFormat
        Inherits Graphics.PdfLayoutFormat
    End Class

    Public Class PdfLightTableLayoutResult
        Public ReadOnly Property Page As PdfPage
        Public ReadOnly Property Bounds As RectangleF

        Friend Sub New(ByVal lastPage As PdfPage, ByVal lastBounds As RectangleF)
            Page = lastPage
            Bounds = lastBounds
        End Sub
    End Class

    ''' <summary>Draws a DataTable as rows of wrapped cells, going on to new pages where it runs long.</summary>
    Public Class PdfLightTable
        Public Property DataSourceType As PdfLightTableDataSourceType
        Public Property DataSource As Object
        Public ReadOnly Property Style As New PdfLightTableStyle

        Public Function Draw(ByVal page As PdfPage, ByVal location As PointF, ByVal format As Graphics.PdfLayoutFormat) As PdfLightTableLayoutResult
            Return Draw(page, location.X, location.Y, format)
        End Function

        Public Function Draw(ByVal page As PdfPage, ByVal x As Single, ByVal y As Single, ByVal format As Graphics.PdfLayoutFormat) As PdfLightTableLayoutResult
            Dim table As DataTable = CType(DataSource, DataTable)
            Dim width As Single = page.GetClientSize().Width - x
            Dim top As Single = y
            Dim headers As New List(Of String)
            For Each column As DataColumn In table.Columns
                headers.Add(column.Caption)
            Next
            If Style.ShowHeader Then DrawRow(page, x, y, top, width, headers, Style.HeaderStyle, format, False)
            For i As Integer = 0 To table.Rows.Count - 1
                Dim cells As New List(Of String)
                For Each column As DataColumn In table.Columns
                    cells.Add(Convert.ToString(table.Rows(i)(column)))
                Next
                Dim cellStyle As PdfCellStyle = If(i Mod 2 = 1 AndAlso Style.AlternateStyle IsNot Nothing, Style.AlternateStyle, Style.DefaultStyle)
                DrawRow(page, x, y, top, width, cells, cellStyle, format, Style.ShowHeader AndAlso Style.RepeatHeader, headers)
            Next
            Return New PdfLightTableLayoutResult(page, New RectangleF(x, top, width, y - top))
        End Function

        ''' <summary>Draws one row, as many of its lines as fit, then the rest on following pages.</summary>
        Private Sub DrawRow(ByRef page As PdfPage, ByVal x As Single, ByRef y As Single, ByRef top As Single, ByVal width As Single, ByVal cells As List(Of String),
                            ByVal cellStyle As PdfCellStyle, ByVal format As Graphics.PdfLayoutFormat, ByVal repeatHeader As Boolean, Optional ByVal headers As List(Of String) = Nothing)
            Dim font As XFont = cellStyle.Font.Font
            Dim padding As Single = Style.CellPadding
            Dim columnWidth As Single = width / cells.Count
            Dim lines As New List(Of List(Of String))
            Dim measure As XGraphics = XGraphics.CreateMeasureContext(New XSize(PdfDocument.PageWidth, PdfDocument.PageHeight), XGraphicsUnit.Point, XPageDirection.Downwards)
            Dim lineHeight As Single = CSng(measure.MeasureString("Xg", font).Height)
            For Each cell As String In cells
                lines.Add(Wrap(measure, cell, font, columnWidth - 2 * padding))
            Next
            Dim lineCount As Integer = lines.Max(Function(cellLines) cellLines.Count)
            Dim drawn As Integer = 0
            Do
                Dim fit As Integer = CInt(Math.Floor((page.Document.ClientHeight - y - 2 * padding) / lineHeight))
                If fit < 1 AndAlso format.Layout = Graphics.PdfLayoutType.Paginate AndAlso y > 0 Then
                    page = page.Document.Pages.Add()
                    y = 0
                    top = 0
                    If repeatHeader Then DrawRow(page, x, y, top, width, headers, Style.HeaderStyle, format, False)
                    Continue Do
                End If
                Dim count As Integer = Math.Min(Math.Max(fit, 1), lineCount - drawn)
                Dim height As Single = count * lineHeight + 2 * padding
                Dim xformat As XStringFormat = If(cellStyle.StringFormat Is Nothing, XStringFormats.TopLeft, cellStyle.StringFormat.ToXStringFormat())
                For c As Integer = 0 To cells.Count - 1
                    Dim bounds As New RectangleF(x + c * columnWidth, y, columnWidth, height)
                    page.Graphics.DrawCell(bounds, cellStyle.BackgroundBrush, If(cellStyle.BorderPen, Style.BorderPen))
                    Dim text As String = String.Join(Environment.NewLine, lines(c).Skip(drawn).Take(count))
                    Dim textBounds As New RectangleF(bounds.X + padding, bounds.Y + padding, bounds.Width - 2 * padding, bounds.Height - 2 * padding)
                    page.Graphics.DrawText(text, font, cellStyle.TextBrush, textBounds, xformat, lineHeight)
                Next
                y += height
                drawn += count
            Loop While drawn < lineCount
        End Sub

        Private Shared Function Wrap(ByVal measure As XGraphics, ByVal text As String, ByVal font As XFont, ByVal width As Single) As List(Of String)
            Dim lines As New List(Of String)
            For Each paragraph As String In text.Replace(vbCrLf, vbLf).Split(ControlChars.Lf)
                Dim line As String = String.Empty
                For Each word As String In paragraph.Split(" "c)
                    Dim candidate As String = If(line.Length = 0, word, line & " " & word)
                    If line.Length > 0 AndAlso measure.MeasureString(candidate, font).Width > width Then
                        lines.Add(line)
                        line = word
                    Else
                        line = candidate
                    End If
                Next
                lines.Add(line)
            Next
            Return lines
        End Function
    End Class
End Namespace
