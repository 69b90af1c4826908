' Wraps the BelleTor PDF library for the rest of the program: licensing, drawing labelled boxes on
' pages, adding bookmarks, turning images into PDFs and merging PDFs into one file. Option Compare
' Text makes the module's string comparisons ignore case. Merged documents are first drawn to a
' temporary file and then moved over the destination, so a failed draw leaves an existing file in
' place. Image conversion instead draws straight to its destination path.
Option Compare Text
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports ceTe
Imports M2Common


Module BelleTorUtil

    ''' <summary>
    ''' Created on the first AppendFile call and then reused by every later call, so its settings
    ''' stay fixed for the module's lifetime.
    ''' </summary>
    Private myMergeOptions As BelleTor.Merger.MergeOptions
    Public Sub InitLicense()


        BelleTor.Document.AddLicense("YOUR_BELLETOR_LICENSE_KEY")

    End Sub


    ReadOnly Property BelleTorViewerLicense() As String
        Get
            Return "YOUR_BELLETOR_VIEWER_LICENSE_KEY"
        End Get
    End Property

    'THIS USES INCHS - NOT POINTS!
    Public Sub CreateText(ByVal oPage As BelleTor.Page, ByVal Name As String, ByVal Text As String, _
                         ByVal ClipText As Boolean, ByVal SingleLine As Boolean, _
                         ByVal XInches As Single, ByVal YInches As Single, _
                         ByVal Width As Single, ByVal Height As Single, _
                         Optional ByVal HAlign As BelleTor.TextAlign = BelleTor.TextAlign.Left, _
                         Optional ByVal BorderWidth As Single = 1, _
                         Optional ByVal BackColor As BelleTor.RgbColor = Nothing, Optional ByVal TextColor As BelleTor.RgbColor = Nothing, _
                         Optional ByVal Angle As Single = 0, Optional ByVal FontSize As Single = 10, Optional ByVal AutoSizeAnchor As AnchorStyles = AnchorStyles.None)
        ' Nothing or an empty string draws nothing at all, neither box nor label.
        If Not Text Is Nothing AndAlso Text.Length <> 0 Then
            If BackColor Is Nothing Then BackColor = BelleTor.RgbColor.LightGrey
            If TextColor Is Nothing Then TextColor = BelleTor.RgbColor.Black
            If Not AutoSizeAnchor = AnchorStyles.None Then
                'figure out our extra width based on the glyph size relatiev to the height and width of the original rectangle
                Dim extraHeight As Single = CSng((Height * FontSize / 10.0) - Height)
                Dim extraWidth As Single = CSng((Width * FontSize / 10.0) - Width)
                ' Top keeps the top edge and grows downward; Bottom moves Y up by the same amount
                ' so the bottom edge stays put. Top wins if both are set, and Left wins over Right
                ' the same way below.
                If (AutoSizeAnchor And AnchorStyles.Top) = AnchorStyles.Top Then
                    Height += extraHeight
                ElseIf (AutoSizeAnchor And AnchorStyles.Bottom) = AnchorStyles.Bottom Then
                    YInches -= extraHeight
                    Height += extraHeight
                End If
                If (AutoSizeAnchor And AnchorStyles.Left) = AnchorStyles.Left Then
                    Width += extraWidth
                ElseIf (AutoSizeAnchor And AnchorStyles.Right) = AnchorStyles.Right Then
                    XInches -= extraWidth
                    Width += extraWidth
                End If
            End If
            ' Position and size arrive in inches and are converted to points here; everything
            ' after this works in points.
            Dim ContainerBox As RectangleF = New RectangleF(Util.InchesToPoints(XInches), Util.InchesToPoints(YInches), Util.InchesToPoints(Width), Util.InchesToPoints(Height))

            Dim oBox As New BelleTor.PageElements.Rectangle(ContainerBox.X, ContainerBox.Y, ContainerBox.Width, ContainerBox.Height)
            CType(oBox, BelleTor.PageElement).ID = Name & "-Rect"
            oBox.BorderColor = BelleTor.RgbColor.Black
            oBox.BorderStyle = BelleTor.LineStyle.Solid
            oBox.BorderWidth = BorderWidth
            oBox.FillColor = BackColor
            oBox.Angle = Angle
            oBox.CornerRadius = 1
            oPage.Elements.Add(oBox)

            ' The label is inset 3 points at left and right and 2 at top and bottom, so the text
            ' sits inside the border.
            Dim oLbl As New BelleTor.PageElements.Label(Text, ContainerBox.X + 3, ContainerBox.Y + 2, ContainerBox.Width - 6, ContainerBox.Height - 4)
            CType(oLbl, BelleTor.PageElement).ID = Name & "-Text"
            oLbl.Align = HAlign
            oLbl.VAlign = BelleTor.VAlign.Center
            oLbl.Font = BelleTor.Font.HelveticaBold
            oLbl.TextColor = TextColor
            oLbl.FontSize = FontSize
            oLbl.Angle = Angle
            oPage.Elements.Add(oLbl)
        End If
    End Sub

    Public Sub SaveDocWithTemp(ByVal oDoc As BelleTor.Merger.MergeDocument, ByVal sPath As String)
        ' Drawing to a temporary file first means an exception in Draw leaves any file at sPath
        ' untouched; the delete is needed because File.Move throws when the destination exists.
        Dim tempFile As String = Data.CreateTempFile()
        oDoc.Draw(tempFile)
        If File.Exists(sPath) Then
            File.Delete(sPath)
        End If
        File.Move(tempFile, sPath)
    End Sub

    Public Function AddBookmark(ByVal oDoc As BelleTor.Merger.MergeDocument, ByVal ParentBookmark As BelleTor.OutlineList, ByVal Title As String, ByVal PageNum As Integer, Optional ByVal Link As String = Nothing) As BelleTor.Outline
        ' A Nothing parent places the bookmark at the top level of the document outline.
        If ParentBookmark Is Nothing Then
            ParentBookmark = oDoc.Outlines
        End If
        Dim oOutline As BelleTor.Outline
        ' Without a link the bookmark jumps to PageNum at default zoom; with a link it opens the
        ' URL and PageNum is ignored.
        If Util.Empty(Link) Then
            oOutline = ParentBookmark.Add(Title, New BelleTor.ZoomDestination(PageNum, BelleTor.PageZoom.Default))
        Else
            oOutline = ParentBookmark.Add(Title, New BelleTor.UrlAction(Link))
        End If
        If Not oOutline Is Nothing Then
            oOutline.Expanded = False
        End If
        Return oOutline
    End Function

