' Decides whether a template block in a Word document applies to an agenda or minutes item, and
' supplies file paths and progress reporting to a document generator. Each EnhancedTemplateItem
' holds a range and a dictionary of filters. MatchScore looks up each filter key, through
' reflection, on a method carrying the same FilterAttribute key, and calls it. Most filters
' compare text through TextMatches, which supports "*" wildcards, a "regex=" prefix and
' comma-separated alternatives. AMClientGeneratorInterop passes path, cache and progress requests
' on to Main.Data and the main form. RegisterGenerator must run before GetTemplateSetItemPath,
' because that method reads the registered generator. Option Compare Text makes "=" string
' comparisons in this file ignore case.
Option Compare Text

Imports M2Common
Imports System.Text.RegularExpressions
Imports MinuteTraqMisc

Friend Class EnhancedTemplateItem

  'If loose typing is a problem here as it currently is in my opinion,
  'use of reflection will be required to provide more strong typing

  Private moRange As Microsoft.Office.Interop.Word.Range
  ''' <summary>
  ''' The constructor replaces this with the caller's dictionary, so both share one object. Each key
  ''' names a filter and each value is that filter's pattern text.
  ''' </summary>
  Private moFilters As New Dictionary(Of String, String)
  Private moHelper As EnhancedTemplateHelper

  Sub New(ByVal oHelper As EnhancedTemplateHelper, ByVal oRange As Microsoft.Office.Interop.Word.Range, ByVal oAttrs As Dictionary(Of String, String))
    'lets just do a basic ctor that matches the loose typing of the previous code
    moHelper = oHelper
    ' Duplicate gives this item its own Range, so later moves of the caller's range do not shift
    ' the stored block.
    moRange = oRange.Duplicate
    moFilters = oAttrs
  End Sub

  ''' <summary>
  ''' Returns 0 when any filter fails; otherwise returns 1 plus the number of filters. For example,
  ''' two passing filters give 3, and an item with no filters gives 1.
  ''' </summary>
  Public Function MatchScore(ByVal oItem As AgendaOrMinutesItem) As Integer
    'start at one to prevent a match with 0 meeting conditions from being treated the same as a non-match.
    Dim iTotalScore = 1
    For Each sKey As String In moFilters.Keys
      If InvokeFilterFunction(sKey, moFilters(sKey), oItem) Then
        iTotalScore += 1
      Else
        ' The first failing filter ends the loop, so the filters after it are never evaluated.
        Return 0
      End If
    Next
    Return iTotalScore
  End Function

  ''' <summary>
  ''' Unknown keys, and filter methods that throw, both give False, which makes MatchScore return 0.
  ''' The key comparison ignores case because of Option Compare Text. GetMethods() without binding
  ''' flags lists only public methods, so a filter method must stay public (the default for an
  ''' unmarked Function) to be found.
  ''' </summary>
  Private Function InvokeFilterFunction(ByVal sKey As String, ByVal sValue As String, ByVal oItem As AgendaOrMinutesItem) As Boolean
    Try
      Dim minfos() As Reflection.MethodInfo = Me.GetType.GetMethods()
      For Each minfo As Reflection.MethodInfo In minfos
        Dim attribs As FilterAttribute() = minfo.GetCustomAttributes(GetType(FilterAttribute), False)
        If (attribs.Length = 1) AndAlso (attribs(0).Key = sKey) Then
          ' The argument order {item, value} must match the signature of every filter method.
          Return minfo.Invoke(Me, {oItem, sValue})
        End If
      Next
    Catch ex As Exception
      Return False
    End Try
    Return False
  End Function

  ''' <summary>
  ''' This filter ignores the item, so it also works when the item is Nothing.
  ''' </summary>
  <FilterAttribute("MeetingType")> Function _MatchMeetingType(ByVal oItem As AgendaOrMinutesItem, ByVal sValue As String) As Boolean
    Dim oType As DB_1_0.MeetingTypeRow = moHelper.Meeting.MeetingTypeRow
    Return TextMatches(sValue, oType.MeetingTypeName)
  End Function

  <FilterAttribute("MeetingGroup")> Function _MatchMeetingGroup(ByVal oItem As AgendaOrMinutesItem, ByVal sValue As String) As Boolean
    Dim oGroup As DB_1_0.DepartmentRow = moHelper.Meeting.DepartmentRow
    ' Or evaluates both names; a match on either the short name or the formal name passes.
    Return TextMatches(sValue, oGroup.DepartmentName) Or TextMatches(sValue, oGroup.DepartmentFormalName)
  End Function

  <FilterAttribute("DocType")> Function _MatchDocType(ByVal oItem As AgendaOrMinutesItem, ByVal sValue As String) As Boolean
    Dim iDocType As TemplateSetDocType = moHelper.Version
    ' sValue must be exactly Agenda, Minutes or Letter (any case); any other value fails the
    ' filter.
    If sValue = "Agenda" Then
      Return iDocType = TemplateSetDocType.Agenda Or iDocType = TemplateSetDocType.FormerActions Or iDocType = TemplateSetDocType.FutureActions Or iDocType = TemplateSetDocType.OldBusiness
    ElseIf sValue = "Minutes" Then
      Return iDocType = TemplateSetDocType.Minutes Or iDocType = TemplateSetDocType.FormerActionsMinutes Or iDocType = TemplateSetDocType.FutureActionsMinutes Or iDocType = TemplateSetDocType.OldBusinessMinutes
    ElseIf sValue = "Letter" Then
      Return iDocType = TemplateSetDocType.Letter Or iDocType = TemplateSetDocType.MemoCommunication
    Else
      Return False
    End If
  End Function

  <FilterAttribute("Version")> Function _MatchVersion(ByVal oItem As AgendaOrMinutesItem, ByVal sValue As String) As Boolean
    ' Case-insensitive substring test on the text form of Version. For example, if that text is
    ' FutureActionsMinutes, the value "minutes" matches.
    Return moHelper.Version.ToString.ToLower.Contains(sValue.ToLower)
  End Function

  <FilterAttribute("Type")> Function _MatchType(ByVal oItem As AgendaOrMinutesItem, ByVal sValue As String) As Boolean
    If oItem Is Nothing Then Return False
    ' Enum.Parse is case-sensitive here. A name that is not in MinutesItemType throws, and
    ' InvokeFilterFunction turns that into a non-match.
    Return oItem.ItemType = [Enum].Parse(GetType(MinuteTraqMisc.Enums.MinutesItemType), sValue)
  End Function

  <FilterAttribute("SubType")> Function _MatchSubType(ByVal oItem As AgendaOrMinutesItem, ByVal sValue As String) As Boolean
    If oItem Is Nothing Then Return False
    Dim oRes As DB_1_0.ResolutionRow = oItem.GetResolution
    If oRes IsNot Nothing Then
      ' Selects the LegiFileType rows whose name Util.SQLLike matches to sValue, then passes if
      ' the resolution's type is one of them. Communications are checked only when the item has no
      ' resolution.
      Dim aType() As DataRow = CType(Main.Data.Cache, DB_1_0).LegiFileType.Select(Util.SQLLike("LegiFileTypeName", sValue, SQLWildcardMatching.None))
      For Each oLegiFileType As DB_1_0.LegiFileTypeRow In aType
        If oRes.LegiFileTypeID = oLegiFileType.LegiFileTypeID Then Return True
      Next
      Return False
    Else
      Dim oComm As DB_1_0.CommunicationRow = oItem.GetCommunication
      If oComm IsNot Nothing Then
        Dim aType() As DataRow = CType(Main.Data.Cache, DB_1_0).CommunicationType.Select(Util.SQLLike("CommunicationTypeName", sValue, SQLWildcardMatching.None))
        For Each oCommunicationType As DB_1_0.CommunicationTypeRow In aType
          If oComm.CommunicationTypeID = oCommunicationType.CommunicationTypeID Then Return True
        Next
        Return False
      End If
    End If
    Return False
  End Function

  <FilterAttribute("Level")> Function _MatchLevel(ByVal oItem As AgendaOrMinutesItem, ByVal sValue As String) As Boolean
    If oItem Is Nothing Then Return False
    ' Non-numeric text, or a number outside the Int16 range, throws and so counts as a non-match.
    Dim iLevel As Integer = Convert.ToInt16(sValue)
    Return iLevel = oItem.Depth
  End Function

  <FilterAttribute("IsConsent")> Function _MatchIsConsent(ByVal oItem As AgendaOrMinutesItem, ByVal sValue As String) As Boolean
    If oItem Is Nothing Then Return False
    ' Convert.ToBoolean accepts "true" or "false" in any case; any other text throws and fails the
    ' filter.
    Dim bIsConsent As Boolean = Convert.ToBoolean(sValue)
    Return oItem.IsConsent = bIsConsent
  End Function

  <FilterAttribute("Category")> Function _MatchCategory(ByVal oItem As AgendaOrMinutesItem, ByVal sValue As String) As Boolean
    If oItem Is Nothing Then Return False
    Dim oRes As DB_1_0.ResolutionRow = oItem.GetResolution
    If oRes Is Nothing Then Return False
    Dim oDetail As DB_1_0.ResolutionCategoryRow = oRes.ResolutionCategoryRow
    If oDetail Is Nothing Then Return False
    Return TextMatches(sValue, oDetail.ResolutionCategoryName)
  End Function

  <FilterAttribute("Projects")> Function _MatchProjects(ByVal oItem As AgendaOrMinutesItem, ByVal sValue As String) As Boolean
    If oItem Is Nothing Then Return False
    Dim oRes As DB_1_0.ResolutionRow = oItem.GetResolution
    If oRes Is Nothing Then Return False
    ' Project names are joined with commas, so TextMatches' comma handling can require every
    ' project to match one of the comma-separated patterns.
    Dim projectName As String = Main.Data.Cache.Util.GetResolutionProjectNames(oRes.ResolutionID, ",")
    Return TextMatches(sValue, projectName)
  End Function

  <FilterAttribute("Functions")> Function _MatchFunctions(ByVal oItem As AgendaOrMinutesItem, ByVal sValue As String) As Boolean
    If oItem Is Nothing Then Return False
    Dim oRes As DB_1_0.ResolutionRow = oItem.GetResolution
    If oRes Is Nothing Then Return False
    Dim functionName As String = Main.Data.Cache.Util.GetResolutionFunctionNames(oRes.ResolutionID, ",")
    Return TextMatches(sValue, functionName)
  End Function


  <FilterAttribute("Department")> Function _MatchDepartment(ByVal oItem As AgendaOrMinutesItem, ByVal sValue As String) As Boolean
    If oItem Is Nothing Then Return False
    Dim oDepartment As DB_1_0.DepartmentRow = Nothing
    If oItem.HasResolution Then oDepartment = oItem.GetResolution.DepartmentRowByDepartmentResolution
    ' When an item has both a resolution and an attachment, the attachment's department wins
    ' because it is assigned last.
    If oItem.HasAttachment Then oDepartment = oItem.GetAttachment.DepartmentRow

    If oDepartment IsNot Nothing Then
      Return TextMatches(sValue, oDepartment.DepartmentName) Or TextMatches(sValue, oDepartment.DepartmentFormalName)
    End If
    Return False
  End Function

  <FilterAttribute("Title")> Function _MatchTitle(ByVal oItem As AgendaOrMinutesItem, ByVal sValue As String) As Boolean
    If oItem Is Nothing Then Return False
    If oItem.HasResolution Then
      Return TextMatches(sValue, oItem.GetResolution.Title)
    ElseIf oItem.HasAttachment Then
      Return TextMatches(sValue, oItem.GetAttachment.Title)
    ElseIf oItem.HasCommunication Then
      Return TextMatches(sValue, oItem.GetCommunication.Subject)
    ElseIf oItem.HasPublicHearing Then
      Return TextMatches(sValue, oItem.GetPublicHearing.Title)
    End If
    ' Items with none of the linked records fall back to their "Title" property, which defaults to
    ' empty text.
    Return TextMatches(sValue, oItem.GetPropertyValue(Of String)("Title", ""))
  End Function

  <FilterAttribute("ResStatus")> Function _MatchResStatus(ByVal oItem As AgendaOrMinutesItem, ByVal sValue As String) As Boolean
    Dim oRes As DB_1_0.ResolutionRow = oItem.GetResolution
    If oRes Is Nothing Then Return False
    ' The status ID is cast to ResolutionStatus, and its name is matched; an ID without a named
    ' member gives its digits.
    Dim sStatus As String = CType(oRes.ResolutionStatusID, ResolutionStatus).ToString
    Return TextMatches(sValue, sStatus)
  End Function

  <FilterAttribute("ShortTitle")> Function _MatchShortTitle(ByVal oItem As AgendaOrMinutesItem, ByVal sValue As String) As Boolean
    If oItem Is Nothing Then Return False
    If oItem.HasResolution Then
      Return TextMatches(sValue, oItem.GetResolution.ShortTitle)
    ElseIf oItem.HasPublicHearing Then
      Return TextMatches(sValue, oItem.GetPublicHearing.ShortTitle)
    Else
      Return False
    End If
  End Function

  ''' <summary>
  ''' Walks every ancestor up to the root and passes if any ancestor's title matches; the item's own
  ''' title is not tested.
  ''' </summary>
  <FilterAttribute("Parent")> Function _MatchParentTitle(ByVal oItem As AgendaOrMinutesItem, ByVal sValue As String) As Boolean
    If oItem Is Nothing Then Return False
    Dim oParent As AgendaOrMinutesItem = oItem.GetParent
    While oParent IsNot Nothing
      If _MatchTitle(oParent, sValue) Then Return True
      oParent = oParent.GetParent
    End While
    Return False
  End Function

  <FilterAttribute("Tag")> Function _MatchTag(ByVal oItem As AgendaOrMinutesItem, ByVal sValue As String) As Boolean
    If oItem Is Nothing Then Return False
    Dim oTag As DB_1_0.TagRow = oItem.GetTag
    If oTag Is Nothing Then Return False
    Return TextMatches(sValue, oTag.TagName)
  End Function

  <FilterAttribute("Flag")> Function _MatchFlag(ByVal oItem As AgendaOrMinutesItem, ByVal sValue As String) As Boolean
    If oItem Is Nothing Then Return False
    Dim oFlag As DB_1_0.FlagStatusRow = oItem.GetFlag
    If oFlag Is Nothing Then Return False
    Return TextMatches(sValue, oFlag.FlagStatusName)
  End Function

  Private Function TextMatches(ByVal sPattern As String, ByVal sText As String) As Boolean
    ' Both sides are lower-cased and trimmed before matching.
    sPattern = sPattern.ToLower.Trim()
    sText = sText.ToLower.Trim()
    ' Text after "regex=" is used as a raw regular expression; without the prefix, the pattern is
    ' escaped so only "*" stays special.
    If sPattern.StartsWith("regex=") Then
      sPattern = sPattern.Substring(6)
    Else
      sPattern = Regex.Escape(sPattern)
      If sPattern.Contains("*") Then
        ' Escape turns "*" into "\*", which then becomes ".*". For example, "city*council" becomes
        ' "city.*council".
        sPattern = sPattern.Replace("\*", ".*")
      End If
    End If
    ' Regex.Escape turns a space into "\ ", so the pattern gets plain spaces back.
    sPattern = sPattern.Replace("\ ", " ")
    ' IsMatch is unanchored, so the pattern "park" already matches the text "parks and rec".
    If Regex.IsMatch(sText, sPattern, RegexOptions.IgnoreCase) Then Return True

    'Consider the plausible (perhaps likely) scenario that the user has entered
    'exact strings, but has separated them with commas (to signal OR).
    'Wouldn't you know it - the above code has ruined them for us.
    'So, we'll split them up here and make them do a full two-way pseudo-OR
    'comparison.
    Dim asPatterns() As String = Split(sPattern, ",")
    Dim asTextItems() As String = Split(sText, ",")

    If asPatterns.Length = 0 Then Return False
    If asTextItems.Length = 0 Then Return False

    Dim bFoundAnyMatch As Boolean
    ' Every comma-separated text item must match at least one pattern item. For example, the
    ' pattern "roads,parks" matches the text "parks" but not "parks,water", because "water"
    ' matches neither pattern item.
    For Each sTextItem In asTextItems
      bFoundAnyMatch = False
      For Each sPatternItem In asPatterns
        If Regex.IsMatch(sTextItem.Trim, sPatternItem.Trim, RegexOptions.IgnoreCase) Then
          bFoundAnyMatch = True
          Exit For
        End If
      Next
      If Not bFoundAnyMatch Then
        Return False
      End If
    Next

    Return True
  End Function

  ''' <summary>
  ''' Works on a copy, so the stored range never moves. The start moves to the opening tag's "&gt;",
  ''' steps 2 characters past it, and skips spaces and line breaks. The end moves back to the
  ''' closing "&lt;", and the final MoveEnd of -1 drops that "&lt;".
  ''' </summary>
  Function GetTemplate() As Microsoft.Office.Interop.Word.Range
    'Return the full range but with the start/end properly adjusted
    Dim rng As Microsoft.Office.Interop.Word.Range = moRange.Duplicate()
    rng.MoveStartUntil(">", Microsoft.Office.Interop.Word.WdConstants.wdForward)
    rng.MoveStart(Microsoft.Office.Interop.Word.WdUnits.wdCharacter, 2)
    rng.MoveStartWhile(" " & vbCrLf, Microsoft.Office.Interop.Word.WdConstants.wdForward)
    rng.MoveEndUntil("<", Microsoft.Office.Interop.Word.WdConstants.wdBackward)
    rng.MoveEnd(Microsoft.Office.Interop.Word.WdUnits.wdCharacter, -1)
    Return rng
  End Function

  ''' <summary>
  ''' InvokeFilterFunction compares Key with each filter name in the dictionary; a method needs
  ''' exactly one of these attributes to be found.
  ''' </summary>
  <AttributeUsage(AttributeTargets.Method)>
  Class FilterAttribute : Inherits Attribute
    Public Key As String
    Sub New(ByVal sKey As String)
      Key = sKey
    End Sub
  End Class

End Class

''' <summary>
''' Implements IGeneratorInterop mostly by forwarding each call to Main.Data, and sends progress to
''' the main form.
''' </summary>
Class AMClientGeneratorInterop
  Implements IGeneratorInterop
  ''' <summary>
  ''' Set only by RegisterGenerator; GetTemplateSetItemPath reads its TemplateSetID and Version.
  ''' </summary>
  Private moGenerator As TalraLix.Generator

  ''' <summary>
  ''' When non-empty, GetTemplatePath returns this path for every template ID.
  ''' </summary>
  Public TemplateOverridePath As String
  Dim mNewModels As NewApiModelsForOldGenerator

  Public Function CreateTempFile(sFormat As String, sPrefix As String) As String Implements IGeneratorInterop.CreateTempFile
    Return Main.Data.CreateTempFile(sFormat, sPrefix)
  End Function

  Public Function GetContentFilePath(ByVal iContentFileID As Integer, sFormat As String) As String Implements IGeneratorInterop.GetContentFilePath
    ' The cached path is computed first; a missing file triggers ContentFileGet, and the same path
    ' is returned either way.
    Dim sPath As String = Main.Data.GetCachedContentFilePath(iContentFileID)
    If Not IO.File.Exists(sPath) Then
      Main.Data.ContentFileGet(iContentFileID)
    End If
    Return sPath
  End Function

  Public Function GetLegalNoticePath(ByVal iLegalNoticeID As Integer) As String Implements IGeneratorInterop.GetLegalNoticePath
    Return Main.Data.GetCachedLegalNoticePath(iLegalNoticeID)
  End Function

  Public Function GetResolutionPath(ByVal iResolutionID As Long) As String Implements IGeneratorInterop.GetResolutionPath
    Return Main.Data.GetCachedResolutionPath(iResolutionID)
  End Function

  Public Function GetResolutionDiscussionPath(ByVal iResolutionID As Long) As String Implements IGeneratorInterop.GetResolutionDiscussionPath
    Return Main.Data.GetCachedResolutionDiscussionPath(iResolutionID)
  End Function

  Public Function GetResolutionCommentsPath(ByVal iResolutionID As Long) As String Implements IGeneratorInterop.GetResolutionCommentsPath
    Return Main.Data.GetCachedResolutionCommentsPath(iResolutionID)
  End Function

  Public Function GetTemplatePath(iTemplateID As Long) As String Implements IGeneratorInterop.GetTemplatePath
    If Not Util.Empty(TemplateOverridePath) Then Return TemplateOverridePath
    Dim sPath As String = Main.Data.GetCachedTemplatePath(iTemplateID)
    If Not IO.File.Exists(sPath) Then
      Main.Data.TemplateGet(iTemplateID, "", #1/2/0001#)
    End If
    Return sPath
  End Function

  Public Function GetTemplateSetItemPath(iType As Integer, Optional iLegiFileType As Integer = 0) As String Implements IGeneratorInterop.GetTemplateSetItemPath
    Return Main.Data.GetTemplateSetItemTemplatePath(moGenerator.TemplateSetID, moGenerator.Version, iType, iLegiFileType)
  End Function

  Public Function GetPacketHeaderPath(ByVal iDocType As Integer, ByVal id As Long) As String Implements IGeneratorInterop.GetPacketHeaderPath
    'Packet Header
    Dim sPath As String = Main.Data.GetWorkFilePath(DBUtil.TemplateSetDocTypeToDataFileType(iDocType), id, "pdf")
    ' Prefers a "_header.pdf" file next to the work file. For example, "x.pdf" becomes
    ' "x_header.pdf" if that file exists; otherwise "x.pdf" is returned.
    Dim sHeaderPath As String = sPath.Replace(".pdf", "_header.pdf")
    Return If(IO.File.Exists(sHeaderPath), sHeaderPath, sPath)
  End Function

  ''' <summary>
  ''' Uses the cached snapshot file if it exists; otherwise falls back to the row's FileData. A
  ''' missing row or null data gives an empty string. dtSnapshots must be a SnapshotDataTable, or
  ''' the cast throws.
  ''' </summary>
  Public Function GetSnapshotPath(iSnapshotID As Long, dtSnapshots As DataTable) As String Implements IGeneratorInterop.GetSnapshotPath
    Dim sPath As String = Main.Data.GetCachedSnapshotPath(iSnapshotID)
    If IO.File.Exists(sPath) Then
      Return sPath
    Else
      Dim row As DB_1_0.SnapshotRow = CType(dtSnapshots, DB_1_0.SnapshotDataTable).FindBySnapshotID(iSnapshotID)
      If row Is Nothing OrElse row.IsFileDataNull Then
        Return String.Empty
      Else
        Return Main.Data.BigFileDataToPath(row.FileData)
      End If
    End If
  End Function

  Public Function GetDataFilePath(DataFileType As Integer, id As Long, fileformat As String) As String Implements IGeneratorInterop.GetDataFilePath
    Return Main.Data.GetWorkFilePath(DataFileType, id, fileformat)
  End Function

  Public Function GetMinutesItemCachedFilePath(ID As Long, Optional FileFormat As String = Nothing) As String Implements IGeneratorInterop.GetMinutesItemCachedFilePath
    Return Main.Data.GetCachedFilePath(M2Common.DataFileType.ttRTFFileData, ID, FileFormat)
  End Function

  Public Sub RegisterGenerator(ByVal oGenerator As IGenerator) Implements IGeneratorInterop.RegisterGenerator
    moGenerator = oGenerator
  End Sub

  Public Function GetTempWorkFilePath(ByVal sFilename As String) As String Implements IGeneratorInterop.GetTempWorkFilePath
    Return Main.Data.GetTempWorkFilePath(sFilename)
  End Function

  Public Function ResolutionGet(ByVal iResolutionID As Integer) As M2Common.DB Implements IGeneratorInterop.ResolutionGet
    Return Main.Data.ResolutionGet(iResolutionID, False)
  End Function

  ''' <summary>
  ''' The job is started before the message is posted, and ProgressEnd stops it, so calls go Begin,
  ''' updates, then End.
  ''' </summary>
  Public Sub ProgressBegin(ByVal sMessage As String) Implements IGeneratorInterop.ProgressBegin
    Main.App.MainForm.ProgressJobStart()
    Main.App.MainForm.ProgressJobUpdate(sMessage)
  End Sub

  Public Sub ProgressUpdate(ByVal iPercent As Integer) Implements IGeneratorInterop.ProgressUpdate
    Main.App.MainForm.ProgressJobUpdate(10)
  End Sub

  Public Sub ProgressEnd() Implements IGeneratorInterop.ProgressEnd
    Main.App.MainForm.ProgressJobStop()
  End Sub

  Public Function TemplateGet(iTemplateID As Integer, TemplateType As String) As M2Common.DB Implements IGeneratorInterop.TemplateGet
    Return Main.Data.TemplateGet(iTemplateID, TemplateType)
  End Function

  Public Sub New(newModels As NewApiModelsForOldGenerator)
    mNewModels = newModels
  End Sub

  Public Function GetNewAPIData() As NewApiModelsForOldGenerator Implements IGeneratorInterop.GetNewAPIData
    Return mNewModels
  End Function

  Public Sub OpenDocument(path As String) Implements IGeneratorInterop.OpenDocument
    ' When the agency setting PreviewInPDF is on, the converted file's path replaces the original
    ' before Process.Start opens it.
    If Main.Data.AgencySettings.PreviewInPDF Then
      path = Main.App.PDFPrintManager.ConvertToPDF(path)
    End If
    Process.Start(path)
  End Sub
End Class
