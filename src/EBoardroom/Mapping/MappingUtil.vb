' Converts model and database data into message and view types: a user note becomes a
' UserNoteEntry, a wrapped message becomes its current agenda item IDs, and an attendance row
' becomes an AttendanceView.
Option Explicit On
Option Strict On

Imports EBoardroom.Messages
Imports M2Common
Imports M2Common.Model
Imports M2Common.Model.Logic
Imports M2Common.DB_1_0

Namespace Mapping

Public Module MappingUtil

	Public Function ToUserNoteEntry(ByVal userNoteDetail As M2Common.Model.Abstraction.UserNoteDetail) As UserNoteEntry
		Return New UserNoteEntry With {
			.ItemID = userNoteDetail.ReferencedItem.ID,
			.ItemTable = userNoteDetail.ReferencedItem.TableType,
			.Comment = userNoteDetail.Text
		}
	End Function

	Public Function TryMapToAgendaItems(ByVal message As MessageWrapper, ByVal defaultValue() As Long) As Long()
		' The result is the body's Items array. A body of any other type yields defaultValue.
		Return MessageWrapperMapper.TryMap(Of AgendaCurrentItemsMessage, Long())(message, defaultValue, Function(m) m.Items)
	End Function

	<System.Runtime.CompilerServices.Extension()>
	Public Function ToAttendanceView(ByVal attendanceRow As AttendanceRow) As AttendanceView
		' A null status column maps to no status (0) rather than failing the cast.
		Dim attendanceState As M2Common.AttendanceStatus = Nothing
		If Not attendanceRow.IsAttendanceStatusIDNull Then attendanceState = Util.Cast(Of M2Common.AttendanceStatus)(attendanceRow.AttendanceStatusID)
		' The user name is read through the row's related UserAccountRow, so the attendance row
		' must be linked to a user account.
		Return New AttendanceView With {
			.UserID = attendanceRow.UserID,
			.AttendanceStatus = attendanceState,
			.IsChairperson = UserEBPermissionsViewModule.IsChairperson(attendanceRow),
			.IsVoter = attendanceRow.Voter,
			.UserName = attendanceRow.UserAccountRow.UserName
		}

	End Function
End Module
End Namespace
