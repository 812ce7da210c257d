' Nested classes mirror a channel list response: each item in ChannelList reaches its playlist ids
' through contentDetails, then relatedPlaylists.
Public Class ChannelList
    Public Property kind As String
    Public Property etag As String
    Public Property pageInfo As Dictionary(Of String, Long)
    Public Property items As List(Of ChannelListItem)
End Class
Public Class ChannelListItem
    Public Property kind As String
    Public Property etag As String
    Public Property id As String
    ''' <summary>
    ''' Stays Nothing until assigned, so code reading relatedPlaylists through it needs a null check
    ''' first.
    ''' </summary>
    Public Property contentDetails As contentDetail
End Class
Public Class contentDetail
    Public Property relatedPlaylists As relatedPlaylist
End Class
Public Class relatedPlaylist
    Public Property likes As String
    Public Property uploads As String
End Class
