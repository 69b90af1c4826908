' Adapts a minutes-item row to the outline-item interface, reading and writing every value
' straight on the wrapped row, with null columns surfacing as Nothing or empty nullables and
' Nothing written back as a null column. The linked child entity is resolved from the first set
' foreign-key column and cached in the wrapper. Parent builds fresh wrappers from the row's parent
' relation. Children goes through the module's form registry, keyed by the dataset, and asks that
' form's outline for items under this ID. So SetForm must run for a dataset before Children or
' GetForm is used with it, or the dictionary lookup throws.
Option Compare Text
Option Explicit On

Imports M2Common
Imports MinuteTraqMisc

Public Class MinutesItemWrapper : Implements MinuteTraqMisc.IOutlineItem
    ''' <summary>
    ''' The row behind every property; only mChild holds state of its own.
    ''' </summary>
    Private mDataRow As M2Common.DB_1_0.MinutesItemRow
    ''' <summary>
    ''' Filled by the first Child get that finds an ID column, or by the Child setter; once filled
    ''' it is returned as-is without rereading the row's ID columns.
    ''' </summary>
    Private mChild As MinuteTraqMisc.INamedItem

    Public ReadOnly Property DataRow() As M2Common.DB_1_0.MinutesItemRow
        Get
            Return mDataRow
        End Get
    End Property

    Public Sub New(ByVal item As M2Common.DB_1_0.MinutesItemRow)
        mDataRow = item
    End Sub

    Public ReadOnly Property ID() As Long Implements MinuteTraqMisc.IOutlineItem.ID
        Get
            Return mDataRow.FieldValueSafe(Of Long)("MinutesItemID")
        End Get
    End Property

    Public ReadOnly Property ItemType() As MinuteTraqMisc.Enums.MinutesItemType Implements MinuteTraqMisc.IOutlineItem.ItemType
        Get
            ' Plain cast with no range check, so an unknown type ID yields an enum value with no
            ' named member.
            Return CType(mDataRow.MinutesItemTypeID, MinuteTraqMisc.Enums.MinutesItemType)
        End Get
    End Property

    Public Property OverrideTitle() As String Implements MinuteTraqMisc.IOutlineItem.OverrideTitle
        Get
            ' Null Title maps to Nothing and the setter maps Nothing back to null, so an empty
            ' string stays distinct from no override.
            If mDataRow.IsTitleNull Then Return Nothing
            Return mDataRow.Title
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mDataRow.SetTitleNull() Else mDataRow.Title = Value
        End Set
    End Property

    Public Property Child() As MinuteTraqMisc.INamedItem Implements MinuteTraqMisc.IOutlineItem.Child
        Get
            ' The Catch only rethrows, so exceptions leave unchanged.
            Try
                If mChild IsNot Nothing Then
                    Return mChild
                End If

                ' The title is built before knowing whether any ID column is set.
                Dim title As String = mDataRow.DS.Util.GetItemTitle(mDataRow, False, True, True)
                ' First non-null column wins, in the order resolution, attachment, communication,
                ' speaker signup, public hearing, accept minutes. A row with both AttachmentID and
                ' SpeakerSignupID set yields an Attachment child. With none set, the getter
                ' returns Nothing and the next call tries again.
                If Not mDataRow.IsResolutionIDNull Then
                    mChild = New MinuteTraqMisc.GenericNamedEntity(mDataRow.ResolutionID, MinuteTraqMisc.Enums.M2Table.Resolution, title)
                ElseIf Not mDataRow.IsAttachmentIDNull Then
                    mChild = New MinuteTraqMisc.GenericNamedEntity(mDataRow.AttachmentID, MinuteTraqMisc.Enums.M2Table.Attachment, title)
                ElseIf Not mDataRow.IsCommunicationIDNull Then
                    mChild = New MinuteTraqMisc.GenericNamedEntity(mDataRow.CommunicationID, MinuteTraqMisc.Enums.M2Table.Communication, title)
                ElseIf Not mDataRow.IsSpeakerSignupIDNull Then
                    mChild = New MinuteTraqMisc.GenericNamedEntity(mDataRow.SpeakerSignupID, MinuteTraqMisc.Enums.M2Table.SpeakerSignup, title)
                ElseIf Not mDataRow.IsPublicHearingIDNull Then
                    mChild = New MinuteTraqMisc.GenericNamedEntity(mDataRow.PublicHearingID, MinuteTraqMisc.Enums.M2Table.PublicHearing, title)
                ElseIf Not mDataRow.IsAcceptMinutesIDNull Then
                    mChild = New MinuteTraqMisc.GenericNamedEntity(mDataRow.AcceptMinutesID, MinuteTraqMisc.Enums.M2Table.AcceptMinutes, title)
                End If

                Return mChild
            Catch ex As Exception
                Throw
            End Try
        End Get
        Set(ByVal Value As MinuteTraqMisc.INamedItem)
            ' A Nothing value fails here with a NullReferenceException. Any type other than
            ' speaker signup throws before the row or the cache changes.
            Select Case Value.TableType()
                Case MinuteTraqMisc.Enums.M2Table.SpeakerSignup
                    ' The other ID columns are cleared because the getter checks them first; a
                    ' leftover ResolutionID would otherwise outrank the new speaker signup.
                    mDataRow.SetResolutionIDNull()
                    mDataRow.SetAttachmentIDNull()
                    mDataRow.SetCommunicationIDNull()
                    mDataRow.SetPublicHearingIDNull()
                    mDataRow.SetAcceptMinutesIDNull()
                    mDataRow.SpeakerSignupID = M2Common.CommonUtil.CommonUtilMod.ToInt(Value.ID)

                Case Else
                    Throw New NotImplementedException()
            End Select

            ' Caches the caller's object, so later gets return it rather than a rebuilt entity
            ' with a computed title.
            mChild = Value
        End Set
    End Property

    Public ReadOnly Property SupportedTableTypes() As MinuteTraqMisc.Enums.M2Table() Implements MinuteTraqMisc.IOutlineItem.SupportedTableTypes
        Get
            ' Each table value is cast by its number, so a member maps to the member with the same
            ' underlying value in the other enum.
            Return M2Common.Util.SelectArray(Of M2Common.M2Table, MinuteTraqMisc.Enums.M2Table)(mDataRow.SupportedTableTypes, Function(t As M2Common.M2Table) CType(t, MinuteTraqMisc.Enums.M2Table))
        End Get
    End Property

    Public Property SpeakerSignupPolicy As MinuteTraqMisc.Enums.SpeakerSignupPolicy? Implements MinuteTraqMisc.IOutlineItem.SpeakerSignupPolicy
        Get
            Return MinuteTraqMisc.FieldsWithoutSchema.GetSpeakerSignupPolicy(mDataRow)
        End Get
        Set(value As MinuteTraqMisc.Enums.SpeakerSignupPolicy?)
            MinuteTraqMisc.FieldsWithoutSchema.SetSpeakerSignupPolicy(mDataRow, value)
        End Set
    End Property

    Public Property IsSpeakerSignupDefault As Boolean Implements MinuteTraqMisc.IOutlineItem.IsSpeakerSignupDefault
        Get
            Return MinuteTraqMisc.FieldsWithoutSchema.GetIsSpeakerSignupDefault(mDataRow)
        End Get
        Set(value As Boolean)
            MinuteTraqMisc.FieldsWithoutSchema.SetIsSpeakerSignupDefault(mDataRow, value)
        End Set
    End Property

    ''' <summary>
    ''' The getter goes through GetItemTitle, but the setter writes Title directly, so a value read
    ''' back need not match the one written.
    ''' </summary>
    Public Property Name() As String Implements MinuteTraqMisc.IOutlineItem.Name
        Get
            Return Me.GetItemTitle()
        End Get
        Set(ByVal Value As String)
            mDataRow.Title = Value
        End Set
    End Property

    Public ReadOnly Property TableType() As MinuteTraqMisc.Enums.M2Table Implements MinuteTraqMisc.IOutlineItem.TableType
        Get
            ' Constant; Equals relies on it to tell minutes items from other outline items with
            ' the same ID.
            Return MinuteTraqMisc.Enums.M2Table.MinutesItem
        End Get
    End Property

    Public Property GlobalSortOrder() As Short Implements MinuteTraqMisc.IOutlineItem.GlobalSortOrder
        Get
            Return mDataRow.Sort
        End Get
        Set(ByVal Value As Short)
            ' Writes only when the value differs, so an unchanged sort leaves the row untouched.
            If mDataRow.Sort <> Value Then mDataRow.Sort = Value
        End Set
    End Property

    Public Property RelativeSortOrder() As Short Implements MinuteTraqMisc.IOutlineItem.RelativeSortOrder
        Get
            Return mDataRow.ItemNum
        End Get
        Set(ByVal Value As Short)
            If mDataRow.ItemNum <> Value Then mDataRow.ItemNum = Value
        End Set
    End Property

    Public Property Parent() As MinuteTraqMisc.IOutlineItem Implements MinuteTraqMisc.IOutlineItem.Parent
        Get
            ' An item with no parent item reports a wrapper of its minutes row as root, so this
            ' getter does not return Nothing. Each call builds a new wrapper, so compare results
            ' with Equals, not by reference.
            If mDataRow.MinutesItemRowParent Is Nothing Then Return New MinutesRootWrapper(mDataRow.MinutesRow)
            Return New MinutesItemWrapper(mDataRow.MinutesItemRowParent)
        End Get
        Set(ByVal Value As MinuteTraqMisc.IOutlineItem)
            ' Nothing and an ID of 0 both make the item top-level by nulling ParentItemID. For
            ' example, a parent with ID 0 gives a null column.
            If Value Is Nothing OrElse Value.ID = 0 Then
                If Not mDataRow.IsParentItemIDNull Then mDataRow.SetParentItemIDNull()
            ElseIf mDataRow.IsParentItemIDNull OrElse mDataRow.ParentItemID <> Value.ID Then
                mDataRow.ParentItemID = Value.ID
            End If
        End Set
    End Property

    Public Property Duration() As Integer? Implements MinuteTraqMisc.IOutlineItem.Duration
        Get
            ' New Integer? is an empty nullable, the counterpart of the null column.
            If mDataRow.IsDurationNull Then Return New Integer?
            Return mDataRow.Duration
        End Get
        Set(ByVal value As Integer?)
            If value.HasValue Then
                mDataRow.Duration = value.Value
            Else
                mDataRow.SetDurationNull()
            End If
        End Set
    End Property

    Public Property StartTime() As DateTime? Implements MinuteTraqMisc.IOutlineItem.StartTime
        Get
            If mDataRow.IsStartNull Then Return New DateTime?
            Return mDataRow.Start
        End Get
        Set(ByVal Value As DateTime?)
            If Value.HasValue Then
                mDataRow.Start = Value.Value
            Else
                mDataRow.SetStartNull()
            End If
        End Set
    End Property

    Public Property MediaPosition() As Decimal? Implements MinuteTraqMisc.IOutlineItem.MediaPosition
        Get
            If mDataRow.IsMediaPositionNull Then Return New Decimal?
            Return mDataRow.MediaPosition
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue Then
                mDataRow.MediaPosition = Value.Value
            Else
                mDataRow.SetMediaPositionNull()
            End If
        End Set
    End Property

    Public ReadOnly Property FormatInfo() As MinuteTraqMisc.OutlineFormatInfo Implements MinuteTraqMisc.IOutlineItem.FormatInfo
        Get
            Return New MinuteTraqMisc.OutlineFormatInfo(mDataRow)
        End Get
    End Property

    Public ReadOnly Property Children() As IEnumerable(Of MinuteTraqMisc.IOutlineItem) Implements MinuteTraqMisc.IOutlineItem.Children
        Get
            ' The minutes row is looked up through the dataset rather than a relation. DirectCast
            ' throws if the row's DS is not a DB_1_0.
            Dim minutesID As Integer = mDataRow.FieldValueSafe(Of Integer)("MinutesID")

            Dim minutes As M2Common.DB_1_0.MinutesRow = DirectCast(mDataRow.DS, M2Common.DB_1_0).Minutes.FindByMinutesID(minutesID)
            ' A missing minutes row gives an empty sequence instead of reaching the form registry.
            If minutes Is Nothing Then
                Return New MinuteTraqMisc.IOutlineItem() {}
            End If

            ' Throws KeyNotFoundException if no form was registered for this dataset.
            Dim form As IFormWithOutline = AgendaItemWrapperUtil.GetForm(minutes)
            Return form.GetTreeOutlineItems().FindByParentID(ID)
        End Get
    End Property

    Public Sub AddChild(ByVal child As MinuteTraqMisc.IOutlineItem) Implements MinuteTraqMisc.IOutlineItem.AddChild
        ' Only Agenda and RollCall children are reparented; other types are ignored silently. The
        ' parent is set only when the child is not already under this item's ID.
        If child.ItemType = MinuteTraqMisc.Enums.MinutesItemType.Agenda OrElse child.ItemType = MinuteTraqMisc.Enums.MinutesItemType.RollCall Then
            If child.Parent Is Nothing OrElse child.Parent.ID <> ID Then child.Parent = Me
        End If
    End Sub

    Public Sub RemoveChild(ByVal child As MinuteTraqMisc.IOutlineItem) Implements MinuteTraqMisc.IOutlineItem.RemoveChild
        If child.ItemType = MinuteTraqMisc.Enums.MinutesItemType.Agenda OrElse child.ItemType = MinuteTraqMisc.Enums.MinutesItemType.RollCall Then
            ' Does not check that the child currently sits under this item before detaching it.
            child.Parent = Nothing
        End If
    End Sub

    Public Sub Remove() Implements MinuteTraqMisc.IOutlineItem.Remove
        ' DataRow.Delete detaches a newly added row and marks any other row Deleted; WasRemoved
        ' reports both states.
        mDataRow.Delete()
    End Sub

    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        ' Accepts either a raw row, compared by ID alone, or an outline item, which must also
        ' match TableType. An agenda item with the same number is therefore not equal.
        Dim dataRow As M2Common.DB_1_0.MinutesItemRow = TryCast(obj, M2Common.DB_1_0.MinutesItemRow)
        If dataRow IsNot Nothing Then
            Return dataRow.ID = ID
        Else
            Dim ent As MinuteTraqMisc.IOutlineItem = TryCast(obj, MinuteTraqMisc.IOutlineItem)
            If ent IsNot Nothing Then
                Return (ent.ID = ID AndAlso ent.TableType = TableType)
            Else
                Return False
            End If
        End If
    End Function

    Public ReadOnly Property WasRemoved() As Boolean Implements MinuteTraqMisc.IOutlineItem.WasRemoved
        Get
            ' A wrapper with no row counts as removed.
            If mDataRow Is Nothing Then
                Return True
            Else
                Return (mDataRow.RowState = DataRowState.Detached OrElse mDataRow.RowState = DataRowState.Deleted)
            End If
        End Get
    End Property

    Public Property ClerkComments As MinuteTraqMisc.DataFile Implements MinuteTraqMisc.IOutlineItem.ClerkComments
        Get
            ' Always returns a new DataFile, even when all three columns are null, so absence
            ' shows as unset fields, not Nothing.
            Dim returnValue As New MinuteTraqMisc.DataFile()
            If Not mDataRow.IsFileFormatNull Then returnValue.Format = mDataRow.FileFormat
            If Not mDataRow.IsFileUpdatedNull Then returnValue.Updated = mDataRow.FileUpdated
            If Not mDataRow.IsFileDataNull Then returnValue.FileDataForLegacyUse = mDataRow.FileData
            Return returnValue
        End Get
        Set(value As MinuteTraqMisc.DataFile)
            ' Nothing clears all three columns together.
            If value Is Nothing Then
                mDataRow.SetFileFormatNull()
                mDataRow.SetFileUpdatedNull()
                mDataRow.SetFileDataNull()
            Else
                ' Format is written only when it changes. Updated is read through .Value, so it
                ' must be set on any DataFile assigned here.
                If mDataRow.IsFileFormatNull OrElse mDataRow.FileFormat <> value.Format Then mDataRow.FileFormat = value.Format
                mDataRow.FileUpdated = value.Updated.Value
                mDataRow.FileData = value.FileDataForLegacyUse
            End If
        End Set
    End Property

    Public ReadOnly Property ClerkCommentsDataFileType As MinuteTraqMisc.Enums.DataFileType Implements MinuteTraqMisc.IOutlineItem.ClerkCommentsDataFileType
        Get
            Return MinuteTraqMisc.Enums.DataFileType.MinutesItemClerkApproval
        End Get
    End Property

    Public Overrides Function ToString() As String
        Dim returnValue As String = Name
        ' With an empty name, falls back to item type and ChildID. The relative sort order is
        ' always appended: Name "Budget" with ItemNum 3 gives "Budget (3)".
        If M2Common.Util.IsNullOrEmpty(returnValue) Then returnValue = Me.ItemType.ToString & " " & Me.ChildID
        Return returnValue & " (" & Me.RelativeSortOrder & ")"
    End Function

    Public Sub SetContinousNumbering(value As Boolean) Implements MinuteTraqMisc.IOutlineItem.SetContinousNumbering
        Me.DataRow.ContinuousNumbering = value
    End Sub

    Public Sub SetDoNotNumber(value As Boolean) Implements MinuteTraqMisc.IOutlineItem.SetDoNotNumber
        mDataRow.DoNotNumber = value
    End Sub

    ''' <summary>Default leaves the row's own format unset, so the meeting's format applies.</summary>
    Public Sub SetOutlineFormat(value As MinuteTraqMisc.Enums.OutlineFormat) Implements MinuteTraqMisc.IOutlineItem.SetOutlineFormat
        ' Default and NotSpecified both store null. Any other value is stored as its byte, and
        ' CByte throws OverflowException outside 0–255.
        If value = MinuteTraqMisc.Enums.OutlineFormat.Default OrElse value = MinuteTraqMisc.Enums.OutlineFormat.NotSpecified Then mDataRow.SetOutlineFormatIDNull() Else mDataRow.OutlineFormatID = CByte(value)
    End Sub

