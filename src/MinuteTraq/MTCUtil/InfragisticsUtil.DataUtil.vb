Imports M2Common
Imports M2Common.DB_1_0
Imports M2Common.Util
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports System.IO
Imports System.IO.TextReader
Imports System.Text
Imports System.ComponentModel

Namespace MTCUtil
''' <summary>
''' Shared helpers that fill and color UltraGrid rows for resolutions and other agenda or minutes
''' items.
''' </summary>
Public Class InfragistsDataUtil

    ''' <summary>
    ''' Fills the computed display cells of one resolution row from the cache and the dataset. The
    ''' row must have ResolutionID, ResolutionNum, ShortTitle and MeetingID cells. A null
    ''' ResolutionID or ResolutionNum is treated as 0.
    ''' </summary>
    Public Shared Sub UltraGrid_FillResolutionRow( _
            ByVal oGrid As UltraGrid, _
            ByVal ds As DB, _
            ByVal oRow As UltraGridRow, _
            Optional ByVal resCache As DataView = Nothing)
        Dim iResolutionID As Long = Nz(oRow.Cells("ResolutionID").Value, 0)
        Dim iResNum As Long = Nz(oRow.Cells("ResolutionNum").Value, 0)
        InfragisticsUtil.UltraGrid_SetCellValue(oRow, "ResolutionNumFormattedOrID", Main.Data.Cache.Util.GetResolutionNum(iResolutionID, False), False)

        ' preview: using res num and title if available
        Dim resolutionPreview As String
        ' With no resolution number, the preview is the short title alone, with no prefix.
        If (iResNum <> 0) Then
            resolutionPreview = YearNumFormat(iResNum) & ": " & oRow.Cells("ShortTitle").Value
        Else
            resolutionPreview = oRow.Cells("ShortTitle").Value
        End If
        InfragisticsUtil.UltraGrid_SetCellValue(oRow, "Preview", resolutionPreview, False)

        ' A null MeetingID is looked up as 0. When no meeting row is found, MeetingDate is set to
        ' DBNull so the cell shows blank rather than an earlier value.
        Dim oMeeting As MeetingRow = Main.Data.Cache.Meeting.FindByMeetingID(Nz(oRow.Cells("MeetingID").Value, CInt(0)))
        If (oMeeting Is Nothing) Then
            InfragisticsUtil.UltraGrid_SetCellValue(oRow, "MeetingDate", DBNull.Value, False)
        Else
            InfragisticsUtil.UltraGrid_SetCellValue(oRow, "MeetingDate", oMeeting.MeetingDate, False)
        End If

        InfragisticsUtil.UltraGrid_SetCellValue(oRow, "Sponsors", Main.Data.Cache.Util.GetResolutionSponsorNames(iResolutionID, ", ", NameCondenseOption.None, 0L, 0L), False)
        InfragisticsUtil.UltraGrid_SetCellValue(oRow, "Projects", Main.Data.Cache.Util.GetResolutionProjectNames(iResolutionID, ", "), False)
        InfragisticsUtil.UltraGrid_SetCellValue(oRow, "Functions", Main.Data.Cache.Util.GetResolutionFunctionNames(iResolutionID, ", "), False)
        InfragisticsUtil.UltraGrid_SetCellValue(oRow, "RoutingStatus", Main.Data.Cache.Util.GetResolutionRoutingStatus(iResolutionID), False)
        InfragisticsUtil.UltraGrid_SetCellValue(oRow, "Origin", Main.Data.Cache.Util.GetResolutionOrigin(iResolutionID, "Unknown"), False)
        InfragisticsUtil.UltraGrid_SetCellValue(oRow, "ParentDepartment", Main.Data.Cache.Util.GetResolutionParentDept(iResolutionID, "Unknown"), False)
        InfragisticsUtil.UltraGrid_SetCellValue(oRow, "ReviewGroup", Main.Data.GetResolutionApprovalGroup(iResolutionID, "", ""), False)
        InfragisticsUtil.UltraGrid_SetCellValue(oRow, "Placement", Main.Data.Cache.Util.GetResolutionPlacement(iResolutionID, ""), False)

        ' This is also handled in the ResolutionDataGridManager
        Dim oAttachments() As AttachmentRow = ds.Attachment.Select("ResolutionID=" & iResolutionID)
        ' The else branch covers both the no-attachment case and a grid without an AttachmentCount
        ' column, which is why the tooltip reset below checks Exists again.
        If (oAttachments.Length > 0 AndAlso oRow.Cells.Exists("AttachmentCount")) Then
            ' The cell shows the same image as the column header, rather than a number.
            oRow.Cells("AttachmentCount").Value = oGrid.DisplayLayout.Bands(0).Columns("AttachmentCount").Header.Appearance.Image

            ' quick and dirty listing of the attachments showing titles and file formats
            Dim sToolTip As String = ""
            For Each oAttachRow As AttachmentRow In oAttachments
                ' A newline goes only between entries, so there is no leading blank line. A null
                ' title shows as "untitled", and a null file format is simply left off.
                If (sToolTip.Length > 0) Then sToolTip += vbNewLine
                If Not oAttachRow.IsTitleNull Then
                    sToolTip += oAttachRow.Title
                Else
                    sToolTip += "untitled"
                End If
                If Not oAttachRow.IsFileFormatNull Then
                    sToolTip += " (" & oAttachRow.FileFormat & ")"
                End If
            Next
            oRow.Cells("AttachmentCount").ToolTipText = sToolTip
        Else
            InfragisticsUtil.UltraGrid_SetCellValue(Of Object)(oRow, "AttachmentCount", Nothing, False)
            If (oRow.Cells.Exists("AttachmentCount")) Then
                oRow.Cells("AttachmentCount").ToolTipText = ""
            End If
        End If

        'We use this method for generating tooltip in Grid for Tags.
        Dim sbForTagsToolTip As New StringBuilder()
        If (resCache IsNot Nothing) Then
            ' NOTE: this is to speed up the workroom since it doesn't require us
            ' to query the row objects from the database

            'Create ToolTip for the Tags
            Dim fFirstRow As Object = True
            ' DataView.FindRows searches on the view's Sort key, so resCache must be sorted by
            ' ResolutionID alone. Each matching row needs a non-null TagID, because CInt on DBNull
            ' throws. The fallback branch filters nulls out instead.
            For Each oDataRow As DataRowView In resCache.FindRows(iResolutionID)
                ' TagName
                Dim sTagName As String = Main.Data.Cache.Util.GetTagName(CInt(oDataRow("TagID")), "")
                If (Not fFirstRow) Then
                    sbForTagsToolTip.Append(", " & sTagName)
                Else
                    sbForTagsToolTip.Append(sTagName)
                End If
                fFirstRow = False
            Next
        Else
            ' backwards compatible way to get this data for populating a grid
            ' we loop through the agendaitem table to find and concatenate the associated tag names

            'Create ToolTip for the Tags
            Dim fFirstTagRow As Object = True
            ' There is no de-duplication, so a tag used by two agenda items of the same resolution
            ' is listed twice.
            For Each oAgendaItem As AgendaItemRow In ds.AgendaItem.Select("ResolutionID = " & iResolutionID & " AND TagID IS NOT NULL")
                Dim sTagName As String = Main.Data.Cache.Util.GetTagName(oAgendaItem.TagID, "")
                If (Not fFirstTagRow) Then
                    sbForTagsToolTip.Append(", " & sTagName)
                Else
                    sbForTagsToolTip.Append(sTagName)
                End If
                fFirstTagRow = False
            Next
        End If
        ' Tag names are joined with ", ". The cell gets an empty string when the resolution has no
        ' tags.
        InfragisticsUtil.UltraGrid_SetCellValue(oRow, "Tags", sbForTagsToolTip.ToString(), False)

        InfragisticsUtil.UltraGrid_SetCellValue(oRow, "SkippedSteps", Main.Data.Cache.Util.GetResolutionSkippedStepsCSV(iResolutionID), False)

        ' We need to set column value for the custom fields defined as MULTISELECT type.
        For Each c As UltraGridColumn In oGrid.DisplayLayout.Bands(0).Columns
            ' StartsWith is case-sensitive. Only band 0 columns are filled.
            If c.Key.StartsWith("UserMultiselectText") Then
                Dim value As String = GetMultiselectCellValue(oRow, c, ds)
                oRow.Cells(c).Value = value
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns the active lookup names chosen for this resolution in one multiselect custom field,
    ''' joined with ",".
    ''' </summary>
    Private Shared Function GetMultiselectCellValue(ByVal row As UltraGridRow, ByVal column As UltraGridColumn, _
        ByVal ds As DB) As String

        ' The column key's numeric suffix plus 100 gives the lookup RefNum: "UserMultiselectText3"
        ' gives 103. The suffix must parse as a Byte and stay at 155 or below, or Byte.Parse or
        ' CByte throws.
        Dim refNum As Byte = CByte(100 + Byte.Parse(column.Key.Substring("UserMultiSelectText".Length)))

        Dim listChoices As New List(Of String)
        ' A dataset without this table yields an empty choice list for every multiselect column.
        Dim dtResolutionMultiselect As DataTable = ds.Tables("ResolutionMultiselect")
        If dtResolutionMultiselect IsNot Nothing Then
            Dim resolutionMultiselectRows() As DataRow = dtResolutionMultiselect.Select("ResolutionID=" & Nz(row.Cells("ResolutionID").Value, 0))
            For Each row1 As DataRow In resolutionMultiselectRows
                Dim legiLookupRow As LegiLookupRow = ds.LegiLookup.FindByLegiLookupID(CShort(row1("LegiLookupID")))
                ' Only active lookups whose RefNum matches this column contribute. Rows whose
                ' lookup is missing from ds.LegiLookup are skipped.
                If legiLookupRow IsNot Nothing AndAlso legiLookupRow.RefNum = refNum AndAlso legiLookupRow.Inactive = False Then
                    listChoices.Add(legiLookupRow.LegiLookupName)
                End If
            Next
        End If

        Return StringJoin(listChoices, ",")
    End Function

    ''' <summary>
    ''' Verify that all fields are filled in.  If there are NULL fields, then either return
    ''' the display name of the column with the null field, or an empty string "".
    ''' </summary>
    ''' <param name="oGridRow">The grid row</param>
    ''' <param name="oDataRow">Data row to check for null values</param>
    ''' <returns>An empty string "" if there are no null values.  Otherwise, the 
    ''' DisplayName of the grid column that contains the null value.</returns>
    ''' <remarks></remarks>
    Public Shared Function UltraGrid_VerifyNotNull(ByVal oGridRow As UltraGridRow, ByVal oDataRow As DataRow, _
                                                    ByVal ParamArray aExtraGridColumnsToCheck() As String) As Object

        ' Only non-nullable data columns are checked. The first empty cell in table column order
        ' is reported, then the extra columns in the order given. Both DBNull and Nothing count as
        ' empty, but an empty string does not.
        For Each column As DataColumn In oDataRow.Table.Columns
            If Not column.AllowDBNull Then
                Dim cell As UltraGridCell = oGridRow.Cells(column.ColumnName)
                If cell IsNot Nothing Then
                    If Convert.IsDBNull(cell.Value) OrElse cell.Value Is Nothing Then
                        Return cell.Column.Header.Caption
                    End If
                End If
            End If
        Next

        For Each sExtraColumn As String In aExtraGridColumnsToCheck
            Dim cell As UltraGridCell = oGridRow.Cells(sExtraColumn)
            If cell IsNot Nothing Then
                If Convert.IsDBNull(cell.Value) OrElse cell.Value Is Nothing Then
                    Return cell.Column.Header.Caption
                End If
            End If
        Next

        ' The return type is Object, but every path returns a String. An empty string means
        ' nothing is missing.
        Return ""
    End Function

    ''' <summary>
    ''' Set grid row font color based upon whether the resolution has been reviewed or whether 
    ''' it's on the outline or not on the outline.  Explanation:
    ''' 
    ''' Green = Included on outline
    ''' Blue = Reviewed but not on the outline
    ''' Yellow = Not reviewed and not on the outline
    ''' Gray = Not reviewed, not on outline, does not belong on this outline since it's for a later meeting.
    ''' </summary>
    ''' <param name="oResolution">The resolution row</param>
    ''' <param name="iAgendaID">The agenda ID of the current outline</param>
    ''' <param name="iMeetingID">The meeting ID of the current meeting</param>
    ''' <param name="dsMain">The dataset</param>
    ''' <param name="oRow">The grid row to apply color to</param>
    ''' <remarks></remarks>
    Public Shared Sub UltraGrid_ColorAgendaItemRow(ByVal oResolution As ResolutionRow, ByVal iAgendaID As Integer, _
            ByVal iMeetingID As Integer, ByVal dsMain As DB, ByVal oRow As UltraGridRow)
        ' The outline test matches an AgendaItem row with both this resolution and this agenda.
        ' The "should be on outline" test comes from IsResolutionForMeeting.
        UltraGrid_ColorAgendaOrMinutesItemRow(oRow, _
                                              dsMain.Util.IsResolutionReviewedUpTo(oResolution, iMeetingID), _
                                              dsMain.AgendaItem.Select("ResolutionID=" & oResolution.ResolutionID & " AND AgendaID=" & iAgendaID).Length > 0, _
                                              dsMain.Util.IsResolutionForMeeting(oResolution, iMeetingID, False))
    End Sub

    ''' <summary>
    ''' Set grid row font color based upon whether the communication has been reviewed or whether 
    ''' it's on the outline or not on the outline.  Explanation:
    ''' 
    ''' Green = Included on outline
    ''' Blue = Reviewed but not on the outline
    ''' Yellow = Not reviewed and not on the outline
    ''' Gray = Not reviewed, not on outline, does not belong on this outline since it's for a later meeting.
    ''' </summary>
    ''' <param name="oCommunication">The communication row</param>
    ''' <param name="iAgendaID">The agenda ID of the current outline</param>
    ''' <param name="iMeetingID">The meeting ID of the current meeting</param>
    ''' <param name="dsMain">The dataset</param>
    ''' <param name="oRow">The grid row to apply color to</param>
    ''' <remarks></remarks>
    Public Shared Sub UltraGrid_ColorAgendaItemRow(ByVal oCommunication As CommunicationRow, ByVal iAgendaID As Integer, _
            ByVal iMeetingID As Integer, ByVal dsMain As DB, ByVal oRow As UltraGridRow)
        ' Communications, public hearings and speaker signups always pass True for "reviewed", so
        ' they are only ever green, blue or gray, never DarkGoldenrod.
        UltraGrid_ColorAgendaOrMinutesItemRow(oRow, _
                                              True, _
                                              dsMain.AgendaItem.Select("CommunicationID=" & oCommunication.CommunicationID & " AND AgendaID=" & iAgendaID).Length > 0, _
                                              oCommunication.MeetingID = iMeetingID)
    End Sub

    ' For public hearings
    Public Shared Sub UltraGrid_ColorAgendaItemRow(ByVal oPublicHearing As PublicHearingRow, ByVal iAgendaID As Integer, _
            ByVal iMeetingID As Integer, ByVal dsMain As DB, ByVal oRow As UltraGridRow)
        UltraGrid_ColorAgendaOrMinutesItemRow(oRow, _
                                              True, _
                                              dsMain.AgendaItem.Select("PublicHearingID=" & oPublicHearing.PublicHearingID & " AND AgendaID=" & iAgendaID).Length > 0, _
                                              oPublicHearing.MeetingID = iMeetingID)
    End Sub

    Public Shared Sub UltraGrid_ColorAgendaItemRow(ByVal oSpeakerSignup As SpeakerSignupRow, ByVal iAgendaID As Integer, _
            ByVal iMeetingID As Integer, ByVal dsMain As DB, ByVal oRow As UltraGridRow)
        UltraGrid_ColorAgendaOrMinutesItemRow(oRow, _
                                              True, _
                                              dsMain.AgendaItem.Select("SpeakerSignupID=" & oSpeakerSignup.SpeakerSignupID & " AND AgendaID=" & iAgendaID).Length > 0, _
                                              oSpeakerSignup.MeetingID = iMeetingID)
    End Sub

    ''' <summary>
    ''' Set grid row font color based upon whether the resolution has been reviewed or whether 
    ''' it's on the outline or not on the outline.  Explanation:
    ''' 
    ''' Green = Included on outline
    ''' Blue = Reviewed but not on the minutes
    ''' Yellow = Not reviewed and not on the outline
    ''' Gray = Not reviewed, not on outline, does not belong on this minutes since it's for a later meeting.
    ''' </summary>
    ''' <param name="oResolution">The resolution row</param>
    ''' <param name="iMinutesID">The agenda ID of the current outline</param>
    ''' <param name="iMeetingID">The meeting ID of the current meeting</param>
    ''' <param name="dsMain">The dataset</param>
    ''' <param name="oRow">The grid row to apply color to</param>
    ''' <remarks></remarks>
    Public Shared Sub UltraGrid_ColorMinutesItemRow(ByVal oResolution As ResolutionRow, ByVal iMinutesID As Integer, _
            ByVal iMeetingID As Integer, ByVal dsMain As DB, ByVal oRow As UltraGridRow)
        ' This is the same rule as the agenda overloads, but checked against MinutesItem rows for
        ' this minutes ID.
        UltraGrid_ColorAgendaOrMinutesItemRow(oRow, _
                                              dsMain.Util.IsResolutionReviewedUpTo(oResolution, iMeetingID), _
                                              dsMain.MinutesItem.Select("ResolutionID=" & oResolution.ResolutionID & " AND MinutesID=" & iMinutesID).Length > 0, _
                                              dsMain.Util.IsResolutionForMeeting(oResolution, iMeetingID, False))
    End Sub

    ''' <summary>
    ''' Set grid row font color based upon whether the communication has been reviewed or whether 
    ''' it's on the outline or not on the outline.  Explanation:
    ''' 
    ''' Green = Included on outline
    ''' Blue = Reviewed but not on the minutes
    ''' Yellow = Not reviewed and not on the outline
    ''' Gray = Not reviewed, not on outline, does not belong on this minutes since it's for a later meeting.
    ''' </summary>
    ''' <param name="oCommunication">The communication row</param>
    ''' <param name="iMinutesID">The agenda ID of the current outline</param>
    ''' <param name="iMeetingID">The meeting ID of the current meeting</param>
    ''' <param name="dsMain">The dataset</param>
    ''' <param name="oRow">The grid row to apply color to</param>
    ''' <remarks></remarks>
    Public Shared Sub UltraGrid_ColorMinutesItemRow(ByVal oCommunication As CommunicationRow, ByVal iMinutesID As Integer, _
            ByVal iMeetingID As Integer, ByVal dsMain As DB, ByVal oRow As UltraGridRow)
        UltraGrid_ColorAgendaOrMinutesItemRow(oRow, _
                                              True, _
                                              dsMain.MinutesItem.Select("CommunicationID=" & oCommunication.CommunicationID & " AND MinutesID=" & iMinutesID).Length > 0, _
                                              oCommunication.MeetingID = iMeetingID)
    End Sub

    ' For public hearings
    Public Shared Sub UltraGrid_ColorMinutesItemRow(ByVal oPublicHearing As PublicHearingRow, ByVal iMinutesID As Integer, _
            ByVal iMeetingID As Integer, ByVal dsMain As DB, ByVal oRow As UltraGridRow)
        UltraGrid_ColorAgendaOrMinutesItemRow(oRow, _
                                              True, _
                                              dsMain.MinutesItem.Select("PublicHearingID=" & oPublicHearing.PublicHearingID & " AND MinutesID=" & iMinutesID).Length > 0, _
                                              oPublicHearing.MeetingID = iMeetingID)
    End Sub

    Public Shared Sub UltraGrid_ColorMinutesItemRow(ByVal oSpeakerSignup As SpeakerSignupRow, ByVal iMinutesID As Integer, _
            ByVal iMeetingID As Integer, ByVal dsMain As DB, ByVal oRow As UltraGridRow)
        UltraGrid_ColorAgendaOrMinutesItemRow(oRow, _
                                              True, _
                                              dsMain.MinutesItem.Select("SpeakerSignupID=" & oSpeakerSignup.SpeakerSignupID & " AND MinutesID=" & iMinutesID).Length > 0, _
                                              oSpeakerSignup.MeetingID = iMeetingID)
    End Sub

    ''' <summary>
    ''' Being on the outline wins over everything and gives green. Otherwise, an item not meant for
    ''' this meeting is gray whether or not it was reviewed. An item meant for this meeting is
    ''' RoyalBlue if reviewed and DarkGoldenrod if not.
    ''' </summary>
    Public Shared Sub UltraGrid_ColorAgendaOrMinutesItemRow(ByVal oRow As UltraGridRow, _
                                                            ByVal fReviewedUpToMeeting As Boolean, _
                                                            ByVal fItemOnOutline As Boolean, _
                                                            ByVal fItemShouldBeOnOutline As Boolean)
        If fItemOnOutline Then
            oRow.Appearance.ForeColor = Color.Green
        ElseIf fReviewedUpToMeeting Then
            If fItemShouldBeOnOutline Then
                oRow.Appearance.ForeColor = Color.RoyalBlue
            Else
                oRow.Appearance.ForeColor = Color.Gray
            End If
        ElseIf fItemShouldBeOnOutline Then
            oRow.Appearance.ForeColor = Color.DarkGoldenrod
        Else
            oRow.Appearance.ForeColor = Color.Gray
        End If

    End Sub

End Class

''' <summary>
''' Draw filter for an UltraGrid that leaves cells with a single solid right-hand border.
''' </summary>
Public Class NoRowBorders_DrawFilter
    Implements IUIElementDrawFilter

