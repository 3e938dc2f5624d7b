''' <summary>
''' Holds five text fields describing a feed and joins them into one hyphen-separated key.
''' </summary>
Public Structure FeedInfo
    Public Name As String
    Public Source As String
    Public SourceID As String
    Public Mill_ID As String
    Public FeedLocation As String
    ''' <summary>
    ''' Joins fields in declared order, so "A","B","C","D","E" gives "A-B-C-D-E"; unset fields give
    ''' "----".
    ''' </summary>
    Public Function ID() As String
        Return Name & "-" & Source & "-" & SourceID & "-" & Mill_ID & "-" & FeedLocation
    End Function
End Structure
