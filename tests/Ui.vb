Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports MySql.Data.MySqlClient

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as a user does, on one UI thread, and answers its modal dialogs:
''' each dialog that opens takes the next queued answer, and its caption is recorded.
''' </summary>
Public Module Ui
    Private uiThread As Thread
    Private host As Form
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly answered As New HashSet(Of Form)
    Public ReadOnly Dialogs As New List(Of String)

    Public Sub Run(ByVal action As Action)
        If uiThread Is Nothing Then
            Dim ready As New ManualResetEvent(False)
            uiThread = New Thread(Sub()
                                      Try
                                          host = New Form With {.ShowInTaskbar = False}
                                          Dim handle As IntPtr = host.Handle
                                          Dim poll As New System.Windows.Forms.Timer With {.Interval = 100}
                                          AddHandler poll.Tick, AddressOf AnswerDialogs
                                          poll.Start()
                                      Finally
                                          ready.Set()
                                      End Try
                                      Application.Run()
                                  End Sub)
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.IsBackground = True
            uiThread.Start()
            ready.WaitOne()
        End If
        If host Is Nothing Then Throw New InvalidOperationException("no display for the UI thread")
        Dim failure As Exception = Nothing
        host.Invoke(Sub()
                        Try
                            action()
                        Catch ex As Exception
                            failure = ex
                        End Try
                    End Sub)
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Queues the answers for the dialogs the next steps open, and forgets earlier captions.</summary>
    Public Sub Expect(ParamArray dialogAnswers As Action(Of Form)())
        answers.Clear()
        Dialogs.Clear()
        For Each answer As Action(Of Form) In dialogAnswers
            answers.Enqueue(answer)
        Next
    End Sub

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            If open.Modal AndAlso open.Visible AndAlso Not answered.Contains(open) Then
                answered.Add(open)
                ' A file dialog's form is shown again for the next dialog: it counts as new once hidden.
                AddHandler open.VisibleChanged, Sub() If Not open.Visible Then answered.Remove(open)
                If answers.Count = 0 Then
                    Dialogs.Add("unexpected: " & open.Text)
                    open.Close()
                Else
                    Dialogs.Add(open.Text)
                    answers.Dequeue()(open)
                End If
            End If
        Next
    End Sub

    ''' <summary>Presses the dialog's button with this caption.</summary>
    Public Function Press(ByVal caption As String) As Action(Of Form)
        Return Sub(dialog) All(Of Button)(dialog).First(Function(b) b.Text.Replace("&", "") = caption).PerformClick()
    End Function

    ''' <summary>Fills a dialog's text box, then presses a button.</summary>
    Public Function Fill(ByVal field As String, ByVal text As String, ByVal caption As String) As Action(Of Form)
        Return Sub(dialog)
                   Find(Of Control)(dialog, field).Text = text
                   Press(caption)(dialog)
               End Sub
    End Function

    ''' <summary>Types a path into a file dialog and presses its Open or Save button.</summary>
    Public Function ChooseFile(ByVal path As String) As Action(Of Form)
        Return Sub(dialog)
                   All(Of ComboBox)(dialog).First(Function(box) box.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   All(Of Button)(dialog).First(Function(b) b.Text.Replace("&", "") = "Open" OrElse b.Text.Replace("&", "") = "Save").PerformClick()
               End Sub
    End Function

    ''' <summary>Runs the UI thread's queue until the condition holds or the time is up.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 10) As Boolean
        Dim until As DateTime = DateTime.Now.AddSeconds(seconds)
        While Not condition() AndAlso DateTime.Now < until
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Return condition()
    End Function

    Public Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Dim found As Control() = parent.Controls.Find(name, True)
        If found.Length = 0 Then Throw New ArgumentException("no control " & name)
        Return CType(found(0), T)
    End Function

    Public Function All(Of T As Control)(ByVal parent As Control) As IEnumerable(Of T)
        Dim list As New List(Of T)
        For Each child As Control In parent.Controls
            If TypeOf child Is T Then list.Add(CType(child, T))
            list.AddRange(All(Of T)(child))
        Next
        Return list
    End Function

    Public Sub Click(ByVal parent As Control, ByVal name As String)
        Find(Of Button)(parent, name).PerformClick()
    End Sub

    ''' <summary>Raises a control's event as the user's mouse or keyboard would (OnDoubleClick, OnLeave...).</summary>
    Public Sub Raise(ByVal target As Control, ByVal onEvent As String, Optional ByVal args As EventArgs = Nothing)
        Dim method As MethodInfo = target.GetType().GetMethods(BindingFlags.Instance Or BindingFlags.NonPublic).First(Function(m) m.Name = onEvent AndAlso m.GetParameters().Length = 1)
        method.Invoke(target, New Object() {If(args, EventArgs.Empty)})
    End Sub

    Public Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).LastOrDefault()
    End Function

    Public Sub CloseAll()
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            If open IsNot host Then open.Dispose()
        Next
    End Sub
End Module

''' <summary>The schema's database, emptied for each test, and small helpers to read it.</summary>
Public Module Db
    Public ReadOnly Property ConnectionString As String
        Get
            Return OlympicLog.MXFSingleton.Instance.DatabaseConnectionString
        End Get
    End Property

    Public Sub Reset()
        Execute("delete from tblspotinfo; delete from tbllocation; delete from tblscene; delete from tblrecordtype; delete from tblepisode; delete from tbldaynumber; delete from tblusers; delete from tbldiskname; update tblcandidates set candidatename = ''")
        Execute("insert into tbllocation values ('Beach'), ('Studio'); insert into tblscene values ('Interview'); insert into tblrecordtype values ('Live'); insert into tblepisode values ('E1'); insert into tbldaynumber values ('Day 1')")
        Execute("update tblcandidates set candidatename = 'Anna' where candidateindex = 1; update tblcandidates set candidatename = 'Bram' where candidateindex = 2")
    End Sub

    Public Sub Execute(ByVal sql As String, ParamArray values As Object())
        Using connection As New MySqlConnection(ConnectionString), command As New MySqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, values(i))
            Next
            connection.Open()
            command.ExecuteNonQuery()
        End Using
    End Sub

    Public Function Query(ByVal sql As String) As DataTable
        Dim table As New DataTable
        Using adapter As New MySqlDataAdapter(sql, ConnectionString)
            adapter.Fill(table)
        End Using
        Return table
    End Function
