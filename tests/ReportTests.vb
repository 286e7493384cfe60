Imports System.IO
Imports OlympicLog

''' <summary>The report window's filters, description, exports and reports, opened from the Report tab.</summary>
Public Class ReportTests
    Implements IDisposable

    ''' <summary>
    ''' The report window opened by the constructor; every test drives it inside Ui.Run, on the UI
    ''' thread that created it.
    ''' </summary>
    Private report As FrmReport
    ''' <summary>
    ''' A unique export folder, created when the field is initialised, so files from one test never
    ''' collide with another's.
    ''' </summary>
    Private ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "olympiclog-export-" & Guid.NewGuid().ToString("N"))).FullName

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from Db.Reset, the same
    ''' three segments and a freshly opened report window.
    ''' </summary>
    Public Sub New()
        ' Reset leaves Beach and Studio, Interview, Live, E1, Day 1 and the candidates Anna and
        ' Bram.
        Db.Reset()
        ' A blank first candidate: the list starts at Bram, whose ticks are in kandidaat2.
        Db.Execute("update tblcandidates set candidatename = '' where candidateindex = 1")
        ' The second column of each disk row is the value the ALE export writes: Opening sits on
        ' Disc one, so GUID-1 must appear in Day1.ALE.
        Db.Execute("insert into tbldiskname values ('Disc one', 'GUID-1', 'logger'), ('Disc two', 'GUID-2', 'logger')")
        ' The rows are inserted in this order, and an unfiltered refresh lists their clip names in
        ' the same order: Opening, Closing, Middle.
        AddRow("10:00:01:00", "10:00:03:00", "Beach", "Interview", "Live", "E1", "Day 1", "Ja", "Opening", "Disc one", "ex", "A boat at sunset")
        AddRow("11:00:01:00", "11:00:05:00", "Studio", "Talk", "Tape", "E2", "Day 2", "Nee", "Closing", "Disc two", "p2", "Harbour at night, no boat")
        AddRow("12:00:00:00", "12:00:02:10", "Studio", "Interview", "Live", "E1", "Day 2", "Nee", "Middle", "Disc two", "p2", "Sunset over the studio")
        ' Show the main window, select its Report tab and press btnReport; the report window that
        ' opens is kept in the report field.
        Ui.Run(Sub()
                   Dim main As New FormMainOlympicLog
                   main.Show()
                   Ui.Find(Of TabControl)(main, "TabControl").SelectedTab = Ui.Find(Of TabPage)(main, "TabPageReport")
                   Ui.Click(main, "btnReport")
                   ' OpenForm returns the last open FrmReport, or Nothing if the click opened
                   ' none.
                   report = Ui.OpenForm(Of FrmReport)()
               End Sub)
    End Sub

    ''' <summary>
    ''' Every form except the hidden host is disposed, so the next test opens its own windows while
    ''' the same UI thread keeps running.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(Sub() Ui.CloseAll())
    End Sub

    Private Shared Sub AddRow(markIn As String, markOut As String, location As String, scene As String, recordType As String, episode As String, day As String,
                              candidate2 As String, clipName As String, diskName As String, diskType As String, description As String)
        ' Each row holds a thumbnail, a PNG image, as Save & Next stores one.
        Dim thumbnail As New MemoryStream
        ' An 8 by 6 bitmap encoded as PNG; its bytes become @p12.
        Dim image As New Bitmap(8, 6)
        image.Save(thumbnail, Imaging.ImageFormat.Png)
        Db.Execute("insert into tblspotinfo (diskname, filename, timemarkin, timemarkout, timestart, `end`, location, scenedescription, recordtype, episode, shootingday, kandidaat2, kandidaat1, clipname, stickerdiskname, disktype, extendeddescription, duration, inouttime, thumbnail) " &
                   "values ('e', concat(@p8, '.MXF'), @p0, @p1, @p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, 'Nee', @p8, @p9, @p10, @p11, '00:00:10:00', '', @p12)",
                   markIn, markOut, location, scene, recordType, episode, day, candidate2, clipName, diskName, diskType, description, thumbnail.ToArray())
    End Sub

    ''' <summary>
    ''' Presses Refresh, checks that the grid shows as many rows as the report's table holds, then
    ''' returns the table's clip names in order.
    ''' </summary>
    Private Function Refresh() As String()
        Ui.Click(report, "btnRefresh")
        ' The grid lists exactly the table's rows after every refresh, not only every second one.
        Assert.Equal(report.dataTableReport.Rows.Count, Ui.Find(Of DataGrid)(report, "DataGrid").VisibleRowCount)
        Return report.dataTableReport.Rows.Cast(Of DataRow).Select(Function(row) row("ClipName").ToString).ToArray()
    End Function

    ''' <summary>
    ''' Only ticks the filter's checkbox and sets its combo box text; the caller must press Refresh
    ''' afterwards for the filter to apply.
    ''' </summary>
    Private Sub Filter(ByVal checkBox As String, ByVal comboBox As String, ByVal value As String)
        Ui.Find(Of CheckBox)(report, checkBox).Checked = True
        Ui.Find(Of ComboBox)(report, comboBox).Text = value
    End Sub

    ''' <summary>
    ''' Unticks every checkbox in the window, including the time-code and description ones, unchecks
    ''' every candidate and empties the search text, so earlier settings cannot leak into the next
    ''' case.
    ''' </summary>
    Private Sub ClearFilters()
        For Each box As CheckBox In Ui.All(Of CheckBox)(report)
            box.Checked = False
        Next
        Dim candidates As CheckedListBox = Ui.Find(Of CheckedListBox)(report, "CheckedListBox")
        For i As Integer = 0 To candidates.Items.Count - 1
            candidates.SetItemChecked(i, False)
        Next
        Ui.Find(Of TextBox)(report, "TextboxSearch").Text = ""
    End Sub

    <Fact>
    Public Sub EachFilterShowsTheMatchingSegmentsOnly()
        Ui.Run(Sub()
                   ' With no filter all three segments come back, in insertion order.
                   Assert.Equal({"Opening", "Closing", "Middle"}, Refresh())
                   ' Each case gives the checkbox, the combo box, the value and the expected clip
                   ' names. For example, Day 2 keeps Closing and Middle, the two rows shot that
                   ' day.
                   For Each check As Tuple(Of String, String, String, String()) In {
                           Tuple.Create("cbxLocation", "ComboBoxLocation", "Beach", {"Opening"}),
                           Tuple.Create("cbxScene", "ComboBoxScene", "Talk", {"Closing"}),
                           Tuple.Create("cbxRecordType", "ComboBoxRecordType", "Live", {"Opening", "Middle"}),
                           Tuple.Create("cbxEpisode", "ComboBoxEpisode", "E2", {"Closing"}),
                           Tuple.Create("cbxDay", "ComboBoxDay", "Day 2", {"Closing", "Middle"}),
                           Tuple.Create("checkboxClipName", "cbxClipName", "Middle", {"Middle"}),
                           Tuple.Create("CheckBoxDiskName", "cbxDiskName", "Disc one", {"Opening"}),
                           Tuple.Create("CheckBoxDiskType", "cbxDiskType", "p2", {"Closing", "Middle"})}
                       ' Clearing first makes each case test its one filter alone.
                       ClearFilters()
                       Filter(check.Item1, check.Item2, check.Item3)
                       Assert.Equal(check.Item4, Refresh())
                   Next

                   ClearFilters()
                   ' Checking the first candidate keeps only the row whose kandidaat2 is 'Ja',
                   ' which is Opening.
                   Ui.Find(Of CheckedListBox)(report, "CheckedListBox").SetItemChecked(0, True)
                   Assert.Equal({"Opening"}, Refresh())

                   ClearFilters()
                   ' The search is case-insensitive here: "sunset" matches "A boat at sunset" and
                   ' "Sunset over the studio", but not the harbour row.
                   Ui.Find(Of TextBox)(report, "TextboxSearch").Text = "sunset"
                   Assert.Equal({"Opening", "Middle"}, Refresh())
                   ' Comma-separated words must all match. Closing has "boat" but no "sunset", and
                   ' Middle has "sunset" but no "boat", so only Opening is left.
                   Ui.Find(Of TextBox)(report, "TextboxSearch").Text = "boat, sunset"
                   Assert.Equal({"Opening"}, Refresh())

                   ' A refresh that can't reach the server says so and switches export and print off.
                   report.DatabaseConnectionString = "server=127.0.0.1;port=1;database=olympiclog;SslMode=None"
                   ' One OK answer is queued for the error message; Expect also clears earlier
                   ' captions.
                   Ui.Expect(Ui.Press("OK"))
                   Assert.Empty(Refresh())
                   ' Exactly one dialog opened, so none was closed as unexpected.
                   Assert.Equal(1, Ui.Dialogs.Count)
                   Assert.False(Ui.Find(Of Button)(report, "btnExport").Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheTimeCodeRangeFiltersAndAReversedRangeIsRefused()
        Ui.Run(Sub()
                   ' The masked digits read as 11:00:00:00 to 12:30:00:00. That range keeps
                   ' Closing (11:00:01:00) and Middle (12:00:00:00) and drops Opening
                   ' (10:00:01:00).
                   Ui.Find(Of CheckBox)(report, "cbxSelectOnTimeCode").Checked = True
                   Ui.Find(Of MaskedTextBox)(report, "MTextBoxFromTimeCode").Text = "11000000"
                   Ui.Find(Of MaskedTextBox)(report, "MTextBoxUntilTimeCode").Text = "12300000"
                   Assert.Equal({"Closing", "Middle"}, Refresh())

                   ' A start of 13:00:00:00 lies after the end, so the refresh is refused. The
                   ' table keeps its previous two rows, and the only caption recorded is the
                   ' refusal.
                   Ui.Find(Of MaskedTextBox)(report, "MTextBoxFromTimeCode").Text = "13000000"
                   Ui.Expect(Ui.Press("OK"))
                   Assert.Equal({"Closing", "Middle"}, Refresh())
                   Assert.Equal({"Timecodes incorrect"}, Ui.Dialogs)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheDescriptionWindowShowsTheRowWithItsSearchWordsHighlighted()
        Ui.Run(Sub()
                   ' Before any refresh the grid holds nothing: clicking it and then a checkbox leaves the
                   ' window running, and a double-click opens nothing.
                   Ui.Find(Of DataGrid)(report, "DataGrid").Focus()
                   ' Moving focus from the empty grid to a checkbox must not stop the window.
                   Ui.Find(Of CheckBox)(report, "cbxShowDescription").Focus()
                   Ui.Find(Of CheckBox)(report, "cbxShowDescription").Checked = True
                   ' Raise calls the grid's protected OnDoubleClick through reflection, as a real
                   ' double-click would.
                   Ui.Raise(Ui.Find(Of DataGrid)(report, "DataGrid"), "OnDoubleClick")
                   Assert.Null(Ui.OpenForm(Of FrmDescription)())
                   ' The search word is what the description window highlights when it opens.
                   Ui.Find(Of TextBox)(report, "TextboxSearch").Text = "boat"
                   ' "boat" matches Opening and Closing; the current row is the first of these,
                   ' Opening.
                   Refresh()
                   Ui.Raise(Ui.Find(Of DataGrid)(report, "DataGrid"), "OnDoubleClick")
                   Dim description As FrmDescription = Ui.OpenForm(Of FrmDescription)()
                   Dim box As RichTextBox = Ui.Find(Of RichTextBox)(description, "rtbExtendedDescription")
                   Assert.Equal("A boat at sunset", box.Text)
                   ' In "A boat at sunset", characters 2 to 5 are "boat" and characters 7 to 8 are
                   ' "at". Only the search word takes a colour other than the box's fore colour.
                   box.Select(2, 4)
                   Dim boat As Color = box.SelectionColor
                   Assert.NotEqual(box.ForeColor.ToArgb, boat.ToArgb)
                   box.Select(7, 2)
                   Assert.Equal(box.ForeColor.ToArgb, box.SelectionColor.ToArgb)

                   ' With whole-word matching, "sun" inside "sunset" is skipped and "at" at index
                   ' 7 is coloured. Highlighting again also returns "boat" to the plain colour.
                   Ui.Find(Of CheckBox)(description, "chkMatchWholeWord").Checked = True
                   Ui.Find(Of ComboBox)(description, "cboFindWhat").Text = "sun,at"
                   Ui.Click(description, "btnHighlight")
                   box.Select(2, 4)
                   Assert.Equal(box.ForeColor.ToArgb, box.SelectionColor.ToArgb)
                   box.Select(7, 2)
                   Assert.NotEqual(box.ForeColor.ToArgb, box.SelectionColor.ToArgb)
                   box.Select(10, 3)
                   Assert.Equal(box.ForeColor.ToArgb, box.SelectionColor.ToArgb)
                   ' Closing removes the window, so no FrmDescription is left open.
                   Ui.Click(description, "ButtonClose")
                   Assert.Null(Ui.OpenForm(Of FrmDescription)())
               End Sub)
    End Sub

    <Fact>
    Public Sub ExportsWriteTheirFiles()
        Ui.Run(Sub()
                   Refresh()
                   ' The cases below show the index for each format: 1 writes .wswmm, 2 writes
                   ' ALE, 3 writes an HTML table saved as .xls, and 4 writes CSV.
                   Dim format As ComboBox = Ui.Find(Of ComboBox)(report, "cbxExportType")
                   Ui.Expect(Ui.Press("OK"))
                   ' With no format chosen, export only shows a message.
                   Ui.Click(report, "btnExport")
                   Assert.Equal({"No fileformat selected for export"}, Ui.Dialogs)

                   format.SelectedIndex = 4
                   Ui.Expect(Ui.ChooseFile(Path.Combine(folder, "log.csv")))
                   Ui.Click(report, "btnExport")
                   ' Four lines: one for each of the three segments, plus one more.
                   Assert.Equal(4, File.ReadAllLines(Path.Combine(folder, "log.csv")).Length)

                   format.SelectedIndex = 1
                   Ui.Expect(Ui.ChooseFile(Path.Combine(folder, "log.wswmm")))
                   Ui.Click(report, "btnExport")
                   Assert.Equal(4, File.ReadAllLines(Path.Combine(folder, "log.wswmm")).Length)

                   format.SelectedIndex = 3
                   Ui.Expect(Ui.ChooseFile(Path.Combine(folder, "log.xls")))
                   Ui.Click(report, "btnExport")
                   Assert.Contains("<td>Middle</td>", File.ReadAllText(Path.Combine(folder, "log.xls")))

                   format.SelectedIndex = 2
                   ' The ALE export opens a file dialog and then one more dialog, which is
                   ' answered with OK.
                   Ui.Expect(Ui.ChooseFile(Path.Combine(folder, "Day1.ALE")), Ui.Press("OK"))
                   Ui.Click(report, "btnExport")
                   Dim ale As String = File.ReadAllText(Path.Combine(folder, "Day1.ALE"))
                   Assert.Contains("GUID-1", ale)
                   Assert.Contains("XDCAM EX 35Mbits (1080i/50)", ale)
                   ' All three exported rows are marked in edl with the ALE file's name.
                   Assert.Equal(3, Db.Query("select * from tblspotinfo where edl = 'day1.ale'").Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub PrintAndTextReportsRecomputeTheDurationsAndTakeAnEmptyDescription()
        ' The print and text reports write into the working directory. Deleting old copies, which
        ' does not fail if none exist, makes the checks read this run's output.
        File.Delete("Spotlog.pdf")
        File.Delete("Spotlog.txt")
        ' Middle, the row at index 2, gets a null description.
        Db.Execute("update tblspotinfo set extendeddescription = null where clipname = 'Middle'")
        Ui.Run(Sub()
                   Refresh()
                   Dim grid As DataGrid = Ui.Find(Of DataGrid)(report, "DataGrid")
                   ' Selecting row 2 makes the double-click open Middle, whose null description
                   ' must show as empty text.
                   grid.CurrentRowIndex = 2
                   Ui.Find(Of CheckBox)(report, "cbxShowDescription").Checked = True
                   Ui.Raise(grid, "OnDoubleClick")
                   Assert.Equal("", Ui.Find(Of RichTextBox)(Ui.OpenForm(Of FrmDescription)(), "rtbExtendedDescription").Text)
                   Ui.Click(report, "btnPrint")
                   Assert.Equal(3, PdfSharp.Pdf.IO.PdfReader.Open("Spotlog.pdf", PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import).PageCount)
                   ' Opening's marks, 10:00:01:00 to 10:00:03:00, give 00:00:02:00 in place of the
                   ' stored 00:00:10:00.
                   Assert.Equal("00:00:02:00", report.dataTableReport.Rows(0)("duration"))
                   Assert.Equal("00:00:03:24", report.dataTableReport.Rows(1)("duration"))
                   ' The text report must carry Closing's description and its disk name.
                   Ui.Click(report, "btnExportToText")
                   Dim text As String = File.ReadAllText("Spotlog.txt")
                   Assert.Contains("Harbour at night, no boat", text)
                   Assert.Contains("Disc two", text)
               End Sub)
    End Sub
End Class
