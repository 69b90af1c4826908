' Unwraps a MessageWrapper's body into typed messages, or into domain objects filled through
' ITransferable.FromDTO. When the wrapper is missing, has no body, or the cast fails, the caller's
' default is used. The TryGet helpers choose the message type for each domain object and may add a
' step after mapping, such as stamping the client update time on vote info or syncing a timer's
' local time. Overloads differ on a miss: the first TryMap passes the default through
' CreateOrReturn, while the others return it as given.
Option Explicit On
Option Strict On

Imports EBoardroom.Logic
Imports EBoardroom.Messages
Imports M2Common.Model.Cache
Imports M2Common.DB_1_0
Imports M2Common.Model
Imports M2Common.Logic

Namespace Mapping
''' <summary>
''' This file should contain examples of how to convert from a messagewrapper to EBoardroom
''' objects.
''' </summary>
''' <remarks></remarks>

Public Module MessageWrapperMapper
	Public Function TryGetVoteInfo(ByVal message As MessageWrapper, Optional ByVal defaultValue As EBVoteInfo = Nothing,
	  Optional ByVal setClientUpdatedTime As Boolean = False) As EBVoteInfo
		Dim setter As Action(Of EBVoteInfo) = Nothing
		' setter stays Nothing unless requested, and the mapping overload skips a null callback.
		If setClientUpdatedTime Then
			setter = Sub(v) v.LastUpdatedClient = Date.Now()
		End If
		Return TryMap(Of VoteInfoMessage, EBVoteInfo)(message, defaultValue, setter)
	End Function

	Public Function TryGetTimer(ByVal message As MessageWrapper, Optional ByVal defaultValue As EBTimerInfo = Nothing) As EBTimerInfo
		' SyncLocalTime(False) runs only on a timer newly built from the message, never on the
		' default.
		Return TryMap(Of TimerMessage, EBTimerInfo)(message, defaultValue, Sub(t) t.SyncLocalTime(False))
	End Function

	Public Function TryGetAttendanceInfo(ByVal message As MessageWrapper, ByVal defaultValue As EBUsersCollection) As EBUsersCollection
		Return TryMap(Of UsersMessage, EBUsersCollection)(message, defaultValue)
	End Function

	Public Function TryGetUserNotes(ByVal message As MessageWrapper, ByVal defaultValue As EBUserNotesCollection) As EBUserNotesCollection
		Return TryMap(Of UserNotesMessage, EBUserNotesCollection)(message, defaultValue)
	End Function

	Public Function TryGetVoteHistory(ByVal message As MessageWrapper, ByVal defaultValue As EBVoteInfoCollection) As EBVoteInfoCollection
		Return TryMap(Of VoteHistoryMessage, EBVoteInfoCollection)(message, defaultValue)
	End Function

	''' <summary>
	''' Any miss (no wrapper, no body, or a body of another type) goes through CreateOrReturn with
	''' the default and allowReturnNull.
	''' </summary>
	Public Function TryMap(Of T As {New, Class, IEBoardroomMessage})(ByVal message As MessageWrapper, Optional ByVal defaultValue As T = Nothing, Optional ByVal allowReturnNull As Boolean = False) As T
		If message Is Nothing Then Return M2Common.Util.CreateOrReturn(Of T)(defaultValue, allowReturnNull)
		If message.MessageBody Is Nothing Then Return M2Common.Util.CreateOrReturn(Of T)(defaultValue, allowReturnNull)
		Dim response = TryCast(message.MessageBody, T)
		Return If(response Is Nothing, M2Common.Util.CreateOrReturn(Of T)(defaultValue, allowReturnNull), response)
	End Function


	''' <summary>
	''' Unlike TryMap, every miss here returns defaultValue unchanged, which may be Nothing.
	''' </summary>
	Public Function TryMap2(Of T As {Class, IEBoardroomMessage})(ByVal message As MessageWrapper, ByVal defaultValue As T) As T
		If message Is Nothing Then Return defaultValue
		If message.MessageBody Is Nothing Then Return defaultValue
		Dim response = TryCast(message.MessageBody, T)
		Return If(response Is Nothing, defaultValue, response)
	End Function

	''' <summary>
	''' Casts a bare message straight to TResult, with no wrapper involved.
	''' </summary>
	Public Function TryMap(Of TResult As {Class})(ByVal source As IEBoardroomMessage, ByVal defaultValue As TResult) As TResult
		If source Is Nothing Then Return defaultValue
		Dim result = TryCast(source, TResult)
		If result Is Nothing Then Return defaultValue
		Return result
	End Function


	Public Function TryMap(Of TSource As {Class, IEBoardroomMessage}, TResult As {ITransferable(Of TSource), New})(ByVal source As MessageWrapper, ByVal defaultValue As TResult, Optional ByVal onMap As Action(Of TResult) = Nothing) As TResult
		If source Is Nothing Then Return defaultValue
		' Delegates to the body overload, so a null body also yields defaultValue.
		Return TryMap(Of TSource, TResult)(source.MessageBody, defaultValue, onMap)
	End Function


	Public Function TryMap(Of TSource As {Class, IEBoardroomMessage}, TResult As {ITransferable(Of TSource), New})(ByVal source As IEBoardroomMessage, ByVal defaultValue As TResult, Optional ByVal onMap As Action(Of TResult) = Nothing) As TResult
		If source Is Nothing Then Return defaultValue
		Dim casted = TryCast(source, TSource)
		If casted Is Nothing Then Return defaultValue

		' A fresh TResult is filled from the message each time, so defaultValue is never modified
		' and onMap sees only the new object.
		Dim result As TResult = New TResult
		result.FromDTO(casted)
		If result IsNot Nothing AndAlso onMap IsNot Nothing Then
			onMap(result)
		End If
		Return result
	End Function

	''' <summary>
	''' Extracts a single value from a body, such as agenda item IDs. fnMap runs only when the body
	''' casts to TSource.
	''' </summary>
	Friend Function TryMap(Of TSource As {Class, IEBoardroomMessage}, TResult)(ByVal message As MessageWrapper, ByVal defaultValue As TResult, ByVal fnMap As Func(Of TSource, TResult)) As TResult
		Dim response = TryCast(message.MessageBody, TSource)
		If response Is Nothing Then Return defaultValue
		Return fnMap(response)
	End Function
End Module
End Namespace