#Region "image converter"

    Public Function CanBelleTorConvertToPDF(ByVal sPath As String) As Boolean
        ' Path.GetExtension keeps the leading dot, which matches the entries in the list.
        Dim sExt As String = Path.GetExtension(sPath).ToLower
        Return Util.IsInCSV(".jpg, .jpeg, .bmp, .tif, .tiff, .png, .gif", sExt)
    End Function

    Public Function IsTiff(ByVal sPath As String) As Boolean
        Dim sExt As String = Path.GetExtension(sPath).ToLower
        Return sExt = ".tif" OrElse sExt = ".tiff"
    End Function

    Public Function SaveToPDF(ByVal sImagePath As String, Optional ByVal mReplace As Boolean = False) As String
        Dim sPDFPath As String = Path.ChangeExtension(sImagePath, ".pdf")
        ' Two String arguments resolve to the Sub overload below, not back to this function. The
        ' source image is deleted only after the PDF is written, so scan.png is removed only once
        ' scan.pdf exists.
        SaveToPDF(sImagePath, sPDFPath)
        If mReplace Then
            File.Delete(sImagePath)
        End If
        Return sPDFPath
    End Function

    Public Sub SaveToPDF(ByVal sImagePath As String, ByVal sDestPath As String)
        Dim dynDocument As BelleTor.Document


        ' A TIFF can hold several pages and is loaded as a whole document; other formats become a
        ' single page.
        If IsTiff(sImagePath) Then
            Dim tiffToLoad As New BelleTor.Imaging.TiffFile(sImagePath)
            dynDocument = tiffToLoad.GetDocument
        Else
            Dim image As BelleTor.Page = BelleTor.Imaging.ImageData.GetImage(sImagePath).GetPage()
            dynDocument = New BelleTor.Document
            dynDocument.Pages.Add(image)
        End If
        dynDocument.Draw(sDestPath)
    End Sub

#End Region

    Public Function CombineFiles(ByVal sPDFFiles() As String) As String
        ' The merged output keeps the temporary name but is renamed with a .pdf extension before
        ' it is returned.
        Dim sFile As String = Data.CreateTempFile
        CombineFiles(sPDFFiles, sFile)
        Dim sPDFFile As String = Path.ChangeExtension(sFile, ".pdf")
        File.Move(sFile, sPDFFile)
        Return sPDFFile
    End Function

    Public Function CombineFiles(ByVal sPDFFiles() As String, ByVal sDestPath As String) As String
        Dim Doc As BelleTor.Merger.MergeDocument = New BelleTor.Merger.MergeDocument
        ' Files are appended in array order with default merge options.
        For Each sPDF In sPDFFiles
            Doc.Append(sPDF, ceTe.BelleTor.Merger.MergeOptions.None)
        Next
        Doc.Author = M2Common.Main.Master.CurrentUser.UserName
        Doc.Creator = ProgramName & " by Zenralio"
        SaveDocWithTemp(Doc, sDestPath)
        Doc = Nothing
        Return sDestPath
    End Function

    Public Sub AppendFile(ByVal Doc As BelleTor.Merger.MergeDocument, ByVal sAppendPath As String)

        ' Appended files keep their page annotations but bring in no outlines.
        If myMergeOptions Is Nothing Then
            myMergeOptions = New ceTe.BelleTor.Merger.MergeOptions()
            myMergeOptions.PageAnnotations = True
            myMergeOptions.Outlines = False
        End If
        Doc.Append(sAppendPath, myMergeOptions)
    End Sub
End Module
