Imports EBoardroom.Messages
Imports EBoardroom.Mapping
Imports M2Common.Util

Namespace Logic
    ''' <summary>
    ''' Provides the logic needed to implement a speaker queue for EBoardroom
    ''' </summary>
    Public Class EBSpeakerQueue
        Implements ITransferable(Of SpeakerQueueMessage)

        Private mUnfilteredSpeakers As LinkedList(Of EBSpeakerInQueue) = New LinkedList(Of EBSpeakerInQueue)
        Private mCurrentlySpeaking As Boolean
        Private mCurrentItemProvider As IEBCurrentItemProvider

        ''' <summary>
        ''' Converts this instance to a data transfer object
        ''' </summary>
        ''' <returns>The data transfer object</returns>
        Public Function ToDTO() As SpeakerQueueMessage Implements ITransferable(Of SpeakerQueueMessage).ToDTO
            Return New SpeakerQueueMessage() With {
                .CurrentlySpeaking = mCurrentlySpeaking,
                .UnfilteredSpeakers = mUnfilteredSpeakers.ToArray
            }
        End Function

        ''' <summary>
        ''' Populates this instance's properties based on the contents of a data transfer object
        ''' </summary>
        ''' <param name="message">The message containing this object's data</param>
        Public Sub FromDTO(message As SpeakerQueueMessage) Implements ITransferable(Of SpeakerQueueMessage).FromDTO
            IsSomeoneSpeaking = message.CurrentlySpeaking
            M2Common.Util.ReplaceWith(mUnfilteredSpeakers, message.UnfilteredSpeakers)
            ' The provider is replaced only when the message carries one, so the current provider
            ' is kept otherwise.
            If message.CurrentItemProvider IsNot Nothing Then
                SetClient(message.CurrentItemProvider)
            End If
        End Sub

        ''' <summary>
        ''' Gets the speakers in the speaker queue
        ''' </summary>
        Public ReadOnly Property Speakers() As IEnumerable(Of EBSpeakerInQueue)
            Get
                ' This is lazy, so each enumeration re-filters against the provider's current
                ' item.
                Return mUnfilteredSpeakers.Where(AddressOf ShouldShowSpeaker)
            End Get
        End Property

        Private ReadOnly Property SpeakerNames() As IEnumerable(Of String)
            Get
                Return Speakers.Select(Function(s) s.UserName)
            End Get
        End Property

        ''' <summary>
        ''' Gets the speaker currently speaking (The first speaker) or nothing of no one is speaking
        ''' </summary>
        Public ReadOnly Property FirstSpeaker() As EBSpeakerInQueue
            Get
                Return Speakers.FirstOrDefault
            End Get
        End Property

        Private Function ShouldShowSpeaker(speaker As EBSpeakerInQueue) As Boolean
            ' Without a provider nothing is visible, so Speakers is empty, FirstSpeaker is Nothing
            ' and IsSomeoneSpeaking is False.
            If mCurrentItemProvider Is Nothing Then
                Return False
            End If
            ' Board members are shown for every item. Citizens are shown only for the current
            ' minutes item.
            Return (speaker IsNot Nothing AndAlso (speaker.IsBoardMember OrElse speaker.MinutesItemID = mCurrentItemProvider.CurrentMinutesItemID))
        End Function

        ''' <summary>
        ''' Gets or sets a boolean value indicating if someone is currently speaking
        ''' </summary>
        Public Property IsSomeoneSpeaking() As Boolean
            Get
                ' The stored flag is ignored while no speaker is visible for the current item, but
                ' it is kept, so it applies again once speakers are visible.
                If IsEmpty(Speakers) Then
                    Return False
                Else
                    Return mCurrentlySpeaking
                End If
            End Get
            Private Set(ByVal value As Boolean)
                mCurrentlySpeaking = value
            End Set
        End Property

        ''' <summary>
        ''' Adds the current user to the speaker queue
        ''' </summary>
        ''' <remarks>The current user is deemed a Board Member</remarks>
        Public Function AddSpeaker(connection As Communication.IConnection) As Boolean
            ' Connection users are always added as board members, with a key of "U" followed by
            ' their user ID.
            Return AddSpeaker(New EBSpeakerInQueue() With {.IsBoardMember = True, .Key = "U" & connection.Credentials.UserID, .UserName = connection.Credentials.UserName})
        End Function

        ''' <summary>
        ''' An overload of AddSpeaker allowing a SpeakerQueueAddRequestMessage to be passed into the AddSpeaker method
        ''' </summary>
        ''' <param name="speaker">The SpeakerQueueAddRequestMessage containing the speaker to add</param>
        Public Function AddSpeaker(speaker As SpeakerQueueAddRequestMessage) As Boolean
            Return AddSpeaker(speaker.Speaker)
        End Function

        ''' <summary>
        ''' Adds a speaker to the speaker queue
        ''' </summary>
        ''' <param name="speaker">The speaker to be added</param>
        ''' <returns>True if the speaker was added. False if the speaker was NOT because they were already in the queue</returns>
        Public Function AddSpeaker(speaker As EBSpeakerInQueue) As Boolean
            ' Duplicates are found by Equals over the full list, including speakers hidden by the
            ' filter.
            If (mUnfilteredSpeakers.Any(Function(s) s.Equals(speaker))) Then
                Return False
            End If

            If speaker.IsBoardMember Then
                ' Board members go after the last board member anywhere in the full list, so board
                ' members stay in the order they joined and ahead of every citizen.
                Dim bm = mUnfilteredSpeakers.First
                Dim lastBm As LinkedListNode(Of EBSpeakerInQueue) = Nothing
                While bm IsNot Nothing
                    If bm.Value.IsBoardMember Then lastBm = bm
                    bm = bm.Next
                End While

                ' With no board member queued, a speaking citizen keeps the floor and the new
                ' member goes right after them; otherwise the member goes to the very front.
                If lastBm Is Nothing Then
                    If IsSomeoneSpeaking Then
                        mUnfilteredSpeakers.AddAfter(GetNode(FirstSpeaker), speaker)
                    Else
                        mUnfilteredSpeakers.AddFirst(speaker)
                    End If
                Else
                    mUnfilteredSpeakers.AddAfter(lastBm, speaker)
                End If
            Else
                mUnfilteredSpeakers.AddLast(speaker)
            End If
            Return True
        End Function

        ''' <summary>
        ''' Gets the textual representation of a user's place in line
        ''' </summary>
        ''' <param name="userName">The username of the user to get the speaker queue place of</param>
        ''' <returns>A message indicating the user's place in line or string.empty if an unexpected error occurs</returns>
        Public Function GetUserPlaceString(userName As String) As String
            Dim result = SpeakerNames.ToList.IndexOf(userName)
            If result = -1 Then
                Return String.Empty
            End If
            ' While someone speaks, index 0 is the speaker, so the index is shifted down: the
            ' speaker gets -1 and the next person gets 0. For example, visible index 3 gives 2,
            ' which is "third".
            If IsSomeoneSpeaking Then
                result -= 1
            End If
            Dim sPlace As String = ""

            Select Case result
                Case -1
                    Return "It is your turn to speak"
                Case 0
                    sPlace = "next"
                Case 1
                    sPlace = "second"
                Case 2
                    sPlace = "third"
                Case 3
                    sPlace = "fourth"
                ' Result 4 (visible index 5 while speaking) gives "5th".
                Case Is > 3
                    sPlace = result + 1 & "th"
            End Select

            Return "You are " & sPlace & " in line to speak"
        End Function

        ''' <summary>
        ''' Get a collection of colors for the speaker at a given position in the queue
        ''' </summary>
        ''' <param name="sUsername">The user to get the speaker place for</param>
        Public Function GetUserPlaceColors(sUsername As String) As System.Drawing.Color()
            Dim dummyColors(1) As Drawing.Color
            dummyColors(0) = Drawing.Color.LightCyan
            dummyColors(1) = Drawing.Color.LightSkyBlue

            Dim listOfSpeakers As List(Of String) = New List(Of String)(SpeakerNames)
            Dim result As Integer = listOfSpeakers.IndexOf(sUsername)
            If result = -1 Then
                ' A user who is not visible gets a one-element array holding a default Color
                ' rather than the two-colour pair.
                Return New Drawing.Color(0) {}
            End If

            If IsSomeoneSpeaking Then result -= 1

            ' The speaker gets mint cream and light green, the next person mint cream and gold,
            ' and everyone else keeps light cyan and light sky blue.
            If result = -1 Then
                dummyColors(0) = Drawing.Color.MintCream
                dummyColors(1) = Drawing.Color.LightGreen
            ElseIf result = 0 Then
                dummyColors(0) = Drawing.Color.MintCream
                dummyColors(1) = Drawing.Color.Gold
            End If

            Return dummyColors
        End Function

        ''' <summary>
        ''' Removes the first speaker
        ''' </summary>
        Public Sub NextSpeaker()
            ' The first call only starts the first speaker without removing anyone. Later calls
            ' remove that speaker, and speaking continues only if someone visible remains.
            If IsSomeoneSpeaking = False Then
                If Not IsEmpty(Speakers) Then IsSomeoneSpeaking = True
            Else
                Dim currentSpeaker = FirstSpeaker
                mUnfilteredSpeakers.Remove(currentSpeaker)
                IsSomeoneSpeaking = (IsEmpty(Speakers) = False)
            End If
        End Sub

        ''' <summary>
        ''' Stops the current speaker. Stopping the current speaker is different from removing them. For example,
        ''' stopping a member of the queue updates the IsSpeaking property to be false while removing them does not
        ''' </summary>
        Public Sub StopCurrentSpeaker()
            If Not IsSomeoneSpeaking Then
                Return
            End If
            Dim firstItem = FirstSpeaker
            ' Unlike NextSpeaker, this leaves the next person waiting rather than starting them.
            mUnfilteredSpeakers.Remove(firstItem)
            IsSomeoneSpeaking = False
        End Sub

        ''' <summary>
        ''' Removes the speaker with the given ID from the queue
        ''' </summary>
        ''' <param name="speaker">The SpeakerQueueRemoveRequestMessage containing the speaker to remove</param>
        Public Sub RemoveSpeaker(speaker As SpeakerQueueRemoveRequestMessage)
            RemoveSpeaker(speaker.Speaker)
        End Sub

        ''' <summary>
        ''' Removes the speaker with the given ID from the queue
        ''' </summary>
        ''' <param name="speaker">The speaker to be removed</param>
        Public Sub RemoveSpeaker(speaker As EBSpeakerInQueue)
            ' This is checked before removal because FirstSpeaker changes once the node is gone.
            ' FirstSpeaker is never Nothing here, since IsSomeoneSpeaking is false for an empty
            ' list.
            If IsSomeoneSpeaking AndAlso FirstSpeaker.Equals(speaker) Then
                IsSomeoneSpeaking = False
            End If
            Dim node As LinkedListNode(Of EBSpeakerInQueue) = GetNode(speaker)
            If node Is Nothing Then Return

            mUnfilteredSpeakers.Remove(node)
        End Sub

        ''' <summary>
        ''' Returns a boolean value indicating if a given speaker is currently speaking or not
        ''' </summary>
        ''' <param name="speaker">The speaker to check</param>
        Public Function IsSpeaking(speaker As EBSpeakerInQueue) As Boolean
            Return IsSomeoneSpeaking AndAlso FirstSpeaker.Equals(speaker)
        End Function

        ''' <summary>
        ''' Returns a boolean value indicating if the given usernmae is speaking or not
        ''' </summary>
        ''' <param name="userName">The user to check if speaking</param>
        ''' <returns>true if speaking false if not</returns>
        Public Function IsSpeaking(userName As String) As Boolean
            ' This matches by user name rather than by Equals as the other overload does.
            Return IsSomeoneSpeaking AndAlso FirstSpeaker.UserName = userName
        End Function

        Private Function GetNode(speaker As EBSpeakerInQueue) As LinkedListNode(Of EBSpeakerInQueue)
            Dim current = mUnfilteredSpeakers.First
            While current IsNot Nothing
                ' This returns the first node equal to the speaker, or Nothing if there is none.
                If current.Value.Equals(speaker) Then
                    Return current
                End If
                current = current.Next
            End While
            Return Nothing
        End Function

        ''' <summary>
        ''' Reorders the speaker queue to reflect a given ordering
        ''' </summary>
        ''' <param name="newOrder">The new ordering to give the speaker queue</param>
        ''' <param name="deleteSpeakersNotInList">A boolean value indicating if speakers that are not in newOrder should be removed</param>
        Public Sub Reorder(newOrder As IEnumerable(Of EBSpeakerInQueue), deleteSpeakersNotInList As Boolean)

            'You can only reorder the first speaker if no one is currently speaking
            If IsSomeoneSpeaking AndAlso newOrder.First.Equals(Speakers.First) = False Then
                ' While someone is speaking they must stay first. Their instance from newOrder is
                ' used if present, and if newOrder lacks them they are still kept in front.
                Dim temp As New List(Of EBSpeakerInQueue)
                Dim newFirstSpeaker = newOrder.FirstOrDefault(Function(x) x.Equals(FirstSpeaker))
                If newFirstSpeaker Is Nothing Then
                    temp.Add(FirstSpeaker)
                Else
                    temp.Add(newFirstSpeaker)
                End If
                temp.AddRange(From x In newOrder Where Not x.Equals(newFirstSpeaker))
                newOrder = temp
            End If

            ' The flag is saved here because RemoveSpeaker in the loop clears it when it meets the
            ' current speaker, and Clear empties the list.
            Dim BOOL = IsSomeoneSpeaking
            If deleteSpeakersNotInList Then mUnfilteredSpeakers.Clear()

            ' Adding in reverse to the front leaves newOrder's order at the head of the list.
            ' Speakers not in newOrder stay behind them unless the list was cleared.
            For Each speaker As EBSpeakerInQueue In newOrder.Reverse
                RemoveSpeaker(speaker)
                mUnfilteredSpeakers.AddFirst(speaker)
            Next
            IsSomeoneSpeaking = BOOL
        End Sub

        Private Function GetSpeaker(name As String) As EBSpeakerInQueue
            ' Only visible speakers are searched, so Contains is False for a user queued under
            ' another minutes item.
            Return Speakers.FirstOrDefault(Function(S As EBSpeakerInQueue) As Boolean
                                               Return S.UserName = name
                                           End Function)
        End Function

        ''' <summary>
        ''' Initializes a new instance of the EBSpeakerQueue class using the specified client as a data source
        ''' for the minutes item that the speaker queue is associated with
        ''' </summary>
        ''' <param name="currentItemProvider">Gives the speaker queue access to which minutes item is current so it only shows appropriate speakers</param>
        Public Sub New(currentItemProvider As IEBCurrentItemProvider)
            MyClass.mCurrentItemProvider = currentItemProvider
        End Sub

        ''' <summary>
        ''' Initializes a new instance of the EBSpeakerQueue class
        ''' </summary>
        Public Sub New()

        End Sub

        Public Sub SetClient(client As IEBCurrentItemProvider)
            Me.mCurrentItemProvider = client
        End Sub

        ''' <summary>
        ''' Determines if a given user is contained in the speaker queue
        ''' </summary>
        ''' <param name="user">The user to see if it is contained in the queue</param>
        Public Function Contains(user As String) As Boolean
            Return GetSpeaker(user) IsNot Nothing
        End Function

        ''' <summary>
        ''' Gets the count of speakers in the unfiltered speaker list
        ''' </summary>
        Public ReadOnly Property UnfilteredSpeakerCount As Integer
            Get
                Return mUnfilteredSpeakers.Count
            End Get
        End Property

        Public Function GetUnfilteredSpeakers() As IEnumerable(Of EBSpeakerInQueue)
            Return mUnfilteredSpeakers
        End Function

        Public Function GetFilteredOutSpeakers() As IEnumerable(Of EBSpeakerInQueue)
            Return From s In mUnfilteredSpeakers Where Not ShouldShowSpeaker(s)
        End Function

        ''' <summary>
        ''' Gets a message describing how many people are waiting for a turn to speak
        ''' </summary>
        ''' <returns>A message along the lines of "1 board member and 3 citizens are waiting to speak" or string.empty if no one is waiting to speak</returns>
        Public Function GetWaitingToSpeakMessage() As String
            If Speakers.Count = 0 Then
                Return String.Empty
            End If

            ' For example, 1 board member and 3 citizens give "One Board Member and 3 Citizens are
            ' waiting to speak".
            Dim citizens = Speakers.Count(Function(s) s.IsBoardMember = False)
            Dim bms = Speakers.Count(Function(s) s.IsBoardMember = True)
            Dim sb As New System.Text.StringBuilder
            sb.Append(GetWaitingToSpeakMessage(bms, "Board Member"))
            If citizens > 0 AndAlso bms > 0 Then
                sb.Append(" and ")
            End If
            sb.Append(GetWaitingToSpeakMessage(citizens, "Citizen"))
            ' The verb follows the total visible count, not either group alone.
            If Speakers.Count > 1 Then
                sb.Append(" are waiting to speak")
            Else
                sb.Append(" is waiting to speak")
            End If
            Return sb.ToString
        End Function

        Private Function GetWaitingToSpeakMessage(count As Integer, citizenOrBoardMember As String) As String
            Select Case count
                Case 0
                    Return ""
                Case 1
                    Return "One " & citizenOrBoardMember
                Case Else
                    Return count & " " & citizenOrBoardMember & "s"
            End Select
        End Function

        Public Overrides Function ToString() As String
            ' Each speaker in the full list goes on its own line as name@itemID.
            Return mUnfilteredSpeakers.Select(Function(x) x.UserName & "@" & x.MinutesItemID).StringJoin(vbCrLf)
        End Function
    End Class
End Namespace
