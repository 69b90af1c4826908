Option Compare Text

Imports EBoardroom
Imports EBoardroom.Communication
Imports EBoardroom.Messages

Partial Public Class EBServer

	''' <summary>
	''' What a connection gets once its login is accepted: the meeting, the files it may request,
	''' the agenda outline and current items, attendance, the timer, the vote state (any vote in
	''' progress) and the votes so far, the speaker queue and the video address; then every
	''' connection gets the new list of users online. The version info comes last, as it asks the
	''' MinuteTraq server.
	''' </summary>
	Private Sub SendStartupData(ByVal oConnection As IConnection)
		SendMeetingInfo(oConnection)
		SendFileList(oConnection)

		If mOutline IsNot Nothing Then oConnection.EnqueueMessage(EBMessageType.Outline, mOutline)
		oConnection.EnqueueMessage(EBMessageType.AgendaCurrentItemsUpdate, mCurrentItems)
		oConnection.EnqueueMessage(EBMessageType.Attendance, mUsers)
		oConnection.EnqueueMessage(EBMessageType.TimerInfo, moTimer)

		' The vote state goes first: a client reads the history against the vote it holds.
		mVoteInfo.FillNoVotes(mUsers)
		oConnection.EnqueueMessage(EBMessageType.VoteInfo, mVoteInfo)
		SyncLock mVoteHistoryLock
			If mVoteHistory IsNot Nothing Then oConnection.EnqueueMessage(EBMessageType.VoteHistory, mVoteHistory)
		End SyncLock

		oConnection.EnqueueMessage(EBMessageType.SpeakerQueue, SpeakerQueue)
		If mVideoURL IsNot Nothing Then oConnection.EnqueueMessage(EBMessageType.VideoURLUpdate, mVideoURL)

		SendUsersOnline()
		SendClientVersionInfo(oConnection)
	End Sub

End Class
