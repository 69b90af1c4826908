' Wraps one of three rows (an agenda item, a minutes item, or a printout resolution) and exposes
' them through a single read-only view. Nearly every member dispatches on which row field is set,
' and the agenda item is checked first. Related rows are fetched from the shared moCache dataset,
' either with filter strings over current rows or with typed FindBy calls. Child records such as
' resolutions, attachments, communications and public hearings are found by reading an ID column
' from the wrapped row through GetPropertyValue and GetChildItem. An agenda item and its minutes
' counterpart are paired by matching child ID or title within the same meeting, and the snapshot
' publication checks and update-request lookups rely on that pairing.
Option Explicit On
Option Strict Off

Imports M2Common.Model.Abstraction

''' <summary>
''' Implements IWithSingleChild through the Child and SupportedTableTypes members. Every constructor
''' sets at most one of moAgendaItem and moMinutesItem, so the agenda-first checks in the properties
''' never have to choose between two set rows.
''' </summary>
Public Class AgendaOrMinutesItem
  Implements IWithSingleChild

  ''' <summary>
  ''' When set, this row wins over moMinutesItem in every property that tests both, and it makes
  ''' IsAgendaItem true.
  ''' </summary>
  Private moAgendaItem As DB_1_0.AgendaItemRow = Nothing
  Private moMinutesItem As DB_1_0.MinutesItemRow = Nothing
  ''' <summary>
  ''' Set only by the resolution constructor. While it is non-null, ItemType reports Resolution, and
  ''' GetResolution and ChildID use it directly without a lookup.
  ''' </summary>
  Private moPrintoutResolution As DB_1_0.ResolutionRow = Nothing
  ''' <summary>
  ''' Dataset used for every cross-table lookup. The parameterless constructor leaves it Nothing.
  ''' </summary>
  Dim moCache As DB

  ''' <summary>
  ''' Leaves every row Nothing. Members with an explicit fallback then return 0, an empty string or
  ''' Nothing, while IsConsent and AgendaOrMinutes throw.
  ''' </summary>
  Public Sub New()
    MyBase.New()
  End Sub

  ''' <summary>
  ''' Option Strict Off lets the untyped DataRow be assigned to a typed field through an implicit
  ''' runtime cast, so oItem must really be a MinutesItemRow when fIsMinutes is true and an
  ''' AgendaItemRow otherwise, or the assignment throws InvalidCastException.
  ''' </summary>
  Public Sub New(ByVal oItem As DataRow, oCache As DB, fIsMinutes As Boolean)
    If fIsMinutes Then
      moMinutesItem = oItem
    Else
      moAgendaItem = oItem
    End If
    moCache = oCache
  End Sub
  Public Sub New(ByVal oAgendaItem As DB_1_0.AgendaItemRow, oCache As DB)
    moAgendaItem = oAgendaItem
    moCache = oCache
  End Sub

  Public Sub New(ByVal oMinutesItem As DB_1_0.MinutesItemRow, oCache As DB)

    moMinutesItem = oMinutesItem
    moCache = oCache
  End Sub

  ''' <summary>
  ''' Finds the agenda or minutes item that carries this resolution in a meeting. The meeting passed
  ''' in iMeetingID is tried first, then the resolution's own MeetingRow. Minutes win unless
  ''' GeneratingFromAgenda is true. For example, with iMeetingID 0 the first step is skipped, and if
  ''' the resolution's meeting has minutes, the newest minutes item for the resolution is wrapped.
  ''' </summary>
  Public Sub New(ByVal oPrintoutResolution As DB_1_0.ResolutionRow, oCache As DB, Optional iMeetingID As Long = 0, Optional GeneratingFromAgenda As Boolean = False)
    moPrintoutResolution = oPrintoutResolution
    moCache = oCache
    ' A resolution with no meeting row leaves both item fields Nothing, so the object wraps only
    ' the resolution and item-level properties fall back to their defaults.
    If oPrintoutResolution.MeetingRow IsNot Nothing Then
      Dim o = oPrintoutResolution.MeetingRow
      Dim oMinutes As DB_1_0.MinutesRow = Nothing
      Dim oAgenda As DB_1_0.AgendaRow = Nothing

      'first try to grab a targeted object based on the selected meeting
      If iMeetingID > 0 Then
        ' Both tables are looked up by meeting. Finding either row is enough to skip the fallback
        ' below.
        oMinutes = Util.FindRow(moCache.Minutes, "MeetingID=" & iMeetingID, Nothing, DataViewRowState.CurrentRows)
        oAgenda = Util.FindRow(moCache.Agenda, "MeetingID=" & iMeetingID, Nothing, DataViewRowState.CurrentRows)
      End If

      'if that didn't pan out, try now with the most current meeting ID from the printout resolution
      If oMinutes Is Nothing AndAlso oAgenda Is Nothing Then
        oMinutes = Util.FindRow(moCache.Minutes, "MeetingID=" & o.MeetingID, Nothing, DataViewRowState.CurrentRows)
        oAgenda = Util.FindRow(moCache.Agenda, "MeetingID=" & o.MeetingID, Nothing, DataViewRowState.CurrentRows)
      End If

      ' When minutes exist, GeneratingFromAgenda decides. With False, the minutes branch runs.
      ' With True, control moves to the agenda branch, which wraps nothing if no agenda row was
      ' found.
      If oMinutes IsNot Nothing AndAlso Not GeneratingFromAgenda Then
        Dim oMinutesItem As DataRow
        'get the vote result here and attach it. 
        oMinutesItem = Util.FindRow(moCache.MinutesItem, "ResolutionID=" & moPrintoutResolution.ResolutionID & " AND MinutesID=" & oMinutes.MinutesID & "AND VoteResultID IS NOT NULL", "Sort Desc", DataViewRowState.CurrentRows)
        If oMinutesItem Is Nothing Then
          ' Otherwise takes any minutes item for the resolution in those minutes, again the one
          ' with the highest Sort.
          oMinutesItem = Util.FindRow(moCache.MinutesItem, "ResolutionID=" & moPrintoutResolution.ResolutionID & " AND MinutesID=" & oMinutes.MinutesID, "Sort Desc", DataViewRowState.CurrentRows)
        End If
        moMinutesItem = oMinutesItem

      ElseIf oAgenda IsNot Nothing Then
        ' Wraps the agenda item with the highest Sort that carries this resolution in that agenda.
        moAgendaItem = Util.FindRow(moCache.AgendaItem, "ResolutionID=" & moPrintoutResolution.ResolutionID & " And AgendaID=" & oAgenda.AgendaID, "Sort Desc", DataViewRowState.CurrentRows)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Returns the agenda row, or else the minutes row, which is Nothing for a wrapper around only a
  ''' resolution.
  ''' </summary>
  Public ReadOnly Property DataRow As DataRow
    Get
      If moAgendaItem IsNot Nothing Then
        Return moAgendaItem
      Else
        Return moMinutesItem
      End If
    End Get
  End Property

  ''' <summary>
  ''' Pairs with IDValue. An agenda item with AgendaItemID 42 yields "AgendaItemID" here and 42
  ''' there.
  ''' </summary>
  Public ReadOnly Property IDField As String
    Get
      If moAgendaItem IsNot Nothing Then
        Return "AgendaItemID"
      Else
        Return "MinutesItemID"
      End If
    End Get
  End Property

  ''' <summary>
  ''' Any wrapper without an agenda row reads the minutes row, so a resolution-only or empty wrapper
  ''' throws NullReferenceException here.
  ''' </summary>
  Public ReadOnly Property IDValue As Long
    Get
      If moAgendaItem IsNot Nothing Then
        Return moAgendaItem.AgendaItemID
      Else
        Return moMinutesItem.MinutesItemID
      End If
    End Get
  End Property

  Public ReadOnly Property IsMinutesItem As Boolean
    Get
      Return moMinutesItem IsNot Nothing
    End Get
  End Property

  Public ReadOnly Property IsAgendaItem As Boolean
    Get
      Return moAgendaItem IsNot Nothing
    End Get
  End Property

  ''' <summary>
  ''' Public publication is judged from the PageNumPublicAppendix column against the Public upload
  ''' version.
  ''' </summary>
  Public ReadOnly Property IsSnapShotPublishedPublic As Boolean
    Get
      Return IsSnapshotPublishedInternal("PageNumPublicAppendix", WebUploadVersions.Public)
    End Get
  End Property

  ''' <summary>
  ''' Full publication is judged from the PageNumAppendix column against the Full upload version.
  ''' </summary>
  Public ReadOnly Property IsSnapShotPublishedFull As Boolean
    Get
      Return IsSnapshotPublishedInternal("PageNumAppendix", WebUploadVersions.Full)
    End Get
  End Property

  ''' <summary>
  ''' Pairs this item with its counterpart and checks both sides, agenda first. A side counts as
  ''' published when its appendix page-number column is above -1 (with -1 as the fallback) and its
  ''' parent agenda or minutes has WebUploadVersions equal to _BothPublic or to the requested
  ''' version. For example, PageNumAppendix 3 on an agenda whose WebUploadVersions is Full makes the
  ''' full check true, while the public check still needs PageNumPublicAppendix set and a matching
  ''' version.
  ''' </summary>
  Private Function IsSnapshotPublishedInternal(appendixPagenumProperty As String, version As WebUploadVersions) As Boolean
    ' An agenda item uses itself. Otherwise the counterpart comes from
    ' FindAgendaItemByMinutesItem, which for a resolution-only wrapper returns Nothing.
    Dim agendaItemRow As DB_1_0.AgendaItemRow = If(IsAgendaItem, CType(DataRow, DB_1_0.AgendaItemRow), FindAgendaItemByMinutesItem())
    Dim minutesItemRow As DB_1_0.MinutesItemRow = If(IsMinutesItem, CType(DataRow, DB_1_0.MinutesItemRow), FindMinutesItemByAgendaItem())
    Dim bHasAppendix As Boolean = False

    If agendaItemRow IsNot Nothing Then
      bHasAppendix = (agendaItemRow.FieldValueSafe(appendixPagenumProperty, -1) > -1)

      Dim agendaItemRowAgenda = moCache.Agenda.FindByAgendaID(agendaItemRow.AgendaID)


      If bHasAppendix AndAlso agendaItemRowAgenda IsNot Nothing AndAlso agendaItemRowAgenda.WebUploadVersions = CInt(WebUploadVersions._BothPublic) Then
        'Agenda with both versions published can be party place - take just one as valid representation
        Return True
      ElseIf bHasAppendix AndAlso agendaItemRowAgenda IsNot Nothing AndAlso agendaItemRowAgenda.WebUploadVersions = CInt(version) Then
        Return True
      End If
    End If

    ' Reached whenever the agenda side did not return True. bHasAppendix is recomputed, so the
    ' agenda result does not carry over.
    If minutesItemRow IsNot Nothing Then
      bHasAppendix = (minutesItemRow.FieldValueSafe(appendixPagenumProperty, -1) > -1)

      Dim minutesItemRowMinutes = moCache.Minutes.FindByMinutesID(minutesItemRow.MinutesID)

      If bHasAppendix AndAlso minutesItemRowMinutes IsNot Nothing AndAlso minutesItemRowMinutes.WebUploadVersions = CInt(WebUploadVersions._BothPublic) Then
        'Minutes with both versions published can be party place - take just one as valid representation
        Return True
      ElseIf bHasAppendix AndAlso minutesItemRowMinutes IsNot Nothing AndAlso minutesItemRowMinutes.WebUploadVersions = CInt(version) Then
        Return True
      End If

    End If

    Return False
  End Function


  ''' <summary>
  ''' True when either the full or the public check passes. The full check is evaluated first and
  ''' short-circuits.
  ''' </summary>
  Public ReadOnly Property IsSnapshotPublished As Boolean
    Get
      Return IsSnapShotPublishedFull OrElse IsSnapShotPublishedPublic
    End Get
  End Property

  ''' <summary>
  ''' Returns 0 when neither item row is set.
  ''' </summary>
  Public ReadOnly Property ItemNum As Short
    Get
      If moAgendaItem IsNot Nothing Then
        Return moAgendaItem.ItemNum
      ElseIf moMinutesItem IsNot Nothing Then
        Return moMinutesItem.ItemNum
      Else
        Return 0
      End If
    End Get
  End Property

  ''' <summary>
  ''' Maps the item type to the column holding its child record's ID. Types without a child column
  ''' fall back to the item's own ID column, as IDField does. SpeakerSignup is mapped here, but
  ''' ChildID and Child return 0 or Nothing for it.
  ''' </summary>
  Public ReadOnly Property ItemField As String
    Get
      Select Case ItemType
        Case MinutesItemType.Attachment : Return "AttachmentID"
        Case MinutesItemType.Communication : Return "CommunicationID"
        Case MinutesItemType.MinutesAcceptance : Return "AcceptMinutesID"
        Case MinutesItemType.PublicHearing : Return "PublicHearingID"
        Case MinutesItemType.SpeakerSignup : Return "SpeakerSignupID"
        Case MinutesItemType.Resolution : Return "ResolutionID"
        Case Else
          If moAgendaItem IsNot Nothing Then
            Return "AgendaItemID"
          Else
            Return "MinutesItemID"
          End If
      End Select
    End Get
  End Property


  ''' <summary>
  ''' Looks up the parent agenda or minutes row by the item's foreign key, and throws for a wrapper
  ''' with no item row.
  ''' </summary>
  Public ReadOnly Property AgendaOrMinutes As IAgendaOrMinutes
    Get
      If moAgendaItem IsNot Nothing Then
        Return moAgendaItem.DS.Agenda.FindByAgendaID(moAgendaItem.AgendaID)
      ElseIf moMinutesItem IsNot Nothing Then
        Return moMinutesItem.DS.Minutes.FindByMinutesID(moMinutesItem.MinutesID)
      Else
        Throw New Exception("This item does not belong to an agenda or minutes")
      End If
    End Get
  End Property


  ''' <summary>
  ''' Uses "." as the separator. Without an agenda row, the minutes row is passed even when it is
  ''' Nothing.
  ''' </summary>
  Public ReadOnly Property OutlineNumFull(Optional ByVal fReplaceRomanNumerals As Boolean = True) As String
    Get
      If moAgendaItem IsNot Nothing Then
        Return OutlineUtil.GetOutlineNumFull(moAgendaItem, ".", fReplaceRomanNumerals)
      Else
        Return OutlineUtil.GetOutlineNumFull(moMinutesItem, ".", fReplaceRomanNumerals)
      End If
    End Get
  End Property

  Public ReadOnly Property OutlineNumWithSeparator As String
    Get
      If moAgendaItem IsNot Nothing Then
        Return OutlineUtil.GetOutlineNumWithSeparator(moAgendaItem)
      ElseIf moMinutesItem IsNot Nothing Then
        Return OutlineUtil.GetOutlineNumWithSeparator(moMinutesItem)
      Else
        Return String.Empty
      End If
    End Get
  End Property

  ''' <summary>
  ''' Joins the outline levels with " · " and passes True for the last option, and returns an empty
  ''' string when no row is set.
  ''' </summary>
  Public ReadOnly Property OutlineNumFullWithSeparator As String
    Get
      If moAgendaItem IsNot Nothing Then
        Return OutlineUtil.GetOutlineNumFullWithSeparator(moAgendaItem, " · ", True)
      ElseIf moMinutesItem IsNot Nothing Then
        Return OutlineUtil.GetOutlineNumFullWithSeparator(moMinutesItem, " · ", True)
      Else
        Return String.Empty
      End If
    End Get
  End Property

  ''' <summary>
  ''' Without an agenda row this reads Table from the minutes row, so a resolution-only wrapper
  ''' throws.
  ''' </summary>
  Public ReadOnly Property DataTable As DataTable
    Get
      If moAgendaItem IsNot Nothing Then
        Return moAgendaItem.Table
      Else
        Return moMinutesItem.Table
      End If
    End Get
  End Property


  ''' <summary>
  ''' A printout resolution returns its own ID. Otherwise the child is found by ItemType.
  ''' MinutesAcceptance yields the accepted minutes' MinutesID, not an item ID. If the child lookup
  ''' gives Nothing, the member access throws.
  ''' </summary>
  Public ReadOnly Property ChildID As Long
    Get
      If moPrintoutResolution IsNot Nothing Then
        Return moPrintoutResolution.ResolutionID
      Else
        With Me
          Select Case .ItemType
            Case MinutesItemType.Resolution : Return .GetResolution().ResolutionID
            Case MinutesItemType.Attachment : Return .GetAttachment().AttachmentID
            Case MinutesItemType.Communication : Return .GetCommunication().CommunicationID
            Case MinutesItemType.MinutesAcceptance : Return .GetAcceptMinutes().MinutesID
            Case MinutesItemType.PublicHearing : Return .GetPublicHearing().PublicHearingID
            Case Else : Return 0
          End Select
        End With
      End If
    End Get
  End Property

  ''' <summary>
  ''' Only minutes items carry a vote result, so agenda items and resolution-only wrappers always
  ''' report False.
  ''' </summary>
  Public ReadOnly Property HasVoteResult As Boolean
    Get
      Return (moMinutesItem IsNot Nothing AndAlso Not moMinutesItem.IsVoteResultIDNull)
    End Get
  End Property

  ''' <summary>
  ''' Without a minutes item the NA basis row is returned from the cache. Otherwise the basis is
  ''' derived from the minutes item.
  ''' </summary>
  Public ReadOnly Property VotePassBasis As DB_1_0.VotePassBasisRow
    Get
      If moMinutesItem Is Nothing Then
        Return moCache.VotePassBasis.FindByVotePassBasisID(VotePassBasisType.NA)
      Else
        Return moCache.Util.MinutesItemGetVotePassBasis(moMinutesItem)
      End If
    End Get
  End Property

  ''' <summary>
  ''' The flag is inverted before being passed to GetItemTitle as its last argument, but passed
  ''' unchanged to GetResolutionTypeAndNum. The resolution-only wrapper takes the Else path, where
  ''' HasResolution is true through moPrintoutResolution.
  ''' </summary>
  Public ReadOnly Property Title(Optional ByVal fIsPubliclyVisible As Boolean = False) As String
    Get

      If moAgendaItem IsNot Nothing Then
        Return moCache.Util.GetItemTitle(moAgendaItem, False, False, Not fIsPubliclyVisible)
      ElseIf moMinutesItem IsNot Nothing Then
        Return moCache.Util.GetItemTitle(moMinutesItem, False, False, Not fIsPubliclyVisible)
      Else
        ' Order matters: resolution, then public hearing, communication and attachment. The first
        ' child present supplies the title.
        If HasResolution Then
          Return moCache.Util.GetResolutionTypeAndNum(GetResolution(), fIsPubliclyVisible)
        ElseIf HasPublicHearing Then
          Return GetPublicHearing().Title
        ElseIf HasCommunication Then
          Return GetCommunication().Subject
        ElseIf HasAttachment Then
          Return GetAttachment().Title
        Else
          If ItemType = MinutesItemType.MinutesAcceptance Then
            Dim oAccept = GetAcceptMinutes()
            ' Builds "Minutes of " plus the accepted meeting's date in the MMM d, yyyy h:mm tt
            ' format, passing "Unknown" as the fallback text.
            Return "Minutes of " & moCache.Util.GetMeetingDate(oAccept.MeetingID, "Unknown", "MMM d, yyyy h:mm tt")
          Else
            ' GetPropertyValue returns "(unknown item)" when the column is null or unreadable. The
            ' checks below replace an empty title with an ID-based label.
            Dim sTitle = GetPropertyValue("Title", "(unknown item)")
            If Util.Empty(sTitle) And moAgendaItem IsNot Nothing Then
              Return "Agenda Item #" & moAgendaItem.AgendaItemID
            ElseIf Util.Empty(sTitle) And moMinutesItem IsNot Nothing Then
              Return "Minutes Item #" & moMinutesItem.MinutesItemID
            Else
              Return sTitle
            End If
          End If
        End If
      End If
    End Get
  End Property

  ''' <summary>
  ''' Mirrors Title, but item rows always get GetItemWebTitle with True, so fIsPubliclyVisible
  ''' affects only the resolution branch.
  ''' </summary>
  Public ReadOnly Property WebTitle(Optional ByVal fIsPubliclyVisible As Boolean = False) As String
    Get
      If moAgendaItem IsNot Nothing Then
        Return moCache.Util.GetItemWebTitle(moAgendaItem, True)
      ElseIf moMinutesItem IsNot Nothing Then
        Return moCache.Util.GetItemWebTitle(moMinutesItem, True)
      Else
        If HasResolution Then
          Return moCache.Util.GetResolutionTypeAndNum(GetResolution(), fIsPubliclyVisible)
        ElseIf HasPublicHearing Then
          Return GetPublicHearing().Title
        ElseIf HasCommunication Then
          Return GetCommunication().Subject
        ElseIf HasAttachment Then
          Return GetAttachment().Title
        Else
          If ItemType = MinutesItemType.MinutesAcceptance Then
            Dim oAccept = GetAcceptMinutes()
            Return "Minutes of " & moCache.Util.GetMeetingDate(oAccept.MeetingID, "Unknown", "MMM d, yyyy h:mm tt")
          Else
            Dim sTitle = GetPropertyValue("Title", "(unknown item)")
            If Util.Empty(sTitle) And moAgendaItem IsNot Nothing Then
              Return "Agenda Item #" & moAgendaItem.AgendaItemID
            ElseIf Util.Empty(sTitle) And moMinutesItem IsNot Nothing Then
              Return "Minutes Item #" & moMinutesItem.MinutesItemID
            Else
              Return sTitle
            End If
          End If
        End If
      End If
    End Get
  End Property

  ''' <summary>
  ''' Only resolutions and attachments can be confidential. An attachment counts as confidential
  ''' when its own visibility is Confidential or when the resolution it belongs to is confidential.
  ''' </summary>
  Public ReadOnly Property Confidential As Boolean
    Get
      Select Case ItemType
        Case MinutesItemType.Resolution : Return Me.GetResolution().Confidential
        Case MinutesItemType.Attachment
          With Me.GetAttachment()
            Return AttachmentVisibilityType.Confidential = .AttachmentVisibilityID OrElse
              .ResolutionRow.Confidential
          End With
        Case Else : Return False
      End Select
    End Get
  End Property

  ''' <summary>
  ''' There are three cases. Without a minutes item, a default is derived from the item type and the
  ''' resolution's file type, and only when a resolution exists. A minutes item with a null
  ''' VoteResultID gets the default for that item. Otherwise the stored result row is returned.
  ''' Passing False suppresses both defaults.
  ''' </summary>
  Public ReadOnly Property VoteResult(Optional ByVal fReturnDefaultIfNull As Boolean = True) As DB_1_0.VoteResultRow
    Get
      Dim oResolution As DB_1_0.ResolutionRow = Me.GetResolution()
      Dim oResult As DB_1_0.VoteResultRow = Nothing
      If moMinutesItem Is Nothing Then
        If fReturnDefaultIfNull AndAlso oResolution IsNot Nothing Then
          oResult = moCache.Util.GetDefaultVoteResult(Me.ItemType, oResolution.LegiFileTypeID, True)
        End If
      ElseIf moMinutesItem.IsVoteResultIDNull Then
        If fReturnDefaultIfNull Then
          oResult = moCache.Util.GetDefaultVoteResult(moMinutesItem, True)
        End If
      Else
        oResult = moCache.VoteResult.FindByVoteResultID(moMinutesItem.VoteResultID)
      End If
      Return oResult
    End Get
  End Property

  ''' <summary>
  ''' Returns True when there is no item row, so a resolution-only wrapper is treated as unnumbered.
  ''' </summary>
  Public ReadOnly Property DoNotNumber As Boolean
    Get
      If moAgendaItem IsNot Nothing Then
        Return moAgendaItem.DoNotNumber
      ElseIf moMinutesItem IsNot Nothing Then
        Return moMinutesItem.DoNotNumber
      Else
        Return True
      End If
    End Get
  End Property

  ''' <summary>
  ''' Date.MinValue stands for "no start", whether the column is null or there is no item row.
  ''' </summary>
  Public ReadOnly Property Start As DateTime
    Get
      If moAgendaItem IsNot Nothing AndAlso Not moAgendaItem.IsStartNull() Then
        Return moAgendaItem.Start
      ElseIf moMinutesItem IsNot Nothing AndAlso Not moMinutesItem.IsStartNull() Then
        Return moMinutesItem.Start
      Else
        Return Date.MinValue
      End If
    End Get
  End Property

  ''' <summary>
  ''' Returns 0 when the duration is null or there is no item row.
  ''' </summary>
  Public ReadOnly Property Duration As Integer
    Get
      If moAgendaItem IsNot Nothing AndAlso Not moAgendaItem.IsDurationNull() Then
        Return moAgendaItem.Duration
      ElseIf moMinutesItem IsNot Nothing AndAlso Not moMinutesItem.IsDurationNull() Then
        Return moMinutesItem.Duration
      Else
        Return 0
      End If
    End Get
  End Property

  ''' <summary>
  ''' A printout resolution is always of type Resolution. Otherwise the type comes from
  ''' MinutesItemTypeID, and -1 is returned when the column is null, missing or unreadable.
  ''' </summary>
  Public ReadOnly Property ItemType As MinutesItemType
    Get
      If moPrintoutResolution IsNot Nothing Then
        Return MinutesItemType.Resolution
      Else
        Return GetPropertyValue("MinutesItemTypeID", CType(-1, MinutesItemType))
      End If
    End Get
  End Property

  ''' <summary>
  ''' Each operand is guarded with AndAlso, so the non-short-circuit Or never touches a null row. A
  ''' printout resolution always counts.
  ''' </summary>
  Public ReadOnly Property HasResolution As Boolean
    Get
      Return (moAgendaItem IsNot Nothing AndAlso Not moAgendaItem.IsResolutionIDNull) Or
             (moMinutesItem IsNot Nothing AndAlso Not moMinutesItem.IsResolutionIDNull) Or
             (moPrintoutResolution IsNot Nothing)
    End Get
  End Property

  ''' <summary>
  ''' A printout resolution does not count here; only a wrapped item with a non-null AttachmentID
  ''' does.
  ''' </summary>
  Public ReadOnly Property HasAttachment As Boolean
    Get
      Return (moAgendaItem IsNot Nothing AndAlso Not moAgendaItem.IsAttachmentIDNull) Or
             (moMinutesItem IsNot Nothing AndAlso Not moMinutesItem.IsAttachmentIDNull)
    End Get
  End Property

  Public ReadOnly Property HasPublicHearing As Boolean
    Get
      Return (moAgendaItem IsNot Nothing AndAlso Not moAgendaItem.IsPublicHearingIDNull) Or
             (moMinutesItem IsNot Nothing AndAlso Not moMinutesItem.IsPublicHearingIDNull)
    End Get
  End Property

  Public ReadOnly Property HasCommunication As Boolean
    Get
      Return (moAgendaItem IsNot Nothing AndAlso Not moAgendaItem.IsCommunicationIDNull) Or
             (moMinutesItem IsNot Nothing AndAlso Not moMinutesItem.IsCommunicationIDNull)
    End Get
  End Property

  ''' <summary>
  ''' TagID 0 and a null TagID are both treated as no tag.
  ''' </summary>
  Public ReadOnly Property GetTag As DB_1_0.TagRow
    Get
      Dim nID = GetPropertyValue("TagID", 0)
      If nID = 0 Then
        Return Nothing
      Else
        Return Util.FindRow(moCache.Tag, "TagID=" & nID, Nothing, DataViewRowState.CurrentRows)
      End If
    End Get
  End Property

  ''' <summary>
  ''' FlagStatusID 0 and a null FlagStatusID both mean no flag.
  ''' </summary>
  Public ReadOnly Property GetFlag As DB_1_0.FlagStatusRow
    Get
      Dim nID = GetPropertyValue("FlagStatusID", 0)
      If nID = 0 Then
        Return Nothing
      Else
        Return Util.FindRow(moCache.FlagStatus, "FlagStatusID=" & nID, Nothing, DataViewRowState.CurrentRows)
      End If
    End Get
  End Property

  ''' <summary>
  ''' Throws instead of returning False when no item row is set.
  ''' </summary>
  Public ReadOnly Property IsConsent As Boolean
    Get
      If moAgendaItem IsNot Nothing Then
        Return moCache.Util.IsConsentVote(moAgendaItem)
      ElseIf moMinutesItem IsNot Nothing Then
        Return moCache.Util.IsConsentVote(moMinutesItem)
      Else
        Throw New Exception("Invalid item type")
      End If
    End Get
  End Property

  ''' <summary>
  ''' A top-level item has depth 1, and each ParentItemID hop adds 1. An item whose parent has no
  ''' parent returns 2. Parents are looked up in the same table as the item, and a resolution-only
  ''' wrapper returns 0.
  ''' </summary>
  Public ReadOnly Property Depth As Integer
    Get
      Dim iDepth As Integer = 1
      If moAgendaItem IsNot Nothing Then
        Dim oItem As DB_1_0.AgendaItemRow = moAgendaItem
        Do
          If oItem.IsParentItemIDNull Then
            Return iDepth
          End If
          oItem = Util.FindRow(moCache.AgendaItem, "AgendaItemID=" & oItem.ParentItemID, Nothing, DataViewRowState.CurrentRows)
          iDepth += 1
        Loop
      ElseIf moMinutesItem IsNot Nothing Then
        Dim oItem As DB_1_0.MinutesItemRow = moMinutesItem
        Do
          If oItem.IsParentItemIDNull Then
            Return iDepth
          End If
          oItem = Util.FindRow(moCache.MinutesItem, "MinutesItemID=" & oItem.ParentItemID, Nothing, DataViewRowState.CurrentRows)
          iDepth += 1
        Loop
      Else
        Return 0
      End If

    End Get
  End Property

  ''' <summary>
  ''' Wraps the parent row with the same cache, or returns Nothing for top-level items and empty
  ''' wrappers.
  ''' </summary>
  Public Function GetParent() As AgendaOrMinutesItem
    If moAgendaItem IsNot Nothing Then
      If moAgendaItem.IsParentItemIDNull Then
        Return Nothing
      Else
        Dim oParent As DB_1_0.AgendaItemRow = Util.FindRow(moCache.AgendaItem, "AgendaItemID=" & moAgendaItem.ParentItemID, Nothing, DataViewRowState.CurrentRows)
        Return New AgendaOrMinutesItem(oParent, moCache)
      End If
    ElseIf moMinutesItem IsNot Nothing Then
      If moMinutesItem.IsParentItemIDNull Then
        Return Nothing
      Else
        Dim oParent As DB_1_0.MinutesItemRow = Util.FindRow(moCache.MinutesItem, "MinutesItemID=" & moMinutesItem.ParentItemID, Nothing, DataViewRowState.CurrentRows)
        Return New AgendaOrMinutesItem(oParent, moCache)
      End If
    Else
      Return Nothing
    End If
  End Function

  ''' <summary>
  ''' Reads only the stored ParentItemID without any lookup, and returns Nothing when it is null or
  ''' no row is set.
  ''' </summary>
  Public Function GetParentID() As Long?
    If moAgendaItem IsNot Nothing Then
      If moAgendaItem.IsParentItemIDNull Then
        Return Nothing
      Else
        Return moAgendaItem.ParentItemID
      End If
    ElseIf moMinutesItem IsNot Nothing Then
      If moMinutesItem.IsParentItemIDNull Then
        Return Nothing
      Else
        Return moMinutesItem.ParentItemID
      End If
    Else
      Return Nothing
    End If
  End Function

  ''' <summary>
  ''' Direct children are ordered by ItemNum. With fRecurse the list is depth-first pre-order, so
  ''' each child is followed by all its descendants. For example, children A (with child A1) and B
  ''' give A, A1, B.
  ''' </summary>
  Public Function GetChildren(Optional fRecurse As Boolean = False) As IEnumerable(Of AgendaOrMinutesItem)
    Dim oAns As New List(Of AgendaOrMinutesItem)

    If moAgendaItem IsNot Nothing Then
      For Each oItem As DB_1_0.AgendaItemRow In moCache.AgendaItem.Select("ParentItemID=" & moAgendaItem.AgendaItemID, "ItemNum")
        Dim oAgendaOrMinutesItem = New AgendaOrMinutesItem(oItem, moCache)
        oAns.Add(oAgendaOrMinutesItem)
        If fRecurse Then
          oAns.AddRange(oAgendaOrMinutesItem.GetChildren(True))
        End If
      Next
    ElseIf moMinutesItem IsNot Nothing Then
      For Each oItem As DB_1_0.MinutesItemRow In moCache.MinutesItem.Select("ParentItemID=" & moMinutesItem.MinutesItemID, "ItemNum")
        Dim oAgendaOrMinutesItem = New AgendaOrMinutesItem(oItem, moCache)
        oAns.Add(oAgendaOrMinutesItem)
        If fRecurse Then
          oAns.AddRange(oAgendaOrMinutesItem.GetChildren(True))
        End If
      Next
    End If

    Return oAns
  End Function

  ''' <summary>
  ''' Returns 0 unless the type is Resolution and the resolution is found. GetResolution is called
  ''' twice.
  ''' </summary>
  Public ReadOnly Property ResolutionID As Long
    Get
      If ItemType = MinutesItemType.Resolution AndAlso GetResolution() IsNot Nothing Then
        Return GetResolution.ResolutionID
      Else
        Return 0
      End If
    End Get
  End Property

  ''' <summary>
  ''' Returns 0 unless the type is PublicHearing and the hearing row is found.
  ''' </summary>
  Public ReadOnly Property PublicHearingID As Integer
    Get
      If ItemType = MinutesItemType.PublicHearing AndAlso GetPublicHearing() IsNot Nothing Then
        Return GetPublicHearing.PublicHearingID
      Else
        Return 0
      End If
    End Get
  End Property

  ''' <summary>
  ''' Returns 0 unless the type is Attachment and the attachment row is found.
  ''' </summary>
  Public ReadOnly Property AttachmentID As Integer
    Get
      If ItemType = MinutesItemType.Attachment AndAlso GetAttachment() IsNot Nothing Then
        Return GetAttachment.AttachmentID
      Else
        Return 0
      End If
    End Get
  End Property

  ''' <summary>
  ''' Returns 0 unless the type is Communication and the communication row is found.
  ''' </summary>
  Public ReadOnly Property CommunicationID As Integer
    Get
      If ItemType = MinutesItemType.Communication AndAlso GetCommunication() IsNot Nothing Then
        Return GetCommunication.CommunicationID
      Else
        Return 0
      End If
    End Get
  End Property


  ''' <summary>
  ''' Returns the MinutesID of the minutes being accepted, or 0.
  ''' </summary>
  Public ReadOnly Property AcceptMinutesID As Integer
    Get
      If ItemType = MinutesItemType.MinutesAcceptance AndAlso GetAcceptMinutes() IsNot Nothing Then
        Return GetAcceptMinutes.MinutesID
      Else
        Return 0
      End If
    End Get
  End Property

  ''' <summary>
  ''' Unlike the other child getters, this one guards on moCache instead of a Has check. A null or
  ''' zero SpeakerSignupID yields Nothing.
  ''' </summary>
  Public Function GetSpeakerSignup() As DB_1_0.SpeakerSignupRow
    If moCache Is Nothing Then Return Nothing
    Return GetChildItem(Of DB_1_0.SpeakerSignupRow)(moCache.SpeakerSignup, "SpeakerSignupID")
  End Function

  ''' <summary>
  ''' The printout resolution takes priority over the item's ResolutionID column.
  ''' </summary>
  Public Function GetResolution() As DB_1_0.ResolutionRow
    If moPrintoutResolution IsNot Nothing Then
      Return moPrintoutResolution
    Else
      If Not Me.HasResolution Then Return Nothing
      Return GetChildItem(Of DB_1_0.ResolutionRow)(moCache.Resolution, "ResolutionID")
    End If
  End Function

  Public Function GetPublicHearing() As DB_1_0.PublicHearingRow
    If Not Me.HasPublicHearing Then Return Nothing
    Return GetChildItem(Of DB_1_0.PublicHearingRow)(moCache.PublicHearing, "PublicHearingID")
  End Function

  ''' <summary>
  ''' The item stores the accepted minutes in AcceptMinutesID, but the Minutes table's key is
  ''' MinutesID, so both names are passed.
  ''' </summary>
  Public Function GetAcceptMinutes() As DB_1_0.MinutesRow
    'voting the minutes occurrs in the free meeting of an AgendaItem. In the minutes it is the child of the item that was open for public comment.
    If moCache Is Nothing Then Return Nothing
    Return GetChildItem(Of DB_1_0.MinutesRow)(moCache.Minutes, "AcceptMinutesID", "MinutesID")
  End Function

  Public Function GetCommunication() As DB_1_0.CommunicationRow
    If Not Me.HasCommunication Then Return Nothing
    Return GetChildItem(Of DB_1_0.CommunicationRow)(moCache.Communication, "CommunicationID")
  End Function

  Public Function GetAttachment() As DB_1_0.AttachmentRow
    If Not Me.HasAttachment Then Return Nothing
    Return GetChildItem(Of DB_1_0.AttachmentRow)(moCache.Attachment, "AttachmentID")
  End Function

  ''' <summary>
  ''' Reads sIDField from the wrapped row and filters oTable on sPrimaryKeyField, which defaults to
  ''' the same name. For example, AcceptMinutesID 17 becomes the filter "MinutesID=17". A null or
  ''' zero ID returns Nothing without a lookup.
  ''' </summary>
  Public Function GetChildItem(Of T As DataRow)(ByVal oTable As DataTable, ByVal sIDField As String, _
    Optional ByVal sPrimaryKeyField As String = "") As T
    If Util.Empty(sPrimaryKeyField) Then sPrimaryKeyField = sIDField
    Dim nID As Integer = GetPropertyValue(sIDField, 0)
    If nID = 0 Then
      Return Nothing
    Else
      Return Util.FindRow(oTable, sPrimaryKeyField & "=" & nID, Nothing, DataViewRowState.CurrentRows)
    End If
  End Function

  ''' <summary>
  ''' Checks the agenda row first, then the minutes row, and returns nullReturn when the column is
  ''' null. Any exception, such as a missing column or a failed conversion to T, also yields
  ''' nullReturn. A resolution-only wrapper always gets nullReturn.
  ''' </summary>
  Public Function GetPropertyValue(Of T)(ByVal sField As String, _
                                                                ByVal nullReturn As T) As T
    Dim oAns As T = nullReturn
    Try
      If moAgendaItem IsNot Nothing Then
        If moAgendaItem.IsNull(sField) Then Return nullReturn
        oAns = CType(moAgendaItem(sField), T)
      ElseIf moMinutesItem IsNot Nothing Then
        If moMinutesItem.IsNull(sField) Then Return nullReturn
        oAns = CType(moMinutesItem(sField), T)
      End If
    Catch ex As Exception
      oAns = nullReturn
    End Try
    Return oAns
  End Function

  ''' <summary>
  ''' Returns the meeting a resolution was sent on to. A Continuation vote routes through its work
  ''' item first. Otherwise the stored NextMeetingID column is used. Return Nothing in an Integer
  ''' function yields 0, so items without a resolution, agenda items and null columns all give 0.
  ''' </summary>
  Public Function GetNextMeetingID() As Integer
    If Not HasResolution Then
      Return Nothing
    End If

    If moMinutesItem Is Nothing Then Return Nothing
    ' Passing False means only a stored vote result can trigger continuation routing, never a
    ' substituted default.
    Dim oResult As DB_1_0.VoteResultRow = Me.VoteResult(False)
    ' The work item must match the resolution, this minutes item as its origin, and the
    ' Continuation work item type. Its MeetingID is the target.
    If oResult IsNot Nothing AndAlso oResult.VoteResultRoutingID = VoteResultRoutingType.Continuation Then
      'get next meeting from work item type
      Dim oWorkItem As DB_1_0.ResolutionApprovalRow = Util.FindRow(moCache.ResolutionApproval, "ResolutionID=" & Me.GetResolution.ResolutionID & " AND OriginMinutesItemID=" & moMinutesItem.MinutesItemID & " AND WorkItemTypeID=" &
                                                             CInt(WorkItemTypeType.Continuation), Nothing, DataViewRowState.CurrentRows)
      If oWorkItem IsNot Nothing Then
        Return oWorkItem.MeetingID
      End If
    End If
    'get next meeting from normal continuation mechanism, where a file is continued from one meeting to the next based
    'on the choices in AdjournMeeting.aspx
    Return GetPropertyValue(Of Integer)("NextMeetingID", Nothing)
  End Function

  ''' <summary>
  ''' Without an agenda row the minutes row is passed, even when it is Nothing.
  ''' </summary>
  Public Function GetSnapshot() As DB_1_0.SnapshotRow
    If moAgendaItem IsNot Nothing Then
      Return moCache.Util.GetSnapshot(moAgendaItem)
    Else
      Return moCache.Util.GetSnapshot(moMinutesItem)
    End If
  End Function

  ''' <summary>
  ''' An agenda item uses itself, and a minutes item uses its paired agenda item. Requests are
  ''' ordered by Created, and an empty list is returned when no agenda item can be found.
  ''' </summary>
  Public Function GetUpdateRequests() As IEnumerable(Of DB_1_0.AgendaUpdateRequestRow)
    Dim oAgendaItem = If(moAgendaItem, FindAgendaItemByMinutesItem())

    If oAgendaItem Is Nothing Then
      Return New List(Of DB_1_0.AgendaUpdateRequestRow)
    End If

    Return CType(moCache.AgendaUpdateRequest.Select("AgendaItemID=" & oAgendaItem.AgendaItemID, "Created"), IEnumerable(Of DB_1_0.AgendaUpdateRequestRow))

  End Function


  ''' <summary>
  ''' Finds the agenda item that matches this minutes item within the agenda of the same meeting.
  ''' Later assignments overwrite earlier ones, so the key priority is public hearing, then
  ''' communication, attachment and resolution. For example, ResolutionID 5 with AttachmentID 9
  ''' gives "AttachmentID = 9". Title is the key only when no child ID is present.
  ''' </summary>
  Private Function FindAgendaItemByMinutesItem() As DB_1_0.AgendaItemRow

    If Me.IsMinutesItem = False Then Return moAgendaItem

    Dim sWhere As String = "" 'ugly, fragile but fast, avoids over-the-database lookups
    If Not moMinutesItem.IsResolutionIDNull() Then sWhere = "ResolutionID = " & moMinutesItem.ResolutionID
    If Not moMinutesItem.IsAttachmentIDNull() Then sWhere = "AttachmentID = " & moMinutesItem.AttachmentID
    If Not moMinutesItem.IsCommunicationIDNull() Then sWhere = "CommunicationID = " & moMinutesItem.CommunicationID
    If Not moMinutesItem.IsPublicHearingIDNull() Then sWhere = "PublicHearingID = " & moMinutesItem.PublicHearingID

    ' Doubling single quotes keeps the title valid inside the filter literal, so O'Neil becomes
    ' 'O''Neil'.
    If Util.Empty(sWhere) AndAlso Not moMinutesItem.IsTitleNull() Then sWhere = "Title='" & moMinutesItem.Title.Replace("'", "''") & "'"


    If Util.Empty(sWhere) Then
      Return Nothing
    End If

    ' Walks from the minutes to the meeting to the agenda. A missing row at any hop returns
    ' Nothing, so items are never matched across meetings.
    Dim oMinutes As DB_1_0.MinutesRow = moCache.Minutes.FindByMinutesID(moMinutesItem.MinutesID)
    Dim oMeeting As DB_1_0.MeetingRow = If(oMinutes Is Nothing, Nothing, moCache.Meeting.FindByMeetingID(oMinutes.MeetingID))
    Dim oAgenda As DB_1_0.AgendaRow = If(oMeeting Is Nothing, Nothing, Util.FindRow(moCache.Agenda, "MeetingID=" & oMeeting.MeetingID, Nothing, DataViewRowState.CurrentRows))

    If oAgenda IsNot Nothing Then
      ' For example, "ResolutionID = 5 AND AgendaID = 12".
      sWhere &= " AND AgendaID = " & oAgenda.AgendaID
    Else
      Return Nothing
    End If

    Return Util.FindRow(moCache.AgendaItem, sWhere, Nothing, DataViewRowState.CurrentRows)

  End Function

  ''' <summary>
  ''' The mirror of FindAgendaItemByMinutesItem. It returns moMinutesItem for non-agenda wrappers,
  ''' uses the same key priority and title fallback, and restricts the match to the minutes of the
  ''' agenda's meeting.
  ''' </summary>
  Private Function FindMinutesItemByAgendaItem() As DB_1_0.MinutesItemRow

    If Me.IsAgendaItem = False Then Return moMinutesItem

    Dim sWhere As String = "" 'ugly, fragile but fast, avoids over-the-database lookups
    If Not moAgendaItem.IsResolutionIDNull() Then sWhere = "ResolutionID = " & moAgendaItem.ResolutionID
    If Not moAgendaItem.IsAttachmentIDNull() Then sWhere = "AttachmentID = " & moAgendaItem.AttachmentID
    If Not moAgendaItem.IsCommunicationIDNull() Then sWhere = "CommunicationID = " & moAgendaItem.CommunicationID
    If Not moAgendaItem.IsPublicHearingIDNull() Then sWhere = "PublicHearingID = " & moAgendaItem.PublicHearingID

    If Util.Empty(sWhere) AndAlso Not moAgendaItem.IsTitleNull() Then sWhere = "Title='" & moAgendaItem.Title.Replace("'", "''") & "'"


    If Util.Empty(sWhere) Then
      Return Nothing
    End If

    Dim oAgenda As DB_1_0.AgendaRow = moCache.Agenda.FindByAgendaID(moAgendaItem.AgendaID)
    Dim oMeeting As DB_1_0.MeetingRow = If(oAgenda Is Nothing, Nothing, moCache.Meeting.FindByMeetingID(oAgenda.MeetingID))
    ' The minutes are found by meeting, so the first minutes row for that meeting is the one used.
    Dim oMinutes As DB_1_0.MinutesRow = If(oMeeting Is Nothing, Nothing, Util.FindRow(moCache.Minutes, "MeetingID=" & oMeeting.MeetingID, Nothing, DataViewRowState.CurrentRows))

    If oMinutes IsNot Nothing Then
      sWhere &= " AND MinutesID = " & oMinutes.MinutesID
    Else
      Return Nothing
    End If

    Return Util.FindRow(moCache.MinutesItem, sWhere, Nothing, DataViewRowState.CurrentRows)

  End Function

  ''' <summary>
  ''' Resolution logs take priority over attachment logs. Sorting by Created ascending puts the
  ''' newest entry last. An empty array is returned otherwise.
  ''' </summary>
  Public Function GetLogs() As DB_1_0.ResLogRow()
    If HasResolution Then
      Dim oResolution As DB_1_0.ResolutionRow = GetResolution()
      Return CType(moCache.ResLog.Select("ResolutionID=" & oResolution.ResolutionID, "Created"), DB_1_0.ResLogRow())
    ElseIf HasAttachment Then
      Dim oAttachment As DB_1_0.AttachmentRow = Me.GetAttachment()
      Return CType(moCache.ResLog.Select("AttachmentID=" & oAttachment.AttachmentID, "Created"), DB_1_0.ResLogRow())
    Else
      Return New Generic.List(Of DB_1_0.ResLogRow)().ToArray()
    End If
  End Function

  ''' <summary>
  ''' With fUseLastLogTime and at least one log, the newest log's Created time wins. Otherwise the
  ''' child record's own update time is used, and other types return a fixed sentinel date.
  ''' </summary>
  Public ReadOnly Property LastModified(ByVal fUseLastLogTime As Boolean) As Date
    'note that this function will die on minutes items that don't come from Resolution, Attachment, Communication items
    'only for minutes created before we started creating ResLog entries when an agenda item is created (should be deleted 5 years after 2010)
    Get

      If fUseLastLogTime Then
        Dim Logs As DB_1_0.ResLogRow() = Me.GetLogs()
        If Logs.Length > 0 Then
          Return Logs(Logs.Length - 1).Created
        End If
      End If

      Select Case Me.ItemType
        ' Passes the communication's FileUpdated value and the sentinel date to Util.Ne.
        Case MinutesItemType.Communication : Return Util.Ne(GetCommunication()("FileUpdated"), New Date(1, 1, 2))
        Case MinutesItemType.Resolution : Return GetResolution.Updated
        Case MinutesItemType.Attachment : Return GetAttachment.Updated
        Case Else : Return New Date(1, 1, 2)
      End Select
    End Get
  End Property

  ''' <summary>
  ''' Follows the same log-first rule as LastModified. Communications and other types have no stored
  ''' updater and return -1.
  ''' </summary>
  Public ReadOnly Property LastModifiedByUserID(ByVal fUseLastLogUser As Boolean) As Integer
    'note that this function will die on minutes items that don't come from Resolution, Attachment, Communication items
    'only for minutes created before we started creating ResLog entries when an agenda item is created (should be deleted 5 years after 2010)
    Get

      If fUseLastLogUser Then
        Dim Logs As DB_1_0.ResLogRow() = Me.GetLogs()
        If Logs.Length > 0 Then
          Return Logs(Logs.Length - 1).UserID
        End If
      End If

      Select Case Me.ItemType
        Case MinutesItemType.Communication : Return -1
        Case MinutesItemType.Resolution : Return GetResolution.UpdatedUserID
        Case MinutesItemType.Attachment : Return GetAttachment.UpdatedUserID
        Case Else : Return -1
      End Select
    End Get
  End Property


  ''' <summary>
  ''' Returns False when no item row is set.
  ''' </summary>
  Public ReadOnly Property HasNotesInside As Boolean
    Get
      If moAgendaItem IsNot Nothing Then
        Return CheckNotesInside(moAgendaItem)
      ElseIf moMinutesItem IsNot Nothing Then
        Return CheckNotesInside(moMinutesItem)
      End If
      Return False
    End Get
  End Property

  ''' <summary>
  ''' True only for the five child-bearing types listed in FileTypeSupportsNotes.
  ''' </summary>
  Public ReadOnly Property SupportsNotes As Boolean
    Get
      Return FileTypeSupportsNotes(Me.ItemType)
    End Get
  End Property

  ''' <summary>
  ''' Scans direct children by ItemNum and returns True at the first child whose type supports
  ''' notes. A Monthly or OtherReports child returns the result of searching inside it, so later
  ''' siblings are not examined after that point.
  ''' </summary>
  Private Function CheckNotesInside(oItem As DB_1_0.MinutesItemRow) As Boolean
    For Each oInnerItem As DB_1_0.MinutesItemRow In moCache.MinutesItem.Select("ParentItemID =" & oItem.MinutesItemID, "ItemNum")
      If FileTypeSupportsNotes(oInnerItem.MinutesItemTypeID) Then Return True
      If oInnerItem.MinutesItemTypeID = MinutesItemType.Monthly Or oInnerItem.MinutesItemTypeID = MinutesItemType.OtherReports Then
        'look at monthly reports INSIDE monthly reports - eventually cross into procedural or consent items perhaps
        Return CheckNotesInside(oInnerItem)
      End If
    Next
    Return False
  End Function


  ''' <summary>
  ''' The agenda counterpart of the minutes scan above, with the same stop-at-first-report behavior.
  ''' </summary>
  Private Function CheckNotesInside(oItem As DB_1_0.AgendaItemRow) As Boolean
    For Each oInnerItem As DB_1_0.AgendaItemRow In moCache.AgendaItem.Select("ParentItemID =" & oItem.AgendaItemID, "ItemNum")
      If FileTypeSupportsNotes(oInnerItem.MinutesItemTypeID) Then Return True
      If oInnerItem.MinutesItemTypeID = MinutesItemType.Monthly Or oInnerItem.MinutesItemTypeID = MinutesItemType.OtherReports Then
        'look at monthly reports INSIDE monthly reports - eventually cross into procedural or consent items perhaps
        Return CheckNotesInside(oInnerItem)
      End If
    Next
    Return False
  End Function

  ''' <summary>
  ''' Communication, Resolution, Attachment, PublicHearing and MinutesAcceptance support notes.
  ''' Every other type does not.
  ''' </summary>
  Private Function FileTypeSupportsNotes(iType As MinutesItemType) As Boolean
    Select Case iType
      Case MinutesItemType.Communication,
           MinutesItemType.Resolution,
           MinutesItemType.Attachment,
           MinutesItemType.PublicHearing,
           MinutesItemType.MinutesAcceptance
        Return True
      Case Else
        Return False
    End Select
  End Function

  ''' <summary>
  ''' Checks direct children only; grandchildren are not examined.
  ''' </summary>
  Public ReadOnly Property HasChildAttachments As Boolean
    Get
      If moAgendaItem IsNot Nothing Then
        Return CheckChildAttachments(moAgendaItem)
      ElseIf moMinutesItem IsNot Nothing Then
        Return CheckChildAttachments(moMinutesItem)
      End If
      Return False
    End Get
  End Property

  ''' <summary>
  ''' Stops at the first direct child of type Attachment.
  ''' </summary>
  Private Function CheckChildAttachments(oItem As DB_1_0.AgendaItemRow) As Boolean
    For Each oInnerItem As DB_1_0.AgendaItemRow In moCache.AgendaItem.Select("ParentItemID =" & oItem.AgendaItemID, "ItemNum")
      If oInnerItem.MinutesItemTypeID = MinutesItemType.Attachment Then Return True
    Next
    Return False
  End Function

  Private Function CheckChildAttachments(oItem As DB_1_0.MinutesItemRow) As Boolean
    For Each oInnerItem As DB_1_0.MinutesItemRow In moCache.MinutesItem.Select("ParentItemID =" & oItem.MinutesItemID, "ItemNum")
      If oInnerItem.MinutesItemTypeID = MinutesItemType.Attachment Then Return True
    Next
    Return False
  End Function

  ''' <summary>
  ''' Uses the supplied DBUtil when given, and otherwise the global Main.Master.Cache rather than
  ''' moCache.
  ''' </summary>
  Public Function GetUserComment(Optional ByVal oUtil As DBUtil = Nothing) As DB_1_0.UserCommentRow
    If moAgendaItem IsNot Nothing Then
      If oUtil IsNot Nothing Then
        Return oUtil.GetUserComment(moAgendaItem)
      Else
        Return Main.Master.Cache.Util.GetUserComment(moAgendaItem)
      End If
    ElseIf moMinutesItem IsNot Nothing Then
      If oUtil IsNot Nothing Then
        Return oUtil.GetUserComment(moMinutesItem)
      Else
        Return Main.Master.Cache.Util.GetUserComment(moMinutesItem)
      End If
    Else
      Return Nothing
    End If
  End Function

  ''' <summary>
  ''' Only minutes items have a media position. Otherwise, or when the column is null, Nothing is
  ''' returned.
  ''' </summary>
  Public ReadOnly Property MediaPosition As Decimal?
    Get
      If moMinutesItem Is Nothing Then
        Return Nothing
      ElseIf moMinutesItem.IsMediaPositionNull Then
        Return Nothing
      Else
        Return moMinutesItem.MediaPosition
      End If
    End Get
  End Property
  ''' <summary>
  ''' Returns Nothing when no item row is set or the column is null.
  ''' </summary>
  Public ReadOnly Property FileFormat As String
    Get
      If moAgendaItem IsNot Nothing Then
        If moAgendaItem.IsFileFormatNull Then
          Return Nothing
        Else
          Return moAgendaItem.FileFormat
        End If
      ElseIf moMinutesItem IsNot Nothing Then
        If moMinutesItem.IsFileFormatNull Then
          Return Nothing
        Else
          Return moMinutesItem.FileFormat
        End If
      Else
        Return Nothing
      End If
    End Get
  End Property


  ''' <summary>
  ''' Returns Nothing when the column is null, missing or not convertible to a byte array.
  ''' </summary>
  Public ReadOnly Property FileData As Byte()
    Get
      Return GetPropertyValue(Of Byte())("FileData", Nothing)
    End Get
  End Property

  ''' <summary>
  ''' Uses the global Main.Master.Cache, not moCache. Agenda items and resolution-only wrappers
  ''' always report False.
  ''' </summary>
  Public ReadOnly Property IsDuplicate As Boolean
    Get
      If moMinutesItem IsNot Nothing Then
        Return Main.Master.Cache.Util.IsMinutesItemDuplicate(moMinutesItem)
      End If
      Return False
    End Get
  End Property

  ''' <summary>
  ''' The getter returns the child row chosen by ItemType. SpeakerSignup and untyped items give
  ''' Nothing. The setter delegates to the wrapped row, and a resolution-only wrapper throws on set.
  ''' </summary>
  Public Property Child As IDataRow Implements IWithSingleChild.Child
    Get
      Select Case Me.ItemType
        Case MinutesItemType.Resolution : Return GetResolution()
        Case MinutesItemType.Attachment : Return GetAttachment()
        Case MinutesItemType.Communication : Return GetCommunication()
        Case MinutesItemType.MinutesAcceptance : Return GetAcceptMinutes()
        Case MinutesItemType.PublicHearing : Return GetPublicHearing()
        Case Else : Return Nothing
      End Select
    End Get
    Set(value As IDataRow)
      If moAgendaItem IsNot Nothing Then
        moAgendaItem.Child = value
      ElseIf moMinutesItem IsNot Nothing Then
        moMinutesItem.Child = value
      Else
        Throw New Exception("Agenda or Minutes Item not set")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Lists the tables the Child getter can return. Minutes stands for the MinutesAcceptance case.
  ''' </summary>
  Public ReadOnly Property SupportedTableTypes As M2Table() Implements IWithSingleChild.SupportedTableTypes
    Get
      Return New M2Table() {M2Table.Resolution, M2Table.Attachment, M2Table.Communication, M2Table.Minutes, M2Table.PublicHearing}
    End Get
  End Property

  ''' <summary>
  ''' Delegates to the wrapped row and returns 0 when none is set.
  ''' </summary>
  Public Function GetOutlinePageNum(iVersion As AgendaMinutesType) As Integer
    If moAgendaItem IsNot Nothing Then
      Return moAgendaItem.GetOutlinePageNum(iVersion)
    ElseIf moMinutesItem IsNot Nothing Then
      Return moMinutesItem.GetOutlinePageNum(iVersion)
    Else
      Return 0
    End If
  End Function

  ''' <summary>
  ''' Delegates to the wrapped row and returns 0 when none is set.
  ''' </summary>
  Public Function GetAppendixPageNum(iVersion As AgendaMinutesType) As Integer
    If moAgendaItem IsNot Nothing Then
      Return moAgendaItem.GetAppendixPageNum(iVersion)
    ElseIf moMinutesItem IsNot Nothing Then
      Return moMinutesItem.GetAppendixPageNum(iVersion)
    Else
      Return 0
    End If
  End Function

  ''' <summary>
  ''' The file is taken from the first child present: resolution printout, then attachment, then
  ''' communication. Public hearings and other items return Nothing.
  ''' </summary>
  Public Function GetDataFile() As DataFile
    If HasResolution Then
      Return GetResolution().GetFile(DataFileType.ResolutionPrintout)
    ElseIf HasAttachment Then
      Return GetAttachment().GetFile(DataFileType.Attachment)
    ElseIf HasCommunication Then
      Return GetCommunication().GetFile(DataFileType.Communication)
    Else
      Return Nothing
    End If
  End Function
End Class
