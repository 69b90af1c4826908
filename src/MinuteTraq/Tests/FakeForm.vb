' Implements IFormWithOutline over an in-memory M2Common.DB dataset loaded for one meeting. The
' constructor fills DS and caches that meeting's first minutes row. The query helpers filter
' MinutesItem rows by that row's MinutesID and then by item type. The AddSection overloads build
' new rows and pass them to AddMinutesItem, which ties each one to the same minutes. Tree refresh
' and data-change notifications do nothing, and the three icon properties return zero.
Option Compare Text
Imports M2Common.DB_1_0.AgendaItemRow
Imports M2Common
Imports M2Common.CommonUtil
Imports NUnit.Framework
Imports MinuteTraq.MinuteTraqService
Imports MinuteTraqMisc

Namespace Tests
Partial Class FakeForm
    Implements IFormWithOutline
    ''' <summary>
    ''' Holds every row that the helpers read and write. It is public, so callers can inspect it or
    ''' add rows to it directly.
    ''' </summary>
    Public DS As New M2Common.DB
    Private mMeetingID As Integer
    ''' <summary>
    ''' This is the minutes row taken from the merged data. Its ID is stamped onto new items, and
    ''' its MinutesID is the filter used when querying items.
    ''' </summary>
    Private mMinutes As M2Common.DB_1_0.MinutesRow
    Public Sub New(ByVal meetingID As Integer)
        ' The merge has to come before DS.Minutes(0) is read. If the call brings back no minutes
        ' rows, that index throws.
        DS.Merge(Main.Data.MinutesGet_Wizard(0, meetingID, "", MeetingFilter.All))
        mMeetingID = meetingID
        mMinutes = DS.Minutes(0)
    End Sub

    Public ReadOnly Property CurrentMeetingID As Integer Implements IFormWithOutline.CurrentMeetingID
        Get
            Return mMeetingID
        End Get
    End Property

    Public ReadOnly Property TableType As Enums.M2Table Implements IFormWithOutline.TableType
        Get
            Return Enums.M2Table.Minutes
        End Get
    End Property

    Public ReadOnly Property AgendaOutlineItems() As System.Collections.Generic.IEnumerable(Of MinuteTraqMisc.IOutlineItem) Implements IFormWithOutline.AgendaOutlineItems
        Get

            Dim items As New List(Of IOutlineItem)
            Dim oAgenda As M2Common.DB_1_0.AgendaRow
            ' Looks up the agenda row whose MeetingID matches this form's meeting, considering
            ' only current (not deleted) rows.
            oAgenda = M2Common.DBExtensions.FindTableRow(Of M2Common.DB_1_0.AgendaRow)(DS.Agenda, "MeetingID=" & CurrentMeetingID, "", DataViewRowState.CurrentRows)
            ' Gets that agenda's items ordered by their Sort column.
            Dim aItems() As DataRow = DS.AgendaItem.Select("AgendaID=" & oAgenda.ID, "Sort")
            For i As Integer = 0 To aItems.Length - 1
                Dim oItem As M2Common.DB_1_0.AgendaItemRow
                oItem = aItems(i)
                Assert.Fail("Need to remake these tests")
            Next i
            Return items
        End Get
    End Property

    Public Sub RefreshTree() Implements IFormWithOutline.RefreshTree
    End Sub

    Public Function GetMinutesItems() As M2Common.DB_1_0.MinutesItemRow()
        ' Selects the items of the cached minutes, with no sort expression. The section and
        ' speaker filters below keep whatever order this returns.
        Return DS.MinutesItem.Select("MinutesID=" & mMinutes.MinutesID)
    End Function
    Public Function GetSections() As M2Common.DB_1_0.MinutesItemRow()
        Dim aoItems() As M2Common.DB_1_0.MinutesItemRow = GetMinutesItems()
        ' Keeps only the rows whose type byte equals the Section enum value. This is the list
        ' GetSection searches.
        Dim aoNitems() As M2Common.DB_1_0.MinutesItemRow = Array.FindAll(Of M2Common.DB_1_0.MinutesItemRow)(aoItems, Function(s As M2Common.DB_1_0.MinutesItemRow) s.MinutesItemTypeID = CType(Enums.MinutesItemType.Section, Byte))
        Return aoNitems
    End Function

    ''' <summary>
    ''' Retrieve speakers
    ''' </summary>
    Public Function GetSpeakers() As M2Common.DB_1_0.MinutesItemRow()
        Dim aoItems() As M2Common.DB_1_0.MinutesItemRow = GetMinutesItems()
        ' Same filter as GetSections, except it matches the Speaker type value.
        Dim aoNitems() As M2Common.DB_1_0.MinutesItemRow = Array.FindAll(Of M2Common.DB_1_0.MinutesItemRow)(aoItems, Function(s As M2Common.DB_1_0.MinutesItemRow) s.MinutesItemTypeID = CType(Enums.MinutesItemType.Speaker, Byte))
        Return aoNitems
    End Function

    Public Function GetSection(ByVal name As String) As M2Common.DB_1_0.MinutesItemRow
        ' Option Compare Text makes this comparison case-insensitive, so asking for "opening"
        ' finds a section titled "Opening". If no section matches, the result is Nothing. If
        ' several titles match, the first in GetMinutesItems order wins.
        Return GetSections.FirstOrDefault(Function(m) m.Title = name)
    End Function

    ''' <summary>
    ''' Builds a Section row that copies its item number and speaker-signup settings from an agenda
    ''' item, then attaches it to the cached minutes.
    ''' </summary>
    Private Function AddSection(ByVal sTitle As String, ByVal oParentItem As M2Common.DB_1_0.MinutesItemRow, ByVal originItem As M2Common.DB_1_0.AgendaItemRow) As M2Common.DB_1_0.MinutesItemRow
        Dim iItemNum As Short = originItem.ItemNum
        Dim oItem As M2Common.DB_1_0.MinutesItemRow
        oItem = DS.MinutesItem.NewMinutesItemRow
        oItem.MinutesItemTypeID = Util.Cast(Of Byte)(Enums.MinutesItemType.Section)
        oItem.Title = sTitle
        oItem.GUIExpanded = True
        Dim newItem = AddMinutesItem(oItem, oParentItem, iItemNum)
        ' The new section gets the originating agenda item's speaker-signup policy and its default
        ' flag.
        FieldsWithoutSchema.SetSpeakerSignupPolicy(newItem, FieldsWithoutSchema.GetSpeakerSignupPolicy(originItem))
        FieldsWithoutSchema.SetIsSpeakerSignupDefault(newItem, FieldsWithoutSchema.GetIsSpeakerSignupDefault(originItem))
        Return newItem
    End Function
    ''' <summary>
    ''' In this overload the caller chooses both the item type and the item number, so it can create
    ''' rows other than sections. For example, passing Speaker produces a speaker row titled sTitle.
    ''' No signup settings are copied.
    ''' </summary>
    Private Function AddSection(ByVal sTitle As String, ByVal oParentItem As M2Common.DB_1_0.MinutesItemRow, type As Enums.MinutesItemType, itemNum As Short) As M2Common.DB_1_0.MinutesItemRow
        Dim oItem = DS.MinutesItem.NewMinutesItemRow
        oItem.MinutesItemTypeID = CByte(type)
        oItem.Title = sTitle
        oItem.GUIExpanded = True
        Return AddMinutesItem(oItem, oParentItem, itemNum)
    End Function
    ''' <summary>
    ''' Mirrors the agenda-item overload, but takes its item number and signup settings from an
    ''' existing minutes item instead.
    ''' </summary>
    Private Function AddSection(ByVal sTitle As String, ByVal oParentItem As M2Common.DB_1_0.MinutesItemRow, originItem As M2Common.DB_1_0.MinutesItemRow) As M2Common.DB_1_0.MinutesItemRow
        Dim iItemNum As Short = originItem.ItemNum
        Dim oItem As M2Common.DB_1_0.MinutesItemRow
        oItem = DS.MinutesItem.NewMinutesItemRow
        oItem.MinutesItemTypeID = Util.Cast(Of Byte)(Enums.MinutesItemType.Section)
        oItem.Title = sTitle
        oItem.GUIExpanded = True
        Dim newItem = AddMinutesItem(oItem, oParentItem, iItemNum)
        FieldsWithoutSchema.SetSpeakerSignupPolicy(newItem, FieldsWithoutSchema.GetSpeakerSignupPolicy(originItem))
        FieldsWithoutSchema.SetIsSpeakerSignupDefault(newItem, FieldsWithoutSchema.GetIsSpeakerSignupDefault(originItem))
        Return newItem
    End Function
    ''' <summary>
    ''' Every AddSection overload ends here. The row is pointed at the cached minutes through
    ''' MinutesID and added to DS.MinutesItem.
    ''' </summary>
    Private Function AddMinutesItem(ByVal oItem As M2Common.DB_1_0.MinutesItemRow, ByVal oParentItem As M2Common.DB_1_0.MinutesItemRow, ByVal iItemNum As Short) As M2Common.DB_1_0.MinutesItemRow
        oItem.MinutesID = CommonUtilMod.ToInt(mMinutes.ID)
        ' Only detached rows are added. Adding a row that already belongs to the table would
        ' throw, so passing an attached row just updates its MinutesID.
        If oItem.RowState = DataRowState.Detached Then
            DS.MinutesItem.AddMinutesItemRow(oItem)
        End If
        Return oItem
    End Function

    Public Function AddNewItem(type As Enums.MinutesItemType) As MinuteTraqMisc.IOutlineItem Implements IFormWithOutline.AddNewItem
        Assert.Fail("Need to remake these tests")
        Return Nothing
    End Function

    ''' <summary>
    ''' Change notifications are ignored, because nothing in this class holds data derived from DS.
    ''' </summary>
    Public Sub OnDataChanged(ParamArray tables() As Enums.M2Table) Implements IWithLegacyDataset.OnDataChanged
    End Sub

    ''' <summary>
    ''' All three tree icon indexes are 0, so speakers, approvals and disapprovals share one icon.
    ''' </summary>
    Public ReadOnly Property TreeIconSpeaker() As Integer Implements IFormWithOutline.TreeIconSpeaker
        Get
            Return 0
        End Get
    End Property
    Public ReadOnly Property TreeIconSpeakerApproves() As Integer Implements IFormWithOutline.TreeIconSpeakerApproves
        Get
            Return 0
        End Get
    End Property
    Public ReadOnly Property TreeIconSpeakerDisapproves() As Integer Implements IFormWithOutline.TreeIconSpeakerDisapproves
        Get
            Return 0
        End Get
    End Property

    Public Function GetTreeOutlineItems() As OutlineCollection Implements IFormWithOutline.GetTreeOutlineItems
        Return TreeOutlineItems
    End Function
End Class
End Namespace
