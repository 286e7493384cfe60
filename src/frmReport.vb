' Lets the user filter rows of tblSpotInfo in a MySQL database by checked criteria, view them in a
' DataGrid and hand them to export or report classes. On load, one Load method per filter fills
' its combo box or the candidate CheckedListBox from a lookup query. RefreshDataset turns the
' checked filters into one parameterized SELECT, fills the shared dataTableReport and binds it to
' the grid. EnableButtons then switches export, print and the grid on or off by the table's row
' count. Export and print first copy the grid's row selection into the IsSelected column.
' DatabaseConnectionString must be set before the form loads, because Load starts querying at
' once.
Imports System.IO
Imports MySql.Data.MySqlClient

Public Class FrmReport

    ''' <summary>
    ''' Created once in Load, then emptied and refilled in place by RefreshDataset, so export, print
    ''' and the double-click handler all read the same instance the grid is bound to.
    ''' </summary>
    Public dataTableReport As DataTable
    ''' <summary>
    ''' Must be set by the caller before the form is shown: the Load handler's lookups and every
    ''' refresh open their connections with it, and the ALE exporter is given it too.
    ''' </summary>
    Public DatabaseConnectionString As String
    Dim MouseX As Integer
    Dim MouseY As Integer
    Private LikeString As String
    ' The candidateindex of each CheckedListBox item, which numbers its kandidaat column.
    Private candidateIndexes As New List(Of Integer)

    Private Sub FrmReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' After every mouse release over the grid, highLightRow turns a click on a cell into a
        ' selected row, which export and print later read through IsSelected(i).
        AddHandler DataGrid.MouseUp, AddressOf highLightRow
        ' Index 0 is the entry btnExport_Click treats as no export type chosen, so the form opens
        ' with no format picked.
        cbxExportType.SelectedIndex = 0

        btnRefresh.Focus()


        ' Created before EnableButtons runs, which reads its row count; with zero rows, export,
        ' print and the grid all start disabled.
        dataTableReport = New DataTable

        ' Each loader opens and closes its own connection and reports its own errors, so one
        ' failing lookup still leaves the other lists filled.
        LoadScenes()
        LoadLocations()
        LoadRecordType()

        ' Must run before any refresh: it fills candidateIndexes in step with the CheckedListBox
        ' items that RefreshDataset turns into kandidaat column tests.
        LoadCandidates()
        LoadClipNames()
        LoadDiskNames()
        LoadDiskTypes()

        LoadEpisodes()
        LoadDays()

        EnableButtons()

    End Sub

    ''' <summary>
    ''' Called at load, after each fill and after a failed refresh, so these controls follow
    ''' whatever dataTableReport holds at that moment.
    ''' </summary>
    Private Sub EnableButtons()

        ' Export and print stay off while the table is empty, which is also the state right after
        ' Load.
        btnExport.Enabled = dataTableReport.Rows.Count > 0
        btnPrint.Enabled = dataTableReport.Rows.Count > 0
        ' So does the grid: a grid with nothing bound fails on Mono when it loses the focus.
        DataGrid.Enabled = dataTableReport.Rows.Count > 0

    End Sub

    ''' <summary>
    ''' Replaces the episode combo items with tblEpisode's episodes in ascending order; the list is
    ''' cleared first, so a repeat call does not duplicate entries.
    ''' </summary>
    Private Sub LoadEpisodes()
        Me.Cursor = Cursors.WaitCursor
        Me.ComboBoxEpisode.Items.Clear()
        ' The connection is only given its string; the adapter's Fill opens it and closes it again
        ' when it starts closed, so the Close in Finally finds it already closed on success.
        Dim connection As New MySqlConnection
        Try
            With connection
                .ConnectionString = DatabaseConnectionString

                Dim adapter As New MySqlDataAdapter("SELECT episode from tblEpisode order by episode asc", connection)

                Dim episodeTable As New DataTable
                adapter.Fill(episodeTable)

                If episodeTable.Rows.Count > 0 Then
                    For i = 0 To episodeTable.Rows.Count - 1
                        Me.ComboBoxEpisode.Items.Add(episodeTable.Rows(i)("episode"))
                    Next
                End If
            End With

        Catch ex As SystemException
            MessageBox.Show(ex.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            connection.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' MouseUp handler on the grid: a hit test at the release point decides whether a cell was
    ''' clicked, and clicks on headers, captions or empty space leave the selection as it was.
    ''' </summary>
    Private Sub highLightRow(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Dim myPoint As Point = New Point(e.X, e.Y)
        Dim myDataGrid As DataGrid = CType(sender, DataGrid)
        Dim myHitTest As DataGrid.HitTestInfo = myDataGrid.HitTest(myPoint)

        If (myHitTest.Type() = System.Windows.Forms.DataGrid.HitTestType.Cell) Then
            ' Moving the current cell also moves the CurrencyManager position to the clicked row,
            ' which is the row DataGrid_DoubleClick reads.
            myDataGrid.CurrentCell = New DataGridCell(myHitTest.Row, myHitTest.Column)
            ' Select marks the row as selected, so IsSelected(i) reports it when exporting or
            ' printing.
            myDataGrid.Select(myHitTest.Row)
        End If

    End Sub

    ''' <summary>
    ''' Copies the grid selection into IsSelected, checks that an export type is chosen, then runs
    ''' the converter that matches the type text. Example: with rows 0 and 2 of four selected,
    ''' IsSelected becomes True, False, True, False; with none selected, all four become True.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click

        SaveFileDialog.FileName = String.Empty
        ' Counts the selected rows; only zero versus non-zero matters below.
        Dim selectedIndex As Integer
        For i = 0 To dataTableReport.Rows.Count - 1
            If Me.DataGrid.IsSelected(i) Then selectedIndex = selectedIndex + 1
        Next
        ' No selection means the whole table is exported, so every row is marked.
        If selectedIndex = 0 Then
            For i = 0 To dataTableReport.Rows.Count - 1
                dataTableReport.Rows(i).Item("IsSelected") = True
            Next
        Else
            For i = 0 To dataTableReport.Rows.Count - 1
                dataTableReport.Rows(i).Item("IsSelected") = Me.DataGrid.IsSelected(i)
            Next

        End If

        ' The marking above has already run, so IsSelected is updated even when the user is sent
        ' back to choose a type.
        If cbxExportType.SelectedIndex = 0 Then
            MessageBox.Show("Please select an export type first.", "No fileformat selected for export", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The branch is picked by a case-insensitive substring of the combo text, tested in the
        ' order excel, avid, csv, wswmm; the first match wins, and text that matches none does
        ' nothing.
        If cbxExportType.Text.ToLower.IndexOf("excel") > -1 Then
            ' Only a note: the Excel branch passes the whole table however many rows are selected.
            If selectedIndex > 0 Then
                MessageBox.Show("You have made a selection of rows to export." & vbCrLf &
                                "Please note that export to excel is only the entire contents of the grid.",
                                "Export to Excel note", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            SaveFileDialog.DefaultExt = "xls"
            SaveFileDialog.Filter = "Excel files|*.xls"
            If SaveFileDialog.ShowDialog = DialogResult.OK Then
                Dim _convertor As New ExcelConvertor
                _convertor.ShowExcelTableBorder = True
                ' The converter gets the full path and the bare file name as separate arguments.
                _convertor.Convert(Me.dataTableReport, System.IO.Path.GetFullPath(SaveFileDialog.FileName), System.IO.Path.GetFileName(SaveFileDialog.FileName))
                Try
                    ' Opens the written file with its associated program; a failure here is
                    ' ignored because Convert has already finished writing.
                    Process.Start(SaveFileDialog.FileName)
                Catch ex As Exception
                End Try
            End If
        ElseIf cbxExportType.Text.ToLower.IndexOf("avid") > -1 Then
            SaveFileDialog.DefaultExt = "ale"
            SaveFileDialog.Filter = "Avid files|*.ale"
            If SaveFileDialog.ShowDialog = DialogResult.OK Then
                Try
                    Dim _convertor As New AvidALECreator
                    ' The creator receives the form's connection string as well as the table.
                    _convertor.DatabaseConnectionString = DatabaseConnectionString
                    _convertor.CreateAvidALE(SaveFileDialog.FileName, Me.dataTableReport, True)
                    ' Shown only when CreateAvidALE returns without throwing; a thrown error skips
                    ' the message.
                    MessageBox.Show("Avid ALE file: " & Path.GetFileName(SaveFileDialog.FileName) & ", successfully created!",
                  "Avid ALE created", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Catch ex As Exception
                End Try
            End If
        ElseIf cbxExportType.Text.ToLower.IndexOf("csv") > -1 Then
            SaveFileDialog.DefaultExt = "csv"
            SaveFileDialog.Filter = "Comma separated|*.csv"
            If SaveFileDialog.ShowDialog = DialogResult.OK Then
                Try
                    Dim _convertor As New CSVConvertor
                    _convertor.Convert(Me.dataTableReport, SaveFileDialog.FileName)
                    ' Only a failed export is reported; a file that nothing opens stays written.
                    Try
                        Process.Start(SaveFileDialog.FileName)
                    Catch ex As Exception
                    End Try
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        ElseIf cbxExportType.Text.ToLower.IndexOf("wswmm") > -1 Then
            SaveFileDialog.DefaultExt = "wswmm"
            SaveFileDialog.Filter = "Windows Movie Maker|*.wswmm"
            If SaveFileDialog.ShowDialog = DialogResult.OK Then
                Try

                    Dim _convertor As New WSWMMConvertor()
                    _convertor.Convert(Me.dataTableReport, SaveFileDialog.FileName)
                    ' Only a failed export is reported; a file that nothing opens stays written.
                    Try
                        Process.Start(SaveFileDialog.FileName)
                    Catch ex As Exception
                    End Try
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If

        End If

    End Sub

    ''' <summary>
    ''' Appends each distinct clip name of tblspotinfo in ascending order to cbxClipName; unlike
    ''' LoadEpisodes it does not clear the combo first, so it relies on being called once, from
    ''' Load.
    ''' </summary>
    Private Sub LoadClipNames()
        Me.Cursor = Cursors.WaitCursor
        Dim connection As New MySqlConnection
        Try
            With connection
                .ConnectionString = DatabaseConnectionString
                Dim adapter As New MySqlDataAdapter("SELECT distinct clipname from tblspotinfo order by clipname asc", connection)

                Dim clipNameTable As New DataTable
                adapter.Fill(clipNameTable)

                If clipNameTable.Rows.Count > 0 Then
                    For i = 0 To clipNameTable.Rows.Count - 1
                        cbxClipName.Items.Add(clipNameTable.Rows(i)("clipname"))
                    Next
                End If
            End With
        Catch ex As SystemException
            MessageBox.Show(ex.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            connection.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Fills cbxDiskName from the distinct StickerDiskname values; the column is read back as
    ''' StickerDiskName, which the DataTable resolves because column lookup falls back to a
    ''' case-insensitive match.
    ''' </summary>
    Private Sub LoadDiskNames()
        Me.Cursor = Cursors.WaitCursor
        Dim connection As New MySqlConnection
        Try
            With connection
                .ConnectionString = DatabaseConnectionString

                Dim adapter As New MySqlDataAdapter("SELECT distinct StickerDiskname from tblspotinfo order by StickerDiskname asc", connection)

                Dim diskTable As New DataTable
                adapter.Fill(diskTable)

                If diskTable.Rows.Count > 0 Then
                    For i = 0 To diskTable.Rows.Count - 1
                        cbxDiskName.Items.Add(diskTable.Rows(i)("StickerDiskName"))
                    Next
                End If
            End With
        Catch ex As SystemException
            MessageBox.Show(ex.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            connection.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub LoadDiskTypes()
        Me.Cursor = Cursors.WaitCursor
        Dim connection As New MySqlConnection
        Try
            With connection
                .ConnectionString = DatabaseConnectionString
                Dim adapter As New MySqlDataAdapter("SELECT distinct disktype from tblspotinfo order by disktype asc", connection)

                Dim diskTypeTable As New DataTable
                adapter.Fill(diskTypeTable)

                If diskTypeTable.Rows.Count > 0 Then
                    For i = 0 To diskTypeTable.Rows.Count - 1
                        cbxDiskType.Items.Add(diskTypeTable.Rows(i)("DiskType"))
                    Next
                End If
            End With
        Catch ex As SystemException
            MessageBox.Show(ex.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            connection.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub LoadRecordType()
        Me.Cursor = Cursors.WaitCursor
        Dim connection As New MySqlConnection
        Try
            With connection
                .ConnectionString = DatabaseConnectionString

                Dim adapter As New MySqlDataAdapter("SELECT RecordType from tblRecordType order by RecordType asc", connection)

                Dim recordTypeTable As New DataTable
                adapter.Fill(recordTypeTable)

                If recordTypeTable.Rows.Count > 0 Then
                    For i = 0 To recordTypeTable.Rows.Count - 1
                        Me.ComboBoxRecordType.Items.Add(recordTypeTable.Rows(i)("RecordType"))
                    Next
                End If
            End With
        Catch ex As SystemException
            MessageBox.Show(ex.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            connection.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub LoadLocations()
        Me.Cursor = Cursors.WaitCursor
        Dim connection As New MySqlConnection
        Try
            With connection
                .ConnectionString = DatabaseConnectionString

                Dim adapter As New MySqlDataAdapter("SELECT Location from tblLocation order by Location asc", connection)

                Dim locationTable As New DataTable
                adapter.Fill(locationTable)

                If locationTable.Rows.Count > 0 Then
                    For i = 0 To locationTable.Rows.Count - 1
                        Me.ComboBoxLocation.Items.Add(locationTable.Rows(i)("Location"))
                    Next
                End If
            End With
        Catch ex As SystemException
            MessageBox.Show(ex.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            connection.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Lists candidates in candidateIndex order and skips any whose name is empty; a null name also
    ''' counts as empty, since DBNull's ToString returns an empty string.
    ''' </summary>
    Private Sub LoadCandidates()
        Me.Cursor = Cursors.WaitCursor
        Dim connection As New MySqlConnection
        Try
            With connection
                .ConnectionString = DatabaseConnectionString
                Dim adapter As New MySqlDataAdapter("SELECT Candidatename, candidateIndex from tblCandidates order by candidateIndex asc", connection)

                Dim candidateTable As New DataTable
                adapter.Fill(candidateTable)

                If candidateTable.Rows.Count > 0 Then
                    For i = 0 To candidateTable.Rows.Count - 1
                        If candidateTable.Rows(i)("Candidatename").ToString.Length > 0 Then
                            Me.CheckedListBox.Items.Add(candidateTable.Rows(i)("Candidatename"), False)
                            ' Added in the same step as the item, so candidateIndexes(i) and
                            ' CheckedListBox item i always describe one candidate; adding to one
                            ' list without the other would make the filter test the wrong
                            ' kandidaat column.
                            candidateIndexes.Add(CInt(candidateTable.Rows(i)("candidateIndex")))
                        End If
                    Next
                End If
            End With
        Catch ex As SystemException
            MessageBox.Show(ex.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            connection.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub LoadDays()
        Me.Cursor = Cursors.WaitCursor
        Me.ComboBoxDay.Items.Clear()
        Dim connection As New MySqlConnection
        Try
            With connection
                .ConnectionString = DatabaseConnectionString
                Dim adapter As New MySqlDataAdapter("SELECT daynumber from tbldaynumber order by daynumber asc", connection)

                Dim dayTable As New DataTable
                adapter.Fill(dayTable)

                If dayTable.Rows.Count > 0 Then
                    For i = 0 To dayTable.Rows.Count - 1
                        Me.ComboBoxDay.Items.Add(dayTable.Rows(i)("daynumber"))
                    Next
                End If
            End With
        Catch ex As SystemException
            MessageBox.Show(ex.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            connection.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Scene descriptions fill ComboBoxScene; the chosen text is compared with scenedescription,
    ''' which the report query returns under the alias Scene.
    ''' </summary>
    Private Sub LoadScenes()
        Me.Cursor = Cursors.WaitCursor
        Dim connection As New MySqlConnection
        Try
            With connection
                .ConnectionString = DatabaseConnectionString

                Dim adapter As New MySqlDataAdapter("SELECT SceneDescription from tblScene order by SceneDescription asc", connection)

                Dim table As New DataTable
                adapter.Fill(table)

                If table.Rows.Count > 0 Then
                    For i = 0 To table.Rows.Count - 1
                        Me.ComboBoxScene.Items.Add(table.Rows(i)("SceneDescription"))
                    Next
                End If
            End With
        Catch ex As SystemException
            MessageBox.Show(ex.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            connection.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' The range check runs only when filtering on timecode, and it compares the two masked texts
    ''' as strings, character by character. btnSearchFree skips this check and calls RefreshDataset
    ''' directly.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If Me.cbxSelectOnTimeCode.Checked And Me.MTextBoxFromTimeCode.Text > Me.MTextBoxUntilTimeCode.Text Then
            MessageBox.Show("Timecode from cannot be bigger than timecode until", "Timecodes incorrect", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            RefreshDataset()
        End If
    End Sub

    ''' <summary>
    ''' Builds one SELECT on tblSpotInfo from the checked filters, fills dataTableReport, hides the
    ''' columns the grid should not show and binds the grid when rows came back. Each filter is an "
    ''' and ..." fragment appended after (id &gt; 0), so any mix of filters, including none, still
    ''' forms a valid WHERE clause.
    ''' </summary>
    Private Sub RefreshDataset()

        Dim clipNameFilter As String = String.Empty
        Dim strSQL As String
        Dim diskNameFilter As String = String.Empty
        Dim diskTypeFilter As String = String.Empty

        Dim searchFilter As String = String.Empty
        Dim timeCodeFilter As String = String.Empty
        Dim candidateFilter As String = String.Empty
        Dim locationFilter As String = String.Empty
        Dim sceneFilter As String = String.Empty
        Dim episodeFilter As String = String.Empty
        Dim dayFilter As String = String.Empty
        Dim recordTypeFilter As String = String.Empty
        ' Collects the value for every @name placed in a fragment; each name is added at most
        ' once, so AddRange never sees a duplicate.
        Dim queryParameters As New List(Of MySqlParameter)

        ' Rows and columns are both cleared so Fill rebuilds the schema from the select list.
        ' Clearing the columns also lets IsSelected be added again below; adding it to a table
        ' that still had it would throw. The grid lets go of the table first: a grid that stays
        ' bound while its columns are cleared shows nothing until the next refresh.
        DataGrid.DataSource = Nothing
        Me.dataTableReport.Clear()
        Me.dataTableReport.Columns.Clear()

        ' Left unassigned until just before Open, so the Finally checks for Nothing in case
        ' building the filters threw first.
        Dim connection As MySqlConnection
        Try

            ' Item position i maps to column kandidaat(candidateIndexes(i)), the candidateindex
            ' LoadCandidates kept for that item, so skipped blank names shift no column. Only the
            ' integer index goes into the SQL text, so no user input is concatenated here.
            For indexCandidate As Integer = 0 To CheckedListBox.Items.Count - 1
                Dim isChecked As CheckState
                isChecked = Me.CheckedListBox.GetItemCheckState(indexCandidate)

                If isChecked = CheckState.Checked Then
                    ' Checked candidates are ANDed, so a row must hold Ja in every checked column.
                    ' Example: if items 0 and 1 hold candidateindex 1 and 3, checking item 1
                    ' appends " AND kandidaat3 = 'Ja'".
                    candidateFilter = candidateFilter & " AND kandidaat" & candidateIndexes(indexCandidate) & " = '" & "Ja" & "'"
                End If

            Next
            If cbxSelectOnTimeCode.Checked Then
                ' Both bounds are inclusive and compare timestart with the masked text as entered.
                timeCodeFilter = " and (timestart >= @timeFrom )" & " and (timestart <= @timeUntil )"
                queryParameters.Add(New MySqlParameter("@timeFrom", Me.MTextBoxFromTimeCode.Text))
                queryParameters.Add(New MySqlParameter("@timeUntil", Me.MTextBoxUntilTimeCode.Text))
            End If
            If Me.cbxLocation.Checked Then
                locationFilter = " and location = @location "
                queryParameters.Add(New MySqlParameter("@location", Me.ComboBoxLocation.Text))
            End If
            If Me.cbxScene.Checked Then
                sceneFilter = " and scenedescription = @scene "
                queryParameters.Add(New MySqlParameter("@scene", Me.ComboBoxScene.Text))
            End If
            If Me.cbxEpisode.Checked Then
                episodeFilter = " and episode = @episode "
                queryParameters.Add(New MySqlParameter("@episode", Me.ComboBoxEpisode.Text))
            End If
            If Me.cbxDay.Checked Then
                dayFilter = " and shootingday = @shootingDay "
                queryParameters.Add(New MySqlParameter("@shootingDay", Me.ComboBoxDay.Text))
            End If
            If Me.cbxRecordType.Checked Then
                recordTypeFilter = " and recordtype = @recordType "
                queryParameters.Add(New MySqlParameter("@recordType", Me.ComboBoxRecordType.Text))
            End If

            If Me.checkboxClipName.Checked Then
                clipNameFilter = " and clipname = @clipName "
                queryParameters.Add(New MySqlParameter("@clipName", Me.cbxClipName.Text))
            End If

            If Me.CheckBoxDiskName.Checked Then
                diskNameFilter = " and stickerdiskname = @diskName "
                queryParameters.Add(New MySqlParameter("@diskName", Me.cbxDiskName.Text))
            End If

            If Me.CheckBoxDiskType.Checked Then
                diskTypeFilter = " and disktype = @diskType "
                queryParameters.Add(New MySqlParameter("@diskType", Me.cbxDiskType.Text))
            End If

            ' Commas split the text into terms that must all occur. Example: "red, blue" gives
            ' "(extendeddescription like @search0) and (extendeddescription like @search1)" with
            ' the values "%red%" and "%blue%". An empty term, such as one left by a trailing
            ' comma, or text of only spaces, becomes "%%" and matches any non-null description.
            If TextboxSearch.Text.Length > 0 Then
                If TextboxSearch.Text.Trim.IndexOf(",") > -1 Then
                    searchFilter = " and  "
                    Dim splitted = TextboxSearch.Text.Trim.Split(CChar(","))
                    For i = 0 To splitted.Count - 1
                        If i > 0 Then searchFilter = searchFilter & " and "
                        searchFilter = searchFilter & " (extendeddescription like @search" & i & ")"
                        queryParameters.Add(New MySqlParameter("@search" & i, "%" & splitted(i).Trim & "%"))
                    Next
                Else
                    searchFilter = " and (extendeddescription like @search) "
                    queryParameters.Add(New MySqlParameter("@search", "%" & TextboxSearch.Text.Trim & "%"))
                End If
            End If

            ' Scenedescription and ShootingDay come back aliased as Scene and Day, so the table's
            ' columns carry those names; all sixteen kandidaat columns are selected whatever the
            ' candidate filters are.
            Dim values As String = " id, thumbnail, ClipName,diskname, StickerDiskName, DiskType, FileName, TimeMarkIn, TimeMarkOut, InOutTime, Duration, TimeStart, end, Episode, Scenedescription as Scene, RecordType, ShootingDay as Day, kandidaat1, kandidaat2, kandidaat3, kandidaat4, kandidaat5, kandidaat6, kandidaat7, kandidaat8, kandidaat9, kandidaat10, kandidaat11, kandidaat12, kandidaat13, kandidaat14, kandidaat15, kandidaat16, extendeddescription "
            strSQL = "select " & values & " from tblSpotInfo where (id > 0) " & searchFilter & timeCodeFilter & clipNameFilter & dayFilter & recordTypeFilter & locationFilter & sceneFilter & episodeFilter & candidateFilter & diskNameFilter & diskTypeFilter & " order by id asc"

            connection = New MySqlConnection(DatabaseConnectionString)
            connection.Open()

            Dim adapter As New MySqlDataAdapter(strSQL, connection)
            ' Parameter values travel separately from strSQL; only the candidate column numbers
            ' are written into the text itself.
            adapter.SelectCommand.Parameters.AddRange(queryParameters.ToArray())
            adapter.Fill(dataTableReport)
            ' Runs before IsSelected is added, since it reads only the row count.
            EnableButtons()
            ' Added after Fill, so it is not part of the SELECT; every row holds DBNull in it
            ' until export or print sets it.
            dataTableReport.Columns.Add("IsSelected", Type.GetType("System.Boolean"))

            ' Hidden mapping keeps these columns and their values in the table, so
            ' extendeddescription stays readable by DataGrid_DoubleClick, while the DataGrid
            ' generates no grid columns for them.
            dataTableReport.Columns("kandidaat1").ColumnMapping = MappingType.Hidden
            dataTableReport.Columns("kandidaat2").ColumnMapping = MappingType.Hidden
            dataTableReport.Columns("kandidaat3").ColumnMapping = MappingType.Hidden
            dataTableReport.Columns("kandidaat4").ColumnMapping = MappingType.Hidden
            dataTableReport.Columns("kandidaat5").ColumnMapping = MappingType.Hidden
            dataTableReport.Columns("kandidaat6").ColumnMapping = MappingType.Hidden
            dataTableReport.Columns("kandidaat7").ColumnMapping = MappingType.Hidden
            dataTableReport.Columns("kandidaat8").ColumnMapping = MappingType.Hidden
            dataTableReport.Columns("kandidaat9").ColumnMapping = MappingType.Hidden
            dataTableReport.Columns("kandidaat10").ColumnMapping = MappingType.Hidden
            dataTableReport.Columns("kandidaat11").ColumnMapping = MappingType.Hidden
            dataTableReport.Columns("kandidaat12").ColumnMapping = MappingType.Hidden
            dataTableReport.Columns("kandidaat13").ColumnMapping = MappingType.Hidden
            dataTableReport.Columns("kandidaat14").ColumnMapping = MappingType.Hidden
            dataTableReport.Columns("kandidaat15").ColumnMapping = MappingType.Hidden
            dataTableReport.Columns("kandidaat16").ColumnMapping = MappingType.Hidden
            ' Looked up as "isselected" though it was added as "IsSelected"; the column collection
            ' falls back to a case-insensitive match.
            dataTableReport.Columns("isselected").ColumnMapping = MappingType.Hidden
            dataTableReport.Columns("diskname").ColumnMapping = MappingType.Hidden
            dataTableReport.Columns("extendeddescription").ColumnMapping = MappingType.Hidden
            ' The grid is bound again after each fill; an empty result leaves it unbound and empty.
            If dataTableReport.Rows.Count > 0 Then
                DataGrid.DataSource = Me.dataTableReport
            End If
        Catch ex As Exception
            ' The table was emptied above, so export and print are switched off with the error.
            EnableButtons()
            MessageBox.Show(ex.Message)
        Finally
            If connection IsNot Nothing Then connection.Close()
        End Try
    End Sub

    Private Sub DataGrid_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid.CurrentCellChanged

    End Sub

    ''' <summary>
    ''' Runs the same query as Refresh, but without the timecode range check.
    ''' </summary>
    Private Sub btnSearchFree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchFree.Click
        RefreshDataset()
    End Sub

    Private Sub FrmReport_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate

    End Sub

    ''' <summary>
    ''' Shared by btnPrint and btnExportToText: it marks IsSelected as export does, recomputes every
    ''' row's duration in dataTableReport, then builds the report chosen by which button raised the
    ''' event.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportToText.Click, btnPrint.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Disabled for the run and re-enabled in Finally, whether the report succeeds or
            ' throws.
            btnPrint.Enabled = False
            Dim _selectedIndex As Integer
            For i = 0 To dataTableReport.Rows.Count - 1
                If Me.DataGrid.IsSelected(i) Then _selectedIndex = _selectedIndex + 1
            Next

            ' This message only informs; the marking below still copies the selection into
            ' IsSelected.
            If _selectedIndex > 0 Then
                MessageBox.Show("Please note that the print function does not support row selection" & vbCrLf &
                                "(Hence, the entire contents of the grid is printed)",
                                "Print report", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            If _selectedIndex = 0 Then
                For i = 0 To dataTableReport.Rows.Count - 1
                    dataTableReport.Rows(i).Item("IsSelected") = True
                Next
            Else
                For i = 0 To dataTableReport.Rows.Count - 1
                    dataTableReport.Rows(i).Item("IsSelected") = Me.DataGrid.IsSelected(i)
                Next

            End If
            Dim avidAle As New AvidALECreator
            Dim newTimeEnd As String
            For i = 0 To Me.dataTableReport.Rows.Count - 1

                ' For disk type "ex" in any case, duration is end minus timestart; otherwise it is
                ' timemarkout minus "00:00:00:01", minus timemarkin. The result is written into
                ' the table itself, so the grid and any later export show the recomputed duration.
                If dataTableReport.Rows(i).Item("disktype").ToString.ToLower = "ex" Then
                    dataTableReport.Rows(i).Item("duration") = avidAle.substractTimeCodes(CStr(dataTableReport.Rows(i).Item("end")), CStr(dataTableReport.Rows(i).Item("timestart")), 25D, timeCodeFormat.asTimeCode)

                Else
                    newTimeEnd = CStr(avidAle.substractTimeCodes(CStr(dataTableReport.Rows(i).Item("timemarkout")), "00:00:00:01", 25D, timeCodeFormat.asTimeCode))
                    dataTableReport.Rows(i).Item("duration") = avidAle.substractTimeCodes(newTimeEnd, CStr(dataTableReport.Rows(i).Item("timemarkin")), 25D, timeCodeFormat.asTimeCode)

                End If
            Next
            ' sender is compared by reference to tell the two buttons apart, and each report class
            ' receives the whole table.
            If sender Is btnPrint Then
                Dim logReport As New ReportSpotLog
                logReport.GenerateReport(Me.dataTableReport)
            End If
            If sender Is btnExportToText Then
                Dim textReport As New ReportTextReport
                textReport.GenerateReport(Me.dataTableReport)

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            btnPrint.Enabled = True
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens only when the show-description box is checked and the grid is bound, which after a
    ''' refresh means at least one row came back.
    ''' </summary>
    Private Sub DataGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid.DoubleClick

        If Me.cbxShowDescription.Checked AndAlso DataGrid.DataSource IsNot Nothing Then

            Dim screen As New FrmDescription

            ' The CurrencyManager's list is the DataView the grid shows, so Position indexes that
            ' view; reading dataTableReport.Rows(Position) instead would pick the wrong row once
            ' the grid is sorted.
            Dim bindingManagerBase As CurrencyManager = CType(BindingContext.Item(DataGrid.DataSource, DataGrid.DataMember), CurrencyManager)
            Dim dataView As DataView = CType(bindingManagerBase.List, DataView)
            Dim drv As DataRow = dataView(bindingManagerBase.Position).Row
            Dim description As String = drv.Item("ExtendedDescription").ToString

            screen.Description = description
            screen.TitleBar = " Description for: ID: " & drv.Item("ID") & "  " & drv.Item("filename") & "/ MarkIn:" & drv.Item("TimeMarkIn") & "/ MarkOut:" & drv.Item("TimeMarkOut")
            ' Passes the trimmed search text only when there is some, leaving FrmDescription's
            ' SearchText unset otherwise.
            If Me.TextboxSearch.Text.Trim.Length > 0 Then screen.SearchText = Me.TextboxSearch.Text.Trim
            screen.Show()
            screen.rtbExtendedDescription.Focus()

        End If

    End Sub

    Private Sub btnPlay_Click(sender As System.Object, e As System.EventArgs) Handles btnPlay.Click

    End Sub
End Class
