' The jobs of FormYouTubeList, driven through its controls as a user would, against the API
' stand-in in stubs/ on a free localhost port, with data that the fixture writes.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports Newtonsoft.Json.Linq

''' <summary>
''' xUnit builds one StubFixture for the FormYouTubeListTests class and shares it across every test
''' there, so the data file, the stub's port and YOUTUBE_API_ROOT stay the same across the class's
''' tests.
''' </summary>
Public Class StubFixture
    Implements IDisposable
    ''' <summary>
    ''' GetTempFileName creates an empty file at once; the constructor fills it and Dispose deletes
    ''' it.
    ''' </summary>
    ReadOnly DataFile As String = Path.GetTempFileName()
    ReadOnly Listener As HttpListener

    ''' <summary>
    ''' The title of video 0 has quotes in it, so that the copy test can check how the form quotes
    ''' titles.
    ''' </summary>
    Public Sub New()
        ' UCtest-long uploads 120 videos, more than two pages; UCtest-short uploads two.
        Dim videos = Enumerable.Range(0, 120).Select(Function(n) New With {.playlist = "UUtest-long", .videoId = "long" & n.ToString("000"),
            .publishedAt = "2024-01-01T00:00:00Z", .title = If(n = 0, "Say ""hi""", "Video " & n), .description = "About " & n, .ownerChannel = "UCtest-long"}).
            Concat({New With {.playlist = "UUtest-short", .videoId = "short0", .publishedAt = "2024-02-01T00:00:00Z", .title = "One", .description = "First", .ownerChannel = "UCtest-short"},
                    New With {.playlist = "UUtest-short", .videoId = "short1", .publishedAt = "2024-02-02T00:00:00Z", .title = "Two", .description = "Second", .ownerChannel = "UCtest-short"}})
        ' Each channel's uploads playlist matches the playlist field of its videos, while its
        ' likes playlist matches no video and so comes back empty from the stub.
        Dim channels = {New With {.id = "UCtest-long", .title = "Long", .uploads = "UUtest-long", .likes = "LLtest-long"},
                        New With {.id = "UCtest-short", .title = "Short", .uploads = "UUtest-short", .likes = "LLtest-short"}}
        File.WriteAllText(DataFile, JObject.FromObject(New With {channels, videos}).ToString())
        ' Binding port 0 lets the system pick a free port, which is read and released so that the
        ' stub can listen on it.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        ' Closing this listener in Dispose makes GetContext throw in the stub's serving thread,
        ' which then returns.
        Listener = YouTubeApiStub.YouTubeApiStub.Start(DataFile, port)
        Environment.SetEnvironmentVariable("YOUTUBE_API_ROOT", "http://localhost:" & port)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Listener.Close()
        File.Delete(DataFile)
    End Sub
End Class

Public Class FormYouTubeListTests
    Implements IClassFixture(Of StubFixture)

    Private Shared Function ShownForm() As FormYouTubeList
        Dim form As New FormYouTubeList
        form.Show()
        ' Pumping pending messages lets the form finish showing before the test reads its
        ' controls.
        Application.DoEvents()
        Return form
    End Function

    Private Shared Sub GetChannels(form As FormYouTubeList, ids As String)
        form.TextBoxAPIKey.Text = "test-key"
        form.TextBoxID.Text = ids
        form.ButtonGetChannels.PerformClick()
    End Sub

    ''' <summary>
    ''' Picks the channel's playlist with a short timer interval and pumps messages until the
    ''' timer stops.
    ''' </summary>
    Private Shared Sub FetchAll(form As FormYouTubeList, id As String)
        GetChannels(form, id)
        form.TimerTake.Interval = 10
        form.ComboBoxChannel.SelectedIndex = 0
        ' The 60-second deadline turns a fetch that never finishes into an assertion failure
        ' instead of a hung test run.
        Dim deadline = Date.Now.AddSeconds(60)
        While form.TimerTake.Enabled AndAlso Date.Now < deadline
            Application.DoEvents()
        End While
        Assert.False(form.TimerTake.Enabled, "timer still running")
    End Sub

    <Fact>
    Public Sub StartShowsTheFormWithChannelsAndCopyDisabled()
        Using form = ShownForm()
            Assert.True(form.Visible)
            Assert.False(form.ComboBoxChannel.Enabled)
            Assert.False(form.ButtonSave.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub GetChannelsListsUploadsPlaylistsOrLeavesComboDisabled()
        Using form = ShownForm()
            GetChannels(form, "UCtest-long,UCtest-short")
            ' The combo lists the uploads playlist IDs in the order the channel IDs were typed.
            Assert.Equal({"UUtest-long", "UUtest-short"}, form.ComboBoxChannel.Items.Cast(Of String)())
            Assert.True(form.ComboBoxChannel.Enabled)

            ' For an unknown ID the stub's response has no items member, and the combo must end up
            ' empty and disabled.
            GetChannels(form, "UCunknown")
            Assert.Empty(form.ComboBoxChannel.Items)
            Assert.False(form.ComboBoxChannel.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub PickingAPlaylistLocksInputsClearsListAndStartsTimer()
        Using form = ShownForm()
            form.ListViewItems.Items.Add("old row")
            GetChannels(form, "UCtest-short")
            form.ComboBoxChannel.SelectedIndex = 0
            Assert.False(form.GroupBoxChannelList.Enabled)
            Assert.False(form.ComboBoxChannel.Enabled)
            Assert.Empty(form.ListViewItems.Items)
            Assert.True(form.TimerTake.Enabled)
            Assert.Equal(180000, form.TimerTake.Interval)
        End Using
    End Sub

    <Fact>
    Public Sub TimerFetchesEveryPageInOrderThenCompletes()
        Using form = ShownForm()
            FetchAll(form, "UCtest-long")
            Dim rows = form.ListViewItems.Items.Cast(Of ListViewItem).ToList()
            ' Sub-item 10 holds the video ID, so this checks that all 120 rows arrived in playlist
            ' order.
            Assert.Equal(Enumerable.Range(0, 120).Select(Function(n) "long" & n.ToString("000")), rows.Select(Function(r) r.SubItems(10).Text))
            Assert.Equal("120 / 120取得完了", form.TextBoxStatus.Text)
            Assert.True(form.ButtonSave.Enabled)
            ' Each row holds the token that fetched its page and the next one.
            Assert.Equal("", rows(0).SubItems(13).Text)
            ' Only the first page is fetched with no token, and a playlist of 120 videos has more
            ' than one page, so the first row must carry a next token.
            Assert.NotEqual("", rows(0).SubItems(14).Text)
            ' Row 50 starts the second page, so the page size here is 50, which is also the most
            ' the stub returns per page.
            Assert.Equal(rows(0).SubItems(14).Text, rows(50).SubItems(13).Text)
            Assert.Equal("", rows(119).SubItems(14).Text)
            ' The title Say "hi" is stored wrapped in quotes with each inner quote doubled.
            Assert.Equal("""Say """"hi""""""", rows(0).SubItems(4).Text)
        End Using
    End Sub

    <Fact>
    Public Sub CopyPutsTabSeparatedRowsOnTheClipboard()
        Using form = ShownForm()
            FetchAll(form, "UCtest-short")
            form.ButtonSave.PerformClick()
            Dim lines = Clipboard.GetText().Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
            Assert.Equal(2, lines.Length)
            ' Each line has 15 tab-separated fields, one for each sub-item from 0 to 14.
            Assert.All(lines, Sub(line) Assert.Equal(15, line.Split(ControlChars.Tab).Length))
            Assert.Equal("short1", lines(1).Split(ControlChars.Tab)(10))
        End Using
    End Sub
End Class
