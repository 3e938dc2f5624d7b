Option Explicit On
Option Infer Off

Module mod_Actions


#Region "DELETE Action Codes"

#Region "Delete Environ Template from file"

    Public Function Action__Delete_Environmental_Template(ByVal MET_Name As String) As Object
        'Purpose:   Removes a Template from the Environmental Templates file, IF it exists.
        Dim METIndex As Integer = -1
        ' Only the first template with a matching name is removed, and "OK" is returned whether or
        ' not one was found.
        If Env_Templates.Count > 0 Then
            For i As Integer = 0 To Env_Templates.Count - 1
                If Env_Templates(i).Name = MET_Name Then
                    METIndex = i 'The index of the template to be deleted
                    Exit For
                End If
            Next
            If METIndex >= 0 Then
                Env_Templates.RemoveAt(METIndex)
            End If
        End If
        Return "OK"
    End Function

#End Region

#End Region

#Region "Comprised Feed ID Codes"

#Region "GET FACTORS FROM COMPRISED FEED iD CODE"

    Public Sub Get_Feed_ID_Factors(ByVal FeedID As String, _
                               ByRef FeedName As String, _
                               ByRef Source As String, _
                               ByRef SourceID As String, _
                               ByRef Mill_ID As String)

        'Purpose:   A comprised Feed ID consists of up to four parts separated by dashes:
        '           Name, Source, SourceID and (optionally) Mill_ID.


        Dim sep() As Char = {"-"c}
        ' Name, Source and SourceID must not contain a dash, or every later part shifts. An ID
        ' with fewer than three parts throws IndexOutOfRangeException. Example: "Corn-NRC-12-M1"
        ' gives Corn, NRC, 12 and M1, while "Corn-NRC-12" gives DefaultMillID for the mill.
        Dim parts() As String = FeedID.Split(sep)

        FeedName = parts(0)
        Source = parts(1)
        SourceID = parts(2)
        If parts.Length > 3 Then
            Mill_ID = parts(3)
        Else
            Mill_ID = DefaultMillID
        End If

    End Sub

    Public Function GetFeedName(ByVal FeedID As String) As String
        Dim sep() As Char = {"-"c}
        Dim parts() As String = FeedID.Split(sep)

        Dim FeedName As String = parts(0)

        Return FeedName


    End Function

    Public Function GetSource(ByVal FeedID As String) As String
        Dim sep() As Char = {"-"c}
        Dim parts() As String = FeedID.Split(sep)

        Dim Source As String = parts(1)

        Return Source

    End Function

    Public Function GetSourceID(ByVal FeedID As String) As String
        Dim sep() As Char = {"-"c}
        Dim parts() As String = FeedID.Split(sep)

        Dim SourceID As String = parts(2)

        Return SourceID

    End Function

    Public Function GetMill_ID(ByVal FeedID As String) As String
        Dim sep() As Char = {"-"c}
        Dim parts() As String = FeedID.Split(sep)

        Dim Mill_ID As String = ""
        If parts.Length > 3 Then
            Mill_ID = parts(3)
        Else
            Mill_ID = DefaultMillID
        End If

        Return Mill_ID

    End Function

#End Region

#Region "CONSTRUCT OR EXTRACT COMPRISED FEED iD CODE"

    Public Function GetFeedID(ByVal Name As String, _
                              ByVal Source As String, _
                              ByVal SourceID As String, _
                              ByVal Mill_ID As String) As String

        ' Nothing also equals "" in this comparison, so both give a three-part ID. Splitting that
        ' ID again yields DefaultMillID, not an empty Mill_ID.
        If Mill_ID = "" Then
            Return Name & "-" & Source & "-" & SourceID

        Else
            Return Name & "-" & Source & "-" & SourceID & "-" & Mill_ID

        End If

    End Function


#End Region

#End Region

#Region "TRANSPORT FEED FUNCTIONS"