#Region "DrawFilter Interface Implementation"
    Public Function DrawElement(ByVal drawPhase As DrawPhase, _
                                ByRef drawParams As UIElementDrawParams) As Boolean Implements IUIElementDrawFilter.DrawElement
        Select Case drawPhase
            ' Returning True here suppresses every default cell border, including top, bottom and
            ' left. Only the right edge drawn in AfterDrawElement remains.
            Case DrawPhase.BeforeDrawBorders
                ' Skip the default drawing of the cell borders, since the cell
                ' element will draw its own border below
                Return True

            Case DrawPhase.AfterDrawElement
                ' Draw only a right border
                Dim cellElem As CellUIElement = DirectCast(drawParams.Element, CellUIElement)
                drawParams.DrawBorders(UIElementBorderStyle.Solid, Windows.Forms.Border3DSide.Right, _
                                       Rectangle.Inflate(cellElem.Rect, 0, cellElem.Control.Height - 10))
                Return True
            Case Else
                Return False
        End Select
    End Function
    Public Function GetPhasesToFilter(ByRef drawParams As UIElementDrawParams) As DrawPhase Implements IUIElementDrawFilter.GetPhasesToFilter
        ' Filter the border and after draw phases for a cell
        If TypeOf drawParams.Element Is CellUIElement Then
            Return DrawPhase.BeforeDrawBorders Or DrawPhase.AfterDrawElement
        End If

        ' Otherwise, don't filter any draw phases
        Return CType(Nothing, DrawPhase)
    End Function
#End Region
End Class

End Namespace