End Class


Public Module AgendaItemWrapperUtil

    ''' <summary>
    ''' Keyed by the string of the dataset's GetHashCode. The agenda and minutes overloads share
    ''' this dictionary, so rows of one dataset map to a single form, and the last SetForm for that
    ''' dataset wins.
    ''' </summary>
    Private mForms As New Dictionary(Of String, IFormWithOutline)

    Public Function MinutesItemID(ByVal item As MinuteTraqMisc.IOutlineItem) As Long
        ' Return Nothing in a Long function yields 0, so non-minutes items report 0.
        If item.TableType = MinuteTraqMisc.Enums.M2Table.MinutesItem Then
            Return item.ID
        Else
            Return Nothing
        End If
    End Function

    Public Function ResolutionID(ByVal item As MinuteTraqMisc.IOutlineItem) As Integer
        ' Same as above: items whose child is not a resolution give 0.
        If item.ChildType() = MinuteTraqMisc.Enums.M2Table.Resolution Then
            Return CInt(item.ChildID)
        Else
            Return Nothing
        End If
    End Function

    Public Function Wrap(ByVal agendaItem As M2Common.DB_1_0.AgendaItemRow) As MinuteTraqMisc.IOutlineItem
        ' Nothing in gives Nothing out instead of a wrapper around no row.
        If agendaItem IsNot Nothing Then
            Return New AgendaItemWrapper(agendaItem)
        Else
            Return Nothing
        End If
    End Function

    Public Function Wrap(ByVal minutesItem As M2Common.DB_1_0.MinutesItemRow) As MinuteTraqMisc.IOutlineItem
        If minutesItem IsNot Nothing Then
            Return New MinutesItemWrapper(minutesItem)
        Else
            Return Nothing
        End If
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function AsAgendaItem(ByVal item As MinuteTraqMisc.IOutlineItem) As M2Common.DB_1_0.AgendaItemRow
        ' TryCast makes any other IOutlineItem implementation give Nothing rather than throw.
        Dim wrapper As AgendaItemWrapper = TryCast(item, AgendaItemWrapper)
        If wrapper IsNot Nothing Then Return wrapper.DataRow
        Return Nothing
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function AsMinutesItem(ByVal item As MinuteTraqMisc.IOutlineItem) As M2Common.DB_1_0.MinutesItemRow
        Dim wrapper As MinutesItemWrapper = TryCast(item, MinutesItemWrapper)
        If wrapper IsNot Nothing Then Return wrapper.DataRow
        Return Nothing
    End Function

    Public Function IsTagIDNull(ByVal item As MinuteTraqMisc.IOutlineItem) As Boolean
        ' Agenda-typed items are unwrapped as agenda rows and every other type as minutes rows. An
        ' item that wraps no row of that kind counts as null.
        If item.TableType = MinuteTraqMisc.Enums.M2Table.AgendaItem Then
            Dim agendaItem As M2Common.DB_1_0.AgendaItemRow = AsAgendaItem(item)
            If agendaItem Is Nothing Then Return True
            Return agendaItem.IsTagIDNull
        Else
            Dim minutesItem As M2Common.DB_1_0.MinutesItemRow = AsMinutesItem(item)
            If minutesItem Is Nothing Then Return True
            Return minutesItem.IsTagIDNull
        End If
    End Function

    Public Function IsFlagStatusIDNull(ByVal item As MinuteTraqMisc.IOutlineItem) As Boolean
        ' Only minutes items carry a flag status; anything else reports null.
        Dim minutesItem As M2Common.DB_1_0.MinutesItemRow = AsMinutesItem(item)
        If minutesItem Is Nothing Then Return True
        Return minutesItem.IsFlagStatusIDNull
    End Function

    Public Function FlagStatusID(ByVal item As MinuteTraqMisc.IOutlineItem) As Byte
        Dim minutesItem As M2Common.DB_1_0.MinutesItemRow = AsMinutesItem(item)
        ' Return Nothing in a Byte function yields 0; use IsFlagStatusIDNull to tell this apart
        ' from a real 0.
        If minutesItem Is Nothing Then Return Nothing
        Return minutesItem.FlagStatusID
    End Function

    Public Function TagID(ByVal item As MinuteTraqMisc.IOutlineItem) As Short
        If item.TableType = MinuteTraqMisc.Enums.M2Table.AgendaItem Then
            Dim agendaItem As M2Common.DB_1_0.AgendaItemRow = AsAgendaItem(item)
            ' Yields 0 for Short when no row is wrapped; IsTagIDNull distinguishes that case.
            If agendaItem Is Nothing Then Return Nothing
            Return agendaItem.TagID
        Else
            Dim minutesItem As M2Common.DB_1_0.MinutesItemRow = AsMinutesItem(item)
            If minutesItem Is Nothing Then Return Nothing
            Return minutesItem.TagID
        End If
    End Function

    Public Sub SetForm(ByVal agenda As M2Common.DB_1_0.AgendaRow, ByVal form As IFormWithOutline)
        Dim key As String = agenda.DS.GetHashCode.ToString
        M2Common.Util.AddOrSet(mForms, key, form)
    End Sub

    Public Function GetForm(ByVal agenda As M2Common.DB_1_0.AgendaRow) As IFormWithOutline
        Dim key As String = agenda.DS.GetHashCode.ToString
        ' Dictionary.Item throws KeyNotFoundException when no form was set for this dataset.
        Return mForms.Item(key)
    End Function

    Public Sub RemoveForm(ByVal agenda As M2Common.DB_1_0.AgendaRow)
        Dim key As String = agenda.DS.GetHashCode.ToString
        ' Removing a key that is not present returns False and does not throw.
        mForms.Remove(key)
    End Sub

    Public Sub SetForm(ByVal Minutes As M2Common.DB_1_0.MinutesRow, ByVal form As IFormWithOutline)
        Dim key As String = Minutes.DS.GetHashCode.ToString
        M2Common.Util.AddOrSet(mForms, key, form)
    End Sub

    Public Function GetForm(ByVal Minutes As M2Common.DB_1_0.MinutesRow) As IFormWithOutline
        Dim key As String = Minutes.DS.GetHashCode.ToString
        Return mForms.Item(key)
    End Function

    Public Sub RemoveForm(ByVal minutes As M2Common.DB_1_0.MinutesRow)
        Dim key As String = minutes.DS.GetHashCode.ToString
        mForms.Remove(key)
    End Sub


End Module