#Region "TRANSFER A FEED"

    'Primary function for a single feed
    Public Function Action__Transfer_Feed(ByVal TrSource As String, _
                                          ByVal TrTarget As String, _
                                          ByVal Name As String, _
                                          ByVal Source As String, _
                                          ByVal SourceID As String, _
                                          ByVal Mill_ID As String, _
                                          Optional ByVal Overwrite As Boolean = False) As String
        'Purpose: Function transfers the specified feed from the Source to the Destination 
        'Returns: the FeedID of the feed that was transferred

        Dim FedID As String = ""


        ' The library file is expected in the application's own folder.
        Dim FeedLibFilePath As String = My.Application.Info.DirectoryPath & "\JALNENEX Feed Library.mdb"

        Dim FeedBankPath As String

        Dim Feedbank_Password As String = Feedbanks_PWD
        Dim FdID As String = ""
        Dim newFd As New clsFeed("Empty Feed") 'This variable holds the feed object to be transferred

        ' TrSource is "Farm", the library, or otherwise a feedbank name with or without its
        ' extension.
        Select Case TrSource
            Case "Farm" 'They Clicked on Transfer to Library
                ' If the target lacks the feedbank extension, nothing is set and "" is returned.
                If TrTarget.Contains(".jalnenex_feedbank") Then
                    FdID = GetFeedID(Name, Source, SourceID, Mill_ID)
                    FeedBankPath = Feedbanks_Folder_Path & "\" & TrTarget
                    FedID = newFd.IDWithMill

                Else
                    'This feedbank must be corrupt. Return empty string

                End If

            Case "JALNENEX Feed Library" 'They selected Transfer from Library
                If TrTarget = "Farm" Then
                    newFd = Get_Feed_From_Feedbank(FeedLibFilePath, _
                                           Feedbank_Password, _
                                           Name, _
                                           Source, _
                                           SourceID, _
                                           Mill_ID)
                    ' This holds the feed's ID with mill on success, otherwise a status message.
                    FedID = Action__Transfer_Feed_To_Farm(newFd, Overwrite)
                Else
                    FedID = newFd.IDWithMill
                End If

            Case Else 'Transfer from one feedbank to another
                If TrSource.Contains(".jalnenex_feedbank") Then
                    'They selected a feedbank file
                    FeedBankPath = Feedbanks_Folder_Path & "\" & TrSource
                Else
                    ' A bare feedbank name gets the extension appended.
                    FeedBankPath = Feedbanks_Folder_Path & "\" & TrSource & ".jalnenex_feedbank"

                End If
                'possibilities - a feedbank was selected or the JALNENEX Feed Library
                If TrTarget = "Farm" Then 'they are transferring to farm

                    newFd = Get_Feed_From_Feedbank(FeedBankPath, _
                                       Feedbank_Password, _
                                       Name, _
                                       Source, _
                                       SourceID, _
                                       Mill_ID)
                    FedID = Action__Transfer_Feed_To_Farm(newFd, Overwrite)

                Else
                    'This feedbank must be corrupt. Return empty string

                End If

        End Select

        Return FedID

    End Function

    'This version calls the feed transfer function for each feed transfer and then decides which feeds to overwrite
    Public Function Action__Transfer_Feeds(ByVal TrSources As List(Of String), _
                                           ByVal TrTarget As String, _
                                           ByVal Names As List(Of String), _
                                           ByVal Sources As List(Of String), _
                                           ByVal SourceIDs As List(Of String), _
                                           ByVal Mill_IDs As List(Of String), _
                                           Optional ByVal Create_Undo_Action As Boolean = True) As List(Of Integer)
        'Purpose: Function transfers the specified feeds from the Source to the Destination
        'Returns: the number of feeds that were transferred and the number of those that overwrote existing feeds

        Dim result As New List(Of Integer) 'To hold Feeds transferred and feeds overwitten
        ' result(0) is the number of feeds transferred, and result(1) is how many of those
        ' replaced existing feeds.
        result.Add(0) 'Hold FeedsTransferred
        result.Add(0) 'Holds Feeds overwritten

        ' TrSources, Sources, SourceIDs and Mill_IDs are read at the same index as Names, so each
        ' must be at least as long as Names.
        If Names.Count = 0 Then Return result

        Dim Feeds_Overwritten As New List(Of String)
        Dim Overwritten_Indices As New List(Of Integer)
        Dim Recipes_With_Overwritten_Feeds As New List(Of String)

        Dim Num_Recipes_With_Overwritten_Feeds As Integer = 0

        ' When the setting auto-overwrites, no existing feed is checked and no prompt is shown.
        Dim Overwrite As Boolean = True
        If My.Settings.Auto_Overwrite_Existing_Feeds_On_Transfer = False Then

            If TrTarget = "Farm" Then
                For i As Integer = 0 To Names.Count - 1
                    If Feed_On_Farm(Feeds, Names(i), Sources(i), SourceIDs(i), Mill_IDs(i)) Then
                        Feeds_Overwritten.Add(Names(i))
                        Overwritten_Indices.Add(i)
                        ' This list is replaced on each pass, and only the running count carries
                        ' across feeds.
                        Recipes_With_Overwritten_Feeds = DBGetRecipesContainingFeed("FeedName", Names(i), Sources(i), SourceIDs(i), Mill_IDs(i))
                        Num_Recipes_With_Overwritten_Feeds += Recipes_With_Overwritten_Feeds.Count


                    End If
                Next
            Else

            End If

            If Feeds_Overwritten.Count > 0 Then
                If Feeds_Overwritten.Count > 1 Then
                    Dim msg As String
                    If TrTarget = "Farm" Then
                        msg = RM.GetString("The following feeds are already present on the farm:") & vbCrLf
                    Else
                        msg = RM.GetString("The following feeds are already present in this feedbank:") & vbCrLf

                    End If
                    For j As Integer = 0 To Feeds_Overwritten.Count - 1
                        msg &= vbCrLf & vbTab & Feeds_Overwritten(j)

                    Next

                    msg &= vbCrLf & vbCrLf & RM.GetString("Do you wish to OVERWRITE THEM ALL?") & vbCrLf & vbCrLf & RM.GetString("Yes") & vbTab & " - " & RM.GetString("Overwrite them all without prompting") & vbCrLf & RM.GetString("No") & vbTab & " - " & RM.GetString("Prompt before every overwrite") & vbCrLf & RM.GetString("Cancel") & vbTab & " - " & RM.GetString("Stop transfer and return to screen")

                    ' MsgBoxStyle.OkCancel (1) Or AbortRetryIgnore (2) gives 3, which is the
                    ' YesNoCancel button set, so Yes, No and Cancel match the text built above.
                    ' DefaultButton2 makes No the default button.
                    Dim reply As MsgBoxResult = MsgBox(msg, MsgBoxStyle.OkCancel Or _
                                                       MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, _
                                                       RM.GetString("Overwrite Existing Feeds?"))
                    If reply = MsgBoxResult.Yes Then
                        Overwrite = True
                    ElseIf reply = MsgBoxResult.No Then
                        Overwrite = False
                    Else
                        ' Cancel, or closing the box, returns -1 in both counts before any feed
                        ' has been moved.
                        result(0) = -1
                        result(1) = -1
                        Return result
                    End If

                Else
                    ' With exactly one existing feed no group question is asked. Overwrite becomes
                    ' False, so the per-feed prompt in Action__Transfer_Feed_To_Farm asks about
                    ' it.
                    Overwrite = False

                End If

            End If
        End If


        Dim strResult As String = ""
        Dim numFeedsTransferredOK As Integer = 0
        Dim newFeedsOK As Integer = 0 'Feeds transferred that replaced existing feeds
        If Names.Count > 0 Then
            For i As Integer = 0 To Names.Count - 1
                strResult = Action__Transfer_Feed(TrSources(i), TrTarget, Names(i), Sources(i), SourceIDs(i), Mill_IDs(i), Overwrite)

                ' A transfer counts as a success when the result is "OK" or a returned ID
                ' containing the feed's name. Returned IDs start with the name, so they pass.
                If strResult = "OK" Or strResult.Contains(Names(i)) Then
                    numFeedsTransferredOK += 1
                    ' Overwrites are matched by the index of the feed found on the farm, so each
                    ' feed is counted at most once.
                    If Overwritten_Indices.Contains(i) Then
                        newFeedsOK += 1
                    End If

                End If
            Next
        End If


        result(0) = numFeedsTransferredOK
        result(1) = newFeedsOK

        Return result

    End Function

    'Secondary function for actually transferring the file - not constant among all data forms
    Public Function Action__Transfer_Feed_To_Farm(ByVal newFd As clsFeed, _
                                          Optional ByVal Overwrite As Boolean = False) As String
        'Purpose: Function accepts a specified feed from the Source and adds it to the 
        ' current farm's feed data file if it does not already exist
        'Returns: the ID of the transferred feed, or a message if it was not transferred

        Dim FeedNm As String = ""
        Dim Src As String = ""
        Dim SrcID As String = ""
        Dim Mll_ID As String = ""
        Dim FdID As String = ""
        Dim Overwrite_NewFd As Boolean = False
        ' The status strings returned here are "FEED IS NOTHING", "NOT A FEED" and "FEED NOT
        ' TRANSFERRED". Callers tell them apart from IDs by content.
        If IsNothing(newFd) Then
            Return "FEED IS NOTHING"
        End If
        If TypeOf newFd Is clsFeed Then
            With newFd
                FeedNm = .Name
                Src = .Source
                SrcID = .SourceID
                Mll_ID = .Mill_ID
            End With

        Else
            Return "NOT A FEED"

        End If

        FdID = GetFeedID(FeedNm, Src, SrcID, Mll_ID)

        If Feed_On_Farm(Feeds, FeedNm, Src, SrcID, Mll_ID) Then 'Do stuff

            ' With Overwrite False, each existing feed is asked about separately, and No is the
            ' default button.
            If Overwrite = False Then

                Dim msg As String = RM.GetString("The Feed") & ":" & vbCrLf & vbCrLf & vbTab & FdID & vbCrLf & vbCrLf & RM.GetString("already exists in the feedlot file.") & vbCrLf & vbCrLf & RM.GetString("Do you wish to overwrite it?")
                Dim reply As MsgBoxResult = MsgBox(msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, RM.GetString("Overwrite Existing Feed?"))
                If reply = MsgBoxResult.No Then 'Do not overwrite the feed
                    Return "FEED NOT TRANSFERRED"
                Else     'Overwrite the feed
                    Overwrite_NewFd = True
                End If

            Else
                Overwrite_NewFd = True

            End If

        Else
            Overwrite_NewFd = True

        End If

        If Not Overwrite_NewFd Then
            Return "FEED NOT TRANSFERRED"
        End If


        Dim AddResult As AddedOrReplaced = AddedOrReplaced.NotAdded
        Try
            AddResult = AddOrReplaceFeed(Feeds, newFd)
        Catch ex As Exception
            ' This is rethrown as an ApplicationException that carries only the message of the
            ' original exception.
            Throw New ApplicationException(ex.Message)
        End Try

        ' The in-memory feed list has already been changed by now. If the database call fails, the
        ' list keeps the new feed while the exception goes up to the caller.
        Try
            If AddResult = AddedOrReplaced.Added Then
                'Add to the database
                DBAddFeed(newFd)
                Return newFd.IDWithMill
            ElseIf AddResult = AddedOrReplaced.Replaced Then
                'Update the database
                DBUpdateFeed(newFd, -1)
                Return newFd.IDWithMill
            Else
                Return "FEED NOT TRANSFERRED"
            End If
        Catch ex As Exception
            Throw New ApplicationException(ex.Message)
        End Try



    End Function

