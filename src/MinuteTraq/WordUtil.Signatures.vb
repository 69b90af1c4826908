' Fills merge fields in a Word range with generated content: signature images for completed
' resolution approvals, attachment lists, meeting history, task lists and linked resolutions. Each
' public merge routine works on a duplicate of the range, locates its named field with
' Word_FindField, clears the field text and then builds output by repeating InsertAfter, an
' optional Word_AssignStyle and Collapse(0), so each piece lands after the previous one.
' Signatures are composed as PNG temp files. The signer's stored image, or the name drawn in the
' agency's signature font, is scaled at three times the final size above a rule line with the
' name, title and date, and is shifted so its detected baseline sits on that line. Option Compare
' Text makes the = comparisons in this file ignore case, but String.IndexOf checks on format flags
' stay case-sensitive.
Option Compare Text

Imports System.IO
Imports M2Common.Util
Imports System.Drawing.Imaging
Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraqMisc.Enums
Imports System.Drawing.Drawing2D
Imports TaskStatus = M2Common.TaskStatus
Imports MinutesItemTypes = M2Common.MinutesItemType
Imports TaskType = M2Common.WorkItemType

Partial Module WordUtil

#Region "Merging"
  ''' <summary>
  ''' The field's first name argument filters signers. When the field has no names, every completed
  ''' approval gets a signature, otherwise only those whose title or full name equals that name.
  ''' Under Option Compare Text the comparison ignores case.
  ''' </summary>
  Public Sub Word_MergeSignatures(ByVal oRange As Microsoft.Office.Interop.Word.Range, ByVal oResolution As M2Common.DB_1_0.ResolutionRow)
    Dim orig As Microsoft.Office.Interop.Word.Range
    Dim doc As Microsoft.Office.Interop.Word.Document
    Dim sOptions As String = Nothing
    Dim saNames As String() = Nothing

    ' Working on a duplicate keeps Word_FindField from moving the caller's range.
    orig = oRange.Duplicate
    doc = MinuteTraq.WordUtil.Word_GetDocument(orig)

    If MinuteTraq.WordUtil.Word_FindField(orig, "Signature", saNames, sOptions) Then
      ' Clearing the placeholder text leaves orig as the insertion point for the pictures.
      orig.Text = String.Empty

      ' Only completed resolution-approval work items of this resolution are selected, ordered by
      ' stage and then by status time, newest first.
      Dim crit As String = "ResolutionID = " & oResolution.ResolutionID & " and " &
        "WorkItemTypeID=" & CType(TaskType.ResolutionApproval, Byte) & " and " &
        "ResolutionApprovalStatusID = " & CInt(M2Common.ResolutionApprovalStatus.Completed)

      For Each oApproval As M2Common.DB_1_0.ResolutionApprovalRow In Main.Data.Cache.ResolutionApproval.Select(crit, "StageNum DESC, StatusUpdated DESC")
        Dim userId As Integer = Main.Data.Cache.Util.GetResolutionApprovalUserID(oApproval)
        Dim oSignatureTitle = Ne(Main.Data.Cache.Util.GetUserTitle(userId, oResolution.DepartmentID, oResolution.MeetingID, ""), "").Trim().ToLower()
        Dim oSignatureUser = Ne(Main.Data.Cache.Util.GetResolutionApprovalName(oApproval, "", False), "")

        If saNames.Length <= 0 OrElse saNames(0).Trim().ToLower() = oSignatureTitle OrElse saNames(0).Trim().ToLower() = oSignatureUser Then
          ' The usable width is in points. For example, a 612 pt page with 72 pt margins on both
          ' sides gives 468.
          Dim iWidth = doc.PageSetup.PageWidth - (doc.PageSetup.LeftMargin + doc.PageSetup.RightMargin)

          Dim sImage = Word_CreateSignature(oApproval, iWidth)
          ' An empty path means the approver's user row was not found, so that approval is
          ' skipped.
          If Empty(sImage) Then Continue For
          Dim oShape = doc.InlineShapes.AddPicture(sImage, , True, orig)
          ' The picture takes 49% of the usable width at a 0.35 aspect. With 468 pt this gives
          ' about 229.3 by 80.3 pt, matching the proportions of the bitmap built by
          ' Word_CreateSignature.
          oShape.Width = iWidth * 0.49F
          oShape.Height = iWidth * 0.49F * 0.35F
        End If
      Next

    End If

  End Sub
  ''' <summary>
  ''' Builds a sample signature PNG for one user and returns its temp path, using the current time
  ''' as the date and a fixed 600 pt page width.
  ''' </summary>
  Public Function Word_PreviewSignature(ByVal oUser As M2Common.DB_1_0.UserAccountRow, ByVal oImage As System.Drawing.Image) As String
    Dim srcImage As System.Drawing.Bitmap

    If oImage Is Nothing Then
      ' With no image supplied, the full name is drawn into a 294 by 103 bitmap. 294 × 0.35 is
      ' 102.9, which rounds to 103 when passed as Integer.
      Dim iWidth = 294
      Dim iHeight = iWidth * 0.35
      srcImage = SignatureCreate(Main.Data.Cache.Util.GetUserFullName(oUser.UserID, ""), iWidth, iHeight)
      Return Word_CreateSignature(srcImage, Main.Data.Cache.Util.GetUserFullName(oUser, "Unknown"), Date.Now, 600)
    Else
      Return Word_CreateSignature(CType(oImage, System.Drawing.Bitmap), Main.Data.Cache.Util.GetUserFullName(oUser, "Unknown"), Date.Now, 600)
    End If
  End Function
  ''' <summary>
  ''' Resolves the approver and stored signature for an approval, then hands them to the bitmap
  ''' overload. Returns an empty string when the user row is missing.
  ''' </summary>
  Private Function Word_CreateSignature(ByVal oApproval As M2Common.DB_1_0.ResolutionApprovalRow, ByVal iPageWidth As Single) As String
    Dim srcImage As System.Drawing.Bitmap
    Dim userId As Long
    Dim oUser As M2Common.DB_1_0.UserAccountRow
    Dim meetingID As Object
    Dim departmentID As Object
    Dim sNameAndTitle As String
    Dim sDate As String
    Dim iWidth As Integer
    Dim iHeight As Integer

    userId = Main.Data.Cache.Util.GetResolutionApprovalUserID(oApproval)
    oUser = Main.Data.Cache.UserAccount.FindByUserID(userId)
    If oUser Is Nothing Then Return ""
    meetingID = oApproval.ResolutionRow.MeetingID
    departmentID = oApproval.ResolutionRow.DepartmentID

    sNameAndTitle = Main.Data.Cache.Util.GetUserFullNameTitle(userId, departmentID, meetingID, "")
    sDate = ""
    ' The date comes from StatusUpdated when it is set, otherwise from the row's Updated time.
    If Not oApproval.IsStatusUpdatedNull Then sDate = oApproval.StatusUpdated.ToShortDateString
    If Empty(sDate) Then sDate = oApproval.Updated.ToShortDateString

    srcImage = Nothing
    ' The content file is fetched when its row is not loaded, and again when the cached file is
    ' missing from disk, before the bitmap is opened from that path.
    If Not oUser.IsSignatureCFIDNull Then
      If oUser.ContentFileRowByContentFile_UserAccount_Signature Is Nothing Then
        Call Main.Data.ContentFileGet(oUser.SignatureCFID)
      End If
      Dim sSrcImagePath = Main.Data.GetCachedContentFilePath(oUser.SignatureCFID)
      If Not File.Exists(sSrcImagePath) Then
        Call Main.Data.ContentFileGet(oUser.SignatureCFID)
      End If
      srcImage = New System.Drawing.Bitmap(sSrcImagePath)
    End If
    ' Points become 96-dpi pixels before taking 49%. For example, 468 pt is 624 px, so the width
    ' is 305.76, rounded to 306, and the height is 107.1, rounded to 107. These sizes are only
    ' used when the name must be drawn instead.
    iWidth = iPageWidth * 96 / 72 * 0.49F
    iHeight = iWidth * 0.35F
    If srcImage Is Nothing Then
      srcImage = SignatureCreate(Main.Data.Cache.Util.GetUserFullName(oUser.UserID, ""), iWidth, iHeight)
    End If
    ' White turns transparent so the baseline scan, which looks for non-zero alpha, sees only ink,
    ' and the background does not cover the rule and text.
    srcImage.MakeTransparent(Drawing.Color.White)
    Dim sResult = Word_CreateSignature(srcImage, sNameAndTitle, sDate, iPageWidth)
    ' The source bitmap also holds the file it was loaded from, so it is released once the
    ' composite PNG has been written.
    srcImage.Dispose()
    Return sResult
  End Function
  ''' <summary>
  ''' Draws the final signature block onto a canvas three times (iRate) the target size. For 468 pt
  ''' this is 306 × 3 = 918 by 107 × 3 = 321 px. The canvas copies the source's pixel format.
  ''' </summary>
  Private Function Word_CreateSignature(ByVal oSrcImage As System.Drawing.Bitmap, ByVal sNameAndTitle As String, ByVal sDate As String, ByVal iPageWidth As Single) As String
    Dim iWidth As Integer
    Dim iHeight As Integer
    Dim iRate As Single = 3
    Dim oBufferGraphics As Graphics
    Dim oPen As Pen
    Dim oBrush As SolidBrush
    Dim oFont As Font
    Dim oSF As StringFormat
    Dim iSpaceX As Integer
    Dim iDateLineY As Integer
    Dim oSrcImageRatio As Double
    Dim oSrcImageRect As Rectangle
    Dim iMaxWidth As Integer
    Dim iMaxHeight As Integer
    Dim iBaseLine As Integer
    Dim sFilePath As String
    Dim oImage As Bitmap

    iPageWidth = iPageWidth * 96 / 72
    iWidth = iPageWidth * 0.49F
    iHeight = iWidth * 0.35F

    oImage = New Bitmap(iWidth * iRate, iHeight * iRate, oSrcImage.PixelFormat)
    oBufferGraphics = Graphics.FromImage(oImage)
    oBufferGraphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
    oBufferGraphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

    'Update the Signature resolution to 220dpi.
    oSrcImage.SetResolution(220, 220)
    ' The rule line sits at 75% of the canvas height, for example 321 × 0.75 = 240.75, which
    ' rounds to 241, with 16 px insets on both sides.
    iDateLineY = oImage.Height * 0.75
    oPen = New Pen(Drawing.Color.Black)
    oPen.Width = iRate
    oBrush = New SolidBrush(Color.Black)
    ' The font size is multiplied by iRate so the text keeps its normal size once Word scales the
    ' picture down.
    oFont = New Font(M2Common.Main.Master.AgencySettings.DefaultFontName, M2Common.Main.Master.AgencySettings.DefaultFontSize * iRate, FontStyle.Regular)

    oSF = New StringFormat()
    oSF.Alignment = StringAlignment.Near
    oSF.LineAlignment = StringAlignment.Near
    oSF.FormatFlags = StringFormatFlags.NoWrap

    iSpaceX = 16

    oBufferGraphics.DrawLine(oPen, iSpaceX, iDateLineY, oImage.Width - iSpaceX, iDateLineY)
    ' The name and the date share one 96 px tall box under the line. Near alignment puts the name
    ' at the left and Far puts the date at the right. NoWrap keeps each on a single line.
    oBufferGraphics.DrawString(sNameAndTitle, oFont, oBrush, New Rectangle(iSpaceX, iDateLineY, oImage.Width - iSpaceX * 2, 32 * iRate), oSF)

    oSF.Alignment = StringAlignment.Far
    oBufferGraphics.DrawString(sDate, oFont, oBrush, New Rectangle(iSpaceX, iDateLineY, oImage.Width - iSpaceX * 2, 32 * iRate), oSF)

    'Draw the Signature into Bitmap.
    oSrcImageRatio = oSrcImage.Width / oSrcImage.Height
    oSrcImageRect = New Rectangle(iSpaceX, 0, iDateLineY * oSrcImageRatio, iDateLineY)
    iMaxWidth = oImage.Width - iSpaceX * 2
    iMaxHeight = iDateLineY
    If oSrcImageRect.Width > iMaxWidth Then
      oSrcImageRect = New Rectangle(iSpaceX, 0, iMaxWidth, iDateLineY)
      iMaxHeight = iMaxWidth * (1 / oSrcImageRatio)
    End If

    Dim bufBmp As Bitmap
    Dim bufGfx As Graphics

    ' A new 32-bit bitmap starts fully transparent. The signature is drawn at its bottom, 241 −
    ' 222 = 19 px down in the example, so that its lowest ink is near the buffer's bottom edge.
    bufBmp = New Bitmap(oSrcImageRect.Width, oSrcImageRect.Height)
    bufGfx = Graphics.FromImage(bufBmp)
    bufGfx.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
    bufBmp.SetResolution(220, 220)
    bufGfx.DrawImage(oSrcImage, 0, oSrcImageRect.Height - iMaxHeight, oSrcImageRect.Width, iMaxHeight)
    bufGfx.Dispose()

    ' Shifting down by height minus baseline puts the baseline row on the rule. For example, a
    ' baseline at row 200 of 241 moves the buffer 41 px, so row 200 lands at y 241.
    iBaseLine = SignatureDetermineBaseline(bufBmp)
    oSrcImageRect.Y += (bufBmp.Height - iBaseLine)

    oBufferGraphics.DrawImage(bufBmp, oSrcImageRect, New Drawing.Rectangle(0, 0, bufBmp.Width, bufBmp.Height), GraphicsUnit.Pixel)

    'Release the Buffer.
    oBufferGraphics.Dispose()
    bufBmp.Dispose()
    oPen.Dispose()
    oBrush.Dispose()
    oFont.Dispose()

    ' The PNG stays on disk for Word to insert. The caller gets only its path.
    sFilePath = Main.Data.CreateTempFile("png", "signature")
    oImage.Save(sFilePath, ImageFormat.Png)
    oImage.Dispose()

    Return sFilePath
  End Function
  ''' <summary>
  ''' Samples about 80 evenly spaced columns and records each one's lowest non-transparent row. A
  ''' column with no ink ends at 0, which counts as empty. Points more than one standard deviation
  ''' from the mean of the non-zero rows are zeroed, the mean is recomputed, and the largest
  ''' remaining row not above that mean is returned. Example: rows 202, 200, 198 and 150 have mean
  ''' 188 and deviation about 21.7, so 150 is dropped, the new mean is 200, and 200 is returned.
  ''' </summary>
  Private Function SignatureDetermineBaseline(ByVal oImage As Bitmap)
    Dim iBLCheckStep As Double = oImage.Width / 80
    Dim oBaselines As New List(Of Integer)
    Dim oPos As New Point(0, oImage.Height)
    Dim oHasPixleColor As Drawing.Color
    Dim iBaselineSum As Integer
    Dim iBaselineCount As Integer
    Dim dStdDeviation As Double

    Do While oPos.X < oImage.Width
      'Find the most bottom non-transparent pixels on this line.
      oPos.Y = oImage.Height - 1
      Do While oPos.Y > 0
        oHasPixleColor = oImage.GetPixel(oPos.X, oPos.Y)
        If oHasPixleColor.A <> 0 Then Exit Do
        oPos.Y -= 1
      Loop

      'Collect the most bottom non-transparent pixels.
      oBaselines.Add(oPos.Y)
      oPos.X += iBLCheckStep
    Loop

    ' Sorting descending puts the lowest ink rows, the largest Y values, first, and the final loop
    ' depends on this order.
    oBaselines.Sort()
    oBaselines.Reverse()
    'Calculate the AVG (exclude 0).
    iBaselineSum = 0
    iBaselineCount = 0
    For Each i In oBaselines
      ' Zeros add nothing to the sum, so dividing by the non-zero count gives the mean of the
      ' inked columns. The result is rounded back to Integer.
      iBaselineSum += i
      If i > 0 Then
        iBaselineCount += 1
      End If
    Next
    If iBaselineCount > 0 Then
      iBaselineSum /= iBaselineCount
    End If
    'Calculate the Standard Deviation.
    dStdDeviation = 0
    For Each i In oBaselines
      If i > 0 Then
        dStdDeviation += (i - iBaselineSum) * (i - iBaselineSum)
      End If
    Next
    If iBaselineCount > 0 Then
      dStdDeviation /= iBaselineCount
      dStdDeviation = System.Math.Sqrt(dStdDeviation)
    End If
    'Remove the big and small baseline.
    For i = 0 To oBaselines.Count - 1
      If oBaselines(i) > iBaselineSum + dStdDeviation Or oBaselines(i) < iBaselineSum - dStdDeviation Then
        oBaselines(i) = 0
      End If
    Next

    'Recalculate the baseline AVG (exclude 0).
    iBaselineSum = 0
    iBaselineCount = 0
    For Each i In oBaselines
      iBaselineSum += i
      If i > 0 Then
        iBaselineCount += 1
      End If
    Next
    If iBaselineCount > 0 Then
      iBaselineSum /= iBaselineCount
    End If

    'Return the first value which is not bigger than the average baseline value.
    For Each i In oBaselines
      ' Because i is already at most the mean, iDiff is zero or negative, so the first entry that
      ' is positive and not above the mean is returned.
      Dim iDiff As Object = i - iBaselineSum
      If i > 0 And i <= iBaselineSum And iDiff < 4 Then
        Return i
      End If
    Next

    ' Returning the mean covers the case where no entry qualifies, such as a fully transparent
    ' buffer, which yields 0.
    Return iBaselineSum
  End Function

  ''' <summary>
  ''' Returns the first installed family from the preference list, checked in list order. If none is
  ''' installed, it falls back to the first installed family whose name contains "script", and then
  ''' to Arial.
  ''' </summary>
  Public Function Word_GetDefaultSignatureFont() As String
    Dim saMatchFontNames As String() = New String() {"French Script MT", "Rage Italic", "Brush Style Script MT", "Segoe Script", "Lucida Handwriting", "Free Style Script", "Levenim MT", "Monotype Corsiva"}

    Dim s As String = ""
    Dim Installed_Fonts As New System.Drawing.Text.InstalledFontCollection
    For Each fname In saMatchFontNames
      Dim fontFamilies As FontFamily() = Installed_Fonts.Families
      For Each font As FontFamily In fontFamilies
        ' Option Compare Text makes this name match ignore case.
        If font.Name = fname Then
          s = fname
          Exit For
        End If
      Next

      If Not Empty(s) Then
        Exit For
      End If
    Next

    If Empty(s) Then
      For Each font As FontFamily In Installed_Fonts.Families
        If font.Name.ToLower.Contains("script") Then
          s = font.Name
          Exit For
        End If
      Next
    End If

    If Empty(s) Then
      s = "Arial"
    End If

    Return s
  End Function

  ''' <summary>
  ''' Draws sName at the top-left of a transparent bitmap in the agency signature font. It tries
  ''' Regular, then Italic, then Bold, and stops after the first style the font accepts. Any error
  ''' other than an unsupported style is rethrown. The bitmap is not cropped to the text.
  ''' </summary>
  Private Function SignatureCreate(ByVal sName As String, ByVal iWidth As Integer, ByVal iHeight As Integer) As Object
    Dim oImage As Bitmap
    Dim oBufferGraphics As Graphics

    Dim sFontName = M2Common.Main.Master.AgencySettings.SignatureFontName("Arial")

    oImage = New Bitmap(iWidth, iHeight)
    oBufferGraphics = Graphics.FromImage(oImage)
    For Each oFontStyle In {FontStyle.Regular, FontStyle.Italic, FontStyle.Bold}
      Try
        oBufferGraphics.DrawString(sName, New Font(sFontName, M2Common.Main.Master.AgencySettings.SignatureFontSize, oFontStyle), New SolidBrush(Color.Black), 0, 0)
      Catch ex As Exception
        If ex.Message.Contains("does not support style") Then
          Continue For
        End If
        Throw ex
      End Try
      Exit For
    Next
    oBufferGraphics.Dispose()

    Return oImage
  End Function

  ''' <summary>
  ''' Chooses the attachment rows. While agenda or minutes are being generated, these are the item's
  ''' child rows of attachment type, ordered by ItemNum. Otherwise they are the resolution's
  ''' attachments not marked Never, ordered by Sort and Title. With neither source the list is
  ''' Nothing, and the overload still clears the field.
  ''' </summary>
  Public Sub Word_MergeAttachmentList(ByVal oRange As Microsoft.Office.Interop.Word.Range, ByVal oResolution As M2Common.DB_1_0.ResolutionRow, ByVal oAgendaMinutesItem As DataRow)
    Dim oAttachments As DataRow() = Nothing
    If WordUtil.GeneratingAgendaOrMinutes AndAlso oAgendaMinutesItem IsNot Nothing Then
      If TypeOf oAgendaMinutesItem Is M2Common.DB_1_0.AgendaItemRow Then
        oAttachments = DirectCast(GetDB(oAgendaMinutesItem), M2Common.DB_1_0).AgendaItem.Select("ParentItemID=" & CType(oAgendaMinutesItem, M2Common.DB_1_0.AgendaItemRow).AgendaItemID _
                    & " AND MinutesItemTypeID = " & CType(MinutesItemTypes.Attachment, Byte), "ItemNum")
      ElseIf TypeOf oAgendaMinutesItem Is M2Common.DB_1_0.MinutesItemRow Then
        oAttachments = DirectCast(GetDB(oAgendaMinutesItem), M2Common.DB_1_0).MinutesItem.Select("ParentItemID=" & CType(oAgendaMinutesItem, M2Common.DB_1_0.MinutesItemRow).MinutesItemID _
                    & " AND MinutesItemTypeID = " & CType(MinutesItemTypes.Attachment, Byte), "ItemNum")
      End If
    ElseIf oResolution IsNot Nothing Then
      oAttachments = DirectCast(GetDB(oResolution), M2Common.DB_1_0) _
        .Attachment.Select("ResolutionID = " & oResolution.ResolutionID _
          & " AND IncludeAgendaID <> " & CType(PostTo.Never, Byte), "Sort, Title")
    End If
    Word_MergeAttachmentList(oRange, oAttachments)
  End Sub
  ''' <summary>
  ''' Format flags are substring checks on the field options. NoStyle skips styling, NoDetail drops
  ''' the file format and NoHeading drops the "Attachments:" line.
  ''' </summary>
  Private Sub Word_MergeAttachmentList(ByVal oRange As Microsoft.Office.Interop.Word.Range, ByVal oAttachments As DataRow())
    Dim orig As Microsoft.Office.Interop.Word.Range
    Dim sFormat As String = Nothing
    Dim bStyles As Boolean
    Dim bDetail As Boolean

    orig = oRange.Duplicate

    If Word_FindField(orig, "AttachmentList", sFormat) Then
      bStyles = sFormat.IndexOf("NoStyle") < 0
      bDetail = sFormat.IndexOf("NoDetail") < 0
      orig.Text = String.Empty

      If oAttachments IsNot Nothing AndAlso oAttachments.Length > 0 Then
        If sFormat.IndexOf("NoHeading") < 0 Then
          orig.InsertAfter("Attachments:" & vbNewLine)
          If bStyles Then Call Word_AssignStyle(orig, "Attachments Heading")
          ' Collapse(0) collapses to the end, so the next InsertAfter follows the text just
          ' styled.
          orig.Collapse(0)
        End If

        For Each row In oAttachments

          ' Agenda and minutes item rows are reduced to their related AttachmentRow, so the same
          ' line layout serves every source.
          Dim oRow As M2Common.DB_1_0.AttachmentRow = Nothing
          If TypeOf row Is M2Common.DB_1_0.AttachmentRow Then
            oRow = DirectCast(row, M2Common.DB_1_0.AttachmentRow)
          ElseIf TypeOf row Is M2Common.DB_1_0.AgendaItemRow Then
            oRow = DirectCast(row, M2Common.DB_1_0.AgendaItemRow).AttachmentRow
          ElseIf TypeOf row Is M2Common.DB_1_0.MinutesItemRow Then
            oRow = DirectCast(row, M2Common.DB_1_0.MinutesItemRow).AttachmentRow
          End If

          If TemplateSettings IsNot Nothing Then
            Dim ssuffix As String = Nothing
            ' The number prefix depends on the template's numbering format. When a prefix is set,
            ' a colon follows. For example, prefix "Exhibit " and number 3 give "Exhibit 3:" and a
            ' tab. No line number is written when TemplateSettings is Nothing or the format
            ' matches none of the cases.
            Select Case TemplateSettings.AttachmentNumberingFormat
              Case AttachmentNumberingFormat.Number
                ssuffix = TemplateSettings.AttachmentNumberingPrefix & MTUtil.GetOutlineNum(row)
              Case AttachmentNumberingFormat.Number_Full
                ssuffix = TemplateSettings.AttachmentNumberingPrefix & MTUtil.GetOutlineNumFull(row, ".")
              Case AttachmentNumberingFormat.NumberSeq
                ssuffix = TemplateSettings.AttachmentNumberingPrefix & MTUtil.GetSortNum(row, True)
              Case AttachmentNumberingFormat.Letter
                ssuffix = TemplateSettings.AttachmentNumberingPrefix & MTUtil.NumToLetter(MTUtil.GetSortNum(row, True), True)
            End Select
            If ssuffix IsNot Nothing Then
              ssuffix &= IIf(Not Empty(TemplateSettings.AttachmentNumberingPrefix), ":", String.Empty) & vbTab
              orig.InsertAfter(ssuffix)
              If bStyles Then Call Word_AssignStyle(orig, "Attachments Number", 1)
              orig.Collapse(0)
            End If
          End If

          orig.InsertAfter(oRow.Title)

          If bDetail Then
            If Not oRow.IsFileFormatNull Then
              ' With details on, the file format follows the title after a tab in upper case, such
              ' as "(PDF)".
              orig.InsertAfter(vbTab & "(" & oRow.FileFormat.ToUpper & ")")
            End If
          End If

          Select Case oRow.AttachmentTypeID
            ' Only link and document attachments with a path get a hyperlink to that path.
            Case AttachmentType.Link, AttachmentType.Document
              If Not oRow.IsPathNull Then
                Call Word_InsertHyperlink(orig, oRow.Path, oRow.Title)
              End If
          End Select

          ' The paragraph mark is inserted before styling so the style covers the whole attachment
          ' line.
          orig.InsertAfter(vbNewLine)
          If bStyles Then Call Word_AssignStyle(orig, "Attachments Line")
          orig.Collapse(0)
        Next
      End If

      orig.Delete()
    End If

  End Sub

  ''' <summary>
  ''' Fills the MeetHistory field with the history rows that Main.Data.Cache.Util.GetMeetingHistory
  ''' returns for this item up to the given meeting, or just clears the field when there are none.
  ''' </summary>
  Public Sub Word_MergeMeetingHistory(ByVal oRange As Microsoft.Office.Interop.Word.Range, ByVal iType As MinuteTraqMisc.Enums.MinutesItemType, ByVal ID As Long, ByVal UpTo As MeetingRow)
    Dim orig As Microsoft.Office.Interop.Word.Range
    Dim sFormat As String = Nothing
    Dim items As MinutesItemRow()

    orig = oRange.Duplicate

    If Word_FindField(orig, "MeetHistory", sFormat) Then
      items = Main.Data.Cache.Util.GetMeetingHistory(iType, ID, UpTo)
      orig.Text = String.Empty

      If items.Length > 0 Then
        Call Word_MergeMeetingHistory(orig, sFormat, items, UpTo)
      End If

      orig.Delete()
    End If

  End Sub
  ''' <summary>
  ''' Writes an optional "History:" heading, then one tab-separated line per item: the date, the
  ''' meeting group, the vote result in upper case, two tabs and the next meeting date. The item's
  ''' stored document follows as comments unless the format contains NoComments.
  ''' </summary>
  Private Sub Word_MergeMeetingHistory(ByVal oRange As Microsoft.Office.Interop.Word.Range, ByVal sFormat As String, ByVal oItems As MinutesItemRow(), ByVal UpTo As MeetingRow)
    Dim bStyles As Boolean
    Dim prevMeeting As MeetingRow = Nothing

    bStyles = sFormat.IndexOf("NoStyle") < 0
    If sFormat.IndexOf("NoHeading") < 0 Then
      oRange.InsertAfter("History:" & vbNewLine)
      If bStyles Then Call Word_AssignStyle(oRange, "History Heading")
      oRange.Collapse(0)
    End If

    For Each oItem In oItems
      ' An item without minutes reuses the meeting of the item before it. A first item
      ' without minutes has no meeting, and its date reads Unknown, as its group name does.
      If oItem.MinutesRow IsNot Nothing Then
        prevMeeting = oItem.MinutesRow.MeetingRowByMeetingMinutes
      End If
      oRange.InsertAfter(If(prevMeeting Is Nothing, "Unknown", prevMeeting.MeetingDate.ToString("MM/dd/yy")))
      oRange.InsertAfter(vbTab & Main.Data.Cache.Util.GetMeetingGroupName(prevMeeting, "Unknown"))
      oRange.InsertAfter(vbTab)
      If Not oItem.IsVoteResultIDNull Then oRange.InsertAfter(Main.Data.Cache.Util.GetVoteResultName(oItem.VoteResultID, "Unknown").ToUpper)
      oRange.InsertAfter(vbTab)
      oRange.InsertAfter(vbTab)
      If Not oItem.IsNextMeetingIDNull Then oRange.InsertAfter("Next: " & Main.Data.Cache.Util.GetMeetingDate(oItem.NextMeetingID, "Unknown", "MM/dd/yy"))
      oRange.InsertAfter(vbNewLine)
      If bStyles Then Call Word_AssignStyle(oRange, "History Line")
      oRange.Collapse(0)

      If Not oItem.IsFileDataNull AndAlso sFormat.IndexOf("NoComments") < 0 Then
        ' The stored document content is inserted at the range and then given the History Comments
        ' style as a block.
        Call Word_CleanAndInsertDocument(oRange, oItem.FileData, oItem.FileFormat, False, Nothing)
        If bStyles Then Call Word_AssignStyle(oRange, "History Comments")
        oRange.Collapse(0)
      End If

    Next

  End Sub

  ''' <summary>
  ''' Fills the TaskList field with the resolution's tasks ordered by due date. Completed tasks are
  ''' excluded unless the format contains "All".
  ''' </summary>
  Public Sub Word_MergeTaskList(ByVal oRange As Microsoft.Office.Interop.Word.Range, ByVal oResolution As M2Common.DB_1_0.ResolutionRow)
    Dim orig As Microsoft.Office.Interop.Word.Range
    Dim sFormat As String = Nothing
    Dim sCriteria As String
    Dim oTasks As TaskRow()

    orig = oRange.Duplicate

    If Word_FindField(orig, "TaskList", sFormat) Then
      sCriteria = "ResolutionID = " & oResolution.ResolutionID
      If sFormat.IndexOf("All") < 0 Then sCriteria &= " AND TaskStatusID <> " & CType(TaskStatus.Completed, Byte)

      oTasks = Main.Data.Cache.Task.Select(sCriteria, "DueDate")
      orig.Text = String.Empty

      If oTasks.Length > 0 Then
        Call Word_MergeTaskList(orig, sFormat, oTasks)
      End If

      orig.Delete()
    End If

  End Sub
  ''' <summary>
  ''' Each task line holds the due date, which is blank when it is not set, two tabs, the percent
  ''' complete, a tab and the subject. Its summary follows unless the format contains NoComments.
  ''' </summary>
  Private Sub Word_MergeTaskList(ByVal oRange As Microsoft.Office.Interop.Word.Range, ByVal sFormat As String, ByVal oTasks As TaskRow())
    Dim oTask As TaskRow
    Dim bStyles As Boolean

    bStyles = sFormat.IndexOf("NoStyle") < 0
    If sFormat.IndexOf("NoHeading") < 0 Then
      ' The heading reflects the filter, giving "Tasks - All:" or "Tasks - Incomplete:".
      oRange.InsertAfter("Tasks - " & IIf(sFormat.IndexOf("All") >= 0, "All", "Incomplete") & ":" & vbNewLine)
      If bStyles Then Call Word_AssignStyle(oRange, "Task Heading")
      oRange.Collapse(0)
    End If

    For Each oTask In oTasks
      If Not oTask.IsDueDateNull Then oRange.InsertAfter(oTask.DueDate.ToString("MM/dd/yy"))
      oRange.InsertAfter(vbTab)
      oRange.InsertAfter(vbTab)
      oRange.InsertAfter(oTask.PercentCompleted & " %")
      oRange.InsertAfter(vbTab)
      oRange.InsertAfter(oTask.Subject)
      oRange.InsertAfter(vbNewLine)
      If bStyles Then Call Word_AssignStyle(oRange, "Task Line")
      oRange.Collapse(0)

      If Not oTask.IsSummaryNull AndAlso sFormat.IndexOf("NoComments") < 0 Then
        oRange.InsertAfter(oTask.Summary)
        ' A paragraph mark is added only when the summary, after trailing spaces and tabs are
        ' trimmed, does not already end in one, which avoids a blank paragraph.
        If Not oTask.Summary.TrimEnd(" "c, ControlChars.Tab).EndsWith(vbNewLine) Then
          oRange.InsertAfter(vbNewLine)
        End If
        If bStyles Then Call Word_AssignStyle(oRange, "Task Summary")
        oRange.Collapse(0)
      End If

    Next

  End Sub

  ''' <summary>
  ''' Fills the LinkedItems field with every link where this resolution is either the source or the
  ''' target, in ResLinkID order. The field is left empty when no links exist.
  ''' </summary>
  Public Sub Word_MergeLinkedItems(ByVal oRange As Microsoft.Office.Interop.Word.Range, ByVal oResolution As M2Common.DB_1_0.ResolutionRow)
    Dim orig As Microsoft.Office.Interop.Word.Range
    Dim sFormat As String = Nothing
    Dim sCriteria As String
    Dim oLinks As ResLinkRow()

    orig = oRange.Duplicate

    If Word_FindField(orig, "LinkedItems", sFormat) Then
      sCriteria = "ResolutionID = " & oResolution.ResolutionID & " OR ToResolutionID = " & oResolution.ResolutionID

      oLinks = Main.Data.Cache.ResLink.Select(sCriteria, "ResLinkID")
      orig.Text = String.Empty

      If oLinks.Length > 0 Then
        Call Word_MergeLinkedItems(orig, sFormat, oResolution, oLinks)
      End If

      orig.Delete()
    End If

  End Sub
#End Region

End Module
