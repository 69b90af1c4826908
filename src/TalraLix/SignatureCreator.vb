' Builds signature PNGs as temporary files and returns their paths. The public CreateSignature
' overloads resolve a user, a name-and-title line and a date from a meeting, sponsor or approval
' row. The private overload then loads the user's stored signature file, or draws the name in a
' script font. Word_CreateSignature places that image on a drawn line with text beneath, and
' CreateImageOnlySignature saves only the transparent image. Every size derives from a page width
' in points converted to 96 dpi pixels.
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.IO
Imports M2Common

Public Class SignatureCreator

	''' <summary>
	''' The canvas is rendered at three times the target size, and the font size is multiplied by
	''' the same factor so text keeps its proportion to the line.
	''' </summary>
	Private Const PrintScale As Integer = 3
	Const PngFormat As String = "png"
	Const SignatureFileName As String = "signature"

	Private moGenerator As Generator

	Sub New(ByVal oGenerator As Generator)
		moGenerator = oGenerator
	End Sub

  ''' <summary>
  ''' Uses the supplied image if given, otherwise renders the full name into a 294×103 image. The
  ''' date text is the current date and time, and the width is a fixed 600 points, i.e. 800 px.
  ''' </summary>
  Public Function Word_PreviewSignature(ByVal oUser As M2Common.DB_1_0.UserAccountRow, ByVal oImage As Image) As String

    'Create signature image.
    If oImage Is Nothing Then
      Dim iWidth As Integer = 294
      Dim iHeight As Integer = CInt(iWidth * 0.35F)
      oImage = SignatureCreate(moGenerator.DataCacheUtil.GetUserFullName(oUser.UserID, String.Empty), iWidth, iHeight)
    End If

    'Pass to word creator
    Return Word_CreateSignature(oImage, moGenerator.DataCacheUtil.GetUserFullName(oUser, "Unknown"), CStr(Date.Now), 600.0F)

  End Function

  ''' <summary>
  ''' Returns an empty path when no user is given. oMeeting is dereferenced unconditionally, so it
  ''' must not be Nothing. The date is the meeting date in short form.
  ''' </summary>
  Public Function CreateSignature(ByVal oUser As M2Common.DB_1_0.UserAccountRow, ByVal oMeeting As M2Common.DB_1_0.MeetingRow, ByVal iPageWidth As Single, Optional createImageOnly As Boolean = False) As String

    If oUser Is Nothing Then
      Return ""
    End If

    Dim sNameAndTitle As String
    sNameAndTitle = moGenerator.DataCacheUtil.GetUserFullNameTitle(oUser.UserID, oMeeting.DepartmentID, oMeeting.MeetingID, "")

    Dim sDate As String
    sDate = oMeeting.MeetingDate.ToShortDateString

    Return CreateSignature(oUser, sNameAndTitle, sDate, iPageWidth, createImageOnly)

  End Function

  ''' <summary>
  ''' Sponsor signatures carry no date text, and the title lookup is scoped to the resolution's
  ''' department and meeting.
  ''' </summary>
  Public Function CreateSignature(ByVal oSponsor As M2Common.DB_1_0.ResolutionSponsorRow, ByVal iPageWidth As Single, Optional createImageOnly As Boolean = False) As String

    Dim iUserID As Integer = oSponsor.UserID
    Dim oUser As M2Common.DB_1_0.UserAccountRow
    oUser = moGenerator.DataCache.UserAccount.FindByUserID(iUserID)
    If oUser Is Nothing Then
      Return ""
    End If

    Dim oResolution As M2Common.DB_1_0.ResolutionRow = oSponsor.ResolutionRow

    Dim sNameAndTitle As String
    sNameAndTitle = moGenerator.DataCacheUtil.GetUserFullNameTitle(iUserID, CInt(oResolution.DepartmentID), CInt(oResolution.MeetingID), "")

    Dim sDate As String
    sDate = ""

    Return CreateSignature(oUser, sNameAndTitle, sDate, iPageWidth, createImageOnly)

  End Function

  Public Function CreateSignature(ByVal oApproval As M2Common.DB_1_0.ResolutionApprovalRow, ByVal iPageWidth As Single, Optional createImageOnly As Boolean = False) As String

    Dim iUserID As Long = moGenerator.DataCacheUtil.GetResolutionApprovalUserID(oApproval)

    Dim oUser As M2Common.DB_1_0.UserAccountRow
    oUser = moGenerator.DataCache.UserAccount.FindByUserID(CInt(iUserID))
    If oUser Is Nothing Then
      Return ""
    End If

    Dim iMeetingID As Integer = oApproval.ResolutionRow.MeetingID
    Dim iDepartmentID As Integer = oApproval.ResolutionRow.DepartmentID

    Dim sNameAndTitle As String
    sNameAndTitle = moGenerator.DataCacheUtil.GetUserFullNameTitle(CInt(iUserID), iDepartmentID, iMeetingID, "")

    Dim sDate As String = ""
    ' Prefers the date the approval status changed, with the row's Updated date as the fallback.
    If Not oApproval.IsStatusUpdatedNull Then sDate = oApproval.StatusUpdated.ToShortDateString
    If Util.Empty(sDate) Then sDate = oApproval.Updated.ToShortDateString

    If createImageOnly Then
      Return CreateImageOnlySignature(oUser, iPageWidth)
    End If

    Return CreateSignature(oUser, sNameAndTitle, sDate, iPageWidth)

  End Function

  ''' <summary>
  ''' Shared by the public overloads: it obtains a source bitmap, makes white transparent and hands
  ''' the bitmap to Word_CreateSignature. Finally disposes it after Word_CreateSignature has saved
  ''' its own composed bitmap.
  ''' </summary>
  Private Function CreateSignature(ByVal oUser As M2Common.DB_1_0.UserAccountRow, ByVal sNameAndTitle As String, ByVal sDate As String, ByVal iPageWidth As Single, Optional createImageOnly As Boolean = False) As String

    Dim oImage As System.Drawing.Bitmap = Nothing
    Try

      ' A stored signature is used only when the user has a signature content file that exists on
      ' disk; otherwise oImage stays Nothing and a name image is drawn.
      If Not oUser.IsSignatureCFIDNull Then
        Dim oCFRow As M2Common.DB_1_0.ContentFileRow = moGenerator.DataCache.ContentFile.FindByContentFileID(oUser.SignatureCFID)
        Dim sFileFormat As String = If(oCFRow Is Nothing, "", oCFRow.FileFormat)
        Dim sFilePath As String = moGenerator.FileRetriever.GetContentFilePath(oUser.SignatureCFID, sFileFormat)
        If File.Exists(sFilePath) Then
          oImage = New Bitmap(sFilePath)
        End If
      End If

      ' Generated images are 49% of the page width, with height 35% of that. For example, 468
      ' points gives 624 px and so 306×107. CShort rounds the width, which must fit Int16.
      Dim iWidth As Integer = CInt(ConvertTo96DpiPixels(CShort(iPageWidth)) * 0.49F)
      Dim iHeight As Integer = CInt(iWidth * 0.35F)
      If oImage Is Nothing Then
        oImage = DirectCast(SignatureCreate(moGenerator.DataCacheUtil.GetUserFullName(oUser.UserID, String.Empty), iWidth, iHeight), Bitmap)
      End If
      ' Making white transparent removes the white paper box, and lets SignatureDetermineBaseline
      ' treat alpha 0 as empty space.
      oImage.MakeTransparent(Color.White)


      If createImageOnly Then
        Return CreateImageOnlySignature(oUser, iPageWidth)
      End If

      'Pass to word creator
      Return Word_CreateSignature(oImage, sNameAndTitle, sDate, iPageWidth)

    Finally
      If oImage IsNot Nothing Then oImage.Dispose()
    End Try

  End Function

  ''' <summary>
  ''' Creates a transparent png image of the user's signature.
  ''' </summary>
  Private Function CreateImageOnlySignature(ByVal oUser As M2Common.DB_1_0.UserAccountRow, ByVal iPageWidth As Single) As String
    Dim oImage As System.Drawing.Bitmap = Nothing
    Try
      If Not oUser.IsSignatureCFIDNull Then
        Dim oCFRow As M2Common.DB_1_0.ContentFileRow = moGenerator.DataCache.ContentFile.FindByContentFileID(oUser.SignatureCFID)
        Dim sFileFormat = If(oCFRow Is Nothing, String.Empty, oCFRow.FileFormat)
        Dim sFilePath As String = moGenerator.FileRetriever.GetContentFilePath(oUser.SignatureCFID, sFileFormat)
        If File.Exists(sFilePath) Then
          oImage = New Bitmap(sFilePath)
        End If
      End If
      ' Unlike Word_CreateSignature, this saves a stored file at its own size; only a generated
      ' name image gets the 49%/35% sizing.
      iPageWidth = ConvertTo96DpiPixels(CType(iPageWidth, Int16))
      Dim iWidth As Integer = CInt(iPageWidth * 0.49F)
      Dim iHeight As Integer = CInt(iWidth * 0.35F)
      If oImage Is Nothing Then
        oImage = DirectCast(SignatureCreate(moGenerator.DataCacheUtil.GetUserFullName(oUser.UserID, String.Empty), iWidth, iHeight), Bitmap)
      End If
      oImage.MakeTransparent(Color.White)
      Dim sTempFilePath As String = moGenerator.FileRetriever.CreateTempFile(PngFormat, SignatureFileName)
      oImage.Save(sTempFilePath, ImageFormat.Png)
      Return sTempFilePath
    Finally
      If oImage IsNot Nothing Then oImage.Dispose()
    End Try
  End Function

  ''' <summary>
  ''' Composes the signature block: the source image sits above a horizontal line, with name and
  ''' title left-aligned beneath and the date right-aligned. The block is saved as a PNG whose path
  ''' is returned.
  ''' </summary>
  Private Function Word_CreateSignature(ByVal oSrcImage As System.Drawing.Image, ByVal sNameAndTitle As String, ByVal sDate As String, ByVal iPageWidth As Single) As String

    iPageWidth = ConvertTo96DpiPixels(CShort(iPageWidth))
    Dim iSignatureWidth As Integer = CInt(iPageWidth * 0.49F)
    Dim iSignatureHeight As Integer = CInt(iSignatureWidth * 0.35F)
    ' With the 600-point preview width this gives an 800 px page, a 392×137 signature and a
    ' 1176×411 canvas. Graphics.FromImage rejects indexed pixel formats, so the source format must
    ' not be indexed.
    Dim oImage As New Bitmap(iSignatureWidth * PrintScale, iSignatureHeight * PrintScale, oSrcImage.PixelFormat)

    'Create graphic context
    Dim oGraphic As Graphics = Graphics.FromImage(oImage)
    oGraphic.InterpolationMode = InterpolationMode.HighQualityBicubic
    oGraphic.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

    ' The line sits at three quarters of the canvas height (308 of 411). The signature fills the
    ' space above it and the text a 96 px band below it.
    Dim iLineY As Integer = CInt(oImage.Height * 0.75)
    Dim oPen As System.Drawing.Pen = New System.Drawing.Pen(Color.Black)
    oPen.Width = 3
    Dim oBrush As System.Drawing.Brush = New SolidBrush(Color.Black)

    Dim sFontName As String = moGenerator.AgencySettings.DefaultFontName.ToString
    Dim iFontSize As Integer = CInt(moGenerator.AgencySettings.DefaultFontSize)
    Dim oFont As Drawing.Font = New Drawing.Font(sFontName, iFontSize * PrintScale, FontStyle.Regular)

    Dim oFormat As StringFormat = New StringFormat()
    oFormat.Alignment = StringAlignment.Near
    oFormat.LineAlignment = StringAlignment.Near
    oFormat.FormatFlags = StringFormatFlags.NoWrap

    Dim iBuffer As Integer = 16
    Dim iMinFontSize As Single = 20

    'Draw line
    oGraphic.DrawLine(oPen, iBuffer, iLineY, oImage.Width - iBuffer, iLineY)

    'Draw name and title
    Dim oRectA As New Rectangle(iBuffer, iLineY, oImage.Width - (iBuffer * 2), 96)
    Dim oRectB As New Rectangle(oRectA.Left, oRectA.Top, CInt(oRectA.Width * 0.75), oRectA.Height)
    ' FitString returns the possibly shrunk font, and the date reuses it so both texts match in
    ' size.
    oFont = FitString(oGraphic, oRectB, oFont, iMinFontSize, oBrush, oFormat, sNameAndTitle)

    'Draw date
    oFormat.Alignment = StringAlignment.Far
    oGraphic.DrawString(sDate, oFont, oBrush, oRectA, oFormat)

    'Determine signatures preferred size
    Dim sngRatio As Double = oSrcImage.Width / oSrcImage.Height
    ' The signature is first sized to the full height above the line, with width taken from its
    ' aspect ratio. For example, a 300×100 source at height 308 becomes 924 px wide.
    Dim oTargetRect As New Rectangle(iBuffer, 0, CInt(iLineY * sngRatio), iLineY)
    Dim iMaxWidth As Integer = oImage.Width - (iBuffer * 2)
    Dim iMaxHeight As Integer = iLineY

    'Ensure sig does not go off the border
    If oTargetRect.Width > iMaxWidth Then
      oTargetRect = New Rectangle(iBuffer, 0, iMaxWidth, iLineY)
      iMaxHeight = CInt(iMaxWidth * (1 / sngRatio))
    End If

    'Send to clipped signature image
    Const iImageDPI As Integer = 220
    Dim oTempImage As New Bitmap(oTargetRect.Width, oTargetRect.Height)
    Dim oTempG As Graphics = Graphics.FromImage(oTempImage)
    oTempG.InterpolationMode = InterpolationMode.HighQualityBicubic
    oTempImage.SetResolution(iImageDPI, iImageDPI)
    ' Draws the source bottom-aligned into a new, initially transparent 32-bit bitmap. A 286-high
    ' drawing in a 308-high target starts at y = 22, so the blank rows lie above the ink.
    oTempG.DrawImage(oSrcImage, 0, oTargetRect.Height - iMaxHeight, oTargetRect.Width, iMaxHeight)
    oTempG.Dispose()

    'Get signature appropriate baseline
    Dim iSignatureBaseline As Integer = SignatureDetermineBaseline(oTempImage)
    ' Moves the target down so the detected baseline row lands on the line. For example, baseline
    ' 290 in a 308-high image shifts it 18 px.
    oTargetRect.Y += (oTempImage.Height - iSignatureBaseline)

    'Draw signature
    oGraphic.DrawImage(oTempImage, oTargetRect, New Rectangle(0, 0, oTempImage.Width, oTempImage.Height), GraphicsUnit.Pixel)

    oTempImage.Dispose()
    oFont.Dispose()
    oBrush.Dispose()
    oPen.Dispose()
    oGraphic.Dispose()

    'Save temp file
    Dim sFile As String = moGenerator.FileRetriever.CreateTempFile(PngFormat, SignatureFileName)
    oImage.Save(sFile, ImageFormat.Png)
    oImage.Dispose()

    Return sFile
  End Function

  ''' <summary>
  ''' Shrinks the font in 2-point steps until the single-line width fits or the size reaches the
  ''' minimum. It then draws the text even if it still overflows. The 32767 layout width keeps
  ''' measuring from wrapping.
  ''' </summary>
  Private Function FitString(ByVal graphics As Graphics, ByVal destination As Rectangle, ByVal font As Font, ByVal minimumFontSize As Single, ByVal brush As Brush, ByVal format As StringFormat, ByVal text As String) As Font

    Dim stringSize As SizeF = graphics.MeasureString(text, font, 32767, format)

    While stringSize.Width > destination.Width AndAlso (font.Size > minimumFontSize)
      font = New Font(font.Name, font.Size - 2, font.Style)
      stringSize = graphics.MeasureString(text, font, 32767, format)
    End While
    graphics.DrawString(text, font, brush, destination, format)
    Return font

  End Function

  ''' <summary>
  ''' Estimates the row a signature's ink rests on. It records the lowest opaque row per sampled
  ''' column and drops values beyond one standard deviation from the mean. It then returns the
  ''' largest remaining value not exceeding the new mean. For example, columns 300, 298, 296, 250
  ''' and one empty column give mean 286 and deviation about 20.8; 250 is dropped, the new mean is
  ''' 298, and 298 is returned.
  ''' </summary>
  Private Function SignatureDetermineBaseline(ByVal oImage As Bitmap) As Integer
    'Create list to hold sample
    'Double the scan size to increase data size and accuracly
    'Divids up the image into x slices to get a good sample
    Dim iSeg As Integer = Math.Max(1, CInt(oImage.Width / 80))
    Dim iLYs As New List(Of Integer)
    Dim oP As New Point(0, oImage.Height)

    'Scan for the lowest non-transparent pixel in each slice
    Do Until oP.X >= oImage.Width
      oP.Y = oImage.Height - 1

      ' Walks upward while pixels are fully transparent; a column without ink ends at row 0, which
      ' later steps treat as empty.
      Do While (oP.Y > 0 And oImage.GetPixel(oP.X, oP.Y).A = 0)
        oP.Y -= 1
      Loop

      iLYs.Add(oP.Y)
      'Should the next slice always advance or jump ahead (Slight time increase)
      oP.X += iSeg
    Loop

    'Sort the list descending
    iLYs.Sort()
    iLYs.Reverse()

    'Get averageLowestY (not counting empty slices)
    Dim iAVG As Integer = 0
    Dim iZCount As Integer = 0
    For Each iY As Integer In iLYs
      iAVG += iY
      If iY > 0 Then iZCount += 1
    Next
    ' Zeros add nothing to the sum and are excluded from the count, so this is the mean of the
    ' columns that contain ink.
    iAVG = CInt(iAVG / iZCount)

    'Get standard deviation
    Dim iSumSQ As Double = 0.0
    For Each iY As Integer In iLYs
      If iY > 0 Then iSumSQ += (iY - iAVG) * (iY - iAVG)
    Next

    'Must clear out empty slices before doing this
    iSumSQ /= iZCount
    iSumSQ = Math.Sqrt(iSumSQ)
    For r As Integer = 0 To iLYs.Count - 1
      ' Outliers become 0, the same marker as an empty column, so they drop out of the next mean;
      ' the remaining values stay in descending order.
      If iLYs(r) > (iAVG + iSumSQ) Or iLYs(r) < (iAVG - iSumSQ) Then
        iLYs(r) = 0
      End If
    Next

    'Recalculate for new cleaned results
    iZCount = 0
    iAVG = 0
    For Each iY As Integer In iLYs
      iAVG += iY
      If iY > 0 Then iZCount += 1
    Next
    iAVG = CInt(iAVG / iZCount)

    'Return First non empty slice that falls within 1 std and 4 pixels of average baseline
    For Each iY As Integer In iLYs
      Dim iDiff As Integer = iY - iAVG
      'Must set an absolute difference for small pictures
      If iY > 0 And iY <= iAVG And iDiff < 4 Then
        Return iY
      End If
    Next

    Return iAVG
  End Function

	Public Function Word_GetDefaultSignatureFont() As String
		'Find first installed script font
		Dim aBestFonts() As String = {
				  "French Script MT",
				  "Rage Italic",
				  "Brush Style Script MT",
				  "Segoe Script",
				  "Lucida Handwriting",
				  "Free Style Script",
				  "Levenim MT",
				  "Monotype Corsiva"}

		Dim sFont As String = ""

		Dim oFontLib As New Drawing.Text.InstalledFontCollection

		'Check for best fonts first

		For Each sTempFont As String In aBestFonts
			For Each oFF As System.Drawing.FontFamily In oFontLib.Families
				If oFF.Name = sTempFont Then
					sFont = sTempFont
					GoTo HasFont
				End If
			Next
		Next
HasFont:

		If Util.Empty(sFont) Then

			'Check installed fonts for any other script font
			For Each oFF As System.Drawing.FontFamily In oFontLib.Families
				If oFF.Name.ToLower.Contains("script") Then
					sFont = oFF.Name
					Exit For
				End If
			Next

		End If

		'Worst case
		If Util.Empty(sFont) Then sFont = "Arial"

		Return sFont

	End Function

	''' <summary>
	''' Scales the font by the smaller of the height ratio and the width ratio so the text fits both
	''' ways. For example, text measuring 200×40 in a 294×103 area scales by min(2.575, 1.47) =
	''' 1.47.
	''' </summary>
	Private Function GetScaledFont(ByVal graphic As Graphics, ByVal textToMeasure As String, ByVal textFont As Font, ByVal layoutSize As Size) As Font

		Dim layoutF As SizeF = graphic.MeasureString(textToMeasure, textFont)

		Dim scaleWidth As Single = layoutSize.Height / layoutF.Height
		Dim scaleHeight As Single = layoutSize.Width / layoutF.Width
		Dim scale As Single = If(scaleWidth < scaleHeight, scaleWidth, scaleHeight)

		Dim scaleFont As Single = textFont.Size * scale
		Return New Font(textFont.FontFamily, scaleFont, textFont.Style)

	End Function

	''' <summary>
	''' Draws the name in black at the top-left of a new bitmap, using the agency's signature font
	''' setting with GUtil's script-font choice passed as the argument.
	''' </summary>
	Private Function SignatureCreate(ByVal sName As String, ByVal iWidth As Integer, ByVal iHeight As Integer) As System.Drawing.Image
		Dim sFontName As String = CType(moGenerator.AgencySettings.SignatureFontName(GUtil.Word_GetDefaultSignatureFont()), String)

		Dim oImage As New Bitmap(iWidth, iHeight)
		Dim oG As Graphics = Graphics.FromImage(oImage)

		Dim aStyles() As FontStyle = {FontStyle.Regular, FontStyle.Italic, FontStyle.Bold}
		Dim oBrush As New SolidBrush(Color.Black)

		' Tries Regular, then Italic, then Bold. A "does not support style" error moves on to the
		' next style, and any other error is rethrown. If every style fails, the bitmap is
		' returned blank.
		For Each oStyle As FontStyle In aStyles
			Dim oFont As Font = Nothing
			Try
				oFont = New Font(sFontName, moGenerator.AgencySettings.SignatureFontSize, oStyle)
				Dim oScaledFont As Font = GetScaledFont(oG, sName, oFont, oImage.Size)
				oFont.Dispose()
				oFont = oScaledFont
				oG.DrawString(sName, oFont, oBrush, 0, 0)
				'if we have gotten to this point then break the for statement because we did not get an exception.
				Exit For
			Catch ex As Exception
				Select Case True
					Case ex.Message.Contains("does not support style")
						'skip this style.
						'continue looking for another style from the for statement from the font.
					Case Else
						Throw ex
				End Select
			Finally
				If oFont IsNot Nothing Then oFont.Dispose()
			End Try
		Next

		oBrush.Dispose()
		oG.Dispose()

		Return oImage

	End Function

  ''' <summary>
  ''' Converts points to 96 dpi pixels as points × 96 / 72; for example, 612 points gives 816 px.
  ''' </summary>
  Private Function ConvertTo96DpiPixels(ByVal inPoints As Short) As Single
    Dim dpi96 = inPoints * 96
    Return CType(dpi96 / 72, Single) ' points/(points/inch) = inches
  End Function

End Class
