' Renders stored annotations onto a copy of a source PDF and writes the result to an output path,
' skipping the work when the existing output is still valid. One public overload takes a single
' row's annotation group. The other takes an agenda-or-minutes document's group plus its child
' annotations, which are placed by packet page number. Both pass each annotation to AddAnnotation,
' which turns it into a page element with its Y coordinate flipped against the page height.
' Failures are logged and reported as False rather than thrown.
Imports M2Common
Imports M2Common.Model
Imports M2Common.Model.Logic
Imports ceTe.BelleTor
Imports ceTe.BelleTor.Merger

Public Module BelleTorAnnotationsHelper
    Public Function AddAnnotationsAndSave(oRow As IWithAnnotations, sSourcePath As String, sOutputPath As String, oLookupResolver As ILookupResolver) As Boolean
        Try
            ' A still-valid output is kept as is and counts as success, so the source is not
            ' reopened.
            If oRow.IsOutputStillValid(sOutputPath) Then
                Return True
            End If

            BelleTorUtil.InitLicense()
            Dim ceTe_PDF As MergeDocument = New MergeDocument(sSourcePath)
            ceTe_PDF.Author = Main.Master.CurrentUser.UserName

            Dim oGroup As Model.Abstraction.IAnnotationGroup = oRow.GetAnnotationGroup
            ' With no group or no annotations, nothing is written and the caller gets False even
            ' though nothing failed.
            If oGroup Is Nothing OrElse oGroup.GetAnnotations.Count = 0 Then Return False

            For Each oAnnotation As Model.Abstraction.IAnnotation In oGroup.GetAnnotations()
                ' PageNum is 1-based and is not range-checked here. A page past the end throws,
                ' the catch logs it, and the whole save returns False.
                AddAnnotation(ceTe_PDF.Pages(oAnnotation.PageNum - 1), oAnnotation)
            Next

            ceTe_PDF.Draw(sOutputPath)
            ' The output's write time is set to the newest annotation's creation date, not to the
            ' time of drawing.
            IO.File.SetLastWriteTime(sOutputPath, oRow.GetAnnotationGroup().GetLatestAnnotationCreatedDate())
            Return True
        Catch oInEx As Exception
            ExUtil.ExLog(oInEx, MTErrorLevel.Error, True)
            Return False
        End Try
    End Function

    Public Function AddAnnotationsAndSave(oDocument As Model.Abstraction.IAgendaOrMinutes, iDocType As AgendaMinutesType, sSourcePath As String, sOutputPath As String) As Boolean
        Try
            If oDocument.IsAnnotatedOutputStillValid(sOutputPath, iDocType) Then
                Return True
            End If

            BelleTorUtil.InitLicense()
            Dim ceTe_PDF As MergeDocument = New MergeDocument(sSourcePath)

            Dim oGroup As Model.Abstraction.IAnnotationGroup = oDocument.GetAnnotationGroup(iDocType)
            If Not oGroup Is Nothing Then
                For Each oAnnotation As Model.Abstraction.IAnnotation In oGroup.GetAnnotations()
                    ' Annotations past the last page are skipped silently instead of failing the
                    ' save.
                    If oAnnotation.PageNum <= ceTe_PDF.Pages.Count Then
                        AddAnnotation(ceTe_PDF.Pages(oAnnotation.PageNum - 1), oAnnotation)
                    End If
                Next
            End If

            For Each oChildAnnotation As ChildAnnotation In oDocument.GetChildAnnotations(iDocType)
                ' Child annotations use their packet page number. Zero, negative or out-of-range
                ' values are skipped.
                If oChildAnnotation.PacketPageNum > 0 AndAlso oChildAnnotation.PacketPageNum <= ceTe_PDF.Pages.Count Then
                    AddAnnotation(ceTe_PDF.Pages(oChildAnnotation.PacketPageNum - 1), oChildAnnotation.Annotation)
                End If
            Next

            ceTe_PDF.Draw(sOutputPath)
            Return True
        Catch oInEx As Exception
            ExUtil.ExLog(oInEx, MTErrorLevel.Error, True)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Stored rectangles measure Y from the top, and the page measures it the other way, so Y is
    ''' subtracted from the page height. On a 792-high page, Y 100 becomes 692.
    ''' </summary>
    Private Sub AddAnnotation(oPage As ceTe.BelleTor.Page, oAnnotation As Model.Abstraction.IAnnotation)
        Dim oElement As PageElement
        Select Case oAnnotation.AnnotationType
            Case AnnotationType.Note
                oElement = New PageElements.Note(oAnnotation.Contents, _
                                    oAnnotation.Rectangle.X, _
                                    oPage.Dimensions.Height - oAnnotation.Rectangle.Y, _
                                    oAnnotation.Rectangle.Width, _
                                    oAnnotation.Rectangle.Height) With {.NoteType = CType(5, PageElements.NoteType)}
            Case AnnotationType.Highlight
                ' The negative height makes the box extend downward from the flipped top edge.
                ' Both sizes gain 2 of padding; for example, height 12 becomes -14.
                Dim oRect As New PageElements.Rectangle(oAnnotation.Rectangle.X, _
                                oPage.Dimensions.Height - oAnnotation.Rectangle.Y, _
                                oAnnotation.Rectangle.Width + 2, _
                                (-1 * oAnnotation.Rectangle.Height) - 2)

                ' For highlights, Contents holds the fill colour as text rather than note text.
                Dim bColor As System.Drawing.Color = Util.ColorFromString(oAnnotation.Contents)
                oRect.FillColor = New RgbColor(bColor.R, bColor.G, bColor.B)
                oRect.BorderWidth = 0
                Dim oTransGroup As New PageElements.TransparencyGroup(1, CType(3, BlendMode))
                oTransGroup.Add(oRect)
                oElement = oTransGroup
            Case AnnotationType.Image
                ' Image stamps are positioned by Left/Top, and Contents names the stamp to load.
                oElement = New PageElements.Image(StampResourceManager.GetStampImage(oAnnotation.Contents), oAnnotation.Rectangle.Left, oPage.Dimensions.Height - oAnnotation.Rectangle.Top)
            Case Else
                ' An unsupported type throws, and either public overload then logs it and returns
                ' False for the whole document.
                Throw New NotImplementedException
        End Select
        If Not oElement Is Nothing Then
            oPage.Elements.Add(oElement)
        End If
    End Sub
End Module