#End Region

#Region "Validation proc - Observe"

#Region "IS FEED AVAILABLE ON THE FARM?"

    ''' <summary>
    ''' The ID built by GetFeedID is compared with IDWithMill of each feed.
    ''' </summary>
    Public Function Feed_On_Farm(ByVal Fds As List(Of clsFeed), _
                                 ByVal Name As String, _
                                 ByVal Source As String, _
                                 ByVal SourceID As String, _
                                 ByVal Mill_ID As String) As Boolean
        'Purpose: Function derives the Feed ID from its parts and checks
        'whether a feed with that ID exists in the list.

        If Fds.Count = 0 Then
            Return False
        End If
        Dim FdID As String = GetFeedID(Name, Source, SourceID, Mill_ID)

        For i As Integer = 0 To Fds.Count - 1
            If FdID = Fds(i).IDWithMill Then
                Return True
            End If
        Next

        Return False

    End Function

#Region "Get a Feed When the mill_id is not known"
    Public Function GetFeed(ByVal Fds As List(Of clsFeed), _
                            ByVal Name As String, _
                            ByVal Source As String, _
                            ByVal SourceID As String, _
                            ByVal Mill_ID As String) As clsFeed

        If Fds.Count = 0 Then
            Return Nothing
        End If
        Dim FdID As String = GetFeedID(Name, Source, SourceID, Mill_ID)

        For i As Integer = 0 To Fds.Count - 1
            If FdID = Fds(i).IDWithMill Then
                Return Fds(i)
            End If
        Next

        Return Nothing

    End Function

#End Region

    Public Function GetFeed(ByVal Fds As List(Of clsFeed), _
                        ByVal FdID As String) As clsFeed

        If Fds.Count = 0 Then
            Return Nothing
        End If

        For i As Integer = 0 To Fds.Count - 1
            ' This overload matches on ID, not IDWithMill, and returns the first match.
            If Fds(i).ID = FdID Then
                Return Fds(i)
            End If
        Next

        Return Nothing

    End Function

    Public Function GetFeedsIndex(ByVal Fds As List(Of clsFeed), _
                                          ByVal FdID As String) As Integer

        If Fds.Count = 0 Then
            Return -1
        End If

        For i As Integer = 0 To Fds.Count - 1
            If Fds(i).ID = FdID Then
                Return i
            End If
        Next

        Return -1 'Didn't find it

    End Function

#End Region

#Region "Check for unique feed id code on farm"

    ''' <summary>
    ''' This returns True for an empty list.
    ''' </summary>
    Public Function FeedIDWithMill_IsUnique(ByVal Fds As List(Of clsFeed), ByVal IDWthMill As String) As Boolean
        'Purpose: Given a Feed ID with mill, checks whether any feeds with that ID
        'already exist on the farm, returns Unique = True, or
        'Returns = True if no feeds exist on the farm.

        If Fds.Count > 0 Then
            For i As Integer = 0 To Fds.Count - 1
                If Fds(i).IDWithMill = IDWthMill Then
                    Return False
                End If
            Next
            Return True
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' This compares ID, not IDWithMill, and returns True for an empty list.
    ''' </summary>
    Public Function FeedID_IsUnique(ByVal Fds As List(Of clsFeed), ByVal ID As String) As Boolean
        'Purpose: Given a Feed ID, checks whether any feeds with that ID
        'already exist on the farm, returns Unique = True, or
        'Returns = True if no feeds exist on the farm.

        If Fds.Count > 0 Then
            For i As Integer = 0 To Fds.Count - 1
                If Fds(i).ID = ID Then
                    Return False
                End If
            Next
            Return True
        Else
            Return True
        End If

    End Function

#End Region

#Region "Add or replace a Feed"

    ''' <summary>
    ''' Fds is changed in place, so the caller's list holds the result.
    ''' </summary>
    Public Function AddOrReplaceFeed(ByRef Fds As List(Of clsFeed), ByVal newFd As clsFeed) As AddedOrReplaced
        'Purpose:   Function receives a reference to the Feeds List along with a new feed.
        '           Feed is added if does not exist; and if it exists, the old one is replaced.
        'Returns:   Value indicating whether the feed was added or replaced

        If IsNothing(newFd) Then
            Return AddedOrReplaced.NotAdded
        End If

        ' A feed with an empty name is never added.
        If newFd.Name = "" Then
            Return AddedOrReplaced.NotAdded
        End If

        If FeedIDWithMill_IsUnique(Fds, newFd.IDWithMill) Then
            Fds.Add(newFd)
            Return AddedOrReplaced.Added
        End If

        'Must be non-unique by here (already checked unique above)
        Dim FeedIndex As Integer = -1 'Find OLD feed and store its location in FeedIndex
        If Fds.Count > 0 Then

            ' Only the first entry with the same ID with mill is replaced.
            For i As Integer = 0 To Fds.Count - 1
                If Fds(i).IDWithMill = newFd.IDWithMill Then
                    FeedIndex = i
                    Exit For
                End If
            Next

            ' The new feed is inserted just after the old one and then the old one is removed, so
            ' the new feed takes the old index and the rest keep their order. Example: old feed at
            ' index 2 of 5, insert at 3, remove at 2, and the new feed ends at 2.
            If FeedIndex >= 0 Then 'Case if the feed was found and REPLACED
                If FeedIndex = Fds.Count - 1 Then 'This item is the last item in the list
                    Fds.Add(newFd)
                Else
                    Fds.Insert(FeedIndex + 1, newFd)
                End If
                Fds.RemoveAt(FeedIndex)
                Return AddedOrReplaced.Replaced
            Else
                'Unable to find the old feed and replace it
                Return AddedOrReplaced.NotAdded
            End If

        Else 'There can be no existing feed to replace if there are no feeds

        End If

    End Function

