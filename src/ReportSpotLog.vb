' Builds a PDF spotter log with one new page per row of the given DataTable and opens it with the
' system's default PDF program. GenerateReport sets up a single PdfLightTable whose styles are
' reused throughout, then swaps its data source twice per row: first a one-row table of ClipName,
' FileName and StickerDiskname, then a headerless one-cell table of ExtendedDescription drawn just
' below it. AddHeader puts a title band in the document's top template, and needs the document to
' already have a page. Errors are reported to the user in a message box.
Imports Syncfusion.Pdf
Imports Syncfusion.Pdf.Tables
Imports Syncfusion.Pdf.Graphics


Public Class ReportSpotLog

    Public Sub GenerateReport(dt As DataTable)
        Try

            'Creating Document
            Dim doc As New PdfDocument()

            'Creating Font.
            Dim font As New PdfStandardFont(PdfFontFamily.Helvetica, 8)


            'Creating Light Table.
            Dim lightTable As New PdfLightTable()
            ' External means the rows come from the DataSource assigned inside the loop.
            lightTable.DataSourceType = PdfLightTableDataSourceType.External
            lightTable.Style.BorderOverlapStyle = PdfBorderOverlapStyle.Overlap

            'Creating border pen
            Dim borderPen As New PdfPen(PdfBrushes.DarkBlue)
            ' In PDF a zero line width draws the thinnest line the output device can show.
            borderPen.Width = 0

            'Creating alternate and default cell styles
            Dim alternateCellStyle As New PdfCellStyle()
            alternateCellStyle.Font = font
            alternateCellStyle.BackgroundBrush = New PdfSolidBrush(New PdfColor(192, 201, 219))
            alternateCellStyle.BorderPen = borderPen

            Dim defaultCellStyle As New PdfCellStyle()
            defaultCellStyle.Font = font
            defaultCellStyle.BackgroundBrush = PdfBrushes.White
            defaultCellStyle.BorderPen = borderPen
            defaultCellStyle.StringFormat = New PdfStringFormat(PdfTextAlignment.Left, PdfVerticalAlignment.Middle)


            'Creating Header Style.
            Dim headerStyle As New PdfCellStyle(font, PdfBrushes.White, PdfPens.DarkBlue)

            headerStyle.BackgroundBrush = New PdfSolidBrush(Color.FromArgb(33, 67, 126))
            headerStyle.StringFormat = New PdfStringFormat(PdfTextAlignment.Center, PdfVerticalAlignment.Middle)

            'Applying header, default and alternate styles.
            lightTable.Style.AlternateStyle = alternateCellStyle
            lightTable.Style.DefaultStyle = defaultCellStyle
            lightTable.Style.HeaderStyle = headerStyle
            lightTable.Style.ShowHeader = True
            lightTable.Style.RepeatHeader = True
            ' The header row shows the DataTable column captions, which default to the column
            ' names added below.
            lightTable.Style.HeaderSource = PdfHeaderSource.ColumnCaptions
            lightTable.Style.BorderPen = borderPen
            lightTable.Style.CellPadding = 2

            Dim format As New PdfLayoutFormat()
            ' Paginate continues a table that doesn't fit onto new pages, and RepeatHeader draws
            ' the header again at the top of each one.
            format.Break = PdfLayoutBreakType.FitElement
            format.Layout = PdfLayoutType.Paginate

            Dim result As PdfLightTableLayoutResult


            For i As Integer = 0 To dt.Rows.Count - 1
                ' The page must be added before AddHeader, which reads the width of the document's
                ' first page.
                Dim page As PdfPage = doc.Pages.Add

                ' This replaces the document-wide top template on every pass with the same
                ' content, so every page gets the same title band.
                AddHeader(doc, "MXF Spotter log", String.Format("Print date: {0}", DateTime.Now.ToString("d")))

                Dim clipTable As New DataTable()
                clipTable.Columns.Add("ClipName")
                clipTable.Columns.Add("FileName")
                clipTable.Columns.Add("Stickerdiskname")

                Dim dr As DataRow

                dr = clipTable.NewRow
                dr("ClipName") = dt.Rows(i)("ClipName")
                dr("FileName") = dt.Rows(i)("FileName")
                dr("StickerDiskname") = dt.Rows(i)("StickerDiskname")

                clipTable.Rows.Add(dr)


                ' The same table object and styles are reused, and only the data source and header
                ' visibility change between the two draws.
                lightTable.DataSource = clipTable
                lightTable.Style.ShowHeader = True


                ' Drawn 10 points down from the top of this row's page, and the result gives the
                ' page and bounds where the table ended.
                result = lightTable.Draw(page, New PointF(0, 10), format)


                Dim descriptionTable As New DataTable()
                descriptionTable.Columns.Add("ExtendedDescription")
                Dim descriptionRow As Object() = {dt.Rows(i)("ExtendedDescription")}
                descriptionTable.Rows.Add(descriptionRow)

                lightTable.DataSource = descriptionTable
                ' With the header hidden, the description appears as one plain cell under the clip
                ' details.
                lightTable.Style.ShowHeader = False

                ' Drawing at result.Page and result.Bounds.Bottom keeps the description directly
                ' under the first table, even when that table spilled onto a later page.
                result = lightTable.Draw(result.Page, 0, result.Bounds.Bottom, format)

            Next i



            ' Written to the current working directory, replacing any earlier Spotlog.pdf.
            doc.Save("Spotlog.pdf")


            doc.Close(True)

            System.Diagnostics.Process.Start("Spotlog.pdf")


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub AddDescriptionRow([text] As String, table As PdfLightTable, format As PdfLayoutFormat, result As PdfLightTableLayoutFormat)

    End Sub

    Private Sub AddHeader(doc As PdfDocument, title As String, description As String)
        'Create template for current document.
        Dim rect As New RectangleF(0, 0, doc.Pages(0).GetClientSize().Width, 54)
        Dim pageTemplate As New PdfPageTemplateElement(rect)
        'Draw title text.
        Dim graphics As PdfGraphics = pageTemplate.Graphics
        Dim brush As New PdfSolidBrush(Color.FromArgb(44, 71, 120))
        Dim font As New PdfStandardFont(PdfFontFamily.Helvetica, 16, PdfFontStyle.Bold)
        Dim format As New PdfStringFormat(PdfTextAlignment.Center, PdfVerticalAlignment.Middle)
        graphics.DrawString(title, font, brush, New RectangleF(0, 0, pageTemplate.Width, pageTemplate.Height), format)
        'Draw description text.
        brush = New PdfSolidBrush(Color.Gray)
        font = New PdfStandardFont(PdfFontFamily.Helvetica, 9, PdfFontStyle.Bold)
        format = New PdfStringFormat(PdfTextAlignment.Left, PdfVerticalAlignment.Bottom)
        ' The bottom edge is set 8 points above the band's bottom so the gray text sits just above
        ' the lower rule drawn at height minus 4.
        graphics.DrawString(description, font, brush, New RectangleF(0, 0, pageTemplate.Width, pageTemplate.Height - 8), format)
        'Draw line
        Dim pen As PdfPen = New PdfPen(Color.DarkBlue, 3)
        ' A 3 point rule runs along the top edge of the band.
        graphics.DrawLine(pen, 0, 0, pageTemplate.Width, 0)
        pen = New PdfPen(Color.DarkBlue, 2)
        graphics.DrawLine(pen, 0, pageTemplate.Height - 4, pageTemplate.Width, pageTemplate.Height - 4)
        'Add template to current document.
        doc.Template.Top = pageTemplate
    End Sub

End Class
