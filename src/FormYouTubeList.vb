' Looks up a channel's uploads playlist ID, then pulls that playlist's items fifty at a time into
' a list view, and copies them to the clipboard as tab-separated rows. The form fields carry state
' between handlers: the key and ID captured by the channel button, the playlist picked in the
' combo box, and the page token that each timer tick uses and replaces. Picking a playlist starts
' the timer. The tick that gets no next page token stops polling and enables the copy button.
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json

Public Class FormYouTubeList
    Const GET_LIST_URL As String = "${API_ROOT}/youtube/v3/channels?part=contentDetails&id=${ID}&key=${API_KEY}"
    Const GET_VIDEO_URL As String = "${API_ROOT}/youtube/v3/playlistItems?part=snippet&playlistId=${PLAY_LIST_ID}&maxResults=50&key=${API_KEY}&pageToken=${PAGE_TOKEN}"
    Dim API_ROOT As String = If(Environment.GetEnvironmentVariable("YOUTUBE_API_ROOT"), "https://www.googleapis.com")
    Dim API_KEY As String
    Dim ID As String
    Dim URL As String
    Dim PLAY_LIST_ID As String
    ''' <summary>
    ''' Empty before the first page, so the first request sends an empty pageToken. It is reset on
    ''' every new playlist pick.
    ''' </summary>
    Dim PAGE_TOKEN As String = ""
    Private Sub ButtonGetChannels_Click(sender As Object, e As EventArgs) Handles ButtonGetChannels.Click
        API_KEY = TextBoxAPIKey.Text
        ID = TextBoxID.Text
        URL = GET_LIST_URL.Replace("${API_ROOT}", API_ROOT).Replace("${ID}", ID).Replace("${API_KEY}", API_KEY)
        Using wc As New WebClient
            wc.Encoding = Encoding.UTF8
            Dim resJson As String = wc.DownloadString(URL)
            Dim channelList As ChannelList = JsonConvert.DeserializeObject(Of ChannelList)(resJson)
            ' Each returned channel adds its uploads playlist ID, and an empty result leaves the
            ' combo box disabled.
            Dim lists() As String = If(channelList.items, New List(Of ChannelListItem)).Select(Function(x) x.contentDetails.relatedPlaylists.uploads).ToArray
            ComboBoxChannel.Items.Clear()
            ComboBoxChannel.Items.AddRange(lists)
            ComboBoxChannel.Enabled = ComboBoxChannel.Items.Count <> 0
        End Using

    End Sub

    Private Sub ComboBoxChannel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxChannel.SelectedIndexChanged
        GroupBoxChannelList.Enabled = False
        ' After a pick the index is zero or more, so this locks the choice while pages load.
        ComboBoxChannel.Enabled = ComboBoxChannel.SelectedIndex < 0
        PLAY_LIST_ID = ComboBoxChannel.SelectedItem
        PAGE_TOKEN = ""
        ' The timer interval is three minutes, so the first page arrives only after one full
        ' interval, not at once.
        TimerTake.Enabled = True
        ListViewItems.Items.Clear()
    End Sub

    Private Sub TimerTake_Tick(sender As Object, e As EventArgs) Handles TimerTake.Tick
        URL = GET_VIDEO_URL.Replace("${API_ROOT}", API_ROOT).Replace("${ID}", ID).Replace("${API_KEY}", API_KEY).Replace("${PLAY_LIST_ID}", PLAY_LIST_ID).Replace("${PAGE_TOKEN}", PAGE_TOKEN)
        Using wc As New WebClient
            wc.Encoding = Encoding.UTF8
            Dim resJson As String = wc.DownloadString(URL)
            Dim videoList As VideoList = JsonConvert.DeserializeObject(Of VideoList)(resJson)
            For Each video As VideoListItem In videoList.items
                ' Title and description are wrapped in quotes with inner quotes doubled, so
                ' embedded tabs or line breaks stay inside one cell when pasted. Each row also
                ' records the token that fetched it and the next one.
                ListViewItems.Items.Add(New ListViewItem(New String() {video.id, video.kind, video.etag, video.snippet.publishedAt, """" & video.snippet.title.Replace("""", """""") & """", """" & video.snippet.description.Replace("""", """""") & """", video.snippet.channelTitle, video.snippet.playlistId, video.snippet.position, video.snippet.resourceId("kind"), video.snippet.resourceId("videoId"), video.snippet.videoOwnerChannelTitle, video.snippet.videoOwnerChannelId, PAGE_TOKEN, videoList.nextPageToken}))
            Next
            TextBoxStatus.Text = ListViewItems.Items.Count & " / " & videoList.pageInfo("totalResults")
            PAGE_TOKEN = videoList.nextPageToken
            ' The last page carries no nextPageToken, which deserializes to Nothing and ends
            ' polling.
            If PAGE_TOKEN Is Nothing Then
                TimerTake.Enabled = False
                ButtonSave.Enabled = True
                TextBoxStatus.Text = ListViewItems.Items.Count & " / " & videoList.pageInfo("totalResults") & "取得完了"
            End If

        End Using
    End Sub

    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        Dim stringBuilder As New StringBuilder(16777216)
        For Each listitem As ListViewItem In ListViewItems.Items
            ' SubItems includes the item's own text as its first entry, so all fifteen values are
            ' joined.
            Dim subItemTexts() As String = listitem.SubItems.OfType(Of ListViewItem.ListViewSubItem).Select(Function(x) x.Text).ToArray
            stringBuilder.AppendLine(Join(subItemTexts, vbTab))
        Next
        Clipboard.SetText(stringBuilder.ToString)
    End Sub
End Class
