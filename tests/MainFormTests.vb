Imports System.IO
Imports OlympicLog

''' <summary>The main window, driven as a user drives it, on a card in a temporary folder.</summary>
Public Class MainFormTests
    Implements IDisposable

    ''' <summary>
    ''' The card has disk id DISC-0001 and clips C0001.MXF and C0002.MXF in its Clip folder; the
    ''' tests below expect each clip to start at 10:00:00:00 and last 00:00:10:00.
    ''' </summary>
    Private ReadOnly card As Card = Card.Xdcam("DISC-0001", "C0001.MXF", "C0002.MXF")
    Private form As FormMainOlympicLog

    Public Sub New()
        ' Runs before the form is constructed, because the form shows lookups and candidates from
        ' the database as soon as it opens.
        Db.Reset()
        ' A file that is not a clip sits in the Clip folder, so listing must filter by type and
        ' show only the two .MXF names.
        File.WriteAllText(Path.Combine(card.Root, "Clip", "notes.txt"), "not a clip")
        Ui.Run(Sub()
                   form = New FormMainOlympicLog
                   form.Show()
               End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(Sub() Ui.CloseAll())
    End Sub

    Private Function Text(ByVal name As String) As String
        ' Lookup is by control name, so one helper serves text boxes, combo boxes, labels and
        ' buttons alike.
        Return Ui.Find(Of Control)(form, name).Text
    End Function

    Private Sub SetText(ByVal name As String, ByVal value As String)
        Ui.Find(Of Control)(form, name).Text = value
    End Sub

    ''' <summary>Reads the card, naming the new disk in its dialog, and lists its clip folder.</summary>
    Private Sub ReadCard()
        ' Set up before the click, because reading an unknown disk opens the naming dialog during
        ' the click; it is answered with "Disc one" and OK.
        Ui.Expect(Ui.Fill("txtDiskName", "Disc one", "OK"))
        ' The drive box takes the card's folder path as text, so a temporary folder is read like a
        ' drive root.
        SetText("cbxDrives", card.Root)
        Ui.Click(form, "btnReadCard")
    End Sub

    ''' <summary>Reads the card, opens its clip folder and double-clicks the first clip.</summary>
    Private Sub LoadClip()
        ReadCard()
        Dim folders As ListBox = Ui.Find(Of ListBox)(form, "ListBoxSubDirs")
        ' Index 0 is the Clip folder; a single click here lists its files, just as the
        ' double-click in ReadingACard does.
        folders.SelectedIndex = 0
        Ui.Raise(folders, "OnClick")
        Dim files As ListBox = Ui.Find(Of ListBox)(form, "ListBoxFiles")
        files.SelectedIndex = 0
        ' Double-clicking the first file loads it into the player; the loading test checks that
        ' this is C0001.MXF.
        Ui.Raise(files, "OnDoubleClick")
    End Sub

    Private Sub ChooseLookups()
        For Each name As String In {"cbxLocation", "cbxScene", "cbxRecordType", "cbxEpisode", "cbxDay"}
            ' Index 1 is the first real value, because index 0 of each list is its placeholder
            ' such as <location>, which Save & Next refuses.
            Ui.Find(Of ComboBox)(form, name).SelectedIndex = 1
        Next
    End Sub

    Private Sub TypeClipName(ByVal name As String)
        Dim box As TextBox = Ui.Find(Of TextBox)(form, "TextBoxClipName")
        ' Enter clears the <clipname> placeholder and Leave puts it back only when the box is
        ' empty, so the typed name survives the pair.
        Ui.Raise(box, "OnEnter")
        box.Text = name
        Ui.Raise(box, "OnLeave")
    End Sub

    Private Sub Mark(ByVal button As String, ByVal seconds As Integer)
        Dim trackBar As TrackBar = Ui.Find(Of TrackBar)(form, "TrackBar")
        ' The track bar counts 600 units per second (a 10-second clip has maximum 6000), so 4
        ' seconds is value 2400, shown as 10:00:04:00.
        trackBar.Value = seconds * 600
        ' Raising mouse-up after setting Value lets the form seek as it does after a drag, so the
        ' mark button takes the new time.
        Ui.Raise(trackBar, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Ui.Click(form, button)
    End Sub

    ''' <summary>Logs one segment with Save &amp; Next: marks, lookups, clip name, candidate 1 ticked.</summary>
    Private Sub LogSegment(ByVal markIn As Integer, ByVal markOut As Integer, ByVal clipName As String)
        Mark("btnMarkIn", markIn)
        Mark("btnMarkOut", markOut)
        ChooseLookups()
        TypeClipName(clipName)
        ' A ticked candidate 1 is stored as Ja in kandidaat1, as the Save & Next test shows.
        Ui.Find(Of CheckBox)(form, "cbx1").Checked = True
        Ui.Click(form, "ButtonSaveNext")
    End Sub

    <Fact>
    Public Sub StartShowsSettingsLookupsCandidatesInfoAndDefaults()
        Ui.Run(Sub()
                   Assert.Equal("127.0.0.1", Text("TextBoxIPDatabase"))
                   Dim locations As ComboBox = Ui.Find(Of ComboBox)(form, "cbxLocation")
                   ' Each lookup list starts with its placeholder, then the stored values, and
                   ' shows the placeholder until a value is picked.
                   Assert.Equal({"<location>", "Beach", "Studio"}, locations.Items.Cast(Of Object).Select(Function(item) item.ToString))
                   Assert.Equal("<location>", locations.Text)
                   Assert.Equal("<day>", Ui.Find(Of ComboBox)(form, "cbxDay").Items(0))
                   ' Candidate 1's name appears as the caption of check box cbx1; candidate 2's
                   ' appears in the edit box TextBoxC2.
                   Assert.Equal("Anna", Text("cbx1"))
                   Assert.Equal("Bram", Text("TextBoxC2"))
                   Assert.Equal("Not registered", Text("lblRegistered"))
                   ' Only checks that the version label was filled in, not what it says.
                   Assert.NotEqual("...", Text("lblVersion"))
                   Assert.Equal("00:00:00:00", Text("txtMarkIn"))
                   Assert.Equal("<clipname>", Text("TextBoxClipName"))
                   Assert.Equal("...", Text("lblID"))
                   ' Save & Next and Play stay disabled until a clip is loaded; LoadingAClip finds
                   ' Play enabled afterwards.
                   Assert.False(Ui.Find(Of Button)(form, "ButtonSaveNext").Enabled)
                   Assert.False(Ui.Find(Of Button)(form, "buttonPlay").Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub ReadingACardAsksItsNameOnceAndListsItsClips()
        Ui.Run(Sub()
                   ReadCard()
                   ' The name is asked once, only for a disk id not yet in tbldiskname.
                   Assert.Equal({"Name this disk"}, Ui.Dialogs)
                   Assert.Equal("Disc one", Text("TextBoxDiskName"))
                   Assert.Equal("xdcam hd: DISC-0001", Text("LabelDiskID"))
                   ' The disk is stored with its card id in the guid column and the user name
                   ' logger.
                   Dim stored As DataTable = Db.Query("select diskname, guid, username from tbldiskname")
                   Assert.Equal("Disc one", stored.Rows(0)("diskname"))
                   Assert.Equal("DISC-0001", stored.Rows(0)("guid"))
                   Assert.Equal("logger", stored.Rows(0)("username"))
                   Ui.Expect()
                   ' A second read of the same card must open no dialog and add no row, because
                   ' its id is already stored.
                   Ui.Click(form, "btnReadCard")
                   Assert.Empty(Ui.Dialogs)
                   Assert.Equal(1, Db.Query("select * from tbldiskname").Rows.Count)

                   Dim folders As ListBox = Ui.Find(Of ListBox)(form, "ListBoxSubDirs")
                   ' Folder entries are full paths, built as the root plus a separator plus Clip.
                   Assert.Equal(Path.Combine(card.Root & Path.DirectorySeparatorChar, "Clip"), folders.Items(0))
                   folders.SelectedIndex = 0
                   Ui.Raise(folders, "OnDoubleClick")
                   ' The names are sorted so that listing order does not matter; notes.txt must
                   ' not appear.
                   Assert.Equal({"C0001.MXF", "C0002.MXF"}, Ui.Find(Of ListBox)(form, "ListBoxFiles").Items.Cast(Of String).OrderBy(Function(f) f))
                   ' The count covers only the listed clips: 2 files, not 3.
                   Assert.Equal("2 files", Text("LabelFilesInDirectory"))
               End Sub)
    End Sub

    <Fact>
    Public Sub OtherFormatsListTheTickedTypes()
        ' An MP4 clip is added to the same Clip folder, beside the two MXF files.
        card.AddClip("Clip", "C0003.MP4")
        Ui.Run(Sub()
                   Ui.Find(Of RadioButton)(form, "rbOtherFormats").Checked = True
                   ' Choosing other formats switches the formats tab control to the page with the
                   ' type list.
                   Assert.Equal("TabPageOtherFormats", Ui.Find(Of TabControl)(form, "TabControlFormats").SelectedTab.Name)
                   Dim formats As CheckedListBox = Ui.Find(Of CheckedListBox)(form, "clbFormats")
                   ' With only MP4 ticked, the listing shows C0003.MP4 alone, leaving out both MXF
                   ' clips and notes.txt.
                   formats.SetItemChecked(formats.Items.IndexOf("MP4"), True)
                   ReadCard()
                   Dim folders As ListBox = Ui.Find(Of ListBox)(form, "ListBoxSubDirs")
                   folders.SelectedIndex = 0
                   Ui.Raise(folders, "OnClick")
                   Assert.Equal({"C0003.MP4"}, Ui.Find(Of ListBox)(form, "ListBoxFiles").Items.Cast(Of String))
                   ' No mail program can be opened here: the link leaves the program running.
                   Dim link As LinkLabel = Ui.Find(Of LinkLabel)(form, "LinkLabelFormats")
                   Ui.Raise(link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0)))
                   Assert.True(form.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub LoadingAClipReadsItsSidecarAndListsItsSegments()
        ' A segment for C0001.MXF is stored before the clip loads; it must become the only list
        ' row, with its clip name in column 4.
        Db.Execute("insert into tblspotinfo (filename, timemarkin, timemarkout, clipname, extendeddescription, location) values ('C0001.MXF', '10:00:02:00', '10:00:04:00', 'Earlier', 'kept', 'Beach')")
        Ui.Run(Sub()
                   LoadClip()
                   Assert.Equal("C0001.MXF", Text("txtSelectedClip"))
                   ' The time box starts at the clip's own start time code, 10:00:00:00, not at
                   ' zero.
                   Assert.Equal("10:00:00:00", Text("TextBoxTime"))
                   ' A 10-second clip at 600 units per second gives a maximum of 6000.
                   Assert.Equal(10 * 600, Ui.Find(Of TrackBar)(form, "TrackBar").Maximum)
                   Dim spots As ListView = Ui.Find(Of ListView)(form, "ListViewSpots")
                   Assert.Equal(1, spots.Items.Count)
                   Assert.Equal("10:00:02:00", spots.Items(0).Text)
                   Assert.Equal("Earlier", spots.Items(0).SubItems(4).Text)
                   ' The one stored segment gives two markers on the form.
                   Assert.Equal(2, Ui.All(Of SpotterMarker)(form).Count)
                   Assert.True(Ui.Find(Of Button)(form, "buttonPlay").Enabled)
               End Sub)
        ' Reading the frame count first leaves the start time code in place, not the duration.
        Dim clipTimeCode As New TimeCode(Path.Combine(card.Root, "Clip", "C0001.MXF"))
        clipTimeCode.obtainTimeCodeInFrames()
        Assert.Equal("10:00:00:00", clipTimeCode.obtainTimeCode())
    End Sub

    <Fact>
    Public Sub TransportMovesTheMovieAndTheTimeFollowsIt()
        Ui.Run(Sub()
                   LoadClip()
                   Ui.Click(form, "buttonPlay")
                   Assert.Equal("Pause", Text("buttonPlay"))
                   ' Time codes are fixed-width hh:mm:ss:ff strings, so string comparison orders
                   ' them like times; reaching 10 frames in shows that playback moved.
                   Assert.True(Ui.WaitFor(Function() Text("TextBoxTime") >= "10:00:00:10"))
                   Ui.Click(form, "buttonPlay")
                   Assert.Equal("Play", Text("buttonPlay"))
                   Dim paused As String = Text("TextBoxTime")
                   ' Waiting on a condition that never holds lets time pass while paused, and the
                   ' time must not change.
                   Ui.WaitFor(Function() False, 1)
                   Assert.Equal(paused, Text("TextBoxTime"))

                   Ui.Click(form, "btnForward1Sec")
                   Dim second As String = Text("TextBoxTime")
                   Ui.Click(form, "btnForward1Sec")
                   ' One second forward is checked by adding 00:00:01:00 at 25 fps to the previous
                   ' time, so the test holds whatever frame the pause stopped on.
                   Assert.Equal(New TimeCode("").sumTimeCodes(second, "00:00:01:00", 25, timeCodeFormat.asTimeCode), Text("TextBoxTime"))
                   Ui.Click(form, "btnBack5sec")
                   ' Five seconds back from about 10:00:02 would fall before the clip start, so
                   ' the time stops at 10:00:00:00.
                   Assert.Equal("10:00:00:00", Text("TextBoxTime"))
                   Mark("btnMarkIn", 4)
                   Ui.Click(form, "btnBack1Sec")
                   ' The mark in at 4 seconds leaves the time at 10:00:04:00; one second back
                   ' gives 10:00:03:00, and Goto mark in returns to 10:00:04:00.
                   Assert.Equal("10:00:03:00", Text("TextBoxTime"))
                   Ui.Click(form, "btnGotoMarkIn")
                   Assert.Equal("10:00:04:00", Text("TextBoxTime"))

                   Ui.Click(form, "buttonRewind")
                   Ui.WaitFor(Function() False, 1)
                   Ui.Raise(Ui.Find(Of TrackBar)(form, "TrackBar"), "OnMouseLeave")
                   ' Rewind starts from 10:00:04:00, so falling below 10:00:03:15 shows that the
                   ' time ran backwards.
                   Assert.True(Ui.WaitFor(Function() Text("TextBoxTime") < "10:00:03:15"))
                   Ui.Click(form, "btnStop")
                   Ui.Click(form, "buttonFastForward")
                   Ui.Raise(Ui.Find(Of TrackBar)(form, "TrackBar"), "OnMouseLeave")
                   ' The second argument shows the time reached if the wait fails.
                   Assert.True(Ui.WaitFor(Function() Text("TextBoxTime") >= "10:00:05:00"), Text("TextBoxTime"))
                   Ui.Click(form, "btnStop")
                   Ui.Click(form, "btnForwardTimes3")
                   Ui.Raise(Ui.Find(Of TrackBar)(form, "TrackBar"), "OnMouseLeave")
                   ' Forward x3, started from the time where the stop left it, must reach at least
                   ' 10:00:07:00.
                   Assert.True(Ui.WaitFor(Function() Text("TextBoxTime") >= "10:00:07:00"), Text("TextBoxTime"))
                   Ui.Click(form, "btnStop")
                   Ui.Click(form, "btnGotoMarkIn")
                   Ui.Click(form, "buttonFastReverse")
                   Ui.Raise(Ui.Find(Of TrackBar)(form, "TrackBar"), "OnMouseLeave")
                   ' Fast reverse from the mark in at 10:00:04:00 is expected to land on the exact
                   ' frame 10:00:03:14, not just pass a bound.
                   Assert.True(Ui.WaitFor(Function() Text("TextBoxTime") = "10:00:03:14"), Text("TextBoxTime"))
                   Ui.Click(form, "btnStop")
               End Sub)
    End Sub

    <Fact>
    Public Sub MarksRefuseAnOutBeforeTheInAndStepOneFrame()
        Ui.Run(Sub()
                   LoadClip()
                   ' Mark in at 5 seconds is value 3000, shown as 10:00:05:00.
                   Mark("btnMarkIn", 5)
                   Assert.Equal("10:00:05:00", Text("txtMarkIn"))
                   Ui.Expect(Ui.Press("OK"))
                   ' An out at 2 seconds, before the in at 5 seconds, is refused with a message
                   ' and leaves txtMarkOut at zero.
                   Mark("btnMarkOut", 2)
                   Assert.Equal({"Markout < Markin"}, Ui.Dialogs)
                   Assert.Equal("00:00:00:00", Text("txtMarkOut"))
                   Mark("btnMarkOut", 7)
                   Assert.Equal("10:00:07:00", Text("txtMarkOut"))
                   Ui.Click(form, "btnAddFrame")
                   ' Frame steps use 25 frames per second: one frame added to the in gives
                   ' 10:00:05:01, and one taken from the out at 10:00:07:00 borrows a second to
                   ' give 10:00:06:24.
                   Assert.Equal("10:00:05:01", Text("txtMarkIn"))
                   Ui.Click(form, "btnSubstractFrameMarkOut")
                   Assert.Equal("10:00:06:24", Text("txtMarkOut"))
                   Ui.Click(form, "btnAddFrameMarkOut")
                   ' Adding the frame back to the out and taking one off the in restores
                   ' 10:00:07:00 and 10:00:05:00.
                   Ui.Click(form, "btnSubstractFrameMarkIn")
                   Assert.Equal("10:00:05:00", Text("txtMarkIn"))
                   Ui.Click(form, "btnGotoMarkOut")
                   Assert.Equal("10:00:07:00", Text("TextBoxTime"))
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveAndNextRefusesADefaultFieldThenStoresTheSegment()
        Ui.Run(Sub()
                   LoadClip()
                   Mark("btnMarkIn", 1)
                   Mark("btnMarkOut", 3)
                   Ui.Expect(Ui.Press("OK"))
                   ' The lookups still show their placeholders, so the message " Field empty"
                   ' appears (leading space included) and no row is written.
                   Ui.Click(form, "ButtonSaveNext")
                   Assert.Equal({" Field empty"}, Ui.Dialogs)
                   Assert.Equal(0, Db.Query("select * from tblspotinfo").Rows.Count)

                   ChooseLookups()
                   TypeClipName("Opening")
                   Ui.Find(Of CheckBox)(form, "cbx1").Checked = True
                   Ui.Find(Of TextBox)(form, "rtbExtendedDescription").Text = "Anna's boat at sunset"
                   ' A failed insert shows the error and keeps the segment as entered.
                   Db.Execute("rename table tblspotinfo to tblspotinfo_away")
                   ' The Finally block renames the table back even if the click throws, so later
                   ' steps and tests find tblspotinfo.
                   Try
                       Ui.Expect(Ui.Press("OK"))
                       Ui.Click(form, "ButtonSaveNext")
                   Finally
                       Db.Execute("rename table tblspotinfo_away to tblspotinfo")
                   End Try
                   ' Exactly one message, the insert error, is expected; its text is not checked.
                   Assert.Equal(1, Ui.Dialogs.Count)
                   Assert.Equal("10:00:01:00", Text("txtMarkIn"))
                   Assert.Equal("Opening", Text("TextBoxClipName"))
                   Assert.Equal("Beach", Text("cbxLocation"))
                   ' With the table back, the same click stores the segment without anything being
                   ' entered again.
                   Ui.Click(form, "ButtonSaveNext")
                   Dim row As DataRow = Db.Query("select * from tblspotinfo").Rows(0)
                   Assert.Equal("10:00:01:00", row("timemarkin"))
                   Assert.Equal("10:00:03:00", row("timemarkout"))
                   ' inouttime is out minus in, 10:00:03:00 − 10:00:01:00 = 00:00:02:00; duration
                   ' and start come from the clip, and end is start plus duration.
                   Assert.Equal("00:00:02:00", row("inouttime"))
                   Assert.Equal("00:00:10:00", row("duration"))
                   Assert.Equal("10:00:00:00", row("timestart"))
                   Assert.Equal("10:00:10:00", row("end"))
                   Assert.Equal("Opening", row("clipname"))
                   Assert.Equal("Disc one", row("stickerdiskname"))
                   Assert.Equal("xdcam hd", row("disktype"))
                   Assert.Equal("Beach", row("location"))
                   ' Ticked candidates are stored as Ja and unticked ones as Nee.
                   Assert.Equal("Ja", row("kandidaat1"))
                   Assert.Equal("Nee", row("kandidaat2"))
                   ' The apostrophe in the description must come through the insert unchanged.
                   Assert.Equal("Anna's boat at sunset", row("extendeddescription"))
                   Assert.Equal("logger", row("username"))
                   ' The thumbnail bytes must decode to an image the size of the player control.
                   Using thumbnail As Image = Image.FromStream(New MemoryStream(CType(row("thumbnail"), Byte())))
                       Assert.Equal(Ui.Find(Of Control)(form, "quickTimePlayer").Size, thumbnail.Size)
                   End Using
                   Assert.Equal(1, Ui.Find(Of ListView)(form, "ListViewSpots").Items.Count)
                   ' After a save, the lookups go back to their placeholders and the marks to
                   ' zero.
                   Assert.Equal("<location>", Text("cbxLocation"))
                   Assert.Equal("00:00:00:00", Text("txtMarkIn"))

                   Mark("btnMarkIn", 4)
                   Mark("btnMarkOut", 5)
                   ' Load defaults refills the lookups, clip name and candidates from the last
                   ' saved segment.
                   Ui.Click(form, "btnLoadDefaults")
                   Assert.Equal("Beach", Text("cbxLocation"))
                   Assert.Equal("Opening", Text("TextBoxClipName"))
                   Assert.True(Ui.Find(Of CheckBox)(form, "cbx1").Checked)
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveHoldNextMakesTheOutTheNextIn()
        Ui.Run(Sub()
                   LoadClip()
                   Mark("btnMarkIn", 1)
                   Mark("btnMarkOut", 3)
                   ChooseLookups()
                   TypeClipName("Hold")
                   ' Save, Hold & Next stores the segment and carries its out, 10:00:03:00, over
                   ' as the next in, so the second segment needs only a new out.
                   Ui.Click(form, "ButtonSaveHoldNext")
                   Assert.Equal(1, Db.Query("select * from tblspotinfo").Rows.Count)
                   Assert.Equal("10:00:03:00", Text("txtMarkIn"))
                   Mark("btnMarkOut", 6)
                   Ui.Click(form, "ButtonSaveHoldNext")
                   ' Ordering by id makes row 1 the second save.
                   Dim rows As DataTable = Db.Query("select timemarkin, timemarkout from tblspotinfo order by id")
                   Assert.Equal("10:00:03:00", rows.Rows(1)("timemarkin"))
                   Assert.Equal("10:00:06:00", rows.Rows(1)("timemarkout"))
               End Sub)
    End Sub

    <Fact>
    Public Sub SegmentsAreReviewedUpdatedDeletedAndCleared()
        ' Ids past 32767, as a long log reaches.
        Db.Execute("alter table tblspotinfo auto_increment = 40000")
        Ui.Run(Sub()
                   LoadClip()
                   LogSegment(1, 2, "First")
                   LogSegment(3, 4, "Second")
                   LogSegment(5, 6, "Third")
                   Dim spots As ListView = Ui.Find(Of ListView)(form, "ListViewSpots")
                   ' Three Save & Next calls give three rows in the list.
                   Assert.Equal(3, spots.Items.Count)

                   ' Selecting a row loads it into the editor; the record box shows position over
                   ' total, here 2/3.
                   spots.Items(1).Selected = True
                   Assert.Equal("Second", Text("TextBoxClipName"))
                   Assert.Equal("2/3", Text("TextBoxRecordNumber"))
                   ' lblID shows the row's database id, taken from list column 5.
                   Assert.Equal(spots.Items(1).SubItems(5).Text, Text("lblID"))
                   ' Next and Previous move one row at a time: 3/3, then two steps back to 1/3.
                   Ui.Click(form, "btnNextRecord")
                   Assert.Equal("Third", Text("TextBoxClipName"))
                   Assert.Equal("3/3", Text("TextBoxRecordNumber"))
                   Ui.Click(form, "btnPreviousRecord")
                   Ui.Click(form, "btnPreviousRecord")
                   Assert.Equal("First", Text("TextBoxClipName"))
                   Assert.Equal("1/3", Text("TextBoxRecordNumber"))
                   spots.Items(0).Selected = True
                   ' Double-clicking a row seeks the player to its in, 10:00:01:00.
                   Ui.Raise(spots, "OnDoubleClick")
                   Assert.Equal("10:00:01:00", Text("TextBoxTime"))

                   ' The id, above 40000 here, keys the update query below.
                   Dim id As String = Text("lblID")
                   TypeClipName("First, renamed")
                   Ui.Find(Of TextBox)(form, "rtbExtendedDescription").Text = "Bram's cut"
                   Ui.Expect(Ui.Press("Yes"))
                   Ui.Click(form, "ButtonUpdate")
                   Assert.Equal({"Update record?"}, Ui.Dialogs)
                   Dim updated As DataRow = Db.Query("select clipname, extendeddescription from tblspotinfo where id = " & id).Rows(0)
                   Assert.Equal("First, renamed", updated("clipname"))
                   Assert.Equal("Bram's cut", updated("extendeddescription"))

                   spots.Items(2).Selected = True
                   Dim deleted As String = Text("lblID")
                   ' No to the delete question leaves all three rows; Yes then removes only the
                   ' selected one.
                   Ui.Expect(Ui.Press("No"))
                   Ui.Click(form, "ButtonDelete")
                   Assert.Equal(3, Db.Query("select * from tblspotinfo").Rows.Count)
                   Ui.Expect(Ui.Press("Yes"))
                   Ui.Click(form, "ButtonDelete")
                   Assert.Equal({"Delete record?"}, Ui.Dialogs)
                   Assert.Equal(0, Db.Query("select * from tblspotinfo where id = " & deleted).Rows.Count)
                   Assert.Equal(2, spots.Items.Count)
                   ' After the delete the list loses the row and the id label goes back to "...".
                   Assert.Equal("...", Text("lblID"))

                   spots.Items(0).Selected = True
                   ' Clear resets the editor: placeholders, no id, and candidates unticked.
                   Ui.Click(form, "ButtonClear")
                   Assert.Equal("<clipname>", Text("TextBoxClipName"))
                   Assert.Equal("<location>", Text("cbxLocation"))
                   Assert.Equal("...", Text("lblID"))
                   Assert.False(Ui.Find(Of CheckBox)(form, "cbx1").Checked)
               End Sub)
    End Sub

    <Fact>
    Public Sub ModesAndPlaceholdersFollowTheUser()
        Ui.Run(Sub()
                   LoadClip()
                   Dim edit As RadioButton = Ui.Find(Of RadioButton)(form, "rbEdit")
                   ' The chosen mode turns green and the other turns silver.
                   edit.Checked = True
                   Assert.Equal(Color.Green, edit.ForeColor)
                   Assert.Equal(Color.Silver, Ui.Find(Of RadioButton)(form, "rbLog").ForeColor)
                   Ui.Find(Of RadioButton)(form, "rbLog").Checked = True
                   Assert.Equal(Color.Green, Ui.Find(Of RadioButton)(form, "rbLog").ForeColor)

                   Dim description As TextBox = Ui.Find(Of TextBox)(form, "rtbExtendedDescription")
                   ' Enter clears the placeholder, and Leave with the box still empty puts it
                   ' back.
                   Ui.Raise(description, "OnEnter")
                   Assert.Equal("", description.Text)
                   Ui.Raise(description, "OnLeave")
                   Assert.Equal("<enter Description of scene>", description.Text)
                   Dim clipName As TextBox = Ui.Find(Of TextBox)(form, "TextBoxClipName")
                   Ui.Raise(clipName, "OnEnter")
                   Assert.Equal("", clipName.Text)
                   Ui.Raise(clipName, "OnLeave")
                   Assert.Equal("<clipname>", clipName.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub CandidatesAreSavedReloadedAndCleared()
        Ui.Run(Sub()
                   Ui.Find(Of TabControl)(form, "TabControl").SelectedTab = Ui.Find(Of TabPage)(form, "TabPageCandidates")
                   ' TextBoxC3 edits candidate 3; Save writes it to tblcandidates at index 3 and
                   ' updates the caption of cbx3.
                   SetText("TextBoxC3", "Cas")
                   Ui.Click(form, "buttonSave")
                   Assert.Equal("Cas", Db.Query("select candidatename from tblcandidates where candidateindex = 3").Rows(0)(0))
                   Assert.Equal("Cas", Text("cbx3"))

                   SetText("TextBoxC3", "typed, not saved")
                   ' Yes to cancel reloads the stored name and drops the unsaved text.
                   Ui.Expect(Ui.Press("Yes"))
                   Ui.Click(form, "buttonCancel")
                   Assert.Equal("Cas", Text("TextBoxC3"))

                   Ui.Find(Of CheckBox)(form, "cbx2").Checked = True
                   ' Checking it and then clicking it unticks cbx2 and then all-clear itself.
                   Ui.Find(Of CheckBox)(form, "cbxAllClear").Checked = True
                   Ui.Raise(Ui.Find(Of CheckBox)(form, "cbxAllClear"), "OnClick")
                   Assert.False(Ui.Find(Of CheckBox)(form, "cbx2").Checked)
                   Assert.False(Ui.Find(Of CheckBox)(form, "cbxAllClear").Checked)
               End Sub)
    End Sub

    <Fact>
    Public Sub BasicDataRecordsAreAddedAndDeletedAndTheEditorFollows()
        Ui.Run(Sub()
                   Dim page As TabPage = Ui.Find(Of TabPage)(form, "TabPageBasicData")
                   Ui.Find(Of TabControl)(form, "TabControl").SelectedTab = page
                   ' The New button's centre is on the Records side, not under the Table group's panel.
                   Dim button As Button = Ui.Find(Of Button)(form, "btnNew")
                   Assert.Same(Ui.Find(Of Panel)(form, "Panel7"), page.GetChildAtPoint(page.PointToClient(button.PointToScreen(New Point(button.Width \ 2, button.Height \ 2)))))
                   Ui.Find(Of RadioButton)(form, "rbLocation").Checked = True
                   Dim list As ListBox = Ui.Find(Of ListBox)(form, "ListBoxStemTables")
                   ' The Location table lists its stored values without the <location>
                   ' placeholder.
                   Assert.Equal({"Beach", "Studio"}, list.Items.Cast(Of String))
                   Ui.Expect(Ui.Fill("txtInput", "Harbour", "Save"))
                   Ui.Click(form, "btnNew")
                   ' A new value appears both in the editor list and in the main form's location
                   ' box.
                   Assert.Contains("Harbour", list.Items.Cast(Of String))
                   Assert.Contains("Harbour", Ui.Find(Of ComboBox)(form, "cbxLocation").Items.Cast(Of String))

                   list.SelectedItem = "Beach"
                   Ui.Expect(Ui.Press("Yes"))
                   ' After Yes, Beach disappears from both lists.
                   Ui.Click(form, "btnDelete")
                   Assert.DoesNotContain("Beach", list.Items.Cast(Of String))
                   Assert.DoesNotContain("Beach", Ui.Find(Of ComboBox)(form, "cbxLocation").Items.Cast(Of String))

                   Ui.Find(Of RadioButton)(form, "rbLogger").Checked = True
                   Ui.Expect(Sub(dialog)
                                 ' For the Logger table, the input dialog also shows a password
                                 ' box.
                                 Assert.True(Ui.Find(Of TextBox)(dialog, "txtPassword").Visible)
                                 Ui.Find(Of TextBox)(dialog, "txtPassword").Text = "secret"
                                 Ui.Fill("txtInput", "Eva", "Save")(dialog)
                             End Sub)
                   Ui.Click(form, "btnNew")
                   ' The password is kept as a salt and its PBKDF2 hash, not as typed.
                   Dim stored As String() = Db.Query("select password from tblusers where username = 'Eva'").Rows(0)(0).ToString.Split(":"c)
                   ' The stored value is salt:hash, both in Base64; PBKDF2 with SHA-256, 10000
                   ' rounds and 32 bytes, recomputed from that salt, must give the same hash.
                   Dim hash As Byte() = New Security.Cryptography.Rfc2898DeriveBytes("secret", Convert.FromBase64String(stored(0)), 10000, Security.Cryptography.HashAlgorithmName.SHA256).GetBytes(32)
                   Assert.Equal(Convert.ToBase64String(hash), stored(1))
                   ' The Logger table lists only Eva after the add.
                   Assert.Equal({"Eva"}, list.Items.Cast(Of String))
               End Sub)
    End Sub
End Class
