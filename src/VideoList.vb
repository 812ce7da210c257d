' Mirrors the nested JSON of a playlist listing so a deserializer can fill it by matching property
' names. A VideoList holds the page tokens and VideoListItem entries, each item's snippet holds
' its details, and thumbnail groups one thumbnailLevel per size.
Imports Newtonsoft.Json

Public Class VideoList
    Public Property kind As String
    Public Property etag As String
    Public Property nextPageToken As String
    Public Property prevPageToken As String
    ''' <summary>
    ''' Holds Nothing rather than an empty list when the JSON has no items member, so check before
    ''' looping.
    ''' </summary>
    Public Property items As List(Of VideoListItem)
    ''' <summary>
    ''' Reading a key the response lacks throws KeyNotFoundException.
    ''' </summary>
    Public Property pageInfo As Dictionary(Of String, Long)
End Class

Public Class VideoListItem
    Public Property kind As String
    Public Property etag As String
    Public Property id As String
    Public Property snippet As snippet
End Class

Public Class snippet
    Public Property publishedAt As Date
    Public Property channelId As String
    Public Property title As String
    Public Property description As String
    Public Property thumbnails As thumbnail
    Public Property channelTitle As String
    Public Property playlistId As String
    Public Property position As Long
    Public Property resourceId As Dictionary(Of String, String)
    Public Property videoOwnerChannelTitle As String
    Public Property videoOwnerChannelId As String
End Class

Public Class thumbnail
    ''' <summary>
    ''' The brackets escape the VB keyword Default so the property name matches the JSON key
    ''' default.
    ''' </summary>
    Public Property [default] As thumbnailLevel
    Public Property medium As thumbnailLevel
    Public Property high As thumbnailLevel
    Public Property standard As thumbnailLevel
    ''' <summary>
    ''' A size absent from the response stays Nothing.
    ''' </summary>
    Public Property maxres As thumbnailLevel
End Class

Public Class thumbnailLevel
    Public Property url As String
    Public Property width As Long
    Public Property height As Long
End Class
