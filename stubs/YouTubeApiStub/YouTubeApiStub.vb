' A stand-in for the YouTube Data API v3, for machines that cannot reach the real service. It
' answers the two calls that the program makes, channels and playlistItems, from a JSON data file
' (see the README), on http://localhost:PORT/. Usage: YouTubeApiStub.exe DATA_FILE PORT
Imports System.Collections.Specialized
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text
Imports System.Threading
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Module YouTubeApiStub
    ReadOnly Serializer As New JsonSerializer With {.NullValueHandling = NullValueHandling.Ignore}

    Sub Main(args As String())
        Start(args(0), CInt(args(1)))
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>
    ''' Serves the data file on the port from a background thread until the returned listener is
    ''' stopped.
    ''' </summary>
    Public Function Start(dataFile As String, port As Integer) As HttpListener
        Dim data As JObject = JObject.Parse(File.ReadAllText(dataFile))
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://localhost:" & port & "/")
        listener.Start()
        Dim server As New Thread(Sub() Serve(listener, data)) With {.IsBackground = True}
        server.Start()
        Return listener
    End Function

    Private Sub Serve(listener As HttpListener, data As JObject)
        Do
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As Exception When TypeOf ex Is HttpListenerException OrElse TypeOf ex Is ObjectDisposedException
                Return ' stopped
            End Try
            Dim status = 200
            Dim body As JObject
            Try
                body = Answer(context.Request.Url.AbsolutePath, context.Request.QueryString, data)
            Catch ex As ApiError
                status = ex.Status
                body = JObject.FromObject(New With {.error = New With {.code = ex.Status, .message = ex.Message,
                    .errors = {New With {.message = ex.Message, .domain = "global", .reason = ex.Reason}}}})
            End Try
            Dim bytes = Encoding.UTF8.GetBytes(body.ToString())
            context.Response.StatusCode = status
            context.Response.ContentType = "application/json; charset=UTF-8"
            context.Response.ContentLength64 = bytes.Length
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        Loop
    End Sub

    Private Function Answer(path As String, query As NameValueCollection, data As JObject) As JObject
        If String.IsNullOrEmpty(query("key")) Then Throw New ApiError(400, "keyInvalid", "API key not valid. Please pass a valid API key.")
        Dim channels = data("channels")
        Select Case path
            Case "/youtube/v3/channels"
                Dim items As New JArray(
                    From id In If(query("id"), "").Split(","c)
                    From channel In channels Where channel.Value(Of String)("id") = id
                    Select Tagged(New With {.kind = "youtube#channel", .id = id,
                        .contentDetails = New With {.relatedPlaylists = New With {.likes = channel("likes"), .uploads = channel("uploads")}}}))
                ' As in the API, a lookup that matches no channel has no items member.
                Return Tagged(New With {.kind = "youtube#channelListResponse",
                    .pageInfo = New With {.totalResults = items.Count, .resultsPerPage = items.Count}, .items = If(items.Count = 0, Nothing, items)})
            Case "/youtube/v3/playlistItems"
                Dim playlistId = query("playlistId")
                Dim owner = channels.FirstOrDefault(Function(c) c.Value(Of String)("uploads") = playlistId OrElse c.Value(Of String)("likes") = playlistId)
                Dim videos = data("videos").Where(Function(v) v.Value(Of String)("playlist") = playlistId).ToList()
                Dim perPage = Math.Min(CInt(If(query("maxResults"), "5")), 50)
                ' A page token names the position where its page starts, among the ones this
                ' playlist has.
                Dim start = 0
                If Not String.IsNullOrEmpty(query("pageToken")) Then
                    start = Enumerable.Range(1, Math.Max(videos.Count - 1, 0)).FirstOrDefault(Function(n) Encode(playlistId & ":" & n) = query("pageToken"))
                    If start = 0 Then Throw New ApiError(400, "invalidPageToken", "The request specifies an invalid page token.")
                End If
                Dim items As New JArray(videos.Skip(start).Take(perPage).Select(
                    Function(v, i) Tagged(New With {.kind = "youtube#playlistItem", .id = Encode(playlistId & "." & v.Value(Of String)("videoId")),
                        .snippet = New With {.publishedAt = v("publishedAt"), .channelId = owner?("id"), .title = v("title"), .description = v("description"),
                            .channelTitle = owner?("title"), .playlistId = playlistId, .position = start + i,
                            .resourceId = New With {.kind = "youtube#video", .videoId = v("videoId")},
                            .videoOwnerChannelTitle = channels.FirstOrDefault(Function(c) c("id").Equals(v("ownerChannel")))?("title"),
                            .videoOwnerChannelId = v("ownerChannel")}})))
                Dim nextPageToken = If(start + perPage < videos.Count, Encode(playlistId & ":" & (start + perPage)), Nothing)
                Return Tagged(New With {.kind = "youtube#playlistItemListResponse", .nextPageToken = nextPageToken,
                    .pageInfo = New With {.totalResults = videos.Count, .resultsPerPage = perPage}, .items = items})
            Case Else
                Throw New ApiError(404, "notFound", "Not Found")
        End Select
    End Function

    ''' <summary>
    ''' Turns a resource into JSON, leaving out what is Nothing, with an etag from a hash of its
    ''' content after its kind.
    ''' </summary>
    Private Function Tagged(resource As Object) As JObject
        Dim json = JObject.FromObject(resource, Serializer)
        json.First.AddAfterSelf(New JProperty("etag", Encode(json.ToString(Formatting.None), True)))
        Return json
    End Function

    ''' <summary>
    ''' An opaque, URL-safe name for text: its Base64, or that of its MD5 hash.
    ''' </summary>
    Private Function Encode(text As String, Optional hash As Boolean = False) As String
        Dim bytes = Encoding.UTF8.GetBytes(text)
        If hash Then bytes = MD5.Create().ComputeHash(bytes)
        Return Convert.ToBase64String(bytes).TrimEnd("="c).Replace("+"c, "-"c).Replace("/"c, "_"c)
    End Function

    Public Class ApiError
        Inherits Exception
        Public ReadOnly Status As Integer
        Public ReadOnly Reason As String
        Sub New(status As Integer, reason As String, message As String)
            MyBase.New(message)
            Me.Status = status
            Me.Reason = reason
        End Sub
    End Class
End Module
