' Wraps one template XML block and measures how well it fits an agenda or minutes item, so that a
' caller can pick among candidate blocks. MatchScore walks the block's attributes, skips those the
' generator's current repeater claims, and passes each one to InvokeFilterFunction. That function
' either resolves a "{...}" merge field through the generator or uses reflection to find the
' public method whose FilterAttribute key or alternate key equals the attribute name. The filter
' methods compare the generator's state (meeting row, version, repeater, current item) or the
' item's related rows against the attribute value through TextMatches, which holds the shared
' pattern language. GetTemplate returns a deep clone of the block's parent node, and Duplicate
' wraps a duplicate of the block with the same helper.
Imports M2Common
Imports Aspose.Words
Imports System.Text.RegularExpressions
Friend Class EnhancedTemplateItem
    ''' <summary>
    ''' Supplies the attributes tested by MatchScore, the preview text and the node that GetTemplate
    ''' clones.
    ''' </summary>
    Private moBlock As TemplateXMLBlock
    ''' <summary>
    ''' Gives access to the Generator whose state the filter methods read; Duplicate passes it on to
    ''' the copy.
    ''' </summary>
    Private moHelper As EnhancedTemplateHelperNew

    Public Function GetPreviewText() As String
        Return moBlock.GetPreviewText()
    End Function

    ''' <summary>
    ''' Same object as moHelper.Generator, which some filters use directly.
    ''' </summary>
    Private ReadOnly Property Generator() As TalraLix.Generator
        Get
            Return moHelper.Generator
        End Get
    End Property

    Public Sub New(ByVal oHelper As EnhancedTemplateHelperNew, ByVal oBlock As TemplateXMLBlock)
        moHelper = oHelper
        moBlock = oBlock
    End Sub

    ''' <summary>
    ''' Returns Nothing when the block lacks the key, so callers such as AutoIndent can treat a
    ''' missing attribute as unset.
    ''' </summary>
    Public Function GetAttribute(sKey As String) As String
        If moBlock.Attributes.ContainsKey(sKey) Then
            Return moBlock.Attributes(sKey)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Nothing when the attribute is absent or not a number; parsing follows the invariant culture.
    ''' </summary>
    Public ReadOnly Property AutoIndent As Double?
        Get
            Dim sVal = GetAttribute("AutoIndent")
            If Util.Empty(sVal) Then Return Nothing
            Dim d As Double
            If Double.TryParse(sVal, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, d) = False Then
                Return Nothing
            End If
            Return d
        End Get
    End Property

    ''' <summary>
    ''' Scores start at 1 and rise by one for each attribute that passes, so a block with Type and
    ''' Level attributes that both match scores 3. A block with no attributes, or with only repeater
    ''' attributes, scores 1. Any failing attribute returns 0 at once.
    ''' </summary>
    Public Function MatchScore(ByVal oItem As AgendaOrMinutesItem) As Integer
        'include the match score or set to 0 for automatic disqualification
        Dim iScore As Integer = 1

        For Each sKey As String In moBlock.Attributes.Keys
            'if we are in a repeater ignore the filter attributes that
            'are the same type as the items in the repeater
            If Generator.CurrentRepeater IsNot Nothing Then
                ' Attributes that the repeater handles itself neither disqualify the block nor add
                ' to its score.
                If Generator.CurrentRepeater.IsRepeaterAttribute(sKey) Then Continue For
            End If

            ' Unknown keys and filters that throw also land here as False, so a misspelled
            ' attribute disqualifies the block.
            If Not InvokeFilterFunction(sKey, moBlock.Attributes(sKey), oItem) Then Return 0
            iScore = iScore + 1
        Next

        Return iScore
    End Function

    ''' <summary>
    ''' Returns the filter's verdict for one attribute. The value is a pattern in TextMatches syntax
    ''' unless the filter parses it itself, as Level and IsConsent do.
    ''' </summary>
    Private Function InvokeFilterFunction(sKey As String, sValue As String, ByVal oItem As AgendaOrMinutesItem) As Boolean
        Try
            ' Keys written as merge fields bypass the reflection lookup completely.
            If sKey.StartsWith("{") Then Return MatchMergeField(sKey, sValue, oItem)
            ' GetMethods lists public members only, which is why every filter method below is
            ' Public. The first method whose key or alternate key equals sKey is invoked with
            ' (item, value), matching the filter signatures.
            Dim methods As System.Reflection.MethodInfo() = Me.GetType().GetMethods()
            For Each m As System.Reflection.MethodInfo In methods
                Dim attributes As FilterAttribute() = CType(m.GetCustomAttributes(GetType(FilterAttribute), False), FilterAttribute())
                If attributes.Length = 1 Then
                    If (attributes(0).Key = sKey) Or (attributes(0).AlternateKey = sKey) Then
                        Return CType(m.Invoke(Me, {oItem, sValue}), Boolean)
                    End If
                End If
            Next
        Catch ex As Exception
            ' Exceptions inside an invoked filter, such as Convert.ToInt16 on a non-numeric Level,
            ' arrive wrapped by Invoke and end here, so a bad value fails the match instead of
            ' aborting generation.
            Return False
        End Try
        Return False
    End Function

    ''' <summary>
    ''' The attribute value is the pattern and the generator's resolved text is the subject, so
    ''' "{SomeField}"="*draft*" passes when the resolved text contains "draft".
    ''' </summary>
    Private Function MatchMergeField(sMergeField As String, sValue As String, ByVal oItem As AgendaOrMinutesItem) As Boolean
        Dim sResolvedText = moHelper.Generator.ResolveText(sMergeField)
        Return TextMatches(sValue, sResolvedText)
    End Function

#Region " Filter Attributes "
    ''' <summary>
    ''' Marks a public method as the filter for the attribute named Key. AlternateKey stays Nothing
    ''' with the one-argument constructor, so only Key can select such a method.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Method)>
    Public Class FilterAttribute
        Inherits Attribute

        Public Key As String
        Public AlternateKey As String

        Public Sub New(sKey As String)
            Key = sKey
        End Sub
        Public Sub New(ByVal sKey As String, ByVal sAltKey As String)
            Key = sKey
            AlternateKey = sAltKey
        End Sub
    End Class

    ''' <summary>
    ''' Name and AutoIndent are block settings rather than conditions. Their filters accept every
    ''' value, so such an attribute only raises the score by one.
    ''' </summary>
    <FilterAttribute("Name")>
    Public Function _MatchName(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        Return True
    End Function

    <FilterAttribute("AutoIndent")>
    Public Function _MatchA(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        Return True
    End Function

    <FilterAttribute("MeetingType")>
    Public Function _MatchMeetingType(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        ' Compares against the meeting being generated, not the item, so every item in the meeting
        ' gets the same result.
        Dim moMeeting = Generator.MeetingRow
        Dim oMeetingType As DB_1_0.MeetingTypeRow = moMeeting.MeetingTypeRow
        Return TextMatches(sValue, oMeetingType.MeetingTypeName)
    End Function
    <FilterAttribute("MeetingGroup")>
    Public Function _MatchMeetingGroup(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        Dim moMeeting = Generator.MeetingRow
        Dim oGroup As DB_1_0.DepartmentRow = moMeeting.DepartmentRow
        ' Either the short or the formal department name may satisfy the pattern.
        Return TextMatches(sValue, oGroup.DepartmentName) Or TextMatches(sValue, oGroup.DepartmentFormalName)
    End Function
    <FilterAttribute("MeetingGroupType")>
    Public Function _MatchMeetingGroupType(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        Dim moMeeting = Generator.MeetingRow
        Dim oGroupType As DB_1_0.OrgGroupTypeRow = moMeeting.DepartmentRow.OrgGroupTypeRow
        ' A department without a group type fails the filter instead of matching an empty name.
        If oGroupType Is Nothing Then Return False
        Return TextMatches(sValue, oGroupType.OrgGroupTypeName)
    End Function

    <FilterAttribute("DocType")>
    Public Function _MatchDocType(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean

        'get the version from the generator
        Dim sDocType = "unknown"
        ' Groups the packet versions into broad document kinds so that one template attribute can
        ' cover all audiences.
        Select Case Generator.Version
            Case TemplateSetDocType.AgendaPacketBoardMember, TemplateSetDocType.AgendaPacketFull, TemplateSetDocType.AgendaPacketPublic, TemplateSetDocType.AgendaPacketStaff
                sDocType = "Agenda"
            Case TemplateSetDocType.MinutesPacketBoardMember, TemplateSetDocType.MinutesPacketFull, TemplateSetDocType.MinutesPacketPublic, TemplateSetDocType.MinutesPacketStaff
                sDocType = "Minutes"
            Case TemplateSetDocType.CommunicationPacket, TemplateSetDocType.TranslationDeliveryLetter
                sDocType = "Letter"
            ' Checked in order, so a mini packet that is also a printout is reported as
            ' "MiniPacket". When none applies the kind stays "unknown".
            Case Else
                'check for other document types
                If Generator.GeneratingMiniPacket Then
                    sDocType = "MiniPacket"
                ElseIf Generator.GeneratingPrintout AndAlso Not Generator.GeneratingMiniPacket Then
                    sDocType = "Printout"
                ElseIf Generator.GeneratingAppendix Then
                    sDocType = "Appendix"
                ElseIf Not Util.Empty(Generator.SupplementalReportName) Then
                    sDocType = Generator.SupplementalReportName
                End If
        End Select

        If TextMatches(sValue, sDocType) Then Return True

        'now check for workflow printout
        If Generator.GeneratingWorkflowPrintout Then sDocType = "WorkflowPrintout"
        ' Second chance: during a workflow printout, a block tagged "WorkflowPrintout" matches
        ' even when the first category did not.
        Return TextMatches(sValue, sDocType)

    End Function
    <FilterAttribute("Version", "DocVersion")>
    Public Function _MatchVersion(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean

        'get the version from the generator
        Dim sDocVersion = "unknown"
        ' Only the four audience packets get a name. Every other version, listed or not, leaves
        ' "unknown", which a pattern such as "*" or "unknown" still matches.
        Select Case Generator.Version
            Case TemplateSetDocType.AgendaPacketBoardMember, TemplateSetDocType.MinutesPacketBoardMember
                sDocVersion = "Board"
            Case TemplateSetDocType.AgendaPacketFull, TemplateSetDocType.MinutesPacketFull
                sDocVersion = "Full"
            Case TemplateSetDocType.AgendaPacketPublic, TemplateSetDocType.MinutesPacketPublic
                sDocVersion = "Public"
            Case TemplateSetDocType.AgendaPacketStaff, TemplateSetDocType.MinutesPacketStaff
                sDocVersion = "Staff"
            Case TemplateSetDocType.WebSession
            Case TemplateSetDocType.Minutes
            Case TemplateSetDocType.AdminFees
            Case TemplateSetDocType.CommunicationPacket
            Case TemplateSetDocType.Ordinance
            Case TemplateSetDocType.Resolution
        End Select
        Return TextMatches(sValue, sDocVersion)
    End Function

    <FilterAttribute("Type", "ItemType")>
    Public Function _MatchType(oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        ' This check precedes the repeater branch, so a missing item fails the filter even inside
        ' a repeater.
        If oItem Is Nothing Then Return False
        Dim sItemType As String
        If Generator.CurrentRepeater IsNot Nothing Then
            ' Late-bound read of the repeater data item's Type member, since its static type is
            ' not fixed here.
            sItemType = CObj(Generator.CurrentRepeater.CurrentDataItem).Type
        ElseIf moHelper.Generator.CurrentLegalNotice IsNot Nothing Then
            sItemType = "LegalNotice"
        Else
            ' Outside repeaters and legal notices, the enum member name of the item type is
            ' compared, e.g. "Resolution".
            sItemType = oItem.ItemType.ToString()
        End If
        Return TextMatches(sValue, sItemType)
    End Function
    <FilterAttribute("SubType")>
    Public Function _MatchSubType(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        ' Order matters: repeater data first, then two fixed names for communication packets and
        ' translation letters, then the item's resolution type, then its communication type. In
        ' the two fixed-name checks the arguments are swapped, so the attribute value itself is
        ' tested against the literal name.
        If Generator.CurrentRepeater IsNot Nothing Then
            Return TextMatches(sValue, CObj(Generator.CurrentRepeater.CurrentDataItem).SubType)
        ElseIf Generator.Version = TemplateSetDocType.CommunicationPacket AndAlso TextMatches("Legi File", sValue) Then
            Return True
        ElseIf Generator.Version = TemplateSetDocType.TranslationDeliveryLetter AndAlso TextMatches("Legal Notice", sValue) Then
            Return True
        ElseIf oItem Is Nothing Then
            Return False
        Else
            'new - get the resolution type
            Dim oResolutionRow = oItem.GetResolution
            ' An item with a resolution is judged only by the resolution's type, even if it also
            ' has a communication.
            If oResolutionRow IsNot Nothing Then
                Dim oResolutionType As DB_1_0.LegiFileTypeRow = oResolutionRow.LegiFileTypeRow
                If oResolutionType Is Nothing Then Return False
                Return TextMatches(sValue, oResolutionType.LegiFileTypeName)
            Else
                Dim oCommunication = oItem.GetCommunication
                If oCommunication IsNot Nothing Then
                    Dim oCommunicationType As DB_1_0.CommunicationTypeRow = oCommunication.CommunicationTypeRow
                    If oCommunicationType Is Nothing Then Return False
                    Return TextMatches(sValue, oCommunicationType.CommunicationTypeName)
                Else
                    Return False
                End If
            End If
        End If
    End Function

    <FilterAttribute("Level")>
    Public Function _MatchLevel(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        If oItem Is Nothing Then Return False
        ' The value must parse as a 16-bit integer. Otherwise the throw is caught by
        ' InvokeFilterFunction and the filter fails.
        Return Convert.ToInt16(sValue) = oItem.Depth
    End Function
    <FilterAttribute("IsConsent")>
    Public Function _MatchIsConsent(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        If oItem Is Nothing Then Return False
        ' Convert.ToBoolean accepts only "True" or "False" in any case. "yes" throws and the
        ' filter fails.
        Dim bVal = Convert.ToBoolean(sValue)
        Return oItem.IsConsent = bVal
    End Function
    <FilterAttribute("Category")>
    Public Function _MatchCategory(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        If oItem Is Nothing Then Return False
        Dim oResolutionRow = oItem.GetResolution
        If oResolutionRow Is Nothing Then Return False
        Dim oCategory = oResolutionRow.ResolutionCategoryRow
        If oCategory Is Nothing Then Return False
        Return TextMatches(sValue, oCategory.ResolutionCategoryName)
    End Function
    <FilterAttribute("Projects")>
    Public Function _MatchProjects(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        If oItem Is Nothing Then Return False
        Dim oResolutionRow = oItem.GetResolution
        If oResolutionRow Is Nothing Then Return False
        ' The names are joined with commas, so TextMatches tests each project separately: "Roads"
        ' passes for "Parks,Roads", and "Parks+Roads" requires both.
        Dim sProjects = Generator.DataCacheUtil.GetResolutionProjectNames(CInt(oResolutionRow.ResolutionID), ",")
        Return TextMatches(sValue, sProjects)
    End Function
    <FilterAttribute("Functions")>
    Public Function _MatchFunctions(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        If oItem Is Nothing Then Return False
        Dim oResolutionRow = oItem.GetResolution
        If oResolutionRow Is Nothing Then Return False
        Dim sFunctions = Generator.DataCacheUtil.GetResolutionFunctionNames(CInt(oResolutionRow.ResolutionID), ",")
        Return TextMatches(sValue, sFunctions)
    End Function
    <FilterAttribute("Department")>
    Public Function _MatchDepartment(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        If oItem Is Nothing Then Return False
        Dim oDepartment As DB_1_0.DepartmentRow = Nothing
        ' When an item has both a resolution and an attachment, the attachment's department
        ' replaces the resolution's department.
        If oItem.HasResolution Then
            oDepartment = oItem.GetResolution.DepartmentRowByDepartmentResolution
        End If
        If oItem.HasAttachment Then
            oDepartment = oItem.GetAttachment.DepartmentRow
        End If

        If oDepartment Is Nothing Then Return False
        Return TextMatches(sValue, oDepartment.DepartmentName) Or TextMatches(sValue, oDepartment.DepartmentFormalName)
    End Function
    <FilterAttribute("Title")>
    Public Function _MatchTitle(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        If oItem Is Nothing Then Return False
        ' The first related record present decides the title; later kinds are not consulted.
        If oItem.HasResolution Then
            Return TextMatches(sValue, oItem.GetResolution.Title)
        ElseIf oItem.HasAttachment Then
            Return TextMatches(sValue, oItem.GetAttachment.Title)
        ElseIf oItem.HasCommunication Then
            Return TextMatches(sValue, oItem.GetCommunication.Subject)
        ElseIf oItem.HasPublicHearing Then
            Return TextMatches(sValue, oItem.GetPublicHearing.Title)
        End If
        ' Items with none of those records fall back to a "Title" property, defaulting to empty,
        ' which only an empty or wildcard pattern matches.
        Return TextMatches(sValue, oItem.GetPropertyValue(Of String)("Title", ""))
    End Function
    <FilterAttribute("ResStatus")>
    Public Function _MatchResStatus(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        Dim oResolutionRow = oItem.GetResolution
        If oResolutionRow Is Nothing Then Return False
        ' The status ID is cast to the enum and compared by member name.
        Dim sStatus As String = CType(oResolutionRow.ResolutionStatusID, ResolutionStatus).ToString()
        Return TextMatches(sValue, sStatus)
    End Function

    <FilterAttribute("ResBody")>
    Public Function _MatchResBody(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        Dim oResolutionRow = oItem.GetResolution
        If oResolutionRow Is Nothing Then Return False
        ' Because a perfect match is required, body patterns normally need wildcards, such as
        ' "*budget*".
        Dim sRawFile = moHelper.Generator.FileRetriever.GetResolutionPath(moHelper.Generator.CurrentItem.GetResolution().ResolutionID)
        Dim sFileData = MergeFileHelper.FileDataToString(moHelper.Generator, oResolutionRow, "FileData", "FileFormat", sRawFile)
        ' When no text came from the stored data but a file format is recorded, the document at
        ' the resolution path is loaded with Aspose and its plain text is used.
        If Util.Empty(sFileData) AndAlso Not oResolutionRow.IsFileFormatNull Then
            Dim sPath As String = moHelper.Generator.FileRetriever.GetResolutionPath(oResolutionRow.ResolutionID)
            If Not Util.Empty(sPath) Then
                sFileData = AsposeHelper.LoadDocument(sPath).Range.Text
            End If
        End If

        ' Normalises an absent body to "", so an empty pattern matches a resolution without a
        ' body.
        If Util.Empty(sFileData) Then sFileData = ""
        Return TextMatches(sValue, sFileData)
    End Function
    <FilterAttribute("ResComments")>
    Public Function _MatchResComments(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        Dim oResolutionRow = oItem.GetResolution
        If oResolutionRow Is Nothing Then Return False
        Dim sRawFile = moHelper.Generator.FileRetriever.GetResolutionCommentsPath(moHelper.Generator.CurrentItem.GetResolution().ResolutionID)
        ' Same approach as ResBody, using the comments columns and path but without the
        ' document-loading fallback.
        Dim sFileData = MergeFileHelper.FileDataToString(moHelper.Generator, oResolutionRow, "FileDataComments", "FileFormatComments", sRawFile)
        If Util.Empty(sFileData) Then sFileData = ""
        Return TextMatches(sValue, sFileData)
    End Function

    <FilterAttribute("HasRequestedUpdates")>
    Public Function _MatchHasRequestedUpdates(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean

        Dim bHasRequestedUpdates As Boolean
        ' The update requests are copied into a list only to count them; any request counts as
        ' having updates.
        If New List(Of DB_1_0.AgendaUpdateRequestRow)(oItem.GetUpdateRequests).Count > 0 Then bHasRequestedUpdates = True Else bHasRequestedUpdates = False

#Region " Confirm necessary values "

        sValue = sValue.Trim.ToLower
        Dim bValue As Boolean

        ' Accepts true/yes and false/no after trimming and lowering. Any other value leaves bValue
        ' False, so it matches only items without requests.
        Select Case sValue
            Case "true", "yes"
                bValue = True
            Case "false", "no"
                bValue = False
        End Select
#End Region
        Return bHasRequestedUpdates = bValue

    End Function

    <FilterAttribute("AgendaRevised")>
    Public Function _MatchAgendaRevised(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean


        ' Asks whether the meeting's agenda changed after publication, evaluated at the current
        ' time. It is the same for every item in the meeting.
        Dim bHasBeenRevised As Boolean = moHelper.Generator.MeetingRow.AgendaUpdatedSincePublished(Now)

#Region " Confirm necessary values "

        sValue = sValue.Trim.ToLower
        Dim bValue As Boolean

        Select Case sValue
            Case "true", "yes"
                bValue = True
            Case "false", "no"
                bValue = False
        End Select
#End Region

        Return bHasBeenRevised = bValue
    End Function

    <FilterAttribute("ResDiscussion")>
    Public Function _MatchResDiscussion(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        Dim oResolutionRow = oItem.GetResolution
        If oResolutionRow Is Nothing Then Return False
        Dim sRawFile = moHelper.Generator.FileRetriever.GetResolutionDiscussionPath(moHelper.Generator.CurrentItem.GetResolution().ResolutionID)
        ' Same approach as ResComments, using the discussion columns and path.
        Dim sFileData = MergeFileHelper.FileDataToString(moHelper.Generator, oResolutionRow, "FileDataDiscussion", "FileFormatDiscussion", sRawFile)
        If Util.Empty(sFileData) Then sFileData = ""
        Return TextMatches(sValue, sFileData)
    End Function
    <FilterAttribute("ResNum")>
    Public Function _MatchResNum(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        Dim oResolutionRow = oItem.GetResolution
        If oResolutionRow Is Nothing Then Return False
        ' The formatted resolution number is compared as text, so wildcards such as "2023-*"
        ' apply.
        Dim sNum = Generator.DataCacheUtil.GetResolutionNum(oResolutionRow.ResolutionID, True)
        Return TextMatches(sValue, sNum)
    End Function
    <FilterAttribute("Sponsors", "ResSponsors")>
    Public Function _MatchSponsors(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        Dim oResolutionRow = oItem.GetResolution
        If oResolutionRow Is Nothing Then Return False
        Dim sList = ""
        ' Builds "Name1, Name2, " with a trailing separator. TextMatches trims and splits on
        ' commas, so "smith" passes when any sponsor is named Smith, and "smith+jones" needs both.
        For Each oResolutionSponsorRow As DB_1_0.ResolutionSponsorRow In moHelper.Generator.DataCache.ResolutionSponsor.Select("ResolutionID = " & oResolutionRow.ResolutionID)
            sList &= Generator.DataCacheUtil.GetUserFullName(oResolutionSponsorRow.UserAccountRow, "Unknown") & ", "
        Next
        Return TextMatches(sValue, sList)
    End Function
    <FilterAttribute("ShortTitle")>
    Public Function _MatchShortTitle(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        If oItem Is Nothing Then Return False
        If oItem.HasResolution Then
            Return TextMatches(sValue, oItem.GetResolution.ShortTitle)
        ElseIf oItem.HasPublicHearing Then
            Return TextMatches(sValue, oItem.GetPublicHearing.ShortTitle)
        End If
        ' Items with neither a resolution nor a public hearing have no short title and fail.
        Return False
    End Function
    <FilterAttribute("Parent")>
    Public Function _MatchParentTitle(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        If oItem Is Nothing Then Return False
        ' Walks every ancestor up to the root and passes on the first ancestor whose title
        ' matches; the item's own title is not tested.
        Dim oParent = oItem.GetParent
        While oParent IsNot Nothing
            If _MatchTitle(oParent, sValue) Then Return True
            oParent = oParent.GetParent
        End While
        Return False
    End Function
    <FilterAttribute("Tag")>
    Public Function _MatchTag(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        If oItem Is Nothing Then Return False
        ' Items without a tag fail rather than matching an empty name.
        Dim oTag As DB_1_0.TagRow = oItem.GetTag
        If oTag Is Nothing Then Return False
        Return TextMatches(sValue, oTag.TagName)
    End Function
    <FilterAttribute("Flag")>
    Public Function _MatchFlag(ByVal oItem As AgendaOrMinutesItem, sValue As String) As Boolean
        If oItem Is Nothing Then Return False
        ' Items without a flag status fail rather than matching an empty name.
        Dim oFlagStatus As DB_1_0.FlagStatusRow = oItem.GetFlag
        If oFlagStatus Is Nothing Then Return False
        Return TextMatches(sValue, oFlagStatus.FlagStatusName)
    End Function
#End Region

    ''' <summary>
    ''' Pattern language shared by all filters. It ignores case and surrounding spaces, treats a
    ''' leading "~" as negation, reads "regex=" as a raw regular expression, turns "*" into a
    ''' wildcard, and makes "+" require every part and "," accept any part, each tested against the
    ''' comma-separated names in the text.
    ''' </summary>
    Private Function TextMatches(ByVal sPattern As String, ByVal sText As String) As Boolean
        sPattern = sPattern.ToLower.Trim()
        sText = sText.ToLower.Trim()
        ' Negation strips one "~" and inverts the recursive result, so "~public" matches any text
        ' except "public", and "~~x" equals "x".
        If sPattern.StartsWith("~") Then
            sPattern = sPattern.Substring(1)
            Return Not TextMatches(sPattern, sText)
        End If
        ' An empty pattern matches only empty text; it is not a wildcard.
        If sPattern.Length = 0 Then Return sText.Length = 0

#Region " Added 022011 - Refactored 062011 "
        'If the value starts with regex this is a regular expression, otherwise turn it into one after converting
        'the asterisk wildcard characters (*) into wildcard commands (.*)+


        If sPattern.StartsWith("regex=") Then
            ' The rest is used as a regular expression unchanged; only the space handling and the
            ' perfect-match rule below still apply.
            sPattern = sPattern.Substring(6)
        Else
            ' Plain equality is accepted before any regex work, so literal values with regex
            ' metacharacters still match themselves.
            If Util.EqualsIgnoreCase(sPattern, sText) Then Return True
            ' Escaping makes every character literal; "*" becomes "\*" and "+" becomes "\+", which
            ' the steps below rely on.
            sPattern = Regex.Escape(sPattern)
            ' Collapses runs of escaped stars, so "a**b" behaves like "a*b".
            sPattern = Regex.Replace(sPattern, "(\\\*)\1+", "$1")
            ' Example: "regular*" escapes to "regular\*" and becomes "regular.*", which matches
            ' "regular session".
            If sPattern.Contains("*") Then sPattern = sPattern.Replace("\*", ".*")
        End If
        ' Regex.Escape turns each space into "\ ". The line below undoes that in the pattern so
        ' patterns with spaces stay readable; the text is matched as it is.

        'allow spaces in regular expressions
        sPattern = sPattern.Replace("\ ", " ")

        ' The whole text must match; partial hits fall through to the split checks below.
        If RegexIsPerfectMatch(sText, sPattern, RegexOptions.IgnoreCase) Then Return True
#End Region

        'enhanced checking for multiple names in the text
        If sPattern.Contains("\+") Then
            ' "+" has been escaped to "\+", so splitting on "\+" yields the required parts. Each
            ' part must perfectly match at least one comma-separated, trimmed name in the text.
            Dim sPatterns As String() = Split(sPattern, "\+")
            For Each sp As String In sPatterns
                Dim bFoundThisOne As Boolean = False
                Dim sNames As String() = Split(sText, ",")
                For Each sn As String In sNames
                    If RegexIsPerfectMatch(sn.Trim, sp.Trim, RegexOptions.IgnoreCase) Then
                        bFoundThisOne = True
                        Exit For
                    End If
                Next
                ' One missing part fails the whole conjunction.
                If bFoundThisOne = False Then Return False
            Next
            Return True
        End If

        ' Commas survive escaping, so "a,b" yields two alternatives. Any alternative matching any
        ' name in the text is enough: "staff,board" matches "public, board".
        Dim patterns As String() = Split(sPattern, ",")
        For Each p As String In patterns
            Dim names As String() = Split(sText, ",")
            For Each n As String In names
                If RegexIsPerfectMatch(n.Trim, p.Trim, RegexOptions.IgnoreCase) Then Return True
            Next
        Next
        Return False
    End Function
    ''' <summary>
    ''' Reports whether the leftmost match covers the whole text. "con" against "consent" finds a
    ''' 3-character match and fails. "a|ab" against "ab" also fails, because the leftmost match is
    ''' only "a".
    ''' </summary>
    Private Function RegexIsPerfectMatch(sText As String, sPattern As String, oOpt As RegexOptions) As Boolean
        Dim oMatch As Match = Regex.Match(sText, sPattern, oOpt)
        If oMatch Is Nothing OrElse oMatch.Success = False Then
            Return False
        Else
            Return oMatch.Length = sText.Length
        End If
    End Function
    ''' <summary>
    ''' Returns a deep clone of the block's parent node, so callers can insert or modify the copy
    ''' while the block's own node stays as it was.
    ''' </summary>
    Public Function GetTemplate() As CompositeNode
        Return moBlock.ParentNode.Clone(True)
    End Function

    ''' <summary>
    ''' The copy shares the helper, and therefore the generator, but wraps a duplicate of the block.
    ''' </summary>
    Public Function Duplicate() As EnhancedTemplateItem
        Return New EnhancedTemplateItem(moHelper, moBlock.Duplicate())
    End Function
End Class
