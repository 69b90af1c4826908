' Adapts one AgendaItemRow to the IOutlineItem interface so that outline code can read and edit
' agenda items. Most properties map directly onto row columns, turning null columns into Nothing
' or empty nullables and back again. Navigation is worked out on demand: Parent wraps either the
' parent row or the agenda itself in a new wrapper on every call, and Children looks up the
' agenda's tree and filters it by this item's ID. The Child link is cached after its first read.
' Remove deletes the row first and then recurses into the children it collected beforehand.
Option Compare Text

Imports M2Common.CommonUtil
Imports M2Common.DB_1_0
Imports M2Common.DBExtensions
Imports M2Common.Util
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinutesItemType = MinuteTraqMisc.Enums.MinutesItemType
Imports OutlineFormat = MinuteTraqMisc.Enums.OutlineFormat

Public Class AgendaItemWrapper
    Implements IOutlineItem
    ''' <summary>
    ''' The only state besides the Child cache; every property reads or writes this row directly,
    ''' and no copy of any value is kept.
    ''' </summary>
    Private mDataRow As AgendaItemRow

    Public ReadOnly Property DataRow() As AgendaItemRow
        Get
            Return mDataRow
        End Get
    End Property
#Region "IOutlineItem"
    Public Sub New(ByVal item As AgendaItemRow)
        mDataRow = item
    End Sub
    Public ReadOnly Property ID() As Long Implements IOutlineItem.ID
        Get
            Return mDataRow.FieldValueSafe(Of Long)("AgendaItemID")
        End Get
    End Property
    Public ReadOnly Property ItemType() As MinutesItemType Implements IOutlineItem.ItemType
        Get
            ' CType to an enum does not validate, so a stored ID with no matching member comes
            ' back as an unnamed enum value.
            Return CType(mDataRow.MinutesItemTypeID, MinutesItemType)
        End Get
    End Property
    Public Property OverrideTitle() As String Implements IOutlineItem.OverrideTitle
        Get
            ' A null Title column reads as Nothing, and assigning Nothing clears the column.
            If mDataRow.IsTitleNull Then
                Return Nothing
            Else
                Return mDataRow.Title
            End If
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mDataRow.SetTitleNull()
            Else
                mDataRow.Title = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' The Child link is computed once from the row and then reused. Later direct edits to the
    ''' row's link columns are not seen here, but the setter refreshes it.
    ''' </summary>
    Private mChild As INamedItem
    Public Property Child() As INamedItem Implements IOutlineItem.Child
        Get
            If mChild IsNot Nothing Then Return mChild
            ' The title is computed before any link is checked, so it is computed even when no
            ' link column is set.
            Dim title = mDataRow.DS.Util.GetItemTitle(mDataRow, False, True, True)
            ' The order of the checks sets precedence: if several link columns are filled,
            ' Resolution wins, then Attachment, Communication, SpeakerSignup, PublicHearing and
            ' AcceptMinutes. If none is filled, mChild stays Nothing and is computed again on the
            ' next read.
            If Not mDataRow.IsResolutionIDNull Then
                mChild = New GenericNamedEntity(mDataRow.ResolutionID, Enums.M2Table.Resolution, title)
            ElseIf Not mDataRow.IsAttachmentIDNull Then
                mChild = New GenericNamedEntity(mDataRow.AttachmentID, Enums.M2Table.Attachment, title)
            ElseIf Not mDataRow.IsCommunicationIDNull Then
                mChild = New GenericNamedEntity(mDataRow.CommunicationID, Enums.M2Table.Communication, title)
            ElseIf Not mDataRow.IsSpeakerSignupIDNull Then
                mChild = New GenericNamedEntity(mDataRow.SpeakerSignupID, Enums.M2Table.SpeakerSignup, title)
            ElseIf Not mDataRow.IsPublicHearingIDNull Then
                mChild = New GenericNamedEntity(mDataRow.PublicHearingID, Enums.M2Table.PublicHearing, title)
            ElseIf Not mDataRow.IsAcceptMinutesIDNull Then
                mChild = New GenericNamedEntity(mDataRow.AcceptMinutesID, Enums.M2Table.Minutes, title)
            End If
            Return mChild
        End Get
        Set(value As INamedItem)
            ' Only speaker sign-up children can be assigned; any other type throws. Every other
            ' link is cleared, so the row keeps only the new child.
            Select Case value.TableType
                Case Enums.M2Table.SpeakerSignup
                    mDataRow.SetResolutionIDNull()
                    mDataRow.SetAttachmentIDNull()
                    mDataRow.SetCommunicationIDNull()
                    mDataRow.SetPublicHearingIDNull()
                    mDataRow.SetAcceptMinutesIDNull()
                    mDataRow.SpeakerSignupID = value.ID.ToInt()
                Case Else
                    Throw New NotImplementedException
            End Select
            ' Reached only after the row has been updated; an unsupported type throws first and
            ' leaves both the row and the cache unchanged. value must not be Nothing, because
            ' TableType is read from it.
            mChild = value
        End Set
    End Property

    Public ReadOnly Property SupportedTableTypes() As Enums.M2Table() Implements IOutlineItem.SupportedTableTypes
        Get
            Return mDataRow.SupportedTableTypes.SelectArray(Function(t) CType(t, MinuteTraqMisc.Enums.M2Table))
        End Get
    End Property