#End Region

#Region "Structure for Recipe UOMs - DETERMINED IN SUBFORM BEFORE CALL TO FEED EDITS"

    ''' <summary>
    ''' Because this is a structure, copies share the same Components and Values lists. A Feed_Edits
    ''' declared without New has Nothing lists, and Add_Component and Remove_Component then throw.
    ''' </summary>
    Public Structure Feed_Edits
        Public Name As String
        Public Source As String
        Public SourceID As String
        Public Mill_ID As String
        ''' <summary>
        ''' The ID is rebuilt from the four fields on every read, so it follows any change to them.
        ''' </summary>
        Public ReadOnly Property ID() As String
            Get
                Dim FdID As String = GetFeedID(Name, Source, SourceID, Mill_ID)
                Return FdID
            End Get
        End Property
        Public FeedSource As String
        Public Components As List(Of String)
        Public Values As List(Of Object)

        ''' <summary>
        ''' This uses the split helpers, so FeedID needs at least three dash-separated parts or it
        ''' throws.
        ''' </summary>
        Public Sub New(ByVal FeedID As String, ByVal FeedSource As String)

            Name = GetFeedName(FeedID)
            Source = GetSource(FeedID)
            SourceID = GetSourceID(FeedID)
            Mill_ID = GetMill_ID(FeedID)
            Me.FeedSource = FeedSource
            Components = New List(Of String)
            Values = New List(Of Object)
        End Sub

        Public Sub New(ByVal Name As String, _
            ByVal Source As String, _
           ByVal SourceID As String, _
           ByVal Mill_ID As String, _
           ByVal FeedSource As String, _
           ByVal Components As List(Of String), _
           ByVal Values As List(Of Object))

            Me.Name = Name
            Me.Source = Source
            Me.SourceID = SourceID
            Me.Mill_ID = Mill_ID
            Me.FeedSource = FeedSource
            ' The caller's lists are copied entry by entry into new lists, not kept.
            Me.Components = New List(Of String)  'If no edits are specified, initialize a new list
            Me.Values = New List(Of Object) 'If no edits are specified, initialize a new list
            ' A Components list that is Nothing throws here.
            If Components.Count = 0 Then Exit Sub

            ' When the counts differ, both lists stay empty and the given edits are dropped.
            If Not Components.Count = Values.Count Then Exit Sub

            Dim Cnt As Integer = Components.Count - 1
            For i As Integer = 0 To Cnt
                Me.Components.Add(Components(i))
                Me.Values.Add(Values(i))
            Next

        End Sub

        Public Sub Add_Component(ByVal Component As String, ByVal Value As Object)

            ' An existing component is removed and re-added, so it moves to the end with its new
            ' value. Components and Values stay aligned by index.
            If Components.Contains(Component) Then
                Dim IDX As Integer = -1

                IDX = Components.IndexOf(Component)


                If IDX >= 0 Then
                    Components.RemoveAt(IDX)
                    Values.RemoveAt(IDX)

                End If

            End If

            Components.Add(Component)
            Values.Add(Value)

        End Sub

        Public Sub Remove_Component(ByVal Component As String)
            If Components.Count = 0 Then Exit Sub

            Dim IDX As Integer = -1
            IDX = Components.IndexOf(Component)

            ' Values are removed at the same index, so both lists keep the same length.
            If IDX >= 0 Then
                Components.RemoveAt(IDX)
                Values.RemoveAt(IDX)

            End If

        End Sub
    End Structure

#End Region

    ''' <summary>
    ''' Added is 0, so it is also the default value of a variable of this type.
    ''' </summary>
    Public Enum AddedOrReplaced As Integer
        Added = 0
        Replaced = 1
        NotAdded = 2
    End Enum

#End Region

#Region "FEED BANKS"

#End Region

#End Region

End Module
