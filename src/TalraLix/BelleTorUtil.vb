' Helpers around the ceTe.BelleTor document library for drawing labelled boxes, saving a merged
' document, adding outline bookmarks and converting colours to and from "#RRGGBB" strings. Every
' member is independent of the others and keeps no state between calls; positions handed to
' CreateText are in inches and are turned into points before drawing.
Option Strict Off
Option Explicit On

Imports System.IO
Imports ceTe.BelleTor.ConversionOptions
Imports System.Drawing
Imports ceTe.BelleTor.Merger
Imports ceTe.BelleTor
Imports ceTe.BelleTor.PageElements
Imports System.Windows.Forms

Module BelleTorUtil

  Public Sub InitLicense()
    ceTe.BelleTor.Document.AddLicense("YOUR-BELLETOR-LICENSE-KEY")
  End Sub

  Public ReadOnly Property BelleTorViewerLicense As String
    Get
      Return "YOUR-BELLETOR-VIEWER-LICENSE-KEY"
    End Get
  End Property

  ''' <summary>
  ''' Draws two elements on the page, a filled rectangle with a black solid border and a bold label
  ''' inside it, both given the same angle and IDs built from Name. Nothing is drawn when Text is
  ''' Nothing or empty.
  ''' </summary>
  Public Sub CreateText(ByVal oPage As Page, ByVal Name As String, ByVal Text As String, ByVal ClipText As Boolean, ByVal SingleLine As Boolean, ByVal XInches As Single, ByVal YInches As Single, ByVal Width As Single,
                        ByVal Height As Single, Optional ByVal HAlign As TextAlign = TextAlign.Center, Optional ByVal BorderWidth As Single = 1, Optional ByVal BackColor As RgbColor = Nothing, Optional ByVal TextColor As RgbColor = Nothing, Optional ByVal Angle As Single = 0,
                        Optional ByVal FontSize As Single = 10, Optional ByVal AutoSizeAnchor As AnchorStyles = AnchorStyles.None, Optional ByVal textXOffset As Integer = 3, Optional ByVal textYOffset As Integer = 2, Optional ByVal textWidthOffset As Integer = -6, Optional ByVal textHeightOffset As Integer = -4)

    Dim oRect As ceTe.BelleTor.PageElements.Rectangle
    Dim oLabel As ceTe.BelleTor.PageElements.Label
    Dim YOffset As Single
    Dim XOffset As Single
    Dim rCalc As RectangleF

    If Not Text Is Nothing AndAlso Text.Length > 0 Then
      If BackColor Is Nothing Then
        BackColor = RgbColor.LightGrey
      End If
      If TextColor Is Nothing Then
        TextColor = RgbColor.Black
      End If

      ' Anchored boxes grow in proportion to FontSize over a base of 10. For example, with Height
      ' 0.5 and FontSize 15, YOffset = 0.75 - 0.5 = 0.25. A Bottom anchor also moves YInches up by
      ' 0.25 so the bottom edge stays put. A size below 10 gives a negative offset and shrinks the
      ' box, and size 10 leaves it unchanged.
      If AutoSizeAnchor <> AnchorStyles.None Then
        YOffset = CType(((Height * FontSize / 10.0) - Height), Single)
        XOffset = CType(((Width * FontSize / 10.0) - Width), Single)
        ' Top is tested before Bottom, and Left before Right, so a Top-and-Bottom anchor acts as
        ' Top alone.
        If (AutoSizeAnchor And AnchorStyles.Top) = AnchorStyles.Top Then
          Height += YOffset
        ElseIf (AutoSizeAnchor And AnchorStyles.Bottom) = AnchorStyles.Bottom Then
          YInches -= YOffset
          Height += YOffset
        End If
        If (AutoSizeAnchor And AnchorStyles.Left) = AnchorStyles.Left Then
          Width += XOffset
        ElseIf (AutoSizeAnchor And AnchorStyles.Right) = AnchorStyles.Right Then
          XInches -= XOffset
          Width += XOffset
        End If
      End If

      rCalc = New RectangleF(M2Common.Util.InchesToPoints(XInches), M2Common.Util.InchesToPoints(YInches), M2Common.Util.InchesToPoints(Width), M2Common.Util.InchesToPoints(Height))

      oRect = New ceTe.BelleTor.PageElements.Rectangle(rCalc.X, rCalc.Y, rCalc.Width, rCalc.Height)
      oRect.ID = Name & "-Rect"
      oRect.BorderColor = RgbColor.Black
      oRect.BorderStyle = ceTe.BelleTor.LineStyle.Solid
      oRect.BorderWidth = BorderWidth
      oRect.FillColor = BackColor
      oRect.Angle = Angle
      oRect.CornerRadius = 1
      oPage.Elements.Add(oRect)

      ' The offsets are added to point values, so the defaults inset the text 3 points from the
      ' left and right edges and 2 points from the top and bottom: X+3 and Width-6, Y+2 and
      ' Height-4.
      oLabel = New ceTe.BelleTor.PageElements.Label(Text, rCalc.X + textXOffset, rCalc.Y + textYOffset, rCalc.Width + textWidthOffset, rCalc.Height + textHeightOffset)
      oLabel.ID = Name & "-Text"
      oLabel.Align = HAlign
      oLabel.VAlign = ceTe.BelleTor.VAlign.Center
      oLabel.Font = ceTe.BelleTor.Font.HelveticaBold
      oLabel.TextColor = TextColor
      oLabel.FontSize = FontSize
      oLabel.Angle = Angle
      oPage.Elements.Add(oLabel)
    End If

  End Sub

  ' Notes: This method saves file in the Temp folder and then
  ' overwrites the original file with it.  With MS Vista and possibly
  ' many other versions of Windows, when you save directly to the original
  ' file, the first, and every following instance of a BelleTor usage in the
  ' same place on this file gets messed up.  This is a woraround for the problem.
  Public Sub SaveDocWithTemp(ByVal oDoc As MergeDocument, ByVal sPath As String)
    ' GetTempFileName creates an empty file that Draw then overwrites. Because Draw runs before
    ' the delete, an exception while drawing leaves the existing file at sPath untouched.
    Dim TempPath As String
    'Building the temp path.
    TempPath = System.IO.Path.GetTempFileName()
    'Save PDF to the temp location.
    oDoc.Draw(TempPath)
    'Delete the "old" file
    If System.IO.File.Exists(sPath) Then
      System.IO.File.Delete(sPath)
    End If

    ' File.Move fails if the target exists, which is why the old file is deleted first.
    System.IO.File.Move(TempPath, sPath)
  End Sub

  Public Function AddBookmark(ByVal oDoc As MergeDocument, ByVal ParentBookmark As OutlineList, ByVal Title As String, ByVal PageNum As Integer, Optional ByVal Link As String = Nothing) As Outline
    Dim oBookmark As Outline

    ' With no parent, the entry goes into the document's top-level outline list.
    If ParentBookmark Is Nothing Then
      ParentBookmark = oDoc.Outlines
    End If

    ' An empty Link makes the entry jump to PageNum while keeping the viewer's zoom; any other
    ' Link makes it open that URL instead. Every new entry starts collapsed.
    If M2Common.Util.Empty(Link) Then
      oBookmark = ParentBookmark.Add(Title, New ZoomDestination(PageNum, PageZoom.InheritZoom))
    Else
      oBookmark = ParentBookmark.Add(Title, New UrlAction(Link))
    End If
    If Not oBookmark Is Nothing Then
      oBookmark.Expanded = False
    End If
    Return oBookmark
  End Function

  Public Function ColorFromString(ByVal str As String) As RgbColor
    Dim iRed As Byte
    Dim iGreen As Byte
    Dim iBlue As Byte

    If M2Common.Util.Empty(str) Then Return Nothing

    ' The first character is skipped and six hex digits follow, so "#1A2B3C" gives 26, 43 and 60.
    ' A string shorter than seven characters makes Substring throw, and non-hex digits make Parse
    ' throw.
    iRed = Byte.Parse(str.Substring(1, 2), Globalization.NumberStyles.HexNumber)
    iGreen = Byte.Parse(str.Substring(3, 2), Globalization.NumberStyles.HexNumber)
    iBlue = Byte.Parse(str.Substring(5, 2), Globalization.NumberStyles.HexNumber)

    Return New RgbColor(iRed, iGreen, iBlue)
  End Function

  Public Function ColorToHexString(ByVal oColor As RgbColor) As String
    If oColor Is Nothing Then Return String.Empty
    ' Each component is scaled by 255 and padded to two hex digits, so 1.0 gives "FF" and 0.02
    ' gives 5.1, rounded to 5, written as "05". A Nothing colour gives an empty string, which
    ' ColorFromString maps back to Nothing.
    Return "#" & CInt(oColor.R * 255).ToString("X").PadLeft(2, "0"c) & CInt(oColor.G * 255).ToString("X").PadLeft(2, "0"c) & CInt(oColor.B * 255).ToString("X").PadLeft(2, "0"c)
  End Function

End Module
