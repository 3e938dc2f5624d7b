' Finds cattle groups in a list, splits a "name -- date" label into its two parts, and builds a
' readable report from an exception. The two lookup overloads run the same linear scan with
' different match keys, and both return -1 when nothing matches, so callers must check for it
' before indexing. The parser and the message builder keep no state.
Partial Module modMain
    ''' <summary>
    ''' Scans in list order and returns the zero-based position of the first group whose name and
    ''' arrival date both match. With duplicates, only the earliest counts. The date test compares
    ''' the whole Date value, time of day included. An empty list returns -1.
    ''' </summary>
    Public Function GetGroupIndexInList(ByVal DesiredGroupName As String, ByVal DesiredGroupArrivalDate As Date, ByVal GroupList As List(Of clsCattleGroup)) As Integer
        Dim counter As Integer = 0
        For Each Grp As clsCattleGroup In GroupList
            If Grp.GroupName = DesiredGroupName And Grp.GroupArrivalDate = DesiredGroupArrivalDate Then
                Return counter
            End If
            counter += 1
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Same scan keyed on GroupID; the first matching position wins.
    ''' </summary>
    Public Function GetGroupIndexInList(ByVal DesiredGroupID As Long, ByVal GroupList As List(Of clsCattleGroup)) As Integer
        Dim counter As Integer = 0
        For Each Grp As clsCattleGroup In GroupList
            If Grp.GroupID = DesiredGroupID Then
                Return counter
            End If
            counter += 1
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Expects a "name -- date" label. Returns False with an empty name and a default date when
    ''' "--" is missing, and also returns False when either side trims to nothing or the date part
    ''' is not a date.
    ''' </summary>
    Public Function ParseNameandDate(ByVal NameandDate As String, ByRef ParsedName As String, _
                                     ByRef ParsedDate As Date) As Boolean
        Dim sepPos As Integer = InStr(NameandDate, "--")
        If sepPos <= 0 Then
            ParsedName = ""
            ParsedDate = Nothing
            Return False
        Else
            ' Takes sepPos-2 characters, dropping the one character just before "--". For "Pen A
            ' -- x" the dashes start at 7, so the name is the first 5 characters, "Pen A". The
            ' date text starts at sepPos+3, past both dashes and one more character.
            ParsedName = Trim(Mid$(NameandDate, 1, sepPos - 2))
            Dim sDate As String = Trim(Mid$(NameandDate, sepPos + 3, 256))
            If Len(ParsedName) <= 0 Or Len(sDate) <= 0 OrElse Not IsDate(sDate) Then
                ParsedDate = Nothing
                Return False
            End If
            ParsedDate = CDate(sDate)
        End If
        Return True
    End Function

    Public Function ErrMsg(ByVal ex As Exception, Optional ByVal Description As String = "None") As String

        Dim s As String = ""
        s = "Exception Site:  " & ex.Source & "." & ex.TargetSite.Name & vbCrLf & _
        "Message:  " & ex.Message & vbCrLf & _
        "Additional Description:  " & Description & vbCrLf & _
        "Stack Trace:  " & ex.StackTrace
        If ex.InnerException IsNot Nothing Then
            ' Recurses down the whole InnerException chain, and each inner level carries the
            ' default description "None".
            s = s & vbCrLf & vbCrLf & "Inner Exception" & vbCrLf & vbCrLf & ErrMsg(ex.InnerException)
        End If

        Return s

    End Function

End Module