#Region "Misc Props"
    Public Property SpeakerSignupPolicy() As SpeakerSignupPolicy? Implements IOutlineItem.SpeakerSignupPolicy
        Get
            Return FieldsWithoutSchema.GetSpeakerSignupPolicy(mDataRow)
        End Get
        Set(value As SpeakerSignupPolicy?)
            FieldsWithoutSchema.SetSpeakerSignupPolicy(mDataRow, value)
        End Set
    End Property
    Public Property IsSpeakerSignupDefault() As Boolean Implements IOutlineItem.IsSpeakerSignupDefault
        Get
            Return FieldsWithoutSchema.GetIsSpeakerSignupDefault(mDataRow)
        End Get
        Set(value As Boolean)
            FieldsWithoutSchema.SetIsSpeakerSignupDefault(mDataRow, value)
        End Set
    End Property
    ''' <summary>
    ''' The getter returns a computed title, while the setter writes the Title column raw, and
    ''' Nothing is not turned into a null column as it is in OverrideTitle.
    ''' </summary>
    Public Property Name() As String Implements IOutlineItem.Name
        Get
            Return Me.GetItemTitle()
        End Get
        Set(ByVal value As String)
            mDataRow.Title = value
        End Set
    End Property
    Public ReadOnly Property TableType() As MinuteTraqMisc.Enums.M2Table Implements IOutlineItem.TableType
        Get
            Return M2Table.AgendaItem
        End Get
    End Property
    Public Property GlobalSortOrder() As Short Implements IOutlineItem.GlobalSortOrder
        Get
            Return mDataRow.Sort
        End Get
        Set(ByVal value As Short)
            mDataRow.Sort = value
        End Set
    End Property
    ''' <summary>
    ''' Causes the item to be re-indexed according to its position within the list.
    ''' </summary>
    Public Property RelativeSortOrder() As Short Implements IOutlineItem.RelativeSortOrder
        Get
            Return mDataRow.ItemNum
        End Get
        Set(ByVal value As Short)
            mDataRow.ItemNum = value
        End Set
    End Property
    Public Property Parent() As IOutlineItem Implements IOutlineItem.Parent
        Get
            ' A row with no parent row is top-level, so its parent is the agenda root. A new
            ' wrapper is created on each call, so parents must be compared by ID, not by
            ' reference.
            If mDataRow.AgendaItemRowParent Is Nothing Then
                Return New AgendaRootWrapper(mDataRow.AgendaRow)
            Else
                Return New AgendaItemWrapper(mDataRow.AgendaItemRowParent)
            End If
        End Get
        Set(ByVal value As IOutlineItem)
            ' An ID of 0 is treated like Nothing and clears the link, which makes the item
            ' top-level.
            If value Is Nothing OrElse value.ID = 0 Then
                mDataRow.SetParentItemIDNull()
            Else
                mDataRow.ParentItemID = value.ID
            End If
        End Set
    End Property
    Public Property Duration() As Integer? Implements IOutlineItem.Duration
        Get
            If mDataRow.IsDurationNull Then
                Return Nothing
            Else
                Return mDataRow.Duration
            End If
        End Get
        Set(ByVal value As Integer?)
            If value.HasValue Then mDataRow.Duration = value.Value Else mDataRow.SetDurationNull()
        End Set
    End Property
    Public Property StartTime() As Date? Implements IOutlineItem.StartTime
        Get
            If mDataRow.IsStartNull Then
                Return Nothing
            Else
                Return mDataRow.Start
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue Then mDataRow.Start = value.Value Else mDataRow.SetStartNull()
        End Set
    End Property
    Public Property MediaPosition() As Decimal? Implements IOutlineItem.MediaPosition
        Get
            ' Media positions are not stored for agenda items: reading always gives Nothing and
            ' writing always throws.
            Return Nothing
        End Get
        Set(ByVal value As Decimal?)
            Throw New NotSupportedException
        End Set
    End Property
    Public ReadOnly Property FormatInfo() As OutlineFormatInfo Implements IOutlineItem.FormatInfo
        Get
            Return New OutlineFormatInfo(mDataRow)
        End Get
    End Property
#End Region
    Public ReadOnly Property Children() As IEnumerable(Of IOutlineItem) Implements IOutlineItem.Children
        Get
            Dim agendaID = mDataRow.FieldValueSafe(Of Integer)("AgendaID")
            ' The agenda is looked up in the row's own dataset. If it is missing, there are no
            ' children, rather than an error.
            Dim agendaRow = CType(mDataRow.DS, M2Common.DB_1_0).Agenda.FindByAgendaID(agendaID)
            If agendaRow Is Nothing Then Return New IOutlineItem() {}
            ' The tree is queried again on every read, so the result reflects the current outline
            ' and not a snapshot.
            Return AgendaItemWrapperUtil.GetForm(agendaRow).GetTreeOutlineItems.FindByParentID(Me.ID)
        End Get
    End Property
    Public Sub AddChild(child As IOutlineItem) Implements IOutlineItem.AddChild
        ' Only speaker sign-up items and responses are adopted; any other item is silently
        ' ignored. The parent is reassigned only when it differs, which avoids a needless write.
        If child.ItemType <> MinutesItemType.SpeakerSignupItem AndAlso child.ItemType <> MinutesItemType.SpeakerSignupItemResponse Then Return
        If child.Parent Is Nothing OrElse child.Parent.ID <> Me.ID Then child.Parent = Me
    End Sub
    Public Sub RemoveChild(child As IOutlineItem) Implements IOutlineItem.RemoveChild
        If child.ItemType <> MinutesItemType.SpeakerSignupItem AndAlso child.ItemType <> MinutesItemType.SpeakerSignupItemResponse Then Return
        ' Detaching clears the parent and makes the child top-level; nothing is deleted.
        child.Parent = Nothing
    End Sub
    Public Sub Remove() Implements IOutlineItem.Remove
        ' The children are captured before Delete, because ADO.NET does not allow reading the
        ' current values of a deleted row, and the Children lookup reads AgendaID from it.
        Dim children = Me.Children.Ne.ToArray
        ' The guard lets Remove run again on an item that has already been deleted without calling
        ' Delete a second time.
        If mDataRow.RowState <> DataRowState.Deleted Then mDataRow.Delete()
        For Each oChild As IOutlineItem In children
            oChild.Remove()
        Next
    End Sub
    Public ReadOnly Property WasRemoved() As Boolean Implements IOutlineItem.WasRemoved
        Get
            ' A newly added row that is deleted becomes Detached rather than Deleted in ADO.NET,
            ' so both states count as removed.
            Return mDataRow Is Nothing OrElse
                                mDataRow.RowState = DataRowState.Detached OrElse
                                mDataRow.RowState = DataRowState.Deleted
        End Get
    End Property
    Public Property ClerkComments() As DataFile Implements IOutlineItem.ClerkComments
        Get
            ' A new DataFile is built on each read, so edits to it reach the row only when it is
            ' assigned back.
            Dim result As New DataFile
            If Not mDataRow.IsFileFormatNull Then result.Format = mDataRow.FileFormat
            If Not mDataRow.IsFileUpdatedNull Then result.Updated = mDataRow.FileUpdated
            If Not mDataRow.IsFileDataNull Then result.FileDataForLegacyUse = mDataRow.FileData
            Return result
        End Get
        Set(ByVal value As DataFile)
            If value Is Nothing Then
                mDataRow.SetFileFormatNull()
                mDataRow.SetFileUpdatedNull()
                mDataRow.SetFileDataNull()
            Else
                If mDataRow.IsFileFormatNull OrElse mDataRow.FileFormat <> value.Format Then mDataRow.FileFormat = value.Format
                ' value.Updated must have a value; reading .Value on an empty nullable throws.
                mDataRow.FileUpdated = value.Updated.Value
                mDataRow.FileData = value.FileDataForLegacyUse
            End If
        End Set
    End Property
    Public ReadOnly Property ClerkCommentsDataFileType() As DataFileType Implements IOutlineItem.ClerkCommentsDataFileType
        Get
            Return DataFileType.DotNetRTF
        End Get
    End Property

    Public Sub SetContinousNumbering(ByVal value As Boolean) Implements IOutlineItem.SetContinousNumbering
        DataRow.ContinuousNumbering = value
    End Sub
    Public Sub SetDoNotNumber(ByVal value As Boolean) Implements IOutlineItem.SetDoNotNumber
        mDataRow.DoNotNumber = value
    End Sub
    ''' <summary>Default leaves the row's own format unset, so the meeting's format applies.</summary>
    Public Sub SetOutlineFormat(ByVal value As OutlineFormat) Implements IOutlineItem.SetOutlineFormat
        ' Any other format is stored as a byte, so its enum value must lie between 0 and 255 or
        ' CByte overflows.
        If value = OutlineFormat.Default OrElse value = OutlineFormat.NotSpecified Then mDataRow.SetOutlineFormatIDNull() Else mDataRow.OutlineFormatID = CByte(value)
    End Sub
#End Region

End Class
