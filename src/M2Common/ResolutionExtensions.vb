' Reads and writes three security settings on legislative file type rows, builds display strings
' for resolutions, and maps file type rows to the DocumentType abstraction. The getters go through
' FieldValueSafe, so a table without the column reads as 0. The setters index the column directly,
' so the column must exist. Meeting labels depend only on the numeric range of the resolution
' status.
Imports M2Common.Util
Imports M2Common.Model.Abstraction
Imports M2Common.Model.Logic
Imports LM.Auth.Models

Public Module ResolutionExtensions
	<Runtime.CompilerServices.Extension()>
	Public Function GetResBodySecurity(fileType As LegiFileTypeRow) As LegiFileSecurity
		' The setting is read as a Byte and widened to LegiFileSecurity. It is 0 when the column
		' is absent or null, or the row is detached.
		Return fileType.FieldValueSafe(Of Byte)("ResBodySecurity", 0)
	End Function
	<Runtime.CompilerServices.Extension()>
	Public Function GetResDiscussionSecurity(fileType As LegiFileTypeRow) As LegiFileSecurity
		Return fileType.FieldValueSafe(Of Byte)("ResDiscussionSecurity", 0)
	End Function
	<Runtime.CompilerServices.Extension()>
	Public Function GetResCommentsSecurity(fileType As LegiFileTypeRow) As LegiFileSecurity
		Return fileType.FieldValueSafe(Of Byte)("ResCommentsSecurity", 0)
	End Function

	<Runtime.CompilerServices.Extension()>
	Public Sub SetResBodySecurity(fileType As LegiFileTypeRow, value As LegiFileSecurity)
		fileType("ResBodySecurity") = value
	End Sub
	<Runtime.CompilerServices.Extension()>
	Public Sub SetResCommentsSecurity(fileType As LegiFileTypeRow, value As LegiFileSecurity)
		fileType("ResCommentsSecurity") = value
	End Sub
	<Runtime.CompilerServices.Extension()>
	Public Sub SetResDiscussionSecurity(fileType As LegiFileTypeRow, value As LegiFileSecurity)
		fileType("ResDiscussionSecurity") = value
	End Sub

	<System.Runtime.CompilerServices.Extension()> Function GetNumTitle(oRes As ResolutionRow) As String
		Return GetDB(oRes).Util.GetResolutionNumTitle(oRes, True, False, True)
	End Function
	<System.Runtime.CompilerServices.Extension()> Function GetTypeAndNum(oRes As ResolutionRow) As String
		Return GetDB(oRes).Util.GetResolutionTypeAndNum(oRes, False)
	End Function
	<Runtime.CompilerServices.Extension()>
	Public Function GetMeetingLabelName(oRes As ResolutionRow) As String
		' Casts the row's status to ResolutionStatus and uses the status overload below.
		Return GetMeetingLabelName(CType(oRes.ResolutionStatusID, ResolutionStatus))
	End Function
	<Runtime.CompilerServices.Extension()>
	Public Function GetMeetingLabelName(iStatus As ResolutionStatus) As String
		' Abandoned is tested before the ranges, so it always gives Target Meeting whatever its
		' number. Otherwise, below 50 gives Target, 50 to 99 gives Scheduled, and 100 and up gives
		' Final; for example, status 60 gives Scheduled Meeting.
		If iStatus < 50 OrElse iStatus = ResolutionStatus.Abandoned Then
			Return "Target Meeting"
		ElseIf iStatus < 100 Then
			Return "Scheduled Meeting"
		Else
			Return "Final Meeting"
		End If
	End Function
	<System.Runtime.CompilerServices.Extension()>
	Public Function ToAbstraction(oRow As LegiFileTypeRow) As DocumentType
		' Only the name and the ID are copied into the abstraction.
		Return New DocumentType With {.Name = oRow.LegiFileTypeName, .TypeID = oRow.LegiFileTypeID}
	End Function
End Module