End Module

''' <summary>A card in a temporary folder: the folders, sidecar XML and clip files that a camera writes.</summary>
Public Class Card
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "olympiclog-card-" & Guid.NewGuid().ToString("N"))

    ''' <summary>An XDCAM disc: Clip, Edit and General folders, its id in DISCMETA.XML.</summary>
    Public Shared Function Xdcam(ByVal diskId As String, ParamArray clips As String()) As Card
        Dim card As New Card
        For Each folder As String In {"Clip", "Edit", "General"}
            Directory.CreateDirectory(Path.Combine(card.Root, folder))
        Next
        File.WriteAllText(Path.Combine(card.Root, "DISCMETA.XML"), "<?xml version=""1.0""?><DiscMeta><userDiscID value=""" & diskId & """/></DiscMeta>")
        For Each clip As String In clips
            card.AddClip("Clip", clip)
        Next
        Return card
    End Function

    ''' <summary>A clip and its sidecar: start 10:00:00:00, duration 00:00:10:00 (raw time codes run FFSSMMHH).</summary>
    Public Sub AddClip(ByVal folder As String, ByVal fileName As String)
        Dim clip As String = Path.Combine(Root, folder, fileName)
        File.WriteAllText(clip, "clip")
        File.WriteAllText(clip.Substring(0, clip.Length - 4) & "M01.XML", "<?xml version=""1.0""?><NonRealTimeMeta><Duration value=""00100000""/><LtcChangeTable tcFps=""25""><LtcChange frameCount=""0"" value=""00000010""/></LtcChangeTable></NonRealTimeMeta>")
    End Sub
End Class
