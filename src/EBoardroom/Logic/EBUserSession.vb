' Holds two collections that travel as messages: an attendance list and a set of notes keyed by
' item. EBUsersCollection guards its array with one lock and hands out copied arrays, so callers
' never see it change under them. EBUserNotesCollection finds notes by a UserNoteTag made of an ID
' and a table type, built either from a note entry or from an outline item. Whenever a lookup
' misses, it creates an empty entry.
Imports M2Common
Imports M2Common.Model.Abstraction
Imports M2Common.Util
Imports M2Common.Model.Logic
Imports M2Common.DB_1_0
Imports EBoardroom.Messages
Imports EBoardroom.Mapping

Namespace Logic

    Public Class EBUsersCollection : Implements ITransferable(Of UsersMessage)

        ''' <summary>
        ''' Every read and write of mAttendants takes this lock; Fill and FromDTO replace the whole
        ''' array rather than changing it in place.
        ''' </summary>
        Private mLock As New Object
        Private mAttendants As AttendanceView() = {}

        Public Sub Fill(attendanceRows As DB_1_0.AttendanceRow())
            SyncLock mLock
                mAttendants = attendanceRows.SelectArray(Function(m) m.ToAttendanceView)
            End SyncLock
        End Sub

        Public Function GetAttendants() As IEnumerable(Of AttendanceView)
            SyncLock mLock
                Return mAttendants.ToArray()
            End SyncLock
        End Function

        Public Function GetPresentVoters() As IEnumerable(Of AttendanceView)
            SyncLock mLock
                ' Keeps only voters whose status UserEBPermissionsViewModule.IsPresentStatus
                ' counts as present, returned as a snapshot array.
                Return mAttendants.Where(Function(o) o.IsVoter AndAlso UserEBPermissionsViewModule.IsPresentStatus(o.AttendanceStatus)).ToArray()
            End SyncLock
        End Function

        Public Function GetAttendant(UserID As Integer) As AttendanceView
            SyncLock mLock
                ' No match gives the default value, which is Nothing for a reference type.
                Return mAttendants.FirstOrDefault(Function(o) o.UserID = UserID)
            End SyncLock
        End Function

        Public Function GetAttendant(UserName As String) As AttendanceView
            SyncLock mLock
                Return mAttendants.FirstOrDefault(Function(o) o.UserName = UserName)
            End SyncLock
        End Function

#Region " ITransferable(Of UsersMessage) Implementation "
        Public Function ToDTO() As UsersMessage Implements ITransferable(Of UsersMessage).ToDTO
            SyncLock mLock
                Return New UsersMessage() With {
                    .Attendance = mAttendants?.ToArray()
                }
            End SyncLock
        End Function

        Public Sub FromDTO(message As UsersMessage) Implements ITransferable(Of UsersMessage).FromDTO
            SyncLock mLock
                ' A message without Attendance leaves the array as Nothing, and ToDTO passes that
                ' on the same way through the ?. operator.
                mAttendants = message.Attendance?.ToArray()
            End SyncLock
        End Sub

#End Region

    End Class

    Public Class UserNoteTag
        Public ID As Long
        Public TableType As M2Table

        ''' <summary>
        ''' Two tags are equal only when both ID and TableType match; GetItemByTag relies on this to
        ''' find an entry.
        ''' </summary>
        Public Overrides Function Equals(obj As Object) As Boolean
            Dim other = TryCast(obj, UserNoteTag)
            Return (other IsNot Nothing AndAlso other.ID = ID AndAlso other.TableType = TableType)
        End Function
    End Class

    Public Class EBUserNotesCollection : Implements ITransferable(Of UserNotesMessage)

        Private mItems As New List(Of UserNoteEntry)()

        Public ReadOnly Property Items As UserNoteEntry()
            Get
                Return mItems.ToArray()
            End Get
        End Property

        Public Function GetTextByTag(tag As UserNoteTag) As String
            Dim item = GetItemByTag(tag)
            Return If(item Is Nothing, String.Empty, item.Comment)
        End Function

        Public Function GetItemByTag(tag As UserNoteTag) As UserNoteEntry
            ' A miss adds a new blank entry for the tag, so even GetTextByTag grows the list, and
            ' SetTextByTag works as an insert-or-update.
            Dim item = mItems.FirstOrDefault(Function(m) GetStickyNoteTag(m).Equals(tag))
            If item Is Nothing Then
                item = New UserNoteEntry() With {
                    .ItemID = tag.ID,
                    .ItemTable = tag.TableType
                }
                mItems.Add(item)
            End If
            Return item
        End Function

        Public Sub SetTextByTag(tag As UserNoteTag, text As String)
            GetItemByTag(tag).Comment = text
        End Sub

        ''' <summary>
        ''' Maps an outline item's ChildID and ChildType into a tag so the note for that outline
        ''' node can be found; Nothing in gives Nothing out.
        ''' </summary>
        Public Function GetStickyNoteTag(item As OutlineItem) As UserNoteTag
            Return If(item Is Nothing, Nothing, New UserNoteTag() With {
                .ID = item.ChildID,
              .TableType = item.ChildType
            })
        End Function

        Private Function GetStickyNoteTag(item As UserNoteEntry) As UserNoteTag
            Return If(item Is Nothing, Nothing, New UserNoteTag() With {
                .ID = item.ItemID,
              .TableType = item.ItemTable
            })
        End Function

#Region " ITransferable(Of UserNotesMessage) Implementation "
        Public Function ToDTO() As UserNotesMessage Implements ITransferable(Of UserNotesMessage).ToDTO
            Return New UserNotesMessage() With {
                .Items = mItems.ToArray()
            }
        End Function

        Public Sub FromDTO(message As UserNotesMessage) Implements ITransferable(Of UserNotesMessage).FromDTO
            ' Replaces the list with a copy of the message's entries; the List constructor throws
            ' if Items is Nothing.
            mItems = New List(Of UserNoteEntry)(message.Items)
        End Sub
#End Region

    End Class

End Namespace
